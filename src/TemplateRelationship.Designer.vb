<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TemplateRelationship
    ''' <summary> 
    ''' 必要なデザイナー変数です。
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary> 
    ''' 使用されているリソースをすべてクリーンアップします。
    ''' </summary>
    ''' <param name="disposing">マネージ リソースが破棄される場合 true、破棄されない場合は false です。</param>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary> 
    ''' デザイナー サポートに必要なメソッドです。このメソッドの内容を 
    ''' コード エディターで変更しないでください。
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim CellStyle34 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle
        Dim CellStyle35 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TemplateRelationship))
        Dim CellStyle1 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle
        Dim CellStyle24 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle
        Dim CellStyle2 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle
        Dim CellStyle3 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle
        Dim CellStyle16 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle
        Dim CellStyle4 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle
        Dim CellStyle22 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle
        Dim CellStyle5 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle
        Dim CellStyle6 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle
        Dim CellStyle23 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle
        Dim CellStyle7 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle
        Dim CellStyle8 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle
        Dim CellStyle21 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle
        Dim CellStyle20 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle
        Dim CellStyle19 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle
        Dim CellStyle18 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle
        Dim CellStyle15 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle
        Dim BorderClass1 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border
        Dim CellStyle9 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle
        Dim BorderClass2 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border
        Dim CellStyle10 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle
        Dim BorderClass3 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border
        Dim CellStyle11 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle
        Dim BorderClass4 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border
        Dim CellStyle12 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle
        Dim BorderClass5 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border
        Dim CellStyle13 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle
        Dim BorderClass6 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border
        Dim CellStyle14 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle
        Dim BorderClass7 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border
        Me.ColumnHeaderSection1 = New GrapeCity.Win.MultiRow.ColumnHeaderSection()
        Me.CornerHeaderCell1 = New GrapeCity.Win.MultiRow.CornerHeaderCell()
        Me.HeaderCell1 = New GrapeCity.Win.MultiRow.HeaderCell()
        Me.HeaderCell2 = New GrapeCity.Win.MultiRow.HeaderCell()
        Me.chc契約番号1 = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.chc件名1 = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.chc契約締結日1 = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.chc契約期間開始日1 = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.chc契約期間終了日1 = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.chc契約番号2 = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.chc件名2 = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.chc契約締結日2 = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.chc契約期間開始日2 = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.chc契約期間終了日2 = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.chc契約書種別1 = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.chc受発注区分1 = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.chc契約書種別2 = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.chc受発注区分2 = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.chc自社1 = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.chc取引先11 = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.chc取引先21 = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.chc自社2 = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.chc取引先12 = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.chc取引先22 = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.tbc契約番号1 = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.tbc件名1 = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.tbc契約締結日1 = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.tbc契約期間開始日1 = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.tbc契約期間終了日1 = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.tbc契約番号2 = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.tbc件名2 = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.tbc契約締結日2 = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.tbc契約期間開始日2 = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.tbc契約期間終了日2 = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.tbc契約書種別1 = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.tbc受発注区分1 = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.tbc契約書種別2 = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.tbc受発注区分2 = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.tbc自社1 = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.tbc取引先11 = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.tbc取引先21 = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.tbc自社2 = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.tbc取引先12 = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.tbc取引先22 = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.RowHeaderCell1 = New GrapeCity.Win.MultiRow.RowHeaderCell()
        Me.bc変更1 = New GrapeCity.Win.MultiRow.ButtonCell()
        Me.bc照会1 = New GrapeCity.Win.MultiRow.ButtonCell()
        Me.bc変更2 = New GrapeCity.Win.MultiRow.ButtonCell()
        Me.bc照会2 = New GrapeCity.Win.MultiRow.ButtonCell()
        Me.LabelCell1 = New GrapeCity.Win.MultiRow.LabelCell()
        Me.Row.Cells.Add(Me.tbc契約番号1)
        Me.Row.Cells.Add(Me.tbc件名1)
        Me.Row.Cells.Add(Me.tbc契約締結日1)
        Me.Row.Cells.Add(Me.tbc契約期間開始日1)
        Me.Row.Cells.Add(Me.tbc契約期間終了日1)
        Me.Row.Cells.Add(Me.tbc契約番号2)
        Me.Row.Cells.Add(Me.tbc件名2)
        Me.Row.Cells.Add(Me.tbc契約締結日2)
        Me.Row.Cells.Add(Me.tbc契約期間開始日2)
        Me.Row.Cells.Add(Me.tbc契約期間終了日2)
        Me.Row.Cells.Add(Me.tbc契約書種別1)
        Me.Row.Cells.Add(Me.tbc受発注区分1)
        Me.Row.Cells.Add(Me.tbc契約書種別2)
        Me.Row.Cells.Add(Me.tbc受発注区分2)
        Me.Row.Cells.Add(Me.tbc自社1)
        Me.Row.Cells.Add(Me.tbc取引先11)
        Me.Row.Cells.Add(Me.tbc取引先21)
        Me.Row.Cells.Add(Me.tbc自社2)
        Me.Row.Cells.Add(Me.tbc取引先12)
        Me.Row.Cells.Add(Me.tbc取引先22)
        Me.Row.Cells.Add(Me.RowHeaderCell1)
        Me.Row.Cells.Add(Me.bc変更1)
        Me.Row.Cells.Add(Me.bc照会1)
        Me.Row.Cells.Add(Me.bc変更2)
        Me.Row.Cells.Add(Me.bc照会2)
        Me.Row.Cells.Add(Me.LabelCell1)
        resources.ApplyResources(Me.Row, "Row")
        Me.ColumnHeaderSection1.Cells.Add(Me.CornerHeaderCell1)
        Me.ColumnHeaderSection1.Cells.Add(Me.HeaderCell1)
        Me.ColumnHeaderSection1.Cells.Add(Me.HeaderCell2)
        Me.ColumnHeaderSection1.Cells.Add(Me.chc契約番号1)
        Me.ColumnHeaderSection1.Cells.Add(Me.chc件名1)
        Me.ColumnHeaderSection1.Cells.Add(Me.chc契約締結日1)
        Me.ColumnHeaderSection1.Cells.Add(Me.chc契約期間開始日1)
        Me.ColumnHeaderSection1.Cells.Add(Me.chc契約期間終了日1)
        Me.ColumnHeaderSection1.Cells.Add(Me.chc契約番号2)
        Me.ColumnHeaderSection1.Cells.Add(Me.chc件名2)
        Me.ColumnHeaderSection1.Cells.Add(Me.chc契約締結日2)
        Me.ColumnHeaderSection1.Cells.Add(Me.chc契約期間開始日2)
        Me.ColumnHeaderSection1.Cells.Add(Me.chc契約期間終了日2)
        Me.ColumnHeaderSection1.Cells.Add(Me.chc契約書種別1)
        Me.ColumnHeaderSection1.Cells.Add(Me.chc受発注区分1)
        Me.ColumnHeaderSection1.Cells.Add(Me.chc契約書種別2)
        Me.ColumnHeaderSection1.Cells.Add(Me.chc受発注区分2)
        Me.ColumnHeaderSection1.Cells.Add(Me.chc自社1)
        Me.ColumnHeaderSection1.Cells.Add(Me.chc取引先11)
        Me.ColumnHeaderSection1.Cells.Add(Me.chc取引先21)
        Me.ColumnHeaderSection1.Cells.Add(Me.chc自社2)
        Me.ColumnHeaderSection1.Cells.Add(Me.chc取引先12)
        Me.ColumnHeaderSection1.Cells.Add(Me.chc取引先22)
        resources.ApplyResources(Me.ColumnHeaderSection1, "ColumnHeaderSection1")
        Me.ColumnHeaderSection1.Name = "ColumnHeaderSection1"
        Me.CornerHeaderCell1.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.CornerHeaderCell1.FlatAppearance.BorderSize = 1
        resources.ApplyResources(Me.CornerHeaderCell1, "CornerHeaderCell1")
        Me.CornerHeaderCell1.Name = "CornerHeaderCell1"
        Me.CornerHeaderCell1.TabStop = False
        Me.HeaderCell1.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.HeaderCell1.FlatAppearance.BorderSize = 1
        resources.ApplyResources(Me.HeaderCell1, "HeaderCell1")
        Me.HeaderCell1.Name = "HeaderCell1"
        Me.HeaderCell1.SelectionMode = GrapeCity.Win.MultiRow.MultiRowSelectionMode.None
        Me.HeaderCell1.TabStop = False
        Me.HeaderCell2.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.HeaderCell2.FlatAppearance.BorderSize = 1
        resources.ApplyResources(Me.HeaderCell2, "HeaderCell2")
        Me.HeaderCell2.Name = "HeaderCell2"
        Me.HeaderCell2.SelectionMode = GrapeCity.Win.MultiRow.MultiRowSelectionMode.None
        Me.HeaderCell2.Style = New GrapeCity.Win.MultiRow.NamedCellStyle("ColsHeaderCellStyle2")
        Me.HeaderCell2.TabStop = False
        Me.chc契約番号1.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.chc契約番号1.FlatAppearance.BorderSize = 1
        resources.ApplyResources(Me.chc契約番号1, "chc契約番号1")
        Me.chc契約番号1.Name = "chc契約番号1"
        Me.chc契約番号1.SelectionMode = GrapeCity.Win.MultiRow.MultiRowSelectionMode.None
        CellStyle34.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.TopCenter
        Me.chc契約番号1.Style = New GrapeCity.Win.MultiRow.CombinedCellStyle(New GrapeCity.Win.MultiRow.CellStyle() {New GrapeCity.Win.MultiRow.NamedCellStyle("ColsHeaderCellStyle"), CellStyle34})
        Me.chc件名1.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.chc件名1.FlatAppearance.BorderSize = 1
        resources.ApplyResources(Me.chc件名1, "chc件名1")
        Me.chc件名1.Name = "chc件名1"
        Me.chc件名1.SelectionMode = GrapeCity.Win.MultiRow.MultiRowSelectionMode.None
        Me.chc契約締結日1.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.chc契約締結日1.FlatAppearance.BorderSize = 1
        resources.ApplyResources(Me.chc契約締結日1, "chc契約締結日1")
        Me.chc契約締結日1.Name = "chc契約締結日1"
        Me.chc契約締結日1.SelectionMode = GrapeCity.Win.MultiRow.MultiRowSelectionMode.None
        Me.chc契約期間開始日1.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.chc契約期間開始日1.FlatAppearance.BorderSize = 1
        resources.ApplyResources(Me.chc契約期間開始日1, "chc契約期間開始日1")
        Me.chc契約期間開始日1.Name = "chc契約期間開始日1"
        Me.chc契約期間開始日1.SelectionMode = GrapeCity.Win.MultiRow.MultiRowSelectionMode.None
        Me.chc契約期間終了日1.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.chc契約期間終了日1.FlatAppearance.BorderSize = 1
        resources.ApplyResources(Me.chc契約期間終了日1, "chc契約期間終了日1")
        Me.chc契約期間終了日1.Name = "chc契約期間終了日1"
        Me.chc契約期間終了日1.SelectionMode = GrapeCity.Win.MultiRow.MultiRowSelectionMode.None
        Me.chc契約番号2.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.chc契約番号2.FlatAppearance.BorderSize = 1
        resources.ApplyResources(Me.chc契約番号2, "chc契約番号2")
        Me.chc契約番号2.Name = "chc契約番号2"
        Me.chc契約番号2.SelectionMode = GrapeCity.Win.MultiRow.MultiRowSelectionMode.None
        CellStyle35.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.TopCenter
        Me.chc契約番号2.Style = New GrapeCity.Win.MultiRow.CombinedCellStyle(New GrapeCity.Win.MultiRow.CellStyle() {New GrapeCity.Win.MultiRow.NamedCellStyle("ColsHeaderCellStyle2"), CellStyle35})
        Me.chc件名2.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.chc件名2.FlatAppearance.BorderSize = 1
        resources.ApplyResources(Me.chc件名2, "chc件名2")
        Me.chc件名2.Name = "chc件名2"
        Me.chc件名2.SelectionMode = GrapeCity.Win.MultiRow.MultiRowSelectionMode.None
        Me.chc件名2.Style = New GrapeCity.Win.MultiRow.NamedCellStyle("ColsHeaderCellStyle2")
        Me.chc契約締結日2.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.chc契約締結日2.FlatAppearance.BorderSize = 1
        resources.ApplyResources(Me.chc契約締結日2, "chc契約締結日2")
        Me.chc契約締結日2.Name = "chc契約締結日2"
        Me.chc契約締結日2.SelectionMode = GrapeCity.Win.MultiRow.MultiRowSelectionMode.None
        Me.chc契約締結日2.Style = New GrapeCity.Win.MultiRow.NamedCellStyle("ColsHeaderCellStyle2")
        Me.chc契約期間開始日2.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.chc契約期間開始日2.FlatAppearance.BorderSize = 1
        resources.ApplyResources(Me.chc契約期間開始日2, "chc契約期間開始日2")
        Me.chc契約期間開始日2.Name = "chc契約期間開始日2"
        Me.chc契約期間開始日2.SelectionMode = GrapeCity.Win.MultiRow.MultiRowSelectionMode.None
        Me.chc契約期間開始日2.Style = New GrapeCity.Win.MultiRow.NamedCellStyle("ColsHeaderCellStyle2")
        Me.chc契約期間終了日2.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.chc契約期間終了日2.FlatAppearance.BorderSize = 1
        resources.ApplyResources(Me.chc契約期間終了日2, "chc契約期間終了日2")
        Me.chc契約期間終了日2.Name = "chc契約期間終了日2"
        Me.chc契約期間終了日2.SelectionMode = GrapeCity.Win.MultiRow.MultiRowSelectionMode.None
        Me.chc契約期間終了日2.Style = New GrapeCity.Win.MultiRow.NamedCellStyle("ColsHeaderCellStyle2")
        Me.chc契約書種別1.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.chc契約書種別1.FlatAppearance.BorderSize = 1
        resources.ApplyResources(Me.chc契約書種別1, "chc契約書種別1")
        Me.chc契約書種別1.Name = "chc契約書種別1"
        Me.chc契約書種別1.SelectionMode = GrapeCity.Win.MultiRow.MultiRowSelectionMode.None
        Me.chc受発注区分1.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.chc受発注区分1.FlatAppearance.BorderSize = 1
        resources.ApplyResources(Me.chc受発注区分1, "chc受発注区分1")
        Me.chc受発注区分1.Name = "chc受発注区分1"
        Me.chc受発注区分1.SelectionMode = GrapeCity.Win.MultiRow.MultiRowSelectionMode.None
        Me.chc契約書種別2.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.chc契約書種別2.FlatAppearance.BorderSize = 1
        resources.ApplyResources(Me.chc契約書種別2, "chc契約書種別2")
        Me.chc契約書種別2.Name = "chc契約書種別2"
        Me.chc契約書種別2.SelectionMode = GrapeCity.Win.MultiRow.MultiRowSelectionMode.None
        Me.chc契約書種別2.Style = New GrapeCity.Win.MultiRow.NamedCellStyle("ColsHeaderCellStyle2")
        Me.chc受発注区分2.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.chc受発注区分2.FlatAppearance.BorderSize = 1
        resources.ApplyResources(Me.chc受発注区分2, "chc受発注区分2")
        Me.chc受発注区分2.Name = "chc受発注区分2"
        Me.chc受発注区分2.SelectionMode = GrapeCity.Win.MultiRow.MultiRowSelectionMode.None
        Me.chc受発注区分2.Style = New GrapeCity.Win.MultiRow.NamedCellStyle("ColsHeaderCellStyle2")
        Me.chc自社1.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.chc自社1.FlatAppearance.BorderSize = 1
        resources.ApplyResources(Me.chc自社1, "chc自社1")
        Me.chc自社1.Name = "chc自社1"
        Me.chc自社1.TabStop = False
        Me.chc取引先11.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.chc取引先11.FlatAppearance.BorderSize = 1
        resources.ApplyResources(Me.chc取引先11, "chc取引先11")
        Me.chc取引先11.Name = "chc取引先11"
        Me.chc取引先11.SelectionMode = GrapeCity.Win.MultiRow.MultiRowSelectionMode.None
        Me.chc取引先21.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.chc取引先21.FlatAppearance.BorderSize = 1
        resources.ApplyResources(Me.chc取引先21, "chc取引先21")
        Me.chc取引先21.Name = "chc取引先21"
        Me.chc取引先21.TabStop = False
        Me.chc自社2.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.chc自社2.FlatAppearance.BorderSize = 1
        resources.ApplyResources(Me.chc自社2, "chc自社2")
        Me.chc自社2.Name = "chc自社2"
        Me.chc自社2.Style = New GrapeCity.Win.MultiRow.NamedCellStyle("ColsHeaderCellStyle2")
        Me.chc自社2.TabStop = False
        Me.chc取引先12.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.chc取引先12.FlatAppearance.BorderSize = 1
        resources.ApplyResources(Me.chc取引先12, "chc取引先12")
        Me.chc取引先12.Name = "chc取引先12"
        Me.chc取引先12.SelectionMode = GrapeCity.Win.MultiRow.MultiRowSelectionMode.None
        Me.chc取引先12.Style = New GrapeCity.Win.MultiRow.NamedCellStyle("ColsHeaderCellStyle2")
        Me.chc取引先22.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.chc取引先22.FlatAppearance.BorderSize = 1
        resources.ApplyResources(Me.chc取引先22, "chc取引先22")
        Me.chc取引先22.Name = "chc取引先22"
        Me.chc取引先22.Style = New GrapeCity.Win.MultiRow.NamedCellStyle("ColsHeaderCellStyle2")
        Me.chc取引先22.TabStop = False
        Me.tbc契約番号1.DataField = "契約1_契約番号"
        resources.ApplyResources(Me.tbc契約番号1, "tbc契約番号1")
        Me.tbc契約番号1.Name = "tbc契約番号1"
        CellStyle1.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.TopLeft
        Me.tbc契約番号1.Style = New GrapeCity.Win.MultiRow.CombinedCellStyle(New GrapeCity.Win.MultiRow.CellStyle() {New GrapeCity.Win.MultiRow.NamedCellStyle("AlternationgRowsCellStyle"), CellStyle1})
        Me.tbc件名1.DataField = "契約1_件名"
        resources.ApplyResources(Me.tbc件名1, "tbc件名1")
        Me.tbc件名1.Name = "tbc件名1"
        CellStyle24.BackColor = System.Drawing.SystemColors.Window
        Me.tbc件名1.Style = CellStyle24
        Me.tbc契約締結日1.DataField = "契約1_契約締結日"
        resources.ApplyResources(Me.tbc契約締結日1, "tbc契約締結日1")
        Me.tbc契約締結日1.Name = "tbc契約締結日1"
        CellStyle2.BackColor = System.Drawing.SystemColors.Window
        Me.tbc契約締結日1.Style = CellStyle2
        Me.tbc契約期間開始日1.DataField = "契約1_契約期間開始日"
        resources.ApplyResources(Me.tbc契約期間開始日1, "tbc契約期間開始日1")
        Me.tbc契約期間開始日1.Name = "tbc契約期間開始日1"
        CellStyle3.BackColor = System.Drawing.SystemColors.Window
        Me.tbc契約期間開始日1.Style = CellStyle3
        Me.tbc契約期間終了日1.DataField = "契約1_契約期間終了日"
        resources.ApplyResources(Me.tbc契約期間終了日1, "tbc契約期間終了日1")
        Me.tbc契約期間終了日1.Name = "tbc契約期間終了日1"
        CellStyle16.BackColor = System.Drawing.SystemColors.Window
        Me.tbc契約期間終了日1.Style = CellStyle16
        Me.tbc契約番号2.DataField = "契約2_契約番号"
        resources.ApplyResources(Me.tbc契約番号2, "tbc契約番号2")
        Me.tbc契約番号2.Name = "tbc契約番号2"
        CellStyle4.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.TopLeft
        Me.tbc契約番号2.Style = New GrapeCity.Win.MultiRow.CombinedCellStyle(New GrapeCity.Win.MultiRow.CellStyle() {New GrapeCity.Win.MultiRow.NamedCellStyle("AlternationgRowsCellStyle2"), CellStyle4})
        Me.tbc件名2.DataField = "契約2_件名"
        resources.ApplyResources(Me.tbc件名2, "tbc件名2")
        Me.tbc件名2.Name = "tbc件名2"
        CellStyle22.BackColor = System.Drawing.SystemColors.Window
        Me.tbc件名2.Style = CellStyle22
        Me.tbc契約締結日2.DataField = "契約2_契約締結日"
        resources.ApplyResources(Me.tbc契約締結日2, "tbc契約締結日2")
        Me.tbc契約締結日2.Name = "tbc契約締結日2"
        CellStyle5.BackColor = System.Drawing.SystemColors.Window
        Me.tbc契約締結日2.Style = CellStyle5
        Me.tbc契約期間開始日2.DataField = "契約2_契約期間開始日"
        resources.ApplyResources(Me.tbc契約期間開始日2, "tbc契約期間開始日2")
        Me.tbc契約期間開始日2.Name = "tbc契約期間開始日2"
        CellStyle6.BackColor = System.Drawing.SystemColors.Window
        Me.tbc契約期間開始日2.Style = CellStyle6
        Me.tbc契約期間終了日2.DataField = "契約2_契約期間終了日"
        resources.ApplyResources(Me.tbc契約期間終了日2, "tbc契約期間終了日2")
        Me.tbc契約期間終了日2.Name = "tbc契約期間終了日2"
        CellStyle23.BackColor = System.Drawing.SystemColors.Window
        Me.tbc契約期間終了日2.Style = CellStyle23
        Me.tbc契約書種別1.DataField = "契約1_契約書種別名称"
        resources.ApplyResources(Me.tbc契約書種別1, "tbc契約書種別1")
        Me.tbc契約書種別1.Name = "tbc契約書種別1"
        CellStyle7.BackColor = System.Drawing.SystemColors.Window
        Me.tbc契約書種別1.Style = CellStyle7
        Me.tbc受発注区分1.DataField = "契約1_受発注区分名称"
        resources.ApplyResources(Me.tbc受発注区分1, "tbc受発注区分1")
        Me.tbc受発注区分1.Name = "tbc受発注区分1"
        CellStyle8.BackColor = System.Drawing.SystemColors.Window
        Me.tbc受発注区分1.Style = CellStyle8
        Me.tbc契約書種別2.DataField = "契約2_契約書種別名称"
        resources.ApplyResources(Me.tbc契約書種別2, "tbc契約書種別2")
        Me.tbc契約書種別2.Name = "tbc契約書種別2"
        CellStyle21.BackColor = System.Drawing.SystemColors.Window
        Me.tbc契約書種別2.Style = CellStyle21
        Me.tbc受発注区分2.DataField = "契約2_受発注区分名称"
        resources.ApplyResources(Me.tbc受発注区分2, "tbc受発注区分2")
        Me.tbc受発注区分2.Name = "tbc受発注区分2"
        CellStyle20.BackColor = System.Drawing.SystemColors.Window
        Me.tbc受発注区分2.Style = CellStyle20
        resources.ApplyResources(Me.tbc自社1, "tbc自社1")
        Me.tbc自社1.Name = "tbc自社1"
        Me.tbc自社1.TabStop = False
        Me.tbc取引先11.DataField = "契約1_取引先名１"
        resources.ApplyResources(Me.tbc取引先11, "tbc取引先11")
        Me.tbc取引先11.Name = "tbc取引先11"
        CellStyle19.BackColor = System.Drawing.SystemColors.Window
        Me.tbc取引先11.Style = CellStyle19
        resources.ApplyResources(Me.tbc取引先21, "tbc取引先21")
        Me.tbc取引先21.Name = "tbc取引先21"
        Me.tbc取引先21.TabStop = False
        resources.ApplyResources(Me.tbc自社2, "tbc自社2")
        Me.tbc自社2.Name = "tbc自社2"
        Me.tbc自社2.TabStop = False
        Me.tbc取引先12.DataField = "契約2_取引先名１"
        resources.ApplyResources(Me.tbc取引先12, "tbc取引先12")
        Me.tbc取引先12.Name = "tbc取引先12"
        CellStyle18.BackColor = System.Drawing.SystemColors.Window
        Me.tbc取引先12.Style = CellStyle18
        resources.ApplyResources(Me.tbc取引先22, "tbc取引先22")
        Me.tbc取引先22.Name = "tbc取引先22"
        Me.tbc取引先22.TabStop = False
        Me.RowHeaderCell1.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.RowHeaderCell1.FlatAppearance.BorderSize = 1
        resources.ApplyResources(Me.RowHeaderCell1, "RowHeaderCell1")
        Me.RowHeaderCell1.Name = "RowHeaderCell1"
        Me.RowHeaderCell1.TabStop = False
        resources.ApplyResources(Me.bc変更1, "bc変更1")
        Me.bc変更1.Name = "bc変更1"
        resources.ApplyResources(Me.bc照会1, "bc照会1")
        Me.bc照会1.Name = "bc照会1"
        resources.ApplyResources(Me.bc変更2, "bc変更2")
        Me.bc変更2.Name = "bc変更2"
        resources.ApplyResources(Me.bc照会2, "bc照会2")
        Me.bc照会2.Name = "bc照会2"
        resources.ApplyResources(Me.LabelCell1, "LabelCell1")
        Me.LabelCell1.Name = "LabelCell1"
        BorderClass1.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle15.Border = BorderClass1
        CellStyle15.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.LabelCell1.Style = CellStyle15
        Me.ColumnHeaders.AddRange(New GrapeCity.Win.MultiRow.ColumnHeaderSection() {Me.ColumnHeaderSection1})
        Me.ColumnHeadersDefaultHeaderCellStyle = New GrapeCity.Win.MultiRow.NamedCellStyle("ColsHeaderCellStyle")
        CellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        BorderClass2.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.SystemColors.ActiveBorder)
        CellStyle9.Border = BorderClass2
        CellStyle9.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle9.DisabledForeColor = System.Drawing.SystemColors.WindowText
        CellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        CellStyle9.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        BorderClass3.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.SystemColors.ActiveBorder)
        CellStyle10.Border = BorderClass3
        CellStyle10.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle10.DisabledForeColor = System.Drawing.SystemColors.WindowText
        CellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        BorderClass4.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.SystemColors.ActiveBorder)
        CellStyle11.Border = BorderClass4
        CellStyle12.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer))
        BorderClass5.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.SystemColors.ActiveBorder)
        CellStyle12.Border = BorderClass5
        CellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        CellStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        BorderClass6.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.SystemColors.ActiveBorder)
        CellStyle13.Border = BorderClass6
        CellStyle13.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle13.DisabledForeColor = System.Drawing.SystemColors.WindowText
        CellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        CellStyle13.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(232, Byte), Integer))
        BorderClass7.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.SystemColors.ActiveBorder)
        CellStyle14.Border = BorderClass7
        CellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NamedCellStyles.AddRange(New GrapeCity.Win.MultiRow.NamedCellStyleDictionaryEntry() {New GrapeCity.Win.MultiRow.NamedCellStyleDictionaryEntry("ColsHeaderCellStyle", CellStyle9), New GrapeCity.Win.MultiRow.NamedCellStyleDictionaryEntry("RowsHeaderCellStyle", CellStyle10), New GrapeCity.Win.MultiRow.NamedCellStyleDictionaryEntry("RowsDefaultCellStyle", CellStyle11), New GrapeCity.Win.MultiRow.NamedCellStyleDictionaryEntry("AlternationgRowsCellStyle", CellStyle12), New GrapeCity.Win.MultiRow.NamedCellStyleDictionaryEntry("ColsHeaderCellStyle2", CellStyle13), New GrapeCity.Win.MultiRow.NamedCellStyleDictionaryEntry("AlternationgRowsCellStyle2", CellStyle14)})
        Me.RowsDefaultHeaderCellStyle = New GrapeCity.Win.MultiRow.NamedCellStyle("RowsHeaderCellStyle")
        resources.ApplyResources(Me, "$this")
    End Sub
    Private WithEvents ColumnHeaderSection1 As GrapeCity.Win.MultiRow.ColumnHeaderSection
    Friend WithEvents HeaderCell1 As GrapeCity.Win.MultiRow.HeaderCell
    Friend WithEvents HeaderCell2 As GrapeCity.Win.MultiRow.HeaderCell
    Private WithEvents chc契約番号1 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Private WithEvents chc件名1 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Private WithEvents chc契約締結日1 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Private WithEvents chc契約期間開始日1 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Private WithEvents chc契約期間終了日1 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Private WithEvents chc契約番号2 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Private WithEvents chc件名2 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Private WithEvents chc契約締結日2 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Private WithEvents chc契約期間開始日2 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Private WithEvents chc契約期間終了日2 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Private WithEvents chc契約書種別1 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Private WithEvents chc受発注区分1 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Private WithEvents chc契約書種別2 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Private WithEvents chc受発注区分2 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Private WithEvents chc自社1 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Private WithEvents chc取引先11 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Private WithEvents chc取引先21 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Private WithEvents chc自社2 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Private WithEvents chc取引先12 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Private WithEvents chc取引先22 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Private tbc契約番号1 As GrapeCity.Win.MultiRow.TextBoxCell
    Private tbc件名1 As GrapeCity.Win.MultiRow.TextBoxCell
    Private tbc契約締結日1 As GrapeCity.Win.MultiRow.TextBoxCell
    Private tbc契約期間開始日1 As GrapeCity.Win.MultiRow.TextBoxCell
    Private tbc契約期間終了日1 As GrapeCity.Win.MultiRow.TextBoxCell
    Private tbc契約番号2 As GrapeCity.Win.MultiRow.TextBoxCell
    Private tbc件名2 As GrapeCity.Win.MultiRow.TextBoxCell
    Private tbc契約締結日2 As GrapeCity.Win.MultiRow.TextBoxCell
    Private tbc契約期間開始日2 As GrapeCity.Win.MultiRow.TextBoxCell
    Private tbc契約期間終了日2 As GrapeCity.Win.MultiRow.TextBoxCell
    Private tbc契約書種別1 As GrapeCity.Win.MultiRow.TextBoxCell
    Private tbc受発注区分1 As GrapeCity.Win.MultiRow.TextBoxCell
    Private tbc契約書種別2 As GrapeCity.Win.MultiRow.TextBoxCell
    Private tbc受発注区分2 As GrapeCity.Win.MultiRow.TextBoxCell
    Private tbc自社1 As GrapeCity.Win.MultiRow.TextBoxCell
    Private tbc取引先11 As GrapeCity.Win.MultiRow.TextBoxCell
    Private tbc取引先21 As GrapeCity.Win.MultiRow.TextBoxCell
    Private tbc自社2 As GrapeCity.Win.MultiRow.TextBoxCell
    Private tbc取引先12 As GrapeCity.Win.MultiRow.TextBoxCell
    Private tbc取引先22 As GrapeCity.Win.MultiRow.TextBoxCell
    Private CornerHeaderCell1 As GrapeCity.Win.MultiRow.CornerHeaderCell

    Friend WithEvents bc変更1 As GrapeCity.Win.MultiRow.ButtonCell
    Friend WithEvents bc照会1 As GrapeCity.Win.MultiRow.ButtonCell
    Friend WithEvents bc変更2 As GrapeCity.Win.MultiRow.ButtonCell
    Friend WithEvents bc照会2 As GrapeCity.Win.MultiRow.ButtonCell
    Private RowHeaderCell1 As GrapeCity.Win.MultiRow.RowHeaderCell
    Friend WithEvents LabelCell1 As GrapeCity.Win.MultiRow.LabelCell
End Class
