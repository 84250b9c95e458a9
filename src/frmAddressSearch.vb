' Lets the user look up a postal code in CSV files and return the chosen address to the form that
' opened it. On load and on each search, Display_List rebuilds the shared dtZip table from every
' CSV in the configured folder. It then filters that table on the exact seven-character code typed
' and binds a copy of the matches to the grid. Choosing a row, by button or double-click, packs it
' into a one-row table placed in Owner.Tag and closes with DialogResult.OK, while Back closes with
' Cancel.
Imports System.ComponentModel
Imports System.Configuration

Public Class frmAddressSearch
    Inherits BaseForm

    ''' <summary>
    ''' appSettings key holding the CSV folder path, combined with the startup folder; Path.Combine
    ''' keeps the setting unchanged when it is already absolute.
    ''' </summary>
    Private Const ZIPCODE_PATH As String = "ZipPath"

    Private dtZip As DataTable
    ''' <summary>
    ''' Preset by the caller before showing the form; Clear_Form copies it into the text box so the
    ''' first load can search at once.
    ''' </summary>
    Private _zipcode As String

    ''' <summary>選択された郵便番号取得・設定</summary>
    Public Property Key_ZipCode As String
        Get
            Return _zipcode
        End Get
        Set(ByVal Value As String)
            _zipcode = Value
        End Set
    End Property

#Region "画面初期化"
    Private Sub Display_List()
        ' Order matters: the table must exist and be emptied before reading, and filled before
        ' searching.
        Create_DisplayColumns_ZipCode()
        Read_ZipCSV()
        Search_ZipCode()
    End Sub
    Private Sub Create_DisplayColumns_ZipCode()

        ' The first call creates the table with its four columns; later calls only empty it, so
        ' rows from earlier searches never pile up.
        If IsNothing(dtZip) = True Then
            dtZip = New DataTable
        Else
            dtZip.Clear()
            Exit Sub
        End If

        dtZip.Columns.Add("郵便番号")
        dtZip.Columns.Add("都道府県名")
        dtZip.Columns.Add("市区町村名")
        dtZip.Columns.Add("町域名")
    End Sub
    Private Sub Read_ZipCSV()
        Dim sPath As String = ConfigurationManager.AppSettings(ZIPCODE_PATH)
        Dim sExecPath As String = Application.StartupPath
        Dim sFullPath As String = System.IO.Path.Combine(sExecPath, sPath)
        ' A missing folder leaves dtZip empty, so the search finds nothing.
        If System.IO.Directory.Exists(sFullPath) = False Then
            MessageBox.Show("郵便番号ファイルを保存するフォルダがありません。" & Environment.NewLine & _
                             "フォルダ名：[" & sFullPath & "]", _
                             "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If

        'ディレクトリ内のcsvを取得
        Dim files() As String
        files = System.IO.Directory.GetFiles(sFullPath, "*.csv")

        For Each file As String In files
            ' Each line must have at most four fields, placed in column order: postal code,
            ' prefecture, city, town area. Encoding.Default is the system code page on .NET
            ' Framework.
            Dim csv As New Microsoft.VisualBasic.FileIO.TextFieldParser(file, System.Text.Encoding.Default)
            csv.TextFieldType = FileIO.FieldType.Delimited
            csv.SetDelimiters(",")
            Dim arrRow As String()
            Dim dr As DataRow
            Dim i As Integer
            While csv.EndOfData = False
                arrRow = csv.ReadFields()
                dr = dtZip.NewRow
                i = 0
                For Each item As String In arrRow
                    dr.Item(i) = item
                    i += 1
                Next
                dtZip.Rows.Add(dr)
            End While
            csv.Close()
        Next

    End Sub

    Private Sub Search_ZipCode()
        Dim sZip As String = txtZipCode.Text.Trim
        ' Any other length skips filtering and leaves the grid as it was.
        If sZip.Length <> 7 Then Exit Sub

        Dim dr As DataRow()
        ' The text is placed in the filter expression as a quoted string literal.
        dr = dtZip.Select("郵便番号='" & sZip.Replace("'", "''") & "'")

        Dim dtSearchZip As DataTable = dtZip.Clone
        Dim row As DataRow
        For Each row In dr
            dtSearchZip.ImportRow(row)
        Next

        ' The grid is bound to a copy, so clearing and disposing the temporary table does not
        ' empty the grid.
        Me.DataGridView1.DataSource = dtSearchZip.Copy
        dtSearchZip.Clear()
        dtSearchZip.Dispose()
    End Sub
    Private Function IsDecide() As Boolean
        '明細が0件なら終了
        If Me.DataGridView1.RowCount = 0 Then
            MessageBox.Show("明細がありません。", _
                            "メッセージ", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Exclamation)
            Return False
        End If

        Return True
    End Function
#End Region

#Region "フォームクリア"
    Private Sub Clear_Form()
        Me.txtZipCode.Text = Me.Key_ZipCode
    End Sub
    Private Sub Clear_DataGridView()
        ' Removing the columns lets the grid auto-generate them again from the bound table.
        Me.DataGridView1.Columns.Clear()
    End Sub
#End Region

#Region "コントロールイベント"
    Private Sub frmAddressSearch_Load(ByVal sender As System.Object, _
                                      ByVal e As System.EventArgs) Handles Me.Load

        'フォームクリア
        Clear_Form()

        'データグリッドビュークリア
        Clear_DataGridView()

        '一覧表示
        Display_List()
    End Sub
    Private Sub btnBack_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) Handles btnBack.Click
        'フォームを閉じる
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) Handles btnSearch.Click
        If Me.txtZipCode.Text.Trim.Length <> 7 Then
            MessageBox.Show("郵便番号は7桁の数字で入力してください。", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' Display_List rereads every CSV file, which can take a while.
        Cursor.Current = Cursors.WaitCursor
        Display_List()
        If Me.DataGridView1.RowCount = 0 Then
            MessageBox.Show("対象がありません。検索条件を見直してください。", _
                            "メッセージ", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Information)
            Exit Sub
        End If
    End Sub

    Private Sub Decide_Address()
        '住所データテーブルの作成
        Dim dt As New DataTable
        dt.Columns.Add("郵便番号", GetType(String))
        dt.Columns.Add("都道府県名", GetType(String))
        dt.Columns.Add("市区町村名", GetType(String))
        dt.Columns.Add("町域名", GetType(String))

        'レコードの作成
        Dim dr As DataRow = dt.NewRow

        'データグリッドビュー明細から明細レコードをセット
        With Me.DataGridView1.CurrentRow

            dr.Item("郵便番号") = .Cells("郵便番号").Value.ToString
            dr.Item("都道府県名") = .Cells("都道府県名").Value.ToString
            dr.Item("市区町村名") = .Cells("市区町村名").Value.ToString
            dr.Item("町域名") = .Cells("町域名").Value.ToString

            dt.Rows.Add(dr)
        End With

        '親フォームにデータを受け渡す
        Me.Owner.Tag = dt.Copy

        '自身を閉じる
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
    Private Sub btnDecide_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) Handles btnDecide.Click
        '選択なし、又は不正ならば中断
        If Me.DataGridView1.CurrentRow Is Nothing Then Exit Sub
        ' A current row with a negative index is treated as no selection.
        If Me.DataGridView1.CurrentRow.Index < 0 Then Exit Sub

        '選択された住所をセット＆閉じる
        Decide_Address()
    End Sub
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        'ヘッダダブルクリックならば終了
        If e.RowIndex < 0 Then Exit Sub
        If e.ColumnIndex < 0 Then Exit Sub
        ' Ignores double-clicks while a non-default cursor, such as the search's wait cursor, is
        ' shown.
        If System.Windows.Forms.Cursor.Current <> Cursors.Default Then Exit Sub
        '選択された住所をセット＆閉じる
        Decide_Address()
    End Sub
    Private Sub txtZipCode_Validating(sender As Object, e As CancelEventArgs) Handles txtZipCode.Validating
        ' Skips the check when focus moves to a control that does not validate, so the user can
        ' leave with invalid text.
        If Me.ActiveControl.CausesValidation = False Then Exit Sub
        With TryCast(sender, TextBox)
            If .Text.Trim.Length = 0 Then Exit Sub
            If IsNumeric(.Text) = False Then
                MessageBox.Show("数字で入力してください。", "メッセージ", MessageBoxButtons.OK, _
                                MessageBoxIcon.Exclamation)
                ' Only non-numeric text blocks leaving the box; an empty box is allowed.
                e.Cancel = True
            ElseIf .Text.Trim.Length <> 7 Then
                ' A wrong length only warns and does not cancel, and the search button checks the
                ' length again.
                MessageBox.Show("郵便番号は7桁の数字で入力してください。", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End With
    End Sub
#End Region


End Class
