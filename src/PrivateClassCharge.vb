''' <summary>
''' Validates the charge-person entry form, asks the user to confirm a possible duplicate, and
''' builds and styles the charge-person list grid. IsCommit runs the name, reading and customer
''' checks in a fixed order and stops at the first failure, which shows a warning and focuses the
''' faulty TextBox. IsDuplicate asks DbCharge whether similar records exist and lists them for a
''' Yes/No decision. For the list, Set_DataGridViewColumns_List maps query rows onto the column set
''' from Create_DataGridViewColumns_List, and Change_DataGridViewStyle_List sizes those columns by
''' their names, so the three must use the same column names.
''' </summary>
Public Class PrivateClassCharge
    Implements IDisposable

#Region "IDisposable Support"
    ''' <summary>
    ''' Set to True by the first Dispose call; later calls only set it to True again.
    ''' </summary>
    Private disposedValue As Boolean = False ' 重複する呼び出しを検出するには

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    ' このコードは、破棄可能なパターンを正しく実装できるように Visual Basic によって追加されました。
    Public Sub Dispose() Implements IDisposable.Dispose
        ' このコードを変更しないでください。クリーンアップ コードを上の Dispose(disposing As Boolean) に記述します。
        Dispose(True)
        ' Tells the runtime not to run a finalizer for this instance once Dispose has already run.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

