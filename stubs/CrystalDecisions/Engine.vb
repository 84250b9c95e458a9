' Crystal Reports の代替（スタブ）。レポートエンジンとレンダラーは再現しない。
' ReportDocument は SetDataSource で渡された DataSet を保持し、CrystalReportViewer がそれを表示する。
Namespace CrystalDecisions.CrystalReports.Engine

    ''' <summary>レポート（SetDataSource で渡されたデータを保持する）</summary>
    Public Class ReportDocument
        Inherits System.ComponentModel.Component

        Private _data As DataSet
        Private ReadOnly _definition As New ReportDefinition

        ''' <summary>レポートのデータを設定します</summary>
        Public Sub SetDataSource(ByVal dataSet As DataSet)
            ' This only keeps the data set for the viewer stub. Crystal's ReportDocument needs a
            ' loaded report and binds the data to it.
            Me._data = dataSet
        End Sub

        ''' <summary>SetDataSource で渡されたデータ（ビューアが表示する）</summary>
        Friend ReadOnly Property Data As DataSet
            Get
                Return Me._data
            End Get
        End Property

        Public ReadOnly Property ReportDefinition As ReportDefinition
            Get
                Return Me._definition
            End Get
        End Property

    End Class

    ''' <summary>埋め込みレポート定義を持つレポートの基底クラス</summary>
    Public Class ReportClass
        Inherits ReportDocument

        Public Overridable Property ResourceName As String
        Public Overridable Property NewGenerator As Boolean
        Public Overridable Property FullResourceName As String

    End Class

    ''' <summary>レポート定義（セクションの一覧）</summary>
    Public Class ReportDefinition
        ''' <summary>
        ''' Always empty here, because no report definition is loaded.
        ''' </summary>
        Public ReadOnly Property Sections As New List(Of Section)
    End Class

    ''' <summary>レポートのセクション</summary>
    Public Class Section
    End Class

End Namespace

Namespace CrystalDecisions.ReportSource

    ''' <summary>キャッシュ可能なレポート</summary>
    Public Interface ICachedReport
        Property IsCacheable As Boolean
        Property ShareDBLogonInfo As Boolean
        Property CacheTimeOut As TimeSpan
        Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String
    End Interface

    Public NotInheritable Class CachedReportConstants
        Public Shared ReadOnly DEFAULT_TIMEOUT As TimeSpan = TimeSpan.FromMinutes(10)
    End Class

End Namespace

Namespace CrystalDecisions.Shared

    Public Class RequestContext
    End Class

    Public Class ExportOptions
    End Class

End Namespace
