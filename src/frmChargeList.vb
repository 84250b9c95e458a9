' A search-and-maintenance screen for records keyed by the "コード" column. Search reads the
' name-type radio buttons, the name text, the show-deleted checkbox and the customer code, fetches
' a DataTable from DbCharge.Get_ForList, and binds it through prvcls so the columns match those
' set up by Clear_List. Load must run first, because it defines the columns and builds the
' dgv_sort helper that the search, register, modify and delete handlers use. Each refresh follows
' the same order: dgv_sort.Init or Update, then Search, then dgv_sort.Sort.
Imports System.ComponentModel

Public Class frmChargeList
    Implements IListForm

#Region "変数定義"

    ''' <summary>
    ''' Shapes both empty and filled tables with the same column set, so the grid looks the same
    ''' before and after a search.
    ''' </summary>
    Private prvcls As PrivateClassCharge = New PrivateClassCharge
    ''' <summary>
    ''' Assigned only in the Load handler, so every button handler that touches it relies on Load
    ''' having run.
    ''' </summary>
    Private dgv_sort As DataGridViewSort '一覧用のソート機能

#End Region

#Region "フォームのコンストラクタ"

    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナーで必要です。
        InitializeComponent()
        ' InitializeComponent() 呼び出しの後で初期化コードを追加してください。
    End Sub

#End Region

#Region "インターフェイスメソッド"

    '検索処理実行
    Private Sub Search() Implements IListForm.Search

        Dim DelType As enDELTYPE
        Dim TblDataTable As DataTable
        Dim KeyName As String
        ' If neither radio button is checked, NameType keeps the enum's default value; Clear_Form
        ' checks rbNameType1, which gives KANA.
        Dim NameType As enNAMETYPE

        ' 担当者名検索区分の設定
        If Me.rbNameType1.Checked = True Then
            NameType = enNAMETYPE.KANA
        ElseIf Me.rbNameType2.Checked = True Then
            NameType = enNAMETYPE.KANJI
        End If

        ' 担当者名
        KeyName = Me.txtName.Text

        ' 削除データの表示設定
        If Me.cbDelType.Checked = True Then
            ' Checked means deleted rows are listed too (ALL); unchecked restricts the query to
            ' USE rows.
            DelType = enDELTYPE.ALL
        Else
            DelType = enDELTYPE.USE
        End If

        ' 取引先コード
        Dim strShimeCode As String = Me.txtCustomerCode.Text

        ' データテーブルオブジェクトの生成
        TblDataTable = New DataTable

        ' データの取得
        TblDataTable = DbCharge.Get_ForList(NameType, KeyName, DelType, strShimeCode)

        ' 取得データを表示用に成形
        Me.DataGridView1.DataSource = prvcls.Set_DataGridViewColumns_List(TblDataTable)

    End Sub

    '検索条件のクリア
    Private Sub Clear_Form() Implements IListForm.Clear_Form

        ' 取引先コードと名称をクリア
        Me.txtCustomerCode.Text = ""
        Me.txtCustomerName.Text = ""
        ' The customer name is cleared together with the code and passed to Switch_ReadOnly with
        ' True, so the pair is reset at the same time.
        Call Switch_ReadOnly(txtCustomerName, True)
        ' 担当者名検索区分
        Me.rbNameType1.Checked = True
        ' 担当者名
        Me.txtName.Text = ""
        '削除データも表示
        Me.cbDelType.Checked = False

    End Sub

    '一覧表のクリア
    Private Sub Clear_List() Implements IListForm.Clear_List

        '一覧表の列をクリア
        Me.DataGridView1.Columns.Clear()

        ' 列定義
        Dim TblDataTable As DataTable = prvcls.Set_DataGridViewColumns_List(New DataTable)

        ' 列の初期化
        Me.DataGridView1.DataSource = TblDataTable

        ' 列の体裁を整理
        prvcls.Change_DataGridViewStyle_List(Me.DataGridView1)

    End Sub

