Option Strict Off
Option Explicit On

Partial Public Class DataSetReport
    Inherits Global.System.Data.DataSet
    
    Partial Public Class W_契約書DataTable
        Inherits Global.System.Data.TypedTableBase(Of W_契約書Row)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 取引先担当者名２Column() As Global.System.Data.DataColumn
            Get
                Return Me.column取引先担当者名２
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 契約締結日Column() As Global.System.Data.DataColumn
            Get
                Return Me.column契約締結日
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 契約期間開始日Column() As Global.System.Data.DataColumn
            Get
                Return Me.column契約期間開始日
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 契約期間終了日Column() As Global.System.Data.DataColumn
            Get
                Return Me.column契約期間終了日
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 締日Column() As Global.System.Data.DataColumn
            Get
                Return Me.column締日
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 支払日Column() As Global.System.Data.DataColumn
            Get
                Return Me.column支払日
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 請求期限日Column() As Global.System.Data.DataColumn
            Get
                Return Me.column請求期限日
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 委託料内容１Column() As Global.System.Data.DataColumn
            Get
                Return Me.column委託料内容１
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 委託料内容２Column() As Global.System.Data.DataColumn
            Get
                Return Me.column委託料内容２
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 諸費用１Column() As Global.System.Data.DataColumn
            Get
                Return Me.column諸費用１
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 諸費用２Column() As Global.System.Data.DataColumn
            Get
                Return Me.column諸費用２
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 備考Column() As Global.System.Data.DataColumn
            Get
                Return Me.column備考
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As W_契約書Row
            Get
                Return CType(Me.Rows(index),W_契約書Row)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event W_契約書RowChanging As W_契約書RowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event W_契約書RowChanged As W_契約書RowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event W_契約書RowDeleting As W_契約書RowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event W_契約書RowDeleted As W_契約書RowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddW_契約書Row(ByVal row As W_契約書Row)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddW_契約書Row( _
                    ByVal 印刷番号 As String,  _
                    ByVal 契約書番号 As String,  _
                    ByVal 関連契約番号 As String,  _
                    ByVal 契約書種別コード As String,  _
                    ByVal 契約書種別名称 As String,  _
                    ByVal 受発注区分コード As String,  _
                    ByVal 受発注区分名称 As String,  _
                    ByVal 契約書名 As String,  _
                    ByVal 契約件名 As String,  _
                    ByVal 自社コード As String,  _
                    ByVal 自社名 As String,  _
                    ByVal 取引先コード１ As String,  _
                    ByVal 取引先名１ As String,  _
                    ByVal 取引先コード２ As String,  _
                    ByVal 取引先名２ As String,  _
                    ByVal 自社担当者コード As String,  _
                    ByVal 自社担当者名 As String,  _
                    ByVal 取引先担当者コード１ As String,  _
                    ByVal 取引先担当者名１ As String,  _
                    ByVal 取引先担当者コード２ As String,  _
                    ByVal 取引先担当者名２ As String,  _
                    ByVal 契約締結日 As Date,  _
                    ByVal 契約期間開始日 As Date,  _
                    ByVal 契約期間終了日 As Date,  _
                    ByVal 締日 As String,  _
                    ByVal 支払日 As String,  _
                    ByVal 請求期限日 As String,  _
                    ByVal 委託料内容１ As String,  _
                    ByVal 委託料内容２ As String,  _
                    ByVal 諸費用１ As String,  _
                    ByVal 諸費用２ As String,  _
                    ByVal 備考 As String) As W_契約書Row
            Dim rowW_契約書Row As W_契約書Row = CType(Me.NewRow,W_契約書Row)
            Dim columnValuesArray() As Object = New Object() {印刷番号, 契約書番号, 関連契約番号, 契約書種別コード, 契約書種別名称, 受発注区分コード, 受発注区分名称, 契約書名, 契約件名, 自社コード, 自社名, 取引先コード１, 取引先名１, 取引先コード２, 取引先名２, 自社担当者コード, 自社担当者名, 取引先担当者コード１, 取引先担当者名１, 取引先担当者コード２, 取引先担当者名２, 契約締結日, 契約期間開始日, 契約期間終了日, 締日, 支払日, 請求期限日, 委託料内容１, 委託料内容２, 諸費用１, 諸費用２, 備考}
            rowW_契約書Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowW_契約書Row)
            Return rowW_契約書Row
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As W_契約書DataTable = CType(MyBase.Clone,W_契約書DataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New W_契約書DataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.column印刷番号 = MyBase.Columns("印刷番号")
            Me.column契約書番号 = MyBase.Columns("契約書番号")
            Me.column関連契約番号 = MyBase.Columns("関連契約番号")
            Me.column契約書種別コード = MyBase.Columns("契約書種別コード")
            Me.column契約書種別名称 = MyBase.Columns("契約書種別名称")
            Me.column受発注区分コード = MyBase.Columns("受発注区分コード")
            Me.column受発注区分名称 = MyBase.Columns("受発注区分名称")
            Me.column契約書名 = MyBase.Columns("契約書名")
            Me.column契約件名 = MyBase.Columns("契約件名")
            Me.column自社コード = MyBase.Columns("自社コード")
            Me.column自社名 = MyBase.Columns("自社名")
            Me.column取引先コード１ = MyBase.Columns("取引先コード１")
            Me.column取引先名１ = MyBase.Columns("取引先名１")
            Me.column取引先コード２ = MyBase.Columns("取引先コード２")
            Me.column取引先名２ = MyBase.Columns("取引先名２")
            Me.column自社担当者コード = MyBase.Columns("自社担当者コード")
            Me.column自社担当者名 = MyBase.Columns("自社担当者名")
            Me.column取引先担当者コード１ = MyBase.Columns("取引先担当者コード１")
            Me.column取引先担当者名１ = MyBase.Columns("取引先担当者名１")
            Me.column取引先担当者コード２ = MyBase.Columns("取引先担当者コード２")
            Me.column取引先担当者名２ = MyBase.Columns("取引先担当者名２")
            Me.column契約締結日 = MyBase.Columns("契約締結日")
            Me.column契約期間開始日 = MyBase.Columns("契約期間開始日")
            Me.column契約期間終了日 = MyBase.Columns("契約期間終了日")
            Me.column締日 = MyBase.Columns("締日")
            Me.column支払日 = MyBase.Columns("支払日")
            Me.column請求期限日 = MyBase.Columns("請求期限日")
            Me.column委託料内容１ = MyBase.Columns("委託料内容１")
            Me.column委託料内容２ = MyBase.Columns("委託料内容２")
            Me.column諸費用１ = MyBase.Columns("諸費用１")
            Me.column諸費用２ = MyBase.Columns("諸費用２")
            Me.column備考 = MyBase.Columns("備考")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.column印刷番号 = New Global.System.Data.DataColumn("印刷番号", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column印刷番号)
            Me.column契約書番号 = New Global.System.Data.DataColumn("契約書番号", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column契約書番号)
            Me.column関連契約番号 = New Global.System.Data.DataColumn("関連契約番号", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column関連契約番号)
            Me.column契約書種別コード = New Global.System.Data.DataColumn("契約書種別コード", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column契約書種別コード)
            Me.column契約書種別名称 = New Global.System.Data.DataColumn("契約書種別名称", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column契約書種別名称)
            Me.column受発注区分コード = New Global.System.Data.DataColumn("受発注区分コード", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column受発注区分コード)
            Me.column受発注区分名称 = New Global.System.Data.DataColumn("受発注区分名称", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column受発注区分名称)
            Me.column契約書名 = New Global.System.Data.DataColumn("契約書名", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column契約書名)
            Me.column契約件名 = New Global.System.Data.DataColumn("契約件名", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column契約件名)
            Me.column自社コード = New Global.System.Data.DataColumn("自社コード", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column自社コード)
            Me.column自社名 = New Global.System.Data.DataColumn("自社名", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column自社名)
            Me.column取引先コード１ = New Global.System.Data.DataColumn("取引先コード１", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column取引先コード１)
            Me.column取引先名１ = New Global.System.Data.DataColumn("取引先名１", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column取引先名１)
            Me.column取引先コード２ = New Global.System.Data.DataColumn("取引先コード２", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column取引先コード２)
            Me.column取引先名２ = New Global.System.Data.DataColumn("取引先名２", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column取引先名２)
            Me.column自社担当者コード = New Global.System.Data.DataColumn("自社担当者コード", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column自社担当者コード)
            Me.column自社担当者名 = New Global.System.Data.DataColumn("自社担当者名", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column自社担当者名)
            Me.column取引先担当者コード１ = New Global.System.Data.DataColumn("取引先担当者コード１", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column取引先担当者コード１)
            Me.column取引先担当者名１ = New Global.System.Data.DataColumn("取引先担当者名１", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column取引先担当者名１)
            Me.column取引先担当者コード２ = New Global.System.Data.DataColumn("取引先担当者コード２", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column取引先担当者コード２)
            Me.column取引先担当者名２ = New Global.System.Data.DataColumn("取引先担当者名２", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column取引先担当者名２)
            Me.column契約締結日 = New Global.System.Data.DataColumn("契約締結日", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column契約締結日)
            Me.column契約期間開始日 = New Global.System.Data.DataColumn("契約期間開始日", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column契約期間開始日)
            Me.column契約期間終了日 = New Global.System.Data.DataColumn("契約期間終了日", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column契約期間終了日)
            Me.column締日 = New Global.System.Data.DataColumn("締日", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column締日)
            Me.column支払日 = New Global.System.Data.DataColumn("支払日", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column支払日)
            Me.column請求期限日 = New Global.System.Data.DataColumn("請求期限日", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column請求期限日)
            Me.column委託料内容１ = New Global.System.Data.DataColumn("委託料内容１", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column委託料内容１)
            Me.column委託料内容２ = New Global.System.Data.DataColumn("委託料内容２", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column委託料内容２)
            Me.column諸費用１ = New Global.System.Data.DataColumn("諸費用１", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column諸費用１)
            Me.column諸費用２ = New Global.System.Data.DataColumn("諸費用２", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column諸費用２)
            Me.column備考 = New Global.System.Data.DataColumn("備考", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column備考)
            Me.column契約書番号.MaxLength = 13
            Me.column関連契約番号.MaxLength = 50
            Me.column契約書種別コード.MaxLength = 2
            Me.column契約書種別名称.MaxLength = 20
            Me.column受発注区分コード.MaxLength = 2
            Me.column受発注区分名称.MaxLength = 20
            Me.column契約書名.MaxLength = 100
            Me.column契約件名.MaxLength = 100
            Me.column自社コード.MaxLength = 4
            Me.column自社名.MaxLength = 50
            Me.column取引先コード１.MaxLength = 4
            Me.column取引先名１.MaxLength = 50
            Me.column取引先コード２.MaxLength = 4
            Me.column取引先名２.MaxLength = 50
            Me.column自社担当者コード.MaxLength = 4
            Me.column自社担当者名.MaxLength = 50
            Me.column取引先担当者コード１.MaxLength = 4
            Me.column取引先担当者名１.MaxLength = 50
            Me.column取引先担当者コード２.MaxLength = 4
            Me.column取引先担当者名２.MaxLength = 50
            Me.column締日.MaxLength = 20
            Me.column支払日.MaxLength = 20
            Me.column請求期限日.MaxLength = 20
            Me.column委託料内容１.MaxLength = 255
            Me.column委託料内容２.MaxLength = 255
            Me.column諸費用１.MaxLength = 255
            Me.column諸費用２.MaxLength = 255
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewW_契約書Row() As W_契約書Row
            Return CType(Me.NewRow,W_契約書Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New W_契約書Row(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(W_契約書Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.W_契約書RowChangedEvent) Is Nothing) Then
                RaiseEvent W_契約書RowChanged(Me, New W_契約書RowChangeEvent(CType(e.Row,W_契約書Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.W_契約書RowChangingEvent) Is Nothing) Then
                RaiseEvent W_契約書RowChanging(Me, New W_契約書RowChangeEvent(CType(e.Row,W_契約書Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.W_契約書RowDeletedEvent) Is Nothing) Then
                RaiseEvent W_契約書RowDeleted(Me, New W_契約書RowChangeEvent(CType(e.Row,W_契約書Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.W_契約書RowDeletingEvent) Is Nothing) Then
                RaiseEvent W_契約書RowDeleting(Me, New W_契約書RowChangeEvent(CType(e.Row,W_契約書Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveW_契約書Row(ByVal row As W_契約書Row)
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
            attribute2.FixedValue = "W_契約書DataTable"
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
    Partial Public Class W_関連契約一覧表DataTable
        Inherits Global.System.Data.TypedTableBase(Of W_関連契約一覧表Row)
        
        Private column印刷番号 As Global.System.Data.DataColumn
        
        Private column条件1 As Global.System.Data.DataColumn
        
        Private column条件2 As Global.System.Data.DataColumn
        
        Private column条件3 As Global.System.Data.DataColumn
        
        Private column条件4 As Global.System.Data.DataColumn
        
        Private column条件5 As Global.System.Data.DataColumn
        
        Private column条件6 As Global.System.Data.DataColumn
        
        Private column条件7 As Global.System.Data.DataColumn
        
        Private column条件8 As Global.System.Data.DataColumn
        
        Private column契約1_契約書番号 As Global.System.Data.DataColumn
        
        Private column契約1_契約書種別コード As Global.System.Data.DataColumn
        
        Private column契約1_契約書種別名称 As Global.System.Data.DataColumn
        
        Private column契約1_受発注区分コード As Global.System.Data.DataColumn
        
        Private column契約1_受発注区分名称 As Global.System.Data.DataColumn
        
        Private column契約1_契約書名 As Global.System.Data.DataColumn
        
        Private column契約1_契約件名 As Global.System.Data.DataColumn
        
        Private column契約1_取引先コード１ As Global.System.Data.DataColumn
        
        Private column契約1_取引先名１ As Global.System.Data.DataColumn
        
        Private column契約1_契約締結日 As Global.System.Data.DataColumn
        
        Private column契約1_契約期間開始日 As Global.System.Data.DataColumn
        
        Private column契約1_契約期間終了日 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "W_関連契約一覧表"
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
        Public ReadOnly Property 条件1Column() As Global.System.Data.DataColumn
            Get
                Return Me.column条件1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 条件2Column() As Global.System.Data.DataColumn
            Get
                Return Me.column条件2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 条件3Column() As Global.System.Data.DataColumn
            Get
                Return Me.column条件3
            End Get
        End Property
        
    End Class
    
End Class
