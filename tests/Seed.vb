''' <summary>テストの前提となるデータを、プログラムのデータベース処理（Db*）で登録する</summary>
Public Module Seed

    Public Function Customer(ByVal name As String, ByVal kana As String, Optional ByVal own As Boolean = False, Optional ByVal deleted As Boolean = False) As String
        ' An own company is stored as own 1 and partner 0, any other customer as partner 1 and own
        ' 0, so each seeded customer shows under exactly one display flag.
        Dim c As New DbCustomer.CustomerColumns With {.NameKanji = name, .NameKana = kana, .OwnCompanyFlag = If(own, "1", "0"), .PartnerCompanyFlag = If(own, "0", "1"), .DelFlag = If(deleted, "1", "0")}
        Assert.True(DbCustomer.Insert(c))
        ' Insert fills in Code on the columns object, which is how callers get codes such as
        ' 10000.
        Return c.Code
    End Function

    Public Function Charge(ByVal name As String, ByVal kana As String, ByVal customer As String, Optional ByVal deleted As Boolean = False) As String
        ' Tel and EMail are set to empty strings rather than left unset.
        Dim c As New DbCharge.ChargeColumns With {.NameKanji = name, .NameKana = kana, .CustomerCode = customer, .Tel = "", .EMail = "", .DelFlag = If(deleted, "1", "0")}
        Assert.True(DbCharge.Insert(c))
        Return c.Code
    End Function

    Public Function ContractClass(ByVal name As String) As String
        Dim c As New DbContractClass.ContractClassColumns With {.ClassName = name, .DelFlag = "0"}
        Assert.True(DbContractClass.Insert(c))
        ' The code is read back as the table's highest code instead of from the columns object.
        Return Last("SELECT MAX(契約書種別コード) FROM M_契約書種別")
    End Function

    ''' <summary>契約を登録し、契約書番号を返す</summary>
    Public Function Agreement(ByVal title As String, ByVal executed As Date, ByVal classCode As String, ByVal own As String, ByVal partner As String,
                              Optional ByVal orderType As String = "01", Optional ByVal related As String() = Nothing) As String
        Dim h As New DbAgreement.HeaderColumns With {
            .DocumentName = title & "契約書", .Title = title, .ClassCode = classCode, .OrderTypeCode = orderType,
            .OwnCustomerCode = own, .PartnerCustomerCode1 = partner, .ExecutionDate = executed, .ContractTermStart = executed,
            .DelFlag = "0"}
        ' A missing list becomes an empty one, and each related number is wrapped in its own
        ' relationship row.
        Dim r = If(related, New String() {}).Select(Function(n) New DbAgreement.RelationshipColumns With {.RelationshipNumber = n}).ToArray
        Assert.True(DbAgreement.Insert(h, r))
        ' Insert assigns the agreement number, for example 2012-0601-001 for a contract executed
        ' on 2012-06-01.
        Return h.AgreementNumber
    End Function

    ''' <summary>テスト用データベースで SQL を一つ実行する（画面では作れない状態を作る）</summary>
    Public Sub Execute(ByVal sql As String)
        ' Opens its own connection for each call and closes it when done.
        Using odw As New OleDbWrapper_for_Jet
            odw.Execute(sql)
        End Using
    End Sub

    ''' <summary>テスト用データベースの値を一つ読む</summary>
    Public Function Last(ByVal sql As String) As String
        Using odw As New OleDbWrapper_for_Jet
            Dim dt = odw.Fill(sql)
            ' Returns an empty string when the query gives no rows, and otherwise the first column
            ' of the first row as text.
            Return If(dt.Rows.Count = 0, "", dt.Rows(0)(0).ToString)
        End Using
    End Function

End Module
