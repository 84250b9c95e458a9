' Registers a new agreement through an entry form that collects header fields, related agreement
' numbers and attached files, then stores them in one save. Customer and contract-person codes
' become names in two ways: through search dialogs, or when their text boxes are validated. Either
' way can offer to copy the closing, payment and expiry days from the chosen customer. The prvcls
' helper is the shared state: it fills and reads lvFileList, restyles the expiration field by
' order type, and builds the DbAgreement data. On save, DbAgreement.Insert must succeed before the
' files in lvFileList are stored under data_h.AgreementNumber.
Imports System.ComponentModel

Public Class frmAgreementRegister : Inherits BaseForm
    ''' <summary>
    ''' One helper instance lasts as long as the form. The same object fills lvFileList at load,
    ''' restyles txtExpirationDay when the order type changes, adds files from the dialogs, and
    ''' builds and stores the commit data.
    ''' </summary>
    Private prvcls As New SharedAgreementRegister
    Private _modflag As Boolean = False
    Private Property ModFlag() As Boolean
        Get
            Return _modflag
        End Get
        Set(ByVal value As Boolean)
            _modflag = value
        End Set
    End Property

    ''' <summary>
    ''' Puts the entry controls back to their starting state: text boxes emptied, combos reset
    ''' through SharedMethod.Init_Combo, name boxes made read-only and dates left empty. Load calls
    ''' it after the class and order-type combos are filled, so these resets act on the loaded
    ''' lists.
    ''' </summary>
    Private Sub Clear_Form()
        txtCode.Text = ""                                   '契約書番号 
        ' The agreement number is not typed here; the number shown after saving comes from
        ' data_h.AgreementNumber.
        SharedMethod.Switch_ReadOnly(txtCode, True)
        SharedMethod.Init_Combo(cmbRelationship)            '関連契約番号

        txtDocName.Text = ""                                '契約書名
        txtTitle.Text = ""                                  '契約件名

        '契約書種別
        SharedMethod.Init_Combo(cmbClass)
        '受発注区分
        SharedMethod.Init_Combo(cmbOrderType)

        txtCstOwnCode.Text = ""                             '自社：取引先コード
        txtCstOwnName.Text = ""                             '自社：取引先名
        ' Name boxes beside each code are filled by the SearchCustomer and SearchCharge lookups
        ' rather than by typing, so they are read-only and skipped by Tab.
        SharedMethod.Switch_ReadOnly(txtCstOwnName, True)                  'Tab停止にする
        txtChrOwnAgrCode.Text = ""                          '自社：契約担当者コード
        txtChrOwnAgrName.Text = ""                          '自社：契約担当者名
        SharedMethod.Switch_ReadOnly(txtChrOwnAgrName, True)               'Tab停止にする

        txtCstPrtCode1.Text = ""                            '取引先１：取引先コード
        txtCstPrtName1.Text = ""                            '取引先１：取引先名
        SharedMethod.Switch_ReadOnly(txtCstPrtName1, True)                 'Tab停止にする
        txtChrPrtAgrCode1.Text = ""                         '取引先１：契約担当者コード
        txtChrPrtAgrName1.Text = ""                         '取引先１：契約担当者名
        SharedMethod.Switch_ReadOnly(txtChrPrtAgrName1, True)              'Tab停止にする
        txtCstPrtCode2.Text = ""                            '取引先２：取引先コード
        txtCstPrtName2.Text = ""                            '取引先２：取引先名
        SharedMethod.Switch_ReadOnly(txtCstPrtName2, True)                 'Tab停止にする
        txtChrPrtAgrCode2.Text = ""                         '取引先２：契約担当者コード
        txtChrPrtAgrName2.Text = ""                         '取引先２：契約担当者名
        SharedMethod.Switch_ReadOnly(txtChrPrtAgrName2, True)              'Tab停止にする

        ' Each date picker is given Now and then DBNull.Value; the last assignment wins, so the
        ' dates start empty and IsCommit_Header sees them empty until the user picks one.
        ndtpExecution.Value = Now                           '契約締結日
        ndtpExecution.Value = DBNull.Value
        ndtpTermStart.Value = Now                           '契約期間：開始日
        ndtpTermStart.Value = DBNull.Value
        ndtpTermFinish.Value = Now                          '契約期間：終了日
        ndtpTermFinish.Value = DBNull.Value
        txtClosingDay.Text = ""                             '締日
        txtPaymentDay.Text = ""                             '決済日
        txtConsignmentFee1.Text = ""                        '契約概要：自社
        txtConsignmentFee2.Text = ""                        '契約概要：取引先
        txtSundryExpenses1.Text = ""                        '諸費用概要：自社
        txtSundryExpenses2.Text = ""                        '諸費用概要：取引先
        txtNote.Text = ""                                   '備考

        ' The delete flag and its label are hidden on this form, so the cbDeleteFlag passed to
        ' Set_CommitData_Header stays unchecked.
        cbDeleteFlag.Checked = False                        '削除ボタン
        Label22.Visible = False                             '(同左)
        cbDeleteFlag.Visible = False                        '(同左)
    End Sub

    ''' <summary>
    ''' このフォームで使用している共通コントロールの初期化を行います。
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub frmAgreementRegister_Load(ByVal sender As Object, ByVal e As System.EventArgs) _
                Handles MyBase.Load
        ' Layout is suspended while the combos, clearing and file list are set up, and resumed
        ' once at the end, so the form lays out once instead of after each change.
        Me.SuspendLayout()
        ' コンボボックスの初期化
        DbSysdata.GetCombo_Class(cmbClass, False)
        ' Clear_Form runs after both loaders, not before, so the combo reset it performs applies
        ' to the filled lists.
        DbSysdata.GetCombo_OrderType(cmbOrderType, False)

        ' フォーム初期化
        Clear_Form()

        ' ファイルリストの設定
        prvcls.Display_FileListView(Me.lvFileList)

        '書類名にフォーカス($1264-002)
        Me.ActiveControl = txtDocName
        Me.ResumeLayout()
    End Sub

    ''' <summary>
    ''' 一覧へ戻るボタンが押下された場合の処理です。
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>一覧へ戻るを継承元クラスのボタン押下イベントに代入すると 処理が出力されなくなるため、ここに記述します。</remarks>
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                Handles btnBack.Click
        ' Answering No leaves the form open with its entries. Only Yes closes it, and nothing is
        ' saved on the way out.
        If MessageBox.Show("戻ります。よろしいですか？" & vbCrLf & "保存していない内容は破棄されます。", "メッセージ", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.No Then
            MessageBox.Show("中断しました。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If

        Me.Close()
    End Sub

    ''' <summary>
    ''' 保存ボタンが押下された場合の処理です。 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnCommit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                Handles btnCommit.Click
        '中身のチェック：必須入力(定形)
        If prvcls.IsCommit_Header( _
            txtDocName,
            txtTitle,
            cmbClass,
            cmbOrderType,
            txtCstOwnCode,
            txtCstOwnName,
            txtCstPrtCode1,
            txtCstPrtName1,
            ndtpExecution,
            ndtpTermStart,
            ndtpTermFinish _
            ) = False Then
            ' IsCommit_Header receives the required fields: names, class, order type, own and
            ' first partner customer, and the three dates. When it returns False the save stops
            ' here, before any question is asked.
            Return
        End If

        ' The confirmation comes after the required-field check, so the user is asked only once
        ' the input has passed it.
        If MessageBox.Show("保存を行います。よろしいですか？", "メッセージ", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            MessageBox.Show("中断しました。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If

        'Commitデータ作成：DbAgreement.HeaderColumns
        Dim data_h As DbAgreement.HeaderColumns
        ' Header data is built from the controls, including the read-only txtCode, the hidden
        ' cbDeleteFlag and txtExpirationDay.
        data_h = prvcls.Set_CommitData_Header( _
                      Me.txtCode,
                      Me.txtDocName,
                      Me.txtTitle,
                      Me.cmbClass,
                      Me.cmbOrderType,
                      Me.txtCstOwnCode,
                      Me.txtChrOwnAgrCode,
                      Me.txtCstPrtCode1,
                      Me.txtChrPrtAgrCode1,
                      Me.txtCstPrtCode2,
                      Me.txtChrPrtAgrCode2,
                      Me.ndtpExecution,
                      Me.ndtpTermStart,
                      Me.ndtpTermFinish,
                      Me.txtClosingDay,
                      Me.txtPaymentDay,
                      Me.txtExpirationDay,
                      Me.txtConsignmentFee1,
                      Me.txtConsignmentFee2,
                      Me.txtSundryExpenses1,
                      Me.txtSundryExpenses2,
                      Me.txtNote,
                      Me.cbDeleteFlag
                      )

        'Commitデータ作成：DbAgreement.RelationshipColumns[]
        Dim data_r() As DbAgreement.RelationshipColumns
        ' Related rows are built from txtCode and the numbers held in cmbRelationship. The
        ' agreement search adds to that list, and the Delete/Backspace handler removes from it.
        data_r = prvcls.Set_CommitData_Relationship(Me.txtCode, Me.cmbRelationship)

        'DBに保存(ヘッダ、関連契約)
        Dim ret_du As Boolean = DbAgreement.Insert(data_h, data_r)

        'ファイル保存
        Dim ret_f As Boolean = False
        ' Files are stored under data_h.AgreementNumber, so they are copied only after the header
        ' and related rows are inserted. If Insert fails, ret_f stays False and no file is
        ' touched.
        If ret_du = True Then   'DB保存が成功していたらファイル保存を行う
            ret_f = prvcls.Set_CommitData_File(data_h.AgreementNumber, Me.lvFileList)
        End If

        ' ret_f <> False is the same test as ret_f = True. If the insert fails, the error message
        ' is shown and the form stays open with the entered data. If only the file copy fails, the
        ' contract is already saved, so its number is shown and the form closes.
        If ret_du = True AndAlso ret_f <> False Then
            MessageBox.Show("保存しました。" & vbCrLf & "契約書番号は[" & data_h.AgreementNumber & "]です。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
        ElseIf ret_du = True Then
            MessageBox.Show("契約書は保存しましたが、添付ファイルの保存でエラーが発生しました。" & vbCrLf & "契約書番号は[" & data_h.AgreementNumber & "]です。" & vbCrLf & "システム管理者に連絡してください。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
        Else
            MessageBox.Show("エラーが発生した為、保存できませんでした。" & vbCrLf & "システム管理者に連絡してください。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

    '自社コードと取引先(顧客マスタ)の連携部分

    ''' <summary>
    ''' フォームに含まれる自社取引先検索ボタンが押下された場合の処理です。
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnSearchOwnCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                Handles btnSearchOwnCustomer.Click
        ' Search_Own writes the chosen code and name into the two boxes. A Cancel or an empty code
        ' stops before the closing-day question.
        Dim ret As DialogResult = SearchCustomer.Search_Own(txtCstOwnCode, txtCstOwnName, False)
        If ret = Windows.Forms.DialogResult.Cancel Then
            Return
        End If
        If Validation.IsEmpty(txtCstOwnCode.Text) Then
            Return
        End If

        ' The question is asked each time; only Yes lets Get_CustomerClosing overwrite
        ' txtClosingDay, txtPaymentDay and txtExpirationDay for this customer code.
        If MessageBox.Show("締日、決済日、請求書到着期限を取得しますか？", "メッセージ", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        SearchCustomer.Get_CustomerClosing(txtCstOwnCode, txtClosingDay, txtPaymentDay, txtExpirationDay)
    End Sub

    ''' <summary>
    ''' 自社取引先コードフィールドの検証処理です。  
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub txtCstOwnCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
                Handles txtCstOwnCode.Validating
        ' The Validating lookup handlers share this guard: when the form's active control has
        ' CausesValidation set to False, the lookup and the question are skipped. None of these
        ' handlers sets e.Cancel, so a code that finds no name never holds focus.
        If Me.ActiveControl.CausesValidation = False Then
            Exit Sub
        End If
        ' Get_OwnName resolves the typed code into txtCstOwnName. The question below appears only
        ' when that produced a non-empty name, so a code with no match ends here.
        SearchCustomer.Get_OwnName(txtCstOwnCode, txtCstOwnName)
        If Validation.IsEmpty(txtCstOwnName.Text) Then
            Exit Sub
        End If

        If MessageBox.Show("締日、決済日、請求書到着期限を取得しますか？", "メッセージ", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        SearchCustomer.Get_CustomerClosing(txtCstOwnCode, txtClosingDay, txtPaymentDay, txtExpirationDay)
    End Sub

    ''' <summary>
    ''' フォームに含まれる取引先検索ボタンが押下された場合の処理です。 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>取引先１ボタンの場合（Me.txtCstPrtCode1, Me.txtCstPrtName1)
    ''' 取引先２ボタンの場合（Me.txtCstPrtCode2, Me.txtCstPrtName2)</remarks>
    Private Sub btnSearchCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                Handles btnSearchCustomer1.Click, btnSearchCustomer2.Click
        ' One handler serves both partner search buttons. The button's Name picks the code/name
        ' pair, and partner 1 is the default for any other name.
        Dim btn As Button = TryCast(sender, Button)

        Dim txt_cd As TextBox = Me.txtCstPrtCode1
        Dim txt_nm As TextBox = Me.txtCstPrtName1
        If btn.Name = "btnSearchCustomer2" Then
            txt_cd = Me.txtCstPrtCode2
            txt_nm = Me.txtCstPrtName2
        End If

        ' The partner search passes True where the own search passes False; the result is then
        ' handled the same way as in btnSearchOwnCustomer_Click.
        Dim ret As DialogResult = SearchCustomer.Search_Partner(txt_cd, txt_nm, True)
        If ret = Windows.Forms.DialogResult.Cancel Then
            Return
        End If
        If Validation.IsEmpty(txt_cd.Text) Then
            Return
        End If

        If MessageBox.Show("締日、決済日、請求書到着期限を取得しますか？", "メッセージ", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        SearchCustomer.Get_CustomerClosing(txt_cd, txtClosingDay, txtPaymentDay, txtExpirationDay)
    End Sub

    ''' <summary>
    ''' 取引先コードフィールドの検証処理です。 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>取引先１の場合（Me.txtCstPrtCode1, Me.txtCstPrtName1)
    ''' 取引先２の場合（Me.txtCstPrtCode2, Me.txtCstPrtName2)</remarks>
    Private Sub txtCstPrtCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
                Handles txtCstPrtCode1.Validating, txtCstPrtCode2.Validating
        ' The same guard as the own-code handler: the lookup is skipped when the active control
        ' does not cause validation.
        If Me.ActiveControl.CausesValidation = False Then
            Exit Sub
        End If

        ' As in the button handler, the sender's Name chooses partner 1 or 2, with partner 1 as
        ' the default.
        Dim target As TextBox = TryCast(sender, TextBox)
        Dim txt_cd As TextBox = Me.txtCstPrtCode1
        Dim txt_nm As TextBox = Me.txtCstPrtName1
        If target.Name = "txtCstPrtCode2" Then
            txt_cd = Me.txtCstPrtCode2
            txt_nm = Me.txtCstPrtName2
        End If
        SearchCustomer.Get_PartnerName(txt_cd, txt_nm)
        ' Unlike the own-customer handler, this tests the code rather than the looked-up name. A
        ' non-empty code therefore brings up the closing-day question even when Get_PartnerName
        ' found no name.
        If Validation.IsEmpty(txt_cd.Text) Then
            Exit Sub
        End If

        If MessageBox.Show("締日、決済日、請求書到着期限を取得しますか？", "メッセージ", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        SearchCustomer.Get_CustomerClosing(txt_cd, txtClosingDay, txtPaymentDay, txtExpirationDay)
    End Sub

    '自社コードと契約担当者(契約先マスタ)の連携部分
    ''' <summary>
    ''' フォームに含まれる自社契約担当者検索ボタンが押下された場合の処理です。
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnSearchOwnContractCharge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                Handles btnSearchOwnContractCharge.Click
        ' The own customer code, trimmed, is passed to the person search. The three flags are
        ' True, False, False here and False, True, True for the partner searches.
        Dim ret As DialogResult = SearchCharge.Search(txtChrOwnAgrCode, txtChrOwnAgrName, True, False, False, txtCstOwnCode.Text.Trim)
        If ret = Windows.Forms.DialogResult.Cancel Then
            Return
        End If
    End Sub

    ''' <summary>
    ''' 自社担当者コードフィールドの検証処理です。
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub txtChrOwnAgrCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
                Handles txtChrOwnAgrCode.Validating
        If Me.ActiveControl.CausesValidation = False Then
            Exit Sub
        End If
        ' Looks up the name for the typed person code into the read-only name box; focus is never
        ' held here.
        SearchCharge.Get_Name(txtChrOwnAgrCode, txtChrOwnAgrName)
    End Sub

    '取引先コードと契約担当者(取引先・部課マスタ)の連携部分
    ''' <summary>
    ''' フォームに含まれる取引先契約担当者検索ボタンが押下された場合の処理です。
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnSearchPartnerContractCharge1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                Handles btnSearchPartnerContractCharge1.Click
        ' Partner 1's person search receives txtCstPrtCode1 trimmed, the same way the own search
        ' receives the own customer code.
        Dim ret As DialogResult = SearchCharge.Search(txtChrPrtAgrCode1, txtChrPrtAgrName1, False, True, True, txtCstPrtCode1.Text.Trim)
        If ret = Windows.Forms.DialogResult.Cancel Then
            Return
        End If
    End Sub

    ''' <summary>
    ''' 取引先担当者コードフィールドの検証処理です。
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub txtChrPrtAgrCode1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
                Handles txtChrPrtAgrCode1.Validating
        If Me.ActiveControl.CausesValidation = False Then
            Exit Sub
        End If
        SearchCharge.Get_Name(txtChrPrtAgrCode1, txtChrPrtAgrName1)
    End Sub

    ''' <summary>
    ''' Same as partner 1, but it reads and writes the partner 2 boxes.
    ''' </summary>
    Private Sub btnSearchPartnerContractCharge2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                Handles btnSearchPartnerContractCharge2.Click
        Dim ret As DialogResult = SearchCharge.Search(txtChrPrtAgrCode2, txtChrPrtAgrName2, False, True, True, txtCstPrtCode2.Text.Trim)
        If ret = Windows.Forms.DialogResult.Cancel Then
            Return
        End If
    End Sub

    ''' <summary>
    ''' Partner 2 counterpart of txtChrPrtAgrCode1_Validating, filling txtChrPrtAgrName2.
    ''' </summary>
    Private Sub txtChrPrtAgrCode2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
                Handles txtChrPrtAgrCode2.Validating
        If Me.ActiveControl.CausesValidation = False Then
            Exit Sub
        End If
        SearchCharge.Get_Name(txtChrPrtAgrCode2, txtChrPrtAgrName2)
    End Sub

    'Validation

    ''' <summary>
    ''' コントロールの値を検証します。  
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Validating_Long(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Dim target As TextBox = TryCast(sender, TextBox)

        ' 検証NGの場合はキャンセルする
        If Not Validation.IsValidating_Long(target) Then
            e.Cancel = True
            Return
        End If
    End Sub

    ''' <summary>
    ''' コントロールの値を検証します。 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Validating_Zenkaku(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
                Handles txtDocName.Validating, txtConsignmentFee1.Validating, txtTitle.Validating, txtSundryExpenses1.Validating, _
                        txtSundryExpenses2.Validating, txtConsignmentFee2.Validating, txtNote.Validating
        ' Setting e.Cancel keeps focus in the box until IsValidating_Zenkaku accepts its text. The
        ' user therefore cannot leave a rejected value in the document name, title, summaries or
        ' note.
        Dim target As TextBox = TryCast(sender, TextBox)

        ' 検証NGの場合はキャンセルする
        If Not Validation.IsValidating_Zenkaku(target) Then
            e.Cancel = True
            Return
        End If
    End Sub

    ''' <summary>
    ''' コントロールの値を検証します。 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Validating_String(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
                Handles txtPaymentDay.Validating, txtClosingDay.Validating, txtExpirationDay.Validating
        ' The same rule applies to the closing, payment and expiration day boxes, using
        ' IsValidating_String.
        Dim target As TextBox = TryCast(sender, TextBox)

        ' 検証NGの場合はキャンセルする
        If Not Validation.IsValidating_String(target) Then
            e.Cancel = True
            Return
        End If
    End Sub

    Private Sub DataGridView1_DataBindingComplete(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewBindingCompleteEventArgs)
        Dim target As DataGridView = TryCast(sender, DataGridView)
        Try
            target.CurrentCell = Nothing
        Catch ex As Exception
            '自動選択しないための対策
        End Try

        '削除フラグが1のデータは非表示にする
        For idx As Integer = target.Rows.Count - 1 To 0 Step -1
            '対象１行
            Dim row As DataGridViewRow
            row = target.Rows(idx)

            '削除フラグの値を取得する
            Dim delete_flg As Integer = Conv.String_To_Integer(row.Cells("削除フラグ").Value.ToString)

            Try
                If delete_flg = 0 Then
                    '削除フラグが0だったら表示する
                    row.Visible = True
                Else
                    '削除フラグが1だったら行を非表示にする
                    row.Visible = False
                End If
            Catch ex As Exception
            End Try
        Next
    End Sub

    '契約検索ボタンイベント
    ''' <summary>
    ''' 契約検索ボタンが押下された場合の処理です
    ''' </summary>
    ''' <param name="sender">Object 操作対象のオブジェクト</param>
    ''' <param name="e">EventArgs</param>
    ''' <remarks>
    ''' </remarks>
    Private Sub btnSearchAgreement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchAgreement.Click
        '-------------------------------------------------------------------------------
        '   初期処理
        '-------------------------------------------------------------------------------
        '設定値初期化
        Dim AgreementNumber As String = ""
        Dim DocumentName As String = ""
        Dim Title As String = ""
        Dim ContractorOwnCustomer As String = ""
        Dim ContractorPartnerCustomer As String = ""
        Dim OrderClass As String = ""
        Dim ContractorOwnAgreementCode As String = ""
        Dim ContractorOwnAgreementName As String = ""
        Dim ContractorPartnerAgreementCode As String = ""
        Dim ContractorPartnerAgreementName As String = ""
        Dim Orderer As String = ""

        '受発注区分
        Dim vOrderClass As Integer = Conv.String_To_Integer(SharedMethod.Get_ComboValue_SelectedItem(cmbOrderType, "val"))
        Select Case vOrderClass
            Case 1
                OrderClass = String.Format("{0:00}", 2)
            Case 2
                OrderClass = String.Format("{0:00}", 1)
        End Select

        '----- 選択された条件で検索 -----
        '検索した結果を変数に割り振る処理(オーダー関連の順番に合わせる)
        Dim ret As DialogResult = SearchAgreement.Search(AgreementNumber, _
                                                         DocumentName, _
                                                         Title, _
                                                         ContractorOwnCustomer, _
                                                         ContractorPartnerCustomer, _
                                                         OrderClass, _
                                                         ContractorOwnAgreementCode, _
                                                         ContractorOwnAgreementName, _
                                                         ContractorPartnerAgreementCode, _
                                                         ContractorPartnerAgreementName, _
                                                         Orderer _
                                                        )

        '検索を中断していた場合の処理
        If ret = Windows.Forms.DialogResult.Cancel Then
            Return
        End If

        '編集中の契約書番号を関連付けることを阻止
        If txtCode.Text.Trim = AgreementNumber Then
            MessageBox.Show("編集中の契約書番号を関連付けることはできません。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If

        ' The duplicate check compares each item's text with the chosen number. i runs from 1 to
        ' Count and is shifted by one to index Items; with two items, i=1 reads index 0 and i=2
        ' reads index 1.
        If cmbRelationship.Items.Count > 0 Then         '1件以上のデータがリストに存在している場合
            For i As Integer = 1 To cmbRelationship.Items.Count
                Dim msg As String
                msg = cmbRelationship.Items.Item((i - 1)).ToString
                If msg = AgreementNumber Then
                    MessageBox.Show("既に追加されている契約書番号を追加することはできません。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub    '検索ボタンによる関連契約番号の重複追加を行わない
                End If
            Next
            ' After adding, the last index is selected so cmbRelationship.Text shows the new
            ' number, which btnReferAgreement_Click then uses.
            cmbRelationship.Items.Add(AgreementNumber)      '検索で選択された関連契約番号をリストに追加
            cmbRelationship.SelectedIndex = cmbRelationship.Items.Count - 1     '関連契約番号で最後に追加された項目を選択する
        Else                                            'リストにデータが存在していない場合
            cmbRelationship.Items.Add(AgreementNumber)      '検索で選択された関連契約番号をリストに追加
            ' With an empty list, index 0 is also the last item, so both branches end the same
            ' way.
            cmbRelationship.SelectedIndex = 0               '関連契約番号で最後に追加された項目を選択する
        End If
    End Sub

    '契約照会ボタンイベント
    Private Sub btnReferAgreement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReferAgreement.Click
        '対象項目が選択(入力)されていない場合はエラー
        If Validation.IsEmpty(cmbRelationship.Text) Then
            ' The check and the value passed on both use the combo's current text rather than a
            ' list index.
            MessageBox.Show("関連契約番号を追加、選択してください。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            cmbRelationship.Focus()
            Exit Sub
        End If

        '選択されている項目の値を参照先のフォームに渡す
        Dim param As String = cmbRelationship.Text

        '参照先のフォームを開く
        Dim frm_refer As New frmAgreementRefer
        ' Key_AgreementNumber is set before ShowDialog so the reference form has it when it opens.
        ' ShowDialog blocks until that form closes, and the form is disposed right after.
        frm_refer.Key_AgreementNumber = param
        frm_refer.ShowDialog(Me)
        frm_refer.Dispose()
    End Sub

    '関連契約番号プルダウン内容削除処理
    ''' <summary>
    ''' Deleteキーが押下された場合の処理です。 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmbRelationship_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbRelationship.KeyDown
        ' Both Delete and Backspace remove an entry; any other key leaves the list alone.
        If e.KeyCode <> Keys.Delete AndAlso e.KeyCode <> Keys.Back Then
            Exit Sub
        End If

        ' Nothing is removed when no item is selected.
        If cmbRelationship.SelectedIndex < 0 Then
            Exit Sub
        End If

        Dim ret As DialogResult = MessageBox.Show(String.Format("選択中の関連契約番号 {0} を削除します。よろしいですか？", cmbRelationship.Text), "メッセージ", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
        If ret = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' Only the combo item is removed. Relationship rows are built from this list at save time,
        ' so a removed number is not stored.
        cmbRelationship.Items.RemoveAt(cmbRelationship.SelectedIndex)

    End Sub

    'フォーム情報切り替え(受発注区分 = コンボボックス)
    ''' <summary>
    ''' 受発注区分が選択された場合の処理です
    ''' </summary>
    ''' <param name="sender">Object 操作対象のオブジェクト</param>
    ''' <param name="e">EventArgs</param>
    ''' <remarks>
    ''' </remarks>
    Private Sub cmbOrderType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOrderType.SelectedIndexChanged
        ' prvcls changes the txtExpirationDay field according to the new order type. TryCast with
        ' the Nothing check returns early for a sender that is not a ComboBox.
        Dim target As ComboBox = TryCast(sender, ComboBox)
        If target Is Nothing Then
            Exit Sub
        End If

        prvcls.Change_FormStyle_OrderType(target, Me.txtExpirationDay)
    End Sub

    ''' <summary>
    ''' ファイル選択ボタン押下イベントです。
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnSelectFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                Handles btnSelectFile.Click
        ' The radio buttons choose between picking files and picking a folder, and prvcls adds the
        ' result to lvFileList. When neither button is checked, nothing happens.
        If Me.rbDialog1.Checked = True Then
            prvcls.Show_OpenFileDialog(Me.lvFileList)   'ファイル選択ダイアログを表示してファイルを選択
        ElseIf Me.rbDialog2.Checked = True Then
            prvcls.Show_FolderBrowserDialog(Me.lvFileList)  'フォルダ選択ダイアログを表示してフォルダを選択
        End If
    End Sub

    ''' <summary>
    ''' フォルダリンクボタン押下イベントです。
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Dim target As LinkLabel = TryCast(sender, LinkLabel)
        If target Is Nothing Then
            Exit Sub
        End If

        ' Any failure below (building the path, creating the folder or starting the shell) is
        ' caught, and its message is shown instead of ending the form.
        Try
            '25-17.リンクを押すと契約書ファイル保存フォルダが開くことを確認($1505-005)
            target.LinkVisited = True
            '保存先パスの取得
            Dim objClass As New FilesAgreement
            ' The folder is the FilesAgreement save root joined with the agreement number in
            ' txtCode. It is created when missing so Process.Start has a folder to open.
            Dim strFilePath As String = System.IO.Path.Combine(objClass.Get_SavePath(), Me.txtCode.Text)
            'フォルダの存在チェック
            If Not objClass.IsFind_Directory(strFilePath) = True Then
                System.IO.Directory.CreateDirectory(strFilePath)
            End If
            'リンクのフォルダを開く
            System.Diagnostics.Process.Start(strFilePath)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' ファイル一覧入力時にDeleteキー押下時の処理です。
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub lvFileList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
                Handles lvFileList.KeyDown
        ' Each selected file is confirmed one at a time. No ends the loop, leaving that item and
        ' any after it in the list, while earlier removals stay.
        If e.KeyCode <> Keys.Delete AndAlso e.KeyCode <> Keys.Back Then
            Exit Sub
        End If

        For Each item As ListViewItem In Me.lvFileList.SelectedItems
            Dim ret As DialogResult = MessageBox.Show(String.Format("選択中のファイル {0} を削除します。よろしいですか？", item.SubItems(0).Text), "メッセージ", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
            If ret = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

            Me.SuspendLayout()
            ' Only the list row is removed. Set_CommitData_File reads lvFileList at save time, so
            ' a removed row is not stored.
            item.Remove()
            Me.ResumeLayout()

        Next
    End Sub

    ''' <summary>
    ''' ファイルダブルクリック時に、登録済みファイルを開く処理です。
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub lvFileList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvFileList.DoubleClick
        ' Only the first selected item is opened.
        If Me.lvFileList.SelectedItems.Count = 0 Then Exit Sub
        Dim item As ListViewItem = Me.lvFileList.SelectedItems(0)
        If item Is Nothing Then
            Exit Sub
        End If

        Try
            ' Column 4 holds the type marker from when lvFileList was filled. "1" chooses the path
            ' in column 5 and any other value the path in column 2; Process.Start opens either
            ' with its associated program.
            If item.SubItems(4).Text = "1" Then
                'クリックした行ファイル種類がフォルダの場合
                Dim filepath As String = item.SubItems(5).Text      'ファイルパス（絶対パス）
                System.Diagnostics.Process.Start(filepath)      'ファイルを開く
            Else
                'クリックした行ファイル種類がフォルダでない場合
                Dim filepath As String = item.SubItems(2).Text  'ファイルパス（相対パス）
                System.Diagnostics.Process.Start(filepath)      'ファイルを開く
            End If
        Catch ex As Exception
            ' Failures such as a path that no longer exists are shown as a message, and the list
            ' is left as it was.
            MessageBox.Show(ex.Message, "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
