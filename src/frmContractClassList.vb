''' <summary>
''' Lists contract document types, letting the user filter by name and choose whether deleted
''' records are included. Search reads the filter controls, queries DbContractClass.Get_ForList and
''' passes the result through PrivateClassContractClass to become the grid's DataSource. A
''' DataGridViewSort object is created on load, after Clear_List has built the empty columns, and it
''' keeps the grid ordered across refreshes. After a search, a modal register or modify dialog, or a
''' successful delete, the handlers call the sort object, run Search, then call Sort again. Refer
''' opens a non-modal form and does not refresh the list.
''' </summary>
Public Class frmContractClassList
    Implements IListForm

#Region "変数定義"
    ''' <summary>
    ''' Shared helper that builds and styles the grid's table for every Search and Clear_List call.
    ''' </summary>
    Private prvcls As New PrivateClassContractClass
    ''' <summary>
    ''' Created in the Load handler; a button handler that runs before Load has finished would find
    ''' it Nothing.
    ''' </summary>
    Private dgv_sort As DataGridViewSort
#End Region

#Region "Interface"
    ''' <summary>IListForm.Search
    ''' <para>検索ボタンが実行する処理を入れます</para></summary>
    Private Sub Search() Implements IListForm.Search
        Dim searchName As String = txtName.Text

        Dim searchDeleteFlag As Declaration.enDELTYPE
        ' Ticking the checkbox includes deleted records (ALL); otherwise only records in use (USE)
        ' are searched.
        If cbDelType.Checked = True Then
            searchDeleteFlag = Declaration.enDELTYPE.ALL
        Else
            searchDeleteFlag = Declaration.enDELTYPE.USE
        End If

        Dim dt As New DataTable
        dt = DbContractClass.Get_ForList(searchName, searchDeleteFlag)

        'アイテムの一覧を表示
        DataGridView1.DataSource = prvcls.Set_DataGridViewColumns_List(dt)
    End Sub

    ''' <summary>IListForm.Clear_Form
    ''' <para>フォームに表示している検索条件を空にする処理などを入れます</para></summary>
    Private Sub Clear_Form() Implements IListForm.Clear_Form
        txtName.Text = ""
        cbDelType.Checked = False
    End Sub

    ''' <summary>IListForm.Clear_List
    ''' <para>フォームに表示している一覧を初期値に戻す処理を入れます</para></summary>
    Private Sub Clear_List() Implements IListForm.Clear_List
        '中身を空に
        DataGridView1.Columns.Clear()          'リストに表示しているカラムを削除
        ' Passing an empty table gives the full column set with no rows, so the grid shows headers
        ' even before any search.
        Dim dt As DataTable = prvcls.Set_DataGridViewColumns_List(New DataTable)     'リストに表示するテーブルを空で作成
        DataGridView1.DataSource = dt                       '空のカラム情報をリストにセット
        ' Styling needs the columns to exist, so it must follow the DataSource assignment above.
        prvcls.Change_DataGridViewContractClass_List(DataGridView1)  'リストに表示するカラムを空のテーブルを使用して作成する
    End Sub
#End Region

#Region "フォームロード"
    Private Sub frmContractClassList_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Clear_Form()
        Clear_List()
        ' Must come after Clear_List, because it looks up the index of the "契約書種別コード" column,
        ' which exists only once the empty table is bound.
        dgv_sort = New DataGridViewSort(DataGridView1, 0, SortOrder.Ascending, DataGridView1.Columns("契約書種別コード").Index, -1)
    End Sub
#End Region

#Region "戻るボタン"
    Private Sub btnBack_Click(sender As Object, e As System.EventArgs) Handles btnBack.Click
        Me.Close()
    End Sub
#End Region

