''' <summary>
''' Registers a new customer record through a modal form. On load the fields are reset by
''' Clear_Form. Validating handlers reject bad input as focus leaves each box. The address search
''' button fills the zip and address boxes from a DataTable read from this form's Tag after the
''' search dialog closes. Saving runs the prvcls checks in order, asks for confirmation, builds a
''' DbCustomer.CustomerColumns from the boxes through Set_CommitData_Customer and inserts it; after
''' a successful insert the saved code is exposed through Val_Code and the form closes, otherwise
''' the form stays open with its input intact.
''' </summary>
Public Class frmCustomerRegister

#Region "変数"

    '------------------------------------------------------------
    'プライベート変数
    '------------------------------------------------------------
    Private prvcls As New PrivateClassCustomer


#End Region

#Region "プロパティ"

    ''' <summary>
    ''' 変更されたかを示すフラグ
    ''' </summary>
    Private Property ModFlag() As Boolean
        Get
            Return _modflag
        End Get
        Set(ByVal value As Boolean)
            _modflag = value
        End Set
    End Property
    Private _modflag As Boolean = False

    ''' <summary>
    ''' 登録したコードを格納
    ''' </summary>
    Public Property Val_Code() As String
        Get
            Return _code
        End Get
        Private Set(ByVal value As String)
            _code = value
        End Set
    End Property
    ''' <summary>
    ''' Stays empty unless an insert succeeds, so a caller reading Val_Code after the form closes
    ''' can tell a saved record from a cancelled one.
    ''' </summary>
    Private _code As String = ""

#End Region

    ''' <summary>
    ''' 画面の値をセットする関数
    ''' </summary>
    ''' <returns>data</returns>
    ''' <remarks>取引先DBへ保存する値をセットする</remarks>
    Private Function Set_CommitData_Customer() As DbCustomer.CustomerColumns

        '******************************
        '保存するデータを取得する
        '******************************
        Dim data As New DbCustomer.CustomerColumns

        ' Every text value is trimmed, so input made only of spaces is saved as an empty string.
        With data
            .Code = Me.txtCode.Text.Trim()
            .NameKanji = Me.txtNameKanji.Text.Trim()
            .NameKana = Me.txtNameKana.Text.Trim()
            ' Each checkbox is stored as the string form of 1 when checked and of 0 when not, not
            ' as a Boolean.
            If Me.cbOwnCompanyFlag.Checked Then
                .OwnCompanyFlag = Conv.Integer_To_String(1)
            Else
                .OwnCompanyFlag = Conv.Integer_To_String(0)
            End If
            If Me.cbPartnerCompanyFlag.Checked Then
                .PartnerCompanyFlag = Conv.Integer_To_String(1)
            Else
                .PartnerCompanyFlag = Conv.Integer_To_String(0)
            End If
            .ClosingDay = Me.txtClosingDay.Text.Trim()
            .PaymentDay = Me.txtPaymentDay.Text.Trim()
            .ExpirationDay = Me.txtExpirationDay.Text.Trim()
            ' The two zip boxes are joined with no separator, so "123" and "4567" are saved as
            ' "1234567".
            .ZipCode = Me.txtZipCode1.Text.Trim() + Me.txtZipCode2.Text.Trim()
            .Todofuken = Me.txtTodofuken.Text.Trim()
            .Sikutyoson = Me.txtSikutyoson.Text.Trim()
            .Banti = Me.txtBanti.Text.Trim()
            .Building = Me.txtBuilding.Text.Trim()
            .Tel = Me.txtTel.Text.Trim()
            .Fax = Me.txtFax.Text.Trim()
            .Note = Me.txtNote.Text.Trim()
            ' A new record is always saved with the delete flag set to 0.
            .DelFlag = Conv.Integer_To_String(0)
        End With

        Return data

    End Function

    ''' <summary>
    ''' Resets the boxes to the state of a new entry; the code box is made read-only, so its value
    ''' cannot be typed by the user.
    ''' </summary>
    Private Sub Clear_Form()
        Me.txtCode.Text = ""
        SharedMethod.Switch_ReadOnly(Me.txtCode, True)
        Me.txtNameKana.Text = ""
        Me.txtNameKanji.Text = ""
        Me.cbOwnCompanyFlag.Checked = False
        ' Partner company starts checked and own company unchecked, so a fresh form already has
        ' one flag set.
        Me.cbPartnerCompanyFlag.Checked = True
        Me.txtZipCode1.Text = ""
        Me.txtZipCode2.Text = ""
        Me.txtTodofuken.Text = ""
        Me.txtSikutyoson.Text = ""
        Me.txtBanti.Text = ""
        Me.txtBuilding.Text = ""
        Me.txtFax.Text = ""
        Me.txtTel.Text = ""
        Me.txtClosingDay.Text = ""
        Me.txtPaymentDay.Text = ""
        Me.txtNote.Text = ""
    End Sub


    '--------------------------------------------------
    '戻る
    '--------------------------------------------------
    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click

        ' Only an explicit No keeps the form open; Yes closes it and discards unsaved entries.
        If MessageBox.Show("戻ります。よろしいですか？" & vbCrLf & _
                           "保存していない内容は破棄されます。", "メッセージ", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.No Then
            MessageBox.Show("中断しました。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Me.Close() '画面閉じる

    End Sub


#Region "ロード"

    ''' <summary>
    ''' フォームロード時処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmCustomerRegister_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        '項目のクリア
        Clear_Form()

    End Sub

#End Region
   
    ''' <summary>
    ''' 保存
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnCommit_Click(sender As Object, e As EventArgs) Handles btnCommit.Click

        '会社コード上は必須項目チェック
        If Not Me.prvcls(Me.txtNameKanji, Me.txtNameKana) Then
            ' Each check returns False to stop the save, so a later check runs only when the
            ' earlier ones pass.
            Exit Sub
        End If

        ' The two company flag checkboxes are checked together here.
        If Not Me.prvcls.IsVisible(Me.cbOwnCompanyFlag, Me.cbPartnerCompanyFlag) Then
            Exit Sub
        End If

        ' The save continues only when this returns True for the code and both name boxes.
        If Not Me.prvcls.IsDuplicate(Me.txtCode, Me.txtNameKanji, Me.txtNameKana) Then
            Exit Sub
        End If

        ' Confirmation comes after all checks, so the user is asked only about data that passed
        ' them.
        If MessageBox.Show("保存を行います。よろしいですか？", "メッセージ", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            MessageBox.Show("中断しました。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If


        Dim data As DbCustomer.CustomerColumns

        '******************************
        'データの保存
        '******************************
        'コミットデータ取得
        data = Set_CommitData_Customer()

        '保存
        If DbCustomer.Insert(data) Then
            ' Runs only when Insert reports success.
            MessageBox.Show("保存しました。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Set before Close so the caller can read the saved code once the form is gone.
            Me.Val_Code = data.Code
            Me.Close()
        Else
            ' On failure the form stays open with every box unchanged, so the user can try saving
            ' again.
            MessageBox.Show("エラーが発生した為、保存できませんでした。" & vbCrLf & _
                            "システム管理者に連絡してください。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

#Region "入力チェック"

#Region "全角チェック"
    ''' <summary>
    ''' Shared by the name, address and note boxes; setting Cancel keeps focus in the box that
    ''' failed.
    ''' </summary>
    Private Sub Validating_Zenkaku(sender As Object, e As System.ComponentModel.CancelEventArgs) _
      Handles txtNameKanji.Validating, _
              txtNameKana.Validating, _
              txtTodofuken.Validating, _
              txtSikutyoson.Validating, _
              txtBanti.Validating, _
              txtBuilding.Validating, _
              txtNote.Validating

        '入力チェック
        If Not Validation.IsValidating_Zenkaku(TryCast(sender, TextBox)) Then
            e.Cancel = True
            Exit Sub
        End If

    End Sub
#End Region

#Region "数値以外を入力不可にする"

    ''' <summary>
    ''' 数値以外を入力不可にする
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Validating_Long(sender As Object, e As System.ComponentModel.CancelEventArgs)

        '入力チェック
        If Not Validation.IsValidating_Long(TryCast(sender, TextBox)) Then
            e.Cancel = True
            Exit Sub
        End If

    End Sub


    ''' <summary>
    ''' Only the two zip boxes use this check.
    ''' </summary>
    Private Sub Validating_Number(sender As Object, e As System.ComponentModel.CancelEventArgs) _
      Handles txtZipCode1.Validating, _
              txtZipCode2.Validating


        '入力チェック
        If Not Validation.IsValidating_Number(TryCast(sender, TextBox)) Then
            e.Cancel = True
        End If

    End Sub

#End Region

#Region "英数記号チェック"
    ''' <summary>
    ''' Used for phone, fax, closing day and payment day.
    ''' </summary>
    Private Sub Validating_String(sender As Object, e As System.ComponentModel.CancelEventArgs) _
       Handles txtTel.Validating, _
                txtFax.Validating, _
                txtClosingDay.Validating, _
                txtPaymentDay.Validating

        '入力チェック
        If Not Validation.IsValidating_String(TryCast(sender, TextBox)) Then
            e.Cancel = True
            Exit Sub
        End If


    End Sub

#End Region

#End Region

#Region "住所検索"

    ''' <summary>
    ''' Passes the joined zip boxes to the search dialog, then copies the chosen address back into
    ''' this form.
    ''' </summary>
    Private Sub btnSearchAddress_Click(sender As Object, e As EventArgs) Handles btnSearchAddress.Click

        'カーソルを待機表示にする
        Cursor.Current = Cursors.WaitCursor

        '郵便番号検索画面表示
        Dim frmdlg As New frmAddressSearch
        Dim dt As DataTable

        '検索キーセット
        frmdlg.Key_ZipCode = String.Format("{0}{1}", _
                                           Me.txtZipCode1.Text.Trim(), _
                                           Me.txtZipCode2.Text.Trim())


        ' The result is kept before Dispose, since the dialog is not used after it is disposed.
        Dim result As DialogResult = frmdlg.ShowDialog(Me)
        frmdlg.Dispose()
        ' Only Cancel stops here; any other result goes on to read the Tag.
        If result = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

     
        ' TryCast gives Nothing when the Tag holds no DataTable, and that case leaves every box
        ' unchanged.
        dt = TryCast(Me.Tag, DataTable)

        '値をセット
        If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
            ' Only the first row is used, even when the table holds more.
            With dt.Rows(0)
                ' A row with an empty prefecture name leaves all boxes unchanged.
                If Not .Item("都道府県名").ToString = "" Then
                    'セッティング
                    Me.txtZipCode1.Text = SharedMethod.Substring(.Item("郵便番号").ToString, 0, 3)
                    ' The zip is split with the first three characters in the first box and the
                    ' rest from index 3 in the second, so "1234567" becomes "123" and "4567".
                    Me.txtZipCode2.Text = SharedMethod.Substring(.Item("郵便番号").ToString, 3)
                    Me.txtTodofuken.Text = .Item("都道府県名").ToString
                    Me.txtSikutyoson.Text = .Item("市区町村名").ToString
                    Me.txtBanti.Text = .Item("町域名").ToString
                End If
            End With
        End If

    End Sub

#End Region

End Class
