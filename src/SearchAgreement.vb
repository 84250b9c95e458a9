' Opens the contract search dialog prefilled with the caller's current criteria and hands the
' chosen contract number back through the ByRef number argument.
Option Strict On

Public Class SearchAgreement

#Region "契約書検索"
    ''' <summary>
    ''' 契約書検索
    ''' </summary>
    ''' <param name="number">契約書番号</param>
    Public Shared Function Search(ByRef number As String,
                                  ByVal customer_code As String,
                                  ByVal charge_code As String,
                                  ByVal class_code As String,
                                  ByVal type_code As String,
                                  ByVal ordertype_code As String,
                                  ByVal term_start_from As String,
                                  ByVal term_start_to As String,
                                  ByVal term_finish_from As String,
                                  ByVal term_finish_to As String,
                                  ByVal ordertype_code_del As String) _
                                    As System.Windows.Forms.DialogResult

        ' A new dialog is created for each call, so no criteria or selection carry over from an
        ' earlier search.
        Dim r_search_form As New frmAgreementSearch

        '入力検証時：検索項目へ契約書へ入力されている値を渡す
        r_search_form.Disp_CustomerCode = customer_code
        r_search_form.Disp_ChargeCode = charge_code
        r_search_form.Disp_Class = class_code
        r_search_form.Disp_Type = type_code
        r_search_form.Disp_OrderType = ordertype_code
        r_search_form.Disp_TermStart_From = term_start_from
        r_search_form.Disp_TermStart_To = term_start_to
        r_search_form.Disp_TermFinish_From = term_finish_from
        r_search_form.Disp_TermFinish_To = term_finish_to

        ' ShowDialog blocks until the user closes the dialog, which starts from the criteria set
        ' above.
        Dim r_dr As Windows.Forms.DialogResult = r_search_form.ShowDialog
        r_search_form.Dispose()

        ' キャンセル時、呼び出し元へ制御を戻す
        If r_dr = Windows.Forms.DialogResult.Cancel Then Return r_dr
        ' 検索完了時
        If r_dr = Windows.Forms.DialogResult.OK Then
            '契約書番号を返却
            number = r_search_form.Val_Code
        End If

        ' After OK, number holds the dialog's Val_Code; after Cancel or any other result it keeps
        ' the caller's value, and the DialogResult is returned unchanged.
        Return r_dr

    End Function
#End Region

End Class
