''' <summary>
''' A search-and-list screen for agreements: the search reads filter values from two combo boxes,
''' four date pickers, three code text boxes and a checkbox, passes them to DbAgreement.Get_ForList,
''' and binds the returned table to DataGridView1 after prvcls.Set_DGVColumns defines its columns.
''' The Load handler fills the combos, clears the inputs, then calls Clear_List before building
''' dgv_sort, because dgv_sort looks up the index of the 契約書番号 column, which exists only once
''' Clear_List has defined the columns. The register, modify, copy and delete actions each finish
''' with the same sequence: save the current sort with dgv_sort.Update, call Search, then reapply it
''' with dgv_sort.Sort. Actions tied to a row read 契約書番号 from the current row and hand it to the
''' refer, modify, copy, detail-print and related-agreement screens.
''' </summary>
Public Class frmAgreementList
    Inherits BaseForm
    Implements IListForm


    ''' <summary>
    ''' データセットの構造を保持するクラス
    ''' </summary>
    ''' <remarks></remarks>
    Private prvcls As New SharedAgreementList.List
    ''' <summary>
    ''' グリッドのソートを管理するクラス
    ''' </summary>
    ''' <remarks></remarks>
    Private dgv_sort As DataGridViewSort


#Region "インターフェース"
    ''' <summary>
    ''' 検索を行う
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Search() Implements IListForm.Search
        '検索条件の設定
        Dim wk_ClassAgreementClassCD As String = SharedMethod.Get_ComboValue_SelectedItem(Me.cmbClass, "val")
        ' The order-type combo is read through the same "val" field as the class combo, and both
        ' values go to Get_ForList as strings.
        Dim wk_OrderSaleClass As String = SharedMethod.Get_ComboValue_SelectedItem(Me.cmbOrderType, "val")
        ' The date bounds come from the pickers' Text and are trimmed, so a start-from/start-to
        ' and finish-from/finish-to pair each give a range.
        Dim wk_dtAgreementStart_From As String = ndtpTermStart_From.Text.Trim
        Dim wk_dtAgreementStart_To As String = ndtpTermStart_To.Text.Trim
        Dim wk_dtAgreementFinish_From As String = ndtpTermFinish_From.Text.Trim
        Dim wk_dtAgreementFinish_To As String = ndtpTermFinish_To.Text.Trim
        ' The three code boxes are passed untrimmed, unlike the date texts and unlike the partner
        ' code handed to the charge search below.
        Dim wk_CstOwn As String = Me.txtCstOwnCode.Text
        Dim wk_CstPrt As String = Me.txtCstPrtCode.Text
        Dim wk_ChrPrt As String = Me.txtChrPrtAgrCode.Text
        Dim wk_DelType As Declaration.enDELTYPE
        ' When checked, the filter is ALL, which takes in deleted rows as the checkbox label in
        ' Clear_Form says; when unchecked, it is USE.
        If Me.cbDelType.Checked Then
            wk_DelType = Declaration.enDELTYPE.ALL
        Else
            wk_DelType = Declaration.enDELTYPE.USE
        End If
        ' This empty table is replaced by the Get_ForList result in the next statement.
        Dim dt As New DataTable
        '検索関数を実行
        dt = DbAgreement.Get_ForList( _
                                    wk_ClassAgreementClassCD, _
                                    wk_OrderSaleClass, _
                                    wk_dtAgreementStart_From, _
                                    wk_dtAgreementStart_To, _
                                    wk_dtAgreementFinish_From, _
                                    wk_dtAgreementFinish_To, _
                                    wk_CstOwn, _
                                    wk_CstPrt, _
                                    wk_ChrPrt, _
                                    wk_DelType)
        '列定義を行う
        Me.DataGridView1.DataSource = prvcls.Set_DGVColumns(dt)
    End Sub
    ''' <summary>
    ''' フォームをクリアする
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Clear_Form() Implements IListForm.Clear_Form
        'コンボボックスの初期化
        SharedMethod.Init_Combo(Me.cmbClass)            '契約種別
        ' Both combos were filled in the Load handler before this runs, so Init_Combo works on
        ' already loaded items.
        SharedMethod.Init_Combo(Me.cmbOrderType)         '受発注区分
        '契約開始日の属する期間　開始日
        ndtpTermStart_From.Value = Now
        ' Each picker is set to Now and then to DBNull.Value, so its final state is blank; the
        ' same two-step order repeats for all four pickers.
        ndtpTermStart_From.Value = DBNull.Value
        '契約開始日の属する期間　終了日
        ndtpTermStart_To.Value = Now
        ndtpTermStart_To.Value = DBNull.Value
        '契約終了日の属する期間　開始日
        ndtpTermFinish_From.Value = Now
        ndtpTermFinish_From.Value = DBNull.Value
        '契約終了日の属する期間　終了日
        ndtpTermFinish_To.Value = Now
        ndtpTermFinish_To.Value = DBNull.Value
        '自社
        Me.txtCstOwnCode.Text = ""
        ' The name box is emptied together with its code so a stale name never stays beside a
        ' blank code.
        Me.txtCstOwnName.Text = ""
        ' The name box is made read-only, so the name is not typed here; it is set by the lookups
        ' this form calls on validation and from the reference buttons.
        SharedMethod.Switch_ReadOnly(Me.txtCstOwnName, True)
        '取引先
        Me.txtCstPrtCode.Text = ""
        Me.txtCstPrtName.Text = ""
        ' The partner name box gets the same read-only treatment as the own-company name box.
        SharedMethod.Switch_ReadOnly(Me.txtCstPrtName, True)
        '契約担当者
        Me.txtChrPrtAgrCode.Text = ""
        Me.txtChrPrtAgrName.Text = ""
        ' The contract-charge name box is locked the same way as the other two.
        SharedMethod.Switch_ReadOnly(Me.txtChrPrtAgrName, True)
        '削除データも表示
        Me.cbDelType.Checked = False
    End Sub
    ''' <summary>
    ''' 一覧をクリアする
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Clear_List() Implements IListForm.Clear_List
        '契約一覧をクリアする
        Me.DataGridView1.Columns.Clear()
        ' Clearing the columns first means only the columns that Set_DGVColumns defines from an
        ' empty table remain, so the grid shows headers and no rows.
        Dim dt As DataTable = prvcls.Set_DGVColumns(New DataTable)
        ' The empty, column-defined table is bound here, and the style call that follows then
        ' applies to these bound columns.
        Me.DataGridView1.DataSource = dt
        '列のスタイルを設定する
        prvcls.Change_DGVStyle(Me.DataGridView1)
    End Sub
#End Region

#Region "フォームイベント"
    ''' <summary>
    ''' フォームロード時処理
    ''' </summary>
    ''' <param name="sender">オブジェクト</param>
    ''' <param name="e">イベント</param>
    ''' <remarks>
    ''' 初期表示処理
    ''' </remarks>
    Private Sub frmAgreementList_Load( _
                ByVal sender As System.Object, _
                ByVal e As System.EventArgs) _
                Handles MyBase.Load
        'コンボボックスの初期化
        Call DbSysdata.GetCombo_Class(Me.cmbClass, True)
        ' Both combos are filled before Clear_Form, which initialises them, and Clear_List runs
        ' before dgv_sort is created because dgv_sort needs the 契約書番号 column index.
        Call DbSysdata.GetCombo_OrderType(Me.cmbOrderType, True)
        '入力フォームの初期化
        Call Me.Clear_Form()
        '検索結果一覧のクリア
        Call Me.Clear_List()
        'データグリッドビューの設定
        Me.dgv_sort = New DataGridViewSort(Me.DataGridView1, 0, SortOrder.Descending, Me.DataGridView1.Columns("契約書番号").Index, -1)
    End Sub

    ''' <summary>
    ''' 戻るボタンクリック時処理
    ''' </summary>
    ''' <param name="sender">オブジェクト</param>
    ''' <param name="e">イベント</param>
    ''' <remarks>
    ''' 親画面に戻る処理
    ''' </remarks>
    Private Sub btnBack_Click( _
                ByVal sender As System.Object, _
                ByVal e As System.EventArgs) _
                Handles btnBack.Click
        '画面をとじる
        Me.Close()
    End Sub
    ''' <summary>
    ''' 検索ボタンクリック時処理
    ''' </summary>
    ''' <param name="sender">オブジェクト</param>
    ''' <param name="e">イベント</param>
    ''' <remarks>
    ''' 検索条件に一致するデータを検索し一覧にセットする。
    ''' </remarks>
    Private Sub btnSearch_Click( _
                ByVal sender As System.Object, _
                ByVal e As System.EventArgs) _
                Handles btnSearch.Click
        ' Cursor.Current shows a wait cursor during the search.
        Cursor.Current = Cursors.WaitCursor

        'ソートの設定をクリアする
        dgv_sort.Init()
        '検索
        Call Search()
        ' A new search calls dgv_sort.Init before Search and dgv_sort.Sort after it, so the result
        ' appears in dgv_sort's starting order instead of the user's last sort.
        dgv_sort.Sort()
        'エラーチェック
        If Me.DataGridView1.RowCount = 0 Then
            ' This check runs after binding, so when nothing matches, the grid is already empty as
            ' the message appears.
            MessageBox.Show( _
                "対象がありません。検索条件を見直してください。", _
                "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' 登録ボタンクリック時処理
    ''' </summary>
    ''' <param name="sender">オブジェクト</param>
    ''' <param name="e">イベント</param>
    ''' <remarks>
    ''' 新規に契約を登録する画面を開く
    ''' </remarks>
    Private Sub btnRegister_Click( _
                ByVal sender As System.Object, _
                ByVal e As System.EventArgs) _
                Handles btnRegister.Click
        ' The wait cursor is set before the limit check, so it is also shown when the check
        ' refuses.
        Cursor.Current = Cursors.WaitCursor

        ' Restrictions.IsAddAgreement gates every new agreement; the copy button makes the same
        ' check, since a copy also adds one.
        If Not Restrictions.IsAddAgreement Then
            MessageBox.Show( _
                "試用版で登録できるのは10件までです。", _
                "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' ShowDialog blocks until the register screen closes, so the refresh below sees whatever
        ' it saved.
        Dim nextForm As New frmAgreementRegister
        nextForm.ShowDialog()
        ' The dialog form is disposed explicitly, because a form shown with ShowDialog is hidden
        ' rather than disposed when it closes.
        nextForm.Dispose()
        ' 現在のソート順を保存
        dgv_sort.Update()
        '一覧を更新
        Call Search()
        'ソート
        dgv_sort.Sort()
    End Sub
    ''' <summary>
    ''' 照会ボタンクリック時処理
    ''' </summary>
    ''' <param name="sender">オブジェクト</param>
    ''' <param name="e">イベント</param>
    ''' <remarks>
    ''' 契約を照会する画面を開く
    ''' </remarks>
    Private Sub btnRefer_Click( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) _
    Handles btnRefer.Click

        ' Every row-based action returns silently when there is no current row, for example before
        ' any search or after an empty result.
        If Me.DataGridView1.CurrentRow Is Nothing Then
            Exit Sub
        End If

        ' A second guard ends the handler when the current row's index is negative.
        If Me.DataGridView1.CurrentRow.Index < 0 Then
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor

        ' The row is taken from CurrentCell, which lies in the CurrentRow checked above, and the
        ' key is read by column name rather than position.
        Dim wk_AgreementNumber As String = _
                Me.DataGridView1.Item("契約書番号", Me.DataGridView1.CurrentCell.RowIndex).Value.ToString

        '契約照会画面を起動
        Dim nextForm As New frmAgreementRefer
        ' The refer screen receives only the agreement number through Key_AgreementNumber.
        nextForm.Key_AgreementNumber = wk_AgreementNumber
        ' Show is modeless, so the list stays usable while the refer screen is open; no Dispose or
        ' refresh follows, unlike the modal screens.
        nextForm.Show()
    End Sub
    ''' <summary>
    ''' 変更ボタンクリック時処理
    ''' </summary>
    ''' <param name="sender">オブジェクト</param>
    ''' <param name="e">イベント</param>
    ''' <remarks>
    ''' 契約を変更する画面を開く
    ''' </remarks>
    Private Sub btnModify_Click( _
                ByVal sender As System.Object, _
                ByVal e As System.EventArgs) _
                Handles btnModify.Click
        ' The same two guards as the refer button keep the modify screen from opening without a
        ' selected row.
        If Me.DataGridView1.CurrentRow Is Nothing Then
            Exit Sub
        End If

        If Me.DataGridView1.CurrentRow.Index < 0 Then
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor

        Dim wk_AgreementNumber As String = _
            Me.DataGridView1.Item("契約書番号", Me.DataGridView1.CurrentCell.RowIndex).Value.ToString

        '契約情報の変更画面を起動
        Dim nextForm As New frmAgreementModify
        ' The modify screen is keyed by the agreement number alone.
        nextForm.Key_AgreementNumber = wk_AgreementNumber
        ' Because ShowDialog blocks, Update saves the user's sort only after the modify screen
        ' closes, and Sort restores it on the refreshed rows.
        nextForm.ShowDialog()
        nextForm.Dispose()
        ' 現在のソート順を保存
        dgv_sort.Update()
        '一覧を更新
        Call Search()
        'ソート
        dgv_sort.Sort()
    End Sub
    ''' <summary>
    ''' 削除ボタンクリック時処理
    ''' </summary>
    ''' <param name="sender">オブジェクト</param>
    ''' <param name="e">イベント</param>
    ''' <remarks>
    ''' 確認の上で契約を削除する
    ''' </remarks>
    Private Sub btnDelete_Click( _
                ByVal sender As System.Object, _
                ByVal e As System.EventArgs) _
                Handles btnDelete.Click
        ' Without a current row, there is nothing to confirm or delete.
        If Me.DataGridView1.CurrentRow Is Nothing Then
            Exit Sub
        End If

        If Me.DataGridView1.CurrentRow.Index < 0 Then
            Exit Sub
        End If
        'メッセージの表示
        Dim answer As DialogResult = MessageBox.Show( _
                                     "削除を行います。よろしいですか？", _
                                     "メッセージ", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        ' A YesNo box returns Yes or No, so only an explicit No cancels and every other path goes
        ' on to delete.
        If answer = Windows.Forms.DialogResult.No Then
            MessageBox.Show( _
                "中断しました。", _
                "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor

        ' The number is read after confirmation, from the row that was current when the question
        ' was asked.
        Dim wk_AgreementNumber As String = _
            Me.DataGridView1.Item("契約書番号", Me.DataGridView1.CurrentCell.RowIndex).Value.ToString
        '契約の削除関数を実行
        Dim wk_iRepCnt As Integer
        ' Delete returns a count: any count above zero is success and refreshes the list with the
        ' saved sort, while zero or less shows the error and leaves the grid unchanged.
        wk_iRepCnt = DbAgreement.Delete(wk_AgreementNumber)
        If wk_iRepCnt > 0 Then
            MessageBox.Show( _
                "削除しました。", _
                "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' 現在のソート順を保存
            dgv_sort.Update()
            '一覧を更新
            Call Search()
            'ソート
            dgv_sort.Sort()
        Else
            MessageBox.Show( _
                "エラーが発生した為、削除できませんでした。" & vbCrLf & _
                "システム管理者に連絡してください。", _
                "メッセージ", _
                MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
    ''' <summary>
    ''' コピーボタンクリック時処理
    ''' </summary>
    ''' <param name="sender">オブジェクト</param>
    ''' <param name="e">イベント</param>
    ''' <remarks>
    ''' 契約コピー登録画面を開く
    ''' </remarks>
    Private Sub btnCopy_Click( _
                ByVal sender As System.Object, _
                ByVal e As System.EventArgs) _
                Handles btnCopy.Click
        ' Copy needs a source row, so the row guards run before the limit check.
        If Me.DataGridView1.CurrentRow Is Nothing Then
            Exit Sub
        End If

        If Me.DataGridView1.CurrentRow.Index < 0 Then
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor

        ' The copy is refused under the same limit as registering, before the copy screen opens.
        If Not Restrictions.IsAddAgreement Then
            MessageBox.Show( _
                "試用版で登録できるのは10件までです。", _
                "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim wk_AgreementNumber As String = _
                Me.DataGridView1.Item("契約書番号", Me.DataGridView1.CurrentCell.RowIndex).Value.ToString
        '契約コピー登録画面を起動
        Dim nextForm As New frmAgreementCopy
        ' The copy screen receives the source agreement number and builds the new agreement from
        ' it.
        nextForm.Key_AgreementNumber = wk_AgreementNumber
        ' After the modal copy screen closes, the list refreshes and keeps the user's sort, as it
        ' does after register and modify.
        nextForm.ShowDialog()
        nextForm.Dispose()
        ' 現在のソート順を保存
        dgv_sort.Update()
        '一覧を更新
        Call Search()
        'ソート
        dgv_sort.Sort()
    End Sub
    ''' <summary>
    ''' 自社参照ボタンクリック時処理
    ''' </summary>
    ''' <param name="sender">オブジェクト</param>
    ''' <param name="e">イベント</param>
    ''' <remarks>
    ''' 自社を1件選択し入力項目に設定する。
    ''' </remarks>
    Private Sub btnSearchOwnCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnSearchOwnCustomer.Click
        '自社の参照を表示
        Select Case SearchCustomer.Search_Own(Me.txtCstOwnCode, Me.txtCstOwnName, False)
            ' Only Cancel is handled; Search_Own is given both the code and name boxes, and this
            ' handler does nothing more with them.
            Case Windows.Forms.DialogResult.Cancel
                Exit Sub                'キャンセル時は終了
        End Select
    End Sub
    ''' <summary>
    ''' 自社コード検証時処理
    ''' </summary>
    ''' <param name="sender">オブジェクト</param>
    ''' <param name="e">イベント</param>
    ''' <remarks>
    ''' 合致するコードが無い場合には警告を発し、カーソルを元に戻す
    ''' </remarks>
    Private Sub txtCstOwnCode_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCstOwnCode.Validating
        '検証未実施ならここで終了
        If Me.ActiveControl.CausesValidation = False Then
            ' When focus moves to a control whose CausesValidation is False, the name lookup is
            ' skipped and the code is left as typed.
            Exit Sub
        End If
        '自社名称の取得と設定
        SearchCustomer.Get_OwnName(Me.txtCstOwnCode, Me.txtCstOwnName)
    End Sub
    ''' <summary>
    ''' 取引先参照ボタンクリック時処理
    ''' </summary>
    ''' <param name="sender">オブジェクト</param>
    ''' <param name="e">イベント</param>
    ''' <remarks>
    ''' 取引先を1件選択し入力項目に設定する。
    ''' </remarks>
    Private Sub btnSearchCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnSearchCustomer.Click
        '取引先の参照を表示
        Select Case SearchCustomer.Search_Partner(Me.txtCstPrtCode, Me.txtCstPrtName, False)
            ' As with the own-company search, Search_Partner receives both partner boxes, and only
            ' Cancel gets a branch here.
            Case Windows.Forms.DialogResult.Cancel
                Exit Sub                'キャンセル時は終了
        End Select
    End Sub
    ''' <summary>
    ''' 取引先コード検証時処理
    ''' </summary>
    ''' <param name="sender">オブジェクト</param>
    ''' <param name="e">イベント</param>
    ''' <remarks>
    ''' 合致するコードが無い場合には警告を発し、カーソルを元に戻す
    ''' </remarks>
    Private Sub txtCstPrtCode_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCstPrtCode.Validating
        '検証未実施ならここで終了
        If Me.ActiveControl.CausesValidation = False Then
            ' The partner lookup is skipped in the same way when the control receiving focus does
            ' not cause validation.
            Exit Sub
        End If
        '取引先名称の取得と設定
        SearchCustomer.Get_PartnerName(Me.txtCstPrtCode, Me.txtCstPrtName)
    End Sub
    ''' <summary>
    ''' 契約担当者参照ボタンクリック時処理
    ''' </summary>
    ''' <param name="sender">オブジェクト</param>
    ''' <param name="e">イベント</param>
    ''' <remarks>
    ''' 契約担当者を1件選択し入力項目に設定する。
    ''' </remarks>
    Private Sub btnSearchPartnerContractCharge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnSearchPartnerContractCharge.Click
        '契約担当者の参照画面を表示
        Select Case SearchCharge.Search(Me.txtChrPrtAgrCode, Me.txtChrPrtAgrName, True, True, False, Me.txtCstPrtCode.Text.Trim)
            ' The partner code, trimmed, goes to the charge search, so the charge search is given
            ' whatever partner is entered at that moment.
            Case Windows.Forms.DialogResult.Cancel
                Exit Sub                'キャンセル時は終了
        End Select
    End Sub
    ''' <summary>
    ''' 契約担当者コード検証時処理
    ''' </summary>
    ''' <param name="sender">オブジェクト</param>
    ''' <param name="e">イベント</param>
    ''' <remarks>
    ''' 合致するコードが無い場合には警告を発し、カーソルを元に戻す
    ''' </remarks>
    Private Sub txtChrPrtAgrCode_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtChrPrtAgrCode.Validating
        '検証未実施ならここで終了
        If Me.ActiveControl.CausesValidation = False Then
            ' The charge-name lookup follows the same CausesValidation rule as the two customer
            ' codes.
            Exit Sub
        End If
        '契約担当者名称の取得と設定
        SearchCharge.Get_Name(Me.txtChrPrtAgrCode, Me.txtChrPrtAgrName)
    End Sub
    ''' <summary>
    ''' 契約一覧印刷ボタンクリック時処理
    ''' </summary>
    ''' <param name="sender">オブジェクト</param>
    ''' <param name="e">イベント</param>
    ''' <remarks>
    ''' 契約一覧印刷を行う
    ''' </remarks>
    Private Sub btnOutputList_Click( _
                ByVal sender As System.Object, _
                ByVal e As System.EventArgs) _
                Handles btnOutputList.Click
        ' List printing requires a current row, even though the report is built from the whole
        ' grid rather than from that row.
        If Me.DataGridView1.CurrentRow Is Nothing Then
            Exit Sub
        End If

        If Me.DataGridView1.CurrentRow.Index < 0 Then
            Exit Sub
        End If
        Dim objReport As AgreementList
        ' AgreementList gets this form and the grid itself, so it prints what the grid holds, in
        ' the grid's current order and filter.
        objReport = New AgreementList(Me, Me.DataGridView1)
        objReport.Output()
        objReport.Dispose()
    End Sub
    ''' <summary>
    ''' 契約詳細印刷ボタンクリック時処理
    ''' </summary>
    ''' <param name="sender">オブジェクト</param>
    ''' <param name="e">イベント</param>
    ''' <remarks>
    ''' 契約詳細印刷を行う
    ''' </remarks>
    Private Sub btnOutputDetail_Click( _
                ByVal sender As System.Object, _
                ByVal e As System.EventArgs) _
                Handles btnOutputDetail.Click
        ' Detail printing also stops silently when no row is current.
        If Me.DataGridView1.CurrentRow Is Nothing Then
            Exit Sub
        End If

        If Me.DataGridView1.CurrentRow.Index < 0 Then
            Exit Sub
        End If

        '契約詳細印刷
        Dim wk_AgreementNumber As String = _
            Me.DataGridView1.Item("契約書番号", Me.DataGridView1.CurrentCell.RowIndex).Value.ToString
        Dim objReport As AgreementReport
        ' The detail report is built from the agreement number alone, then disposed after Output.
        objReport = New AgreementReport(Me, wk_AgreementNumber)
        objReport.Output()
        objReport.Dispose()
    End Sub
    ''' <summary>
    ''' 関連契約一覧ボタンクリック時処理
    ''' </summary>
    ''' <param name="sender">オブジェクト</param>
    ''' <param name="e">イベント</param>
    ''' <remarks>
    ''' 関連契約一覧画面表示を行う
    ''' </remarks>
    Private Sub btnReferRelationship_Click( _
                ByVal sender As System.Object, _
                ByVal e As System.EventArgs) _
                Handles btnReferRelationship.Click
        ' The related-agreement screen is opened only for a current row.
        If Me.DataGridView1.CurrentRow Is Nothing Then
            Exit Sub
        End If

        If Me.DataGridView1.CurrentRow.Index < 0 Then
            Exit Sub
        End If
        Dim wk_AgreementNumber As String
        Dim nextForm As New frmRelationshipList
        ' Disp_CallForm tells the relationship screen it was opened from this list, and is set
        ' with the agreement number before the screen is shown.
        nextForm.Disp_CallForm = Declaration.enCALLFORM.AGREEMENTLIST
        wk_AgreementNumber = Me.DataGridView1.Item("契約書番号", Me.DataGridView1.CurrentCell.RowIndex).Value.ToString
        nextForm.Disp_AgreementNumber = wk_AgreementNumber
        ' The relationship screen is modal and disposed afterwards, and no refresh of this list
        ' follows.
        nextForm.ShowDialog()
        nextForm.Dispose()
    End Sub
#End Region

  
End Class
