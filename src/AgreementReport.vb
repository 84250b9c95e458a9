' Builds the printable agreement report for one agreement number, and defines the Crystal report
' class and cached wrapper that render it. BaseReport.Output calls Create, which fills a single
' typed table named W_契約書 from the header query, records its row count through SetOutputCount, and
' wraps the table in a DataSet. SetReport then binds that DataSet to a new crAgreementReport and
' stores it as RptSource for the viewer. Create must set the count because Output checks
' OutputCount right after Create returns. Both database queries use the AgreementNumber fixed at
' construction.
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Public Class AgreementReport
    Inherits BaseReport

    ''' <summary>
    ''' Set once in the constructor and passed unchanged to both DbAgreement queries.
    ''' </summary>
    Private Property AgreementNumber As String

    ''' <summary>
    ''' The base constructor keeps frm for the wait form and stamps ReportNumber with the
    ''' construction time.
    ''' </summary>
    Public Sub New(ByRef frm As Form, ByVal agreement_number As String)
        MyBase.New(frm)

        Me.AgreementNumber = agreement_number

    End Sub
    ''' <summary>
    ''' Output stores the returned DataSet as OutputData. When the header query returns no rows, the
    ''' count is 0, so Output shows its no-data message and never reaches SetReport.
    ''' </summary>
    Protected Overrides Function Create() As System.Data.DataSet
        Dim dt As DataSetReport.W_契約書DataTable

        dt = Me.Create_Header
        ' The table name is set before the table goes into the DataSet, so the table carries this
        ' name when SetDataSource binds it.
        dt.TableName = "W_契約書"
        Me.SetOutputCount(dt.Rows.Count)

        Dim ds As New DataSet
        ds.Tables.Add(dt)

        Return ds
    End Function

    ''' <summary>
    ''' Produces one output row per header row for the agreement number, copying fields by column
    ''' name. A column name missing from the query result makes Item throw.
    ''' </summary>
    Private Function Create_Header() As DataSetReport.W_契約書DataTable

        Dim dt As New DataSetReport.W_契約書DataTable
        Dim dt_com As DataTable
        Dim dt_relation As DataTable

        dt_com = DbAgreement.Get_ForReport_Header(Me.AgreementNumber)

        For Each dr_com As DataRow In dt_com.Rows
            Dim row As DataRow
            row = dt.NewRow

            ' Every row gets the same ReportNumber, the timestamp fixed when this object was
            ' constructed.
            row.Item("印刷番号") = Me.ReportNumber

            row.Item("契約書番号") = dr_com.Item("契約書番号")

            '関連契約番号リスト
            dt_relation = DbAgreement.Get_ForReport_Relationship(Me.AgreementNumber)

            ' The relation query runs once per header row with the same AgreementNumber, so every
            ' row gets the same joined list.
            Dim Sb As New System.Text.StringBuilder(100)

            ' Joins at most three related numbers with ", " and then appends ", 他N件", where N =
            ' total - 3. With five rows A to E the result is "A, B, C, 他2件". With exactly three
            ' rows the result is "A, B, C" with no suffix, and with none it is an empty string.
            For row_num As Int32 = 0 To dt_relation.Rows.Count - 1
                ' This test is reached only on the fourth iteration; Exit For stops the loop right
                ' after the remaining count is appended.
                If row_num >= 3 Then
                    Sb.Append(String.Format(", 他{0}件", dt_relation.Rows.Count - 3))
                    Exit For
                End If

                ' The separator goes before every number except the first.
                If row_num >= 1 Then
                    Sb.Append(", ")
                End If

                Sb.Append(dt_relation.Rows(row_num).Item("関連契約番号").ToString)
            Next

            row.Item("関連契約番号") = Sb.ToString

            row.Item("契約書種別コード") = dr_com.Item("契約書種別コード")
            row.Item("契約書種別名称") = dr_com.Item("契約書種別名称")

            row.Item("受発注区分コード") = dr_com.Item("受発注区分コード")
            row.Item("受発注区分名称") = dr_com.Item("受発注区分名称")

            row.Item("契約書名") = dr_com.Item("契約書名")
            row.Item("契約件名") = dr_com.Item("契約件名")

            row.Item("自社コード") = dr_com.Item("自社コード")
            row.Item("自社名") = dr_com.Item("自社名")

            row.Item("取引先コード１") = dr_com.Item("取引先コード１")
            row.Item("取引先名１") = dr_com.Item("取引先名１")

            row.Item("取引先コード２") = dr_com.Item("取引先コード２")
            row.Item("取引先名２") = dr_com.Item("取引先名２")

            row.Item("自社担当者コード") = dr_com.Item("自社担当者コード")
            ' The source column here is 自社担当者名１, while the target column has no suffix.
            row.Item("自社担当者名") = dr_com.Item("自社担当者名１")

            row.Item("取引先担当者コード１") = dr_com.Item("取引先担当者コード１")
            row.Item("取引先担当者名１") = dr_com.Item("取引先担当者名１")

            row.Item("取引先担当者コード２") = dr_com.Item("取引先担当者コード２")
            row.Item("取引先担当者名２") = dr_com.Item("取引先担当者名２")

            '日付はDBNullを設定する。
            If dr_com.Item("契約締結日").ToString.Length = 0 Then
                ' DBNull.Value.ToString returns an empty string, so a null source date takes this
                ' branch as well as an empty one.
                row.Item("契約締結日") = System.DBNull.Value
            Else
                row.Item("契約締結日") = dr_com.Item("契約締結日")
            End If

            '日付はDBNullを設定する。
            If dr_com.Item("契約期間開始日").ToString.Length = 0 Then
                ' Same empty-to-DBNull rule as 契約締結日.
                row.Item("契約期間開始日") = System.DBNull.Value
            Else
                row.Item("契約期間開始日") = dr_com.Item("契約期間開始日")
            End If

            '日付はDBNullを設定する。
            If dr_com.Item("契約期間終了日").ToString.Length = 0 Then
                ' Same empty-to-DBNull rule as 契約締結日.
                row.Item("契約期間終了日") = System.DBNull.Value
            Else
                row.Item("契約期間終了日") = dr_com.Item("契約期間終了日")
            End If

            row.Item("委託料内容１") = dr_com.Item("委託料内容１")
            row.Item("委託料内容２") = dr_com.Item("委託料内容２")

            row.Item("諸費用１") = dr_com.Item("諸費用１")
            row.Item("諸費用２") = dr_com.Item("諸費用２")

            row.Item("締日") = dr_com.Item("締日")
            row.Item("支払日") = dr_com.Item("支払日")
            row.Item("請求期限日") = dr_com.Item("請求期限日")

            row.Item("備考") = dr_com.Item("備考")

            ' The row is added only after every field is filled.
            dt.Rows.Add(row)
        Next

        Return dt
    End Function

    ''' <summary>
    ''' Runs only after Output has found a nonzero count. The layout instance created here, bound to
    ''' OutputData, is what ShowViewer later hands to the viewer control.
    ''' </summary>
    Protected Overrides Sub SetReport()
        Dim Report As New crAgreementReport
        Report.SetDataSource(Me.OutputData)
        Me.RptSource = Report
    End Sub

    ''' <summary>
    ''' Rows.Count is an Int32 that widens to Long here. Output reads this value to decide whether
    ''' to show anything.
    ''' </summary>
    Protected Overrides Sub SetOutputCount(ByVal cnt As Long)
        Me.OutputCount = cnt
    End Sub

End Class

''' <summary>
''' Crystal report class for the agreement layout. Its resource-name properties identify the
''' embedded .rpt, and their setters discard any assignment, so the names stay fixed.
''' </summary>
Public Class crAgreementReport
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "crAgreementReport.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Returns True unconditionally; assignments are ignored.
    ''' </summary>
    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            ' The full name carries the 契約書管理S prefix before the file name and has to match the
            ' embedded resource's manifest name.
            Return "契約書管理S.crAgreementReport.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' These accessors index ReportDefinition.Sections by position 0 to 6, and the names do not
    ''' follow that order (GroupHeaderSection1 is index 2). Reordering sections in the layout
    ''' changes what each property returns.
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    <Browsable(False)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    <Browsable(False)> _
    Public ReadOnly Property GroupHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    <Browsable(False)> _
    Public ReadOnly Property GroupFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    <Browsable(False)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

End Class

''' <summary>
''' ICachedReport wrapper for crAgreementReport. By default it is cacheable, does not share database
''' logon info, and uses the library's default timeout.
''' </summary>
<ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedcrAgreementReport
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport
    Private mIsCacheable As Boolean = True
    Private mShareDBLogonInfo As Boolean = False
    Private mCacheTimeOut As TimeSpan = CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT

    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return mIsCacheable
        End Get
        Set(ByVal value As Boolean)
            mIsCacheable = value
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return mShareDBLogonInfo
        End Get
        Set(ByVal value As Boolean)
            mShareDBLogonInfo = value
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return mCacheTimeOut
        End Get
        Set(ByVal value As TimeSpan)
            mCacheTimeout = value
        End Set
    End Property

    ''' <summary>
    ''' Each call builds a fresh report instance that shares this component's Site.
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As crAgreementReport
        rpt = New crAgreementReport
        rpt.Site = Me.Site
        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String
        ' The default key is generated based on RecordSelectionFormula, GroupSelectionFormula, SavedDataSelectionFormula, SortFields and parameter field values.
        ' This is appropriate for most cases and you can customize the behavior by returning your own string here. (default implementation returns null)
        key = Nothing
        Return key
    End Function

End Class
