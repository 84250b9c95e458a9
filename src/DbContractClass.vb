' Reads and writes the M_契約書種別 (contract type) table through OleDbWrapper_for_Jet, each Shared
' method opening and disposing its own wrapper. SQL is built as text, with Esc_Sql doubling single
' quotes in embedded values, and read results are copied into a three-column all-String table.
' Insert issues the next two-digit code from MAX(Val(契約書種別コード)) and inserts in one transaction.
' Update uses a transaction, and Delete sets the delete flag with a single UPDATE.
Option Explicit On

Imports System.Text

''' <summary>
''' Every working member is Shared; an instance carries only the disposal flag.
''' </summary>
Public Class DbContractClass
    Implements IDisposable

#Region " 公開メソッド(プロシージャ)の定義 "

    ''' <summary>
    ''' 指定された条件で、DB読込を行い List用のデータテーブルを返します。
    ''' </summary>
    Public Shared Function Get_ForList( _
                    ByVal v_name As String, _
                    ByVal v_deltype As Declaration.enDELTYPE) As DataTable

        Using Odw As New OleDbWrapper_for_Jet

            'SQL文
            Dim w_Sql As String

            '画面表示用データテーブル
            Dim w_dt As DataTable

            '作業用データテーブル
            Dim w_dt2 As DataTable

            Dim w_sb As New StringBuilder(600)
            Dim w_where As New StringBuilder(300)

            w_sb.Append(" SELECT ")
            w_sb.Append("   A.契約書種別コード")
            w_sb.Append(" , A.契約書種別名称")
            w_sb.Append(" , A.削除フラグ")
            w_sb.Append(" FROM M_契約書種別 AS A")

            '削除フラグ
            If v_deltype = Declaration.enDELTYPE.USE Then
                ' Compares 削除フラグ with the numeric value of USE converted to text. Other enDELTYPE
                ' values add no flag condition, so deleted rows are included.
                w_where.Append(" A.削除フラグ = '" & CType(Declaration.enDELTYPE.USE, String) & "'")
            End If

            If v_name.Trim.Length > 0 Then

                If w_where.Length > 0 Then
                    w_where.Append(" AND ")
                End If

                ' Prefix match on the name, joined by AND when the flag condition exists. The
                ' blank check trims, but the value is embedded untrimmed.
                w_where.Append(" A.契約書種別名称 LIKE '" & Esc_Sql(v_name) & "%'")

            End If

            ' With neither filter, the WHERE keyword is left out and the whole table is returned
            ' in code order.
            If w_where.Length > 0 Then
                w_sb.Append(" WHERE ")
                w_sb.Append(w_where.ToString)
            End If


            w_sb.Append(" ORDER BY A.契約書種別コード")

            w_Sql = w_sb.ToString
            w_dt2 = New DataTable
            w_dt2 = Odw.Fill(w_Sql)

            ' The list methods use Set_DataTable2 and Get_OneRecord_ContractClass uses
            ' Set_DataTable1; both build the same three String columns, so every read returns the
            ' same shape.
            w_dt = Set_DataTable2(w_dt2)

            Return w_dt
        End Using

    End Function
    Public Shared Function Get_OneRecord_ContractClass(ByVal v_code As String) As DataTable

        Using Odw As New OleDbWrapper_for_Jet

            'SQL文
            Dim w_Sql As String

            '画面表示用データテーブル
            Dim w_dt As DataTable

            '作業用データテーブル
            Dim w_dt2 As DataTable

            Dim w_sb As New StringBuilder(1000)

            w_sb.Append(" SELECT ")
            w_sb.Append("   A.契約書種別コード")
            w_sb.Append(" , A.契約書種別名称")
            w_sb.Append(" , A.削除フラグ")
            w_sb.Append(" FROM M_契約書種別 AS A")

            '取得条件
            w_sb.Append(" WHERE A.契約書種別コード = '" & Esc_Sql(v_code) & "'")

            w_sb.Append(" ORDER BY A.契約書種別コード")

            w_Sql = w_sb.ToString
            w_dt2 = New DataTable
            w_dt2 = Odw.Fill(w_Sql)

            w_dt = Set_DataTable1(w_dt2)

            Return w_dt
        End Using

    End Function

    ''' <summary>
    ''' Builds the same query, with the same filters, ordering and output schema, as Get_ForList.
    ''' </summary>
    Public Shared Function Get_ForSearch( _
                    ByVal v_name As String, _
                    ByVal v_deltype As Declaration.enDELTYPE) As DataTable

        Using Odw As New OleDbWrapper_for_Jet

            'SQL文
            Dim w_Sql As String

            '画面表示用データテーブル
            Dim w_dt As DataTable

            '作業用データテーブル
            Dim w_dt2 As DataTable

            Dim w_sb As New StringBuilder(600)
            Dim w_where As New StringBuilder(300)

            w_sb.Append(" SELECT ")
            w_sb.Append("   A.契約書種別コード")
            w_sb.Append(" , A.契約書種別名称")
            w_sb.Append(" , A.削除フラグ")
            w_sb.Append(" FROM M_契約書種別 AS A")

            '削除フラグ
            If v_deltype = Declaration.enDELTYPE.USE Then
                w_where.Append(" A.削除フラグ = '" & CType(Declaration.enDELTYPE.USE, String) & "'")
            End If

            If v_name.Trim.Length > 0 Then

                If w_where.Length > 0 Then
                    w_where.Append(" AND ")
                End If

                w_where.Append(" A.契約書種別名称 LIKE '" & Esc_Sql(v_name) & "%'")

            End If

            If w_where.Length > 0 Then
                w_sb.Append(" WHERE ")
                w_sb.Append(w_where.ToString)
            End If


            w_sb.Append(" ORDER BY A.契約書種別コード")

            w_Sql = w_sb.ToString
            w_dt2 = New DataTable
            w_dt2 = Odw.Fill(w_Sql)

            w_dt = Set_DataTable2(w_dt2)

            Return w_dt
        End Using

    End Function

    ''' <summary>
    ''' 契約書種別テーブルに1レコード(行)をInsertします
    ''' </summary>
    ''' <param name="v_ccc">追加するレコード</param>
    ''' <returns>True:成功  False:失敗</returns>
    Public Shared Function Insert(ByVal v_ccc As ContractClassColumns) As Boolean

        Using w_odw As New OleDbWrapper_for_Jet

            Dim w_SeqCode As String     '新規採番コード

            ' The transaction starts before numbering, so the MAX read and the INSERT are
            ' committed or rolled back together.
            w_odw.BeginTran()

            Try

                '新コードの取得
                w_SeqCode = Get_NewCode_ContractClass(w_odw)
                ' v_ccc is ByVal, so the assigned code reaches Insert_ContractClass but is not
                ' seen by the caller.
                v_ccc.ClassCode = w_SeqCode


                Insert_ContractClass(w_odw, v_ccc)

                w_odw.CommitTran()
                Return True

            Catch ex As Exception
                ' Exceptions are swallowed after rollback, and the caller gets only False.
                w_odw.RollbackTran()
                Return False
            End Try

        End Using

    End Function

    ''' <summary>
    ''' 契約書種別テーブルに1レコード(行)をUPDATEします
    ''' </summary>
    ''' <param name="v_ccc">更新するレコード</param>
    ''' <returns>True:成功  False:失敗</returns>
    Public Shared Function Update(ByVal v_ccc As ContractClassColumns) As Boolean

        Using w_odw As New OleDbWrapper_for_Jet

            w_odw.BeginTran()

            Try

                ' The affected-row count is ignored, so an unmatched code still commits and
                ' returns True.
                Update_ContractClass(w_odw, v_ccc)

                w_odw.CommitTran()
                Return True

            Catch ex As Exception
                w_odw.RollbackTran()
                Return False
            End Try

        End Using

    End Function

    ''' <summary>
    ''' データの削除（UPDATE)
    ''' </summary>
    ''' <param name="v_code">削除対象コード</param>
    ''' <returns>0:更新失敗  1～:更新成功</returns>
    Public Shared Function Delete(ByVal v_code As String) As Integer

        ' Logical delete outside a transaction; the return value is the affected-row count, 0 when
        ' no row has the code.
        Using w_odw As New OleDbWrapper_for_Jet

            Dim w_sb As New StringBuilder(1000)
            Dim w_sql As String
            Dim w_Exec As Integer

            w_sb.Append("UPDATE M_契約書種別 SET ")
            w_sb.Append("   削除フラグ = '" & CType(Declaration.enDELETE.DEL, String) & "'")
            w_sb.Append(" , 最終更新日時 = #" & CStr(Now) & "#")
            w_sb.Append(" WHERE 契約書種別コード = '" & Esc_Sql(v_code) & "'")

            w_sql = w_sb.ToString
            w_Exec = 0

            w_Exec = w_odw.Execute(w_sql)

            Return w_Exec

        End Using

    End Function

