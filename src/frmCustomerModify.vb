' Shows one customer record for editing and writes the changes back. Key_CustomerCode must be set
' before the form loads, because the Load handler clears the controls and then fills them from
' DbCustomer.Get_OneRecord_Customer using that key. On save, the input is checked by prvcls and
' confirmed by the user. Then Set_CommitData_Customer turns the controls back into a
' CustomerColumns, which goes to DbCustomer.Update. The address search button opens a modal
' dialog, then reads its result from this form's own Tag as a DataTable.
Option Strict On
Public Class frmCustomerModify
    Inherits 契約書管理S.BaseForm

    ''' <summary>
    ''' Holds the IsCommit and IsVisible checks that btnCommit_Click runs before it asks to save.
    ''' </summary>
    Dim prvcls As New PrivateClassCustomer
    'キー情報
    Private _customercode As String
    Private _modflag As Boolean = False
    ''' <summary>
    ''' Read by Display_Customer during Load, so the caller has to assign it before showing the
    ''' form.
    ''' </summary>
    Property Key_CustomerCode() As String
        Get
            Return _customercode
        End Get
        Set(ByVal Value As String)
            _customercode = Value
        End Set
    End Property
    Private Property ModFlag() As Boolean
        Get
            Return _modflag
        End Get
        Set(ByVal Value As Boolean)
            _modflag = Value
        End Set
    End Property


    ''' <summary>
    ''' 取引先情報を表示します。
    ''' </summary>
    Private Sub Display_Customer()
        ' If no row matches the key, the loop does nothing and the controls stay as Clear_Form
        ' left them. If several rows come back, the last row's values are the ones left in the
        ' controls.
        Dim dt As DataTable = DbCustomer.Get_OneRecord_Customer(Key_CustomerCode)
        For Each r As DataRow In dt.Rows
            'ヘッダー部にデータ展開
            txtCode.Text = r.Item("取引先コード").ToString
            txtNameKanji.Text = r.Item("取引先名").ToString
            txtNameKana.Text = r.Item("取引先名カナ").ToString
            ' The flag column is read as text and converted; only a converted value of 1 checks
            ' the box, and any other value leaves it unchecked.
            If Conv.String_To_Integer(r.Item("自社表示フラグ").ToString) = 1 Then
                cbOwnCompanyFlag.Checked = True
            Else
                cbOwnCompanyFlag.Checked = False
            End If
            If Conv.String_To_Integer(r.Item("取引先表示フラグ").ToString) = 1 Then
                cbPartnerCompanyFlag.Checked = True
            Else
                cbPartnerCompanyFlag.Checked = False
            End If
            ' The postal code is split so its first three characters go to txtZipCode1 and the
            ' rest to txtZipCode2, for example "1234567" becomes "123" and "4567".
            txtZipCode1.Text = SharedMethod.Substring(r.Item("郵便番号").ToString, 0, 3)
            txtZipCode2.Text = SharedMethod.Substring(r.Item("郵便番号").ToString, 3)
            txtTodofuken.Text = r.Item("都道府県").ToString
            txtSikutyoson.Text = r.Item("市区町村").ToString
            txtBanti.Text = r.Item("番地").ToString
            txtBuilding.Text = r.Item("ビル名").ToString
            txtTel.Text = r.Item("電話番号").ToString
            txtFax.Text = r.Item("FAX番号").ToString
            txtClosingDay.Text = r.Item("締日").ToString
            txtPaymentDay.Text = r.Item("支払日").ToString
            txtExpirationDay.Text = r.Item("請求期限日").ToString
            txtNote.Text = r.Item("備考").ToString
            If Conv.String_To_Integer(r.Item("削除フラグ").ToString) = 1 Then
                cbDeleteFlag.Checked = True
            Else
                cbDeleteFlag.Checked = False
            End If
        Next

    End Sub


    ''' <summary>
    ''' コミットデータをセットします。
    ''' </summary>
    Private Function Set_CommitData_Customer() As DbCustomer.CustomerColumns
        ' Mirrors Display_Customer in reverse, taking trimmed text from each control so stray
        ' spaces are not stored.
        Dim data As New DbCustomer.CustomerColumns
        '取引先コード
        data.Code = txtCode.Text.Trim
        '取引先名
        data.NameKanji = txtNameKanji.Text.Trim
        '取引先名カナ
        data.NameKana = txtNameKana.Text.Trim
        '表示フラグ
        If cbOwnCompanyFlag.Checked Then
            ' Checkboxes are written back as "1" or "0", which matches the = 1 test
            ' Display_Customer uses when it reads them.
            data.OwnCompanyFlag = Conv.Integer_To_String(1)
        Else
            data.OwnCompanyFlag = Conv.Integer_To_String(0)
        End If
        If cbPartnerCompanyFlag.Checked Then
            data.PartnerCompanyFlag = Conv.Integer_To_String(1)
        Else
            data.PartnerCompanyFlag = Conv.Integer_To_String(0)
        End If
        '郵便番号
        data.ZipCode = txtZipCode1.Text.Trim & txtZipCode2.Text.Trim
        '都道府県
        data.Todofuken = txtTodofuken.Text.Trim
        '市区町村
        data.Sikutyoson = txtSikutyoson.Text.Trim
        '番地
        data.Banti = txtBanti.Text.Trim
        'ビル名
        data.Building = txtBuilding.Text.Trim
        '電話番号・FAX番号
        data.Tel = txtTel.Text.Trim
        data.Fax = txtFax.Text.Trim
        '締日
        data.ClosingDay = txtClosingDay.Text.Trim
        '決済日
        data.PaymentDay = txtPaymentDay.Text.Trim
        data.ExpirationDay = txtExpirationDay.Text.Trim
        '備考
        data.Note = txtNote.Text.Trim
        '削除フラグ
        If cbDeleteFlag.Checked Then
            ' The delete flag uses the same 1/0 encoding as the two display flags.
            data.DelFlag = Conv.Integer_To_String(1)
        Else
            data.DelFlag = Conv.Integer_To_String(0)
        End If
        Return data
    End Function


    ''' <summary>
    ''' フォームをクリアします。
    ''' </summary>
    Private Sub Clear_Form()
        ' The code box is emptied and made read-only, so the key loaded by Display_Customer cannot
        ' be edited before it is sent back as data.Code.
        txtCode.Text = "" : SharedMethod.Switch_ReadOnly(txtCode, True)
        txtNameKana.Text = ""
        txtNameKanji.Text = ""
        cbOwnCompanyFlag.Checked = False
        txtZipCode1.Text = ""
        txtZipCode2.Text = ""
        txtTodofuken.Text = ""
        txtSikutyoson.Text = ""
        txtBanti.Text = ""
        txtBuilding.Text = ""
        txtFax.Text = ""
        txtTel.Text = ""
        txtClosingDay.Text = ""
        txtPaymentDay.Text = ""
        txtExpirationDay.Text = ""
        txtNote.Text = ""
        cbDeleteFlag.Checked = False
    End Sub


    ''' <summary>
    ''' ロード時(画面表示前)
    ''' </summary>
    Private Sub frmCustomerModify_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Clearing first means every control starts empty before the record's values are applied.
        Clear_Form()
        Display_Customer()
    End Sub

    ''' <summary>
    ''' 「戻る」ボタンイベント
    ''' </summary>
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        ' Answering No shows a cancelled message and keeps the form open; answering Yes closes it,
        ' and unsaved edits are lost.
        If MessageBox.Show("戻ります。よろしいですか？" & vbCrLf & "保存していない内容は破棄されます。", "メッセージ", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.No Then
            MessageBox.Show("中断しました。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' 「保存」ボタンイベント
    ''' </summary>
    Private Sub btnCommit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCommit.Click
        ' The checks run in order: names, then display flags, then the user's confirmation. Any
        ' failure exits before data is gathered or saved.
        If Not prvcls.IsCommit(txtNameKanji, txtNameKana) Then
            Exit Sub
        End If
        If Not prvcls.IsVisible(cbOwnCompanyFlag, cbPartnerCompanyFlag) Then
            Exit Sub
        End If
        If MessageBox.Show("保存を行います。よろしいですか？", "メッセージ", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.No Then
            MessageBox.Show("中断しました。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' Control values are read only after confirmation, so they reflect what the user
        ' confirmed.
        Dim data As DbCustomer.CustomerColumns = Set_CommitData_Customer()
        ' Update reports success as a Boolean. On success the form closes; on failure it stays
        ' open with the entered values intact so the user can try again.
        If DbCustomer.Update(data) Then
            MessageBox.Show("保存しました。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
        Else
            MessageBox.Show("エラーが発生した為、保存できませんでした。" & vbCrLf & "システム管理者に連絡してください。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
    ''' <summary>
    ''' Setting e.Cancel keeps focus in the text box until its value passes the shared Validation
    ''' check for full-width input.
    ''' </summary>
    Private Sub Validating_Zenkaku(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtNameKanji.Validating, txtNameKana.Validating, txtTodofuken.Validating, txtSikutyoson.Validating, txtBanti.Validating, txtBuilding.Validating, txtNote.Validating
        ' The TryCast gives Nothing for a sender that is not a TextBox; every event wired to this
        ' handler comes from a TextBox.
        Dim txt As TextBox = TryCast(sender, TextBox)
        If Not Validation.IsValidating_Zenkaku(txt) Then
            e.Cancel = True
            Exit Sub
        End If
    End Sub

    Private Sub Validating_Long(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Dim txt As TextBox = TryCast(sender, TextBox)
        If Not Validation.IsValidating_Long(txt) Then
            e.Cancel = True
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' The two postal code boxes must pass the numeric check before focus can leave them.
    ''' </summary>
    Private Sub Validating_Number(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtZipCode1.Validating, txtZipCode2.Validating
        Dim txt As TextBox = TryCast(sender, TextBox)
        If Not Validation.IsValidating_Number(txt) Then
            e.Cancel = True
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Phone, fax, closing day and payment day share the string check, so each blocks focus changes
    ''' until it passes.
    ''' </summary>
    Private Sub Validating_String(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtTel.Validating, txtFax.Validating, txtClosingDay.Validating, txtPaymentDay.Validating
        Dim txt As TextBox = TryCast(sender, TextBox)
        If Not Validation.IsValidating_String(txt) Then
            e.Cancel = True
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' [住所検索]イベント
    ''' </summary>
    Private Sub btnSearchAddress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchAddress.Click
        Cursor.Current = Cursors.WaitCursor
        Dim dlg As New frmAddressSearch
        ' The two postal code parts are joined as the search key, for example "123" and "4567"
        ' give "1234567".
        dlg.Key_ZipCode = String.Format("{0}{1}", txtZipCode1.Text.Trim, txtZipCode2.Text.Trim)
        Dim result As DialogResult = dlg.ShowDialog(Me)
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
        ' after its result has been saved.
        dlg.Dispose()
        If result = Windows.Forms.DialogResult.Cancel Then Exit Sub
        ' The address comes from this form's Tag, not from the dialog; if the Tag is empty or not
        ' a DataTable, the fields stay unchanged.
        Dim _dt As DataTable = TryCast(Me.Tag, DataTable)
        If Not _dt Is Nothing AndAlso _dt.Rows.Count > 0 Then
            Dim r As DataRow = _dt.Rows(0)
            ' Only the first row is used, and a blank prefecture name leaves every address field
            ' as it was.
            If r.Item("都道府県名").ToString <> "" Then
                txtZipCode1.Text = SharedMethod.Substring(r.Item("郵便番号").ToString, 0, 3)
                txtZipCode2.Text = SharedMethod.Substring(r.Item("郵便番号").ToString, 3)
                txtTodofuken.Text = r.Item("都道府県名").ToString
                txtSikutyoson.Text = r.Item("市区町村名").ToString
                ' The town-area name fills the 番地 box, and the user can add the street number
                ' after it.
                txtBanti.Text = r.Item("町域名").ToString
            End If
        End If
    End Sub
End Class