#Region "検索ボタン"
    Private Sub btnSearch_Click(sender As System.Object, e As System.EventArgs) Handles btnSearch.Click
        dgv_sort.Init()
        Search()    '検索
        ' Search replaces the DataSource and the order with it, so Sort is called afterwards to
        ' reapply the ordering.
        dgv_sort.Sort()

        '一覧の件数が０件の場合、その旨を表示
        If DataGridView1.RowCount = 0 Then
            ' Shown after sorting when the refreshed grid has no rows.
            Dim msg As String = "対象がありません。検索条件を見直してください。"
            MessageBox.Show(msg, "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
    End Sub
#End Region

#Region "新規登録ボタン"
    Private Sub btnRegister_Click(sender As System.Object, e As System.EventArgs) Handles btnRegister.Click
        '新規登録画面の表示
        Dim frm As New frmContractClassRegister
        ' ShowDialog blocks until the register form closes, so the refresh below sees any newly
        ' added record.
        frm.ShowDialog()
        frm.Dispose()
        dgv_sort.Update()
        Search()
        dgv_sort.Sort()
    End Sub
#End Region

#Region "リストの照会ボタン"
    Private Sub btnRefer_Click(sender As System.Object, e As System.EventArgs) Handles btnRefer.Click
        If DataGridView1.CurrentRow IsNot Nothing Then
            ' Exits without opening a form when the current row index is negative.
            If DataGridView1.CurrentRow.Index < 0 Then Exit Sub
            'キー項目の取得
            Dim key As String = DataGridView1("契約書種別コード", DataGridView1.CurrentCell.RowIndex).Value.ToString

            '画面表示
            Dim frm As New frmContractClassRefer
            frm.Key_ContractClassCode = key
            ' Show is non-modal, so this handler returns at once and the list is not refreshed.
            frm.Show()
        End If
    End Sub
#End Region

#Region "リストの変更ボタン"
    Private Sub btnModify_Click(sender As System.Object, e As System.EventArgs) Handles btnModify.Click
        If DataGridView1.CurrentRow IsNot Nothing Then
            If DataGridView1.CurrentRow.Index < 0 Then Exit Sub
            'キー項目の取得
            Dim key As String = DataGridView1("契約書種別コード", DataGridView1.CurrentCell.RowIndex).Value.ToString()

            '画面表示
            Dim frm As New frmContractClassModify
            frm.Key_ContractClassCode = key
            ' Modal, like Register, so the refresh below runs only after the edit form closes.
            frm.ShowDialog()
            frm.Dispose()
            dgv_sort.Update()
            Search()
            dgv_sort.Sort()
        End If
    End Sub
#End Region

#Region "リストの削除ボタン"
    Private Sub btnDelete_Click(sender As System.Object, e As System.EventArgs) Handles btnDelete.Click
        If DataGridView1.CurrentRow IsNot Nothing Then
            If DataGridView1.CurrentRow.Index < 0 Then Exit Sub
            '削除してよいか確認
            If MessageBox.Show("削除を行います。よろしいですか？", "メッセージ", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                ' Answering No shows a cancel notice and leaves the record and the list unchanged.
                MessageBox.Show("中断しました。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            'キー項目の取得
            Dim key As String = DataGridView1("契約書種別コード", DataGridView1.CurrentCell.RowIndex).Value.ToString

            '削除実行
            Dim rowCount As Integer = DbContractClass.Delete(key)

            ' Zero affected rows counts as a failure; the list is refreshed only when at least one
            ' row was deleted.
            If rowCount > 0 Then
                MessageBox.Show("削除しました。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                dgv_sort.Update()
                Search()
                dgv_sort.Sort()
            Else
                MessageBox.Show("エラーが発生した為、削除できませんでした。" & vbCrLf & _
                                "システム管理者に連絡してください。", "メッセージ", _
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub
#End Region

#Region "Validating"
    ''' <summary>全角で入力されていない場合のValidating処理</summary>
    Private Sub Validating_Zenkaku(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles txtName.Validating
        ' Setting Cancel keeps focus in txtName until it passes the full-width check.
        If Validation.IsValidating_Zenkaku(TryCast(sender, TextBox)) = False Then
            e.Cancel = True
            Exit Sub
        End If
    End Sub
#End Region

End Class
