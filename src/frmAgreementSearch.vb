''' <summary>
''' Dialog that lets the user filter agreement records and returns the agreement number of the
''' chosen row through Val_Code, with DialogResult OK when a row is chosen and Cancel from the Back
''' button. On load it fills the class and order-type combos, resets the criteria with Clear_Form,
''' and builds an empty grid with Clear_List. It then creates the grid sorter on the 契約書番号 column,
''' runs Search and applies the sort. Search reads every criterion control, queries
''' DbAgreement.Get_ForSearch and binds the result after prvcls shapes its columns. The search
''' button repeats the same Init, Search, Sort order, while the lookup buttons and Validating
''' handlers fill the name boxes beside the three code boxes.
''' </summary>
Public Class frmAgreementSearch
    Implements ISearchForm

    ''' <summary>
    ''' Search and Clear_List both pass their tables through this helper's Set_DGVColumns before
    ''' binding, and Clear_List also styles the grid with Change_DGVStyle.
    ''' </summary>
    Dim prvcls As New SharedAgreementList.Search

    ''' <summary>
    ''' Stays Nothing until the Load handler creates it, which happens after Clear_List has made the
    ''' 契約書番号 column; btnSearch_Click calls Init and Sort on it without checking.
    ''' </summary>
    Private dgv_sort As DataGridViewSort

#Region "変数"
    ''' <summary>顧客コード</summary>
    Private _customercode As String = ""
    ''' <summary>請求元コード</summary>
    Private _chargecode As String = ""
    ''' <summary>クラス</summary>
    Private _class As String = ""
    ''' <summary>種別</summary>
    Private _type As String = ""
    ''' <summary>受発注区分</summary>
    Private _ordertype As String = ""
    ''' <summary>契約開始期間From</summary>
    Private _termstart_from As String = ""
    ''' <summary>契約開始期間To</summary>
    Private _termstart_to As String = ""
    ''' <summary>契約終了期間From</summary>
    Private _termfinish_from As String = ""
    ''' <summary>契約終了期間To</summary>
    Private _termfinish_to As String = ""
    ''' <summary>契約書コードを返す値</summary>
    Private _code As String
#End Region

#Region "プロパティ"
    ''' <summary>メニューフォーム用の顧客コード</summary>
    Public Property Disp_CustomerCode() As String
        Get
            Return _customercode
        End Get
        Set(ByVal value As String)
            _customercode = value
        End Set
    End Property
    ''' <summary>呼元で表示するコード</summary>
    Public Property Disp_ChargeCode() As String
        Get
            Return _chargecode
        End Get
        Set(ByVal value As String)
            _chargecode = value
        End Set
    End Property
    ''' <summary>初期表示（クラス）</summary>
    Public Property Disp_Class() As String
        Get
            Return _class
        End Get
        Set(ByVal value As String)
            _class = value
        End Set
    End Property
    ''' <summary>初期表示（種別）</summary>
    Public Property Disp_Type() As String
        Get
            Return _type
        End Get
        Set(ByVal value As String)
            _type = value
        End Set
    End Property
    ''' <summary>初期表示（受発注区分）</summary>
    Public Property Disp_OrderType() As String
        Get
            Return _ordertype
        End Get
        Set(ByVal value As String)
            _ordertype = value
        End Set
    End Property
    ''' <summary>初期表示（契約開始期間From）</summary>
    Public Property Disp_TermStart_From() As String
        Get
            Return _termstart_from
        End Get
        Set(ByVal value As String)
            _termstart_from = value
        End Set
    End Property
    ''' <summary>初期表示（契約開始期間To）</summary>
    Public Property Disp_TermStart_To() As String
        Get
            Return _termstart_to
        End Get
        Set(ByVal value As String)
            _termstart_to = value
        End Set
    End Property
    ''' <summary>初期表示（契約終了期間From）</summary>
    Public Property Disp_TermFinish_From() As String
        Get
            Return _termfinish_from
        End Get
        Set(ByVal value As String)
            _termfinish_from = value
        End Set
    End Property
    ''' <summary>初期表示（契約終了期間To）</summary>
    Public Property Disp_TermFinish_To() As String
        Get
            Return _termfinish_to
        End Get
        Set(ByVal value As String)
            _termfinish_to = value
        End Set
    End Property
    ''' <summary>契約書コードを返す値</summary>
    Public Property Val_Code() As String
        Get
            ' _code has no initial value, so this returns Nothing until Decide sets it; callers
            ' should read it only after the dialog returns OK.
            Return _code
        End Get
        Set(ByVal value As String)
            _code = value
        End Set
    End Property
#End Region

