' Shows one agreement record read-only, keyed by Key_AgreementNumber, which must be set before the
' form loads. On Load the combo boxes are filled first so Search_Header can select the stored
' codes; then the form is cleared, the header fields are filled, the related agreement numbers are
' joined into one box, and the attachment list is built from the code just loaded into txtCode.
' Double-clicking an attachment opens it through the shell. Clear_Form and Search_Header serve as
' the IReferForm entry points.
Imports System.Text
Public Class frmAgreementRefer
    Implements IReferForm

    Private prvcls As SharedAgreementRegister = New SharedAgreementRegister

    Private _agreementnumber As String
    Public Property Key_AgreementNumber() As String
        Get
            Return _agreementnumber
        End Get
        Set(ByVal value As String)
            _agreementnumber = value
        End Set
    End Property


    Public Sub Search_Header() Implements IReferForm.Search
        Dim dt As DataTable

        ' If no row comes back, the loop does nothing and the fields keep what Clear_Form left;
        ' with several rows, each overwrites the last, so the final row wins.
        dt = DbAgreement.Get_OneRecord_Header(Key_AgreementNumber)

        Dim dr As DataRow
        For Each dr In dt.Rows

            txtCode.Text = dr("契約書番号").ToString

            txtDocName.Text = dr("契約書名").ToString
            txtTitle.Text = dr("契約件名").ToString

            ' SelectedValue matches against the combo's value member, so the combo lists must
            ' already be loaded, as Load does.
            cmbClass.SelectedValue = dr("契約書種別コード").ToString
            cmbOrderType.SelectedValue = dr("受発注区分コード").ToString

            txtCstOwnCode.Text = dr("自社コード").ToString
            ' Each name lookup reads the code box just set, so the code must be assigned before
            ' its lookup.
            SearchCustomer.Get_OwnName(txtCstOwnCode, txtCstOwnName)

            txtChrOwnAgrCode.Text = dr("自社担当者コード").ToString
            SearchCharge.Get_Name(txtChrOwnAgrCode, txtChrOwnAgrName)

            txtCstPrtCode1.Text = dr("取引先コード１").ToString
            SearchCustomer.Get_PartnerName(txtCstPrtCode1, txtCstPrtName1)

            txtChrPrtAgrCode1.Text = dr("取引先担当者コード１").ToString
            SearchCharge.Get_Name(txtChrPrtAgrCode1, txtChrPrtAgrName1)

            txtCstPrtCode2.Text = dr("取引先コード２").ToString
            SearchCustomer.Get_PartnerName(txtCstPrtCode2, txtCstPrtName2)


            txtChrPrtAgrCode2.Text = dr("取引先担当者コード２").ToString
            SearchCharge.Get_Name(txtChrPrtAgrCode2, txtChrPrtAgrName2)

            Conv.DateString_To_DateTextBox(dr("契約締結日"),
                                      txtExecutionDate_Year, txtExecutionDate_Month, txtExecutionDate_Day)

            Conv.DateString_To_DateTextBox(dr("契約期間開始日"),
                                    txtTermStart_Year, txtTermStart_Month, txtTermStart_Day)

            Conv.DateString_To_DateTextBox(dr("契約期間終了日"),
                                    txtTermFinish_Year, txtTermFinish_Month, txtTermFinish_Day)


            txtClosingDay.Text = dr("締日").ToString
            txtPaymentDay.Text = dr("支払日").ToString
            txtExpirationDay.Text = dr("請求期限日").ToString

            txtConsignmentFee1.Text = dr("委託料内容１").ToString
            txtConsignmentFee2.Text = dr("委託料内容２").ToString
            txtSundryExpenses1.Text = dr("諸費用１").ToString
            txtSundryExpenses2.Text = dr("諸費用２").ToString
            txtNote.Text = dr("備考").ToString

            ' Only a flag that converts to 1 ticks the box; any other result clears it.
            If Conv.String_To_Integer(dr("削除フラグ").ToString) = 1 Then
                cbDeleteFlag.Checked = True
            Else
                cbDeleteFlag.Checked = False
            End If

        Next
    End Sub

    Private Sub Search_Relationship()
        Dim dt As New DataTable

        dt = DbAgreement.Get_OneRecord_Relationship(Key_AgreementNumber)

        ' 100 is only the starting capacity; the builder grows as needed.
        Dim sb As StringBuilder = New StringBuilder(100)
        Dim i As Integer
        For i = 0 To dt.Rows.Count - 1
            ' The separator goes before every entry but the first, so rows A, B, C give "A, B, C"
            ' and no rows leave the box empty.
            If i >= 1 Then
                sb.Append(", ")
            End If
            sb.Append(dt.Rows(i)("関連契約番号").ToString)
        Next

        txtRelationship.Text = sb.ToString

    End Sub


    Public Sub Clear_Form() Implements IReferForm.Clear_Form

        SharedMethod.Init_ReferForm(Me)

    End Sub

    Private Sub frmAgreementRefer_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'コンボボックスにデータをセット
        Me.SuspendLayout()

        DbSysdata.GetCombo_Class(cmbClass, False)
        DbSysdata.GetCombo_OrderType(cmbOrderType, False)

        ' Clearing first stops values from an earlier record staying visible when the header query
        ' finds nothing.
        Me.Clear_Form()
        Me.Search_Header()

        ' The attachment list below reads txtCode.Text, which Search_Header fills, so this order
        ' must hold.
        Search_Relationship()

        '添付ファイルの表示
        prvcls.Show_FileList(lvFileList, txtCode.Text)

        Me.ResumeLayout()

    End Sub

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        Me.Close()
    End Sub

    Private Sub DataGridView1_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs)

        Dim dgv As DataGridView = TryCast(sender, DataGridView)

        Try
            ' A row holding the current cell cannot be hidden, so the current cell is dropped
            ' before rows are made invisible.
            dgv.CurrentCell = Nothing
        Catch ex As Exception
        End Try

        ' Rows whose delete flag is non-zero are hidden; a flag of 0 keeps the row shown.
        For indexX As Integer = dgv.Rows.Count - 1 To 0 Step -1
            Dim dgvr As DataGridViewRow = dgv.Rows(indexX)

            Dim flg As Integer = Conv.String_To_Integer(dgvr.Cells("削除フラグ").Value.ToString)

            Try
                If flg = 0 Then
                    dgvr.Visible = True
                Else
                    dgvr.Visible = False
                End If
            Catch ex As Exception

            End Try

        Next

    End Sub
    Private Sub lvFileList_DoubleClick(sender As Object, e As EventArgs) Handles lvFileList.DoubleClick
        '添付ファイルのダブルクリック時の処理
        Dim lvIte As ListViewItem

        If lvFileList.SelectedItems.Count = 0 Then Return
        lvIte = lvFileList.SelectedItems(0)
        If lvIte Is Nothing Then
            Return
        End If

        Try
            ' A fifth column of "1" marks a file-server entry, opened from the path in the sixth
            ' column; anything else opens the path in the third column.
            If lvIte.SubItems(4).Text = "1" Then

                'ファイルサーバーに登録されているファイルの場合

                Dim FilePathSvr As String = lvIte.SubItems(5).Text
                Process.Start(FilePathSvr)
            Else

                'ファイルの選択
                Dim FilePath As String = lvIte.SubItems(2).Text

                Process.Start(FilePath)

            End If
        Catch ex As Exception
            ' A failed open is shown as an error message instead of ending the form.
            MessageBox.Show(ex.Message, "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub
End Class
