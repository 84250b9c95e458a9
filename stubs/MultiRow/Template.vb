' GrapeCity MultiRow の代替（スタブ）: テンプレートとセルの型。
' スタイル関係のプロパティは値を保持するだけで、描画には使わない。
Namespace GrapeCity.Win.MultiRow

#Region "列挙体"
    Public Enum LineStyle
        None = 0
        Thin = 1
    End Enum

    Public Enum MultiRowContentAlignment
        TopLeft = 1
        TopCenter = 2
        MiddleCenter = 32
    End Enum

    Public Enum MultiRowSelectionMode
        None = 0
    End Enum

    <Flags()> Public Enum EditMode
        EditOnEnter = 1
        EditProgrammatically = 8
    End Enum

    Public Enum ScrollBarMode
        Both = 3
    End Enum

    Public Enum ViewMode
        Normal = 0
    End Enum

    Public Enum CellScope
        Row = 0
        ColumnHeader = 1
        ColumnFooter = 2
    End Enum
#End Region

#Region "スタイル"
    Public Class Line
        Public Sub New(ByVal style As LineStyle, ByVal color As Color)
            Me.Style = style
            Me.Color = color
        End Sub
        Public Property Style As LineStyle
        Public Property Color As Color
    End Class

    Public Class Border
        Public Property Outline As Line
    End Class

    Public Class CellStyle
        Public Property BackColor As Color
        Public Property ForeColor As Color
        Public Property DisabledBackColor As Color
        Public Property DisabledForeColor As Color
        Public Property TextAlign As MultiRowContentAlignment
        Public Property Border As Border
        Public Property ImeMode As ImeMode
    End Class

    Public Class NamedCellStyle
        Inherits CellStyle
        Public Sub New(ByVal name As String)
            Me.Name = name
        End Sub
        Public Property Name As String
    End Class

    Public Class CombinedCellStyle
        Inherits CellStyle
        Public Sub New(ByVal items As CellStyle())
            Me.Items = items
        End Sub
        Public Property Items As CellStyle()
    End Class

    Public Class NamedCellStyleDictionaryEntry
        Public Sub New(ByVal name As String, ByVal style As CellStyle)
            Me.Name = name
            Me.Style = style
        End Sub
        Public Property Name As String
        Public Property Style As CellStyle
    End Class

    Public Class FlatAppearance
        Public Property BorderColor As Color
        Public Property BorderSize As Integer
    End Class
#End Region

#Region "セル"
    ''' <summary>セル（Value は見出しやボタンの表示文字列）</summary>
    Public Class Cell
        Public Property Name As String = ""
        Public Property Value As Object
        Public Property Style As CellStyle
        Public Property TabStop As Boolean = True
        Public Property SelectionMode As MultiRowSelectionMode
    End Class

    Public Class HeaderCell
        Inherits Cell
        Public ReadOnly Property FlatAppearance As New FlatAppearance
    End Class

    Public Class ColumnHeaderCell
        Inherits HeaderCell
    End Class

    Public Class CornerHeaderCell
        Inherits HeaderCell
    End Class

    Public Class RowHeaderCell
        Inherits HeaderCell
    End Class

    Public Class TextBoxCell
        Inherits Cell
        ''' <summary>表示する値のデータ列名</summary>
        Public Property DataField As String = ""
    End Class

    Public Class ButtonCell
        Inherits Cell
        ''' <summary>
        ''' Only stored. The stub grid makes an ordinary button column, so a disabled ButtonCell
        ''' still shows its button and raises CellContentClick, unlike MultiRow, where a disabled
        ''' button cell cannot be clicked.
        ''' </summary>
        Public Property Enabled As Boolean = True
    End Class

    ''' <summary>
    ''' The stub grid gives label cells no column, unlike MultiRow, which draws them.
    ''' </summary>
    Public Class LabelCell
        Inherits Cell
    End Class
#End Region

#Region "セクションとテンプレート"
    ''' <summary>セルを持つ区画</summary>
    Public Class Section
        Public Property Name As String = ""
        Public ReadOnly Property Cells As New List(Of Cell)
    End Class

    Public Class ColumnHeaderSection
        Inherits Section
    End Class

    ''' <summary>行（テンプレートの行、または GcMultiRow の表示行）</summary>
    Public Class Row
        Inherits Section
        Public Property Index As Integer = -1
    End Class

    ''' <summary>1 レコード分のセル配置</summary>
    Public Class Template
        Inherits System.ComponentModel.Component

        Public ReadOnly Property Row As New Row
        Public ReadOnly Property ColumnHeaders As New List(Of ColumnHeaderSection)
        Public ReadOnly Property NamedCellStyles As New List(Of NamedCellStyleDictionaryEntry)
        Public Property ColumnHeadersDefaultHeaderCellStyle As CellStyle
        Public Property RowsDefaultHeaderCellStyle As CellStyle
    End Class
#End Region

End Namespace
