''' <summary>
''' Turns the rows shown in a MultiRow grid into report data for a list of related contracts, then
''' binds that data to the crRelationshipList report. The constructor stores the grid and the search
''' conditions. Create calls Create_Detail to fill two tables: a header table with one row per
''' contract 1 and the search conditions, and a detail table with one row per related contract 2.
''' Create then records the header row count and puts both tables into one DataSet. SetReport binds
''' the base class's OutputData to a new report instance and hands it to RptSource.
''' </summary>
Public Class RelationshipList
    Inherits 契約書管理S.BaseReport

    ''' <summary>
    ''' Grid read row by row in Create_Detail; it is set only in the constructor.
    ''' </summary>
    Private Property Gmr As GrapeCity.Win.MultiRow.GcMultiRow
    Public Property OwnCode As String = ""
    Public Property CustomerCode As String = ""
    Public Property OrderTypeCode As String = ""
    Public Property TermStart_From As String = ""
    Public Property TermStart_To As String = ""
    Public Property TermFinish_From As String = ""
    Public Property TermFinish_To As String = ""
    Public Property DisplayTypeCode As Integer = 0
    Public Property CallForm As Declaration.enCALLFORM
    Public Property AgreementNumber As String = ""

    Public Sub New(ByRef frm As Form, _
                   ByRef gcm As GrapeCity.Win.MultiRow.GcMultiRow, _
                   ByVal display_type_code As Integer, _
                   ByVal order_type_code As String, _
                   ByVal termstart_from As String, _
                   ByVal termstart_to As String, _
                   ByVal termfinish_from As String, _
                   ByVal termfinish_to As String, _
                   ByVal own_customer_code As String, _
                   ByVal partner_customer_code As String, _
                   ByVal call_form As Declaration.enCALLFORM, _
                   ByVal agreement As String)

        MyBase.New(frm)
        Gmr = gcm
        Me.DisplayTypeCode = display_type_code
        Me.OrderTypeCode = order_type_code
        ' The own-customer and partner-customer arguments go to OwnCode and CustomerCode
        ' respectively and are printed as conditions 4 and 5.
        Me.OwnCode = own_customer_code
        Me.CustomerCode = partner_customer_code
        Me.TermStart_From = termstart_from
        Me.TermStart_To = termstart_to
        Me.TermFinish_From = termfinish_from
        Me.TermFinish_To = termfinish_to
        Me.CallForm = call_form
        Me.AgreementNumber = agreement
    End Sub

    Protected Overrides Function Create() As System.Data.DataSet

        ' Each table's name is set explicitly before it is added, so the DataSet holds the tables
        ' under these names.
        Dim rptDataSet As New DataSetReport.W_関連契約一覧表DataTable
        rptDataSet.TableName = "W_関連契約一覧表"
        Dim rptDataSet2 As New DataSetReport.W_関連契約一覧表2DataTable
        rptDataSet2.TableName = "W_関連契約一覧表2"

        '帳票データを生成
        Create_Detail(rptDataSet, rptDataSet2)

        '帳票出力件数設定
        Me.SetOutputCount(rptDataSet.Rows.Count)

        ' The output count is the header row count, not the grid row count, so grid rows that
        ' share a contract 1 number count once.
        Dim newData As New System.Data.DataSet
        '生成したデータを統合
        newData.Tables.Add(rptDataSet)
        newData.Tables.Add(rptDataSet2)

        Return newData
    End Function

    ''' <summary>
    ''' Header rows in dt1 are grouped only by consecutive equal contract 1 numbers, so grouping
    ''' depends on grid order. For example, numbers A, A, B, A give dt1 three rows (A, B, A) and dt2
    ''' four rows.
    ''' </summary>
    Protected Sub Create_Detail(ByRef dt1 As DataSetReport.W_関連契約一覧表DataTable, _
                                ByRef dt2 As DataSetReport.W_関連契約一覧表2DataTable)

        Dim dr1 As System.Data.DataRow, dr2 As System.Data.DataRow
        Dim wstr_number As String
        Dim i As Integer
        Dim display_type_name As String
        Dim termstart_name As String
        Dim termfinish_name As String

        '表示対象状態条件名称を取得
        display_type_name = "受発注のみ表示"
        ' Only code 2 selects "全て表示". Every other value, including the default 0, keeps "受発注のみ表示".
        Select Case DisplayTypeCode
            Case 2
                display_type_name = "全て表示"
        End Select
        '契約開始期間名称を取得
        termstart_name = TermStart_From
        ' If the start is blank, the label is the start text itself and the end is ignored. If the
        ' start is X and the end is blank, the label becomes "X ～ ".
        If TermStart_From.Trim.Length > 0 Then
            termstart_name = String.Format("{0} ～ {1}", TermStart_From, TermStart_To)
        End If
        '契約終了期間名称を取得
        termfinish_name = TermFinish_From
        If TermFinish_From.Trim.Length > 0 Then
            termfinish_name = String.Format("{0} ～ {1}", TermFinish_From, TermFinish_To)
        End If

        ' Starting empty means that grid rows with an empty contract 1 number at the top never get
        ' a header row.
        wstr_number = ""
        For i = 0 To Gmr.Rows.Count - 1
            If wstr_number <> Gmr.GetDisplayText(i, "tbc契約番号1") Then
                dr1 = dt1.NewRow
                dr1.Item("印刷番号") = Me.ReportNumber
                dr1.Item("条件1") = display_type_name
                dr1.Item("条件2") = Me.OrderTypeCode
                dr1.Item("条件3") = Me.AgreementNumber
                dr1.Item("条件4") = Me.OwnCode
                dr1.Item("条件5") = Me.CustomerCode
                dr1.Item("条件6") = termstart_name
                dr1.Item("条件7") = termfinish_name
                ' The caller form enum is stored as the text of its integer value.
                dr1.Item("条件8") = Conv.Integer_To_String(CInt(Me.CallForm))
                '契約１
                dr1.Item("契約1_契約書番号") = Gmr.GetDisplayText(i, "tbc契約番号1")
                dr1.Item("契約1_契約書種別名称") = Gmr.GetDisplayText(i, "tbc契約書種別1")
                dr1.Item("契約1_受発注区分名称") = Gmr.GetDisplayText(i, "tbc受発注区分1")
                dr1.Item("契約1_契約件名") = Gmr.GetDisplayText(i, "tbc件名1")
                dr1.Item("契約1_取引先名１") = Gmr.GetDisplayText(i, "tbc取引先11")
                ' Empty display text becomes DBNull, so the date columns are null rather than
                ' empty strings.
                If Gmr.GetDisplayText(i, "tbc契約締結日1").Length = 0 Then
                    dr1.Item("契約1_契約締結日") = DBNull.Value
                Else
                    dr1.Item("契約1_契約締結日") = Gmr.GetDisplayText(i, "tbc契約締結日1")
                End If
                If Gmr.GetDisplayText(i, "tbc契約期間開始日1").Length = 0 Then
                    dr1.Item("契約1_契約期間開始日") = DBNull.Value
                Else
                    dr1.Item("契約1_契約期間開始日") = Gmr.GetDisplayText(i, "tbc契約期間開始日1")
                End If
                If Gmr.GetDisplayText(i, "tbc契約期間終了日1").Length = 0 Then
                    dr1.Item("契約1_契約期間終了日") = DBNull.Value
                Else
                    dr1.Item("契約1_契約期間終了日") = Gmr.GetDisplayText(i, "tbc契約期間終了日1")
                End If
                dt1.Rows.Add(dr1)
            End If
            ' This is updated on every row, so each row is compared only with the row directly
            ' above it.
            wstr_number = Gmr.GetDisplayText(i, "tbc契約番号1")

            ' Each grid row always yields one detail row. It repeats the contract 1 number, which
            ' links the detail row to its header row.
            dr2 = dt2.NewRow
            dr2.Item("印刷番号") = Me.ReportNumber
            '契約１
            dr2.Item("契約1_契約書番号") = Gmr.GetDisplayText(i, "tbc契約番号1")
            '契約２
            dr2.Item("契約2_契約書番号") = Gmr.GetDisplayText(i, "tbc契約番号2")
            dr2.Item("契約2_契約書種別名称") = Gmr.GetDisplayText(i, "tbc契約書種別2")
            dr2.Item("契約2_受発注区分名称") = Gmr.GetDisplayText(i, "tbc受発注区分2")
            dr2.Item("契約2_契約件名") = Gmr.GetDisplayText(i, "tbc件名2")
            dr2.Item("契約2_取引先名１") = Gmr.GetDisplayText(i, "tbc取引先12")
            If Gmr.GetDisplayText(i, "tbc契約締結日2").Length = 0 Then
                dr2.Item("契約2_契約締結日") = DBNull.Value
            Else
                dr2.Item("契約2_契約締結日") = Gmr.GetDisplayText(i, "tbc契約締結日2")
            End If
            If Gmr.GetDisplayText(i, "tbc契約期間開始日2").Length = 0 Then
                dr2.Item("契約2_契約期間開始日") = DBNull.Value
            Else
                dr2.Item("契約2_契約期間開始日") = Gmr.GetDisplayText(i, "tbc契約期間開始日2")
            End If
            If Gmr.GetDisplayText(i, "tbc契約期間終了日2").Length = 0 Then
                dr2.Item("契約2_契約期間終了日") = DBNull.Value
            Else
                dr2.Item("契約2_契約期間終了日") = Gmr.GetDisplayText(i, "tbc契約期間終了日2")
            End If
            dt2.Rows.Add(dr2)

        Next

    End Sub

    Protected Overrides Sub SetOutputCount(ByVal cnt As Long)
        ' Stores the count on the base class's OutputCount.
        MyBase.OutputCount = cnt
    End Sub

    Protected Overrides Sub SetReport()
        Dim rpt As New crRelationshipList()
        ' OutputData is read from the base class. Its tables must already be filled for the report
        ' to show rows.
        rpt.SetDataSource(OutputData)
        MyBase.RptSource = rpt
    End Sub

End Class
