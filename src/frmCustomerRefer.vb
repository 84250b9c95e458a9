''' <summary>
''' Read-only form that shows one customer record. The caller must set Key_CustomerCode before the
''' form loads. On Load, the form first resets its controls through the shared initializer. It then
''' fetches the record for that code and copies each column into text boxes and check boxes. The
''' Back button only closes the form.
''' </summary>
Public Class frmCustomerRefer
    Implements IReferForm

    Private prvcls As New PrivateClassCustomer()

    Private _customercode As String
    Public Property Key_CustomerCode() As String
        Get
            Return _customercode
        End Get
        Set(ByVal value As String)
            _customercode = value
        End Set
    End Property

    ''' <summary>
    ''' DBから現在の内容を更新する
    ''' </summary>
    Private Sub Search() Implements IReferForm.Search
        ' If no row matches the code, the loop never runs and the controls keep the values set by
        ' Clear_Form; if several rows come back, the last one's values remain.
        Dim table As DataTable = DbCustomer.Get_OneRecord_Customer(Key_CustomerCode)

        Dim row As DataRow
        For Each row In table.Rows
            txtCode.Text = row("取引先コード").ToString()
            txtNameKanji.Text = row("取引先名").ToString()
            txtNameKana.Text = row("取引先名カナ").ToString()
            ' Only a flag that converts to 1 ticks the box; any other value leaves it unchecked.
            If Conv.String_To_Integer(row("自社表示フラグ").ToString()) = 1 Then
                cbOwnCompanyFlag.Checked = True
            Else
                cbOwnCompanyFlag.Checked = False
            End If

            If Conv.String_To_Integer(row("取引先表示フラグ").ToString()) = 1 Then
                cbPartnerCompanyFlag.Checked = True
            Else
                cbPartnerCompanyFlag.Checked = False
            End If

            ' The stored postcode is split at position 3, so "1234567" fills "123" and "4567".
            txtZipCode1.Text = SharedMethod.Substring(row("郵便番号").ToString(), 0, 3)
            txtZipCode2.Text = SharedMethod.Substring(row("郵便番号").ToString(), 3)
            txtTodofuken.Text = row("都道府県").ToString()
            txtSikutyoson.Text = row("市区町村").ToString()
            txtBanti.Text = row("番地").ToString()
            txtBuilding.Text = row("ビル名").ToString()
            txtTel.Text = row("電話番号").ToString()
            txtFax.Text = row("FAX番号").ToString()
            txtClosingDay.Text = row("締日").ToString()
            txtPaymentDay.Text = row("支払日").ToString()
            txtExpirationDay.Text = row("請求期限日").ToString()
            txtNote.Text = row("備考").ToString()
            If Conv.String_To_Integer(row("削除フラグ").ToString()) = 1 Then
                cbDeleteFlag.Checked = True
            Else
                cbDeleteFlag.Checked = False
            End If

        Next

    End Sub

    ''' <summary>
    ''' 登録用のテキストボックス内容を初期化する
    ''' </summary>
    Private Sub Clear_Form() Implements IReferForm.Clear_Form
        SharedMethod.Init_ReferForm(Me)
    End Sub

    Private Sub frmCustomerRefer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Clearing must run before Search so that a missing record leaves blank fields.
        Clear_Form()
        Search()
    End Sub

    Private Sub btnBack_Click(sender As System.Object, e As EventArgs) Handles btnBack.Click

        Me.Close()

    End Sub
End Class
