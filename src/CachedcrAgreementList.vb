''' <summary>
''' Cache-aware source for crAgreementList. The report viewer calls CreateReport whenever it needs a
''' report instance.
''' </summary>
<ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedcrAgreementList
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport
Private mIsCacheable As Boolean = True
Private mShareDBLogonInfo As Boolean = False
Private mCacheTimeOut As TimeSpan = CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT

Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
Get
	Return mIsCacheable
End Get
Set(ByVal Value As Boolean)
	mIsCacheable = value
End Set
End Property

Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
    Get
      Return mShareDBLogonInfo
    End Get
    Set
        mShareDBLogonInfo = value
    End Set
End Property

Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
Get
	Return mCacheTimeOut
End Get
Set(ByVal Value As TimeSpan)
	' VB names are case-insensitive, so mCacheTimeout here is the same field as mCacheTimeOut.
	mCacheTimeout = value
End Set
End Property

Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
Dim rpt As crAgreementList
rpt = New crAgreementList
' The new report gets this component's Site, so it belongs to the same container as the wrapper.
rpt.Site = Site
Return rpt
End Function

Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
Dim key As String
' The default key is generated based on RecordSelectionFormula, GroupSelectionFormula, SavedDataSelectionFormula, SortFields and parameter field values.
' This is appropriate for most cases and you can customize the behavior by returning your own string here. (default implementation returns null)
key = Nothing
' Nothing leaves the cache key to the default built from formulas, sort fields and parameters.
Return key
End Function
End Class
