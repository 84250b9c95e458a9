Public Class CustomerTests

    Public Sub New()
        TestDb.Reset()
    End Sub

    <Fact>
    Public Sub Register_FromMenu_StoresCustomerAndListsIt()
        Ui.Run(Sub()
                   Dim menu = Ui.Start_Menu()
                   Ui.Click(menu.btnCustomer)
                   Dim list = Ui.WaitFor(Of frmCustomerList)()
                   Ui.Click(list.btnRegister)
                   Dim frm = Ui.WaitFor(Of frmCustomerRegister)()
                   Ui.Do(Sub()
                             frm.txtNameKanji.Text = "テスト商事"
                             frm.txtNameKana.Text = "テストショウジ"
                         End Sub)
                   Ui.Click(frm.btnCommit)
                   Ui.WaitUntil(Function() list.DataGridView1.RowCount = 1)
                   Assert.Equal("保存しました。", Ui.Messages.Last)
               End Sub)
    End Sub

End Class
