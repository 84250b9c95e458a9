Option Strict Off
Option Explicit On

Partial Public Class DataSetReport
    Inherits Global.System.Data.DataSet
    
    Partial Public Class W_関連契約一覧表DataTable
        Inherits Global.System.Data.TypedTableBase(Of W_関連契約一覧表Row)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 条件4Column() As Global.System.Data.DataColumn
            Get
                Return Me.column条件4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 条件5Column() As Global.System.Data.DataColumn
            Get
                Return Me.column条件5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 条件6Column() As Global.System.Data.DataColumn
            Get
                Return Me.column条件6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 条件7Column() As Global.System.Data.DataColumn
            Get
                Return Me.column条件7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 条件8Column() As Global.System.Data.DataColumn
            Get
                Return Me.column条件8
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 契約1_契約書番号Column() As Global.System.Data.DataColumn
            Get
                Return Me.column契約1_契約書番号
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 契約1_契約書種別コードColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column契約1_契約書種別コード
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 契約1_契約書種別名称Column() As Global.System.Data.DataColumn
            Get
                Return Me.column契約1_契約書種別名称
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 契約1_受発注区分コードColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column契約1_受発注区分コード
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 契約1_受発注区分名称Column() As Global.System.Data.DataColumn
            Get
                Return Me.column契約1_受発注区分名称
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 契約1_契約書名Column() As Global.System.Data.DataColumn
            Get
                Return Me.column契約1_契約書名
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 契約1_契約件名Column() As Global.System.Data.DataColumn
            Get
                Return Me.column契約1_契約件名
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 契約1_取引先コード１Column() As Global.System.Data.DataColumn
            Get
                Return Me.column契約1_取引先コード１
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 契約1_取引先名１Column() As Global.System.Data.DataColumn
            Get
                Return Me.column契約1_取引先名１
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 契約1_契約締結日Column() As Global.System.Data.DataColumn
            Get
                Return Me.column契約1_契約締結日
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 契約1_契約期間開始日Column() As Global.System.Data.DataColumn
            Get
                Return Me.column契約1_契約期間開始日
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 契約1_契約期間終了日Column() As Global.System.Data.DataColumn
            Get
                Return Me.column契約1_契約期間終了日
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As W_関連契約一覧表Row
            Get
                Return CType(Me.Rows(index),W_関連契約一覧表Row)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event W_関連契約一覧表RowChanging As W_関連契約一覧表RowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event W_関連契約一覧表RowChanged As W_関連契約一覧表RowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event W_関連契約一覧表RowDeleting As W_関連契約一覧表RowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event W_関連契約一覧表RowDeleted As W_関連契約一覧表RowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddW_関連契約一覧表Row(ByVal row As W_関連契約一覧表Row)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddW_関連契約一覧表Row( _
                    ByVal 印刷番号 As String,  _
                    ByVal 条件1 As String,  _
                    ByVal 条件2 As String,  _
                    ByVal 条件3 As String,  _
                    ByVal 条件4 As String,  _
                    ByVal 条件5 As String,  _
                    ByVal 条件6 As String,  _
                    ByVal 条件7 As String,  _
                    ByVal 条件8 As String,  _
                    ByVal 契約1_契約書番号 As String,  _
                    ByVal 契約1_契約書種別コード As String,  _
                    ByVal 契約1_契約書種別名称 As String,  _
                    ByVal 契約1_受発注区分コード As String,  _
                    ByVal 契約1_受発注区分名称 As String,  _
                    ByVal 契約1_契約書名 As String,  _
                    ByVal 契約1_契約件名 As String,  _
                    ByVal 契約1_取引先コード１ As String,  _
                    ByVal 契約1_取引先名１ As String,  _
                    ByVal 契約1_契約締結日 As Date,  _
                    ByVal 契約1_契約期間開始日 As Date,  _
                    ByVal 契約1_契約期間終了日 As Date) As W_関連契約一覧表Row
            Dim rowW_関連契約一覧表Row As W_関連契約一覧表Row = CType(Me.NewRow,W_関連契約一覧表Row)
            Dim columnValuesArray() As Object = New Object() {印刷番号, 条件1, 条件2, 条件3, 条件4, 条件5, 条件6, 条件7, 条件8, 契約1_契約書番号, 契約1_契約書種別コード, 契約1_契約書種別名称, 契約1_受発注区分コード, 契約1_受発注区分名称, 契約1_契約書名, 契約1_契約件名, 契約1_取引先コード１, 契約1_取引先名１, 契約1_契約締結日, 契約1_契約期間開始日, 契約1_契約期間終了日}
            rowW_関連契約一覧表Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowW_関連契約一覧表Row)
            Return rowW_関連契約一覧表Row
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As W_関連契約一覧表DataTable = CType(MyBase.Clone,W_関連契約一覧表DataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New W_関連契約一覧表DataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.column印刷番号 = MyBase.Columns("印刷番号")
            Me.column条件1 = MyBase.Columns("条件1")
            Me.column条件2 = MyBase.Columns("条件2")
            Me.column条件3 = MyBase.Columns("条件3")
            Me.column条件4 = MyBase.Columns("条件4")
            Me.column条件5 = MyBase.Columns("条件5")
            Me.column条件6 = MyBase.Columns("条件6")
            Me.column条件7 = MyBase.Columns("条件7")
            Me.column条件8 = MyBase.Columns("条件8")
            Me.column契約1_契約書番号 = MyBase.Columns("契約1_契約書番号")
            Me.column契約1_契約書種別コード = MyBase.Columns("契約1_契約書種別コード")
            Me.column契約1_契約書種別名称 = MyBase.Columns("契約1_契約書種別名称")
            Me.column契約1_受発注区分コード = MyBase.Columns("契約1_受発注区分コード")
            Me.column契約1_受発注区分名称 = MyBase.Columns("契約1_受発注区分名称")
            Me.column契約1_契約書名 = MyBase.Columns("契約1_契約書名")
            Me.column契約1_契約件名 = MyBase.Columns("契約1_契約件名")
            Me.column契約1_取引先コード１ = MyBase.Columns("契約1_取引先コード１")
            Me.column契約1_取引先名１ = MyBase.Columns("契約1_取引先名１")
            Me.column契約1_契約締結日 = MyBase.Columns("契約1_契約締結日")
            Me.column契約1_契約期間開始日 = MyBase.Columns("契約1_契約期間開始日")
            Me.column契約1_契約期間終了日 = MyBase.Columns("契約1_契約期間終了日")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.column印刷番号 = New Global.System.Data.DataColumn("印刷番号", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column印刷番号)
            Me.column条件1 = New Global.System.Data.DataColumn("条件1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column条件1)
            Me.column条件2 = New Global.System.Data.DataColumn("条件2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column条件2)
            Me.column条件3 = New Global.System.Data.DataColumn("条件3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column条件3)
            Me.column条件4 = New Global.System.Data.DataColumn("条件4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column条件4)
            Me.column条件5 = New Global.System.Data.DataColumn("条件5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column条件5)
            Me.column条件6 = New Global.System.Data.DataColumn("条件6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column条件6)
            Me.column条件7 = New Global.System.Data.DataColumn("条件7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column条件7)
            Me.column条件8 = New Global.System.Data.DataColumn("条件8", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column条件8)
            Me.column契約1_契約書番号 = New Global.System.Data.DataColumn("契約1_契約書番号", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column契約1_契約書番号)
            Me.column契約1_契約書種別コード = New Global.System.Data.DataColumn("契約1_契約書種別コード", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column契約1_契約書種別コード)
            Me.column契約1_契約書種別名称 = New Global.System.Data.DataColumn("契約1_契約書種別名称", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column契約1_契約書種別名称)
            Me.column契約1_受発注区分コード = New Global.System.Data.DataColumn("契約1_受発注区分コード", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column契約1_受発注区分コード)
            Me.column契約1_受発注区分名称 = New Global.System.Data.DataColumn("契約1_受発注区分名称", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column契約1_受発注区分名称)
            Me.column契約1_契約書名 = New Global.System.Data.DataColumn("契約1_契約書名", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column契約1_契約書名)
            Me.column契約1_契約件名 = New Global.System.Data.DataColumn("契約1_契約件名", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column契約1_契約件名)
            Me.column契約1_取引先コード１ = New Global.System.Data.DataColumn("契約1_取引先コード１", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column契約1_取引先コード１)
            Me.column契約1_取引先名１ = New Global.System.Data.DataColumn("契約1_取引先名１", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column契約1_取引先名１)
            Me.column契約1_契約締結日 = New Global.System.Data.DataColumn("契約1_契約締結日", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column契約1_契約締結日)
            Me.column契約1_契約期間開始日 = New Global.System.Data.DataColumn("契約1_契約期間開始日", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column契約1_契約期間開始日)
            Me.column契約1_契約期間終了日 = New Global.System.Data.DataColumn("契約1_契約期間終了日", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column契約1_契約期間終了日)
            Me.column条件4.Caption = "条件3"
            Me.column条件5.Caption = "条件3"
            Me.column条件6.Caption = "条件3"
            Me.column条件7.Caption = "条件1"
            Me.column条件8.Caption = "条件1"
            Me.column契約1_契約書番号.Caption = "契約書番号"
            Me.column契約1_契約書番号.MaxLength = 13
            Me.column契約1_契約書種別コード.Caption = "契約書種別コード"
            Me.column契約1_契約書種別コード.MaxLength = 2
            Me.column契約1_契約書種別名称.Caption = "契約書種別名称"
            Me.column契約1_契約書種別名称.MaxLength = 20
            Me.column契約1_受発注区分コード.Caption = "受発注区分コード"
            Me.column契約1_受発注区分コード.MaxLength = 2
            Me.column契約1_受発注区分名称.Caption = "受発注区分名称"
            Me.column契約1_受発注区分名称.MaxLength = 20
            Me.column契約1_契約書名.Caption = "契約書名"
            Me.column契約1_契約書名.MaxLength = 100
            Me.column契約1_契約件名.Caption = "契約件名"
            Me.column契約1_契約件名.MaxLength = 100
            Me.column契約1_取引先コード１.Caption = "取引先コード１"
            Me.column契約1_取引先コード１.MaxLength = 4
            Me.column契約1_取引先名１.Caption = "取引先名１"
            Me.column契約1_取引先名１.MaxLength = 50
            Me.column契約1_契約締結日.Caption = "契約締結日"
            Me.column契約1_契約期間開始日.Caption = "契約期間開始日"
            Me.column契約1_契約期間終了日.Caption = "契約期間終了日"
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewW_関連契約一覧表Row() As W_関連契約一覧表Row
            Return CType(Me.NewRow,W_関連契約一覧表Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New W_関連契約一覧表Row(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(W_関連契約一覧表Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.W_関連契約一覧表RowChangedEvent) Is Nothing) Then
                RaiseEvent W_関連契約一覧表RowChanged(Me, New W_関連契約一覧表RowChangeEvent(CType(e.Row,W_関連契約一覧表Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.W_関連契約一覧表RowChangingEvent) Is Nothing) Then
                RaiseEvent W_関連契約一覧表RowChanging(Me, New W_関連契約一覧表RowChangeEvent(CType(e.Row,W_関連契約一覧表Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.W_関連契約一覧表RowDeletedEvent) Is Nothing) Then
                RaiseEvent W_関連契約一覧表RowDeleted(Me, New W_関連契約一覧表RowChangeEvent(CType(e.Row,W_関連契約一覧表Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.W_関連契約一覧表RowDeletingEvent) Is Nothing) Then
                RaiseEvent W_関連契約一覧表RowDeleting(Me, New W_関連契約一覧表RowChangeEvent(CType(e.Row,W_関連契約一覧表Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveW_関連契約一覧表Row(ByVal row As W_関連契約一覧表Row)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DataSetReport = New DataSetReport()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "W_関連契約一覧表DataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class W_関連契約一覧表2DataTable
        Inherits Global.System.Data.TypedTableBase(Of W_関連契約一覧表2Row)
        
        Private column印刷番号 As Global.System.Data.DataColumn
        
        Private column契約1_契約書番号 As Global.System.Data.DataColumn
        
        Private column契約2_契約書番号 As Global.System.Data.DataColumn
        
        Private column契約2_契約書種別コード As Global.System.Data.DataColumn
        
        Private column契約2_契約書種別名称 As Global.System.Data.DataColumn
        
        Private column契約2_受発注区分コード As Global.System.Data.DataColumn
        
        Private column契約2_受発注区分名称 As Global.System.Data.DataColumn
        
        Private column契約2_契約書名 As Global.System.Data.DataColumn
        
        Private column契約2_契約件名 As Global.System.Data.DataColumn
        
        Private column契約2_取引先コード１ As Global.System.Data.DataColumn
        
        Private column契約2_取引先名１ As Global.System.Data.DataColumn
        
        Private column契約2_契約締結日 As Global.System.Data.DataColumn
        
        Private column契約2_契約期間開始日 As Global.System.Data.DataColumn
        
        Private column契約2_契約期間終了日 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "W_関連契約一覧表2"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 印刷番号Column() As Global.System.Data.DataColumn
            Get
                Return Me.column印刷番号
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 契約1_契約書番号Column() As Global.System.Data.DataColumn
            Get
                Return Me.column契約1_契約書番号
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 契約2_契約書番号Column() As Global.System.Data.DataColumn
            Get
                Return Me.column契約2_契約書番号
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 契約2_契約書種別コードColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column契約2_契約書種別コード
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 契約2_契約書種別名称Column() As Global.System.Data.DataColumn
            Get
                Return Me.column契約2_契約書種別名称
            End Get
        End Property
        
    End Class
    
End Class
