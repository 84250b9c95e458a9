' Provides customer code lookups for forms. The Search variants open the customer search dialog
' with different own-company and partner filters, write the chosen code into a code box, then call
' a name lookup that reads the record through DbCustomer. Get_CustomerName accepts any existing
' customer, while Get_OwnName and Get_PartnerName also require the matching display flag to equal
' Conv.Integer_To_String(1). Each name lookup clears the name and warns when the code fails, so
' code and name stay paired. Get_CustomerClosing reads the same record to fill closing, payment
' and deadline boxes after confirming any overwrite.
Option Strict On

Imports System.Windows.Forms

Public Class SearchCustomer

#Region "Customer Code Search"

    '--------------------------------------------------------
    ' Search_All
    '--------------------------------------------------------
    ' Description : get customer code and name
    ' Parameter   : code as textbox, name as textbox
    ' Response    : DialogResult
    '--------------------------------------------------------
    Public Shared Function Search_All(ByRef code As TextBox,
                                      ByRef name As TextBox,
                                      ByVal register As Boolean) _
                                      As DialogResult

        ' initialize
        Dim form As New frmCustomerSearch

        ' all
        form.Disp_OwnCompanyFlag = True
        form.Disp_PartnerCompanyFlag = True
        ' Search_All is the only variant that also sets Disp_OwnCompany_Enabled; with both filter
        ' flags on, every customer is offered.
        form.Disp_OwnCompany_Enabled = True
        form.Disp_Register_Button = register

        ' show 
        Dim r_dr As Windows.Forms.DialogResult = form.ShowDialog
        form.Dispose()
        ' Cancel returns at once and leaves both boxes untouched.
        If r_dr = DialogResult.Cancel Then Return r_dr

        ' Only OK copies the selected code; after any other non-Cancel result the typed code
        ' stays, and either way the name is refreshed next.
        If r_dr = DialogResult.OK Then
            '取引先コードを返却
            code.Text = form.Val_Code
        End If

        '入力された取引先コードから取引先名を返却
        Get_CustomerName(code, name)

        Return r_dr

    End Function

    '--------------------------------------------------------
    ' Search_Own
    '--------------------------------------------------------
    ' Description : get customer code and name
    ' Parameter   : code as textbox, name as textbox
    ' Response    : DialogResult
    '--------------------------------------------------------
    Public Shared Function Search_Own(ByRef code As TextBox,
                                      ByRef name As TextBox,
                                      ByVal register As Boolean) _
                                      As DialogResult

        ' initialize
        Dim form As New frmCustomerSearch

        ' own
        form.Disp_OwnCompanyFlag = True
        ' Only own-company entries are requested, and Get_OwnName below applies the same rule to a
        ' code typed by hand.
        form.Disp_PartnerCompanyFlag = False
        form.Disp_Register_Button = register

        ' show 
        Dim r_dr As Windows.Forms.DialogResult = form.ShowDialog
        form.Dispose()
        If r_dr = DialogResult.Cancel Then Return r_dr

        If r_dr = DialogResult.OK Then
            '取引先コードを返却
            code.Text = form.Val_Code
        End If

        '入力された取引先コードから取引先名を返却
        Get_OwnName(code, name)

        Return r_dr

    End Function

    '--------------------------------------------------------
    ' Search_Partner
    '--------------------------------------------------------
    ' Description : get customer code and name
    ' Parameter   : code as textbox, name as textbox
    ' Response    : DialogResult
    '--------------------------------------------------------
    Public Shared Function Search_Partner(ByRef code As TextBox,
                                          ByRef name As TextBox,
                                          ByVal register As Boolean) _
                                          As DialogResult

        ' initialize
        Dim form As New frmCustomerSearch

        ' partner
        form.Disp_OwnCompanyFlag = False
        ' Partner counterpart of Search_Own: the dialog is limited to partners, and
        ' Get_PartnerName enforces the partner display flag.
        form.Disp_PartnerCompanyFlag = True
        form.Disp_Register_Button = register

        ' show 
        Dim r_dr As Windows.Forms.DialogResult = form.ShowDialog
        form.Dispose()
        If r_dr = DialogResult.Cancel Then Return r_dr

        If r_dr = DialogResult.OK Then
            '取引先コードを返却
            code.Text = form.Val_Code
        End If

        '入力された取引先コードから取引先名を返却
        Get_PartnerName(code, name)

        Return r_dr

    End Function

    ''' <summary>
    ''' Filters come from the caller, and register defaults to False; the name check is the
    ''' unfiltered Get_CustomerName, so the code is not tested against either display flag.
    ''' </summary>
    Public Shared Function Search(ByRef code As TextBox,
                                  ByRef name As TextBox,
                                  ByVal own As Boolean,
                                  ByVal partner As Boolean,
                                  Optional ByVal register As Boolean = False) _
                                  As DialogResult

        ' initialize
        Dim form As New frmCustomerSearch

        ' all
        form.Disp_OwnCompanyFlag = own
        form.Disp_PartnerCompanyFlag = partner
        form.Disp_Register_Button = register

        ' show 
        Dim r_dr As Windows.Forms.DialogResult = form.ShowDialog
        form.Dispose()
        If r_dr = DialogResult.Cancel Then Return r_dr

        If r_dr = DialogResult.OK Then
            '取引先コードを返却
            code.Text = form.Val_Code
        End If

        '入力された取引先コードから取引先名を返却
        Get_CustomerName(code, name)

        Return r_dr

    End Function

    '--------------------------------------------------------
    ' Get_CustomerName
    '--------------------------------------------------------
    ' Description : get customer name
    ' Parameter   : code as textbox, name as textbox
    ' Response    : Nothing
    '--------------------------------------------------------
    Public Shared Sub Get_CustomerName(ByVal v_code As TextBox,
                                       ByVal v_name As TextBox)

        ' An empty code clears the name and skips the database.
        If Validation.IsEmpty(v_code.Text) Then
            v_name.Text = ""
            Return
        End If

        ' The lookup uses the raw code text, and a Nothing result is handled by the next check.
        Dim r_dt As DataTable = DbCustomer.Get_OneRecord_Customer(v_code.Text)
        With r_dt
            ' No table or no rows means the code is unknown, so the user is warned and the name
            ' cleared.
            If r_dt Is Nothing OrElse r_dt.Rows.Count = 0 Then
                ' メッセージを表示
                MessageBox.Show("該当する取引先が見つかりません。" & vbCrLf &
                                "入力が正しいか確認してください。",
                                "メッセージ",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Exclamation)
                v_name.Text = ""
            ElseIf Validation.IsEmpty(r_dt.Rows(0).Item("取引先コード").ToString) Then
                ' メッセージを表示
                MessageBox.Show("該当する取引先が見つかりません。" & vbCrLf &
                                "入力が正しいか確認してください。",
                                "メッセージ",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Exclamation)
                ' A returned row whose customer code is blank is treated the same as no match.
                v_name.Text = ""
            Else
                ' With several rows the last row's code and name remain, and the code box is
                ' rewritten with the stored value.
                For Each dr As DataRow In r_dt.Rows
                    v_code.Text = dr.Item("取引先コード").ToString
                    v_name.Text = dr.Item("取引先名").ToString
                Next
            End If
        End With

    End Sub
    '--------------------------------------------------------
    ' Get_OwnName
    '--------------------------------------------------------
    ' Description : get customer name
    ' Parameter   : code as textbox, name as textbox
    ' Response    : Nothing
    '--------------------------------------------------------
    Public Shared Sub Get_OwnName(ByVal v_code As TextBox, ByVal v_name As TextBox)

        If Validation.IsEmpty(v_code.Text) Then
            v_name.Text = ""
            Return
        End If

        ' Same lookup as Get_CustomerName; the existence checks run first, so an unknown code gets
        ' the not-found message before any flag test.
        Dim r_dt As DataTable = DbCustomer.Get_OneRecord_Customer(v_code.Text)
        With r_dt
            If r_dt Is Nothing OrElse r_dt.Rows.Count = 0 Then
                ' メッセージを表示
                MessageBox.Show("該当する取引先が見つかりません。" & vbCrLf &
                                "入力が正しいか確認してください。",
                                "メッセージ",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Exclamation)
                v_name.Text = ""
            ElseIf Validation.IsEmpty(r_dt.Rows(0).Item("取引先コード").ToString) Then
                ' メッセージを表示
                MessageBox.Show("該当する取引先が見つかりません。" & vbCrLf &
                                "入力が正しいか確認してください。",
                                "メッセージ",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Exclamation)
                v_name.Text = ""
            ElseIf Not r_dt.Rows(0).Item("自社表示フラグ").ToString = Conv.Integer_To_String(1) Then
                MessageBox.Show("該当する自社、取引先は、自社へ表示しない設定になっています。" & vbCrLf &
                                "入力が正しいか確認してください。",
                                "メッセージ",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Exclamation)
                ' A rejected code keeps its text in the code box while the name is cleared, so the
                ' user can correct it.
                v_name.Text = ""
            Else
                For Each dr As DataRow In r_dt.Rows
                    v_code.Text = dr.Item("取引先コード").ToString
                    v_name.Text = dr.Item("取引先名").ToString
                Next
            End If
        End With

    End Sub

    '--------------------------------------------------------
    ' Get_PartnerName
    '--------------------------------------------------------
    ' Description : get customer name
    ' Parameter   : code as textbox, name as textbox
    ' Response    : Nothing
    '--------------------------------------------------------
    Public Shared Sub Get_PartnerName(ByVal v_code As TextBox, ByVal v_name As TextBox)

        If Validation.IsEmpty(v_code.Text) Then
            v_name.Text = ""
            Return
        End If

        ' Same lookup and existence checks as the other name lookups, followed by the partner flag
        ' test.
        Dim r_dt As DataTable = DbCustomer.Get_OneRecord_Customer(v_code.Text)
        With r_dt
            If r_dt Is Nothing OrElse r_dt.Rows.Count = 0 Then
                ' メッセージを表示
                MessageBox.Show("該当する取引先が見つかりません。" & vbCrLf &
                                "入力が正しいか確認してください。",
                                "メッセージ",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Exclamation)
                v_name.Text = ""
            ElseIf Validation.IsEmpty(r_dt.Rows(0).Item("取引先コード").ToString) Then
                ' メッセージを表示
                MessageBox.Show("該当する取引先が見つかりません。" & vbCrLf &
                                "入力が正しいか確認してください。",
                                "メッセージ",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Exclamation)
                v_name.Text = ""
            ElseIf Not r_dt.Rows(0).Item("取引先表示フラグ").ToString = Conv.Integer_To_String(1) Then
                MessageBox.Show("該当する自社、取引先は、取引先へ表示しない設定になっています。" & vbCrLf &
                                "入力が正しいか確認してください。",
                                "メッセージ",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Exclamation)
                v_name.Text = ""
            Else
                For Each dr As DataRow In r_dt.Rows
                    v_code.Text = dr.Item("取引先コード").ToString
                    v_name.Text = dr.Item("取引先名").ToString
                Next
            End If
        End With

    End Sub

    '--------------------------------------------------------
    ' Get_CustomerClosing
    '--------------------------------------------------------
    ' Description : get customer closing data
    ' Parameter   : v_code as textbox, r_closing_day as textbox, r_payment_day as textbox, r_expiration_day as textbox
    ' Response    : Nothing
    '--------------------------------------------------------
    Public Shared Sub Get_CustomerClosing(ByVal v_code As TextBox,
                                          ByRef r_closing_day As TextBox,
                                          ByRef r_payment_day As TextBox,
                                          ByRef r_expiration_day As TextBox)

        ' With no code there is nothing to look up, so all three boxes keep their values and no
        ' message appears.
        If Validation.IsEmpty(v_code.Text) Then
            Exit Sub
        End If

        Dim r_dt As DataTable = DbCustomer.Get_OneRecord_Customer(v_code.Text)
        ' Unlike the name lookups, a missing table, no rows or a blank stored code all exit here
        ' without any message.
        If Not r_dt Is Nothing Then
            If r_dt.Rows.Count = 0 Then
                Exit Sub
            ElseIf Validation.IsEmpty(r_dt.Rows(0).Item("取引先コード").ToString) Then
                Exit Sub
            Else

                ' Set when the closing or payment box already has text; the expiration box is not
                ' examined, so text only there causes no prompt.
                Dim flag_existing_data As Boolean = False

                If Not Validation.IsEmpty(r_closing_day.Text) AndAlso r_closing_day.Text <> "" Then
                    flag_existing_data = True
                End If

                If Not Validation.IsEmpty(r_payment_day.Text) AndAlso r_payment_day.Text <> "" Then
                    flag_existing_data = True
                End If


                ' Answering No keeps all three boxes as they were, and with both checked boxes
                ' empty the values are copied without asking.
                If flag_existing_data Then
                    If MessageBox.Show("締日、決済日、請求書到着期限を上書きします。よろしいですか？",
                                       "メッセージ",
                                       MessageBoxButtons.YesNo,
                                       MessageBoxIcon.Question) = DialogResult.No Then Exit Sub

                End If


                ' Each row overwrites the three boxes, so the last row's 締日, 支払日 and 請求期限日 values
                ' are the ones that remain.
                For Each dr As DataRow In r_dt.Rows
                    r_closing_day.Text = dr.Item("締日").ToString
                    r_payment_day.Text = dr.Item("支払日").ToString
                    r_expiration_day.Text = dr.Item("請求期限日").ToString
                Next

            End If
        End If

    End Sub
#End Region

End Class
