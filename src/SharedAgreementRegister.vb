' Validates and gathers the contract register form's input, and keeps the contract's attachment
' folder in step with a ListView of files and folders. Each IsCommit_ check shows one warning,
' focuses the offending control and returns False. IsCommit_Header chains these checks and stops
' at the first failure. The Set_CommitData_ functions turn control values into DbAgreement column
' records. The ListView helpers store per-row state in hidden columns, which Set_CommitData_File
' later reads to decide what to delete from and copy into the save folder.
Imports System.Windows.Forms
Imports 契約書管理S.ProjectMentor.Windows.Controls

Public Class SharedAgreementRegister
    Implements IDisposable

    ''' <summary>
    ''' Guards Dispose so that a second call skips the body; it is set after the check so repeated
    ''' calls stay harmless.
    ''' </summary>
    Private disposedValue As Boolean = False        ' 重複する呼び出しを検出するには

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            ' No managed resources are released yet, so the disposing branch is empty; only the
            ' flag changes.
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' このコードは、破棄可能なパターンを正しく実装できるように Visual Basic によって追加されました。
    Public Sub Dispose() Implements IDisposable.Dispose
        ' 上記の Dispose(ByVal disposing As Boolean) にクリーンアップ コードを入力してください。
        Dispose(True)
        ' Called after Dispose(True) so the runtime does not also run finalization for an object
        ' that is already disposed.
        GC.SuppressFinalize(Me)
    End Sub
