' Validates the customer entry form and prepares the customer list grid. The validation getters
' show a warning or question dialog, move focus to the offending control and return False to stop
' a save. IsDuplicate asks DbCustomer for possible duplicates and lets the user decide whether to
' continue. For the list, Set_DataGridViewColumns_List copies a query DataTable into the column
' set built by Create_DataGridViewColumns_List. Change_DataGridViewStyle_List then sizes, renames
' or hides grid columns by those same names, so all three must keep matching column names.
Option Strict On
Option Explicit On

Imports System.Text

''' <summary>
''' 取引先処理を提供するクラス
''' </summary>
''' <remarks></remarks>
Public Class PrivateClassCustomer : Implements IDisposable

    #Region "プロパティ"
    ''' <summary>
    ''' データが入力されているかチェックする
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Default Public ReadOnly Property IsCommit(ByVal name_kanji As TextBox, _
                                              ByVal name_kana As TextBox) As Boolean
        Get
            ' The checks run in order and stop at the first empty field, so only one warning
            ' appears and the company name is checked before the kana field. As a Default property
            ' it can be read as obj(kanjiBox, kanaBox).
            If (IsCommit_NameKanji(name_kanji) = False) Then Return False '会社名
            If (IsCommit_NameKana(name_kana) = False) Then Return False 'フリガナ

            Return True
        End Get
    End Property

    ''' <summary>
    ''' Reading this getter has UI side effects: on an empty company name it shows a warning, moves
    ''' focus to the box and returns False. Validation.IsEmpty decides what counts as empty.
    ''' </summary>
    Private ReadOnly Property IsCommit_NameKanji(ByVal target As TextBox) As Boolean
        Get
            If (Validation.IsEmpty(target.Text) = True) Then
                MessageBox.Show("会社名を入力してください。", "メッセージ", _
                                           MessageBoxButtons.OK, MessageBoxIcon.Warning)
                target.Focus()
                Return False
            End If

            Return True
        End Get
    End Property

    ''' <summary>
    ''' This follows the same pattern as the company name check, applied to the kana reading field,
    ''' with its own warning text.
    ''' </summary>
    Private ReadOnly Property IsCommit_NameKana(ByVal target As TextBox) As Boolean
        Get
            If (Validation.IsEmpty(target.Text) = True) Then
                MessageBox.Show("フリガナを入力してください。", "メッセージ", _
                                           MessageBoxButtons.OK, MessageBoxIcon.Warning)
                target.Focus()
                Return False
            End If

            Return True
        End Get
    End Property

    ''' <summary>
    ''' 表示すべき項目が選択されているかチェックする
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property IsVisible(ByVal own As CheckBox, ByVal partner As CheckBox) As Boolean
        Get
            ' The check fails only when both boxes are unchecked, since one checked box is enough.
            ' Focus always goes to the own-company box, even though checking either box would
            ' satisfy the rule.
            If (own.Checked = False) AndAlso _
               (partner.Checked = False) Then

                MessageBox.Show("自社検索時に表示と、取引先検索時に表示の、両方にチェックが付いていません。" & vbNewLine & _
                                "どちらか一方だけでもチェックを付けてください。" _
                                , "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                own.Focus()
                Return False
            End If

            Return True
        End Get
    End Property

    ''' <summary>
    ''' レコードが重複している可能性があるかチェックする
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property IsDuplicate(ByVal code As TextBox, ByVal name_kanji As TextBox, _
                                         ByVal name_kana As TextBox) As Boolean
        Get
            ' The getter returns False only when DbCustomer reports a possible duplicate and the
            ' user answers No. No duplicate, or a Yes answer, both give True, so True means the
            ' save may go ahead rather than that there is no duplicate.
            If (DbCustomer.IsDuplicate(code.Text, name_kanji.Text, name_kana.Text) = True) Then
                ' The candidate rows come from DbCustomer.Get_DuplicateData, and the loop below
                ' expects that table to have the columns 取引先コード, 取引先名 and 取引先名カナ.
                Dim dt As DataTable = DbCustomer.Get_DuplicateData

                Dim msg As New StringBuilder(500)
                msg.AppendLine("以下の取引先と重複している可能性があります。")
                msg.AppendLine("登録を行いますか？")
                msg.AppendLine()

                ' Each candidate becomes one "code, name, kana" line under the question, so the
                ' user sees every matching record before choosing Yes or No.
                For Each r As DataRow In dt.Rows
                    msg.AppendLine(r("取引先コード").ToString & ", " & _
                                   r("取引先名").ToString & ", " & _
                                   r("取引先名カナ").ToString)
                Next

                If (MessageBox.Show(msg.ToString, "メッセージ", _
                                    MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No) Then
                    Return False
                End If
            End If

            Return True
        End Get
    End Property
    #End Region

    #Region "メソッド"
    ''' <summary>
    ''' 一覧表示用のDataGridViewの列を生成する
    ''' </summary>
    ''' <remarks></remarks>
    Public Function Create_DataGridViewColumns_List() As DataTable
        ' Every column is String, including the flags and the closing and payment days, so any
        ' sorting on them is by text. These names are the keys used by
        ' Set_DataGridViewColumns_List and Change_DataGridViewStyle_List.
        Dim dt As New DataTable
        dt.Columns.Add("コード", GetType(String))
        dt.Columns.Add("取引先名", GetType(String))
        dt.Columns.Add("フリガナ", GetType(String))
        dt.Columns.Add("自社表示フラグ", GetType(String))
        dt.Columns.Add("自社表示フラグ名称", GetType(String))
        dt.Columns.Add("取引先表示フラグ", GetType(String))
        dt.Columns.Add("取引先表示フラグ名称", GetType(String))
        dt.Columns.Add("郵便番号", GetType(String))
        dt.Columns.Add("都道府県", GetType(String))
        dt.Columns.Add("市区町村", GetType(String))
        dt.Columns.Add("番地", GetType(String))
        dt.Columns.Add("ビル名", GetType(String))
        dt.Columns.Add("TEL", GetType(String))
        dt.Columns.Add("FAX", GetType(String))
        dt.Columns.Add("締日", GetType(String))
        dt.Columns.Add("支払日", GetType(String))
        dt.Columns.Add("備考", GetType(String))
        dt.Columns.Add("削除フラグ", GetType(String))
        dt.Columns.Add("削除フラグ名称", GetType(String))

        Return dt
    End Function

    ''' <summary>
    ''' 一覧表示用のDataGridViewの列に値を設定した
    ''' DataTableを生成する
    ''' </summary>
    ''' <param name="v_dt"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Set_DataGridViewColumns_List(ByVal v_dt As DataTable) As DataTable
        ' Building from Create_DataGridViewColumns_List keeps the target schema in one place. A
        ' column added there must also be filled in this loop, or it stays empty for every row.
        Dim dt As DataTable = Me.Create_DataGridViewColumns_List '生成メソッドを経由して列を生成
        For Each r As DataRow In v_dt.Rows
            Dim row As DataRow = dt.NewRow '行を作成
            ' ToString turns a DBNull source value into an empty string, so missing database
            ' values appear blank in the grid.
            row("コード") = r("取引先コード").ToString
            row("取引先名") = r("取引先名").ToString
            row("フリガナ") = r("取引先名カナ").ToString
            row("自社表示フラグ") = r("自社表示フラグ").ToString
            ' The raw flag is kept in its own column next to a display name from SharedMethod.
            ' That lets code still read the original value while the grid hides it and shows the
            ' name.
            row("自社表示フラグ名称") = SharedMethod.GetName_OwnCompanyFlag(r("自社表示フラグ"))
            row("取引先表示フラグ") = r("取引先表示フラグ").ToString
            row("取引先表示フラグ名称") = SharedMethod.GetName_PartnerCompanyFlag(r("取引先表示フラグ"))
            ' Only a value exactly seven characters long is split: for "1000001",
            ' SharedMethod.Substring is called with offsets 0/3 and 3/4 and the parts are joined
            ' with a hyphen. Any other length, including empty or already hyphenated values, is
            ' copied unchanged.
            If (r("郵便番号").ToString.Length = 7) Then
                row("郵便番号") = SharedMethod.Substring(r("郵便番号").ToString, 0, 3) & "-" & _
                                  SharedMethod.Substring(r("郵便番号").ToString, 3, 4)
            Else
                row("郵便番号") = r("郵便番号").ToString
            End If
            row("都道府県") = r("都道府県").ToString
            row("市区町村") = r("市区町村").ToString
            row("番地") = r("番地").ToString
            row("ビル名") = r("ビル名").ToString
            row("TEL") = r("電話番号").ToString
            row("FAX") = r("FAX番号").ToString
            row("締日") = r("締日").ToString
            row("支払日") = r("支払日").ToString
            row("備考") = r("備考").ToString
            row("削除フラグ") = r("削除フラグ").ToString
            row("削除フラグ名称") = SharedMethod.GetName_DeleteFlag(r("削除フラグ"))

            dt.Rows.Add(row) '行を追加
        Next

        Return dt
    End Function

    ''' <summary>
    ''' 列の配置を行う
    ''' </summary>
    ''' <param name="dgv">対象のDataGridView</param>
    ''' <remarks></remarks>
    Public Sub Change_DataGridViewStyle_List(ByRef dgv As DataGridView)
        ' Columns are matched by Name, which must equal the DataTable column names from
        ' Create_DataGridViewColumns_List. A column whose name matches no Case keeps its default
        ' width and header.
        For Each c As DataGridViewColumn In dgv.Columns
            Dim name As String = c.Name

            Select Case name
                Case "コード" : c.Width = 80
                Case "取引先名"
                    c.HeaderText = "会社名"
                    c.Width = 150
                Case "フリガナ" : c.Width = 150
                Case "自社表示フラグ" : c.Visible = False
                Case "自社表示フラグ名称"
                    c.HeaderText = "自社" & vbNewLine & "へ表示"
                    c.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    c.Width = 80
                Case "取引先表示フラグ" : c.Visible = False
                Case "取引先表示フラグ名称"
                    c.HeaderText = "取引先" & vbNewLine & "へ表示"
                    c.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    c.Width = 80
                Case "郵便番号" : c.Width = 90
                Case "都道府県" : c.Width = 90
                Case "市区町村" : c.Width = 150
                Case "番地"
                    c.HeaderText = "町名、番地"
                    c.Width = 150
                Case "ビル名" : c.Width = 150
                Case "TEL" : c.Width = 100
                Case "FAX" : c.Width = 100
                ' The closing day, payment day and remarks columns stay in the data but are
                ' hidden, like the raw flag columns.
                Case "締日" : c.Visible = False
                Case "支払日"
                    c.HeaderText = "決済日"
                    c.Visible = False
                Case "備考" : c.Visible = False
                Case "削除フラグ" : c.Visible = False
                ' The delete flag name gets a one-character header and a narrow width.
                Case "削除フラグ名称"
                    c.HeaderText = "削"
                    c.Width = 50
            End Select
        Next
    End Sub
    #End Region

    #Region "デストラクタ"
    ''' <summary>
    ''' This flag is set by the first Dispose call, so any later call skips the disposing branch.
    ''' </summary>
    Private disposedValue As Boolean = False        ' 重複する呼び出しを検出するには

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' Visual Basic によるこのコードは、破棄可能なパターンを正しく実装できるように追加されました。
    Public Sub Dispose() Implements IDisposable.Dispose
        ' このコードを変更しないでください。クリーンアップ コードを上の Dispose(ByVal disposing As Boolean) に記述します。
        Dispose(True)
        ' This tells the garbage collector not to finalize the instance, because Dispose has
        ' already run.
        GC.SuppressFinalize(Me)
    End Sub
#End Region
#End Region
End Class
