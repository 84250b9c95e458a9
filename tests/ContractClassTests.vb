''' <summary>契約書種別（frmContractClassList とその画面）</summary>
Public Class ContractClassTests

    ''' <summary>
    ''' Runs before every test, since xUnit makes one instance per Fact. The codes 01 and 101
    ''' asserted below rely on the state Reset leaves.
    ''' </summary>
    Public Sub New()
        TestDb.Reset()
    End Sub

    Private Function Open_List() As frmContractClassList
        Dim menu = Ui.Start_Menu()
        Ui.Click(menu.btnCClass)
        Return Ui.WaitFor(Of frmContractClassList)()
    End Function

    <Fact>
    Public Sub Register_RefusesEmptyName_ThenStoresAndLists()
        Ui.Run(Sub()
                   Dim list = Open_List()
                   Ui.Click(list.btnRegister)
                   Dim frm = Ui.WaitFor(Of frmContractClassRegister)()
                   ' Committing with an empty name raises one message. Only its arrival is
                   ' checked, not its text, before the name is filled in.
                   Ui.Click(frm.btnCommit)
                   Ui.WaitMessage(1)
                   Ui.Do(Sub() frm.txtNameKanji.Text = "業務委託")
                   Ui.Click(frm.btnCommit)
                   ' The list refreshes on its own after the register form commits, without
                   ' pressing search, so its row count reaching 1 shows that the save has
                   ' finished.
                   Ui.WaitUntil(Function() list.DataGridView1.RowCount = 1)
                   Assert.Equal("業務委託", Seed.Last("SELECT 契約書種別名称 FROM M_契約書種別 WHERE 削除フラグ = '0'"))
               End Sub)
    End Sub

    <Fact>
    Public Sub Register_NumbersOnPastTwoDigitCodes()
        Seed.ContractClass("業務委託")
        ' 99 is the last two-digit code. The class seeded right after it takes 100.
        Seed.Execute("UPDATE M_契約書種別 SET 契約書種別コード = '99'")
        Seed.ContractClass("秘密保持")
        Ui.Run(Sub()
                   Dim list = Open_List()
                   Ui.Click(list.btnRegister)
                   Dim frm = Ui.WaitFor(Of frmContractClassRegister)()
                   Ui.Do(Sub() frm.txtNameKanji.Text = "売買")
                   Ui.Click(frm.btnCommit)
                   ' Three rows: the class renumbered to 99, 秘密保持 and 売買.
                   Ui.WaitUntil(Function() list.DataGridView1.RowCount = 3)
               End Sub)
        ' 99, then 100 for the seeded class, then 101 for the class registered on screen: codes
        ' keep counting past two digits.
        Assert.Equal("101", Seed.Last("SELECT 契約書種別コード FROM M_契約書種別 WHERE 契約書種別名称 = '売買'"))
    End Sub

    <Fact>
    Public Sub Modify_Refer_AndDelete()
        Seed.ContractClass("業務委託")
        Ui.Run(Sub()
                   Dim list = Open_List()
                   Ui.Click(list.btnSearch)
                   Ui.WaitUntil(Function() list.DataGridView1.RowCount = 1)
                   Ui.Click(list.btnModify)
                   Dim frm = Ui.WaitFor(Of frmContractClassModify)()
                   Ui.Do(Sub() frm.txtNameKanji.Text = "秘密保持")
                   Ui.Click(frm.btnCommit)
                   Ui.WaitUntil(Function() frm.IsDisposed)
                   ' The list's current row is still the modified class, so refer shows its new
                   ' name.
                   Ui.Click(list.btnRefer)
                   Dim refer = Ui.WaitFor(Of frmContractClassRefer)()
                   Assert.Equal("秘密保持", Ui.Do(Function() refer.txtNameKanji.Text))
                   Ui.Click(list.btnDelete)
                   Ui.WaitUntil(Function() list.DataGridView1.RowCount = 0)
                   Assert.Equal("1", Seed.Last("SELECT 削除フラグ FROM M_契約書種別"))
               End Sub)
    End Sub

    <Fact>
    Public Sub ContractCombos_ShowCodeAndName_AndLeaveOutDeletedClasses()
        Seed.ContractClass("業務委託")
        ' The second class takes code 02 and is deleted directly through DbContractClass before
        ' any screen opens.
        DbContractClass.Delete(Seed.ContractClass("秘密保持"))
        Ui.Run(Sub()
                   Dim menu = Ui.Start_Menu()
                   Ui.Click(menu.btnAgreement)
                   Dim list = Ui.WaitFor(Of frmAgreementList)()
                   Ui.Click(list.btnRegister)
                   Dim frm = Ui.WaitFor(Of frmAgreementRegister)()
                   ' Each combo item is a DataRowView whose disp column joins code and name with a
                   ' colon. Only 01 appears because deleted classes are left out.
                   Assert.Equal({"01:業務委託"}, Ui.Do(Function() frm.cmbClass.Items.Cast(Of DataRowView).Select(Function(r) r("disp").ToString).ToArray))
                   ' The order-type combo lists these three codes in code order with nothing
                   ' seeded for them.
                   Assert.Equal({"01:受注", "02:発注", "03:その他"}, Ui.Do(Function() frm.cmbOrderType.Items.Cast(Of DataRowView).Select(Function(r) r("disp").ToString).ToArray))
               End Sub)
    End Sub

End Class
