''' <summary>契約（frmAgreementList とその画面）</summary>
Public Class AgreementTests

    Private ReadOnly _class As String
    Private ReadOnly _own As String
    Private ReadOnly _partner As String

    Public Sub New()
        TestDb.Reset()
        _class = Seed.ContractClass("業務委託")
        _own = Seed.Customer("自社株式会社", "ジシャ", own:=True)
        _partner = Seed.Customer("山田商事", "ヤマダショウジ")
    End Sub

    Private Function Open_List() As frmAgreementList
        Dim menu = Ui.Start_Menu()
        Ui.Click(menu.btnAgreement)
        Return Ui.WaitFor(Of frmAgreementList)()
    End Function

    ''' <summary>登録画面の必須項目を埋める</summary>
    Private Sub Fill(ByVal frm As frmAgreementRegister, ByVal executed As Date)
        Ui.Do(Sub()
                  frm.txtDocName.Text = "業務委託契約書"
                  frm.txtTitle.Text = "システム保守"
                  frm.cmbClass.SelectedIndex = 0
                  frm.cmbOrderType.SelectedIndex = 0
                  frm.txtCstOwnCode.Text = _own
                  frm.txtCstOwnName.Text = "自社株式会社"
                  frm.txtCstPrtCode1.Text = _partner
                  frm.txtCstPrtName1.Text = "山田商事"
                  frm.ndtpExecution.Value = executed
                  frm.ndtpTermStart.Value = executed
              End Sub)
    End Sub

    <Fact>
    Public Sub Register_NumbersByExecutionDate_WithRelatedContractAndAttachedFile()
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
                   Ui.WaitUntil(Function() search.DataGridView1.RowCount = 1)
                   Ui.Click(search.btnDecide)
                   Ui.WaitUntil(Function() frm.cmbRelationship.Items.Count = 1)
                   ' ファイルを添付する
                   Ui.SaveFileName = attached
                   Ui.Click(frm.btnSelectFile)
                   Ui.WaitUntil(Function() frm.lvFileList.Items.Count = 1)
                   Ui.Click(frm.btnCommit)
                   Assert.Contains("契約書番号は[2012-0601-002]です。", Ui.WaitMessage(2))
                   Ui.WaitUntil(Function() frm.IsDisposed)
               End Sub)
        Assert.Equal("2012-0601-001", Seed.Last("SELECT 契約書番号１ || 契約書番号２ FROM T_契約関連付け").Substring(13))
        Assert.Equal("", Seed.Last("SELECT 契約期間終了日 FROM T_契約 WHERE 契約書番号 = '2012-0601-002'"))
        Dim saved = IO.Path.Combine(New FilesAgreement().Get_SavePath("2012-0601-002"), "添付テスト.txt")
        Assert.True(IO.File.Exists(saved))
    End Sub

End Class