#Region "メソッド"
    ''' <summary>
    ''' 検索
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Search() Implements ISearchForm.Search
        ' Combo selections are read through Get_ComboValue_SelectedItem and passed unchanged to
        ' the query as the class and order-type filters.
        Dim class_code As String = Get_ComboValue_SelectedItem(Me.cmbClass, "val")
        Dim otype_code As String = Get_ComboValue_SelectedItem(Me.cmbOrderType, "val")
        ' Date criteria are read as trimmed display text rather than as date values, so the query
        ' receives whatever each box shows, including a box cleared to DBNull by Clear_Form.
        Dim termstart_from As String = Me.ndtpTermStart_From.Text.Trim
        Dim termstart_to As String = Me.ndtpTermStart_To.Text.Trim
        Dim termfinish_from As String = Me.ndtpTermFinish_From.Text.Trim
        Dim termfinish_to As String = Me.ndtpTermFinish_To.Text.Trim
        ' The three code boxes are passed untrimmed, unlike the date texts here and the partner
        ' code sent to the charge lookup.
        Dim cstcode_own As String = Me.txtCstOwnCode.Text
        Dim cstcode As String = Me.txtCstPrtCode.Text
        Dim chrcode As String = Me.txtChrPrtAgrCode.Text
        Dim deltype As enDELTYPE
        ' A checked box passes enDELTYPE.ALL and an unchecked one enDELTYPE.USE; Clear_Form
        ' unchecks it, so the search run on load uses USE.
        If Me.cbDelType.Checked = True Then
            deltype = enDELTYPE.ALL
        Else
            deltype = enDELTYPE.USE
        End If
        Dim dt As New DataTable
        dt = DbAgreement.Get_ForSearch(class_code, otype_code, _
                                        termstart_from, termstart_to, _
                                        termfinish_from, termfinish_to, _
                                        cstcode_own, cstcode, chrcode, _
                                        deltype)
        ' The raw query table goes through Set_DGVColumns before binding, the same path Clear_List
        ' uses for its empty table.
        Me.DataGridView1.DataSource = Me.prvcls.Set_DGVColumns(dt)
    End Sub

    ''' <summary>
    ''' 決定
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Decide() Implements ISearchForm.Decide
        ' Takes the 契約書番号 cell in the current cell's row, for example row 3 gives row 3's
        ' agreement number as text; callers must make sure a row is current, because a Nothing
        ' CurrentCell would throw here.
        Me.Val_Code = Me.DataGridView1.Item("契約書番号", Me.DataGridView1.CurrentCell.RowIndex).Value.ToString
        ' OK tells the caller that Val_Code now holds a chosen code; btnBack_Click sets Cancel
        ' instead and leaves Val_Code as it was.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' 検索条件クリア
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Clear_Form() Implements ISearchForm.Clear_Form
        ' The combos are reset first and then given the caller-supplied Disp_OrderType and
        ' Disp_Class as their selected values.
        Init_Combo(Me.cmbClass)
        Init_Combo(Me.cmbOrderType)
        Me.cmbOrderType.SelectedValue = Me.Disp_OrderType
        Me.cmbClass.SelectedValue = Me.Disp_Class

        ' Each date box is set to Now and then to DBNull, so all four end empty.
        Me.ndtpTermStart_From.Value = Now
        Me.ndtpTermStart_From.Value = DBNull.Value
        Me.ndtpTermStart_To.Value = Now
        Me.ndtpTermStart_To.Value = DBNull.Value
        Me.ndtpTermFinish_From.Value = Now
        Me.ndtpTermFinish_From.Value = DBNull.Value
        Me.ndtpTermFinish_To.Value = Now
        Me.ndtpTermFinish_To.Value = DBNull.Value

        Me.txtCstOwnCode.Text = ""
        Me.txtCstOwnName.Text = ""
        ' Name boxes are emptied together with their codes and kept read-only, because the lookup
        ' buttons and Validating handlers fill them.
        Switch_ReadOnly(Me.txtCstOwnName, True)

        Me.txtCstPrtCode.Text = ""
        Me.txtCstPrtName.Text = ""
        Switch_ReadOnly(Me.txtCstPrtName, True)

        Me.txtChrPrtAgrCode.Text = ""
        Me.txtChrPrtAgrName.Text = ""
        Switch_ReadOnly(Me.txtChrPrtAgrName, True)
        ' Unchecked here means the next Search sends enDELTYPE.USE.
        Me.cbDelType.Checked = False
    End Sub

    ''' <summary>
    ''' 一覧を初期化
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Clear_List() Implements ISearchForm.Clear_List
        ' Old columns are removed first so the empty table from Set_DGVColumns defines the grid's
        ' columns again; the Load handler needs the resulting 契約書番号 column before it creates the
        ' sorter.
        Me.DataGridView1.Columns.Clear()

        Dim dt As DataTable = Me.prvcls.Set_DGVColumns(New DataTable)
        Me.DataGridView1.DataSource = dt

        ' The style is applied after binding, once the columns exist.
        Me.prvcls.Change_DGVStyle(Me.DataGridView1)
    End Sub
#End Region