#Region "Validating"
    ''' <summary>全てのバリデーションを行う</summary>
    ''' <returns>入力に関する項目が正常ならTrue、異常ならFalseを返す</returns>
    Default Public ReadOnly Property IsCommit(ByVal name_kanji As TextBox, ByVal name_kana As TextBox, ByVal customer_code As TextBox, ByVal customer_name As TextBox) As Boolean
        Get
            ' The checks run in screen order and the first failure returns at once, so the user
            ' sees only one message and focus lands on the first bad field.
            If IsCommit_NameKanji(name_kanji) = False Then Return False
            If IsCommit_NameKana(name_kana) = False Then Return False
            If IsCommit_Customer(customer_code, customer_name) = False Then Return False
            Return True
        End Get
    End Property

    ''' <summary>担当者名のバリデーションを行う</summary>
    ''' <returns>入力に関する項目が正常ならTrue、異常ならFalseを返す</returns>
    Private ReadOnly Property IsCommit_NameKanji(ByVal target As TextBox) As Boolean
        Get
            If Validation.IsEmpty(target.Text) = True Then
                Dim msg As String = "担当者名を入力してください。"
                MessageBox.Show(msg, "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                target.Focus()
                Return False
            End If
            Return True
        End Get
    End Property

    ''' <summary>フリガナのバリデーションを行う</summary>
    ''' <returns>入力に関する項目が正常ならTrue、異常ならFalseを返す</returns>
    Private ReadOnly Property IsCommit_NameKana(ByVal target As TextBox) As Boolean
        Get
            If Validation.IsEmpty(target.Text) = True Then
                Dim msg As String = "フリガナを入力してください。"
                MessageBox.Show(msg, "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                target.Focus()
                Return False
            End If
            Return True
        End Get
    End Property

    ''' <summary>登録されている取引先のバリデーションを行う</summary>
    ''' <returns>入力に関する項目が正常ならTrue、異常ならFalseを返す</returns>
    Private ReadOnly Property IsCommit_Customer(ByVal code As TextBox, ByVal name As TextBox) As Boolean
        Get
            ' An empty customer code is accepted, so the customer is optional; the name box is
            ' checked only when a code is present.
            If Validation.IsEmpty(code.Text) = True Then Return True
            If Validation.IsEmpty(name.Text) = True Then
                Dim msg As String = "登録されている取引先を入力してください。"
                MessageBox.Show(msg, "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ' Focus goes to the code box rather than the name box, because the code is the
                ' field the user corrects.
                code.Focus()
                Return False
            End If
            Return True
        End Get
    End Property

    ''' <summary>重複データがあり、処理を中断した場合はFalse、処理実行の場合はTrueを返す</summary>
    Public ReadOnly Property IsDuplicate(ByVal code As TextBox, ByVal name_kanji As TextBox, ByVal name_kana As TextBox) As Boolean
        Get
            ' Despite the name, True means "go ahead": either no duplicate was found or the user
            ' chose Yes. False is returned only when the user answers No.
            If DbCharge.IsDuplicate(code.Text, name_kanji.Text, name_kana.Text) = True Then
                ' Fetched with no arguments right after the duplicate check, so this call must
                ' stay directly after DbCharge.IsDuplicate.
                Dim dt As DataTable = DbCharge.Get_DuplicateData
                ' 500 is only the starting capacity; the builder grows if the list of duplicates
                ' is longer.
                Dim msg As New System.Text.StringBuilder(500)
                msg.AppendLine("以下の担当者と重複している可能性があります。")
                msg.AppendLine("登録を行いますか？")
                msg.AppendLine()
                For Each row As DataRow In dt.Rows
                    ' Each duplicate is shown on its own line as "code, name, reading".
                    msg.AppendLine(row("担当者コード").ToString & ", " & row("担当者名").ToString & ", " & row("担当者名カナ").ToString)
                Next
                If MessageBox.Show(msg.ToString, "メッセージ", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Return False
            End If
            Return True
        End Get
    End Property
#End Region

#Region "DataGridView"
    ''' <summary>リストのカラムを定義して返す</summary>
    ''' <returns>定義されたカラムを空のリスト</returns>
    Public Function Create_DataGridViewColumns_List() As DataTable
        ' These column names are matched as literals in Change_DataGridViewStyle_List; renaming
        ' one here without changing it there leaves that column unstyled.
        Dim dt As New DataTable
        dt.Columns.Add("コード", GetType(String))
        dt.Columns.Add("担当者名", GetType(String))
        dt.Columns.Add("フリガナ", GetType(String))
        dt.Columns.Add("取引先", GetType(String))
        dt.Columns.Add("TEL", GetType(String))
        dt.Columns.Add("E-Mail", GetType(String))
        dt.Columns.Add("削除フラグ", GetType(String))
        dt.Columns.Add("削除フラグ名称", GetType(String))
        Return dt
    End Function

    ''' <summary>リストに表示するテーブルを生成して返す</summary>
    ''' <param name="v_dt">一覧表示を行うレコード</param>
    ''' <returns>一覧表示用に定義したテーブル</returns>
    Public Function Set_DataGridViewColumns_List(ByVal v_dt As DataTable) As DataTable
        ' Starting from the empty column set means an input with no rows still returns a table
        ' with all eight columns, which is how the list is cleared.
        Dim dt As DataTable = Create_DataGridViewColumns_List()
        For Each row As DataRow In v_dt.Rows
            Dim add_row As DataRow = dt.NewRow
            add_row("コード") = row("担当者コード").ToString
            add_row("担当者名") = row("担当者名").ToString
            add_row("フリガナ") = row("担当者名カナ").ToString
            ' Code and name are joined with a space, for example "001" and "Sample" give "001
            ' Sample"; when both are empty the cell holds a single space.
            add_row("取引先") = row("取引先コード").ToString & " " & row("取引先名").ToString
            add_row("TEL") = row("連絡先電話番号").ToString
            add_row("E-Mail") = row("メールアドレス").ToString
            add_row("削除フラグ") = row("削除フラグ").ToString
            ' The raw flag stays in its own hidden column, and its display name is produced by
            ' SharedMethod.GetName_DeleteFlag from the same value.
            add_row("削除フラグ名称") = SharedMethod.GetName_DeleteFlag(row("削除フラグ"))
            dt.Rows.Add(add_row)
        Next
        Return dt
    End Function

    ''' <summary>リスト表示する項目のデザインを行う</summary>
    Public Sub Change_DataGridViewStyle_List(ByRef dgv As DataGridView)
        ' Columns whose names match no case below keep their default width and header.
        For Each col As DataGridViewColumn In dgv.Columns
            Dim colName As String = col.Name
            Select Case colName
                Case "コード"
                    col.Width = 80
                Case "担当者名"
                    col.Width = 150
                Case "フリガナ"
                    col.Width = 150
                Case "取引先"
                    col.Width = 150
                Case "TEL"
                    col.Width = 100
                Case "E-Mail"
                    col.Width = 150
                Case "削除フラグ"
                    ' The raw flag is hidden; users see only the display-name column.
                    col.Visible = False
                Case "削除フラグ名称"
                    ' The header is shortened to one character so the column fits its 50-pixel
                    ' width.
                    col.HeaderText = "削"
                    col.Width = 50
            End Select
        Next
    End Sub
#End Region

End Class
