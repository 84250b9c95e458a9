''' <summary>
''' Turns a source DataTable of agreement rows into a grid-ready DataTable, and styles the
''' DataGridView columns that show it. The work is done in three parallel nested classes, for a list
''' view, a search view and a related-agreements view. In each class the fill method (Set_DGVColumns
''' or Set_Columns) first calls the schema method (Create_DGVColumns or Create_Columns) to get an
''' empty table of 32 string columns. It then copies every source row by column name, adding display
''' columns that join a code with its name, cutting date text to ten characters and resolving the
''' delete flag to a name. The style method walks the grid's columns and matches them by those same
''' names, so a renamed column must be renamed in all three methods. The nested classes keep no
''' state and need no instance of the outer class, whose Dispose only records that it ran.
''' </summary>
Public Class SharedAgreementList
    Implements IDisposable
    Private disposedValue As Boolean = False    ' 重複する呼び出しを検出するには

    'IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' Nothing is released inside this guard, so a first call and any later call both end with
        ' the flag set and no other effect.
        If Not Me.disposedValue Then
        End If
        ' Set outside the guard, so the flag is True after any call, whatever value disposing has.
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' Visual Basic によって追加されたコードです。正しく実行されるようにするため変更しないでください。
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Routes the public call through the overridable overload with disposing set to True, so a
        ' subclass that overrides Dispose(Boolean) is reached from here.
        Dispose(True)
        ' Tells the runtime not to run a finalizer for this instance once Dispose has run.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

    'クラス：List
    Public Class List
        ''' <summary>
        ''' Builds the empty result schema for the list grid. Every column, codes and dates
        ''' included, is typed String, so values copied in must already be text. Set_DGVColumns
        ''' relies on each name here existing, since DataRow.Item throws for an unknown column name.
        ''' </summary>
        Public Function Create_DGVColumns() As DataTable
            '戻り値のデータテーブル
            Dim rv_dt As New DataTable
            rv_dt.Columns.Add("契約書番号", GetType(String))
            rv_dt.Columns.Add("契約書種別コード", GetType(String))
            rv_dt.Columns.Add("契約書種別名称", GetType(String))
            ' Columns prefixed 表示_ hold the joined code-and-name text that the grid shows. The
            ' plain code and name columns stay alongside them for callers that need the separate
            ' values, and Change_DGVStyle hides them.
            rv_dt.Columns.Add("表示_契約書種別名称", GetType(String))
            rv_dt.Columns.Add("受発注区分コード", GetType(String))
            rv_dt.Columns.Add("受発注区分名称", GetType(String))
            rv_dt.Columns.Add("表示_受発注区分名称", GetType(String))
            rv_dt.Columns.Add("契約書名", GetType(String))
            rv_dt.Columns.Add("契約件名", GetType(String))
            ' The three dates are stored as text, not DateTime, so sorting the grid by these
            ' columns orders them as strings.
            rv_dt.Columns.Add("契約締結日", GetType(String))
            rv_dt.Columns.Add("契約期間開始日", GetType(String))
            rv_dt.Columns.Add("契約期間終了日", GetType(String))
            rv_dt.Columns.Add("自社コード", GetType(String))
            rv_dt.Columns.Add("自社名", GetType(String))
            rv_dt.Columns.Add("表示_自社名", GetType(String))
            rv_dt.Columns.Add("取引先コード１", GetType(String))
            rv_dt.Columns.Add("取引先名１", GetType(String))
            rv_dt.Columns.Add("表示_取引先名１", GetType(String))
            rv_dt.Columns.Add("取引先コード２", GetType(String))
            rv_dt.Columns.Add("取引先名２", GetType(String))
            rv_dt.Columns.Add("表示_取引先名２", GetType(String))
            rv_dt.Columns.Add("自社担当者コード", GetType(String))
            rv_dt.Columns.Add("自社担当者名", GetType(String))
            rv_dt.Columns.Add("表示_自社担当者名", GetType(String))
            rv_dt.Columns.Add("取引先担当者コード１", GetType(String))
            rv_dt.Columns.Add("取引先担当者名１", GetType(String))
            rv_dt.Columns.Add("表示_取引先担当者名１", GetType(String))
            rv_dt.Columns.Add("取引先担当者コード２", GetType(String))
            rv_dt.Columns.Add("取引先担当者名２", GetType(String))
            rv_dt.Columns.Add("表示_取引先担当者名２", GetType(String))
            ' The raw flag is kept for logic and its name for display; Change_DGVStyle hides the
            ' first and shows the second.
            rv_dt.Columns.Add("削除フラグ", GetType(String))
            rv_dt.Columns.Add("削除フラグ名称", GetType(String))
            Return rv_dt
        End Function
        ''' <summary>
        ''' Returns a new table and only reads v_dt. An empty v_dt gives an empty table with the
        ''' full schema, while a Nothing argument throws on v_dt.Rows.
        ''' </summary>
        Public Function Set_DGVColumns(ByVal v_dt As DataTable) As DataTable
            ' Taking the schema from Create_DGVColumns keeps this table's column names the same
            ' ones Change_DGVStyle matches on.
            Dim rv_dt As DataTable = Create_DGVColumns()
            ' Every source row yields exactly one output row, in the same order. Nothing is
            ' filtered, so rows whose delete flag is set are kept and only labelled.
            For Each Row As DataRow In v_dt.Rows
                Dim new_row As DataRow = rv_dt.NewRow()

                ' ToString turns DBNull into an empty string, so a null source field becomes empty
                ' text rather than DBNull in the result. Every column named on the right must
                ' exist in v_dt, or Item throws ArgumentException.
                new_row.Item("契約書番号") = Row.Item("契約書番号").ToString()
                new_row.Item("契約書種別コード") = Row.Item("契約書種別コード").ToString()
                new_row.Item("契約書種別名称") = Row.Item("契約書種別名称").ToString()
                ' The display value is built from the source code and name, not from the new row,
                ' so it does not depend on the order of these assignments.
                new_row.Item("表示_契約書種別名称") = Join_ValueAndName(Row.Item("契約書種別コード").ToString(), Row.Item("契約書種別名称").ToString())
                new_row.Item("受発注区分コード") = Row.Item("受発注区分コード").ToString()
                new_row.Item("受発注区分名称") = Row.Item("受発注区分名称").ToString()
                new_row.Item("表示_受発注区分名称") = Join_ValueAndName(Row.Item("受発注区分コード").ToString(), Row.Item("受発注区分名称").ToString())
                new_row.Item("契約書名") = Row.Item("契約書名").ToString()
                new_row.Item("契約件名") = Row.Item("契約件名").ToString()
                new_row.Item("自社コード") = Row.Item("自社コード").ToString()
                new_row.Item("自社名") = Row.Item("自社名").ToString()
                new_row.Item("表示_自社名") = Join_ValueAndName(Row.Item("自社コード").ToString(), Row.Item("自社名").ToString())
                new_row.Item("取引先コード１") = Row.Item("取引先コード１").ToString()
                new_row.Item("取引先名１") = Row.Item("取引先名１").ToString()
                new_row.Item("表示_取引先名１") = Join_ValueAndName(Row.Item("取引先コード１").ToString(), Row.Item("取引先名１").ToString())
                new_row.Item("取引先コード２") = Row.Item("取引先コード２").ToString()
                new_row.Item("取引先名２") = Row.Item("取引先名２").ToString()
                new_row.Item("表示_取引先名２") = Join_ValueAndName(Row.Item("取引先コード２").ToString(), Row.Item("取引先名２").ToString())
                new_row.Item("自社担当者コード") = Row.Item("自社担当者コード").ToString()
                ' The source column read here is 自社担当者名１, while the output column is 自社担当者名. v_dt
                ' must therefore expose the suffixed name, and the display column on the next line
                ' reads the same suffixed source.
                new_row.Item("自社担当者名") = Row.Item("自社担当者名１").ToString()
                new_row.Item("表示_自社担当者名") = Join_ValueAndName(Row.Item("自社担当者コード").ToString(), Row.Item("自社担当者名１").ToString())
                new_row.Item("取引先担当者コード１") = Row.Item("取引先担当者コード１").ToString()
                new_row.Item("取引先担当者名１") = Row.Item("取引先担当者名１").ToString()
                new_row.Item("表示_取引先担当者名１") = Join_ValueAndName(Row.Item("取引先担当者コード１").ToString(), Row.Item("取引先担当者名１").ToString())
                new_row.Item("取引先担当者コード２") = Row.Item("取引先担当者コード２").ToString()
                new_row.Item("取引先担当者名２") = Row.Item("取引先担当者名２").ToString()
                new_row.Item("表示_取引先担当者名２") = Join_ValueAndName(Row.Item("取引先担当者コード２").ToString(), Row.Item("取引先担当者名２").ToString())

                ' Only the leading ten characters of each date's text form are kept, through the
                ' Substring helper. For text made of a ten-character date followed by a space and
                ' a time, only the date part remains; what empty or shorter text becomes rests on
                ' that helper.
                new_row.Item("契約締結日") = Substring(Row.Item("契約締結日").ToString(), 0, 10)
                new_row.Item("契約期間開始日") = Substring(Row.Item("契約期間開始日").ToString(), 0, 10)
                new_row.Item("契約期間終了日") = Substring(Row.Item("契約期間終了日").ToString(), 0, 10)

                new_row.Item("削除フラグ") = Row.Item("削除フラグ").ToString()
                ' The raw field object, not its string, goes to GetName_DeleteFlag. A DBNull flag
                ' therefore reaches the helper as DBNull, while the 削除フラグ column above holds an
                ' empty string.
                new_row.Item("削除フラグ名称") = GetName_DeleteFlag(Row.Item("削除フラグ"))

                ' The row is added only after all fields are set, so a missing source column
                ' throws before a half-filled row joins rv_dt.
                rv_dt.Rows.Add(new_row)
            Next

            Return rv_dt
        End Function
        ''' <summary>
        ''' Applies widths, header texts and visibility by column name, matching only names from
        ''' Create_DGVColumns, so it is meant to run once the grid's columns come from that table.
        ''' The grid reference is used only to reach its columns.
        ''' </summary>
        Public Sub Change_DGVStyle(ByRef dgv As DataGridView)
            For Each column As DataGridViewColumn In dgv.Columns
                Dim name As String = column.Name

                ' Each case must spell the name exactly as Create_DGVColumns does, including the
                ' full-width digits in names such as 取引先コード１; otherwise the column falls to Case
                ' Else and is hidden.
                Select Case name
                    Case "契約書番号"
                        ' Widths are in pixels; columns not given a width here keep the width the
                        ' grid already gave them.
                        column.Width = 105
                    Case "契約書種別コード"
                        ' Code columns are hidden because the 表示_ column beside each already shows
                        ' the code together with its name.
                        column.Visible = False
                    Case "表示_契約書種別名称"
                        column.HeaderText = "契約書種別"
                        column.Width = 110
                    Case "受発注区分コード"
                        column.Visible = False
                    Case "表示_受発注区分名称"
                        ' vbCrLf puts a line break inside the header text, so the header can show
                        ' on two lines when the grid's header style wraps.
                        column.HeaderText = "受発注" & vbCrLf & "区分"
                        column.Width = 90
                    Case "契約書名"
                        column.Width = 150
                    Case "契約件名"
                        column.Width = 150
                    Case "契約締結日"
                        column.HeaderText = "契約" & vbCrLf & "締結日"
                        column.Width = 100
                    Case "契約期間開始日"
                        column.HeaderText = "契約期間" & vbCrLf & "開始日"
                        column.Width = 100
                    Case "契約期間終了日"
                        column.HeaderText = "契約期間" & vbCrLf & "終了日"
                        column.Width = 100
                    Case "自社コード"
                        column.Visible = False
                    Case "表示_自社名"
                        column.HeaderText = "自社"
                        column.Width = 150
                    Case "取引先コード１"
                        column.Visible = False
                    Case "表示_取引先名１"
                        column.HeaderText = "取引先１"
                        column.Width = 150
                    Case "取引先コード２"
                        column.Visible = False
                    Case "表示_取引先名２"
                        column.HeaderText = "取引先２"
                        column.Width = 150
                    Case "自社担当者コード"
                        column.Visible = False
                    ' The header is set even though the column is hidden, so it reads correctly if
                    ' a caller makes the column visible later. The same holds for the two
                    ' contact-person display columns below.
                    Case "表示_自社担当者名"
                        column.HeaderText = "自社担当者"
                        column.Visible = False
                    Case "取引先担当者コード１"
                        column.Visible = False
                    Case "表示_取引先担当者名１"
                        column.HeaderText = "取引先担当者１"
                        column.Visible = False
                    Case "取引先担当者コード２"
                        column.Visible = False
                    Case "表示_取引先担当者名２"
                        column.HeaderText = "取引先担当者２"
                        column.Visible = False
                    Case "削除フラグ"
                        column.Visible = False
                    Case "削除フラグ名称"
                        ' The one-character header 削 keeps this 50-pixel column narrow.
                        column.HeaderText = "削"
                        column.Width = 50
                    ' Any name not listed is hidden. This is how the raw name columns such as
                    ' 契約書種別名称, 受発注区分名称, 自社名 and 取引先名１ stay out of view while their 表示_ forms show.
                    ' A column added to the schema stays hidden until it gets a case here.
                    Case Else
                        column.Visible = False
                End Select
            Next
        End Sub
    End Class

    'クラス：Search
    Public Class Search
        ''' <summary>
        ''' Same 32 string columns, in the same order, as List.Create_DGVColumns. The schemas are
        ''' separate copies, so a column change has to be made here, in List and in
        ''' Relationship.Create_Columns.
        ''' </summary>
        Public Function Create_DGVColumns() As DataTable
            '戻り値のデータテーブル
            Dim rv_dt As New DataTable
            rv_dt.Columns.Add("契約書番号", GetType(String))
            rv_dt.Columns.Add("契約書種別コード", GetType(String))
            rv_dt.Columns.Add("契約書種別名称", GetType(String))
            rv_dt.Columns.Add("表示_契約書種別名称", GetType(String))
            rv_dt.Columns.Add("受発注区分コード", GetType(String))
            rv_dt.Columns.Add("受発注区分名称", GetType(String))
            rv_dt.Columns.Add("表示_受発注区分名称", GetType(String))
            rv_dt.Columns.Add("契約書名", GetType(String))
            rv_dt.Columns.Add("契約件名", GetType(String))
            rv_dt.Columns.Add("契約締結日", GetType(String))
            rv_dt.Columns.Add("契約期間開始日", GetType(String))
            rv_dt.Columns.Add("契約期間終了日", GetType(String))
            rv_dt.Columns.Add("自社コード", GetType(String))
            rv_dt.Columns.Add("自社名", GetType(String))
            rv_dt.Columns.Add("表示_自社名", GetType(String))
            rv_dt.Columns.Add("取引先コード１", GetType(String))
            rv_dt.Columns.Add("取引先名１", GetType(String))
            rv_dt.Columns.Add("表示_取引先名１", GetType(String))
            rv_dt.Columns.Add("取引先コード２", GetType(String))
            rv_dt.Columns.Add("取引先名２", GetType(String))
            rv_dt.Columns.Add("表示_取引先名２", GetType(String))
            rv_dt.Columns.Add("自社担当者コード", GetType(String))
            rv_dt.Columns.Add("自社担当者名", GetType(String))
            rv_dt.Columns.Add("表示_自社担当者名", GetType(String))
            rv_dt.Columns.Add("取引先担当者コード１", GetType(String))
            rv_dt.Columns.Add("取引先担当者名１", GetType(String))
            rv_dt.Columns.Add("表示_取引先担当者名１", GetType(String))
            rv_dt.Columns.Add("取引先担当者コード２", GetType(String))
            rv_dt.Columns.Add("取引先担当者名２", GetType(String))
            rv_dt.Columns.Add("表示_取引先担当者名２", GetType(String))
            rv_dt.Columns.Add("削除フラグ", GetType(String))
            rv_dt.Columns.Add("削除フラグ名称", GetType(String))
            Return rv_dt
        End Function
        ''' <summary>
        ''' Fills rows the same way as List.Set_DGVColumns and needs the same source column names,
        ''' 自社担当者名１ included. Only the order of assignments differs, which leaves the result
        ''' unchanged because each one reads only from the source row.
        ''' </summary>
        Public Function Set_DGVColumns(ByVal v_dt As DataTable) As DataTable
            Dim rv_dt As DataTable = Create_DGVColumns()
            For Each Row As DataRow In v_dt.Rows
                Dim new_row As DataRow = rv_dt.NewRow()

                new_row.Item("契約書番号") = Row.Item("契約書番号").ToString()
                new_row.Item("契約書種別コード") = Row.Item("契約書種別コード").ToString()
                new_row.Item("契約書種別名称") = Row.Item("契約書種別名称").ToString()
                new_row.Item("表示_契約書種別名称") = Join_ValueAndName(Row.Item("契約書種別コード").ToString(), Row.Item("契約書種別名称").ToString())
                new_row.Item("受発注区分コード") = Row.Item("受発注区分コード").ToString()
                new_row.Item("受発注区分名称") = Row.Item("受発注区分名称").ToString()
                new_row.Item("表示_受発注区分名称") = Join_ValueAndName(Row.Item("受発注区分コード").ToString(), Row.Item("受発注区分名称").ToString())
                new_row.Item("契約書名") = Row.Item("契約書名").ToString()
                new_row.Item("契約件名") = Row.Item("契約件名").ToString()
                ' Date text is cut here before the company fields are copied, unlike in List; the
                ' output is the same.
                new_row.Item("契約締結日") = Substring(Row.Item("契約締結日").ToString(), 0, 10)
                new_row.Item("契約期間開始日") = Substring(Row.Item("契約期間開始日").ToString(), 0, 10)
                new_row.Item("契約期間終了日") = Substring(Row.Item("契約期間終了日").ToString(), 0, 10)
                new_row.Item("自社コード") = Row.Item("自社コード").ToString()
                new_row.Item("自社名") = Row.Item("自社名").ToString()
                new_row.Item("表示_自社名") = Join_ValueAndName(Row.Item("自社コード").ToString(), Row.Item("自社名").ToString())
                new_row.Item("取引先コード１") = Row.Item("取引先コード１").ToString()
                new_row.Item("取引先名１") = Row.Item("取引先名１").ToString()
                new_row.Item("表示_取引先名１") = Join_ValueAndName(Row.Item("取引先コード１").ToString(), Row.Item("取引先名１").ToString())
                new_row.Item("取引先コード２") = Row.Item("取引先コード２").ToString()
                new_row.Item("取引先名２") = Row.Item("取引先名２").ToString()
                new_row.Item("表示_取引先名２") = Join_ValueAndName(Row.Item("取引先コード２").ToString(), Row.Item("取引先名２").ToString())
                new_row.Item("自社担当者コード") = Row.Item("自社担当者コード").ToString()
                ' As in List, the suffixed source name 自社担当者名１ feeds the unsuffixed output column.
                new_row.Item("自社担当者名") = Row.Item("自社担当者名１").ToString()
                new_row.Item("表示_自社担当者名") = Join_ValueAndName(Row.Item("自社担当者コード").ToString(), Row.Item("自社担当者名１").ToString())
                new_row.Item("取引先担当者コード１") = Row.Item("取引先担当者コード１").ToString()
                new_row.Item("取引先担当者名１") = Row.Item("取引先担当者名１").ToString()
                new_row.Item("表示_取引先担当者名１") = Join_ValueAndName(Row.Item("取引先担当者コード１").ToString(), Row.Item("取引先担当者名１").ToString())
                new_row.Item("取引先担当者コード２") = Row.Item("取引先担当者コード２").ToString()
                new_row.Item("取引先担当者名２") = Row.Item("取引先担当者名２").ToString()
                new_row.Item("表示_取引先担当者名２") = Join_ValueAndName(Row.Item("取引先担当者コード２").ToString(), Row.Item("取引先担当者名２").ToString())
                new_row.Item("削除フラグ") = Row.Item("削除フラグ").ToString()
                ' GetName_DeleteFlag gets the raw field here too, but the name column it fills is
                ' hidden by Change_DGVStyle in this class.
                new_row.Item("削除フラグ名称") = GetName_DeleteFlag(Row.Item("削除フラグ"))

                rv_dt.Rows.Add(new_row)
            Next

            Return rv_dt
        End Function
        ''' <summary>
        ''' Matches List.Change_DGVStyle except for two settings: the three date columns are 90
        ''' pixels wide instead of 100, and the delete-flag name column is hidden.
        ''' </summary>
        Public Sub Change_DGVStyle(ByRef dgv As DataGridView)
            For Each column As DataGridViewColumn In dgv.Columns
                Dim name As String = column.Name

                Select Case name
                    Case "契約書番号"
                        column.Width = 105
                    Case "契約書種別コード"
                        column.Visible = False
                    Case "表示_契約書種別名称"
                        column.HeaderText = "契約書種別"
                        column.Width = 110
                    Case "受発注区分コード"
                        column.Visible = False
                    Case "表示_受発注区分名称"
                        column.HeaderText = "受発注" & vbCrLf & "区分"
                        column.Width = 90
                    Case "契約書名"
                        column.Width = 150
                    Case "契約件名"
                        column.Width = 150
                    Case "契約締結日"
                        column.HeaderText = "契約" & vbCrLf & "締結日"
                        ' 90 pixels here, against 100 in the list and relationship grids.
                        column.Width = 90
                    Case "契約期間開始日"
                        column.HeaderText = "契約期間" & vbCrLf & "開始日"
                        column.Width = 90
                    Case "契約期間終了日"
                        column.HeaderText = "契約期間" & vbCrLf & "終了日"
                        column.Width = 90
                    Case "自社コード"
                        column.Visible = False
                    Case "表示_自社名"
                        column.HeaderText = "自社"
                        column.Width = 150
                    Case "取引先コード１"
                        column.Visible = False
                    Case "表示_取引先名１"
                        column.HeaderText = "取引先１"
                        column.Width = 150
                    Case "取引先コード２"
                        column.Visible = False
                    Case "表示_取引先名２"
                        column.HeaderText = "取引先２"
                        column.Width = 150
                    Case "自社担当者コード"
                        column.Visible = False
                    Case "表示_自社担当者名"
                        column.HeaderText = "自社担当者"
                        column.Visible = False
                    Case "取引先担当者コード１"
                        column.Visible = False
                    Case "表示_取引先担当者名１"
                        column.HeaderText = "取引先担当者１"
                        column.Visible = False
                    Case "取引先担当者コード２"
                        column.Visible = False
                    Case "表示_取引先担当者名２"
                        column.HeaderText = "取引先担当者２"
                        column.Visible = False
                    Case "削除フラグ"
                        column.Visible = False
                    Case "削除フラグ名称"
                        column.HeaderText = "削"
                        column.Width = 50
                        ' Header and width are still set, but the column is hidden, so search
                        ' results show no deletion mark unless a caller turns it back on.
                        column.Visible = False
                    ' As in List, every unmatched name, including the raw name columns, ends up
                    ' hidden.
                    Case Else
                        column.Visible = False
                End Select
            Next
        End Sub
    End Class

    'クラス：Relationship(関連する契約書)
    Public Class Relationship
        '================================
        'メソッド
        '------------------------------------
        ' データテーブル作成
        '------------------------------------
        Public Function Create_Columns() As DataTable
            ' Identical in names, types and order to the two other schemas; Set_Columns and
            ' Change_Style depend on these exact names.
            Dim rv_dt As New DataTable
            rv_dt.Columns.Add("契約書番号", GetType(String))
            rv_dt.Columns.Add("契約書種別コード", GetType(String))
            rv_dt.Columns.Add("契約書種別名称", GetType(String))
            rv_dt.Columns.Add("表示_契約書種別名称", GetType(String))
            rv_dt.Columns.Add("受発注区分コード", GetType(String))
            rv_dt.Columns.Add("受発注区分名称", GetType(String))
            rv_dt.Columns.Add("表示_受発注区分名称", GetType(String))
            rv_dt.Columns.Add("契約書名", GetType(String))
            rv_dt.Columns.Add("契約件名", GetType(String))
            rv_dt.Columns.Add("契約締結日", GetType(String))
            rv_dt.Columns.Add("契約期間開始日", GetType(String))
            rv_dt.Columns.Add("契約期間終了日", GetType(String))
            rv_dt.Columns.Add("自社コード", GetType(String))
            rv_dt.Columns.Add("自社名", GetType(String))
            rv_dt.Columns.Add("表示_自社名", GetType(String))
            rv_dt.Columns.Add("取引先コード１", GetType(String))
            rv_dt.Columns.Add("取引先名１", GetType(String))
            rv_dt.Columns.Add("表示_取引先名１", GetType(String))
            rv_dt.Columns.Add("取引先コード２", GetType(String))
            rv_dt.Columns.Add("取引先名２", GetType(String))
            rv_dt.Columns.Add("表示_取引先名２", GetType(String))
            rv_dt.Columns.Add("自社担当者コード", GetType(String))
            rv_dt.Columns.Add("自社担当者名", GetType(String))
            rv_dt.Columns.Add("表示_自社担当者名", GetType(String))
            rv_dt.Columns.Add("取引先担当者コード１", GetType(String))
            rv_dt.Columns.Add("取引先担当者名１", GetType(String))
            rv_dt.Columns.Add("表示_取引先担当者名１", GetType(String))
            rv_dt.Columns.Add("取引先担当者コード２", GetType(String))
            rv_dt.Columns.Add("取引先担当者名２", GetType(String))
            rv_dt.Columns.Add("表示_取引先担当者名２", GetType(String))
            rv_dt.Columns.Add("削除フラグ", GetType(String))
            rv_dt.Columns.Add("削除フラグ名称", GetType(String))
            Return rv_dt
        End Function
        ''' <summary>
        ''' Same copying rules as List.Set_DGVColumns. v_dt must contain every source column read
        ''' below, 自社担当者名１ included, and the result is a new table with one row per source row.
        ''' </summary>
        Public Function Set_Columns(ByVal v_dt As DataTable) As DataTable
            Dim rv_dt As DataTable = Create_Columns()
            For Each Row As DataRow In v_dt.Rows
                Dim new_row As DataRow = rv_dt.NewRow()

                new_row.Item("契約書番号") = Row.Item("契約書番号").ToString()
                new_row.Item("契約書種別コード") = Row.Item("契約書種別コード").ToString()
                new_row.Item("契約書種別名称") = Row.Item("契約書種別名称").ToString()
                new_row.Item("表示_契約書種別名称") = Join_ValueAndName(Row.Item("契約書種別コード").ToString(), Row.Item("契約書種別名称").ToString())
                new_row.Item("受発注区分コード") = Row.Item("受発注区分コード").ToString()
                new_row.Item("受発注区分名称") = Row.Item("受発注区分名称").ToString()
                new_row.Item("表示_受発注区分名称") = Join_ValueAndName(Row.Item("受発注区分コード").ToString(), Row.Item("受発注区分名称").ToString())
                new_row.Item("契約書名") = Row.Item("契約書名").ToString()
                new_row.Item("契約件名") = Row.Item("契約件名").ToString()
                new_row.Item("自社コード") = Row.Item("自社コード").ToString()
                new_row.Item("自社名") = Row.Item("自社名").ToString()
                new_row.Item("表示_自社名") = Join_ValueAndName(Row.Item("自社コード").ToString(), Row.Item("自社名").ToString())
                new_row.Item("取引先コード１") = Row.Item("取引先コード１").ToString()
                new_row.Item("取引先名１") = Row.Item("取引先名１").ToString()
                new_row.Item("表示_取引先名１") = Join_ValueAndName(Row.Item("取引先コード１").ToString(), Row.Item("取引先名１").ToString())
                new_row.Item("取引先コード２") = Row.Item("取引先コード２").ToString()
                new_row.Item("取引先名２") = Row.Item("取引先名２").ToString()
                new_row.Item("表示_取引先名２") = Join_ValueAndName(Row.Item("取引先コード２").ToString(), Row.Item("取引先名２").ToString())
                new_row.Item("自社担当者コード") = Row.Item("自社担当者コード").ToString()
                ' The suffixed source name is mapped again to the unsuffixed output column.
                new_row.Item("自社担当者名") = Row.Item("自社担当者名１").ToString()
                new_row.Item("表示_自社担当者名") = Join_ValueAndName(Row.Item("自社担当者コード").ToString(), Row.Item("自社担当者名１").ToString())
                new_row.Item("取引先担当者コード１") = Row.Item("取引先担当者コード１").ToString()
                new_row.Item("取引先担当者名１") = Row.Item("取引先担当者名１").ToString()
                new_row.Item("表示_取引先担当者名１") = Join_ValueAndName(Row.Item("取引先担当者コード１").ToString(), Row.Item("取引先担当者名１").ToString())
                new_row.Item("取引先担当者コード２") = Row.Item("取引先担当者コード２").ToString()
                new_row.Item("取引先担当者名２") = Row.Item("取引先担当者名２").ToString()
                new_row.Item("表示_取引先担当者名２") = Join_ValueAndName(Row.Item("取引先担当者コード２").ToString(), Row.Item("取引先担当者名２").ToString())

                ' Ten-character cut of the date text through Substring, as in the other two
                ' classes.
                new_row.Item("契約締結日") = Substring(Row.Item("契約締結日").ToString(), 0, 10)
                new_row.Item("契約期間開始日") = Substring(Row.Item("契約期間開始日").ToString(), 0, 10)
                new_row.Item("契約期間終了日") = Substring(Row.Item("契約期間終了日").ToString(), 0, 10)

                new_row.Item("削除フラグ") = Row.Item("削除フラグ").ToString()
                ' As in List, the raw field object goes to GetName_DeleteFlag, so DBNull reaches
                ' it unchanged.
                new_row.Item("削除フラグ名称") = GetName_DeleteFlag(Row.Item("削除フラグ"))

                rv_dt.Rows.Add(new_row)
            Next

            Return rv_dt
        End Function

        '------------------------------------
        ' データグリッドビューのスタイル変更
        '------------------------------------
        Public Sub Change_Style(ByRef dgv As DataGridView)
            ' Uses the same widths, headers and visibility as List.Change_DGVStyle: the
            ' delete-flag name is shown and the dates are 100 pixels wide.
            For Each column As DataGridViewColumn In dgv.Columns
                Dim name As String = column.Name

                Select Case name
                    Case "契約書番号"
                        column.Width = 105
                    Case "契約書種別コード"
                        column.Visible = False
                    Case "表示_契約書種別名称"
                        column.HeaderText = "契約書種別"
                        column.Width = 110
                    Case "受発注区分コード"
                        column.Visible = False
                    Case "表示_受発注区分名称"
                        column.HeaderText = "受発注" & vbCrLf & "区分"
                        column.Width = 90
                    Case "契約書名"
                        column.Width = 150
                    Case "契約件名"
                        column.Width = 150
                    Case "契約締結日"
                        column.HeaderText = "契約" & vbCrLf & "締結日"
                        column.Width = 100
                    Case "契約期間開始日"
                        column.HeaderText = "契約期間" & vbCrLf & "開始日"
                        column.Width = 100
                    Case "契約期間終了日"
                        column.HeaderText = "契約期間" & vbCrLf & "終了日"
                        column.Width = 100
                    Case "自社コード"
                        column.Visible = False
                    Case "表示_自社名"
                        column.HeaderText = "自社"
                        column.Width = 150
                    Case "取引先コード１"
                        column.Visible = False
                    Case "表示_取引先名１"
                        column.HeaderText = "取引先１"
                        column.Width = 150
                    Case "取引先コード２"
                        column.Visible = False
                    Case "表示_取引先名２"
                        column.HeaderText = "取引先２"
                        column.Width = 150
                    Case "自社担当者コード"
                        column.Visible = False
                    Case "表示_自社担当者名"
                        column.HeaderText = "自社担当者"
                        column.Visible = False
                    Case "取引先担当者コード１"
                        column.Visible = False
                    Case "表示_取引先担当者名１"
                        column.HeaderText = "取引先担当者１"
                        column.Visible = False
                    Case "取引先担当者コード２"
                        column.Visible = False
                    Case "表示_取引先担当者名２"
                        column.HeaderText = "取引先担当者２"
                        column.Visible = False
                    Case "削除フラグ"
                        column.Visible = False
                    Case "削除フラグ名称"
                        column.HeaderText = "削"
                        column.Width = 50
                    ' Hides every name not matched above, including the raw name columns whose 表示_
                    ' forms are shown.
                    Case Else
                        column.Visible = False
                End Select
            Next
        End Sub
    End Class
End Class
