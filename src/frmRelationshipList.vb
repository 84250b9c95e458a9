''' <summary>
''' Searches agreements through DbAgreement.Get_ForRelationship, shows the result in a MultiRow grid
''' and can export it as CSV or as a RelationshipList report. Disp_CallForm picks one of two modes.
''' Opened from MENU, the user enters an order type, term dates and own or partner codes. Opened
''' from anywhere else, the agreement number from Disp_AgreementNumber is fixed and the search runs
''' at load. Both properties must be set before the form loads, because Load and Clear_Form read
''' them. Buttons in the grid open a modify or refer form for the agreement number in column 1 or 2
''' of the current row.
''' </summary>
Public Class frmRelationshipList
    Inherits BaseForm
    Implements IListForm

#Region "フィールド"
    ''' <summary>
    ''' Set by the caller through Disp_CallForm; it decides which layout Clear_Form shows, whether
    ''' Load searches at once, which query overload Search uses and whether btnSearch_Click requires
    ''' an order type.
    ''' </summary>
    Private _call_form As Declaration.enCALLFORM    '呼び出し元画面
    ''' <summary>
    ''' Read only outside MENU mode, where Clear_Form copies it into the read-only txtAgreement and
    ''' Search then sends that text to the query.
    ''' </summary>
    Private _agreement_number As String = ""        '契約書番号
#End Region

#Region "画面間連携"
    ''' <summary>呼び出し元フォームを指定・取得します。</summary>
    ''' <value>呼び出し元フォームを指定します。</value>
    ''' <returns>呼び出し元フォームを返します。</returns>
    ''' <remarks></remarks>
    Public Property Disp_CallForm() As Declaration.enCALLFORM
        Get
            Return Me._call_form
        End Get
        Set(ByVal Value As Declaration.enCALLFORM)
            Me._call_form = Value
        End Set
    End Property

    ''' <summary>契約書番号を指定・取得します</summary>
    ''' <value>契約書番号を指定します</value>
    ''' <returns>契約書番号を返します</returns>
    ''' <remarks></remarks>
    Public Property Disp_AgreementNumber() As String
        Get
            Return Me._agreement_number
        End Get
        Set(ByVal Value As String)
            Me._agreement_number = Value
        End Set
    End Property
#End Region

