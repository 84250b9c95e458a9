''' <summary>契約（frmAgreementList とその画面）</summary>
Public Class AgreementTests

    ''' <summary>
    ''' Codes returned by Seed for the contract class, the own company and the partner. The tests
    ''' pass them back to Seed.Agreement or type them into the forms.
    ''' </summary>
    Private ReadOnly _class As String
    Private ReadOnly _own As String
    Private ReadOnly _partner As String

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts from a reset database that
    ''' holds just these three seeds.
    ''' </summary>
    Public Sub New()
        TestDb.Reset()
        _class = Seed.ContractClass("業務委託")
        _own = Seed.Customer("自社株式会社", "ジシャ", own:=True)
        _partner = Seed.Customer("山田商事", "ヤマダショウジ")
    End Sub

    ''' <summary>
    ''' Reaches the contract list the way a user does, from the menu's agreement button. Every
    ''' caller runs it inside Ui.Run.
    ''' </summary>
    Private Function Open_List() As frmAgreementList
        Dim menu = Ui.Start_Menu()
        Ui.Click(menu.btnAgreement)
        Return Ui.WaitFor(Of frmAgreementList)()
    End Function

    ''' <summary>登録画面の必須項目を埋める</summary>
    Private Sub Fill(ByVal frm As frmAgreementRegister, ByVal executed As Date)
        ' Fills the fields that the register screen checks before saving. The partner code and
        ' name are set as a matching pair, which the refusal test breaks on purpose by blanking
        ' the name.
        Ui.Do(Sub()
                  frm.txtDocName.Text = "業務委託契約書"
                  frm.txtTitle.Text = "システム保守"
                  frm.cmbClass.SelectedIndex = 0
                  frm.cmbOrderType.SelectedIndex = 0
                  frm.txtCstOwnCode.Text = _own
                  frm.txtCstOwnName.Text = "自社株式会社"
                  frm.txtCstPrtCode1.Text = _partner
                  frm.txtCstPrtName1.Text = "山田商事"
                  ' The execution date decides the contract number, so callers pass the same date
                  ' as an existing seed to get the next sequence number.
                  frm.ndtpExecution.Value = executed
                  frm.ndtpTermStart.Value = executed
              End Sub)
    End Sub

    <Fact>
    Public Sub Register_NumbersByExecutionDate_WithRelatedContractAndAttachedFile()
        ' The number is the year, then month and day, then a three-digit sequence for that date.
        ' 2012-06-01 gives 2012-0601-001, so the contract registered below on that date is
        ' expected as 2012-0601-002.
        Dim first = Seed.Agreement("既存", New Date(2012, 6, 1), _class, _own, _partner, orderType:="02")
        Assert.Equal("2012-0601-001", first)
        Dim attached = IO.Path.Combine(IO.Path.GetTempPath, "添付テスト.txt")
        IO.File.WriteAllText(attached, "添付")
        Ui.Run(Sub()
                   Dim list = Open_List()
                   Ui.Click(list.btnRegister)
                   Dim frm = Ui.WaitFor(Of frmAgreementRegister)()
                   Fill(frm, New Date(2012, 6, 1))
                   ' 関連契約を検索画面で選ぶ
                   Ui.Click(frm.btnSearchAgreement)
                   Dim search = Ui.WaitFor(Of frmAgreementSearch)()
                   ' The search screen lists only the one seeded contract, so Decide picks it and
                   ' the relation box gains exactly one item.
                   Ui.WaitUntil(Function() search.DataGridView1.RowCount = 1)
                   Ui.Click(search.btnDecide)
                   Ui.WaitUntil(Function() frm.cmbRelationship.Items.Count = 1)
                   ' ファイルを添付する
                   Ui.SaveFileName = attached
                   ' SaveFileName is set just before this click so that the file picked here is
                   ' the temp file, giving one item in the file list.
                   Ui.Click(frm.btnSelectFile)
                   Ui.WaitUntil(Function() frm.lvFileList.Items.Count = 1)
                   Ui.Click(frm.btnCommit)
                   Assert.Contains("契約書番号は[2012-0601-002]です。", Ui.WaitMessage(2))
                   Ui.WaitUntil(Function() frm.IsDisposed)
               End Sub)
        ' The query joins the two numbers of the relation row. Each number is 13 characters long
        ' (4+1+4+1+3), so Substring(13) leaves the related contract's number, 2012-0601-001.
        Assert.Equal("2012-0601-001", Seed.Last("SELECT 契約書番号１ || 契約書番号２ FROM T_契約関連付け").Substring(13))
        ' No term end was filled in, so the stored end date is expected to read back as an empty
        ' string.
        Assert.Equal("", Seed.Last("SELECT 契約期間終了日 FROM T_契約 WHERE 契約書番号 = '2012-0601-002'"))
        Dim saved = IO.Path.Combine(New FilesAgreement().Get_SavePath("2012-0601-002"), "添付テスト.txt")
        Assert.True(IO.File.Exists(saved))
    End Sub

    <Fact>
    Public Sub Register_IsRefusedWhenIncomplete_OrAtTheTrialLimitOfTen()
        Ui.Run(Sub()
                   Dim list = Open_List()
                   Ui.Click(list.btnRegister)
                   Dim frm = Ui.WaitFor(Of frmAgreementRegister)()
                   ' Committing the untouched form stops at the document name.
                   Ui.Click(frm.btnCommit)
                   Assert.Equal("契約書名を入力してください。", Ui.WaitMessage(1))
                   Fill(frm, New Date(2012, 6, 1))
                   ' With the partner name blanked after Fill, the code no longer pairs with a
                   ' registered customer.
                   Ui.Do(Sub() frm.txtCstPrtName1.Text = "")
                   Ui.Click(frm.btnCommit)
                   Assert.Equal("登録されている取引先を入力してください。", Ui.WaitMessage(2))
                   ' 取引先コードの欄を離れると締日などの取得を尋ねられ、その間のクリックは届かない
                   Fill(frm, New Date(2012, 6, 1))
                   ' An end of May 31 against a start of June 1 must be refused.
                   Ui.Do(Sub() frm.ndtpTermFinish.Value = New Date(2012, 5, 31))
                   Ui.Click(frm.btnCommit)
                   ' Once this question has appeared, the second click is the one that reaches the
                   ' date check.
                   Ui.WaitMessage("締日、決済日、請求書到着期限を取得しますか？")
                   Ui.Click(frm.btnCommit)
                   Ui.WaitMessage("契約期間 終了日には契約期間 開始日よりも後の日付を入力してください。")
                   Assert.Equal("0", Seed.Last("SELECT COUNT('X') FROM T_契約"))
               End Sub)
        ' Ten contracts dated June 1 to 10 reach the trial limit.
        For i = 1 To 10
            Seed.Agreement("契約" & i, New Date(2012, 6, i), _class, _own, _partner)
        Next
        ' Registration is still refused after deleting one of the ten, so the limit is expected to
        ' count deleted contracts too.
        DbAgreement.Delete("2012-0601-001")
        Ui.Run(Sub()
                   Dim list = Open_List()
                   Ui.Click(list.btnRegister)
                   Assert.Equal("試用版で登録できるのは10件までです。", Ui.WaitMessage(1))
               End Sub)
    End Sub

    ''' <summary>
    ''' Four seeds: ordinary contracts in June and July, one with order type 02, and one deleted.
    ''' The default search is expected to show three, hiding the deleted one.
    ''' </summary>
    <Fact>
    Public Sub List_FiltersByOrderTypeAndTerm_AndHidesDeleted()
        Seed.Agreement("六月", New Date(2012, 6, 1), _class, _own, _partner)
        Seed.Agreement("七月", New Date(2012, 7, 1), _class, _own, _partner)
        Seed.Agreement("発注", New Date(2012, 7, 2), _class, _own, _partner, orderType:="02")
        DbAgreement.Delete(Seed.Agreement("削除", New Date(2012, 7, 3), _class, _own, _partner))
        Ui.Run(Sub()
                   Dim list = Open_List()
                   Ui.Click(list.btnSearch)
                   Ui.WaitUntil(Function() list.DataGridView1.RowCount = 3)
                   Ui.Do(Sub()
                             ' Order type 01 with a term start from June 15 leaves only the July
                             ' contract. The June one is too early, and the one of July 2 has
                             ' order type 02.
                             list.cmbOrderType.SelectedValue = "01"
                             list.ndtpTermStart_From.Value = New Date(2012, 6, 15)
                         End Sub)
                   Ui.Click(list.btnSearch)
                   Ui.WaitUntil(Function() list.DataGridView1.RowCount = 1)
                   Assert.Equal("七月", Ui.Do(Function() list.DataGridView1("契約件名", 0).Value.ToString))
                   Ui.Do(Sub()
                             ' DBNull clears the lower bound through the nullable picker's Value,
                             ' leaving only an upper bound of June 30.
                             list.ndtpTermStart_From.Value = DBNull.Value
                             list.ndtpTermStart_To.Value = New Date(2012, 6, 30)
                             ' Even with cbDelType checked, the deleted seed is dated July 3, past
                             ' the June 30 bound, so only the June contract is expected.
                             list.cbDelType.Checked = True
                         End Sub)
                   Ui.Click(list.btnSearch)
                   Ui.WaitUntil(Function() list.DataGridView1.RowCount = 1)
                   Assert.Equal("六月", Ui.Do(Function() list.DataGridView1("契約件名", 0).Value.ToString))
               End Sub)
    End Sub

    <Fact>
    Public Sub Modify_ShowsStoredDates_StoresTheTermEnd_AndDropsARelation()
        Dim other = Seed.Agreement("相手", New Date(2012, 5, 1), _class, _own, _partner, orderType:="02")
        Seed.Agreement("本体", New Date(2012, 6, 1), _class, _own, _partner, related:={other})
        Ui.Run(Sub()
                   Dim list = Open_List()
                   Ui.Do(Sub() list.cmbOrderType.SelectedValue = "01")
                   Ui.Click(list.btnSearch)
                   Ui.WaitUntil(Function() list.DataGridView1.RowCount = 1)
                   Ui.Click(list.btnModify)
                   Dim frm = Ui.WaitFor(Of frmAgreementModify)()
                   ' A stored date shows as yyyy/MM/dd text, while the empty term end shows an
                   ' empty string through the nullable picker's Text.
                   Assert.Equal("2012/06/01", Ui.Do(Function() frm.ndtpExecution.Text))
                   Assert.Equal("", Ui.Do(Function() frm.ndtpTermFinish.Text))
                   Assert.Equal(1, Ui.Do(Function() frm.cmbRelationship.Items.Count))
                   Ui.Do(Sub()
                             frm.ndtpTermFinish.Value = New Date(2013, 5, 31)
                             ' Clearing the relation list drops the relation on commit. The final
                             ' check expects the relation row to remain with its delete flag set
                             ' to 1.
                             frm.cmbRelationship.Items.Clear()
                         End Sub)
                   Ui.Click(frm.btnCommit)
                   Ui.WaitUntil(Function() frm.IsDisposed)
               End Sub)
        ' StartsWith allows for a time part after the stored date.
        Assert.StartsWith("2013/05/31", Seed.Last("SELECT 契約期間終了日 FROM T_契約 WHERE 契約件名 = '本体'"))
        Assert.Equal("1", Seed.Last("SELECT 削除フラグ FROM T_契約関連付け"))
    End Sub

    <Fact>
    Public Sub Copy_RegistersANewNumberWithTheSameContents()
        Seed.Agreement("本体", New Date(2012, 6, 1), _class, _own, _partner)
        Ui.Run(Sub()
                   Dim list = Open_List()
                   Ui.Click(list.btnSearch)
                   Ui.WaitUntil(Function() list.DataGridView1.RowCount = 1)
                   ' The copy keeps the execution date of June 1, so it takes the next number for
                   ' that date, 2012-0601-002, and the list refreshes to two rows.
                   Ui.Click(list.btnCopy)
                   Dim frm = Ui.WaitFor(Of frmAgreementCopy)()
                   Assert.Equal("本体", Ui.Do(Function() frm.txtTitle.Text))
                   Ui.Click(frm.btnCommit)
                   Assert.Contains("[2012-0601-002]", Ui.WaitMessage(2))
                   Ui.WaitUntil(Function() list.DataGridView1.RowCount = 2)
               End Sub)
        Assert.Equal("本体", Seed.Last("SELECT 契約件名 FROM T_契約 WHERE 契約書番号 = '2012-0601-002'"))
    End Sub

    <Fact>
    Public Sub Refer_ShowsTheContractAndOpensTheAttachedFile()
        Dim number = Seed.Agreement("本体", New Date(2012, 6, 1), _class, _own, _partner)
        Dim folder = New FilesAgreement().Get_SavePath(number)
        ' The folder is emptied first so that the refer screen lists exactly one file.
        If IO.Directory.Exists(folder) Then IO.Directory.Delete(folder, True)
        IO.Directory.CreateDirectory(folder)
        ' 添付ファイルは実行できるスクリプトにして、開かれた（起動された）ことを記録させる
        Dim opened = IO.Path.Combine(IO.Path.GetTempPath, "契約書管理S-opened.txt")
        ' The marker is removed first so that its appearance proves the file was opened during
        ' this run.
        IO.File.Delete(opened)
        Dim attached = IO.Path.Combine(folder, "契約書.sh")
        ' The attachment is a shell script that writes its own path ($0) into the marker file.
        IO.File.WriteAllText(attached, "#!/bin/sh" & vbLf & "echo ""$0"" > '" & opened & "'" & vbLf)
        ' chmod +x makes the script runnable. This setup assumes a Unix-like system with sh and
        ' chmod.
        Process.Start("chmod", "+x " & attached).WaitForExit()
        Ui.Run(Sub()
                   Dim list = Open_List()
                   Ui.Click(list.btnSearch)
                   Ui.WaitUntil(Function() list.DataGridView1.RowCount = 1)
                   Ui.Click(list.btnRefer)
                   Dim frm = Ui.WaitFor(Of frmAgreementRefer)()
                   Assert.Equal("本体", Ui.Do(Function() frm.txtTitle.Text))
                   Assert.Equal(1, Ui.Do(Function() frm.lvFileList.Items.Count))
                   Ui.Do(Sub() frm.lvFileList.Items(0).Selected = True)
                   Ui.DoubleClick(frm.lvFileList)
                   Ui.WaitUntil(Function() IO.File.Exists(opened))
               End Sub)
        ' The marker holds the path the script was started with, which must include the attached
        ' file's path.
        Assert.Contains(attached, IO.File.ReadAllText(opened))
    End Sub

    <Fact>
    Public Sub Delete_SetsTheFlagOnTheContractAndItsRelations()
        Dim other = Seed.Agreement("相手", New Date(2012, 5, 1), _class, _own, _partner, orderType:="02")
        Seed.Agreement("本体", New Date(2012, 6, 1), _class, _own, _partner, related:={other})
        Ui.Run(Sub()
                   Dim list = Open_List()
                   Ui.Do(Sub() list.cmbOrderType.SelectedValue = "01")
                   Ui.Click(list.btnSearch)
                   Ui.WaitUntil(Function() list.DataGridView1.RowCount = 1)
                   Ui.Click(list.btnDelete)
                   ' Deleted contracts are hidden from the list, so the single row disappears once
                   ' the delete has run.
                   Ui.WaitUntil(Function() list.DataGridView1.RowCount = 0)
               End Sub)
        ' Deleting sets flags instead of removing rows, on the contract and on its relation alike.
        Assert.Equal("1", Seed.Last("SELECT 削除フラグ FROM T_契約 WHERE 契約件名 = '本体'"))
        Assert.Equal("1", Seed.Last("SELECT 削除フラグ FROM T_契約関連付け"))
    End Sub

    <Fact>
    Public Sub Register_PicksACustomerAndAPerson_OrRegistersThemFromTheSearchScreens()
        ' One person in charge is seeded for the partner so that the person search shows exactly
        ' one row.
        Seed.Charge("鈴木一郎", "スズキイチロウ", _partner)
        Ui.Run(Sub()
                   Dim list = Open_List()
                   Ui.Click(list.btnRegister)
                   Dim frm = Ui.WaitFor(Of frmAgreementRegister)()
                   ' 取引先を検索画面で選ぶ（締日などの取得には「いいえ」）
                   Ui.Click(frm.btnSearchCustomer1)
                   Dim customers = Ui.WaitFor(Of frmCustomerSearch)()
                   Ui.WaitUntil(Function() customers.DataGridView1.RowCount = 1)
                   Ui.Answer(DialogResult.No)
                   Ui.Click(customers.btnDecide)
                   Ui.WaitUntil(Function() frm.txtCstPrtName1.Text = "山田商事")
                   ' 担当者を検索画面で選ぶ
                   Ui.Click(frm.btnSearchPartnerContractCharge1)
                   Dim charges = Ui.WaitFor(Of frmChargeSearch)()
                   Ui.WaitUntil(Function() charges.DataGridView1.RowCount = 1)
                   Ui.Click(charges.btnDecide)
                   Ui.WaitUntil(Function() frm.txtChrPrtAgrName1.Text = "鈴木一郎")
                   ' 取引先２は検索画面から新しく登録する
                   Ui.Click(frm.btnSearchCustomer2)
                   customers = Ui.WaitFor(Of frmCustomerSearch)()
                   Ui.Click(customers.btnRegister)
                   Dim reg = Ui.WaitFor(Of frmCustomerRegister)()
                   Ui.Do(Sub()
                             reg.txtNameKanji.Text = "川口商店"
                             reg.txtNameKana.Text = "カワグチショウテン"
                         End Sub)
                   ' Three answers are queued, in order, for the dialogs raised while registering
                   ' the customer.
                   Ui.Answer(DialogResult.Yes, DialogResult.OK, DialogResult.No)
                   Ui.Click(reg.btnCommit)
                   Ui.WaitUntil(Function() frm.txtCstPrtName2.Text = "川口商店")
                   ' 担当者２も検索画面から新しく登録する
                   Ui.Click(frm.btnSearchPartnerContractCharge2)
                   charges = Ui.WaitFor(Of frmChargeSearch)()
                   Ui.Click(charges.btnRegister)
                   Dim regCharge = Ui.WaitFor(Of frmChargeRegister)()
                   Ui.Do(Sub()
                             regCharge.txtNameKanji.Text = "佐藤花子"
                             regCharge.txtNameKana.Text = "サトウハナコ"
                         End Sub)
                   Ui.Click(regCharge.btnCommit)
                   Ui.WaitUntil(Function() frm.txtChrPrtAgrName2.Text = "佐藤花子")
               End Sub)
        ' The two customers seeded in the constructor are expected to take the earlier codes, so
        ' the one registered here gets 0003.
        Assert.Equal("川口商店", Seed.Last("SELECT 取引先名 FROM M_取引先 WHERE 取引先コード = '0003'"))
    End Sub

End Class