#End Region
#Region " エラーチェック "
    ''' <summary>
    ''' Header項目
    ''' </summary>
    Public ReadOnly Property IsCommit_Header(ByVal doc_name As TextBox, _
                                               ByVal title As TextBox, _
                                           ByVal class_code As ComboBox, _
                                           ByVal order_type_code As ComboBox, _
                                           ByVal own_customer_code As TextBox, _
                                           ByVal own_customer_name As TextBox, _
                                           ByVal partner_customer_code1 As TextBox, _
                                           ByVal partner_customer_name1 As TextBox, _
                                           ByVal execution_date As NullableDateTimePicker, _
                                           ByVal termstart_date As NullableDateTimePicker, _
                                           ByVal termfinish_date As NullableDateTimePicker) As Boolean
        Get
            ' Checks run in screen order and stop at the first failure, so the user sees one
            ' message at a time and focus lands on the first bad field.
            If Me.IsCommit_DocName(doc_name) = False Then Return False
            If Me.IsCommit_Title(title) = False Then Return False
            If Me.IsCommit_Class(class_code) = False Then Return False
            If Me.IsCommit_OrderType(order_type_code) = False Then Return False
            If Me.IsCommit_OwnCustomer(own_customer_code, own_customer_name) = False Then Return False
            If Me.IsCommit_PartnerCustomer(partner_customer_code1, partner_customer_name1) = False Then Return False
            If Me.IsCommit_ExecutionDate(execution_date) = False Then Return False
            ' The start date is checked before the finish date, so IsCommit_TermFinishDate
            ' compares against a start value that has already passed its own date check.
            If Me.IsCommit_TermStartDate(termstart_date) = False Then Return False
            If Me.IsCommit_TermFinishDate(termstart_date, termfinish_date) = False Then Return False

            Return True
        End Get
    End Property

    ''' <summary>
    ''' 契約書名
    ''' </summary>
    Private ReadOnly Property IsCommit_DocName(ByVal target As TextBox) As Boolean
        Get
            ' A blank name fails; the warning is shown and the box is focused so the user can
            ' correct it at once.
            If Validation.IsEmpty(target.Text) Then
                MessageBox.Show("契約書名を入力してください。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                target.Focus()
                Return False
            End If
            Return True
        End Get
    End Property
    ''' <summary>
    ''' 契約件名
    ''' </summary>
    Private ReadOnly Property IsCommit_Title(ByVal target As TextBox) As Boolean
        Get
            If Validation.IsEmpty(target.Text) Then
                MessageBox.Show("契約件名を入力してください。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                target.Focus()
                Return False
            End If
            Return True
        End Get
    End Property
    ''' <summary>
    ''' 契約書種別
    ''' </summary>
    Private ReadOnly Property IsCommit_Class(ByVal target As ComboBox) As Boolean
        Get
            ' Only the combo box's displayed text is tested, not whether an item is selected, so
            ' typed text that is not blank also passes.
            If Validation.IsEmpty(target.Text) Then
                MessageBox.Show("契約書種別を入力してください。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                target.Focus()
                Return False
            End If
            Return True
        End Get
    End Property

    ''' <summary>
    ''' 受発注区分
    ''' </summary>
    Private ReadOnly Property IsCommit_OrderType(ByVal target As ComboBox) As Boolean
        Get
            If Validation.IsEmpty(target.Text) Then
                MessageBox.Show("受発注区分を入力してください。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                target.Focus()
                Return False
            End If
            Return True
        End Get
    End Property
    ''' <summary>
    ''' 自社
    ''' </summary>
    Private ReadOnly Property IsCommit_OwnCustomer(ByVal code As TextBox, ByVal name As TextBox) As Boolean
        Get
            ' Two-stage check: a blank code fails first, then a blank name fails with the
            ' "registered" wording. Both stages put focus back on the code box, because the user
            ' corrects the entry there.
            If Validation.IsEmpty(code.Text) Then
                MessageBox.Show("自社を入力してください。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                code.Focus()
                Return False
            End If
            If Validation.IsEmpty(name.Text) Then
                MessageBox.Show("登録されている自社を入力してください。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                code.Focus()
                Return False
            End If

            Return True
        End Get
    End Property
    ''' <summary>
    ''' 取引先
    ''' </summary>
    Private ReadOnly Property IsCommit_PartnerCustomer(ByVal code As TextBox, ByVal name As TextBox) As Boolean
        Get
            ' Same two-stage rule as the own-company check: code first, then name, with focus
            ' returned to the code box in both cases.
            If Validation.IsEmpty(code.Text) Then
                MessageBox.Show("取引先を入力してください。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                code.Focus()
                Return False
            End If
            If Validation.IsEmpty(name.Text) Then
                MessageBox.Show("登録されている取引先を入力してください。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                code.Focus()
                Return False
            End If

            Return True
        End Get
    End Property
    ''' <summary>
    ''' 契約締結日
    ''' </summary>
    Private ReadOnly Property IsCommit_ExecutionDate(ByVal year As TextBox, ByVal month As TextBox, ByVal day As TextBox) As Boolean
        Get
            ' Date built from separate year, month and day boxes; on failure focus goes to the
            ' year box as the first part of the date.
            If Validation.IsDate(year.Text, month.Text, day.Text) = False Then
                MessageBox.Show("契約締結日には日付を入力してください。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                year.Focus()
                Return False
            End If
            Return True
        End Get
    End Property
    ''' <summary>
    ''' 契約締結日
    ''' </summary>
    Private ReadOnly Property IsCommit_ExecutionDate(ByVal day As ProjectMentor.Windows.Controls.NullableDateTimePicker) As Boolean
        Get
            ' Picker variant used by IsCommit_Header: the picker's Text must pass
            ' Validation.IsDate.
            If Validation.IsDate(day.Text) = False Then
                MessageBox.Show("契約締結日には日付を入力してください。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                day.Focus()
                Return False
            End If
            Return True
        End Get
    End Property
    ''' <summary>
    ''' 契約期間 開始日
    ''' </summary>
    Private ReadOnly Property IsCommit_TermStartDate(ByVal year As TextBox, ByVal month As TextBox, ByVal day As TextBox) As Boolean
        Get
            If Validation.IsDate(year.Text, month.Text, day.Text) = False Then
                MessageBox.Show("契約期間 開始日には日付を入力してください。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                year.Focus()
                Return False
            End If
            Return True
        End Get
    End Property
    ''' <summary>
    ''' 契約期間 開始日
    ''' </summary>
    Private ReadOnly Property IsCommit_TermStartDate(ByVal day As ProjectMentor.Windows.Controls.NullableDateTimePicker) As Boolean
        Get
            If Validation.IsDate(day.Text) = False Then
                MessageBox.Show("契約期間 開始日には日付を入力してください。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                day.Focus()
                Return False
            End If
            Return True
        End Get
    End Property
    ''' <summary>
    ''' 契約期間 終了日
    ''' </summary>
    Private ReadOnly Property IsCommit_TermFinishDate(ByVal start_year As TextBox, ByVal start_month As TextBox, ByVal start_day As TextBox, _
                                               ByVal finish_year As TextBox, ByVal finish_month As TextBox, ByVal finish_day As TextBox) As Boolean
        Get
            ' The finish date is optional: when all three parts are blank the check passes without
            ' comparing against the start date.
            If Validation.IsEmpty(finish_year.Text) = True AndAlso _
                    Validation.IsEmpty(finish_month.Text) = True AndAlso _
                    Validation.IsEmpty(finish_day.Text) = True Then
                Return True
            End If

            If Validation.IsDate(finish_year.Text, finish_month.Text, finish_day.Text) = False Then
                MessageBox.Show("契約期間 終了日には日付を入力してください。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                finish_year.Focus()
                Return False
            Else
                ' Start and finish are compared as Date values, so equal dates pass. Example: a
                ' start on the 10th and a finish on the 9th fails, while both on the 10th passes.
                Dim before_date As Date = Conv.DateTextBox_To_Date(start_year.Text, start_month.Text, start_day.Text)
                Dim after_date As Date = Conv.DateTextBox_To_Date(finish_year.Text, finish_month.Text, finish_day.Text)
                If before_date > after_date Then
                    MessageBox.Show("契約期間 終了日には契約期間 開始日よりも後の日付を入力してください。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    finish_year.Focus()
                    Return False
                End If
            End If

            Return True
        End Get
    End Property
    ''' <summary>
    ''' 契約期間 終了日
    ''' </summary>
    Private ReadOnly Property IsCommit_TermFinishDate(ByVal start_day As ProjectMentor.Windows.Controls.NullableDateTimePicker, _
                                               ByVal finish_day As ProjectMentor.Windows.Controls.NullableDateTimePicker) As Boolean
        Get
            ' An empty finish picker is accepted, so a contract with no end date can be saved.
            If Validation.IsEmpty(finish_day.Text) = True Then
                Return True
            End If

            If Validation.IsDate(finish_day.Text) = False Then
                MessageBox.Show("契約期間 終了日には日付を入力してください。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                finish_day.Focus()
                Return False
            Else
                ' Only start strictly after finish is rejected. For example, a start on the 5th
                ' with a finish on the 5th passes.
                Dim before_date As Date = Conv.DateString_To_Date(start_day.Text)
                Dim after_date As Date = Conv.DateString_To_Date(finish_day.Text)
                If before_date > after_date Then
                    MessageBox.Show("契約期間 終了日には契約期間 開始日よりも後の日付を入力してください。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    finish_day.Focus()
                    Return False
                End If
            End If

            Return True
        End Get
    End Property
    ''' <summary>
    ''' 添付ファイル
    ''' </summary>
    Public Function IsCommit_Files(ByVal v_path As TextBox) As Boolean

        ' An empty path, or a path box the user cannot see, counts as nothing to check. Otherwise
        ' the result is whatever Files.IsFind_File reports for the text. No message is shown here,
        ' so the caller must report a False.
        If v_path.Text.Length = 0 Then Return True
        If v_path.Visible = False Then Return True

        Dim f As New Files
        If f.IsFind_File(v_path.Text) = True Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function IsDelete_Files(ByVal v_path As LinkLabel, ByVal v_check As CheckBox) As Boolean

        ' An empty link text passes; otherwise the result comes from Files.IsFind_File on the
        ' link's text.
        If v_path.Text.Length = 0 Then Return True

        Dim f As New Files
        If f.IsFind_File(v_path.Text) = True Then
            Return True
        Else
            Return False
        End If
    End Function
#End Region
#Region " コミットするデータを作成する "
    Public Function Set_CommitData_Header(ByVal agreement_code As TextBox, ByVal doc_name As TextBox, ByVal title As TextBox, ByVal class_code As ComboBox, _
                                     ByVal order_type_code As ComboBox, ByVal own_customer_code As TextBox, ByVal own_contract_charge_code As TextBox, _
                                     ByVal partner_customer_code1 As TextBox, ByVal partner_contract_charge_code1 As TextBox, ByVal partner_customer_code2 As TextBox, _
                                     ByVal partner_contract_charge_code2 As TextBox, ByVal execution_date As NullableDateTimePicker, ByVal termstart_date As NullableDateTimePicker, _
                                     ByVal termfinish_date As NullableDateTimePicker, ByVal closing_day As TextBox, ByVal payment_day As TextBox, _
                                     ByVal expiration_day As TextBox, ByVal consignment_fee1 As TextBox, ByVal consignment_fee2 As TextBox, _
                                     ByVal sundry_expenses1 As TextBox, ByVal sundry_expenses2 As TextBox, ByVal note As TextBox, _
                                     ByVal delete_flag As CheckBox) As DbAgreement.HeaderColumns
        ' Every text value is trimmed before storage, so leading or trailing spaces never reach
        ' the record.
        Dim wrk As New DbAgreement.HeaderColumns

        wrk.AgreementNumber = agreement_code.Text.Trim
        wrk.DocumentName = doc_name.Text.Trim
        wrk.Title = title.Text.Trim
        ' Combo values come from the selected item's "val" member, not from the displayed text.
        wrk.ClassCode = SharedMethod.Get_ComboValue_SelectedItem(class_code, "val")
        wrk.OrderTypeCode = SharedMethod.Get_ComboValue_SelectedItem(order_type_code, "val")
        wrk.OwnCustomerCode = own_customer_code.Text.Trim
        wrk.OwnContractChargeCode = own_contract_charge_code.Text.Trim
        wrk.PartnerCustomerCode1 = partner_customer_code1.Text.Trim
        wrk.PartnerContractChargeCode1 = partner_contract_charge_code1.Text.Trim
        wrk.PartnerCustomerCode2 = partner_customer_code2.Text.Trim
        wrk.PartnerContractChargeCode2 = partner_contract_charge_code2.Text.Trim

        ' Dates are taken from the pickers' text. The finish picker may be blank, because
        ' IsCommit_TermFinishDate allows that.
        wrk.ExecutionDate = Conv.DateString_To_Date(execution_date.Text.Trim)
        wrk.ContractTermStart = Conv.DateString_To_Date(termstart_date.Text.Trim)
        wrk.ContractTermFinish = Conv.DateString_To_Date(termfinish_date.Text.Trim)
        wrk.ClosingDay = closing_day.Text.Trim
        wrk.PaymentDay = payment_day.Text.Trim
        wrk.ExpirationDay = expiration_day.Text.Trim
        wrk.ConsignmentFee1 = consignment_fee1.Text.Trim
        wrk.ConsignmentFee2 = consignment_fee2.Text.Trim
        wrk.SundryExpenses1 = sundry_expenses1.Text.Trim
        wrk.SundryExpenses2 = sundry_expenses2.Text.Trim
        wrk.Note = note.Text.Trim
        ' The delete check box becomes a flag string built from 1 when checked and 0 when not.
        If delete_flag.Checked = True Then
            wrk.DelFlag = Conv.Integer_To_String(1)
        Else
            wrk.DelFlag = Conv.Integer_To_String(0)
        End If
        Return wrk
    End Function
    Public Function Set_CommitData_Relationship(ByVal agreement_code As TextBox, ByVal relationship As ComboBox) As DbAgreement.RelationshipColumns()

        ' With no items at all, Nothing is returned rather than an empty array.
        If relationship.Items.Count = 0 Then
            Return Nothing
        End If

        Dim wrk() As DbAgreement.RelationshipColumns = Nothing
        ' One slot is allocated before the loop so that item 0 can be written without a ReDim.
        ReDim Preserve wrk(0)

        For i As Integer = 0 To relationship.Items.Count - 1
            If Validation.IsEmpty(relationship.Items(i).ToString) = True Then Continue For

            ' The array is grown to index i on demand, so each non-empty item is written at the
            ' same index it has in the combo box.
            If i > 0 Then
                ReDim Preserve wrk(i)
            End If
            wrk(i).AgreementNumber = agreement_code.Text.Trim
            wrk(i).RelationshipNumber = relationship.Items(i).ToString
        Next

        Return wrk
    End Function
    Public Sub Change_FormStyle_OrderType(ByRef sender As ComboBox, ByRef expiration_day As TextBox)

        ' The selected order type's "val" is converted to an integer. Values 1 and 2 enable the
        ' expiration-day box, and 3 disables and clears it. Any other value leaves the box as it
        ' was.
        Dim select_class As String = SharedMethod.Get_ComboValue_SelectedItem(sender, "val")

        Select Case Conv.String_To_Integer(select_class)
            Case 1, 2
                expiration_day.Enabled = True
            Case 3 'その他を選択した時に満期日を使用不可にする
                expiration_day.Enabled = False
                ' Clearing the text as well as disabling the box means Set_CommitData_Header later
                ' stores an empty expiration day for this order type.
                expiration_day.Text = ""
        End Select
    End Sub
    Public Function Set_CommitData_File(ByVal agreement_code As String, ByVal lv As ListView) As Boolean

        Dim wrk_lv As System.Data.DataTable = New DataTable
        Dim fa As New FilesAgreement
        Dim wrk_agreement_files() As String
        Dim wrk_agreement_folders() As String

        ''テンポラリを含むデータテーブルの作成
        wrk_lv.Columns.Add("NAME")
        ' The table mirrors the seven ListView columns set up by Display_FileListView, so it can
        ' be filtered with DataTable.Select.
        wrk_lv.Columns.Add("LASTUPDATE")
        wrk_lv.Columns.Add("PATH")
        wrk_lv.Columns.Add("FILE_FLAG")
        wrk_lv.Columns.Add("ADD_FLAG")
        wrk_lv.Columns.Add("ADD_PATH")
        wrk_lv.Columns.Add("DEL_FLAG")

        ''データテーブルにデータを作成
        Dim wrk_item As ListViewItem
        ' A snapshot of the list is taken before anything changes on disk. The deletion passes
        ' below filter this snapshot, while the copy pass further down reads and updates the live
        ' ListView.
        For Each wrk_item In lv.Items
            Dim wrk_row As DataRow = wrk_lv.NewRow
            wrk_row.Item("NAME") = wrk_item.SubItems(0).Text
            wrk_row.Item("LASTUPDATE") = wrk_item.SubItems(1).Text
            wrk_row.Item("PATH") = wrk_item.SubItems(2).Text
            wrk_row.Item("FILE_FLAG") = wrk_item.SubItems(3).Text
            wrk_row.Item("ADD_FLAG") = wrk_item.SubItems(4).Text
            wrk_row.Item("ADD_PATH") = wrk_item.SubItems(5).Text
            wrk_row.Item("DEL_FLAG") = wrk_item.SubItems(6).Text

            wrk_lv.Rows.Add(wrk_row)
        Next

        ''実媒体の削除
        ''実媒体の取得
        If fa(fa.Get_SavePath(agreement_code), True) = False Then Return False
        ' Deletion runs before copying. Rows for new items have ADD_FLAG "1" and so never match
        ' the keep filter, and copying them first would get them deleted in this same pass.
        wrk_agreement_files = System.IO.Directory.GetFiles(fa.Get_SavePath(agreement_code))

        Dim wrk_file As String
        For Each wrk_file In wrk_agreement_files
            ''削除する
            Dim sel_rows() As DataRow = wrk_lv.Select("ADD_FLAG = '0' AND DEL_FLAG = '0' AND NAME = '" + System.IO.Path.GetFileName(wrk_file).Replace("'", "''") + "'")
            If sel_rows.Length = 0 Then
                fa.Delete_File(wrk_file)
            End If
        Next

        ' Subfolders follow the same keep-or-delete rule as files, matched by the name that
        ' Get_FolderName returns.
        wrk_agreement_folders = System.IO.Directory.GetDirectories(fa.Get_SavePath(agreement_code))

        Dim wrk_folder As String
        For Each wrk_folder In wrk_agreement_folders
            ''削除する
            Dim sel_rows() As DataRow = wrk_lv.Select("ADD_FLAG = '0' AND DEL_FLAG = '0' AND NAME = '" + fa.Get_FolderName(wrk_folder).Replace("'", "''") + "'")
            If sel_rows.Length = 0 Then
                fa.Delete_Folder(wrk_folder)
            End If
        Next

        Dim listViewItem As ListViewItem
        For Each listViewItem In lv.Items
            ''追加フラグがONのモノに関してCOPYする
            If listViewItem.SubItems(4).Text = "1" AndAlso _
                listViewItem.SubItems(6).Text = "0" Then
                ' FILE_FLAG "0" marks a folder, which is copied as a whole; any other value copies
                ' a single file. The source is ADD_PATH, the location the user picked it from.
                If listViewItem.SubItems(3).Text = "0" Then
                    ''フォルダを作成
                    fa.Copy_Folder(listViewItem.SubItems(5).Text, agreement_code)
                Else
                    ''ファイルをコピー
                    fa.Copy_File(listViewItem.SubItems(5).Text, agreement_code)
                End If
                ''追加フラグをOFF
                listViewItem.SubItems(4).Text = "0"
            End If
        Next

        Return True
    End Function

#End Region
    ''' <summary>
    ''' 添付ファイルリストの作成
    ''' </summary>
    Public Sub Display_FileListView(ByRef r_lv As ListView)

        ' Clear removes both items and columns, so calling this resets the list completely before
        ' the columns are rebuilt.
        r_lv.BeginUpdate()
        r_lv.Clear()
        r_lv.Columns.Add("名前", 320, HorizontalAlignment.Left)
        r_lv.Columns.Add("更新日時", 150, HorizontalAlignment.Left)
        ' The zero-width columns hold per-row state (stored path, folder/file flag, add flag,
        ' source path, delete flag) that Set_CommitData_File reads back by sub-item index 2 to 6.
        r_lv.Columns.Add("PATH", 0, HorizontalAlignment.Left)      ''パス
        r_lv.Columns.Add("FILE_FLAG", 0, HorizontalAlignment.Left) ''フォルダ(0)／ファイル(1)
        r_lv.Columns.Add("ADD_FLAG", 0, HorizontalAlignment.Left)  ''追加フラグ
        r_lv.Columns.Add("ADD_PATH", 0, HorizontalAlignment.Left)  ''追加元パス
        r_lv.Columns.Add("DEL_FLAG", 0, HorizontalAlignment.Left)  ''削除フラグ
        r_lv.EndUpdate()

    End Sub
    ''' <summary>
    ''' 添付ファイルリスト表示
    ''' </summary>
    Public Sub Show_FileList(ByRef r_lv As ListView, ByVal v_code As String)
        ' The outer BeginUpdate is matched by an EndUpdate on every exit path: the early return,
        ' the normal end and after a caught exception.
        r_lv.BeginUpdate()

        Me.Display_FileListView(r_lv)

        Try
            Dim wrk_agreement_files() As String
            Dim wrk_agreement_folders() As String

            Dim fa As New FilesAgreement
            Dim r_path As String = fa.Get_SavePath(v_code)

            ' If the default member check on the contract's save path fails, the list is left with
            ' columns but no rows.
            If fa(r_path, True) = False Then
                r_lv.EndUpdate()
                Return
            End If

            ''実媒体の取得
            wrk_agreement_folders = System.IO.Directory.GetDirectories(r_path)
            Dim wrk_folder As String
            For Each wrk_folder In wrk_agreement_folders
                Me.AddListView_Folder(r_lv, fa.Get_FolderName(wrk_folder), wrk_folder)
            Next

            ''実媒体の取得
            wrk_agreement_files = System.IO.Directory.GetFiles(r_path)
            Dim wrk_file As String
            For Each wrk_file In wrk_agreement_files
                Me.AddListView_File(r_lv, System.IO.Path.GetFileName(wrk_file), System.IO.File.GetLastWriteTime(wrk_file).ToString, wrk_file)
            Next
        Catch ex As Exception
            ' Any error while reading the folder is shown as a message and not rethrown, so rows
            ' added before the error stay in the list.
            MessageBox.Show(ex.Message(), "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        r_lv.EndUpdate()
    End Sub
    ''' <summary>
    ''' 添付ファイルをリストに追加
    ''' </summary>
    Public Sub AddListView_File(ByRef r_lv As ListView, ByVal v_name As String, ByVal v_lastupdatetime As String, _
                                      ByVal v_addflag As String, ByVal v_fullname As String)
        ' Layout for a newly picked file: the stored path is empty, FILE_FLAG is "1", the caller's
        ' add flag is used, and the source path goes into ADD_PATH so it can be copied at commit.
        Dim wItem() As String = {v_name, v_lastupdatetime, "", "1", v_addflag, v_fullname, "0"}
        r_lv.Items.Add(New ListViewItem(wItem))
    End Sub
    ''' <summary>
    ''' 添付ファイルをリストに追加
    ''' </summary>
    Public Sub AddListView_File(ByRef r_lv As ListView, ByVal v_name As String, ByVal v_lastupdatetime As String, _
                                      ByVal v_fullname As String)
        ' Layout for a file already in the save folder: its path is stored in PATH, and the add
        ' and delete flags are both "0", so Set_CommitData_File keeps it.
        Dim wItem() As String = {v_name, v_lastupdatetime, v_fullname, "1", "0", "", "0"}
        r_lv.Items.Add(New ListViewItem(wItem))
    End Sub
    ''' <summary>
    ''' 添付ファイルをリストに追加
    ''' </summary>
    Public Sub AddListView_File(ByRef r_lv As ListView, ByVal v_name As String, ByVal v_lastupdatetime As String, _
                                      ByVal v_fullname As String, ByRef r_il As ImageList)
        Dim wItem() As String = {v_name, v_lastupdatetime, v_fullname, "1", "0", "", "0"}
        r_lv.Items.Add(New ListViewItem(wItem))

        Dim wicon As New FilesAgreement
        ' The icon is added to the image list and the new item points at the last image. This
        ' keeps item and icon in step only while images are added one per item in this order.
        r_il.Images.Add(wicon.GetIconFile(v_fullname))
        r_lv.Items(r_lv.Items.Count - 1).ImageIndex = r_il.Images.Count - 1

    End Sub
    ''' <summary>
    ''' 添付フォルダをリストに追加
    ''' </summary>
    Public Sub AddListView_Folder(ByRef r_lv As ListView, ByVal v_name As String, _
                                        ByVal v_addflag As String, ByVal v_fullname As String)
        ' Layout for a newly picked folder: FILE_FLAG "0", with the source folder in ADD_PATH for
        ' Copy_Folder at commit.
        Dim wItem() As String = {v_name, "", "", "0", v_addflag, v_fullname, "0"}
        r_lv.Items.Add(New ListViewItem(wItem))

    End Sub
    ''' <summary>
    ''' 添付フォルダをリストに追加
    ''' </summary>
    Public Sub AddListView_Folder(ByRef r_lv As ListView, ByVal v_name As String, _
                                    ByVal v_fullname As String)
        ' Layout for a folder already saved: its path is in PATH, and both flags are "0".
        Dim wItem() As String = {v_name, "", v_fullname, "0", "0", "", "0"}
        r_lv.Items.Add(New ListViewItem(wItem))

    End Sub
    ''' <summary>
    ''' ファイル複数選択/////////////
    ''' </summary>
    Public Sub Show_OpenFileDialog(ByRef r_lv As ListView)

        Dim fa As New FilesAgreement
        Dim wfilenames() As String = fa.Show_OpenFileDialog
        ' A Nothing result, which the dialog wrapper returns when nothing was chosen, leaves the
        ' list unchanged.
        If wfilenames Is Nothing Then Exit Sub
        For Each wfilename As String In wfilenames
            Dim finfo As System.IO.FileInfo
            finfo = My.Computer.FileSystem.GetFileInfo(wfilename)

            ''リストに追加
            Me.AddListView_File(r_lv, finfo.Name, finfo.LastWriteTime.ToString, "1", finfo.FullName)
        Next

    End Sub
    ''' <summary>
    ''' フォルダ/////////////////////
    ''' </summary>
    Public Sub Show_FolderBrowserDialog(ByRef r_lv As ListView)
        Dim fa As New FilesAgreement
        Dim wfoldername As String = fa.Show_FolderBrowserDialog
        ' A Nothing result means no folder was chosen, and the list is left unchanged.
        If wfoldername Is Nothing Then Exit Sub

        Dim dinfo As System.IO.DirectoryInfo
        dinfo = My.Computer.FileSystem.GetDirectoryInfo(wfoldername)

        ''リストに追加
        Me.AddListView_Folder(r_lv, dinfo.Name, "1", dinfo.FullName)

    End Sub
End Class
