' Customer list screen: Search turns the kana/kanji radio buttons, the name text and the
' include-deleted checkbox into arguments for DbCustomer.Get_ForList, and binds the returned table
' through prvcls. Load clears the inputs and the list, then builds dgv_sort on the now-present
' "コード" column. Register, modify and delete refresh in a fixed order: dgv_sort.Update, Search,
' dgv_sort.Sort. The search button calls dgv_sort.Init instead of Update. Refer, modify, delete
' and CSV output all act on the grid's current row and return early when there is none.
Imports System.ComponentModel

Public Class frmCustomerList
    Implements IListForm

#Region "プロパティ"

    ''' <summary>
    ''' Shared helper that builds the grid's columns and style; both Search and Clear_List go
    ''' through it, so the column layout stays the same before and after a search.
    ''' </summary>
    Dim prvcls As New PrivateClassCustomer

#End Region

#Region "IListForm実装メソッド"

    ''' <summary>
    ''' 検索処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Search() Implements IListForm.Search

        ' If neither radio button is checked, this keeps the enum's zero value; Clear_Form checks
        ' rbNameType1, so one is normally set.
        Dim targetNameType As enNAMETYPE         'カナ漢字区分
        If rbNameType1.Checked Then
            targetNameType = enNAMETYPE.KANA
        ElseIf rbNameType2.Checked Then
            targetNameType = enNAMETYPE.KANJI
        End If

        'データ取得
        Dim targetName As String = txtName.Text
        Dim targetFlg As enDELTYPE
        ' Checked means deleted customers are listed too (ALL); unchecked limits the result to
        ' USE.
        If cbDelType.Checked Then
            targetFlg = enDELTYPE.ALL
        Else
            targetFlg = enDELTYPE.USE
        End If

        'DataTableにデータを取得
        Dim tbl As New DataTable

        ' The empty table created above is replaced by the query result.
        tbl = DbCustomer.Get_ForList(targetNameType, targetName, targetFlg)

        'DataGridViewの設定をする
        DataGridView1.DataSource = prvcls.Set_DataGridViewColumns_List(tbl)

    End Sub

    ''' <summary>
    ''' 画面クリア
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Clear_Form() Implements IListForm.Clear_Form
        ' Defaults: the first name type, an empty name, and deleted rows excluded.
        rbNameType1.Checked = True
        txtName.Text = ""
        cbDelType.Checked = False
    End Sub

    ''' <summary>
    ''' 一覧クリア
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Clear_List() Implements IListForm.Clear_List
        '一覧クリア（列情報も消す）
        DataGridView1.Columns.Clear()

        'DataGridViewの設定をする
        DataGridView1.DataSource = prvcls.Set_DataGridViewColumns_List(New DataTable())

        '一覧スタイル設定など変更する場合はここに記述
        prvcls.Change_DataGridViewStyle_List(DataGridView1)
    End Sub
#End Region

    ''' <summary>
    ''' Clear_List must run before dgv_sort is built, because the constructor looks up the index of
    ''' the "コード" column, which exists only after the empty table is bound.
    ''' </summary>
    Private Sub frmCustomerList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '画面クリア
        Clear_Form()

        '一覧クリア
        Clear_List()

        'ソートを初期化
        dgv_sort = New DataGridViewSort(DataGridView1, 0, SortOrder.Ascending, DataGridView1.Columns("コード").Index, -1)

    End Sub

#Region "戻るボタン"
    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        Me.Close()
    End Sub
#End Region

