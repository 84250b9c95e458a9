' Provides the edit screen for one existing agreement record. On load it fills the type and
' order-type combos, clears every input, then shows the header, the related agreement numbers and
' the attached file list for Key_AgreementNumber, which the caller must set before the form is
' shown. Search buttons and Validating handlers fill company, partner and contact names from their
' codes, and can copy closing, payment and deadline days from the chosen customer. Related numbers
' and files change only on screen until Save, which validates, confirms and updates the database,
' then stores files only if that update succeeded.
Imports System.IO
Imports System.ComponentModel

Public Class frmAgreementModify

    ''' <summary>
    ''' One helper instance serves the whole form: it checks required input, builds the commit data,
    ''' stores and lists files, and applies the order-type styling, so all of those calls share the
    ''' same object.
    ''' </summary>
    Private prvcls As New SharedAgreementRegister ' 取引先[契約]登録共有クラス
    ''' <summary>
    ''' Holds the agreement number being edited; Load reads it through Key_AgreementNumber when it
    ''' fetches the header and related numbers, so the caller has to set it before Show or
    ''' ShowDialog.
    ''' </summary>
    Private _agreementnumber As String
    Private _modflag As Boolean = False

    ''' <summary>
    ''' 画面間繰り越し変数（契約書管理番号）
    ''' </summary>
    Public Property Key_AgreementNumber() As String
        Get
            Return _agreementnumber
        End Get
        Set(value As String)
            _agreementnumber = value
        End Set
    End Property

    Private Property ModFlag() As Boolean
        Get
            Return _modflag
        End Get
        Set(value As Boolean)
            _modflag = value
        End Set
    End Property

    ''' <summary>
    ''' ヘッダー情報の各入力項目を取得して表示します
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Display_Header()
        ' データテーブル取得
        Dim dt As DataTable = DbAgreement.Get_OneRecord_Header(Key_AgreementNumber)

        ' The query is keyed by a single agreement number, so one row is expected. With no row,
        ' the values left by Clear_Form stay on screen, and with several rows the last one wins.
        ' Each code box is filled before the lookup that reads it runs. The date columns are
        ' assigned unconverted, so a null date leaves its picker empty. Setting cmbClass and
        ' cmbOrderType by SelectedValue works only because Load has already loaded their items.
        For Each dr As DataRow In dt.Rows

            '----------------------------------------------------------------------
            '   [契約書]領域
            '----------------------------------------------------------------------
            ' 契約書番号
            txtCode.Text = dr("契約書番号").ToString

            ' 契約書名
            txtDocName.Text = dr("契約書名").ToString

            '契約件名
            txtTitle.Text = dr("契約件名").ToString

            ' 契約書種別
            cmbClass.SelectedValue = dr("契約書種別コード").ToString

            ' 受発注区分
            cmbOrderType.SelectedValue = dr("受発注区分コード").ToString

            '----------------------------------------------------------------------
            '   [自社]領域
            '----------------------------------------------------------------------
            ' 自社コード
            txtCstOwnCode.Text = dr("自社コード").ToString

            ' 自社名
            SearchCustomer.Get_OwnName(txtCstOwnCode, txtCstOwnName)

            ' 自社担当者コード
            txtChrOwnAgrCode.Text = dr("自社担当者コード").ToString

            ' 自社担当者名
            SearchCharge.Get_Name(txtChrOwnAgrCode, txtChrOwnAgrName)

            '----------------------------------------------------------------------
            '   [取引先]領域
            '----------------------------------------------------------------------
            ' 取引先コード１
            txtCstPrtCode1.Text = dr("取引先コード１").ToString

            ' 取引先名１
            SearchCustomer.Get_PartnerName(txtCstPrtCode1, txtCstPrtName1)

            ' 取引先担当者コード１
            txtChrPrtAgrCode1.Text = dr("取引先担当者コード１").ToString

            ' 取引先担当者名１
            SearchCharge.Get_Name(txtChrPrtAgrCode1, txtChrPrtAgrName1)

            ' 取引先コード２
            txtCstPrtCode2.Text = dr("取引先コード２").ToString

            ' 取引先名２
            SearchCustomer.Get_PartnerName(txtCstPrtCode2, txtCstPrtName2)

            ' 取引先担当者コード２
            txtChrPrtAgrCode2.Text = dr("取引先担当者コード２").ToString

            ' 取引先担当者名２
            SearchCharge.Get_Name(txtChrPrtAgrCode2, txtChrPrtAgrName2)

            '----------------------------------------------------------------------
            '   [契約]領域
            '----------------------------------------------------------------------
            ' 契約締結日
            ndtpExecution.Value = dr("契約締結日")

            ' 契約期間開始日
            ndtpTermStart.Value = dr("契約期間開始日")

            ' 契約期間終了日
            ndtpTermFinish.Value = dr("契約期間終了日")

            ' 締日
            txtClosingDay.Text = dr("締日").ToString

            ' 支払日
            txtPaymentDay.Text = dr("支払日").ToString

            ' 請求期限日
            txtExpirationDay.Text = dr("請求期限日").ToString

            ' 委託料内容１
            txtConsignmentFee1.Text = dr("委託料内容１").ToString

            ' 委託料内容２
            txtConsignmentFee2.Text = dr("委託料内容２").ToString

            ' 諸費用１
            txtSundryExpenses1.Text = dr("諸費用１").ToString

            ' 諸費用２
            txtSundryExpenses2.Text = dr("諸費用２").ToString

            ' 備考
            txtNote.Text = dr("備考").ToString

            ' 削除フラグ
            If Conv.String_To_Integer(dr("削除フラグ").ToString) = 1 Then
                ' Only a value that converts to exactly 1 checks the delete box; any other
                ' converted value leaves it unchecked.
                cbDeleteFlag.Checked = True
            Else
                cbDeleteFlag.Checked = False
            End If
        Next
    End Sub
    ''' <summary>
    ''' 関連契約番号をコンボボックスに表示します
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Display_Relationship()
        ' The empty table is replaced by the query result at once, and only its 関連契約番号 column is
        ' read.
        Dim dt As New DataTable

        ' データテーブル取得
        dt = DbAgreement.Get_OneRecord_Relationship(Key_AgreementNumber)

        ' コンボボックスクリア
        cmbRelationship.Items.Clear()

        ' Numbers are added in the order the query returns them, so the first returned number is
        ' the one shown after load.
        For row As Integer = 0 To (dt.Rows.Count - 1)
            cmbRelationship.Items.Add(dt.Rows(row)("関連契約番号").ToString)
        Next

        If cmbRelationship.Items.Count > 0 Then
            cmbRelationship.SelectedIndex = 0
        Else
            ' A value of -1 leaves the combo blank when there are no related numbers;
            ' btnReferAgreement then treats that as nothing selected.
            cmbRelationship.SelectedIndex = -1
        End If
    End Sub
    ''' <summary>
    '''　フォームをクリアします
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Clear_Form()
        ' 契約書番号
        txtCode.Text = ""
        ' The agreement number is the record key and is only displayed, so it is made read-only;
        ' Display_Header fills it later.
        SharedMethod.Switch_ReadOnly(txtCode, True)
        ' 関連契約番号
        SharedMethod.Init_Combo(cmbRelationship)
        ' 契約書名
        txtDocName.Text = ""
        ' 契約件名
        txtTitle.Text = ""
        ' 契約書種別
        SharedMethod.Init_Combo(cmbClass)
        ' 受発注区分
        SharedMethod.Init_Combo(cmbOrderType)

        ' 自社コード
        txtCstOwnCode.Text = ""
        ' 自社名
        txtCstOwnName.Text = ""
        ' Name boxes are read-only because only the lookups driven by the neighbouring code boxes
        ' fill them.
        SharedMethod.Switch_ReadOnly(txtCstOwnName, True)
        ' 自社担当者コード
        txtChrOwnAgrCode.Text = ""
        ' 自社担当者
        txtChrOwnAgrName.Text = ""
        SharedMethod.Switch_ReadOnly(txtChrOwnAgrName, True)

        ' 取引先コード１
        txtCstPrtCode1.Text = ""
        ' 取引先名１
        txtCstPrtName1.Text = ""
        SharedMethod.Switch_ReadOnly(txtCstPrtName1, True)
        ' 取引先担当者コード１
        txtChrPrtAgrCode1.Text = ""
        ' 取引先担当者名１
        txtChrPrtAgrName1.Text = ""
        SharedMethod.Switch_ReadOnly(txtChrPrtAgrName1, True)

        ' 取引先コード２
        txtCstPrtCode2.Text = ""
        ' 取引先名２
        txtCstPrtName2.Text = ""
        SharedMethod.Switch_ReadOnly(txtCstPrtName2, True)
        ' 取引先担当者コード２
        txtChrPrtAgrCode2.Text = ""
        ' 取引先担当者名２
        txtChrPrtAgrName2.Text = ""
        SharedMethod.Switch_ReadOnly(txtChrPrtAgrName2, True)

        ' 契約締結日
        ndtpExecution.Value = DateAndTime.Now()
        ' Each date picker ends holding DBNull.Value, the same empty state Display_Header leaves
        ' when the stored date is null.
        ndtpExecution.Value = DBNull.Value
        ' 契約期間開始日
        ndtpTermStart.Value = DateAndTime.Now()
        ndtpTermStart.Value = DBNull.Value
        ' 契約期間終了日
        ndtpTermFinish.Value = DateAndTime.Now()
        ndtpTermFinish.Value = DBNull.Value
        ' 締日
        txtClosingDay.Text = ""
        ' 支払日
        txtPaymentDay.Text = ""
        ' 請求期限日
        txtExpirationDay.Text = ""
        ' 委託料内容１
        txtConsignmentFee1.Text = ""
        ' 委託料内容２
        txtConsignmentFee2.Text = ""
        ' 諸費用内容１
        txtSundryExpenses1.Text = ""
        ' 諸費用内容２
        txtSundryExpenses2.Text = ""
        ' 備考
        txtNote.Text = ""

        cbDeleteFlag.Checked = False

    End Sub
    ''' <summary>
    ''' The order of steps matters. The combos get their items before Display_Header assigns
    ''' SelectedValue, Clear_Form runs before the record is shown, and Display_Header must fill
    ''' txtCode before Show_FileList reads it.
    ''' </summary>
    Private Sub frmAgreementModify_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Layout is suspended while dozens of controls are filled and resumed once at the end.
        Me.SuspendLayout()

        ' コンボボックスの初期化（契約書種別）
        DbSysdata.GetCombo_Class(cmbClass, False)
        ' コンボボックスの初期化（受発注区分）
        DbSysdata.GetCombo_OrderType(cmbOrderType, False)

        ' フォーム入力項目クリア
        Clear_Form()

        ' 選択されている契約書情報を取得、表示する
        Display_Header()
        Display_Relationship()
        ' The file list is keyed by the number now in txtCode, which Display_Header copied from
        ' the record.
        prvcls.Show_FileList(lvFileList, txtCode.Text)

        ' フォーカスを最終入力項目へ設定する
        Me.ActiveControl = txtDocName

        Me.ResumeLayout()
    End Sub

    ' 戻るボタンクリック
    Private Sub btnBack_Click(sender As Object, e As System.EventArgs) Handles btnBack.Click

        '確認メッセージを表示する
        Dim msgresult As DialogResult = MessageBox.Show("戻ります。よろしいですか？" & vbCrLf & "保存していない内容は破棄されます。", _
                                                        "メッセージ", _
                                                        MessageBoxButtons.YesNo, _
                                                        MessageBoxIcon.Exclamation)

        ' 中断選択時処理
        If msgresult = System.Windows.Forms.DialogResult.No Then
            ' Answering No keeps the form open with every unsaved change intact.
            MessageBox.Show("中断しました。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Me.Close()
    End Sub
    ''' <summary>
    ''' The save proceeds in order through required-field checks, a confirmation, building header
    ''' and relationship data from the controls, one database update, and then storing the files. A
    ''' failure at any check or update leaves the form open.
    ''' </summary>
    Private Sub btnCommit_Click(sender As Object, e As EventArgs) Handles btnCommit.Click

        ' 必須項目の未入力チェック／フォーマットチェック
        If prvcls.IsCommit_Header(txtDocName, _
                                     txtTitle, _
                                     cmbClass, _
                                     cmbOrderType, _
                                     txtCstOwnCode, _
                                     txtCstOwnName, _
                                     txtCstPrtCode1, _
                                     txtCstPrtName1, _
                                     ndtpExecution, _
                                     ndtpTermStart, _
                                     ndtpTermFinish) = False Then
            ' IsCommit_Header is given only the required controls; when it returns False, nothing
            ' is written and no confirmation appears.
            Exit Sub
        End If

        '確認メッセージを表示する
        Dim msgresult As DialogResult = MessageBox.Show("保存を行います。よろしいですか？", _
                                                        "メッセージ", _
                                                        MessageBoxButtons.YesNo, _
                                                        MessageBoxIcon.Question)
        ' 中断選択時処理
        If msgresult = System.Windows.Forms.DialogResult.No Then
            MessageBox.Show("中断しました。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim HdrData As DbAgreement.HeaderColumns
        Dim RltData() As DbAgreement.RelationshipColumns
        Dim blnDbResult As Boolean
        Dim blnDbResult_File As Boolean = False

        ' 入力データのセット（ヘッダー項目）
        HdrData = prvcls.Set_CommitData_Header(txtCode, _
                                          txtDocName, _
                                          txtTitle, _
                                          cmbClass, _
                                          cmbOrderType, _
                                          txtCstOwnCode, _
                                          txtChrOwnAgrCode, _
                                          txtCstPrtCode1, _
                                          txtChrPrtAgrCode1, _
                                          txtCstPrtCode2, _
                                          txtChrPrtAgrCode2, _
                                          ndtpExecution, _
                                          ndtpTermStart, _
                                          ndtpTermFinish, _
                                          txtClosingDay, _
                                          txtPaymentDay, _
                                          txtExpirationDay, _
                                          txtConsignmentFee1, _
                                          txtConsignmentFee2, _
                                          txtSundryExpenses1, _
                                          txtSundryExpenses2, _
                                          txtNote, _
                                          cbDeleteFlag)

        ' 入力データのセット（関連項目）
        RltData = prvcls.Set_CommitData_Relationship(txtCode, cmbRelationship)

        ' DB更新
        blnDbResult = DbAgreement.Update(HdrData, RltData)

        ' DB更新（アップロードファイル）
        If blnDbResult Then
            ' Files are stored only after the header and relationship update succeeds; when the
            ' update fails, blnDbResult_File stays False and the error branch below runs.
            blnDbResult_File = prvcls.Set_CommitData_File(HdrData.AgreementNumber, lvFileList)
        End If


        ' Success needs both steps. On either failure the form stays open so the same input can be
        ' saved again.
        If blnDbResult AndAlso blnDbResult_File Then
            '処理終了アラート表示
            MessageBox.Show("保存しました。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' 終了（呼出元に戻る）
            Me.Close()
        Else
            '処理終了アラート表示
            MessageBox.Show("エラーが発生した為、保存できませんでした。" & vbCrLf & _
                            "システム管理者に連絡してください。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub


    ' 「自社」［検索］ボタンクリック
    Private Sub btnSearchOwnCustomer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearchOwnCustomer.Click

        ' 自社検索画面表示
        Dim ret As DialogResult = SearchCustomer.Search_Own(txtCstOwnCode, txtCstOwnName, False)
        ' Cancel leaves the fields as the dialog left them and skips the closing-day prompt.
        If ret = Windows.Forms.DialogResult.Cancel Then Exit Sub

        ' 必須項目が未入力の場合、処理終了
        If Validation.IsEmpty(txtCstOwnCode.Text) Then Exit Sub

        ' 帳票定型文入力
        If MessageBox.Show("締日、決済日、請求書到着期限を取得しますか？", _
                                     "メッセージ", _
                                     MessageBoxButtons.YesNo, _
                                     MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            ' 処理なし
        Else
            ' 締日、決済日、請求書到着期限取得
            SearchCustomer.Get_CustomerClosing(txtCstOwnCode, txtClosingDay, txtPaymentDay, txtExpirationDay)
        End If
    End Sub
    ''' <summary>
    ''' Runs when focus leaves the company code box. If focus is moving to a control whose
    ''' CausesValidation is False, the lookup and the prompt are both skipped. The blank check here
    ''' uses the looked-up name, so when the lookup leaves the name empty, no prompt appears.
    ''' </summary>
    Private Sub txtCstOwnCode_Validating(sender As Object, e As CancelEventArgs) Handles txtCstOwnCode.Validating
        ' バリデーションをキャンセルしている場合は処理なし
        If Me.ActiveControl.CausesValidation = False Then
            Exit Sub
        End If

        ' 自社名取得
        SearchCustomer.Get_OwnName(txtCstOwnCode, txtCstOwnName)

        ' 必須項目が未入力の場合、処理終了
        If Validation.IsEmpty(txtCstOwnName.Text) Then
            Exit Sub
        End If

        ' 帳票定型文入力
        If MessageBox.Show("締日、決済日、請求書到着期限を取得しますか？", _
                                     "メッセージ", _
                                     MessageBoxButtons.YesNo, _
                                     MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            ' 処理なし
        Else
            ' 締日、決済日、請求書到着期限取得
            SearchCustomer.Get_CustomerClosing(txtCstOwnCode, txtClosingDay, txtPaymentDay, txtExpirationDay)
        End If
    End Sub
    ''' <summary>
    ''' Serves both partner search buttons. Slot 1 is the default, and only a button named exactly
    ''' btnSearchCustomer2 switches to slot 2, so that name and the designer name must stay in sync.
    ''' </summary>
    Private Sub btnSearchCustomer_Click(sender As System.Object, e As System.EventArgs) Handles btnSearchCustomer2.Click, btnSearchCustomer1.Click

        Dim btnsender As Button = TryCast(sender, Button)
        Dim prtcode As TextBox = txtCstPrtCode1
        Dim prtname As TextBox = txtCstPrtName1

        If btnsender.Name = "btnSearchCustomer2" Then
            prtcode = txtCstPrtCode2
            prtname = txtCstPrtName2
        End If

        ' 取引先検索画面表示
        Dim ret As DialogResult = SearchCustomer.Search_Partner(prtcode, prtname, True)
        If ret = Windows.Forms.DialogResult.Cancel Then Exit Sub

        ' 必須項目が未入力の場合、処理終了
        If Validation.IsEmpty(prtcode.Text) Then Exit Sub

        If MessageBox.Show("締日、決済日、請求書到着期限を取得しますか？", _
                                     "メッセージ", _
                                     MessageBoxButtons.YesNo, _
                                     MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' The three day boxes are shared by the company and both partner slots, so whichever
            ' search is accepted last decides their values.
            SearchCustomer.Get_CustomerClosing(prtcode, txtClosingDay, txtPaymentDay, txtExpirationDay)
        End If

    End Sub

    ''' <summary>
    ''' Serves both partner code boxes and picks the slot by the sender's name, as the search
    ''' handler does. Unlike the company handler, it checks the code box, so a non-blank code
    ''' prompts even when the lookup leaves the name empty.
    ''' </summary>
    Private Sub txtCstPrtCode_Validating(sender As Object, e As CancelEventArgs) Handles txtCstPrtCode2.Validating, txtCstPrtCode1.Validating
        ' バリデーションをキャンセルしている場合は処理なし
        If Me.ActiveControl.CausesValidation = False Then
            Exit Sub
        End If

        Dim txtsender As TextBox = TryCast(sender, TextBox)

        Dim prtcode As TextBox = txtCstPrtCode1
        Dim prtname As TextBox = txtCstPrtName1

        If txtsender.Name = "txtCstPrtCode2" Then
            prtcode = txtCstPrtCode2
            prtname = txtCstPrtName2
        End If

        ' 取引先名取得
        SearchCustomer.Get_PartnerName(prtcode, prtname)

        ' 必須項目が未入力の場合、処理終了
        If Validation.IsEmpty(prtcode.Text) Then Exit Sub

        If MessageBox.Show("締日、決済日、請求書到着期限を取得しますか？", _
                                     "メッセージ", _
                                     MessageBoxButtons.YesNo, _
                                     MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            SearchCustomer.Get_CustomerClosing(prtcode, txtClosingDay, txtPaymentDay, txtExpirationDay)
        End If
    End Sub
    ''' <summary>
    ''' Passes the trimmed company code with the flags True, False, False; the two partner contact
    ''' searches pass False, True, True with their own partner code.
    ''' </summary>
    Private Sub btnSearchOwnContractCharge_Click(sender As Object, e As EventArgs) Handles btnSearchOwnContractCharge.Click
        ' 自社担当検索画面表示
        SearchCharge.Search(txtChrOwnAgrCode, txtChrOwnAgrName, True, False, False, txtCstOwnCode.Text.Trim)

    End Sub

    ''' <summary>
    ''' Looks up the contact name each time focus leaves the code box, unless the next control skips
    ''' validation.
    ''' </summary>
    Private Sub txtChrOwnAgrCode_Validating(sender As Object, e As CancelEventArgs) Handles txtChrOwnAgrCode.Validating
        ' バリデーションをキャンセルしている場合は処理なし
        If Me.ActiveControl.CausesValidation = False Then
            Exit Sub
        End If

        ' 自社担当名取得
        SearchCharge.Get_Name(txtChrOwnAgrCode, txtChrOwnAgrName)
    End Sub
    Private Sub btnSearchPartnerContractCharge1_Click(sender As Object, e As EventArgs) Handles btnSearchPartnerContractCharge1.Click
        ' 取引先担当検索画面表示
        SearchCharge.Search(txtChrPrtAgrCode1, txtChrPrtAgrName1, False, True, True, txtCstPrtCode1.Text.Trim)
    End Sub
    Private Sub txtChrPrtAgrCode1_Validating(sender As Object, e As CancelEventArgs) Handles txtChrPrtAgrCode1.Validating
        ' バリデーションをキャンセルしている場合は処理なし
        If Me.ActiveControl.CausesValidation = False Then
            Exit Sub
        End If

        ' 取引先担当名取得
        SearchCharge.Get_Name(txtChrPrtAgrCode1, txtChrPrtAgrName1)
    End Sub
    Private Sub btnSearchPartnerContractCharge2_Click(sender As Object, e As EventArgs) Handles btnSearchPartnerContractCharge2.Click
        ' 取引先担当検索画面表示
        SearchCharge.Search(txtChrPrtAgrCode2, txtChrPrtAgrName2, False, True, True, txtCstPrtCode2.Text.Trim)
    End Sub
    Private Sub txtChrPrtAgrCode2_Validating(sender As Object, e As CancelEventArgs) Handles txtChrPrtAgrCode2.Validating
        ' バリデーションをキャンセルしている場合は処理なし
        If Me.ActiveControl.CausesValidation = False Then
            Exit Sub
        End If

        ' 取引先担当名取得
        SearchCharge.Get_Name(txtChrPrtAgrCode2, txtChrPrtAgrName2)
    End Sub
#Region " 入力チェック "
    ''' <summary>
    ''' Setting e.Cancel keeps focus in the textbox until IsValidating_Long accepts its text.
    ''' </summary>
    Private Sub Validating_Long(ByVal sender As Object, ByVal e As CancelEventArgs)
        Dim txt As TextBox = TryCast(sender, TextBox)
        If Validation.IsValidating_Long(txt) = False Then
            e.Cancel = True
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Shared by every free-text box, which cannot be left until IsValidating_Zenkaku accepts the
    ''' text.
    ''' </summary>
    Private Sub Validating_Zenkaku(ByVal sender As Object, ByVal e As CancelEventArgs) Handles txtDocName.Validating, txtTitle.Validating, txtNote.Validating, txtConsignmentFee1.Validating, txtConsignmentFee2.Validating, txtSundryExpenses1.Validating, txtSundryExpenses2.Validating
        Dim txt As TextBox = TryCast(sender, TextBox)
        If Validation.IsValidating_Zenkaku(txt) = False Then
            e.Cancel = True
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Shared by the closing, payment and expiration day boxes, which are checked with
    ''' IsValidating_String before focus can leave.
    ''' </summary>
    Private Sub Validating_String(ByVal sender As Object, ByVal e As CancelEventArgs) Handles txtExpirationDay.Validating, txtClosingDay.Validating, txtPaymentDay.Validating
        Dim txt As TextBox = TryCast(sender, TextBox)
        If Validation.IsValidating_String(txt) = False Then
            e.Cancel = True
            Exit Sub
        End If
    End Sub
#End Region

    ' グリッドビュー描画完了イベント
    Private Sub DataGridView1_DataBindingComplete(ByVal sender As System.Object, _
                                                  ByVal e As System.Windows.Forms.DataGridViewBindingCompleteEventArgs _
                                                 )
        ' Before the rows are read, dgv is cast from the sender and has its current cell cleared.
        Dim dgv As DataGridView = TryCast(sender, DataGridView)

        ' データソースがDataTableの場合、初期表示でセルが選択されてしまうため、下記記述必須
        Try
            dgv.CurrentCell = Nothing
        Catch ex As Exception
        End Try

        ' 非表示を設定しても、初期表示で表示されてしまうため、再度非表示設定する
        For row As Integer = (dgv.Rows.Count - 1) To 0 Step -1
            Dim dgvr As DataGridViewRow = dgv.Rows(row)
            Dim del_flg As Integer = Conv.String_To_Integer(dgvr.Cells("削除フラグ").Value.ToString)
            Try
                If del_flg = 0 Then
                    dgvr.Visible = True
                Else
                    dgvr.Visible = False
                End If
            Catch ex As Exception
            End Try
        Next

    End Sub

    ' 「関連契約」［契約検索］ボタンクリック
    Private Sub btnSearchAgreement_Click(sender As Object, e As EventArgs) Handles btnSearchAgreement.Click

        ' 変数宣言
        Dim AgreementNumber As String = "" '[契約書]契約書番号
        Dim AgreementName As String = ""
        Dim CustomerName As String = ""
        Dim CustomerPname As String = ""
        Dim AgreementClass As String = ""
        Dim OrderType As String = "" '[契約書]受発注区分
        Dim RegDateFrom As String = ""
        Dim RegDateTo As String = ""
        Dim ExecutionDateFrom As String = ""
        Dim ExecutionDateTo As String = ""
        Dim CompletedDate As String = ""

        ' The search is limited to the opposite order type. For example, a selected value of 1
        ' passes "02" and a value of 2 passes "01". Any other value leaves OrderType as an empty
        ' string.
        Select Case Conv.String_To_Integer(SharedMethod.Get_ComboValue_SelectedItem(cmbOrderType, "val"))
            Case 1
                OrderType = String.Format("{0:00}", 2)
            Case 2
                OrderType = String.Format("{0:00}", 1)
        End Select

        ' 関連契約検索画面表示
        Dim ret As DialogResult = _
                            SearchAgreement.Search(AgreementNumber, _
                                                 AgreementName, _
                                                 CustomerName, _
                                                 CustomerPname, _
                                                 AgreementClass, _
                                                 OrderType, _
                                                 RegDateFrom, _
                                                 RegDateTo, _
                                                 ExecutionDateFrom, _
                                                 ExecutionDateTo, _
                                                 CompletedDate)

        ' Cancel adds nothing; the other search variables are filled but only AgreementNumber is
        ' used afterwards.
        If ret = Windows.Forms.DialogResult.Cancel Then Exit Sub

        ' The agreement being edited is compared after trimming txtCode, and it cannot be linked
        ' to itself.
        If txtCode.Text.Trim = AgreementNumber Then
            MessageBox.Show("編集中の契約書番号を関連付けることはできません。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If cmbRelationship.Items.Count > 0 Then
            ' 関連契約番号に既に同じ番号が追加されている場合は処理終了
            For cnt As Integer = 1 To cmbRelationship.Items.Count
                Dim chk As String = cmbRelationship.Items.Item(cnt - 1).ToString
                If chk = AgreementNumber Then
                    MessageBox.Show("既に追加されている契約書番号を追加することはできません。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
            Next
            ' 関連契約番号に契約書番号を追加
            cmbRelationship.Items.Add(AgreementNumber)
            ' The newly appended number becomes the selection, so Refer and Delete act on it at
            ' once.
            cmbRelationship.SelectedIndex = cmbRelationship.Items.Count - 1
        Else
            ' 関連契約番号に契約書番号を追加
            cmbRelationship.Items.Add(AgreementNumber)
            cmbRelationship.SelectedIndex = 0
        End If

    End Sub

    Private Sub btnReferAgreement_Click(sender As Object, e As EventArgs) Handles btnReferAgreement.Click
        ' 必須項目チェック
        If Validation.IsEmpty(cmbRelationship.Text) Then
            MessageBox.Show("関連契約番号を追加、選択してください。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            cmbRelationship.Focus()
            Exit Sub
        End If

        ' The reference form gets the number as typed or selected in the combo and runs modally;
        ' it is disposed after it closes.
        Dim AgreementNumber As String = cmbRelationship.Text
        Dim cls As New frmAgreementRefer

        cls.Key_AgreementNumber = AgreementNumber
        cls.ShowDialog(Me)
        cls.Dispose()

    End Sub
    Private Sub cmbRelationship_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbRelationship.KeyDown
        ' Delete or Backspace removes the selected related number after confirmation. Nothing
        ' happens when no item is selected. The change reaches the database only through the next
        ' Save.
        If e.KeyCode = Keys.Delete OrElse e.KeyCode = Keys.Back Then
            If cmbRelationship.SelectedIndex < 0 Then Exit Sub

            '確認メッセージを表示する
            Dim msgresult As DialogResult = MessageBox.Show(String.Format("選択中の関連契約番号 {0} を削除します。よろしいですか？", cmbRelationship.Text), _
                                                            "メッセージ", _
                                                            MessageBoxButtons.YesNo, _
                                                            MessageBoxIcon.Warning)
            ' 中断選択時処理
            If msgresult = System.Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

            cmbRelationship.Items.RemoveAt(cmbRelationship.SelectedIndex)
        End If
    End Sub

    ''' <summary>
    ''' Fires on every selection change, including when Display_Header sets SelectedValue during
    ''' load, so the styling of txtExpirationDay matches the stored order type.
    ''' </summary>
    Private Sub cmbOrderType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbOrderType.SelectedIndexChanged

        Dim thissender As ComboBox = TryCast(sender, ComboBox)

        ' フォーム制御
        If Not thissender Is Nothing Then
            prvcls.Change_FormStyle_OrderType(thissender, txtExpirationDay)
        End If
    End Sub


    Private Sub btnSelectFile_Click(sender As Object, e As EventArgs) Handles btnSelectFile.Click

        ' The radio buttons choose between picking files and picking a folder; when neither is
        ' checked, the click does nothing.
        If rbDialog1.Checked = True Then
            'ファイル
            prvcls.Show_OpenFileDialog(lvFileList)

        ElseIf rbDialog2.Checked = True Then
            'フォルダ
            prvcls.Show_FolderBrowserDialog(lvFileList)

        End If

    End Sub

    ''' <summary>
    ''' Opens the agreement's storage folder, the save root combined with the number in txtCode, and
    ''' creates it first when it does not exist. Process.Start with a folder path lets the shell
    ''' open it. Any exception is shown to the user instead of being raised.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked

        Dim llb As LinkLabel = TryCast(sender, LinkLabel)
        If llb Is Nothing Then Exit Sub

        Try

            llb.LinkVisited = True

            ' 契約ファイルの保存先
            Dim cls As New FilesAgreement
            Dim savePath As String
            savePath = Path.Combine(cls.Get_SavePath, txtCode.Text)

            ' フォルダの存在チェック
            If Not cls.IsFind_Directory(savePath) Then
                Directory.CreateDirectory(savePath)
            End If

            '「エクスプローラーでフォルダを開く」
            Process.Start(savePath)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

    End Sub

    Private Sub lvFileList_KeyDown(sender As Object, e As KeyEventArgs) Handles lvFileList.KeyDown

        If e.KeyCode = Keys.Delete OrElse e.KeyCode = Keys.Back Then

            ' Each selected file is confirmed one by one, and answering No stops the loop, so
            ' items after it also stay. Removal only changes the list view, which Save later
            ' passes to Set_CommitData_File.
            For Each lvi As ListViewItem In lvFileList.SelectedItems

                '確認メッセージを表示する
                Dim msgresult As DialogResult = MessageBox.Show(String.Format("選択中のファイル {0} を削除します。よろしいですか？", lvi.SubItems(0).Text), _
                                                                "メッセージ", _
                                                                MessageBoxButtons.YesNo, _
                                                                MessageBoxIcon.Warning)
                ' 中断選択時処理
                If msgresult = System.Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If

                Me.SuspendLayout()
                lvi.Remove()
                Me.ResumeLayout()

            Next lvi

        End If

    End Sub

    Private Sub lvFileList_DoubleClick(sender As Object, e As EventArgs) Handles lvFileList.DoubleClick
        If lvFileList.SelectedItems.Count = 0 Then Exit Sub
        Dim lvi As ListViewItem = lvFileList.SelectedItems.Item(0)
        If lvi Is Nothing Then Exit Sub

        Try

            ' The list view's fifth column holds "1" for folder entries, which open the path in
            ' the sixth column; any other value is treated as a file, and the path in the third
            ' column opens with its default program.
            If lvi.SubItems(4).Text = "1" Then
                ' フォルダの場合
                Dim dir As String = lvi.SubItems(5).Text
                '「エクスプローラーでフォルダを開く」
                Process.Start(dir)
            Else
                ' ファイルの場合
                Dim file As String = lvi.SubItems(2).Text
                '「ファイルを開く」
                Process.Start(file)
            End If

        Catch ex As Exception
            ' A path that cannot be opened, such as a missing file, is reported in a message box
            ' and not raised further.
            MessageBox.Show(ex.Message, "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

    End Sub
End Class