#Region "検索処理"
    ''' <summary>検索処理.</summary>
    Private Sub Search() Implements IListForm.Search
        Dim dt As Data.DataTable
        ' Stays 0 if neither radio button is checked; Clear_Form always checks one of them, so
        ' after Load it is 1 or 2.
        Dim list_disp As Integer

        '表示モードの設定
        If Me.rbDisplay1.Checked = True Then
            list_disp = 1
        ElseIf Me.rbDisplay2.Checked = True Then
            list_disp = 2
        End If

        ' MENU mode sends every criterion to the query; the other mode sends only the agreement
        ' number and the display mode.
        If Me.Disp_CallForm = Declaration.enCALLFORM.MENU Then

            Dim order_type As String
            Dim start_from As String
            Dim start_to As String
            Dim finish_from As String
            Dim finish_to As String
            Dim cst_own_code As String
            ' The codes are passed as typed, untrimmed, while the dates below are trimmed.
            Dim cst_prt_code As String
            'ドロップダウンリスト
            order_type = SharedMethod.Get_ComboValue_SelectedItem(Me.cmbOrderType, "val")
            '日付
            start_from = Me.ndtpTermStart_From.Text.Trim
            ' Dates reach the query as each picker's trimmed display text, not as DateTime values.
            start_to = Me.ndtpTermStart_To.Text.Trim
            finish_from = Me.ndtpTermFinish_From.Text.Trim
            finish_to = Me.ndtpTermFinish_To.Text.Trim
            '自社
            cst_own_code = Me.txtCstOwnCode.Text
            '取引先
            cst_prt_code = Me.txtCstPrtCode.Text

            'テーブル取得
            dt = DbAgreement.Get_ForRelationship(order_type, start_from, start_to, finish_from, finish_to, cst_own_code, cst_prt_code, list_disp)

            'データをグリッドにセット
            Me.GcMultiRow1.DataSource = dt.Copy
        Else
            ' Outside MENU mode this box holds the number that Clear_Form copied from
            ' Disp_AgreementNumber and made read-only.
            Dim agreement_num As String = Me.txtAgreement.Text

            ' As in the MENU branch, the grid is bound to a copy of the returned table, and the
            ' CSV and report handlers read that copy.
            dt = DbAgreement.Get_ForRelationship(agreement_num, list_disp)
            'データをグリッドにセット
            Me.GcMultiRow1.DataSource = dt.Copy
        End If
    End Sub
#End Region

#Region "クリア処理"
    ''' <summary>
    ''' Resets every criterion, then shows one of two layouts by mode. Because it reads
    ''' Disp_CallForm and Disp_AgreementNumber, those must be set before Load runs.
    ''' </summary>
    Private Sub Clear_Form() Implements IListForm.Clear_Form
        Me.rbDisplay1.Checked = True
        'ドロップダウンリスト
        If Me.cmbOrderType.Items.Count = 0 Then
            ' With no items the combo shows no text, so in MENU mode btnSearch_Click will refuse
            ' to search.
            Me.cmbOrderType.SelectedIndex = -1
        Else
            Me.cmbOrderType.SelectedIndex = 0
        End If

        '日付
        Me.ndtpTermStart_From.Value = Now
        ' Each picker is given a value and then DBNull, which leaves it empty; the same pair of
        ' steps repeats for all four pickers.
        Me.ndtpTermStart_From.Value = System.DBNull.Value
        Me.ndtpTermStart_To.Value = Now
        Me.ndtpTermStart_To.Value = System.DBNull.Value

        Me.ndtpTermFinish_From.Value = Now
        Me.ndtpTermFinish_From.Value = System.DBNull.Value
        Me.ndtpTermFinish_To.Value = Now
        Me.ndtpTermFinish_To.Value = System.DBNull.Value
        '自社
        Me.txtCstOwnCode.Text = ""
        Me.txtCstOwnName.Text = ""
        ' The name boxes are read-only; they are filled only by the customer lookups below.
        SharedMethod.Switch_ReadOnly(Me.txtCstOwnName, True)
        '取引先
        Me.txtCstPrtCode.Text = ""
        Me.txtCstPrtName.Text = ""
        SharedMethod.Switch_ReadOnly(Me.txtCstPrtName, True)

        If Me.Disp_CallForm = Declaration.enCALLFORM.MENU Then
            ' False hides the agreement number and shows the search criteria.
            Dim v As Boolean = False

            '契約書番号
            Me.lblAgreement.Visible = v
            Me.txtAgreement.Visible = v

            Me.lblOrderType.Visible = Not v
            Me.cmbOrderType.Visible = Not v

            Me.lblStart.Visible = Not v
            Me.ndtpTermStart_From.Visible = Not v
            Me.ndtpTermStart_From.Visible = Not v
            Me.lblKara1.Visible = Not v
            Me.ndtpTermStart_To.Visible = Not v
            Me.ndtpTermStart_To.Visible = Not v
            Me.lblFinish.Visible = Not v
            Me.ndtpTermFinish_From.Visible = Not v
            Me.ndtpTermFinish_From.Visible = Not v
            Me.lblKara2.Visible = Not v
            Me.ndtpTermFinish_To.Visible = Not v
            Me.ndtpTermFinish_To.Visible = Not v
            Me.lblCstOwn.Visible = Not v
            Me.txtCstOwnCode.Visible = Not v
            Me.txtCstOwnName.Visible = Not v
            Me.lblCstPrt.Visible = Not v
            Me.txtCstPrtCode.Visible = Not v
            Me.txtCstPrtName.Visible = Not v
        Else
            ' True shows the agreement number and hides the criteria, including both customer
            ' search buttons, which the MENU branch leaves untouched.
            Dim v As Boolean = True
            '契約書番号
            Me.lblAgreement.Visible = v
            Me.txtAgreement.Visible = v
            Me.txtAgreement.Text = Me.Disp_AgreementNumber
            Me.txtAgreement.ReadOnly = True

            ' The agreement controls move into the spot of the hidden order type controls, so no
            ' gap is left at the top.
            Me.lblAgreement.Location = Me.lblOrderType.Location
            Me.txtAgreement.Location = Me.cmbOrderType.Location

            'ラジオボタンは2を選択
            Me.rbDisplay2.Checked = True

            Me.lblOrderType.Visible = Not v
            Me.cmbOrderType.Visible = Not v

            Me.lblStart.Visible = Not v
            Me.ndtpTermStart_From.Visible = Not v
            Me.ndtpTermStart_From.Visible = Not v
            Me.lblKara1.Visible = Not v
            Me.ndtpTermStart_To.Visible = Not v
            Me.ndtpTermStart_To.Visible = Not v
            Me.lblFinish.Visible = Not v
            Me.ndtpTermFinish_From.Visible = Not v
            Me.ndtpTermFinish_From.Visible = Not v
            Me.lblKara2.Visible = Not v
            Me.ndtpTermFinish_To.Visible = Not v
            Me.ndtpTermFinish_To.Visible = Not v
            Me.lblCstOwn.Visible = Not v
            Me.btnSearchOwnCustomer.Visible = Not v
            Me.txtCstOwnCode.Visible = Not v
            Me.txtCstOwnName.Visible = Not v
            Me.lblCstPrt.Visible = Not v
            Me.btnSearchCustomer.Visible = Not v
            Me.txtCstPrtCode.Visible = Not v
            Me.txtCstPrtName.Visible = Not v

        End If

    End Sub

    ''' <summary>
    ''' Has no body; Load still calls it after Clear_Form.
    ''' </summary>
    Private Sub Clear_List() Implements IListForm.Clear_List
    End Sub