#Region "検索ボタン"
    ''' <summary>
    ''' 検索ボタンクリック
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        '待機カーソル
        Cursor.Current = Cursors.WaitCursor

        'ソートを初期化
        dgv_sort.Init()

        ' Init is called before this search, so a new search starts from the initial sort state,
        ' unlike the edit paths, which call Update.
        Call Search()

        'データグリッドビューにソート済みのデータを描画する
        dgv_sort.Sort()

        'データが取得できなかった場合はメッセージを表示する
        If DataGridView1.RowCount = 0 Then
            ' An empty result is reported only as information; the grid is left empty.
            MessageBox.Show("対象がありません。検索条件を見直してください。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
    End Sub

#End Region

#Region "新規登録ボタン"
    ''' <summary>
    ''' 新規登録ボタンクリック
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnRegister_Click(sender As Object, e As EventArgs) Handles btnRegister.Click
        '待機カーソル
        Cursor.Current = Cursors.WaitCursor

        '試用版の場合、件数チェック
        If Restrictions.IsAddCustomer = False Then
            ' Restrictions.IsAddCustomer decides whether adding is allowed; when it returns False,
            ' the register form never opens.
            MessageBox.Show("試用版で登録できるのは5件までです。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim frm As New frmCustomerRegister
        ' ShowDialog blocks until the register form closes, so the refresh below sees the new row;
        ' the form is then disposed explicitly.
        frm.ShowDialog()
        frm.Dispose()

        'ソートを一度解除してデータを最新化してからまたソートする
        dgv_sort.Update()

        Call Search()

        'データグリッドビューにソート済みのデータを描画する
        dgv_sort.Sort()

    End Sub

#End Region

#Region "照会ボタン"
    ''' <summary>
    ''' 照会ボタンクリック
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnRefer_Click(sender As Object, e As EventArgs) Handles btnRefer.Click
        ' Guards against an empty grid or no selection before reading the "コード" cell.
        If DataGridView1.CurrentRow Is Nothing Then
            Exit Sub
        ElseIf DataGridView1.CurrentRow.Index < 0 Then
            Exit Sub
        End If

        '待機カーソル
        Cursor.Current = Cursors.WaitCursor

        Dim Call_CustomerCode As String    '呼出し元へ渡す値
        Call_CustomerCode = DataGridView1("コード", DataGridView1.CurrentCell.RowIndex).Value.ToString
        Dim frm As New frmCustomerRefer
        frm.Key_CustomerCode = Call_CustomerCode
        ' The form is shown modelessly, so the list is not refreshed here and this handler does
        ' not dispose the form.
        frm.Show()

    End Sub

#End Region

#Region "変更ボタン"
    ''' <summary>
    ''' 変更ボタンクリック
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnModify_Click(sender As Object, e As EventArgs) Handles btnModify.Click
        If DataGridView1.CurrentRow Is Nothing Then
            Exit Sub
        ElseIf DataGridView1.CurrentRow.Index < 0 Then
            Exit Sub
        End If

        '待機カーソル
        Cursor.Current = Cursors.WaitCursor

        Dim Call_CustomerCode As String    '呼出し元へ渡す値
        Call_CustomerCode = DataGridView1("コード", DataGridView1.CurrentCell.RowIndex).Value.ToString
        Dim frm As New frmCustomerModify
        frm.Key_CustomerCode = Call_CustomerCode
        ' Modal, like registration, so the list is refreshed only after the edit form closes.
        frm.ShowDialog()
        frm.Dispose()

        'ソートを一度解除してデータを最新化してからまたソートする
        dgv_sort.Update()

        Call Search()

        'データグリッドビューにソート済みのデータを描画する
        dgv_sort.Sort()
    End Sub

#End Region

#Region "削除ボタン"
    ''' <summary>
    ''' 削除ボタンクリック
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        If DataGridView1.CurrentRow Is Nothing Then
            Exit Sub
        ElseIf DataGridView1.CurrentRow.Index < 0 Then
            Exit Sub
        End If

        ' Only a No answer aborts; with YesNo buttons, the other possible answer is Yes.
        If MessageBox.Show("削除を行います。よろしいですか？", "メッセージ", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            MessageBox.Show("中断しました。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        '待機カーソル
        Cursor.Current = Cursors.WaitCursor

        Dim Key_CustomerCode As String = DataGridView1("コード", DataGridView1.CurrentCell.RowIndex).Value.ToString
        ' A return value above zero counts as success and triggers a refresh; zero or less leaves
        ' the list as it is and shows the error message.
        If DbCustomer.Delete(Key_CustomerCode) > 0 Then
            MessageBox.Show("削除しました。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Information)

            'ソートを一度解除してデータを最新化してからまたソートする
            dgv_sort.Update()

            Call Search()

            'データグリッドビューにソート済みのデータを描画する
            dgv_sort.Sort()
        Else
            MessageBox.Show("エラーが発生した為、削除できませんでした。" & vbCrLf &
                            "システム管理者に連絡してください。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub
#End Region

#Region "CSV出力ボタン"
    Private Sub btnOutput_Click(sender As Object, e As EventArgs) Handles btnOutput.Click
        ' With no current row there is nothing to export.
        If DataGridView1.CurrentRow Is Nothing Then
            Exit Sub
        ElseIf DataGridView1.CurrentRow.Index < 0 Then
            Exit Sub
        End If

        '保存ファイル名
        Dim outfilepath As String = ""

        'ファイル保存ダイアログボックスを表示 キャンセルボタンが押されたら終了
        Dim clsCsv As New CsvFiles
        ' An empty path means the dialog was cancelled.
        outfilepath = clsCsv.Show_SaveFileDialog("")
        If Validation.IsEmpty(outfilepath) Then Exit Sub

        '出力するDataTableを作成
        Dim tbl As System.Data.DataTable = clsCsv.Create_CsvOutputData(DataGridView1)

        'CSV出力
        clsCsv.Output_CsvForDataGridView(outfilepath, tbl)

        MessageBox.Show("CSVファイルを出力しました。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
#End Region

#Region "テキストボックスの変更後イベント"
    Private Sub Validating_Zenkaku(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtName.Validating
        Dim ctl = TryCast(sender, TextBox)
        If Validation.IsValidating_Zenkaku(ctl) = False Then
            ' Cancelling Validating keeps focus in txtName until the full-width check passes.
            e.Cancel = True
            Exit Sub
        End If

    End Sub
#End Region

#Region "ソート"
    ''' <summary>
    ''' Set only in Load; every button handler that refreshes the list assumes it is already built.
    ''' </summary>
    Dim dgv_sort As DataGridViewSort

#End Region
End Class