#Region "イベントプロシージャ"
    Private Sub frmAgreementSearch_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load

        '検索フォーム作成
        GetCombo_Class(Me.cmbClass, True)
        ' Both combos must be filled before Clear_Form runs, because it selects Disp_Class and
        ' Disp_OrderType in them.
        GetCombo_OrderType(Me.cmbOrderType, True)

        '検索用パーツ初期化
        Clear_Form()

        '検索結果クリア
        Clear_List()

        '初期ソート設定
        Me.dgv_sort = New DataGridViewSort(Me.DataGridView1, 0, SortOrder.Descending, Me.DataGridView1.Columns.Item("契約書番号").Index, -1)
        ' The sorter takes column 0 descending, the 契約書番号 column index and -1; Init runs before
        ' Search and Sort after it, the same order btnSearch_Click keeps.
        Me.dgv_sort.Init()

        '検索
        Search()

        '一覧をソート
        Me.dgv_sort.Sort()

    End Sub

    ''' <summary>
    ''' 戻るボタンで閉じる
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        ' Cancel closes the dialog without touching Val_Code.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' 検索
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        ' The wait cursor is put back to Default before Sort; while it is not Default, the
        ' double-click handler refuses to choose a row.
        Cursor.Current = Cursors.WaitCursor

        '初期ソート設定
        Me.dgv_sort.Init()

        '検索
        Search()

        'カーソルを矢印に
        Cursor.Current = Cursors.Default

        Me.dgv_sort.Sort()

        ' The no-results message is shown only after the empty grid has been sorted, so zero rows
        ' still leave a working, sorted grid.
        If Me.DataGridView1.RowCount = 0 Then
            MessageBox.Show("対象がありません。検索条件を見直してください。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' 選択
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnDecide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDecide.Click
        ' Both guards keep Decide from reading a row when none is current, which would otherwise
        ' fail inside Decide.
        If Me.DataGridView1.CurrentRow Is Nothing Then Exit Sub
        If Me.DataGridView1.CurrentRow.Index < 0 Then Exit Sub

        '決定
        Me.Decide()
    End Sub
    
    ''' <summary>
    ''' ダブルクリックで選択
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        ' Header cells give a negative row or column index and are ignored, so only data cells
        ' choose a row.
        If e.RowIndex < 0 Then Exit Sub
        If e.ColumnIndex < 0 Then Exit Sub

        'ボタン押した時、BackColorがボタンの色に変化したタイミングで処理しないようチェック
        If Cursor.Current <> Cursors.Default Then Exit Sub

        '決定
        Me.Decide()
    End Sub

    ''' <summary>
    ''' 自社コードの？ボタン押下
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnSearchOwnCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchOwnCustomer.Click
        ' The lookup receives the code and name boxes directly; the form itself does nothing
        ' further with the dialog result.
        Dim dr As DialogResult = SearchCustomer.Search_Own(Me.txtCstOwnCode, Me.txtCstOwnName, False)
        If dr = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' 自社コードのバリデート
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub txtCstOwnCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCstOwnCode.Validating
        ' The name lookup is skipped when focus has moved to a control whose CausesValidation is
        ' False, so leaving the box through such a control does not look the code up.
        If Me.ActiveControl.CausesValidation = False Then Exit Sub
        SearchCustomer.Get_OwnName(Me.txtCstOwnCode, Me.txtCstOwnName)
    End Sub

    ''' <summary>
    ''' 取引先コードの？ボタン押下
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnSearchCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchCustomer.Click
        Dim dr As DialogResult = SearchCustomer.Search_Partner(Me.txtCstPrtCode, Me.txtCstPrtName, False)
        If dr = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' 取引先コードのバリデート
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub txtCstPrtCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCstPrtCode.Validating
        ' Same rule as the own-company code: no partner name lookup when the newly active control
        ' has CausesValidation False.
        If Me.ActiveControl.CausesValidation = False Then Exit Sub
        SearchCustomer.Get_PartnerName(Me.txtCstPrtCode, Me.txtCstPrtName)
    End Sub

    ''' <summary>
    ''' 契約担当者コードの？ボタン押下
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnSearchPartnerContractCharge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchPartnerContractCharge.Click
        ' Passes the trimmed partner code from txtCstPrtCode together with the charge code and
        ' name boxes and three Boolean flags.
        Dim dr As DialogResult = SearchCharge.Search(Me.txtChrPrtAgrCode, Me.txtChrPrtAgrName, False, True, False, Me.txtCstPrtCode.Text.Trim)
        If dr = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' 契約担当者コードのバリデート
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub txtChrPrtAgrCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtChrPrtAgrCode.Validating
        ' Same skip rule as the other code boxes, then SearchCharge.Get_Name is given the charge
        ' code and name boxes.
        If Me.ActiveControl.CausesValidation = False Then Exit Sub
        SearchCharge.Get_Name(Me.txtChrPrtAgrCode, Me.txtChrPrtAgrName)
    End Sub
#End Region

End Class
