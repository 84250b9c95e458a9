' A modal picker for a person in charge. It filters records by name (kana or kanji), by deleted
' state and by customer code, lists them in a grid, and returns the chosen code in Val_Code with
' DialogResult OK. The caller sets the Disp_ properties before showing the form. On load,
' Clear_Form applies them, Clear_List lays out the empty grid, and Search fills it. A row is
' chosen with the decide button or a double-click, or a newly registered record's code is returned
' directly. Back closes the form with Cancel.
Imports MsgBox = System.Windows.Forms.MessageBox


Public Class frmChargeSearch
    Inherits BaseForm
    Implements ISearchForm

#Region "変数"
    ''' <summary>
    ''' Builds the grid's column layout from a DataTable and applies the grid style, for both Search
    ''' and Clear_List.
    ''' </summary>
    Private prvcls As PrivateClassCharge = New PrivateClassCharge
    ''' <summary>
    ''' Together with the partner flag, this selects the name lookup in Clear_Form and the dialog
    ''' opened by the customer search button.
    ''' </summary>
    Private _owncompanyflag_own As Boolean = False          '自社検索フラグ
    Private _owncompanyflag_other As Boolean = False        '他社検索フラグ
    Private _customercode As String = ""                    '取引先コード
    ''' <summary>
    ''' The form reads these four Disp_ values only in Clear_Form, which runs on Load. They must
    ''' therefore be set before the form is shown.
    ''' </summary>
    Private _register_button As Boolean = False             '新規登録ボタンの表示制御フラグ
    ''' <summary>
    ''' Holds the chosen code and stays Nothing until Decide runs. Callers should read it only after
    ''' DialogResult OK.
    ''' </summary>
    Private _code As String

#End Region


#Region "初期表示"
    Public Property Disp_OwnCompanyFlag() As Boolean
        Get
            Return _owncompanyflag_own
        End Get
        Set(ByVal value As Boolean)
            _owncompanyflag_own = value
        End Set
    End Property

    Public Property Disp_PartnerCompanyFlag() As Boolean
        Get
            Return _owncompanyflag_other
        End Get
        Set(ByVal value As Boolean)
            _owncompanyflag_other = value
        End Set
    End Property

    Public Property Disp_CustomerCode() As String
        Get
            Return _customercode
        End Get
        Set(ByVal value As String)
            _customercode = value
        End Set
    End Property

    Public Property Disp_Register_Button() As Boolean
        Get
            Return _register_button
        End Get
        Set(ByVal value As Boolean)
            _register_button = value
        End Set
    End Property

#End Region


    Public Property Val_Code As String
        Get
            Return _code
        End Get
        Set(ByVal value As String)
            _code = value
        End Set
    End Property

#Region "共通処理"
    ''' <summary>
    ''' 検索実行
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Search() Implements ISearchForm.Search

        '担当者検索
        Dim TukeNmType As Declaration.enNAMETYPE
        ' The KANA or KANJI match comes from the radio buttons. Clear_Form checks the first
        ' button, so a search started from Load uses KANA.
        If rbNameType1.Checked Then
            TukeNmType = Declaration.enNAMETYPE.KANA
        ElseIf rbNameType2.Checked Then
            TukeNmType = Declaration.enNAMETYPE.KANJI
        End If
        Dim charge As String = txtName.Text

        Dim DelType As Declaration.enDELTYPE
        ' When the box is checked, the search includes deleted records (ALL). When it is
        ' unchecked, only records in use (USE) are returned.
        If cbDelType.Checked Then
            DelType = Declaration.enDELTYPE.ALL
        Else
            DelType = Declaration.enDELTYPE.USE
        End If

        '取引先検索
        Dim Torihikisakicode As String = txtCustomerCode.Text
        Dim dtlist As DataTable = New DataTable
        ' The customer code is sent as typed in the text box, even if it is empty. The result goes
        ' through prvcls so the grid gets its fixed column layout.
        dtlist = DbCharge.Get_ForSearch(TukeNmType, charge, DelType, Torihikisakicode)
        Me.DataGridView1.DataSource = prvcls.Set_DataGridViewColumns_List(dtlist)
    End Sub

    ''' <summary>
    ''' 決定処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Decide() Implements ISearchForm.Decide
        ' Takes the value in the column named "コード" from the current row. Callers must make sure a
        ' current row exists.
        Val_Code = Me.DataGridView1.Item("コード", Me.DataGridView1.CurrentRow.Index).Value.ToString()
        DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' 決定
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Decide(ByVal code As String)
        ' Used after a new registration, where the code comes from the register form and not from
        ' the grid.
        Val_Code = code
        DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' フォームクリア
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Clear_Form() Implements ISearchForm.Clear_Form


        ' A preset customer code fills the box, and its name is then looked up. When both flags
        ' are True or both are False, the lookup uses Get_CustomerName. When only the own flag is
        ' True it uses Get_OwnName, and when only the partner flag is True it uses
        ' Get_PartnerName.
        If Not Validation.IsEmpty(Disp_CustomerCode) Then

            txtCustomerCode.Text = Disp_CustomerCode

            If Disp_OwnCompanyFlag = True AndAlso Disp_PartnerCompanyFlag = True Then
                '取引先・自社名取得
                SearchCustomer.Get_CustomerName(txtCustomerCode, txtCustomerName)
            ElseIf Disp_OwnCompanyFlag = True AndAlso Disp_PartnerCompanyFlag = False Then
                '自社名取得
                SearchCustomer.Get_OwnName(txtCustomerCode, txtCustomerName)
            ElseIf Disp_OwnCompanyFlag = False AndAlso Disp_PartnerCompanyFlag = True Then
                '他社名取得
                SearchCustomer.Get_PartnerName(txtCustomerCode, txtCustomerName)
            ElseIf Disp_OwnCompanyFlag = False AndAlso Disp_PartnerCompanyFlag = False Then
                SearchCustomer.Get_CustomerName(txtCustomerCode, txtCustomerName)
            End If

        Else
            txtCustomerCode.Text = ""
            txtCustomerName.Text = ""
        End If

        ' The name box is output only. It is filled by the lookups.
        SharedMethod.Switch_ReadOnly(txtCustomerName, True)

        rbNameType1.Checked = True
        txtName.Text = ""
        cbDelType.Checked = False

        If Disp_Register_Button Then
            btnRegister.Visible = True
        Else
            btnRegister.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' 一覧クリア
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Clear_List() Implements ISearchForm.Clear_List
        ' Dropping the old columns first keeps earlier columns from staying beside the newly bound
        ' ones. The style is applied after binding so that it reaches the new columns.
        Me.DataGridView1.Columns.Clear()
        Dim dtlist As DataTable = prvcls.Set_DataGridViewColumns_List(New DataTable)
        Me.DataGridView1.DataSource = dtlist
        prvcls.Change_DataGridViewStyle_List(Me.DataGridView1)
    End Sub

