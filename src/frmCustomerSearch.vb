Public Class frmCustomerSearch
    Implements ISearchForm
    ''' <summary>
    ''' Shapes the grid's column set for both search results and the empty list, and applies the
    ''' grid style.
    ''' </summary>
    Private prvcls As New PrivateClassCustomer()
    ''' <summary>自社か取引先かを判別するフラグ</summary>
    Private _owncompanyflag_own As Boolean = False
    ''' <summary>
    ''' Partner-display flag, copied into cbOwnCompany1 by Clear_Form.
    ''' </summary>
    Private _owncompanyflag_other As Boolean = False
    ''' <summary>
    ''' Copied into pnlOwnCompany.Enabled by Clear_Form; false means the user cannot change the
    ''' own/partner checkboxes.
    ''' </summary>
    Private _owncompany_enabled As Boolean = False
    ''' <summary>
    ''' These flags are read only in Clear_Form, which Load calls once, so a caller must set them
    ''' before the form is shown.
    ''' </summary>
    Private _register_button As Boolean = False


    ''' <summary>
    ''' 他画面から、自社の表示するかどうかのフラグを設定
    ''' </summary>
    Public Property Disp_OwnCompanyFlag() As Boolean
        Get
            Return _owncompanyflag_own
        End Get
        Set(ByVal value As Boolean)
            _owncompanyflag_own = value
        End Set
    End Property

    ''' <summary>
    ''' 他画面から、取引先を表示するかどうかのフラグを設定
    ''' </summary>
    Public Property Disp_PartnerCompanyFlag() As Boolean
        Get
            Return _owncompanyflag_other
        End Get
        Set(ByVal value As Boolean)
            _owncompanyflag_other = value
        End Set
    End Property

    ''' <summary>
    '''他画面から、自社について入力可、不可を設定
    ''' </summary>
    Public Property Disp_OwnCompany_Enabled() As Boolean
        Get
            Return _owncompany_enabled
        End Get
        Set(ByVal value As Boolean)
            _owncompany_enabled = value
        End Set
    End Property

    ''' <summary>
    '''他画面から、自社取引先_新規登録ボタンを表示するかどうかのフラグを設定
    ''' </summary>
    Public Property Disp_Register_Button() As Boolean
        Get
            Return _register_button
        End Get
        Set(ByVal value As Boolean)
            _register_button = value
        End Set
    End Property

    ' 検索結果_コード
    Private _code As String
    ''' <summary>
    ''' Set only by the two Decide overloads just before closing with OK, so a caller should read it
    ''' only after an OK result.
    ''' </summary>
    Public Property Val_Code() As String
        Get
            Return _code
        End Get
        Set(value As String)
            _code = value
        End Set
    End Property

    ''' <summary>
    ''' Reads the name type, name text and checkbox states, queries customers and rebinds the grid,
    ''' replacing any previous result.
    ''' </summary>
    Public Sub Search() Implements ISearchForm.Search
        Dim DelType As Declaration.enDELTYPE
        Dim NameType As Declaration.enNAMETYPE

        ' Clear_Form checks rbNameType1, so a fresh form searches by KANA.
        If rbNameType1.Checked Then
            NameType = Declaration.enNAMETYPE.KANA
        ElseIf rbNameType2.Checked Then
            NameType = Declaration.enNAMETYPE.KANJI
        End If
        Dim Name As String = txtName.Text

        ' Clear_Form unchecks and hides this box, so searches after load use USE.
        If cbDelType.Checked Then
            DelType = Declaration.enDELTYPE.ALL
        Else
            DelType = Declaration.enDELTYPE.USE
        End If

        Dim dtSearch As New DataTable()
        ' The own-company checkbox (cbOwnCompany2) is passed before the partner one
        ' (cbOwnCompany1), matching how Clear_Form fills them.
        dtSearch = DbCustomer.Get_ForSearch(NameType, Name, DelType, cbOwnCompany2.Checked, cbOwnCompany1.Checked)

        ' Passing the result through prvcls gives the same layout as Clear_List, including the
        ' "コード" column that Decide reads.
        DataGridView1.DataSource = prvcls.Set_DataGridViewColumns_List(dtSearch)
    End Sub

    Public Sub Decide() Implements ISearchForm.Decide
        ' Needs a current row; btnDecide_Click checks for one, and a double-click on a cell
        ' supplies one.
        Val_Code = DataGridView1("コード", DataGridView1.CurrentRow.Index).Value.ToString()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Used after a new customer is registered, closing this form with that customer's code instead
    ''' of a grid row.
    ''' </summary>
    Private Sub Decide(ByVal code As String)
        Val_Code = code
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Public Sub Clear_Form() Implements ISearchForm.Clear_Form
        rbNameType1.Checked = True
        txtName.Text = ""
        cbDelType.Checked = False
        cbDelType.Visible = False

        cbOwnCompany2.Checked = Disp_OwnCompanyFlag
        cbOwnCompany1.Checked = Disp_PartnerCompanyFlag
        pnlOwnCompany.Enabled = Disp_OwnCompany_Enabled
        If Disp_Register_Button Then
            btnRegister.Visible = True
        Else
            btnRegister.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Columns are cleared first so the empty table's columns rebuild the grid, then the list style
    ''' is applied.
    ''' </summary>
    Public Sub Clear_List() Implements ISearchForm.Clear_List
        DataGridView1.Columns.Clear()
        Dim dt As DataTable = prvcls.Set_DataGridViewColumns_List(New DataTable)
        DataGridView1.DataSource = dt
        prvcls.Change_DataGridViewStyle_List(DataGridView1)
    End Sub

    Private Sub frmCustomerSearch_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Order matters: Clear_Form sets the checkboxes and name type that Search reads, and
        ' Clear_List styles the grid before the first results appear.
        Clear_Form()
        Clear_List()
        Search() '初期表示 
    End Sub


    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        ' Cancel leaves Val_Code untouched.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        ' カーソルを待機中カーソルに設定
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        Search()

        ' Search rebinds the grid, so RowCount here reflects the new result; zero rows brings up
        ' the message.
        If DataGridView1.RowCount = 0 Then
            System.Windows.Forms.MessageBox.Show("対象がありません。検索条件を見直してください。", "メッセージ", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
            Exit Sub
        End If
    End Sub

    Private Sub btnDecide_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDecide.Click
        ' An empty grid has no current row, so the click does nothing.
        If DataGridView1.CurrentRow Is Nothing Then
        Else
            If DataGridView1.CurrentRow.Index < 0 Then
                Exit Sub
            End If
            Decide()
        End If
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        ' Negative indexes mean a header was double-clicked, not a data cell.
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        If e.ColumnIndex < 0 Then
            Exit Sub
        End If

        ' カーソルが通常カーソル以外なら処理しない
        If System.Windows.Forms.Cursor.Current <> System.Windows.Forms.Cursors.Default Then
            Exit Sub
        End If

        Decide()
    End Sub

    Private Sub btnRegister_Click(sender As Object, e As System.EventArgs) Handles btnRegister.Click
        ' カーソルを待機中カーソルに設定
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' If Restrictions.IsAddCustomer refuses, the register form is not opened.
        If Not Restrictions.IsAddCustomer Then
            MessageBox.Show("試用版で登録できるのは5件までです。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim f As New frmCustomerRegister()
        f.ShowDialog()
        ' An empty code from the register form leaves this form open; a code closes it with OK,
        ' passing that code to the caller.
        If Not Validation.IsEmpty(f.Val_Code()) Then
            Decide(f.Val_Code()) ' 決定処理
        End If
        ' Disposed only after Val_Code has been read.
        f.Dispose()
    End Sub

    Private Sub Validating_Zenkaku(sender As Object, e As System.ComponentModel.CancelEventArgs) _
        Handles txtName.Validating

        ' Only txtName is wired to this handler, so the cast yields that text box.
        Dim txt As TextBox = TryCast(sender, TextBox)
        Dim result As Boolean = Validation.IsValidating_Zenkaku(txt)
        If result = False Then
            ' Cancelling keeps focus in the text box until its content passes the check.
            e.Cancel = True
            Exit Sub
        End If
    End Sub

End Class
