''' <summary>担当者（frmChargeList とその画面）</summary>
Public Class ChargeTests

    ''' <summary>
    ''' xUnit builds a new instance of this class for every Fact, so this reset runs before each
    ''' test. The expected codes below depend on it: 0001 for the seeded person and 0002 for the one
    ''' registered on screen.
    ''' </summary>
    Public Sub New()
        TestDb.Reset()
    End Sub

    ''' <summary>
    ''' Opens the charge list the way a user would, through the menu's charge button, and returns
    ''' the list form once it has appeared.
    ''' </summary>
    Private Function Open_List() As frmChargeList
        Dim menu = Ui.Start_Menu()
        Ui.Click(menu.btnCharge)
        Return Ui.WaitFor(Of frmChargeList)()
    End Function

    <Fact>
    Public Sub Register_StoresPersonWithCustomer_AndWarnsOfSimilarName()
        Dim customer = Seed.Customer("山田商事", "ヤマダショウジ")
        Seed.Charge("鈴木一郎", "スズキイチロウ", customer)
        Ui.Run(Sub()
                   Dim list = Open_List()
                   Ui.Click(list.btnRegister)
                   Dim frm = Ui.WaitFor(Of frmChargeRegister)()
                   Ui.Do(Sub() frm.txtNameKana.Text = "スズキイチロウ")
                   Ui.Click(frm.btnCommit)
                   ' Committing with only the kana filled in is refused with the name message as
                   ' the first message, and the register form stays open for the next attempt.
                   Assert.Equal("担当者名を入力してください。", Ui.WaitMessage(1))
                   Ui.Do(Sub()
                             frm.txtNameKanji.Text = "鈴木一郎"
                             frm.txtCustomerCode.Text = customer
                             frm.txtCustomerName.Text = "山田商事"
                         End Sub)
                   Ui.Click(frm.btnCommit)
                   ' The second message names the existing person with the same kana as "code,
                   ' kanji, kana". No Ui.Answer is set here, yet the form closes and the row is
                   ' stored, so registration goes on past this warning.
                   Assert.Contains("0001, 鈴木一郎, スズキイチロウ", Ui.WaitMessage(2))
                   Ui.WaitUntil(Function() frm.IsDisposed)
                   ' The new person takes code 0002 after the seeded 0001, and the customer code
                   ' typed on the form is stored with the person.
                   Assert.Equal(customer, Seed.Last("SELECT 取引先コード FROM M_担当者 WHERE 担当者コード = '0002'"))
               End Sub)
    End Sub

    <Fact>
    Public Sub Register_IsRefusedAtTheTrialLimitOfFive()
        ' Five seeded people with the first one deleted still hit the limit, so deleted rows count
        ' toward the five.
        For i = 1 To 5
            Seed.Charge("担当" & i, "タントウ" & i, "", deleted:=(i = 1))
        Next
        Ui.Run(Sub()
                   Dim list = Open_List()
                   Ui.Click(list.btnRegister)
                   Assert.Equal("試用版で登録できるのは5件までです。", Ui.WaitMessage(1))
               End Sub)
    End Sub

    <Fact>
    Public Sub Register_NumbersOnPastFourDigitCodes()
        Seed.Charge("担当1", "タントウ1", "")
        ' Moves the only code to 9999 so that the next code must go past four digits.
        Seed.Execute("UPDATE M_担当者 SET 担当者コード = '9999'")
        ' 9999 + 1 gives 10000. Getting 10001 on the next insert shows the highest code is found
        ' by number: as text "9999" would still sort above "10000" and 10000 would repeat.
        Assert.Equal("10000", Seed.Charge("担当2", "タントウ2", ""))
        Assert.Equal("10001", Seed.Charge("担当3", "タントウ3", ""))
    End Sub

    <Fact>
    Public Sub Modify_Refer_Delete_AndCsv()
        Seed.Charge("鈴木一郎", "スズキイチロウ", "")
        Dim path = IO.Path.Combine(IO.Path.GetTempPath, "charge.csv")
        IO.File.Delete(path)
        Ui.Run(Sub()
                   Dim list = Open_List()
                   Ui.Click(list.btnSearch)
                   Ui.WaitUntil(Function() list.DataGridView1.RowCount = 1)
                   ' 変更
                   Ui.Click(list.btnModify)
                   Dim frm = Ui.WaitFor(Of frmChargeModify)()
                   Ui.Do(Sub() frm.txtTel.Text = "03-0000-1111")
                   Ui.Click(frm.btnCommit)
                   Ui.WaitUntil(Function() frm.IsDisposed)
                   Assert.Equal("03-0000-1111", Seed.Last("SELECT 連絡先電話番号 FROM M_担当者"))
                   ' CSV 出力
                   Ui.SaveFileName = path
                   ' The save path for the output comes from Ui.SaveFileName, which is why it is
                   ' set just before this click.
                   Ui.Click(list.btnOutput)
                   Ui.WaitUntil(Function() IO.File.Exists(path))
                   ' 削除すると一覧から消え、削除データも表示すると照会できる
                   Ui.Click(list.btnDelete)
                   ' Deleting only sets the flag to 1, as checked next. The row leaves the list
                   ' because deleted rows are hidden until cbDelType is checked.
                   Ui.WaitUntil(Function() list.DataGridView1.RowCount = 0)
                   Assert.Equal("1", Seed.Last("SELECT 削除フラグ FROM M_担当者"))
                   Ui.Do(Sub() list.cbDelType.Checked = True)
                   Ui.Click(list.btnSearch)
                   Ui.WaitUntil(Function() list.DataGridView1.RowCount = 1)
                   Ui.Click(list.btnRefer)
                   Dim refer = Ui.WaitFor(Of frmChargeRefer)()
                   Assert.Equal("鈴木一郎", Ui.Do(Function() refer.txtNameKanji.Text))
                   Assert.True(Ui.Do(Function() refer.cbDeleteFlag.Checked))
                   ' The refer screen shows a deleted record with its delete flag checked and its
                   ' fields read-only.
                   Assert.True(Ui.Do(Function() refer.txtTel.ReadOnly))
               End Sub)
        ' Read as Shift_JIS after Ui.Run has finished, so the whole export is on disk.
        Assert.Contains("鈴木一郎", IO.File.ReadAllText(path, Text.Encoding.GetEncoding("Shift_JIS")))
    End Sub

End Class
