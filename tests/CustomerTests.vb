''' <summary>取引先（frmCustomerList とその画面）</summary>
Public Class CustomerTests

    ''' <summary>
    ''' Runs before each test because xUnit makes one instance per Fact. Every expectation of code
    ''' 0001 and of exact row counts below relies on the state Reset leaves.
    ''' </summary>
    Public Sub New()
        TestDb.Reset()
    End Sub

    ''' <summary>
    ''' Opens the customer list from the menu's customer button and returns it once it is shown.
    ''' Each test calls it inside Ui.Run.
    ''' </summary>
    Private Function Open_List() As frmCustomerList
        Dim menu = Ui.Start_Menu()
        Ui.Click(menu.btnCustomer)
        Return Ui.WaitFor(Of frmCustomerList)()
    End Function

    <Fact>
    Public Sub Register_FromMenu_StoresCustomerAndListsIt()
        Ui.Run(Sub()
                   Dim list = Open_List()
                   Ui.Click(list.btnRegister)
                   Dim frm = Ui.WaitFor(Of frmCustomerRegister)()
                   Ui.Do(Sub()
                             frm.txtNameKanji.Text = "テスト商事"
                             frm.txtNameKana.Text = "テストショウジ"
                         End Sub)
                   Ui.Click(frm.btnCommit)
                   ' The list refreshes by itself after the commit, so one row appearing shows
                   ' that the save is done.
                   Ui.WaitUntil(Function() list.DataGridView1.RowCount = 1)
                   ' The save confirmation is the last message shown, after any earlier ones.
                   Assert.Equal("保存しました。", Ui.Messages.Last)
                   ' The first customer in a reset table takes code 0001.
                   Assert.Equal("テスト商事", Seed.Last("SELECT 取引先名 FROM M_取引先 WHERE 取引先コード = '0001'"))
               End Sub)
    End Sub

    <Fact>
    Public Sub Register_RefusesMissingNameOrDisplayFlag_AndWarnsOfSimilarName()
        Seed.Customer("テスト商事", "テストショウジ")
        Ui.Run(Sub()
                   Dim list = Open_List()
                   Ui.Click(list.btnRegister)
                   Dim frm = Ui.WaitFor(Of frmCustomerRegister)()
                   ' 会社名が空
                   Ui.Do(Sub() frm.txtNameKana.Text = "テストショウジ")
                   Ui.Click(frm.btnCommit)
                   ' Only the kana is filled in, so the kanji name check fires first, as message
                   ' 1.
                   Assert.Equal("会社名を入力してください。", Ui.WaitMessage(1))
                   ' 表示先が一つも無い
                   Ui.Do(Sub()
                             frm.txtNameKanji.Text = "テスト商事"
                             ' Unchecking the partner flag leaves neither display flag set, which
                             ' the message that follows confirms, so the form's own-company flag
                             ' is unchecked to begin with.
                             frm.cbPartnerCompanyFlag.Checked = False
                         End Sub)
                   Ui.Click(frm.btnCommit)
                   ' Only the start of the message is checked, because it goes on past this
                   ' prefix.
                   Assert.StartsWith("自社検索時に表示と、取引先検索時に表示の、両方に", Ui.WaitMessage(2))
                   ' 似た名前の確認に「いいえ」
                   Ui.Do(Sub() frm.cbPartnerCompanyFlag.Checked = True)
                   ' The answer is queued before the click so that the similar-name question
                   ' raised by this commit gets No.
                   Ui.Answer(DialogResult.No)
                   Ui.Click(frm.btnCommit)
                   ' The question lists the matching customer as "code, kanji, kana", here the
                   ' seeded 0001.
                   Assert.Contains("0001, テスト商事, テストショウジ", Ui.WaitMessage(3))
                   ' Answering No stores nothing, so the seeded customer is still the only row.
                   Assert.Equal("1", Seed.Last("SELECT COUNT('X') FROM M_取引先"))
               End Sub)
    End Sub

    <Fact>
    Public Sub Register_IsRefusedAtTheTrialLimitOfFive()
        ' Five customers with the fifth one deleted still reach the limit, so deleted rows count
        ' toward it.
        For i = 1 To 5
            Seed.Customer("会社" & i, "カイシャ" & i, deleted:=(i = 5))
        Next
        Ui.Run(Sub()
                   Dim list = Open_List()
                   Ui.Click(list.btnRegister)
                   Assert.Equal("試用版で登録できるのは5件までです。", Ui.WaitMessage(1))
                   ' After the refusal no register form is open.
                   Assert.Empty(Ui.Do(Function() Application.OpenForms.OfType(Of frmCustomerRegister).ToList))
               End Sub)
    End Sub

    <Fact>
    Public Sub Search_ByKanaOrKanjiPrefix_WithOrWithoutDeleted()
        ' A name with a quote and an ampersand, one deleted customer sharing its prefix, and one
        ' customer with a different prefix.
        Seed.Customer("山田'&商事", "ヤマダショウジ")
        Seed.Customer("山田工業", "ヤマダコウギョウ", deleted:=True)
        Seed.Customer("川口商店", "カワグチショウテン")
        Ui.Run(Sub()
                   Dim list = Open_List()
                   ' With the default name type this matches the kana prefix ヤマダ. The deleted 山田工業
                   ' is left out, which leaves one row.
                   Ui.Do(Sub() list.txtName.Text = "ヤマダ")
                   Ui.Click(list.btnSearch)
                   Ui.WaitUntil(Function() list.DataGridView1.RowCount = 1)
                   ' 引用符や & を含む名前もそのまま保存され、その前方一致で探せる
                   Assert.Equal("山田'&商事", Ui.Do(Function() list.DataGridView1("取引先名", 0).Value.ToString))
                   Ui.Do(Sub()
                             ' Switches to the second name type, searched by kanji here. With
                             ' deleted rows included, "山田'" still matches only 山田'&商事.
                             list.rbNameType2.Checked = True
                             list.txtName.Text = "山田'"
                             list.cbDelType.Checked = True
                         End Sub)
                   Ui.Click(list.btnSearch)
                   Ui.WaitUntil(Function() list.DataGridView1.RowCount = 1)
                   Ui.Do(Sub() list.txtName.Text = "山田")
                   Ui.Click(list.btnSearch)
                   ' Both 山田 customers match once deleted rows are shown.
                   Ui.WaitUntil(Function() list.DataGridView1.RowCount = 2)
                   ' The deleted customer comes second and is marked 削 in the flag name column.
                   Assert.Equal("削", Ui.Do(Function() list.DataGridView1("削除フラグ名称", 1).Value.ToString))
               End Sub)
    End Sub

    <Fact>
    Public Sub Modify_UndeletesAndStoresChanges_AndReferShowsTheRecord()
        ' Seeded as deleted, so the list needs cbDelType checked before the customer can be found
        ' and modified.
        Seed.Customer("山田商事", "ヤマダショウジ", deleted:=True)
        Ui.Run(Sub()
                   Dim list = Open_List()
                   Ui.Do(Sub() list.cbDelType.Checked = True)
                   Ui.Click(list.btnSearch)
                   Ui.WaitUntil(Function() list.DataGridView1.RowCount = 1)
                   Ui.Click(list.btnModify)
                   Dim frm = Ui.WaitFor(Of frmCustomerModify)()
                   ' The modify form loads the stored delete flag checked.
                   Assert.True(Ui.Do(Function() frm.cbDeleteFlag.Checked))
                   Ui.Do(Sub()
                             frm.cbDeleteFlag.Checked = False
                             frm.txtTel.Text = "03-1234-5678"
                             frm.txtZipCode1.Text = "160"
                             frm.txtZipCode2.Text = "0023"
                         End Sub)
                   ' 変更画面からも郵便番号で住所を引ける
                   Ui.Click(frm.btnSearchAddress)
                   Dim dlg = Ui.WaitFor(Of frmAddressSearch)()
                   ' Zip 160-0023 finds exactly one address, and Decide copies it into the form.
                   Ui.WaitUntil(Function() dlg.DataGridView1.RowCount = 1)
                   Ui.Click(dlg.btnDecide)
                   ' The decided address lands in the form asynchronously, so the test waits for
                   ' the block field rather than reading it at once.
                   Ui.WaitUntil(Function() frm.txtBanti.Text = "西新宿")
                   Ui.Click(frm.btnCommit)
                   Ui.WaitUntil(Function() frm.IsDisposed)
                   ' Unchecking the flag on the modify form undeletes the customer.
                   Assert.Equal("0", Seed.Last("SELECT 削除フラグ FROM M_取引先"))
                   Assert.Equal("東京都新宿区", Seed.Last("SELECT 都道府県 || 市区町村 FROM M_取引先"))
                   Ui.Click(list.btnRefer)
                   Dim refer = Ui.WaitFor(Of frmCustomerRefer)()
                   Assert.Equal("03-1234-5678", Ui.Do(Function() refer.txtTel.Text))
               End Sub)
    End Sub

    <Fact>
    Public Sub Register_NumbersOnPastFourDigitCodes()
        Seed.Customer("会社1", "カイシャ1")
        ' Same numbering check as for charges: 9999 must be followed by 10000 and then 10001,
        ' which proves numeric rather than text ordering.
        Seed.Execute("UPDATE M_取引先 SET 取引先コード = '9999'")
        Assert.Equal("10000", Seed.Customer("会社2", "カイシャ2"))
        Assert.Equal("10001", Seed.Customer("会社3", "カイシャ3"))
    End Sub

    <Fact>
    Public Sub Modify_OpensACustomerSavedWithAShortZipCode()
        Seed.Customer("山田商事", "ヤマダショウジ")
        ' A stored zip of only two characters, shorter than the usual three-plus-four split.
        Seed.Execute("UPDATE M_取引先 SET 郵便番号 = '10'")
        Ui.Run(Sub()
                   Dim list = Open_List()
                   Ui.Click(list.btnSearch)
                   Ui.WaitUntil(Function() list.DataGridView1.RowCount = 1)
                   Ui.Click(list.btnModify)
                   Dim frm = Ui.WaitFor(Of frmCustomerModify)()
                   ' The short value goes whole into the first zip box, the second box stays
                   ' empty, and the form opens without failing.
                   Assert.Equal("10", Ui.Do(Function() frm.txtZipCode1.Text))
                   Assert.Equal("", Ui.Do(Function() frm.txtZipCode2.Text))
               End Sub)
    End Sub

    <Fact>
    Public Sub Delete_SetsTheFlagAndDropsTheRowFromTheList()
        Seed.Customer("山田商事", "ヤマダショウジ")
        Ui.Run(Sub()
                   Dim list = Open_List()
                   Ui.Click(list.btnSearch)
                   Ui.WaitUntil(Function() list.DataGridView1.RowCount = 1)
                   Ui.Click(list.btnDelete)
                   ' Delete only sets the flag. The row leaves the list because deleted rows are
                   ' hidden by default.
                   Ui.WaitUntil(Function() list.DataGridView1.RowCount = 0)
                   Assert.Equal("1", Seed.Last("SELECT 削除フラグ FROM M_取引先"))
               End Sub)
    End Sub

    <Fact>
    Public Sub OutputCsv_WritesTheListedRows()
        Seed.Customer("山田商事", "ヤマダショウジ")
        Dim path = IO.Path.Combine(IO.Path.GetTempPath, "customer.csv")
        IO.File.Delete(path)
        Ui.Run(Sub()
                   Dim list = Open_List()
                   Ui.Click(list.btnSearch)
                   Ui.WaitUntil(Function() list.DataGridView1.RowCount = 1)
                   ' The output path is taken from Ui.SaveFileName, so it is set before the click.
                   Ui.SaveFileName = path
                   Ui.Click(list.btnOutput)
                   Assert.Equal("CSVファイルを出力しました。", Ui.WaitMessage(1))
               End Sub)
        ' Read after Ui.Run ends, decoded as Shift_JIS.
        Assert.Contains("山田商事", IO.File.ReadAllText(path, Text.Encoding.GetEncoding("Shift_JIS")))
    End Sub

    <Fact>
    Public Sub AddressSearch_FillsTheAddressFromTheZipCode()
        Ui.Run(Sub()
                   Dim list = Open_List()
                   Ui.Click(list.btnRegister)
                   Dim frm = Ui.WaitFor(Of frmCustomerRegister)()
                   Ui.Do(Sub()
                             frm.txtZipCode1.Text = "100"
                             frm.txtZipCode2.Text = "0005"
                         End Sub)
                   Ui.Click(frm.btnSearchAddress)
                   Dim dlg = Ui.WaitFor(Of frmAddressSearch)()
                   Ui.WaitUntil(Function() dlg.DataGridView1.RowCount = 1)
                   Ui.Click(dlg.btnDecide)
                   ' Waits until the prefecture box is filled before reading the three address
                   ' fields.
                   Ui.WaitUntil(Function() frm.txtTodofuken.Text <> "")
                   Assert.Equal("東京都", Ui.Do(Function() frm.txtTodofuken.Text))
                   Assert.Equal("千代田区", Ui.Do(Function() frm.txtSikutyoson.Text))
                   Assert.Equal("丸の内", Ui.Do(Function() frm.txtBanti.Text))
               End Sub)
    End Sub

End Class