#End Region


    Private Sub frmChargeSearch_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Clear_Form must run before Search because Search reads txtCustomerCode and the radio
        ' buttons that Clear_Form sets.
        Clear_Form()
        Clear_List()
        Search()
    End Sub


#Region "戻るボタン"
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
#End Region

#Region "検索ボタン"
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Search()

        ' Search has already replaced the grid contents, so zero rows means no record matched the
        ' current conditions.
        If Me.DataGridView1.RowCount = 0 Then
            MsgBox.Show("対象がありません。検索条件を見直してください。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
    End Sub
#End Region

#Region "決定ボタン"
    Private Sub btnDecide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDecide.Click
        ' CurrentRow is Nothing when the grid is empty, so nothing is returned in that case.
        If Not Me.DataGridView1.CurrentRow Is Nothing Then
            If Me.DataGridView1.CurrentRow.Index < 0 Then Exit Sub
            Decide()
        End If
    End Sub
#End Region

#Region "ダブルクリックで決定ボタン"
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        ' Double-clicks on header cells, which have a negative row or column index, are ignored.
        If e.RowIndex < 0 Then Exit Sub
        If e.ColumnIndex < 0 Then Exit Sub

        ' The double-click is ignored while Cursor.Current is anything other than the default
        ' cursor, such as the wait cursor set by the search and register buttons.
        If System.Windows.Forms.Cursor.Current <> Cursors.Default Then Exit Sub

        Decide()
    End Sub
#End Region

#Region "新規登録ボタン"
    ''' <summary>
    ''' 新規登録画面呼出し 2011/2/15
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegister.Click
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        ' When Restrictions.IsAddCharge returns False, an error message is shown and the register
        ' form never opens.
        If Restrictions.IsAddCharge = False Then
            MsgBox.Show("試用版で登録できるのは5件までです。", _
                             "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim frmCharge As frmChargeRegister = New frmChargeRegister

        frmCharge.ShowDialog()

        ' A non-empty code from the register form closes this picker at once with that code. An
        ' empty code leaves the picker open. The register form is disposed in both cases.
        If Not Validation.IsEmpty(frmCharge.Val_Code) Then
            Decide(frmCharge.Val_Code)
        End If
        frmCharge.Dispose()
    End Sub
#End Region

#Region "取引先検索ボタン"
    Private Sub btnSearchCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchCustomer.Click

        ' When both flags are False or both are True, Search_All is opened. When only one flag is
        ' True, Search receives both flags. A Cancel result leaves the code and name boxes to the
        ' dialog and does nothing more here.
        If Disp_OwnCompanyFlag = False AndAlso Disp_PartnerCompanyFlag = False Then
            '自社・他社両方Falseならすべて
            Dim result As DialogResult = SearchCustomer.Search_All(txtCustomerCode, txtCustomerName, False)
            If result = Windows.Forms.DialogResult.Cancel Then
                'キャンセル時は何もしない。
                Exit Sub
            End If
        ElseIf Disp_OwnCompanyFlag = True AndAlso Disp_PartnerCompanyFlag = True Then
            '自社・他社両方Trueでもすべて
            Dim result As DialogResult = SearchCustomer.Search_All(txtCustomerCode, txtCustomerName, False)
            If result = Windows.Forms.DialogResult.Cancel Then
                'キャンセル時は何もしない。
                Exit Sub
            End If
        Else
            '上記以外（自社のみ・他社のみ）ならフラグの設定で検索
            Dim result As DialogResult = SearchCustomer.Search(txtCustomerCode, txtCustomerName, Disp_OwnCompanyFlag, Disp_PartnerCompanyFlag, False)
            If result = Windows.Forms.DialogResult.Cancel Then
                'キャンセル時は何もしない。
                Exit Sub
            End If
        End If

    End Sub
#End Region

#Region "取引先コード入力で表示"
    ''' <summary>
    ''' フォーカス喪失
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub txtCustomerCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCustomerCode.Validating
        '取消の場合チェック除外
        If Me.ActiveControl.CausesValidation = False Then Exit Sub

        '取引先名表示
        SearchCustomer.Get_CustomerName(txtCustomerCode, txtCustomerName)

    End Sub
#End Region


    ''' <summary>
    ''' 全角チェック
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Validating_Zenkaku(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtName.Validating
        '全角チェック
        Dim txt As System.Windows.Forms.TextBox = TryCast(sender, System.Windows.Forms.TextBox)
        ' Setting e.Cancel keeps the focus in txtName until the full-width check passes.
        If Validation.IsValidating_Zenkaku(txt) = False Then
            e.Cancel = True
        End If
    End Sub

End Class
