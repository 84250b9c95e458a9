''' <summary>
''' Registration form for a contact person that collects names, a customer code, phone and e-mail,
''' then inserts them as one record. On load the form is cleared, and the code and customer-name
''' boxes are made read-only; the customer name is filled from the customer code by a lookup when
''' the code box is left, or by the search dialog. Commit runs in a fixed order: the input check,
''' the duplicate check, a confirmation prompt, then the insert. Val_Code is assigned only after a
''' successful insert, just before the form closes, so a caller can read it afterwards; if the user
''' backs out or the insert fails, it keeps its initial empty string.
''' </summary>
Public Class frmChargeRegister
    ''' <summary>登録時のコード</summary>
    Private _code As String = ""
    ''' <summary>登録時のコード</summary>
    Public Property Val_Code() As String
        Get
            Return _code
        End Get
        Private Set(ByVal value As String)
            ' The setter is private, so only the successful commit path in this form can assign
            ' the code.
            _code = value
        End Set
    End Property

    ''' <summary>プライベート関数を指定</summary>
    Private prvcls As New PrivateClassCharge


#Region "初期値設定"
    ''' <summary>コントロールの内容をクラスに適用する</summary>
    ''' <returns cref="DbCharge.ChargeColumns">データクラス</returns>
    Private Function Set_CommitData_Charge() As DbCharge.ChargeColumns

        Dim data As New DbCharge.ChargeColumns
        ' The code is read from a box the user cannot edit, because Clear_Form makes it read-only.
        data.Code = txtCode.Text.Trim
        data.NameKanji = txtNameKanji.Text.Trim
        data.NameKana = txtNameKana.Text.Trim
        data.CustomerCode = txtCustomerCode.Text.Trim
        data.Tel = txtTel.Text.Trim
        data.EMail = txtEMail.Text.Trim
        ' Every record built here gets the flag converted from 0.
        data.DelFlag = Conv.Integer_To_String(0)

        Return data
    End Function

    ''' <summary>フォームの内容をクリア</summary>
    Private Sub Clear_Form()
        '主コード
        txtCode.Text = ""
        Call SharedMethod.Switch_ReadOnly(txtCode, True)
        '担当者名
        txtNameKana.Text = ""
        txtNameKanji.Text = ""
        '取引先コード
        txtCustomerCode.Text = ""
        txtCustomerName.Text = ""
        ' The customer name is for display only; it changes only through the customer lookup or
        ' the search dialog.
        Call SharedMethod.Switch_ReadOnly(txtCustomerName, True)
        '電話
        txtTel.Text = ""
        'E-Mail
        txtEMail.Text = ""
    End Sub
#End Region

    ''' <summary>フォームロード時</summary>
    Private Sub frmChargeRegister_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Clear_Form()
    End Sub

    ''' <summary>戻るクリック時</summary>
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        ' Answering No keeps the form open with its unsaved edits intact.
        If MessageBox.Show("戻ります。よろしいですか？" & vbCrLf & "保存していない内容は破棄されます。", "メッセージ", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.No Then
            MessageBox.Show("中断しました。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Me.Close()
    End Sub

    ''' <summary>登録クリック時</summary>
    Private Sub btnCommit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCommit.Click
        Dim data As DbCharge.ChargeColumns

        '入力チェック
        If prvcls.IsCommit(txtNameKanji, txtNameKana, txtCustomerCode, txtCustomerName) = False Then Exit Sub
        '重複チェック
        If prvcls.IsDuplicate(txtCode, txtNameKanji, txtNameKana) = False Then Exit Sub

        '保存確認
        If MessageBox.Show("保存を行います。よろしいですか？", "メッセージ", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            MessageBox.Show("中断しました。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        '保存実行
        data = Set_CommitData_Charge()
        ' On failure the form stays open with its input, so the user can try again.
        If DbCharge.Insert(data) = True Then
            MessageBox.Show("保存しました。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Set before Close so the caller can read the saved code once the form has closed.
            Me.Val_Code = data.Code
            Me.Close()
        Else
            MessageBox.Show("エラーが発生した為、保存できませんでした。" & vbCrLf & "システム管理者に連絡してください。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>取引先検索クリック時</summary>
    Private Sub btnSearchCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchCustomer.Click
        Dim ret As DialogResult
        ret = SearchCustomer.Search_All(txtCustomerCode, txtCustomerName, False)
        If ret = Windows.Forms.DialogResult.Cancel Then Exit Sub
    End Sub

    ''' <summary>取引先コード入力時</summary>
    Private Sub txtCustomerCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCustomerCode.Validating
        ' If focus moves to a control whose CausesValidation is False, the customer-name lookup is
        ' skipped.
        If Me.ActiveControl.CausesValidation = False Then Exit Sub
        SearchCustomer.Get_CustomerName(txtCustomerCode, txtCustomerName)
    End Sub

    ''' <summary>入力チェック関数/全角のみ</summary>
    Private Sub Validating_Zenkaku(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtNameKanji.Validating, txtNameKana.Validating
        ' Cancelling the event keeps focus in the name box until it passes the full-width check;
        ' the same handler serves both name boxes.
        If Validation.IsValidating_Zenkaku(TryCast(sender, TextBox)) = False Then e.Cancel = True : Exit Sub
    End Sub

    ''' <summary>入力チェック関数</summary>
    Private Sub Validating_String(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtTel.Validating, txtEMail.Validating
        ' The phone and e-mail boxes share this handler, and focus stays in the box while the
        ' check fails.
        If Validation.IsValidating_String(TryCast(sender, TextBox)) = False Then e.Cancel = True : Exit Sub
    End Sub
End Class
