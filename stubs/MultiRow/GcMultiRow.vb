' GrapeCity MultiRow の代替（スタブ）: グリッド本体。
' テンプレートの行の TextBoxCell ごとに 1 列（DataField の値、見出しは n 番目の ColumnHeaderCell）、
' ButtonCell ごとにボタン列を作り、DataSource のレコードを 1 件 1 行で表示する。
Namespace GrapeCity.Win.MultiRow

    Public Class CellEventArgs
        Inherits EventArgs
        Public Sub New(ByVal cellIndex As Integer, ByVal cellName As String, ByVal scope As CellScope)
            Me.CellIndex = cellIndex
            Me.CellName = cellName
            Me.Scope = scope
        End Sub
        Public ReadOnly Property CellIndex As Integer
        Public ReadOnly Property CellName As String
        Public ReadOnly Property Scope As CellScope
    End Class

    Public Class GcMultiRow
        Inherits Control

        Private ReadOnly _grid As New DataGridView With {
            .Dock = DockStyle.Fill, .ReadOnly = True, .AutoGenerateColumns = False,
            .AllowUserToAddRows = False, .AllowUserToDeleteRows = False,
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .MultiSelect = False}
        Private _template As Template
        Private _cells As New List(Of Cell)      ' 列ごとのテンプレートのセル

        Public Event CellContentClick As EventHandler(Of CellEventArgs)

        ''' <summary>
        ''' These settings are only stored. Whatever they hold, the inner grid stays read-only and
        ''' single-select, with no new-row line, unlike MultiRow, which acts on them.
        ''' </summary>
        Public Property AllowClipboard As Boolean
        Public Property AllowUserToAddRows As Boolean
        Public Property AllowUserToDeleteRows As Boolean
        Public Property AllowUserToZoom As Boolean
        Public Property EditMode As EditMode
        Public Property MultiSelect As Boolean
        Public Property [ReadOnly] As Boolean
        Public Property ScrollBarMode As ScrollBarMode
        Public Property ViewMode As ViewMode

        Public Sub New()
            Me.Controls.Add(Me._grid)
            AddHandler Me._grid.CellContentClick, AddressOf Me.Grid_CellContentClick
        End Sub

        Public Property Template As Template
            Get
                Return Me._template
            End Get
            Set(ByVal value As Template)
                Me._template = value
                Me.Build_Columns()
            End Set
        End Property

        Public Property DataSource As Object
            Get
                Return Me._grid.DataSource
            End Get
            Set(ByVal value As Object)
                Me._grid.DataSource = value
            End Set
        End Property

        Public ReadOnly Property RowCount As Integer
            Get
                Return Me._grid.RowCount
            End Get
        End Property

        Public ReadOnly Property Rows As List(Of Row)
            Get
                Return (From r As DataGridViewRow In Me._grid.Rows Select Me.To_Row(r.Index)).ToList
            End Get
        End Property

        Public ReadOnly Property SelectedRows As List(Of Row)
            Get
                Return (From r As DataGridViewRow In Me._grid.SelectedRows Select Me.To_Row(r.Index)).ToList
            End Get
        End Property

        Public ReadOnly Property CurrentRow As Row
            Get
                If Me._grid.CurrentRow Is Nothing Then Return Nothing
                Return Me.To_Row(Me._grid.CurrentRow.Index)
            End Get
        End Property

        ''' <summary>指定行のセルに表示している文字列</summary>
        Public Function GetDisplayText(ByVal rowIndex As Integer, ByVal cellName As String) As String
            Dim col As Integer = Me._cells.FindIndex(Function(c) c.Name = cellName)
            If col < 0 Then Return ""
            Return If(Me._grid.Rows(rowIndex).Cells(col).FormattedValue, "").ToString
        End Function

        Private Function To_Row(ByVal index As Integer) As Row
            Dim r As New Row With {.Index = index}
            ' Each Row gets the template's own cell objects, not per-row cells, so a cell's Value
            ' gives the template value rather than the record's, unlike MultiRow rows.
            ' GetDisplayText reads the grid instead.
            r.Cells.AddRange(Me._template.Row.Cells)
            Return r
        End Function

        Private Sub Build_Columns()
            Me._grid.Columns.Clear()
            Me._cells.Clear()
            If Me._template Is Nothing Then Return
            Dim headers = (From s In Me._template.ColumnHeaders From c In s.Cells Where TypeOf c Is ColumnHeaderCell Select c).ToList
            Dim n As Integer = 0
            For Each cell As Cell In Me._template.Row.Cells
                Dim col As DataGridViewColumn
                If TypeOf cell Is TextBoxCell Then
                    col = New DataGridViewTextBoxColumn With {.DataPropertyName = CType(cell, TextBoxCell).DataField}
                    If n < headers.Count Then col.HeaderText = CStr(headers(n).Value)
                    n += 1
                ElseIf TypeOf cell Is ButtonCell Then
                    col = New DataGridViewButtonColumn With {.Text = CStr(cell.Value), .UseColumnTextForButtonValue = True}
                Else
                    Continue For
                End If
                col.Name = cell.Name
                col.SortMode = DataGridViewColumnSortMode.NotSortable
                Me._grid.Columns.Add(col)
                Me._cells.Add(cell)
            Next
        End Sub

        Private Sub Grid_CellContentClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)
            If e.ColumnIndex < 0 Then Return
            If e.RowIndex >= 0 Then
                Me._grid.CurrentCell = Me._grid.Rows(e.RowIndex).Cells(e.ColumnIndex)
                Me._grid.Rows(e.RowIndex).Selected = True
            End If
            Dim cell As Cell = Me._cells(e.ColumnIndex)
            Dim scope As CellScope = If(e.RowIndex < 0, CellScope.ColumnHeader, CellScope.Row)
            RaiseEvent CellContentClick(Me, New CellEventArgs(Me._template.Row.Cells.IndexOf(cell), cell.Name, scope))
        End Sub

    End Class

End Namespace
