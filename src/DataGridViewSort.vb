''' <summary>
''' Remembers a grid's sort column, sort direction and the key values of its current row so that
''' ordering and selection can be reapplied later. The constructor fixes the initial sort. Update
''' captures the grid's live state. Sort reapplies the stored ordering, and SelectRow then moves the
''' current cell back to the row whose key columns still hold the captured values. Init returns to
''' the initial sort and forgets the remembered row. Dispose only records that it ran.
''' </summary>
Public Class DataGridViewSort : Implements IDisposable

    Private disposedValue As Boolean = False        ' 重複する呼び出しを検出するには

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
        End If
        Me.disposedValue = True
    End Sub

    ' このコードは、破棄可能なパターンを正しく実装できるように Visual Basic によって追加されました。
    Public Sub Dispose() Implements IDisposable.Dispose
        ' このコードを変更しないでください。クリーンアップ コードを上の Dispose(ByVal disposing As Boolean) に記述します。
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    Private _dgv As DataGridView            ' dgv
    Private _init_sort_column As Integer    ' 初期化用列
    Private _init_sort_order As SortOrder   ' 初期化用順序
    Private _sort_column As Integer         ' sort列
    Private _sort_order As SortOrder        ' sort順番（asc:1,desc:2）
    Private _key_column1 As Integer         ' 戻し用キー列（正規化されて存在しないことを前提に対処 例：契約書No+契約書Noに付与されたシーケンス）
    Private _key_value1 As String           ' 戻し用キー値
    Private _key_column2 As Integer         ' 戻し用キー列（存在するものを前提に対処）
    Private _key_value2 As String           ' 戻し用キー値

    ''' <summary>ソートパラメータ</summary>
    ''' <param name="key_column_index">初期化用列</param>
    ''' <param name="sort_order">初期化用順序</param>
    ''' <param name="key_column1">戻し用キー列</param>
    ''' <remarks></remarks>
    Public Sub New(ByRef dgv As DataGridView, key_column_index As Integer, sort_order As SortOrder, Optional key_column1 As Integer = -1, Optional key_column2 As Integer = -1)
        _dgv = dgv
        _init_sort_column = key_column_index
        _init_sort_order = sort_order
        _sort_column = key_column_index
        _sort_order = sort_order
        _key_column1 = key_column1
        _key_column2 = key_column2
        _key_value1 = String.Empty
        _key_value2 = String.Empty
    End Sub

    ''' <summary>フィールド初期化</summary>
    Public Sub Init()
        _sort_column = _init_sort_column
        _sort_order = _init_sort_order

        _key_value1 = String.Empty
        _key_value2 = String.Empty

    End Sub

    ''' <summary>フィールド更新</summary>
    Public Sub Update()

        ' An empty grid leaves the stored state as it was. Otherwise the grid must have a sorted
        ' column and a current row, and the key cells must hold values, or these reads throw
        ' NullReferenceException.
        If _dgv.RowCount = 0 Then Exit Sub

        _sort_column = _dgv.SortedColumn.Index
        _sort_order = _dgv.SortOrder

        If _key_column1 > -1 Then _key_value1 = _dgv(_key_column1, _dgv.CurrentRow.Index).Value.ToString
        If _key_column2 > -1 Then _key_value2 = _dgv(_key_column2, _dgv.CurrentRow.Index).Value.ToString

    End Sub


    ''' <summary>ソート実行</summary>
    Public Sub Sort()

        Dim dgv_sort_column As DataGridViewColumn = _dgv.Columns.Item(_sort_column)
        ' SortOrder.None only clears the header's sort arrow; the rows keep their current order.
        If _sort_order = System.Windows.Forms.SortOrder.None Then
            If _dgv.SortedColumn IsNot Nothing Then _dgv.SortedColumn.HeaderCell.SortGlyphDirection = System.Windows.Forms.SortOrder.None
        Else
            Dim dgv_sort_order As System.ComponentModel.ListSortDirection
            If _sort_order = System.Windows.Forms.SortOrder.Descending Then
                dgv_sort_order = System.ComponentModel.ListSortDirection.Descending
            Else
                dgv_sort_order = System.ComponentModel.ListSortDirection.Ascending
            End If
            ' Grid SortOrder values map one-to-one onto ListSortDirection; any order other than
            ' Descending sorts ascending.
            _dgv.Sort(dgv_sort_column, dgv_sort_order)
        End If

        Call SelectRow()

    End Sub

    ''' <summary>ソート後のセル選択処理</summary>
    Private Sub SelectRow()

        '未選択
        If _dgv.CurrentRow Is Nothing Then Exit Sub

        Dim idx As Integer
        ' With both key columns set, a row matches only when both stored values agree, and the
        ' first match gets the current cell on the second key column. The loop runs 1 to
        ' Rows.Count, and idx - 1 converts to zero-based row indexes.
        If _key_column2 > -1 AndAlso _key_column1 > -1 AndAlso _
            Not Validation.IsEmpty(_key_value2) Then
            For idx = 1 To _dgv.Rows.Count
                If _key_value2 = Convert.ToString(_dgv(_key_column2, idx - 1).Value) AndAlso _
                    _key_value1 = Convert.ToString(_dgv(_key_column1, idx - 1).Value) Then
                    _dgv.CurrentCell = _dgv(_key_column2, idx - 1)
                    Exit For
                End If
            Next idx
        End If

        ' With only the first key column set, the first row whose value matches becomes current.
        ' If nothing matches, the current cell stays wherever the sort left it.
        If _key_column2 <= -1 AndAlso _key_column1 > -1 AndAlso _
            Not Validation.IsEmpty(_key_value1) Then
            For idx = 1 To _dgv.Rows.Count
                If _key_value1 = Convert.ToString(_dgv(_key_column1, idx - 1).Value) Then
                    _dgv.CurrentCell = _dgv(_key_column1, idx - 1)
                    Exit For
                End If
            Next idx
        End If

    End Sub
End Class
