''' <summary>
''' Copies an existing agreement into a new one: it loads the source header into an edit form with
''' the number left blank, lets the user adjust it, and saves it as a new record. The caller sets
''' Key_AgreementNumber before the form loads. Load then fills the combos, clears the form, pulls
''' the header by that key and fills the attachment list. The single prvcls helper is shared by
''' loading, input checking, building the commit data, restyling and file dialogs. Related agreement
''' numbers live only as items in cmbRelationship. Commit checks input, confirms with the user,
''' inserts the header and relationships, and only then writes the attached files.
''' </summary>
Public Class frmAgreementCopy

#Region "変数"
    ''' <summary>
    ''' One helper instance serves the whole form life, so the file list it displays at load and
    ''' later reads at commit stays consistent.
    ''' </summary>
    Private prvcls As New SharedAgreementRegister

    '登録状態か、修正状態かを保持するには、フィールドで持つのが妥当。
    Private _agreementnumber As String
    Private _modflag As Boolean = False

#End Region

#Region "プロパティ"
    ''' <summary>
    ''' Must be assigned before the form is shown, because the Load handler passes it straight to
    ''' Display_Header.
    ''' </summary>
    Public Property Key_AgreementNumber() As String
        Get
            Return _agreementnumber
        End Get
        Set(ByVal value As String)
            _agreementnumber = value
        End Set
    End Property

    Private Property ModFlag() As Boolean
        Get
            Return _modflag
        End Get
        Set(ByVal value As Boolean)
            _modflag = value
        End Set
    End Property

#End Region

#Region "メソッド"
    ''' <summary>
    ''' ヘッダ情報を表示する
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Display_Header()

        '契約書番号をキーとして、レコードを1件取得
        Dim dtHead As DataTable = DbAgreement.Get_OneRecord_Header(Me.Key_AgreementNumber)

        ' When no row matches the key, the loop body never runs and every field keeps the blanks
        ' set by Clear_Form; if several rows come back, the last one wins.
        For Each dr As DataRow In dtHead.Rows

            '契約書番号 コピー時は空欄
            Me.txtCode.Text = ""

            '契約書名
            Me.txtDocName.Text = dr("契約書名").ToString()

            '契約件名
            Me.txtTitle.Text = dr("契約件名").ToString()

            '契約書種別
            Me.cmbClass.SelectedValue = dr("契約書種別コード").ToString()

            '受発注区分
            Me.cmbOrderType.SelectedValue = dr("受発注区分コード").ToString()

            '自社コード
            Me.txtCstOwnCode.Text = dr("自社コード").ToString()
            ' Each code is written first and then resolved into its read-only name box, so a code
            ' missing from the master leaves whatever name the lookup produces.
            SearchCustomer.Get_OwnName(Me.txtCstOwnCode, Me.txtCstOwnName)

            '契約担当者 自社
            Me.txtChrOwnAgrCode.Text = dr("自社担当者コード").ToString()
            SearchCharge.Get_Name(Me.txtChrOwnAgrCode, Me.txtChrOwnAgrName)

            '取引先コード１
            Me.txtCstPrtCode1.Text = dr("取引先コード１").ToString()
            SearchCustomer.Get_PartnerName(Me.txtCstPrtCode1, Me.txtCstPrtName1)

            '契約担当者 取引先１
            Me.txtChrPrtAgrCode1.Text = dr("取引先担当者コード１").ToString()
            SearchCharge.Get_Name(Me.txtChrPrtAgrCode1, Me.txtChrPrtAgrName1)

            '取引先コード２
            Me.txtCstPrtCode2.Text = dr("取引先コード２").ToString()
            SearchCustomer.Get_PartnerName(Me.txtCstPrtCode2, Me.txtCstPrtName2)

            '契約担当者 取引先２
            Me.txtChrPrtAgrCode2.Text = dr("取引先担当者コード２").ToString()
            SearchCharge.Get_Name(Me.txtChrPrtAgrCode2, Me.txtChrPrtAgrName2)

            '契約締結日
            Me.ndtpExecution.Value = dr("契約締結日")

            '契約期間開始日
            Me.ndtpTermStart.Value = dr("契約期間開始日")

            '契約期間終了日
            Me.ndtpTermFinish.Value = dr("契約期間終了日")

            '締日
            Me.txtClosingDay.Text = dr("締日").ToString()

            '支払日
            Me.txtPaymentDay.Text = dr("支払日").ToString()

            '請求期限日
            Me.txtExpirationDay.Text = dr("請求期限日").ToString()

            '委託料
            Me.txtConsignmentFee1.Text = dr("委託料内容１").ToString()
            ' Fee and expense fields are copied as free text with no conversion.
            Me.txtConsignmentFee2.Text = dr("委託料内容２").ToString()

            '諸費用概要
            Me.txtSundryExpenses1.Text = dr("諸費用１").ToString()
            Me.txtSundryExpenses2.Text = dr("諸費用２").ToString()

            '備考
            Me.txtNote.Text = dr("備考").ToString()

            '削除フラグ
            Me.cbDeleteFlag.Checked = False

        Next

        Return

    End Sub

    ''' <summary>
    ''' フォームをクリア
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Clear_Form()

        ' The agreement number box is blanked and made read-only, so the user never types a number
        ' for the copy; the commit path reads the number from the header data after the insert.
        Me.txtCode.Text = ""
        SharedMethod.Switch_ReadOnly(Me.txtCode, True)

        ' Related agreements of the source are not reloaded by Display_Header, so a copy starts
        ' with an empty relationship list.
        SharedMethod.Init_Combo(Me.cmbRelationship)

        Me.txtDocName.Text = ""

        Me.txtTitle.Text = ""

        SharedMethod.Init_Combo(Me.cmbClass)
        SharedMethod.Init_Combo(Me.cmbOrderType)

        Me.txtCstOwnCode.Text = ""
        Me.txtCstOwnName.Text = ""
        SharedMethod.Switch_ReadOnly(Me.txtCstOwnName, True)

        Me.txtChrOwnAgrCode.Text = ""
        Me.txtChrOwnAgrName.Text = ""
        SharedMethod.Switch_ReadOnly(Me.txtChrOwnAgrName, True)

        Me.txtCstPrtCode1.Text = ""
        Me.txtCstPrtName1.Text = ""
        SharedMethod.Switch_ReadOnly(Me.txtCstPrtName1, True)

        Me.txtChrPrtAgrCode1.Text = ""
        Me.txtChrPrtAgrName1.Text = ""
        SharedMethod.Switch_ReadOnly(Me.txtChrPrtAgrName1, True)

        Me.txtCstPrtCode2.Text = ""
        Me.txtCstPrtName2.Text = ""
        SharedMethod.Switch_ReadOnly(Me.txtCstPrtName2, True)

        Me.txtChrPrtAgrCode2.Text = ""
        Me.txtChrPrtAgrName2.Text = ""
        SharedMethod.Switch_ReadOnly(Me.txtChrPrtAgrName2, True)

        ' Each date control is given a date first and then DBNull.Value, leaving it empty until
        ' Display_Header assigns the stored value.
        Me.ndtpExecution.Value = Now
        Me.ndtpExecution.Value = DBNull.Value
        Me.ndtpTermStart.Value = Now
        Me.ndtpTermStart.Value = DBNull.Value
        Me.ndtpTermFinish.Value = Now
        Me.ndtpTermFinish.Value = DBNull.Value
        Me.txtClosingDay.Text = ""
        Me.txtPaymentDay.Text = ""
        Me.txtExpirationDay.Text = ""
        Me.txtConsignmentFee1.Text = ""
        Me.txtConsignmentFee2.Text = ""
        Me.txtSundryExpenses1.Text = ""
        Me.txtSundryExpenses2.Text = ""
        Me.txtNote.Text = ""

        Me.cbDeleteFlag.Checked = False
        ' The delete flag and its label are hidden while unchecked, so the flag passed to
        ' Set_CommitData_Header on a copy stays false.
        Me.Label22.Visible = False
        Me.cbDeleteFlag.Visible = False

    End Sub

#End Region

#Region "イベント"

    ''' <summary>
    ''' Order matters: the combos are filled before Display_Header so the codes it assigns through
    ''' SelectedValue have items to match, and Clear_Form runs before Display_Header so the loaded
    ''' values are not blanked again.
    ''' </summary>
    Private Sub frmAgreementCopy_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Layout is suspended around the bulk field updates and resumed at the end of the handler.
        Me.SuspendLayout()

        '契約書種別コードのコンボボックスを設定
        Call DbSysdata.GetCombo_Class(Me.cmbClass, False)

        '受発注区分コードのコンボボックスを設定
        Call DbSysdata.GetCombo_OrderType(Me.cmbOrderType, False)

        '編集部をクリア
        Call Clear_Form()

        '契約書番号をキーとしてヘッダ項目を表示
        Call Display_Header()

        ' Fills the attachment list through the shared helper; Set_CommitData_File later reads
        ' this same ListView when saving.
        Call prvcls.Display_FileListView(Me.lvFileList)

        '契約書名にカーソル
        Me.ActiveControl = Me.txtDocName

        Me.ResumeLayout()

    End Sub

    ''' <summary>
    ''' Closes only after the user confirms; answering No shows a cancel notice and keeps the form
    ''' and its unsaved input open.
    ''' </summary>
    Private Sub btnBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBack.Click

        If MessageBox.Show("戻ります。よろしいですか？" & vbCrLf & "保存していない内容は破棄されます。", "メッセージ", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.No Then
            '戻る処理を中止する場合
            Call MessageBox.Show("中断しました。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Exit Sub
        End If

        Me.Close()

    End Sub

    ''' <summary>
    ''' The input check covers only the name, title, class, order type, own company, first partner
    ''' and the three dates; the second partner, the contact persons and the day fields are not
    ''' passed to it.
    ''' </summary>
    Private Sub btnCommit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCommit.Click

        '入力内容チェック
        If Not prvcls.IsCommit_Header(Me.txtDocName, Me.txtTitle, Me.cmbClass, Me.cmbOrderType, _
                                        Me.txtCstOwnCode, Me.txtCstOwnName, Me.txtCstPrtCode1, Me.txtCstPrtName1, _
                                        Me.ndtpExecution, Me.ndtpTermStart, Me.ndtpTermFinish) Then Exit Sub

        'コピーを実行
        If MessageBox.Show("保存を行います。よろしいですか？", "メッセージ", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            '保存する処理を中止する場合
            MessageBox.Show("中断しました。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Exit Sub
        End If

        '更新値を確定
        Dim _hdrClmns As DbAgreement.HeaderColumns = prvcls.Set_CommitData_Header( _
                                        Me.txtCode, Me.txtDocName, Me.txtTitle, _
                                        Me.cmbClass, Me.cmbOrderType, _
                                        Me.txtCstOwnCode, Me.txtChrOwnAgrCode, _
                                        Me.txtCstPrtCode1, Me.txtChrPrtAgrCode1, _
                                        Me.txtCstPrtCode2, Me.txtChrPrtAgrCode2, _
                                        Me.ndtpExecution, Me.ndtpTermStart, Me.ndtpTermFinish, _
                                        Me.txtClosingDay, Me.txtPaymentDay, Me.txtExpirationDay, _
                                        Me.txtConsignmentFee1, Me.txtConsignmentFee2, _
                                        Me.txtSundryExpenses1, Me.txtSundryExpenses2, Me.txtNote, _
                                        Me.cbDeleteFlag)
        ' Relationship rows are built from the numbers held as items in cmbRelationship, alongside
        ' the number box.
        Dim _relationClms() As DbAgreement.RelationshipColumns = prvcls.Set_CommitData_Relationship(Me.txtCode, Me.cmbRelationship)

        'コピー実行 1:ヘッダ＆関連テーブルへのInsert
        Dim _ret_copy As Boolean = DbAgreement.Insert(_hdrClmns, _relationClms)

        'コピー実行 2:ファイルの書き込み
        Dim _ret_file As Boolean = False
        ' Files are written only after the insert succeeds, keyed by the number the insert
        ' produced. If the file step fails after a good insert, the user is told the new number and
        ' the form closes.
        If _ret_copy Then _ret_file = prvcls.Set_CommitData_File(_hdrClmns.AgreementNumber, Me.lvFileList)

        ' There are three outcomes. When both steps succeed, a message gives the new number and
        ' the form closes. When the insert succeeds but the files fail, the form still closes,
        ' because the record already exists. When the insert fails, the form stays open with the
        ' input intact.
        If _ret_copy AndAlso _ret_file <> False Then
            MessageBox.Show("保存しました。" & vbCrLf & _
                            "契約書番号は[" & _hdrClmns.AgreementNumber & "]です。", _
                            "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Me.Close()
        ElseIf _ret_copy Then
            Call MessageBox.Show("契約書は保存しましたが、添付ファイルの保存でエラーが発生しました。" & vbCrLf & _
                                 "契約書番号は[" & _hdrClmns.AgreementNumber & "]です。" & vbCrLf & _
                                 "システム管理者に連絡してください。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
        Else
            Call MessageBox.Show("エラーが発生した為、保存できませんでした。" & vbCrLf & "システム管理者に連絡してください。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub


    ''' <summary>
    ''' Stops on Cancel or when no code was chosen. Otherwise it offers to overwrite the closing,
    ''' payment and expiration day boxes from the chosen customer's master data.
    ''' </summary>
    Private Sub btnSearchOwnCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchOwnCustomer.Click

        If SearchCustomer.Search_Own(Me.txtCstOwnCode, Me.txtCstOwnName, False) = Windows.Forms.DialogResult.Cancel Then Exit Sub

        If Validation.IsEmpty(Me.txtCstOwnCode.Text) Then Exit Sub
        If MessageBox.Show("締日、決済日、請求書到着期限を取得しますか？", "メッセージ", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

        SearchCustomer.Get_CustomerClosing(Me.txtCstOwnCode, Me.txtClosingDay, Me.txtPaymentDay, Me.txtExpirationDay)

    End Sub

    ''' <summary>
    ''' Skipped when the control receiving focus has CausesValidation off. The closing-day prompt
    ''' appears only when the lookup produced a name, so an unresolved code ends here without
    ''' asking.
    ''' </summary>
    Private Sub txtCstOwnCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCstOwnCode.Validating

        If Me.ActiveControl.CausesValidation = False Then Exit Sub

        SearchCustomer.Get_OwnName(Me.txtCstOwnCode, Me.txtCstOwnName)
        If Validation.IsEmpty(Me.txtCstOwnName.Text) Then Exit Sub

        If MessageBox.Show("締日、決済日、請求書到着期限を取得しますか？", "メッセージ", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

        SearchCustomer.Get_CustomerClosing(Me.txtCstOwnCode, Me.txtClosingDay, Me.txtPaymentDay, Me.txtExpirationDay)
    End Sub

    ''' <summary>
    ''' One handler serves both partner buttons: it defaults to the first code/name pair and
    ''' switches to the second pair only when the sender is named btnSearchCustomer2.
    ''' </summary>
    Private Sub btnSearchCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchCustomer1.Click, btnSearchCustomer2.Click

        Dim btn As Button = TryCast(sender, Button)
        Dim _cstPrt As TextBox = Me.txtCstPrtCode1
        Dim _cstPrtName As TextBox = Me.txtCstPrtName1
        If btn.Name = "btnSearchCustomer2" Then
            _cstPrt = Me.txtCstPrtCode2
            _cstPrtName = Me.txtCstPrtName2
        End If

        If SearchCustomer.Search_Partner(_cstPrt, _cstPrtName, True) = Windows.Forms.DialogResult.Cancel Then Exit Sub
        If Validation.IsEmpty(_cstPrt.Text) Then Exit Sub
        If MessageBox.Show("締日、決済日、請求書到着期限を取得しますか？", "メッセージ", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

        SearchCustomer.Get_CustomerClosing(_cstPrt, Me.txtClosingDay, Me.txtPaymentDay, Me.txtExpirationDay)
    End Sub

    ''' <summary>
    ''' _cstPrt2 ends up as whichever partner code box raised the event; only the second box's name
    ''' switches the pair.
    ''' </summary>
    Private Sub txtCstPrtCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCstPrtCode1.Validating, txtCstPrtCode2.Validating
        If Me.ActiveControl.CausesValidation = False Then Exit Sub

        Dim _cstPrt As TextBox = TryCast(sender, TextBox)
        Dim _cstPrt2 As TextBox = Me.txtCstPrtCode1
        Dim _cstPrtName As TextBox = Me.txtCstPrtName1

        If _cstPrt.Name = "txtCstPrtCode2" Then
            _cstPrt2 = Me.txtCstPrtCode2
            _cstPrtName = Me.txtCstPrtName2
        End If

        SearchCustomer.Get_PartnerName(_cstPrt2, _cstPrtName)
        ' Stops only when the code text is blank; any non-empty code goes on to the closing-day
        ' prompt.
        If Validation.IsEmpty(_cstPrt2.Text) Then Exit Sub

        If MessageBox.Show("締日、決済日、請求書到着期限を取得しますか？", "メッセージ", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

        SearchCustomer.Get_CustomerClosing(_cstPrt2, Me.txtClosingDay, Me.txtPaymentDay, Me.txtExpirationDay)
    End Sub

    ''' <summary>
    ''' The own-company code is trimmed and passed as the last argument, so the contact search
    ''' depends on that box being filled first.
    ''' </summary>
    Private Sub btnSearchOwnContractCharge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchOwnContractCharge.Click

        SearchCharge.Search(Me.txtChrOwnAgrCode, Me.txtChrOwnAgrName, True, False, False, Me.txtCstOwnCode.Text.Trim())

    End Sub

    ''' <summary>
    ''' Refreshes the contact name from the typed code each time the box is left, unless focus moves
    ''' to a control with CausesValidation off.
    ''' </summary>
    Private Sub txtChrOwnAgrCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtChrOwnAgrCode.Validating

        If Me.ActiveControl.CausesValidation = False Then Exit Sub

        SearchCharge.Get_Name(Me.txtChrOwnAgrCode, Me.txtChrOwnAgrName)
    End Sub

    ''' <summary>
    ''' Same search as the own-contact button, with the first partner's trimmed code and different
    ''' flags.
    ''' </summary>
    Private Sub btnSearchPartnerContractCharge1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchPartnerContractCharge1.Click
        SearchCharge.Search(Me.txtChrPrtAgrCode1, Me.txtChrPrtAgrName1, False, True, True, Me.txtCstPrtCode1.Text.Trim())
    End Sub

    Private Sub txtChrPrtAgrCode1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtChrPrtAgrCode1.Validating

        If Me.ActiveControl.CausesValidation = False Then Exit Sub

        SearchCharge.Get_Name(Me.txtChrPrtAgrCode1, Me.txtChrPrtAgrName1)
    End Sub

    ''' <summary>
    ''' Mirrors the first partner contact search for the second partner pair.
    ''' </summary>
    Private Sub btnSearchPartnerContractCharge2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchPartnerContractCharge2.Click
        SearchCharge.Search(Me.txtChrPrtAgrCode2, Me.txtChrPrtAgrName2, False, True, True, Me.txtCstPrtCode2.Text.Trim())
    End Sub

    Private Sub txtChrPrtAgrCode2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtChrPrtAgrCode2.Validating
        If Me.ActiveControl.CausesValidation = False Then Exit Sub

        SearchCharge.Get_Name(Me.txtChrPrtAgrCode2, Me.txtChrPrtAgrName2)
    End Sub

    Private Sub Validating_Long(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)

        Dim _txt As TextBox = TryCast(sender, TextBox)
        If Validation.IsValidating_Long(_txt) = False Then
            e.Cancel = True : Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Setting e.Cancel keeps focus in the box until its text passes the check.
    ''' </summary>
    Private Sub Validating_Zenkaku(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
        Handles txtDocName.Validating, txtTitle.Validating, txtNote.Validating, txtSundryExpenses1.Validating, txtSundryExpenses2.Validating, txtConsignmentFee1.Validating, txtConsignmentFee2.Validating

        Dim _txt As TextBox = TryCast(sender, TextBox)
        If Validation.IsValidating_Zenkaku(_txt) = False Then
            e.Cancel = True : Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Day fields share one check; a failure holds focus in the offending box.
    ''' </summary>
    Private Sub Validating_String(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
        Handles txtClosingDay.Validating, txtExpirationDay.Validating, txtPaymentDay.Validating

        Dim _txt As TextBox = TryCast(sender, TextBox)
        If Validation.IsValidating_String(_txt) = False Then
            e.Cancel = True : Exit Sub
        End If

    End Sub

    Private Sub DataGridView1_DataBindingComplete(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewBindingCompleteEventArgs)

        Dim _dgv As DataGridView = TryCast(sender, DataGridView)

        Try
            _dgv.CurrentCell = Nothing
        Catch ex As Exception
            'Nothing　to Do
        End Try

        For ix As Integer = _dgv.Rows.Count - 1 To 0 Step -1

            Dim _row As DataGridViewRow = _dgv.Rows(ix)
            Dim _deleteflag As Integer = Conv.String_To_Integer(_row.Cells("削除フラグ").Value.ToString)

            Try
                If _deleteflag = 0 Then
                    _row.Visible = True
                Else
                    _row.Visible = False
                End If
            Catch ex As Exception
                'Nothing　to Do
            End Try

        Next

    End Sub
#End Region

#Region "関連契約のイベント"

    Private Sub btnSearchAgreement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchAgreement.Click

        Dim _agreemntNumber As String = ""      '契約書番号
        Dim _docName As String = ""             '契約書名
        Dim _title As String = ""               '契約件名
        Dim _ownerCompName1 As String = ""      '自社
        Dim _partnerCompName1 As String = ""    '取引先
        Dim _endDay_from As String = ""         '契約期間(自)
        Dim _endDay_to As String = ""           '契約期間(至)
        Dim _class As String = ""               '契約書種別コード
        Dim _orderType As String = ""           '受発注区分コード
        Dim _remarks As String = ""             '備考

        Dim _selectFlag As String = ""

        '受発注区分コードのセット
        Select Case Conv.String_To_Integer(SharedMethod.Get_ComboValue_SelectedItem(Me.cmbOrderType, "val"))
            ' Swaps order types for the search filter: selected type 1 gives
            ' String.Format("{0:00}", 2) = "02", type 2 gives "01", and any other value leaves the
            ' filter empty.
            Case 1
                _selectFlag = String.Format("{0:00}", 2)
            Case 2
                _selectFlag = String.Format("{0:00}", 1)
        End Select

        '検索ボタンポップアップ
        If SearchAgreement.Search(_agreemntNumber, _docName, _title, _ownerCompName1, _partnerCompName1, _selectFlag, _endDay_from, _endDay_to, _class, _orderType, _remarks) = Windows.Forms.DialogResult.Cancel Then Exit Sub

        '選択した契約書番号をチェック
        If Me.txtCode.Text.Trim = _agreemntNumber Then
            MessageBox.Show("編集中の契約書番号を関連付けることはできません。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' The list is scanned for duplicates before adding, with ix running from 1 to Count and
        ' items read at ix - 1; a match shows a warning and adds nothing.
        If Me.cmbRelationship.Items.Count > 0 Then
            For ix As Integer = 1 To Me.cmbRelationship.Items.Count
                '既に追加した契約書番号と重複するかチェック
                Dim compAgreementNumber As String = Me.cmbRelationship.Items(ix - 1).ToString
                If compAgreementNumber = _agreemntNumber Then
                    MessageBox.Show("既に追加されている契約書番号を追加することはできません。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If

            Next

            '追加する契約書番号を追加 + 選択
            Me.cmbRelationship.Items.Add(_agreemntNumber)
            ' The newly added number becomes the selected item, so the reference button acts on it
            ' right away.
            Me.cmbRelationship.SelectedIndex = Me.cmbRelationship.Items.Count - 1
        Else
            '一件目の場合、契約書番号を追加 + 選択
            Me.cmbRelationship.Items.Add(_agreemntNumber)
            Me.cmbRelationship.SelectedIndex = 0
        End If

    End Sub

    ''' <summary>
    ''' Opens the reference form modally for the number currently shown in the combo and disposes it
    ''' once it closes.
    ''' </summary>
    Private Sub btnReferAgreement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReferAgreement.Click

        If Validation.IsEmpty(Me.cmbRelationship.Text) Then
            MessageBox.Show("関連契約番号を追加、選択してください。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.cmbRelationship.Focus()
            Exit Sub
        End If

        '選択された関連契約を取得
        Dim _refreServiceNumber As String = Me.cmbRelationship.Text

        Dim _cls As New frmAgreementRefer
        _cls.Key_AgreementNumber = _refreServiceNumber
        _cls.ShowDialog(Me)
        _cls.Dispose()

    End Sub

    ''' <summary>
    ''' Delete or Backspace removes the selected related number after confirmation; with nothing
    ''' selected the key is ignored.
    ''' </summary>
    Private Sub cmbRelationship_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbRelationship.KeyDown
        If e.KeyCode = Keys.Delete OrElse e.KeyCode = Keys.Back Then

            If Me.cmbRelationship.SelectedIndex < 0 Then Exit Sub

            If MessageBox.Show(String.Format("選択中の関連契約番号 {0} を削除します。よろしいですか？", Me.cmbRelationship.Text), "メッセージ", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            Me.cmbRelationship.Items.RemoveAt(Me.cmbRelationship.SelectedIndex)
        End If
    End Sub

#End Region

#Region "関連契約のイベント"

    ''' <summary>
    ''' Also fires when Display_Header assigns the order type at load, so the expiration-day box is
    ''' restyled for the loaded value as well as for user changes.
    ''' </summary>
    Private Sub cmbOrderType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOrderType.SelectedIndexChanged

        Dim cmb As ComboBox = TryCast(sender, ComboBox)
        If cmb Is Nothing = False Then
            prvcls.Change_FormStyle_OrderType(cmb, Me.txtExpirationDay)
        End If

    End Sub

#End Region

#Region "添付ファイルのイベント"

    ''' <summary>
    ''' Radio button 1 adds files through a file dialog and radio button 2 adds a folder; with
    ''' neither checked nothing happens.
    ''' </summary>
    Private Sub btnSelectFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectFile.Click

        If Me.rbDialog1.Checked Then
            prvcls.Show_OpenFileDialog(Me.lvFileList)
        ElseIf Me.rbDialog2.Checked Then
            Call prvcls.Show_FolderBrowserDialog(Me.lvFileList)
        End If

    End Sub

    ''' <summary>
    ''' Any failure while creating or opening the folder is reported in a message box instead of
    ''' being raised.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked

        Dim link As LinkLabel = TryCast(sender, LinkLabel)
        If link Is Nothing Then Exit Sub

        Try
            '通った色を変える
            link.LinkVisited = True

            Dim _fa As New FilesAgreement
            ' While txtCode is blank, as Clear_Form leaves it, Path.Combine returns the save root
            ' itself, so that root is what gets created and opened.
            Dim _directory As String = IO.Path.Combine(_fa.Get_SavePath, Me.txtCode.Text)
            If _fa.IsFind_Directory(_directory) = False Then
                IO.Directory.CreateDirectory(_directory)
            End If

            'エクスプローラーを起動させます
            System.Diagnostics.Process.Start(_directory)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Each selected file is confirmed one at a time; answering No stops the loop and keeps that
    ''' item and any later ones.
    ''' </summary>
    Private Sub lvFileList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvFileList.KeyDown
        If e.KeyCode = Keys.Delete OrElse e.KeyCode = Keys.Back Then

            For Each lvi As ListViewItem In Me.lvFileList.SelectedItems

                If MessageBox.Show(String.Format("選択中のファイル {0} を削除します。よろしいですか？", lvi.SubItems(0).Text), "メッセージ", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If

                Me.SuspendLayout()
                lvi.Remove()
                Me.ResumeLayout()

            Next

        End If
    End Sub

    ''' <summary>
    ''' Only the first selected item is opened, and any launch error is shown in a message box.
    ''' </summary>
    Private Sub lvFileList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvFileList.DoubleClick
        If Me.lvFileList.SelectedItems.Count = 0 Then Exit Sub
        Dim lvi As ListViewItem = Me.lvFileList.SelectedItems(0)
        If lvi Is Nothing Then Exit Sub

        Try
            ' Sub-item 4 set to "1" marks a folder entry, which opens the path in sub-item 5; any
            ' other entry opens the file path in sub-item 2 with its associated program.
            If lvi.SubItems(4).Text = "1" Then
                Dim _directryName As String = lvi.SubItems(5).Text
                System.Diagnostics.Process.Start(_directryName)
            Else
                Dim _fileName As String = lvi.SubItems(2).Text
                System.Diagnostics.Process.Start(_fileName)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
#End Region


End Class
