Partial Public Class DataSetReport
    Inherits Global.System.Data.DataSet
    
    Partial Public Class W_関連契約一覧表2DataTable
        Inherits Global.System.Data.TypedTableBase(Of W_関連契約一覧表2Row)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 契約2_受発注区分コードColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column契約2_受発注区分コード
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 契約2_受発注区分名称Column() As Global.System.Data.DataColumn
            Get
                Return Me.column契約2_受発注区分名称
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 契約2_契約書名Column() As Global.System.Data.DataColumn
            Get
                Return Me.column契約2_契約書名
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 契約2_契約件名Column() As Global.System.Data.DataColumn
            Get
                Return Me.column契約2_契約件名
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 契約2_取引先コード１Column() As Global.System.Data.DataColumn
            Get
                Return Me.column契約2_取引先コード１
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 契約2_取引先名１Column() As Global.System.Data.DataColumn
            Get
                Return Me.column契約2_取引先名１
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 契約2_契約締結日Column() As Global.System.Data.DataColumn
            Get
                Return Me.column契約2_契約締結日
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 契約2_契約期間開始日Column() As Global.System.Data.DataColumn
            Get
                Return Me.column契約2_契約期間開始日
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 契約2_契約期間終了日Column() As Global.System.Data.DataColumn
            Get
                Return Me.column契約2_契約期間終了日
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As W_関連契約一覧表2Row
            Get
                Return CType(Me.Rows(index),W_関連契約一覧表2Row)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event W_関連契約一覧表2RowChanging As W_関連契約一覧表2RowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event W_関連契約一覧表2RowChanged As W_関連契約一覧表2RowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event W_関連契約一覧表2RowDeleting As W_関連契約一覧表2RowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event W_関連契約一覧表2RowDeleted As W_関連契約一覧表2RowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddW_関連契約一覧表2Row(ByVal row As W_関連契約一覧表2Row)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddW_関連契約一覧表2Row( _
                    ByVal 印刷番号 As String,  _
                    ByVal 契約1_契約書番号 As String,  _
                    ByVal 契約2_契約書番号 As String,  _
                    ByVal 契約2_契約書種別コード As String,  _
                    ByVal 契約2_契約書種別名称 As String,  _
                    ByVal 契約2_受発注区分コード As String,  _
                    ByVal 契約2_受発注区分名称 As String,  _
                    ByVal 契約2_契約書名 As String,  _
                    ByVal 契約2_契約件名 As String,  _
                    ByVal 契約2_取引先コード１ As String,  _
                    ByVal 契約2_取引先名１ As String,  _
                    ByVal 契約2_契約締結日 As Date,  _
                    ByVal 契約2_契約期間開始日 As Date,  _
                    ByVal 契約2_契約期間終了日 As Date) As W_関連契約一覧表2Row
            Dim rowW_関連契約一覧表2Row As W_関連契約一覧表2Row = CType(Me.NewRow,W_関連契約一覧表2Row)
            Dim columnValuesArray() As Object = New Object() {印刷番号, 契約1_契約書番号, 契約2_契約書番号, 契約2_契約書種別コード, 契約2_契約書種別名称, 契約2_受発注区分コード, 契約2_受発注区分名称, 契約2_契約書名, 契約2_契約件名, 契約2_取引先コード１, 契約2_取引先名１, 契約2_契約締結日, 契約2_契約期間開始日, 契約2_契約期間終了日}
            rowW_関連契約一覧表2Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowW_関連契約一覧表2Row)
            Return rowW_関連契約一覧表2Row
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As W_関連契約一覧表2DataTable = CType(MyBase.Clone,W_関連契約一覧表2DataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New W_関連契約一覧表2DataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.column印刷番号 = MyBase.Columns("印刷番号")
            Me.column契約1_契約書番号 = MyBase.Columns("契約1_契約書番号")
            Me.column契約2_契約書番号 = MyBase.Columns("契約2_契約書番号")
            Me.column契約2_契約書種別コード = MyBase.Columns("契約2_契約書種別コード")
            Me.column契約2_契約書種別名称 = MyBase.Columns("契約2_契約書種別名称")
            Me.column契約2_受発注区分コード = MyBase.Columns("契約2_受発注区分コード")
            Me.column契約2_受発注区分名称 = MyBase.Columns("契約2_受発注区分名称")
            Me.column契約2_契約書名 = MyBase.Columns("契約2_契約書名")
            Me.column契約2_契約件名 = MyBase.Columns("契約2_契約件名")
            Me.column契約2_取引先コード１ = MyBase.Columns("契約2_取引先コード１")
            Me.column契約2_取引先名１ = MyBase.Columns("契約2_取引先名１")
            Me.column契約2_契約締結日 = MyBase.Columns("契約2_契約締結日")
            Me.column契約2_契約期間開始日 = MyBase.Columns("契約2_契約期間開始日")
            Me.column契約2_契約期間終了日 = MyBase.Columns("契約2_契約期間終了日")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.column印刷番号 = New Global.System.Data.DataColumn("印刷番号", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column印刷番号)
            Me.column契約1_契約書番号 = New Global.System.Data.DataColumn("契約1_契約書番号", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column契約1_契約書番号)
            Me.column契約2_契約書番号 = New Global.System.Data.DataColumn("契約2_契約書番号", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column契約2_契約書番号)
            Me.column契約2_契約書種別コード = New Global.System.Data.DataColumn("契約2_契約書種別コード", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column契約2_契約書種別コード)
            Me.column契約2_契約書種別名称 = New Global.System.Data.DataColumn("契約2_契約書種別名称", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column契約2_契約書種別名称)
            Me.column契約2_受発注区分コード = New Global.System.Data.DataColumn("契約2_受発注区分コード", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column契約2_受発注区分コード)
            Me.column契約2_受発注区分名称 = New Global.System.Data.DataColumn("契約2_受発注区分名称", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column契約2_受発注区分名称)
            Me.column契約2_契約書名 = New Global.System.Data.DataColumn("契約2_契約書名", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column契約2_契約書名)
            Me.column契約2_契約件名 = New Global.System.Data.DataColumn("契約2_契約件名", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column契約2_契約件名)
            Me.column契約2_取引先コード１ = New Global.System.Data.DataColumn("契約2_取引先コード１", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column契約2_取引先コード１)
            Me.column契約2_取引先名１ = New Global.System.Data.DataColumn("契約2_取引先名１", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column契約2_取引先名１)
            Me.column契約2_契約締結日 = New Global.System.Data.DataColumn("契約2_契約締結日", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column契約2_契約締結日)
            Me.column契約2_契約期間開始日 = New Global.System.Data.DataColumn("契約2_契約期間開始日", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column契約2_契約期間開始日)
            Me.column契約2_契約期間終了日 = New Global.System.Data.DataColumn("契約2_契約期間終了日", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column契約2_契約期間終了日)
            Me.column契約1_契約書番号.Caption = "契約書番号"
            Me.column契約1_契約書番号.MaxLength = 13
            Me.column契約2_契約書番号.Caption = "契約書番号"
            Me.column契約2_契約書番号.MaxLength = 13
            Me.column契約2_契約書種別コード.Caption = "契約書種別コード"
            Me.column契約2_契約書種別コード.MaxLength = 2
            Me.column契約2_契約書種別名称.Caption = "契約書種別名称"
            Me.column契約2_契約書種別名称.MaxLength = 20
            Me.column契約2_受発注区分コード.Caption = "受発注区分コード"
            Me.column契約2_受発注区分コード.MaxLength = 2
            Me.column契約2_受発注区分名称.Caption = "受発注区分名称"
            Me.column契約2_受発注区分名称.MaxLength = 20
            Me.column契約2_契約書名.Caption = "契約書名"
            Me.column契約2_契約書名.MaxLength = 100
            Me.column契約2_契約件名.Caption = "契約件名"
            Me.column契約2_契約件名.MaxLength = 100
            Me.column契約2_取引先コード１.Caption = "取引先コード１"
            Me.column契約2_取引先コード１.MaxLength = 4
            Me.column契約2_取引先名１.Caption = "取引先名１"
            Me.column契約2_取引先名１.MaxLength = 50
            Me.column契約2_契約締結日.Caption = "契約締結日"
            Me.column契約2_契約期間開始日.Caption = "契約期間開始日"
            Me.column契約2_契約期間終了日.Caption = "契約期間終了日"
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewW_関連契約一覧表2Row() As W_関連契約一覧表2Row
            Return CType(Me.NewRow,W_関連契約一覧表2Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New W_関連契約一覧表2Row(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(W_関連契約一覧表2Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.W_関連契約一覧表2RowChangedEvent) Is Nothing) Then
                RaiseEvent W_関連契約一覧表2RowChanged(Me, New W_関連契約一覧表2RowChangeEvent(CType(e.Row,W_関連契約一覧表2Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.W_関連契約一覧表2RowChangingEvent) Is Nothing) Then
                RaiseEvent W_関連契約一覧表2RowChanging(Me, New W_関連契約一覧表2RowChangeEvent(CType(e.Row,W_関連契約一覧表2Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.W_関連契約一覧表2RowDeletedEvent) Is Nothing) Then
                RaiseEvent W_関連契約一覧表2RowDeleted(Me, New W_関連契約一覧表2RowChangeEvent(CType(e.Row,W_関連契約一覧表2Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.W_関連契約一覧表2RowDeletingEvent) Is Nothing) Then
                RaiseEvent W_関連契約一覧表2RowDeleting(Me, New W_関連契約一覧表2RowChangeEvent(CType(e.Row,W_関連契約一覧表2Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveW_関連契約一覧表2Row(ByVal row As W_関連契約一覧表2Row)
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
            attribute2.FixedValue = "W_関連契約一覧表2DataTable"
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
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class W_契約一覧表Row
        Inherits Global.System.Data.DataRow
        
        Private tableW_契約一覧表 As W_契約一覧表DataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableW_契約一覧表 = CType(Me.Table,W_契約一覧表DataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 印刷番号() As String
            Get
                Try 
                    Return CType(Me(Me.tableW_契約一覧表.印刷番号Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'W_契約一覧表' にある列 '印刷番号' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableW_契約一覧表.印刷番号Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 条件1() As String
            Get
                Try 
                    Return CType(Me(Me.tableW_契約一覧表.条件1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'W_契約一覧表' にある列 '条件1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableW_契約一覧表.条件1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 条件2() As String
            Get
                Try 
                    Return CType(Me(Me.tableW_契約一覧表.条件2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'W_契約一覧表' にある列 '条件2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableW_契約一覧表.条件2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 条件3() As String
            Get
                Try 
                    Return CType(Me(Me.tableW_契約一覧表.条件3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'W_契約一覧表' にある列 '条件3' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableW_契約一覧表.条件3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 条件4() As String
            Get
                Try 
                    Return CType(Me(Me.tableW_契約一覧表.条件4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'W_契約一覧表' にある列 '条件4' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableW_契約一覧表.条件4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 条件5() As String
            Get
                Try 
                    Return CType(Me(Me.tableW_契約一覧表.条件5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'W_契約一覧表' にある列 '条件5' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableW_契約一覧表.条件5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 条件6() As String
            Get
                Try 
                    Return CType(Me(Me.tableW_契約一覧表.条件6Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'W_契約一覧表' にある列 '条件6' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableW_契約一覧表.条件6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 条件7() As String
            Get
                Try 
                    Return CType(Me(Me.tableW_契約一覧表.条件7Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'W_契約一覧表' にある列 '条件7' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableW_契約一覧表.条件7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 条件8() As String
            Get
                Try 
                    Return CType(Me(Me.tableW_契約一覧表.条件8Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'W_契約一覧表' にある列 '条件8' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableW_契約一覧表.条件8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 契約書番号() As String
            Get
                Try 
                    Return CType(Me(Me.tableW_契約一覧表.契約書番号Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'W_契約一覧表' にある列 '契約書番号' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableW_契約一覧表.契約書番号Column) = value
            End Set
        End Property
        
    End Class
    
End Class
