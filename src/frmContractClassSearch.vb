' Dialog for finding a contract category and returning its code to the caller. Load resets the
' filter and binds an empty table shaped by PrivateClassContractClass, so the grid shows its
' columns before any search. Search queries DbContractClass.Get_ForList by name and deletion
' filter, then rebinds the grid through the same column helper. Decide copies the current row's
' code into Val_Code and closes with OK, while Back closes with Cancel. A caller should therefore
' read Val_Code only after an OK result.
Imports Common
Public Class frmContractClassSearch
    Inherits BaseForm
    Implements ISearchForm

    Private prvcls As PrivateClassContractClass = New PrivateClassContractClass

    ''' <summary>
    ''' ボタン「戻る(キャンセル)」クリック
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btnBack_Click(sender As Object, e As System.EventArgs) Handles btnBack.Click

        'キャンセルして戻る
        Me.DialogResult = DialogResult.Cancel
        ' Setting DialogResult before Close lets a ShowDialog caller tell a cancel apart from a
        ' selection.
        Me.Close()

    End Sub


    Private Sub frmContractClassSearch_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Clear_Form()
        Clear_List()
    End Sub


    ''' <summary>
    ''' 選択コード　契約書種別コード
    ''' </summary>
    ''' <remarks></remarks>
    Private _code As String
   

    Private Sub btnSearch_Click(sender As System.Object, e As System.EventArgs) Handles btnSearch.Click

        Cursor.Current = Cursors.WaitCursor

        Me.Search()

        ' The notice appears after the grid has been rebound, so an empty result clears any
        ' earlier rows instead of keeping them.
        If Me.DataGridView1.RowCount = 0 Then
            MessageBox.Show("対象がありません。検索条件を見直してください。", _
                            "メッセージ", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Information)
            Return
        End If

    End Sub

    Private Sub btnDecide_Click(sender As System.Object, e As System.EventArgs) Handles btnDecide.Click

        ' Decide reads CurrentRow directly, so the button does nothing unless a row is selected.
        If Me.DataGridView1.CurrentRow Is Nothing Then Return
        If Me.DataGridView1.CurrentRow.Index < 0 Then Return

        Me.Decide()

    End Sub

    Private Sub DataGridView1_CellDoubleClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick

        ' Header cells report negative indices, so only double-clicks on data cells select a row.
        If e.RowIndex < 0 Then Return

        If e.ColumnIndex < 0 Then Return

        ' Double-clicks are ignored while the cursor is not the default, such as the wait cursor
        ' set by a search.
        If Cursor.Current <> Cursors.Default Then Return

        Me.Decide()

    End Sub

#Region "フォーマットチェック"

    ''' <summary>
    ''' フォーマットチェック　全角
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Validating_Zenkaku(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtName.Validating

        Dim obj As TextBox = TryCast(sender, TextBox)

        If Validation.IsValidating_Zenkaku(obj) = False Then e.Cancel = True : Return

    End Sub

#End Region

    ''' <summary>
    ''' 選択コード　契約書種別コード
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Val_Code() As String
        Get
            Return Me._code
        End Get
        Set(value As String)
            Me._code = value
        End Set
    End Property

#Region "ISearchForm"

    Private Sub Search() Implements ISearchForm.Search

        Dim kensakuName As String = Me.txtName.Text
        Dim delType As Declaration.enDELTYPE
        ' Checking cbDelType switches the filter from enDELTYPE.USE to enDELTYPE.ALL.
        If Me.cbDelType.Checked Then
            delType = Declaration.enDELTYPE.ALL
        Else
            delType = Declaration.enDELTYPE.USE
        End If

        Dim dt As DataTable = New DataTable()

        ' The empty DataTable created above is replaced by the query result.
        dt = DbContractClass.Get_ForList(kensakuName, delType)
        Me.DataGridView1.DataSource = prvcls.Set_DataGridViewColumns_List(dt)

    End Sub

    Private Sub Decide() Implements ISearchForm.Decide

        ' The code cell is looked up by column name, so the bound table must contain that column.
        ' Its value is converted with ToString before being stored.
        Me.Val_Code = Me.DataGridView1.Item("契約書種別コード", Me.DataGridView1.CurrentRow.Index).Value.ToString()
        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub

    Private Sub Clear_Form() Implements ISearchForm.Clear_Form
        Me.txtName.Text = ""
        Me.cbDelType.Checked = False
    End Sub

    Private Sub Clear_List() Implements ISearchForm.Clear_List

        ' Clearing the columns first means the layout comes only from the bound table.
        ' Change_DataGridViewContractClass_List runs after DataSource is set, so it works on the
        ' columns that binding produced.
        Me.DataGridView1.Columns.Clear()
        Dim dt As DataTable = prvcls.Set_DataGridViewColumns_List(New DataTable())
        Me.DataGridView1.DataSource = dt
        prvcls.Change_DataGridViewContractClass_List(Me.DataGridView1)

    End Sub

#End Region

End Class
