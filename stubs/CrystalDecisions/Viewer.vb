' Crystal Reports のビューアの代替（スタブ）。レポートを描画せず、
' レポートに渡された DataSet の各テーブルを、テーブル名のタブに一覧で表示する。
Namespace CrystalDecisions.Windows.Forms

    Public Enum ToolPanelViewType
        None = 0
    End Enum

    ''' <summary>プレビュー（レポートのデータを表示する）</summary>
    Public Class CrystalReportViewer
        Inherits UserControl

        Private ReadOnly _tabs As New TabControl With {.Dock = DockStyle.Fill}
        Private _source As Object

        Public Property ActiveViewIndex As Integer
        Public Property DisplayBackgroundEdge As Boolean
        Public Property EnableDrillDown As Boolean
        Public Property ShowCloseButton As Boolean
        Public Property ShowGroupTreeButton As Boolean
        Public Property ShowLogo As Boolean
        Public Property ShowParameterPanelButton As Boolean
        Public Property ShowRefreshButton As Boolean
        Public Property ShowTextSearchButton As Boolean
        Public Property ToolPanelView As ToolPanelViewType

        Public Sub New()
            Me.Controls.Add(Me._tabs)
        End Sub

        ''' <summary>表示するレポート</summary>
        Public Property ReportSource As Object
            Get
                Return Me._source
            End Get
            Set(ByVal value As Object)
                Me._source = value
                Me._tabs.TabPages.Clear()
                ' Only a ReportDocument with data shows anything. A report file path, which
                ' Crystal's viewer accepts, leaves this viewer blank.
                Dim rpt = TryCast(value, CrystalDecisions.CrystalReports.Engine.ReportDocument)
                If rpt Is Nothing OrElse rpt.Data Is Nothing Then Return
                For Each table As DataTable In rpt.Data.Tables
                    Dim page As New TabPage(table.TableName)
                    page.Controls.Add(New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .DataSource = table})
                    Me._tabs.TabPages.Add(page)
                Next
            End Set
        End Property

    End Class

End Namespace
