' Defines the Crystal report class for the relationship list layout and its ICachedReport wrapper.
' crRelationshipList fixes its embedded resource names and exposes its ten layout sections by
' position. CachedcrRelationshipList returns a new crRelationshipList from each CreateReport call
' and holds the caching settings the engine reads. No data is loaded or bound in this file.
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports

''' <summary>
''' Report class whose resource properties are read-only in effect: every setter discards its value.
''' </summary>
Public Class crRelationshipList
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Short resource name of the embedded layout file.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "crRelationshipList.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Always True; assigning a value has no effect.
    ''' </summary>
    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' The full name is the 契約書管理S prefix plus the file name and has to match the embedded
    ''' resource's manifest name.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "契約書管理S.crRelationshipList.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Sections are fetched by index 0 to 9, so the names depend on the layout's section order.
    ''' PageHeaderSection3 is index 3, ahead of PageHeaderSection2 at index 4, and renaming a
    ''' property does not change which section it returns.
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageHeaderSection3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageHeaderSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(8)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(9)
        End Get
    End Property


End Class

''' <summary>
''' Cache wrapper that creates crRelationshipList instances on demand for the Crystal engine.
''' </summary>
<ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedcrRelationshipList
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport
    ''' <summary>
    ''' Caching is on by default.
    ''' </summary>
    Private mIsCacheable As Boolean = True
    ''' <summary>
    ''' By default, cached instances do not share database logon info.
    ''' </summary>
    Private mShareDBLogonInfo As Boolean = False
    ''' <summary>
    ''' The timeout starts at the library's default until it is set.
    ''' </summary>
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

    ''' <summary>
    ''' The setter assigns mCacheTimeOut; VB names are case-insensitive, so mCacheTimeout refers to
    ''' the same field.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return mCacheTimeOut
        End Get
        Set(ByVal value As TimeSpan)
            mCacheTimeout = value
        End Set
    End Property

    ''' <summary>
    ''' Every call returns a new report instance wired to this component's Site, so instances are
    ''' not reused across calls.
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As crRelationshipList
        rpt = New crRelationshipList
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
