Imports CrystalDecisions.Windows.Forms

''' <summary>帳票（契約一覧・契約書・関連契約一覧）と関連契約一覧画面</summary>
Public Class ReportTests

    ''' <summary>
    ''' The agreement numbers returned by Seed, with the four order contracts first and the one
    ''' received contract last.
    ''' </summary>
    Private ReadOnly _numbers As New List(Of String)

    ''' <summary>
    ''' Each test gets four order contracts, 2012-05-01 to 05-04, and one received contract on
    ''' 2012-06-01 that is related to all four. That makes five list rows and four relationship
    ''' pairs.
    ''' </summary>
    Public Sub New()
        TestDb.Reset()
        Dim cls = Seed.ContractClass("業務委託")
        Dim own = Seed.Customer("自社株式会社", "ジシャ", own:=True)
        Dim partner = Seed.Customer("山田商事", "ヤマダショウジ")
        ' 発注 4 件と、それらすべてに関連付けた受注 1 件
        For i = 1 To 4
            _numbers.Add(Seed.Agreement("発注" & i, New Date(2012, 5, i), cls, own, partner, orderType:="02"))
        Next
        ' ToArray copies the four numbers before the fifth is added, so the received contract is
        ' not related to itself.
        _numbers.Add(Seed.Agreement("受注", New Date(2012, 6, 1), cls, own, partner, related:=_numbers.ToArray))
    End Sub

    Private Function Open_List() As frmAgreementList
        Dim menu = Ui.Start_Menu()
        Ui.Click(menu.btnAgreement)
        Dim list = Ui.WaitFor(Of frmAgreementList)()
        Ui.Click(list.btnSearch)
        ' Open_List also runs the search and waits for all five seeded contracts.
        Ui.WaitUntil(Function() list.DataGridView1.RowCount = 5)
        Return list
    End Function

    ''' <summary>プレビューに表示されたテーブル（名前と行）</summary>
    Private Function Preview() As Dictionary(Of String, DataGridView)
        Dim frm = Ui.WaitFor(Of frmReportViewer)()
        Return Ui.Do(Function()
                         ' Reads the viewer's first child as a TabControl with one page per table,
                         ' each page holding a DataGridView as its first control, keyed by page
                         ' text. Two pages with the same text would make ToDictionary throw.
                         Dim tabs = CType(frm.CrystalReportViewer1.Controls(0), TabControl)
                         Return tabs.TabPages.Cast(Of TabPage).ToDictionary(Function(p) p.Text, Function(p) CType(p.Controls(0), DataGridView))
                     End Function)
    End Function

    <Fact>
    Public Sub AgreementList_PreviewsTheListedRows()
        Ui.Run(Sub()
                   Dim list = Open_List()
                   Ui.Click(list.btnOutputList)
                   Dim tables = Preview()
                   Assert.Equal(5, Ui.Do(Function() tables("W_契約一覧表").RowCount))
               End Sub)
    End Sub

    <Fact>
    Public Sub AgreementReport_PreviewsOneContractWithUpToThreeRelatedNumbers()
        Ui.Run(Sub()
                   Dim list = Open_List()
                   ' Row 0 is the received contract dated 2012-06-01, as the number asserted below
                   ' shows.
                   Ui.Do(Sub() list.DataGridView1.CurrentCell = list.DataGridView1(1, 0))
                   Ui.Click(list.btnOutputDetail)
                   Dim grid = Preview()("W_契約書")
                   Assert.Equal(1, Ui.Do(Function() grid.RowCount))
                   Assert.Equal("2012-0601-001", Ui.Do(Function() grid("契約書番号", 0).Value.ToString))
                   ' Four related numbers are shown as three joined by ", " plus "他1件" for the
                   ' rest, so the split gives 4 parts.
                   Dim related = Ui.Do(Function() grid("関連契約番号", 0).Value.ToString).Split({", "}, StringSplitOptions.None)
                   Assert.Equal(4, related.Length)
                   Assert.Equal("他1件", related(3))
                   ' Only membership is checked, because which three of the four related numbers
                   ' are shown is not fixed.
                   Assert.Subset(New HashSet(Of String)(_numbers), New HashSet(Of String)(related.Take(3)))
               End Sub)
    End Sub

    <Fact>
    Public Sub Relationship_FromTheContractList_ListsTheContractsPairs_AndPrintsThem()
        Ui.Run(Sub()
                   Dim list = Open_List()
                   Ui.Do(Sub() list.DataGridView1.CurrentCell = list.DataGridView1(1, 0))
                   Ui.Click(list.btnReferRelationship)
                   Dim frm = Ui.WaitFor(Of frmRelationshipList)()
                   ' One pair for each contract related to the received one.
                   Assert.Equal(4, Ui.Do(Function() frm.GcMultiRow1.RowCount))
                   Assert.Equal("2012-0601-001", Ui.Do(Function() frm.GcMultiRow1.GetDisplayText(0, "tbc契約番号1")))
                   Ui.Click(frm.btnOutputList)
                   Dim tables = Preview()
                   Assert.Equal(1, Ui.Do(Function() tables("W_関連契約一覧表").RowCount))
                   ' The first table has the selected contract once; the second has its four
                   ' pairs.
                   Assert.Equal(4, Ui.Do(Function() tables("W_関連契約一覧表2").RowCount))
               End Sub)
    End Sub

    <Fact>
    Public Sub Relationship_FromTheMenu_SearchesBothSides_OpensEitherContract_AndWritesCsv()
        Dim path = IO.Path.Combine(IO.Path.GetTempPath, "relationship.csv")
        IO.File.Delete(path)
        Ui.Run(Sub()
                   Dim menu = Ui.Start_Menu()
                   Ui.Click(menu.btnRelationship)
                   Dim frm = Ui.WaitFor(Of frmRelationshipList)()
                   ' Picks the first order type, without which the search is refused, as checked
                   ' at the end.
                   Ui.Do(Sub() frm.cmbOrderType.SelectedIndex = 0)
                   Ui.Click(frm.btnSearch)
                   Ui.WaitUntil(Function() frm.GcMultiRow1.RowCount = 4)
                   ' 行の照会ボタンはその側の契約を開く
                   Ui.Do(Sub() frm.GcMultiRow1.Controls(0).Focus())
                   Ui.ClickCell(frm.GcMultiRow1, 0, "bc照会2")
                   Dim refer = Ui.WaitFor(Of frmAgreementRefer)()
                   ' The 2 button opens the contract on the second side of the pair, so the refer
                   ' form shows that side's number.
                   Assert.Equal(Ui.Do(Function() frm.GcMultiRow1.GetDisplayText(0, "tbc契約番号2")), Ui.Do(Function() refer.txtCode.Text))
                   Ui.SaveFileName = path
                   Ui.Click(frm.btnOutputCsv)
                   Ui.WaitMessage("CSVファイルを出力しました。")
                   ' Clearing the order type makes the next search stop with the selection
                   ' message.
                   Ui.Do(Sub() frm.cmbOrderType.SelectedIndex = -1)
                   Ui.Click(frm.btnSearch)
                   Ui.WaitMessage("受発注区分を選択してください。")
               End Sub)
        ' Five lines for the four listed pairs, so one line more than the rows.
        Assert.Equal(5, IO.File.ReadAllLines(path, Text.Encoding.GetEncoding("Shift_JIS")).Length)
    End Sub

    <Fact>
    Public Sub AgreementReport_OfAContractNoLongerStored_SaysThereIsNoData()
        Ui.Run(Sub()
                   Dim list = Open_List()
                   ' Deletes every contract after the list is filled, so the grid still has rows
                   ' but the detail report finds nothing.
                   Using odw As New OleDbWrapper_for_Jet
                       odw.Execute("DELETE FROM T_契約")
                   End Using
                   Ui.Click(list.btnOutputDetail)
                   Ui.WaitMessage("対象データがありません。処理を中断しました。")
               End Sub)
    End Sub

    <Fact>
    Public Sub Help_OpensTheVersionInformation()
        Ui.Run(Sub()
                   Dim menu = Ui.Start_Menu()
                   ' The version entry is a menu item, clicked with PerformClick inside Ui.Start.
                   Ui.Start(Sub() menu.tsmiVersion.PerformClick())
                   Ui.WaitFor(Of frmAbout)()
               End Sub)
    End Sub

End Class