#End Region

#Region "フォームロード"
    ''' <summary>
    ''' Order matters: the combo is filled only in MENU mode, and Clear_Form runs after it so that
    ''' it can select index 0 when items exist.
    ''' </summary>
    Private Sub frmRelationshipList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Me.Disp_CallForm = Declaration.enCALLFORM.MENU Then
            'ドロップダウンリストを初期設定
            DbSysdata.GetCombo_OrderType(Me.cmbOrderType, False)

        End If

        ' Clear_Form also sets the layout and the agreement number, so it must run before the
        ' search below.
        Me.Clear_Form()
        Me.Clear_List()

        ' Outside MENU mode there are no criteria to enter, so the list is loaded at once.
        If Not Me.Disp_CallForm = Declaration.enCALLFORM.MENU Then
            '検索処理実行
            Me.Search()
        End If
    End Sub

#End Region

#Region "戻るボタン"
    Private Sub btnBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBack.Click
        'フォームを閉じる
        Me.Close()
    End Sub

#End Region

#Region "検索ボタン"
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click

        ' Cursor.Current lasts only until the form processes messages again, so it covers this
        ' handler's work.
        Cursor.Current = Cursors.WaitCursor

        '契約書一覧から呼ばれたときは空白は許可する
        If Me.Disp_CallForm = Declaration.enCALLFORM.MENU Then
            ' Only MENU mode requires an order type; empty combo text shows a message and skips
            ' the search.
            If Me.cmbOrderType.Text.Length <= 0 Then
                MessageBox.Show("受発注区分を選択してください。", _
                       "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
        End If

        '検索処理実行
        Me.Search()

        ' RowCount reflects the copy Search just bound, so a query that returns no rows shows this
        ' message.
        If Me.GcMultiRow1.RowCount = 0 Then
            MessageBox.Show("対象がありません。検索条件を見直してください。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
    End Sub

#End Region

#Region "自社－選択ボタン"
    Private Sub btnSearchOwnCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchOwnCustomer.Click
        Dim dResult As DialogResult
        ' The dialog fills the code and name boxes itself; the handler does nothing more whether
        ' or not the user cancels.
        dResult = SearchCustomer.Search_Own(Me.txtCstOwnCode, Me.txtCstOwnName, False)
        If dResult = Windows.Forms.DialogResult.Cancel Then Exit Sub '中止ボタン押下

    End Sub
#End Region

#Region "自社－コード入力フィールド"
    Private Sub txtCstOwnCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCstOwnCode.Validating
        ' When the control taking focus has CausesValidation turned off, the name lookup is
        ' skipped.
        If Not Me.ActiveControl.CausesValidation Then Exit Sub

        '「自社　名」を変更
        SearchCustomer.Get_OwnName(Me.txtCstOwnCode, Me.txtCstOwnName)
    End Sub
#End Region

#Region "取引先－選択ボタン"
    Private Sub btnSearchCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchCustomer.Click
        Dim dResult As DialogResult
        dResult = SearchCustomer.Search_Partner(Me.txtCstPrtCode, Me.txtCstPrtName, False)
        If dResult = Windows.Forms.DialogResult.Cancel Then Exit Sub '中止ボタン押下

    End Sub
#End Region

#Region "取引先－コード入力フィールド"
    Private Sub txtCstPrtCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCstPrtCode.Validating
        ' The same skip rule applies as for the own company code.
        If Not Me.ActiveControl.CausesValidation Then Exit Sub

        '「取引先　名」を変更
        SearchCustomer.Get_PartnerName(Me.txtCstPrtCode, Me.txtCstPrtName)
    End Sub
#End Region

#Region "CSV出力ボタン"
    ''' <summary>
    ''' Exits without a dialog when the grid has no rows.
    ''' </summary>
    Private Sub btnOutputCsv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOutputCsv.Click
        'データ数が０行以下
        If Me.GcMultiRow1.RowCount <= 0 Then Exit Sub

        Dim fname As String
        fname = ""

        'ファイルの出力先を取得
        Dim csv As CsvFiles = New CsvFiles

        '対象ディレクトリをセット
        'フォルダ選択処理を呼び出す
        fname = csv.Show_SaveFileDialog("")

        ' An empty file name is treated as a cancelled dialog.
        If Validation.IsEmpty(fname) = True Then
            'キャンセルボタン押下の場合
            Exit Sub
        End If

        '出力処理実行
        Dim dt As DataTable = TryCast(Me.GcMultiRow1.DataSource, DataTable)

        ' The table is the DataTable copy that Search set as DataSource.
        csv.Output_CsvForDataGridView(fname, dt)

        MessageBox.Show("CSVファイルを出力しました。", _
                         "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

#End Region

#Region "帳票出力ボタン"
    ''' <summary>
    ''' Collects the current criteria as display text and hands them, with the grid, to a
    ''' RelationshipList report.
    ''' </summary>
    Private Sub btnOutputList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOutputList.Click
        'データ数が０行以下
        If Me.GcMultiRow1.RowCount <= 0 Then Exit Sub

        Dim agreement_number As String

        Dim disp_type As Integer
        ' Unlike Search, which sends the combo's "val" item, the report receives the combo's
        ' display text.
        Dim order_type As String
        Dim start_from As String
        Dim start_to As String
        Dim finish_from As String
        Dim finish_to As String
        Dim cst_own As String
        Dim cst_prt As String
        Dim list As RelationshipList

        'ドロップダウンリスト
        order_type = Me.cmbOrderType.Text.Trim
        '日付
        start_from = Me.ndtpTermStart_From.Text.Trim
        start_to = Me.ndtpTermStart_To.Text.Trim
        finish_from = Me.ndtpTermFinish_From.Text.Trim
        finish_to = Me.ndtpTermFinish_To.Text.Trim
        '自社
        cst_own = ""
        ' The code and name are joined by a space, so code "A01" with name "Head" gives "A01
        ' Head"; a blank code gives an empty string even if a name is present.
        If Me.txtCstOwnCode.Text.Trim.Length > 0 Then
            cst_own = Me.txtCstOwnCode.Text & " " & Me.txtCstOwnName.Text
        End If
        '取引先
        cst_prt = ""
        If Me.txtCstPrtCode.Text.Trim.Length > 0 Then
            cst_prt = Me.txtCstPrtCode.Text & " " & Me.txtCstPrtName.Text
        End If

        '表示対象
        If Me.rbDisplay1.Checked = True Then
            disp_type = 1
        ElseIf Me.rbDisplay2.Checked = True Then
            disp_type = 2
        End If
        ' Passed in both modes; in MENU mode txtAgreement is hidden and Clear_Form never sets its
        ' text.
        agreement_number = Me.txtAgreement.Text

        ' The report gets this form, the grid, every criterion and the call mode, so it can lay
        ' out either mode's criteria.
        list = New RelationshipList(Me, Me.GcMultiRow1, _
                                    disp_type, _
                                    order_type, _
                                    start_from, start_to, finish_from, finish_to, _
                                    cst_own, cst_prt, _
                                    Me.Disp_CallForm, _
                                    agreement_number _
                                    )
        list.Output()
        ' The report object is disposed right after Output returns.
        list.Dispose()
    End Sub

#End Region

#Region "MultiRowセルのイベント定義"

#Region "ボタンイベント"
    ''' <summary>
    ''' Clicks on header or footer cells are ignored, since they have no agreement row behind them.
    ''' </summary>
    Private Sub GcMultiRow1_CellContentClick(ByVal sender As Object, ByVal e As GrapeCity.Win.MultiRow.CellEventArgs) Handles GcMultiRow1.CellContentClick
        If e.Scope = GrapeCity.Win.MultiRow.CellScope.ColumnFooter Or _
            e.Scope = GrapeCity.Win.MultiRow.CellScope.ColumnHeader Then '項目タイトル/カーソル移動セレクタをクリックした場合
            ' 何も処理しない
            Exit Sub
        End If

        ' The 1 or 2 suffix of the button name picks which agreement number column, tbc契約番号1 or
        ' tbc契約番号2, is read.
        Select Case e.CellName '列名
            Case "bc変更1"
                Cursor.Current = Cursors.WaitCursor

                ' The button is looked up in the first selected row at the clicked cell index; a
                ' missing or disabled button does nothing.
                Dim cell As GrapeCity.Win.MultiRow.ButtonCell = TryCast(GcMultiRow1.SelectedRows(0).Cells(e.CellIndex), GrapeCity.Win.MultiRow.ButtonCell)
                If IsNothing(cell) Then Exit Select
                If cell.Enabled = False Then Exit Select

                Dim frm As New frmAgreementModify()

                'パラメータを渡す
                '契約書番号
                frm.Key_AgreementNumber = Me.GcMultiRow1.GetDisplayText(Me.GcMultiRow1.CurrentRow.Index, "tbc契約番号1")

                ' The modify form is modal and is disposed after it closes; the grid is not
                ' searched again afterwards.
                frm.ShowDialog(Me)
                frm.Dispose()
            Case "bc変更2"
                Cursor.Current = Cursors.WaitCursor

                ' The same lookup and enabled check as for bc変更1, but reading column 2.
                Dim cell As GrapeCity.Win.MultiRow.ButtonCell = TryCast(GcMultiRow1.SelectedRows(0).Cells(e.CellIndex), GrapeCity.Win.MultiRow.ButtonCell)
                If IsNothing(cell) Then Exit Select
                If cell.Enabled = False Then Exit Select

                Dim frm As New frmAgreementModify()

                'パラメータを渡す
                '契約書番号
                frm.Key_AgreementNumber = Me.GcMultiRow1.GetDisplayText(Me.GcMultiRow1.CurrentRow.Index, "tbc契約番号2")

                frm.ShowDialog(Me)
                frm.Dispose()
            ' The refer forms open modeless with this form as owner and are not disposed here.
            Case "bc照会1"
                Cursor.Current = Cursors.WaitCursor

                Dim cell As GrapeCity.Win.MultiRow.ButtonCell = TryCast(GcMultiRow1.SelectedRows(0).Cells(e.CellIndex), GrapeCity.Win.MultiRow.ButtonCell)
                If IsNothing(cell) Then Exit Select
                If cell.Enabled = False Then Exit Select

                Dim frm As New frmAgreementRefer()

                'パラメータを渡す
                '契約書番号
                frm.Key_AgreementNumber = Me.GcMultiRow1.GetDisplayText(Me.GcMultiRow1.CurrentRow.Index, "tbc契約番号1")

                ' Show returns at once, so several refer forms can be open together.
                frm.Show(Me)
            Case "bc照会2"
                Cursor.Current = Cursors.WaitCursor

                Dim cell As GrapeCity.Win.MultiRow.ButtonCell = TryCast(GcMultiRow1.SelectedRows(0).Cells(e.CellIndex), GrapeCity.Win.MultiRow.ButtonCell)
                If IsNothing(cell) Then Exit Select
                If cell.Enabled = False Then Exit Select

                Dim frm As New frmAgreementRefer()

                'パラメータを渡す
                '契約書番号
                frm.Key_AgreementNumber = Me.GcMultiRow1.GetDisplayText(Me.GcMultiRow1.CurrentRow.Index, "tbc契約番号2")

                ' Same as bc照会1, but with the number from column 2.
                frm.Show(Me)
        End Select
    End Sub
#End Region

#End Region

End Class