#End Region

#Region "イベントプロシージャ"

    ''' <summary>
    ''' Clear_List has to run before the sort helper is built, because the "コード" column that the
    ''' helper is given only exists after Clear_List binds the empty, column-defined table.
    ''' </summary>
    Private Sub frmChargeList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' 検索条件のクリア
        Me.Clear_Form()

        ' リストのクリア
        Me.Clear_List()

        ' The コード column's index is looked up by name, so renaming that column in prvcls would
        ' break this line and the code lookups in the refer, modify and delete handlers.
        dgv_sort = New DataGridViewSort(DataGridView1, 0, SortOrder.Ascending, DataGridView1.Columns.Item("コード").Index, -1)

    End Sub

    ''' <summary>
    ''' Closes only this list; forms opened from it with Show are separate windows.
    ''' </summary>
    Private Sub btnBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBack.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The held sort state is released with Init before new data is bound and reapplied with Sort
    ''' afterwards, so a fresh search keeps the user's sort order.
    ''' </summary>
    Private Sub btnSearch_Click(sender As System.Object, e As System.EventArgs) Handles btnSearch.Click

        '検索処理実行
        Cursor.Current = Cursors.WaitCursor

        'ソート保持解放
        dgv_sort.Init()

        ' 検索処理
        Call Me.Search()

        'ソート保持
        dgv_sort.Sort()

        ' 検索後に対象がない場合
        If Me.DataGridView1.RowCount = 0 Then
            ' An empty result leaves the grid bound to the empty table and only informs the user.
            MessageBox.Show("対象がありません。検索条件を見直してください。", _
                            "メッセージ", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Information)
            Return
        End If

    End Sub

    Private Sub btnRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegister.Click
        Cursor.Current = Cursors.WaitCursor

        ' The check runs before the register dialog is created, so when the limit is reached no
        ' dialog opens and the list is not refreshed.
        If Restrictions.IsAddCharge = False Then
            MessageBox.Show("試用版で登録できるのは5件までです。", _
                            "メッセージ", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Error)
            Return
        End If

        Dim f As New frmChargeRegister
        ' Modal, so the refresh below waits until the dialog closes; it runs whatever the dialog
        ' result was.
        f.ShowDialog()
        f.Dispose()
        ' Update is called before Search here, as in modify and delete, rather than the Init used
        ' by a plain search.
        dgv_sort.Update()

        Call Search()

        'ソート保持
        dgv_sort.Sort()

    End Sub

    Private Sub btnRefer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefer.Click
        If DataGridView1.CurrentRow Is Nothing Then Return
        ' Both guards return silently, so the button does nothing when no row is current.
        If DataGridView1.CurrentRow.Index < 0 Then Return

        Cursor.Current = Cursors.WaitCursor

        Dim ChargeCode As String = DataGridView1.Item("コード", DataGridView1.CurrentCell.RowIndex).Value.ToString
        Dim f As New frmChargeRefer
        f.Key_ChargeCode = ChargeCode
        ' Opened modeless with Show, so several of these windows can be open at once and the list
        ' is not refreshed afterwards.
        f.Show()
    End Sub

    Private Sub btnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModify.Click
        If DataGridView1.CurrentRow Is Nothing Then Return
        If DataGridView1.CurrentRow.Index < 0 Then Return

        Cursor.Current = Cursors.WaitCursor

        Dim ChargeCode As String = DataGridView1.Item("コード", DataGridView1.CurrentCell.RowIndex).Value.ToString
        Dim f As New frmChargeModify
        f.Key_ChargeCode = ChargeCode
        ' Modal, so the list is refreshed only after editing finishes.
        f.ShowDialog()
        f.Dispose()
        dgv_sort.Update()
        Call Me.Search()
        'ソート保持
        dgv_sort.Sort()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If DataGridView1.CurrentRow Is Nothing Then Return
        If DataGridView1.CurrentRow.Index < 0 Then Return

        ' Only a Yes answer continues; No shows a cancelled message and leaves the data untouched.
        If MessageBox.Show("削除を行います。よろしいですか？", _
                      "メッセージ", _
                      MessageBoxButtons.YesNo, _
                      MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            MessageBox.Show("中断しました。", _
                            "メッセージ", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Information)

            Return
        End If

        Cursor.Current = Cursors.WaitCursor

        Dim ChargeCode As String = DataGridView1.Item("コード", DataGridView1.CurrentCell.RowIndex).Value.ToString
        ' A positive affected count counts as success; a result of 0 shows the error and leaves
        ' the list as it was, without refreshing it.
        If DbCharge.Delete(ChargeCode) > 0 Then
            MessageBox.Show("削除しました。", _
                            "メッセージ", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Information)
            dgv_sort.Update()
            Call Me.Search()
            'ソート保持
            dgv_sort.Sort()
        Else
            MessageBox.Show("エラーが発生した為、削除できませんでした。" + ControlChars.CrLf + _
                            "システム管理者に連絡してください。", _
                            "メッセージ", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub btnOutput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOutput.Click
        ' データが選択されていない場合はリターン
        If DataGridView1.CurrentRow Is Nothing Then Return
        ' The whole grid is exported, not just the current row, but an empty grid has no current
        ' row, so no dialog or file is produced.
        If DataGridView1.CurrentRow.Index < 0 Then Return

        ' ファイル名を保持
        Dim OutputFileName As String = ""

        'CSV出力クラス宣言
        Dim CsvFiles As New CsvFiles

        ' ファイル選択ダイアログの生成
        OutputFileName = CsvFiles.Show_SaveFileDialog("")

        ' ファイル出力名が設定されていない場合、処理を終了
        If Validation.IsEmpty(OutputFileName) Then Exit Sub

        'CSV出力用のデータへ整形
        Dim CsvData As DataTable = CsvFiles.Create_CsvOutputData(Me.DataGridView1)

        'CSVファイル作成
        CsvFiles.Output_CsvForDataGridView(OutputFileName, CsvData)

        ' CSV出力実行メッセージ
        MessageBox.Show("CSVファイルを出力しました。", _
                        "メッセージ", _
                        MessageBoxButtons.OK, _
                        MessageBoxIcon.Information)

    End Sub

    ' 取引先検索
    Private Sub btnSearchCustomer_Click(sender As System.Object, e As System.EventArgs) Handles btnSearchCustomer.Click

        ' 変数定義
        Dim Ret As DialogResult

        ' 画面表示処理
        Ret = SearchCustomer.Search_All(Me.txtCustomerCode, Me.txtCustomerName, False)

        ' リターンチェック
        If Ret = Windows.Forms.DialogResult.Cancel Then Exit Sub

    End Sub

    ' 取引先選択ショートカット制御
    Private Sub txtCustomerCode_Validating(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles txtCustomerCode.Validating

        ' 現在処理をおこなっているコントロールが「キャンセル」ボタンの場合は処理終了
        If Me.ActiveControl.CausesValidation = False Then Exit Sub

        ' 取引先情報の取得
        Call SearchCustomer.Get_CustomerName(Me.txtCustomerCode, Me.txtCustomerName)

    End Sub

#End Region

#Region "入力チェック"

    ''' <summary>
    ''' 全角のみ入力チェック
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub Validating_Zenkaku(ByVal sender As System.Object, _
                                   ByVal e As System.ComponentModel.CancelEventArgs) Handles txtName.Validating

        ' イベント発生元のコントロールを取得
        Dim TargetControl As TextBox = TryCast(sender, TextBox)

        ' 入力値チェック
        If Validation.IsValidating_Zenkaku(TargetControl) = False Then
            ' Setting Cancel keeps focus in txtName until the text passes the full-width-only
            ' check.
            e.Cancel = True
            Return
        End If

    End Sub

#End Region

End Class
