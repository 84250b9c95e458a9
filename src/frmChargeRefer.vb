Option Explicit On

''' <summary>
''' Read-only view of one person in charge. The caller sets Key_ChargeCode before showing it.
''' </summary>
Public Class frmChargeRefer
    Inherits BaseForm
    Implements IReferForm

#Region " フィールド"
    ''' <summary>担当者コード</summary>
    Private _chargecode As String
#End Region

#Region " プロパティ"
    ''' <summary>担当者コード</summary>
    Public Property Key_ChargeCode() As String
        Get
            Return _chargecode
        End Get
        Set(ByVal value As String)
            _chargecode = value
        End Set
    End Property
#End Region

#Region " 照会フォームインターフェイス実装"
    ''' <summary>
    ''' 検索処理
    ''' </summary>
    Private Sub Search() Implements IReferForm.Search
        ' The boxes are filled from the rows returned for Key_ChargeCode. If no row comes back,
        ' the boxes stay as Clear_Form left them. If several rows come back, the last one wins.
        Dim dtb As DataTable

        dtb = DbCharge.Get_OneRecord_Charge(Key_ChargeCode)

        For Each row As DataRow In dtb.Rows
            txtCode.Text = row("担当者コード").ToString
            txtNameKanji.Text = row("担当者名").ToString
            txtNameKana.Text = row("担当者名カナ").ToString

            '取引先コードと取引先名
            txtCustomerCode.Text = row("取引先コード").ToString
            ' This call receives the code box, so it must come after the code has been written
            ' into it.
            SearchCustomer.Get_CustomerName(txtCustomerCode, txtCustomerName)

            txtTel.Text = row("連絡先電話番号").ToString
            txtEMail.Text = row("メールアドレス").ToString

            ' Only a flag that converts to 1 checks the box. Any other value leaves it unchecked.
            If Conv.String_To_Integer(row("削除フラグ").ToString) = 1 Then
                cbDeleteFlag.Checked = True
            Else
                cbDeleteFlag.Checked = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' 画面クリア
    ''' </summary>
    Private Sub Clear_Form() Implements IReferForm.Clear_Form
        SharedMethod.Init_ReferForm(Me)
    End Sub
#End Region

#Region " イベント"
    ''' <summary>
    ''' フォーム表示直後
    ''' </summary>
    Private Sub frmChargeRefer_Load(ByVal sender As System.Object, _
                               ByVal e As System.EventArgs) Handles MyBase.Load

        ' Clearing comes first so that a code with no record shows blank boxes.
        Call Clear_Form()
        Call Search()

    End Sub

    ''' <summary>
    ''' 戻るキー押下
    ''' </summary>
    Private Sub btnBack_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) Handles btnBack.Click
        Me.Close()
    End Sub
#End Region

End Class
