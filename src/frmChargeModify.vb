''' <summary>
''' Edits one staff-member record. On load the form is cleared and then filled from the record whose
''' code was placed in Key_ChargeCode, so that property must be set before the form is shown. The
''' code box is made read-only, so the code that is read in is the one sent back on save. Name,
''' phone and e-mail boxes are checked as focus leaves them, and the customer code is looked up to
''' show its name. Save runs the input check held in prvcls, asks for confirmation, packs the boxes
''' into a ChargeColumns value and passes it to DbCharge.Update, and the form closes on a successful
''' save or a confirmed Back.
''' </summary>
Public Class frmChargeModify

    '*******************************************************************************
    'フォーム名：担当者変更　
    '               Ver 0.0.1
    '               Ver 0.1.0   新規登録
    '               Ver 0.2.0   入力チェックルーチンの不具合対応。
    '                           枠外クリックでバリデーションが実施されていたが、それを修正                       
    'Ver 0.9.0 Release
    '                           入力チェックを見直し
    '*******************************************************************************
#Region "モジュールレベル変数"

    ''' <summary>
    ''' Input check used by btnCommit_Click; the save goes ahead only when calling it with the two
    ''' name boxes and the two customer boxes returns True.
    ''' </summary>
    Private prvcls As New PrivateClassCharge

    '_Chargecode
    Private _chargecode As String
#End Region
#Region "プロパティー定義"
    ''' <summary>
    ''' 選択した担当者コード
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Key_ChargeCode() As String
        ''' <summary>
        '''  訂正担当者コードを取得
        ''' </summary>
        ''' <returns>_chargecode</returns>
        ''' <remarks></remarks>
        Get
            Return _chargecode
        End Get
        ''' <summary>
        ''' 担当者コードをセット
        ''' </summary>
        ''' <param name="Value">担当者コード</param>
        ''' <remarks></remarks>
        Set(ByVal value As String)
            ' Read by Display_Charge during Load, so a value set after the form has loaded is not
            ' displayed.
            _chargecode = value
        End Set
    End Property
#End Region
#Region "データ制御"
    ''' <summary>
    ''' 担当者データ取得（フォームへの表示）
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Display_Charge()

        Dim dt0 As DataTable = Nothing

        '【処理】 ****************************************
        '担当者データを取得する
        dt0 = DbCharge.Get_OneRecord_Charge(Key_ChargeCode)

        ' Each returned row is copied into the boxes in turn, so with several rows the last one
        ' wins; with no rows the boxes keep the blanks left by Clear_Form.
        For Each dr0 As DataRow In dt0.Rows
            '**********************************************
            '担当者コード
            '***********************************************
            txtCode.Text = dr0.Item("担当者コード").ToString

            '***********************************************
            '担当者名（漢字）
            '***********************************************
            txtNameKanji.Text = dr0.Item("担当者名").ToString

            '***********************************************
            '担当者名（カナ）
            '***********************************************
            txtNameKana.Text = dr0.Item("担当者名カナ").ToString

            '***********************************************
            '取引先コード
            '***********************************************
            txtCustomerCode.Text = dr0.Item("取引先コード").ToString()
            '取引先名を検索し、表示する
            SearchCustomer.Get_CustomerName(txtCustomerCode, txtCustomerName)

            '***********************************************
            '連絡先電話番号
            '***********************************************
            txtTel.Text = dr0.Item("連絡先電話番号").ToString

            '***********************************************
            'メールアドレス
            '***********************************************
            txtEMail.Text = dr0.Item("メールアドレス").ToString

            '***********************************************
            '削除
            '***********************************************

            ' CHECK　削除フラグ
            If Conv.String_To_Integer(dr0.Item("削除フラグ").ToString) = 1 Then
                ' Only a stored flag that converts to 1 ticks the box; any other value leaves it
                ' cleared.
                cbDeleteFlag.Checked = True
            Else
                cbDeleteFlag.Checked = False
            End If
        Next dr0

    End Sub

    '***********************************************
    'データを更新するための追加テーブル作成
    '***********************************************
    ''' <summary>
    ''' 担当者データ
    ''' </summary>
    ''' <remarks></remarks>
    Private Function Set_CommitData_Charge() As DbCharge.ChargeColumns

        ' Every text value is trimmed, so leading or trailing spaces typed into the boxes are not
        ' stored.
        Dim row0 As DbCharge.ChargeColumns = Nothing
        '***********************************************
        '担当者コード
        '***********************************************
        row0.Code = txtCode.Text.Trim

        '***********************************************
        '担当者名（漢字）
        '***********************************************
        row0.NameKanji = txtNameKanji.Text.Trim

        '***********************************************
        '担当者名（カナ）
        '***********************************************
        row0.NameKana = txtNameKana.Text.Trim

        '***********************************************
        '取引先コード
        '***********************************************
        row0.CustomerCode = txtCustomerCode.Text.Trim

        '***********************************************
        '連絡先電話番号
        '***********************************************
        row0.Tel = txtTel.Text.Trim

        '***********************************************
        'メールアドレス
        '***********************************************
        row0.EMail = txtEMail.Text.Trim

        '***********************************************
        '削除
        '***********************************************
        If cbDeleteFlag.Checked = True Then
            ' A ticked box is written as the string form of 1 and a clear one as 0, the same 1
            ' that Display_Charge tests when loading.
            row0.DelFlag = Conv.Integer_To_String(1)
        Else
            row0.DelFlag = Conv.Integer_To_String(0)
        End If

        Return (row0)

    End Function
#End Region
#Region "フォーム制御"
    ''' <summary>
    ''' Resets every input to empty before Display_Charge fills it, and locks the code box and the
    ''' customer name box.
    ''' </summary>
    Private Sub Clear_Form()
        '   変　数　なし

        txtCode.Text = ""
        ' The code identifies the record being edited, so it is shown but cannot be changed on
        ' this form.
        SharedMethod.Switch_ReadOnly(txtCode, True)

        txtNameKana.Text = ""
        txtNameKanji.Text = ""

        txtCustomerCode.Text = ""

        txtCustomerName.Text = ""
        ' The customer name is filled by the customer lookups rather than typed.
        SharedMethod.Switch_ReadOnly(txtCustomerName, True)

        txtTel.Text = ""
        txtEMail.Text = ""
        cbDeleteFlag.Checked = False

    End Sub

#End Region
#Region "イベント制御"
    ''' <summary>
    ''' Clear_Form must run first: Display_Charge writes the boxes only for rows it finds, so this
    ''' order leaves a clean form when no record matches.
    ''' </summary>
    Private Sub frmChargeModify_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '変　数　なし

        Clear_Form()

        Display_Charge()

    End Sub

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        '変　数　なし

        If MessageBox.Show("戻ります。よろしいですか？" & vbCrLf & _
                           "保存していない内容は破棄されます。", _
                           "メッセージ", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.No Then
            ' Answering No keeps the form open with its unsaved edits.
            MessageBox.Show("中断しました。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Me.Close()

    End Sub

    ''' <summary>
    ''' Runs the input check, then the confirmation, then builds and updates the record; an exit at
    ''' any stage leaves the form and its data as they were.
    ''' </summary>
    Private Sub btnCommit_Click(sender As Object, e As EventArgs) Handles btnCommit.Click

        '変　数　なし
        '入力チェック
        If prvcls(txtNameKanji, txtNameKana, txtCustomerCode, txtCustomerName) = False Then

            ' When the check fails nothing is saved and no confirmation is asked.
            Exit Sub

        End If


        If MessageBox.Show("保存を行います。よろしいですか？", _
                    "メッセージ", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            MessageBox.Show("中断しました。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim busColumns As DbCharge.ChargeColumns = Nothing
        ' The record is built only after both the check and the confirmation pass, so it reflects
        ' the boxes as they stand at that moment.
        busColumns = Set_CommitData_Charge()

        If DbCharge.Update(busColumns) = True Then
            MessageBox.Show("保存しました。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' The form closes only after a successful update.
            Me.Close()

        Else
            ' On failure the form stays open with the entered values, so the user can try again.
            MessageBox.Show("エラーが発生した為、保存できませんでした。" & vbCrLf & _
                        "システム管理者に連絡してください。", _
                        "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Error)


        End If
    End Sub

#Region "取引先検索"
    ''' <summary>
    ''' Only the Cancel result is named and it just ends the handler, as any other result does too;
    ''' the two customer boxes are passed to Search_All together with False.
    ''' </summary>
    Private Sub btnSearchCustomer_Click(sender As Object, e As EventArgs) Handles btnSearchCustomer.Click
        '概　要　取引先検索画面を表示する

        Select Case SearchCustomer.Search_All(txtCustomerCode, txtCustomerName, False)
            Case Windows.Forms.DialogResult.Cancel
                Exit Sub
        End Select

    End Sub

    ''' <summary>
    ''' 取引先コード入力時、取引先を検索し、取引先コードが存在すれば、取引先を表示する 20140916
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub txtCustomerCode_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtCustomerCode.Validating
        '変　数　 
        'txtCustomerCode    : メインフォームの所持している変数
        'txtCustomerName    : メインフォームの所持している変数

        If Me.ActiveControl.CausesValidation = False Then
            ' Skips the lookup when the active control has CausesValidation turned off, so moving
            ' to such a control does not run it.
            Exit Sub
        End If

        ' Uses the typed code to fill txtCustomerName, the same call Display_Charge makes after
        ' loading a record; e.Cancel is never set here, so an unknown code does not hold focus.
        SearchCustomer.Get_CustomerName(txtCustomerCode, txtCustomerName)

    End Sub

    ''' <summary>
    ''' 入力チェック
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Validating_Zenkaku(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtNameKanji.Validating, txtNameKana.Validating
        '【概要】***************************************************
        '文字列の検証を行う。
        '
        '【戻り値】**********************************************
        '  なし
        '                      
        '【履歴】***************************************************
        '   2014/08/21  ver 0.9.0   作成
        '***********************************************************
        Dim targetControl As TextBox = Nothing        '対象コントロール

        '-------------------------------------
        '対象コントロールを取得する
        '-------------------------------------
        targetControl = TryCast(sender, TextBox)
        '-------------------------------------
        '必須入力チェック
        '-------------------------------------
        If Validation.IsValidating_Zenkaku(targetControl) = False Then
            ' Setting Cancel keeps focus in the failing box until Validation.IsValidating_Zenkaku
            ' accepts its text; one handler serves both the kanji and kana boxes, the box being
            ' taken from sender.
            e.Cancel = True     '　イベント中断
            Exit Sub            '　処理の中断
        End If

    End Sub

    ''' <summary>
    ''' Same pattern as Validating_Zenkaku, applied to the phone and e-mail boxes through
    ''' Validation.IsValidating_String.
    ''' </summary>
    Private Sub Validating_String(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtTel.Validating, txtEMail.Validating
        '【概要】***************************************************
        '文字列の検証を行う。
        '
        '【戻り値】**********************************************
        '  なし
        '                      
        '【履歴】***************************************************
        '   2014/08/21  ver 0.9.0   作成
        '***********************************************************
        Dim targetControl As TextBox = Nothing        '対象コントロール

        '-------------------------------------
        '対象コントロールを取得する
        '-------------------------------------
        targetControl = TryCast(sender, TextBox)
        '-------------------------------------
        '必須入力チェック
        '-------------------------------------
        If Validation.IsValidating_String(targetControl) = False Then
            ' A rejected phone or e-mail value holds focus in its box until it passes the check.
            e.Cancel = True     '　イベント中断
            Exit Sub            '　処理の中断
        End If

    End Sub
#End Region

#End Region

End Class
