' Fills WinForms combo boxes with code lists taken from master tables through
' OleDbWrapper_for_Jet. Each method queries one table, builds a "code:name" display column and a
' code value column, optionally inserts an empty row at the top, and binds a copy of the table to
' the target combo. The linked contract-type overload filters by the value selected in another
' combo, so it has to be called again whenever that selection changes. The class holds no
' resources; Dispose only sets a flag.
Option Strict On


''' <summary>
''' システムデータモジュール
''' </summary>
Public Class DbSysdata
    Implements IDisposable

#Region "フィールド"
    Private disposedValue As Boolean = False        ' 重複する呼び出しを検出するには
#End Region

#Region "コンボボックス用データ取得（Public）"
    ''' <summary>
    ''' コンボボックスデータを取得（契約書種別）
    ''' </summary>
    ''' <param name="v_target">データをバインドするコンボボックス</param>
    ''' <param name="v_addblank">空白行の要否</param>
    Public Shared Sub GetCombo_Class(ByVal v_target As ComboBox, ByVal v_addblank As Boolean)
        ' Lists only non-deleted contract classes, ordered by code. Jet's & operator joins code
        ' and name, so code 01 with name X displays as "01:X".
        Using odw As New OleDbWrapper_for_Jet

            Dim sql As New System.Text.StringBuilder(1000)

            sql.Append(" SELECT ")
            sql.Append("   A.契約書種別コード & ':' & A.契約書種別名称 AS disp")
            sql.Append(" , A.契約書種別コード AS val")
            sql.Append(" , A.契約書種別名称")
            sql.Append(" FROM M_契約書種別 AS A")
            sql.Append(" WHERE A.削除フラグ = '" & 0 & "'")
            sql.Append(" ORDER BY A.契約書種別コード")

            Dim ret As String = sql.ToString()

            Dim dt As New Data.DataTable()
            dt = odw.Fill(ret)

            ' The blank row comes from the result's own schema and is inserted at index 0, making
            ' it the first item. Its value is "", so callers can tell "nothing chosen" apart from
            ' a real code.
            If v_addblank = True Then
                Dim dr As DataRow = dt.NewRow
                dr("disp") = ""
                dr("val") = ""
                dr("契約書種別名称") = ""
                dt.Rows.InsertAt(dr, 0)
            End If

            ' Binds a copy of the table. DisplayMember and ValueMember name the disp and val
            ' aliases from the SELECT, so the aliases and these names must be changed together.
            v_target.DataSource = dt.Copy
            v_target.DisplayMember = "disp"
            v_target.ValueMember = "val"
        End Using
    End Sub


    ''' <summary>
    ''' コンボボックスデータを取得（契約区分）
    ''' </summary>
    ''' <param name="v_target">データをバインドするコンボボックス</param>
    ''' <param name="v_addblank">空白行の要否</param>
    Public Shared Sub GetCombo_Type(ByVal v_target As ComboBox, ByVal v_addblank As Boolean)
        ' Same pattern as GetCombo_Class, listing every non-deleted contract type regardless of
        ' class.
        Using odw As New OleDbWrapper_for_Jet

            Dim sql As New System.Text.StringBuilder(1000)

            sql.Append(" SELECT ")
            sql.Append("   A.契約区分コード & ':' & A.契約区分名称 AS disp")
            sql.Append(" , A.契約区分コード AS val")
            sql.Append(" , A.契約区分名称")
            sql.Append(" FROM M_契約区分 AS A")
            sql.Append(" WHERE A.削除フラグ = '" & 0 & "'")
            sql.Append(" ORDER BY A.契約区分コード")

            Dim ret As String = sql.ToString()

            Dim dt As New Data.DataTable()
            dt = odw.Fill(ret)

            If v_addblank = True Then
                Dim dr As DataRow = dt.NewRow
                dr("disp") = ""
                dr("val") = ""
                dr("契約区分名称") = ""
                dt.Rows.InsertAt(dr, 0)
            End If

            v_target.DataSource = dt.Copy
            v_target.DisplayMember = "disp"
            v_target.ValueMember = "val"
        End Using
    End Sub
    ''' <summary>
    ''' コンボボックスデータを取得（契約区分）契約種別とリンク
    ''' </summary>
    ''' <param name="v_target">データをバインドするコンボボックス</param>
    ''' <param name="v_addblank">空白行の要否</param>
    ''' <param name="v_class_code">契約書種別のコンボボックス</param>
    Public Shared Sub GetCombo_Type(ByVal v_target As ComboBox, ByVal v_addblank As Boolean, ByVal v_class_code As ComboBox)
        ' Reads the val column of the item selected in the class combo and keeps only the
        ' non-deleted types belonging to that class.
        Using odw As New OleDbWrapper_for_Jet

            Dim sql As New System.Text.StringBuilder(1000)

            sql.Append(" SELECT ")
            sql.Append("   A.契約区分コード & ':' & A.契約区分名称 AS disp")
            sql.Append(" , A.契約区分コード AS val")
            sql.Append(" , A.契約区分名称")
            sql.Append(" FROM M_契約区分 AS A")
            sql.Append(" WHERE A.契約書種別コード = '" & EscapeSql(SharedMethod.Get_ComboValue_SelectedItem(v_class_code, "val")) & "'")
            sql.Append(" AND A.削除フラグ = '" & 0 & "'")
            sql.Append(" ORDER BY A.契約区分コード")

            Dim ret As String = sql.ToString()

            Dim dt As New Data.DataTable()
            dt = odw.Fill(ret)

            If v_addblank = True Then
                Dim dr As DataRow = dt.NewRow
                dr("disp") = ""
                dr("val") = ""
                dr("契約区分名称") = ""
                dt.Rows.InsertAt(dr, 0)
            End If

            v_target.DataSource = dt.Copy
            v_target.DisplayMember = "disp"
            v_target.ValueMember = "val"
        End Using
    End Sub


    ''' <summary>
    ''' コンボボックスデータを取得（受発注区分）
    ''' </summary>
    ''' <param name="v_target">データをバインドするコンボボックス</param>
    ''' <param name="v_addblank">空白行の要否</param>
    Public Shared Sub GetCombo_OrderType(ByVal v_target As ComboBox, ByVal v_addblank As Boolean)
        Using odw As New OleDbWrapper_for_Jet

            Dim sql As New System.Text.StringBuilder(1000)

            sql.Append(" SELECT ")
            sql.Append("   A.受発注区分コード & ':' & A.受発注区分名称 AS disp")
            sql.Append(" , A.受発注区分コード AS val")
            sql.Append(" , A.受発注区分名称")
            ' This table has no deletion filter, so every row is listed.
            sql.Append(" FROM S_受発注区分 AS A")
            sql.Append(" ORDER BY A.受発注区分コード")

            Dim ret As String = sql.ToString()

            Dim dt As New Data.DataTable()
            dt = odw.Fill(ret)

            If v_addblank = True Then
                Dim dr As DataRow = dt.NewRow
                dr("disp") = ""
                dr("val") = ""
                dr("受発注区分名称") = ""
                dt.Rows.InsertAt(dr, 0)
            End If

            v_target.DataSource = dt.Copy
            v_target.DisplayMember = "disp"
            v_target.ValueMember = "val"
        End Using
    End Sub

    ''' <summary>
    ''' コンボボックスデータを取得（受発注区分）
    ''' </summary>
    ''' <param name="v_target">データをバインドするコンボボックス</param>
    ''' <param name="v_addblank">空白行の要否</param>
    ''' <param name="v_delcode">除外する区分コード</param>
    Public Shared Sub GetCombo_OrderType(ByVal v_target As ComboBox, ByVal v_addblank As Boolean, ByVal v_delcode As String)
        Using odw As New OleDbWrapper_for_Jet

            Dim sql As New System.Text.StringBuilder(1000)

            sql.Append(" SELECT ")
            sql.Append("   A.受発注区分コード & ':' & A.受発注区分名称 AS disp")
            sql.Append(" , A.受発注区分コード AS val")
            sql.Append(" , A.受発注区分名称")
            sql.Append(" FROM S_受発注区分 AS A")

            ' A blank exclusion code lists every row. Otherwise only the one matching code is left
            ' out: excluding "2" keeps all the other codes.
            If v_delcode.Trim.Length > 0 Then
                sql.Append(" WHERE A.受発注区分コード <> '" & EscapeSql(v_delcode) & "'")
            End If

            sql.Append(" ORDER BY A.受発注区分コード")

            Dim ret As String = sql.ToString()

            Dim dt As New Data.DataTable()
            dt = odw.Fill(ret)

            If v_addblank = True Then
                Dim dr As DataRow = dt.NewRow
                dr("disp") = ""
                dr("val") = ""
                dr("受発注区分名称") = ""
                dt.Rows.InsertAt(dr, 0)
            End If

            v_target.DataSource = dt.Copy
            v_target.DisplayMember = "disp"
            v_target.ValueMember = "val"
        End Using
    End Sub
#End Region


#Region "内部処理"
    ''' <summary>
    ''' SQL文字列リテラル用に単一引用符をエスケープ
    ''' </summary>
    Private Shared Function EscapeSql(ByVal v_value As String) As String
        ' Doubles single quotes so the excluded code or linked class value stays inside its '...'
        ' literal; Nothing passes through unchanged.
        If v_value Is Nothing Then Return v_value
        Return v_value.Replace("'", "''")
    End Function
#End Region


    '==================================================
    '■Dispose
    '==================================================
#Region "Disposeユーザーコード"

    ''' <summary>
    ''' Disposeメソッドによるユーザーコードが呼び出されるときにTrue それ以外の場合はFalse
    ''' </summary>
    ''' <param name="disposing"></param>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' Nothing is released here, because the methods open and close their own wrappers; the
        ' flag only marks the instance as disposed.
        If Not disposedValue Then
            If disposing Then

            End If
        End If
        disposedValue = True
    End Sub

#End Region

#Region " IDisposable Support "
    ''' <summary>
    ''' リソースを解放する
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Runs the core routine with True and suppresses finalization, even though no finalizer is
        ' declared.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region


End Class
