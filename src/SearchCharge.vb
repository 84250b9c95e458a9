' Lets a form pick a charge person through a search dialog, then fills a code box and a name box.
' The name is looked up from the code through DbCharge.
Option Strict On

Imports System.Windows.Forms

Public Class SearchCharge

#Region "Comapny Code Search"

    ''' <summary>
    ''' get charge code and name
    ''' </summary>
    ''' <param name="code"></param>
    ''' <param name="name"></param>
    Public Shared Function Search(ByRef code As TextBox,
                                  ByRef name As TextBox,
                                  ByVal own As Boolean,
                                  ByVal partner As Boolean,
                                  ByVal register As Boolean,
                                  ByVal customer As String) _
                                  As DialogResult

        ' initialize
        Dim form As New frmChargeSearch

        ' all
        form.Disp_OwnCompanyFlag = own
        ' The own and partner flags, the register button and the customer code all come from the
        ' caller and are passed to the dialog unchanged.
        form.Disp_PartnerCompanyFlag = partner
        form.Disp_Register_Button = register
        form.Disp_CustomerCode = customer

        ' show 
        Dim r_dr As Windows.Forms.DialogResult = form.ShowDialog
        form.Dispose()
        ' Cancel returns before either text box is touched, leaving whatever the user had typed.
        If r_dr = DialogResult.Cancel Then Return r_dr

        ' Only OK copies the chosen code; after any other non-Cancel result the typed code stays,
        ' and in both cases the name is refreshed from the code box below.
        If r_dr = DialogResult.OK Then
            '担当者コードを返却
            code.Text = form.Val_Code
        End If

        '入力された担当者コードから担当者名を返却
        Get_Name(code, name)

        Return r_dr

    End Function
    ''' <summary>
    ''' get charge name
    ''' </summary>
    ''' <param name="code"></param>
    ''' <param name="name"></param>
    Public Shared Sub Get_Name(ByVal code As TextBox,
                               ByVal name As TextBox)

        ' An empty code clears the name without a database lookup or a message.
        If Validation.IsEmpty(code.Text) Then
            name.Text = ""
            Return
        End If

        Dim r_dt As DataTable = DbCharge.Get_OneRecord_Charge(code.Text)
        With r_dt
            ' A missing table and an empty result both mean the code is unknown, so the user is
            ' warned and the name is cleared rather than left beside a wrong code.
            If r_dt Is Nothing OrElse r_dt.Rows.Count = 0 Then
                ' メッセージを表示
                MessageBox.Show("該当する担当者が見つかりません。" & vbCrLf &
                                "入力が正しいか確認してください。", _
                                 "メッセージ", _
                                 MessageBoxButtons.OK, _
                                 MessageBoxIcon.Exclamation)
                name.Text = ""
            ElseIf Validation.IsEmpty(r_dt.Rows(0).Item("担当者コード").ToString) Then
                ' メッセージを表示
                MessageBox.Show("該当する担当者が見つかりません。" & vbCrLf &
                                "入力が正しいか確認してください。", _
                                "メッセージ", _
                                MessageBoxButtons.OK, _
                                MessageBoxIcon.Exclamation)
                name.Text = ""
            Else
                ' Each row overwrites both boxes, so with several rows the last one wins; the code
                ' box is also rewritten with the stored code value.
                For Each dr As DataRow In r_dt.Rows
                    code.Text = dr.Item("担当者コード").ToString
                    name.Text = dr.Item("担当者名").ToString
                Next
            End If
        End With

    End Sub
#End Region

End Class