#End Region

#Region " ローカル(内部で使用する)関数の定義 "

    ''' <summary>
    ''' SQL文字列リテラルに埋め込む値の単一引用符をエスケープします。
    ''' </summary>
    Private Shared Function Esc_Sql(ByVal v_value As String) As String

        ' Nothing is returned unchanged; joined with & it becomes an empty string, so the SQL
        ' receives ''.
        If v_value Is Nothing Then
            Return v_value
        End If

        Return v_value.Replace("'", "''")

    End Function

    ''' <summary>
    ''' DataTableの容器となるスキーマを定義し、返します。
    ''' </summary>
    Private Shared Function Get_DataTable1() As DataTable

        Dim w_dt As New DataTable

        w_dt.Columns.Add("契約書種別コード", GetType(String))
        w_dt.Columns.Add("契約書種別名称", GetType(String))
        w_dt.Columns.Add("削除フラグ", GetType(String))

        Return w_dt

    End Function

    ''' <summary>
    ''' 引数テーブルの情報を整理し、画面に提供するデータテーブルを返します。
    ''' </summary>
    Private Shared Function Set_DataTable1(ByVal v_dt As DataTable) As DataTable

        Dim w_dt As DataTable = Get_DataTable1()
        Dim w_row As DataRow

        For Each w_drow As DataRow In v_dt.Rows

            w_row = w_dt.NewRow

            w_row("契約書種別コード") = w_drow("契約書種別コード")
            w_row("契約書種別名称") = w_drow("契約書種別名称")
            w_row("削除フラグ") = w_drow("削除フラグ")

            w_dt.Rows.Add(w_row)

        Next

        Return w_dt

    End Function

    ''' <summary>
    ''' DataTableの容器となるスキーマを定義し、返します。
    ''' </summary>
    Private Shared Function Get_DataTable2() As DataTable

        Dim w_dt As New DataTable

        w_dt.Columns.Add("契約書種別コード", GetType(String))
        w_dt.Columns.Add("契約書種別名称", GetType(String))
        w_dt.Columns.Add("削除フラグ", GetType(String))

        Return w_dt

    End Function

    ''' <summary>
    ''' 引数テーブルの情報を整理し、画面に提供するデータテーブルを返します。
    ''' </summary>
    Private Shared Function Set_DataTable2(ByVal v_dt As DataTable) As DataTable

        Dim w_dt As DataTable = Get_DataTable2()
        Dim w_row As DataRow

        For Each w_drow As DataRow In v_dt.Rows

            w_row = w_dt.NewRow

            w_row("契約書種別コード") = w_drow("契約書種別コード")
            w_row("契約書種別名称") = w_drow("契約書種別名称")
            w_row("削除フラグ") = w_drow("削除フラグ")

            w_dt.Rows.Add(w_row)

        Next

        Return w_dt

    End Function

    ''' <summary>
    ''' ＤＢから次の契約書種別コードを取得します。
    ''' </summary>
    ''' <param name="v_odw">OleDbWrapper</param>
    ''' <returns>契約書種別コード</returns>
    Private Shared Function Get_NewCode_ContractClass(ByVal v_odw As OleDbWrapper_for_Jet) As String

        Dim w_sql As String
        Dim w_sb As New StringBuilder(1000)
        Dim w_dt As DataTable
        Dim w_dr As DataRow

        w_sb.Append(" SELECT MAX(Val(契約書種別コード)) AS 最大契約書種別コード")
        w_sb.Append(" FROM M_契約書種別 ")

        w_sql = w_sb.ToString

        w_dt = New DataTable
        w_dt = v_odw.Fill(w_sql)

        ' An empty table makes MAX return Null, so numbering starts at "01".
        If w_dt.Rows.Count = 0 OrElse w_dt.Rows(0).Item("最大契約書種別コード").Equals(DBNull.Value) Then
            Return String.Format("{0:" & FORMAT_CODE & "}", 1)
        End If

        w_dr = w_dt.Rows(0)
        ' Example: a maximum of "07" gives 8 and then "08". Codes are compared by numeric value,
        ' so "100" ranks above "99"; a non-numeric code counts as 0.
        Return String.Format("{0:" & FORMAT_CODE & "}", CType(w_dr("最大契約書種別コード").ToString, Long) + 1)

    End Function

    ''' <summary>
    ''' 契約書種別テーブル(M_契約書種別)にInsertを実行します。
    ''' </summary>
    ''' <param name="v_odw">OleDbWrapper</param>
    ''' <param name="v_ccc">追加するレコード</param>
    ''' <returns>追加レコード数</returns>
    Private Shared Function Insert_ContractClass(ByVal v_odw As OleDbWrapper_for_Jet, ByVal v_ccc As ContractClassColumns) As Integer

        Dim w_sb As New StringBuilder(1000)
        Dim w_sql As String
        Dim w_ret As Integer

        w_sb.Append(" INSERT INTO M_契約書種別 (")
        w_sb.Append("   契約書種別コード")
        w_sb.Append(" , 契約書種別名称")
        w_sb.Append(" , 削除フラグ")
        w_sb.Append(" , 登録日時")
        w_sb.Append(" ) VALUES ( ")
        ' The code is the one just assigned by Get_NewCode_ContractClass, and 登録日時 comes from the
        ' local clock.
        w_sb.Append("   '" & Esc_Sql(v_ccc.ClassCode) & "'")
        w_sb.Append(" , '" & Esc_Sql(v_ccc.ClassName) & "'")
        w_sb.Append(" , '" & Esc_Sql(v_ccc.DelFlag) & "'")
        w_sb.Append(" , #" & CStr(Now) & "#")
        w_sb.Append(" )")

        w_sql = w_sb.ToString
        w_ret = 0

        w_ret = v_odw.Execute(w_sql)

        Return w_ret

    End Function

    ''' <summary>
    ''' 契約書種別テーブル(M_契約書種別)にUpdateを実行します。
    ''' </summary>
    ''' <param name="v_odw">OleDbWrapper</param>
    ''' <param name="v_ccc">更新するレコード</param>
    ''' <returns>更新レコード数</returns>
    Private Shared Function Update_ContractClass(ByVal v_odw As OleDbWrapper_for_Jet, ByVal v_ccc As ContractClassColumns) As Integer

        Dim w_sb As New StringBuilder(3000)
        Dim w_sql As String
        Dim w_ret As Integer

        w_sb.Append(" UPDATE M_契約書種別 SET ")
        w_sb.Append("   契約書種別名称 = '" & Esc_Sql(v_ccc.ClassName) & "'")
        w_sb.Append(" , 削除フラグ = '" & Esc_Sql(v_ccc.DelFlag) & "'")
        w_sb.Append(" , 最終更新日時 = #" & CStr(Now) & "#")
        ' The code only locates the row; the name and flag are overwritten with whatever the
        ' structure holds.
        w_sb.Append(" WHERE 契約書種別コード = '" & Esc_Sql(v_ccc.ClassCode) & "'")

        w_sql = w_sb.ToString
        w_ret = 0

        w_ret = v_odw.Execute(w_sql)

        Return w_ret

    End Function

#End Region

#Region " 公開構造体の定義 "

    ''' <summary>
    ''' 契約書種別テーブルを操作するために使用する構造体を定義します。
    ''' </summary>
    Public Structure ContractClassColumns

        Public ClassCode As String               '契約書種別コード
        Public ClassName As String               '契約書種別名称
        Public DelFlag As String

    End Structure

#End Region

#Region " IDisposableの実装 "

    Private disposedValue As Boolean = False        ' 重複する呼び出しを検出するには

    ''' <summary>
    ''' Format of issued codes: 1 becomes "01" and 8 becomes "08". Values above 99 keep all their
    ''' digits, so 100 becomes "100".
    ''' </summary>
    Private Const FORMAT_CODE As String = "00"

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' Nothing is released here, so disposing only sets the flag.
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

#End Region

End Class
