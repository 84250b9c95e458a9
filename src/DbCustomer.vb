' Reads, registers, updates and logically deletes rows of the M_取引先 table through
' OleDbWrapper_for_Jet. Each SQL statement is built as text, and EscapeSql doubles the single
' quotes in every value. The three search functions share one column list and pass their raw
' result through Set_DataTable1, so callers get the same 17-column, all-String schema from each of
' them. Insert and Update run their work in a transaction on a single wrapper, and Insert
' generates the new code inside that same transaction before writing the row. The duplicate check
' stores its result rows in a shared field, so IsDuplicate must be read before Get_DuplicateData.
' Each public method opens and disposes its own wrapper, so instances of the class hold no
' resources.
Option Strict On


''' <summary>
''' 取引先データモジュール
''' </summary>
Public Class DbCustomer
    Implements IDisposable


    '==========================
    '--- フィールド
    '==========================
    Private disposedValue As Boolean = False        ' 重複する呼び出しを検出するには

    ''' <summary>
    ''' Custom numeric format for issued codes: the number is zero-padded to at least four digits,
    ''' so 7 becomes "0007" while 12345 stays "12345", because the format pads but never truncates.
    ''' </summary>
    Private Const FORMAT_CODE As String = "0000"    ' 取引先コードの書式


    '==========================
    '--- 構造体
    '==========================
    ''' <summary>
    ''' 取引先情報の各項目定義（構造体用）
    ''' </summary>
    Public Structure CustomerColumns

        ''' <summary>取引先コード</summary>
        Public Code As String

        ''' <summary>漢字名称</summary>
        Public NameKanji As String

        ''' <summary>カナ名称</summary>
        Public NameKana As String

        ''' <summary>自社表示フラグ</summary>
        Public OwnCompanyFlag As String

        ''' <summary>取引先表示フラグ</summary>
        Public PartnerCompanyFlag As String

        ''' <summary>郵便番号</summary>
        Public ZipCode As String

        ''' <summary>都道府県</summary>
        Public Todofuken As String

        ''' <summary>市区町村</summary>
        Public Sikutyoson As String

        ''' <summary>番地</summary>
        Public Banti As String

        ''' <summary>建物</summary>
        Public Building As String

        ''' <summary>電話番号</summary>
        Public Tel As String

        ''' <summary>FAX番号</summary>
        Public Fax As String

        ''' <summary>締日</summary>
        Public ClosingDay As String

        ''' <summary>支払日</summary>
        Public PaymentDay As String

        ''' <summary>請求期限日</summary>
        Public ExpirationDay As String

        ''' <summary>備考</summary>
        Public Note As String

        ''' <summary>削除フラグ</summary>
        Public DelFlag As String

    End Structure


    '==========================
    '--- プロパティ
    '==========================
#Region "プロパティ"

    ''' <summary>
    ''' 重複取引先が存在するかを返す（名称）
    ''' </summary>
    Public Shared ReadOnly Property IsDuplicate(ByVal v_code As String, ByVal v_name As String, ByVal v_kana As String) As Boolean
        Get
            ' Runs the name/kana search for other customers and stores the matching rows in
            ' _duplicate as a side effect; any count above zero counts as a possible duplicate.
            ' Because the field is Shared, each read of this property replaces the rows that
            ' Get_DuplicateData returns to every caller.
            If GetCount_DuplicateName(v_code, v_name, v_kana, _duplicate) <= 0 Then
                Return False
            Else
                Return True
            End If
        End Get
    End Property
    ''' <summary>
    ''' Holds the rows found by the most recent IsDuplicate read; it is Nothing until that property
    ''' has been read once.
    ''' </summary>
    Private Shared _duplicate As DataTable

    ''' <summary>
    ''' 重複取引先のデータを返す（名称）
    ''' </summary>
    Public Shared ReadOnly Property Get_DuplicateData As DataTable
        Get
            ' Returns whatever the last IsDuplicate read stored and runs no query of its own, so
            ' read IsDuplicate first with the intended arguments.
            Return _duplicate
        End Get
    End Property
#End Region


    '==================================================
    '■検索
    '==================================================
    ''' <summary>
    ''' リスト用の取引先データを取得（名称）
    ''' </summary>
    Public Shared Function Get_ForList(ByVal v_nametype As Declaration.enNAMETYPE, ByVal v_name As String _
                                                                    , ByVal v_deltype As Declaration.enDELTYPE) As DataTable
        Using odw As New OleDbWrapper_for_Jet

            Dim sql As New System.Text.StringBuilder(1000)
            Dim where As New System.Text.StringBuilder(300)

            sql.Append(" SELECT ")
            sql.Append("   A.取引先コード")
            sql.Append(" , A.取引先名")
            sql.Append(" , A.取引先名カナ")
            sql.Append(" , A.自社表示フラグ")
            sql.Append(" , A.取引先表示フラグ")
            sql.Append(" , A.郵便番号")
            sql.Append(" , A.都道府県")
            sql.Append(" , A.市区町村")
            sql.Append(" , A.番地")
            sql.Append(" , A.ビル名")
            sql.Append(" , A.電話番号")
            sql.Append(" , A.FAX番号")
            sql.Append(" , A.締日")
            sql.Append(" , A.支払日")
            sql.Append(" , A.請求期限日")
            sql.Append(" , A.備考")
            sql.Append(" , A.削除フラグ")
            sql.Append(" FROM M_取引先 AS A")

            ' Only the USE delete type restricts the result to rows whose flag is '0'; any other
            ' value also returns logically deleted rows.
            If v_deltype = Declaration.enDELTYPE.USE Then
                where.Append(" A.削除フラグ = '0'")
            End If

            '取引先名（前方一致検索）
            If v_name.Trim.Length > 0 Then
                ' A blank or whitespace-only name adds no name filter. Otherwise the untrimmed
                ' name is escaped and followed by %, which gives a prefix match: "ab" becomes LIKE
                ' 'ab%'. A name type other than KANA or KANJI adds nothing.
                Select Case v_nametype
                    Case Declaration.enNAMETYPE.KANA
                        ' The AND is written only when the delete filter is already present, so
                        ' the clause reads correctly with or without it.
                        If where.Length > 0 Then where.Append(" AND ")
                        where.Append(" A.取引先名カナ LIKE '" & EscapeSql(v_name) & "%'")
                    Case Declaration.enNAMETYPE.KANJI
                        If where.Length > 0 Then where.Append(" AND ")
                        where.Append(" A.取引先名 LIKE '" & EscapeSql(v_name) & "%'")
                End Select
            End If

            ' WHERE is emitted only when at least one condition was built, so a non-USE delete
            ' type with a blank name returns every row.
            If where.Length > 0 Then
                sql.Append(" WHERE ")
                sql.Append(where.ToString)
            End If

            '並び替え
            sql.Append(" ORDER BY A.取引先コード")

            Dim ret As String = sql.ToString()

            Dim dt As New Data.DataTable()
            ' The empty table created on the previous line is discarded and replaced by the one
            ' Fill returns.
            dt = odw.Fill(ret)

            ' Copies the result into the fixed schema, so every search hands back the same column
            ' set typed as String.
            Dim dt1 As DataTable = Set_DataTable1(dt)

            Return dt1
        End Using
    End Function


    ''' <summary>
    ''' Looks up one customer by exact code, using the same column list and schema as the searches.
    ''' The result has no rows when the code does not exist, so callers must check Rows.Count before
    ''' reading row 0.
    ''' </summary>
    Public Shared Function Get_OneRecord_Customer(ByVal v_code As String) As DataTable
        Using odw As New OleDbWrapper_for_Jet

            Dim sql As New System.Text.StringBuilder(1000)

            sql.Append(" SELECT ")
            sql.Append("   A.取引先コード")
            sql.Append(" , A.取引先名")
            sql.Append(" , A.取引先名カナ")
            sql.Append(" , A.自社表示フラグ")
            sql.Append(" , A.取引先表示フラグ")
            sql.Append(" , A.郵便番号")
            sql.Append(" , A.都道府県")
            sql.Append(" , A.市区町村")
            sql.Append(" , A.番地")
            sql.Append(" , A.ビル名")
            sql.Append(" , A.電話番号")
            sql.Append(" , A.FAX番号")
            sql.Append(" , A.締日")
            sql.Append(" , A.支払日")
            sql.Append(" , A.請求期限日")
            sql.Append(" , A.備考")
            sql.Append(" , A.削除フラグ")
            sql.Append(" FROM M_取引先 AS A")

            ' The comparison is exact and done on text, so "12" does not find the row whose code
            ' is "0012".
            sql.Append(" WHERE A.取引先コード = '" & EscapeSql(v_code) & "'")

            '並び替え
            sql.Append(" ORDER BY A.取引先コード")

            Dim ret As String = sql.ToString()

            Dim dt As New Data.DataTable()
            dt = odw.Fill(ret)

            Dim dt1 As DataTable = Set_DataTable1(dt)

            Return dt1
        End Using
    End Function


    ''' <summary>
    ''' 検索用の取引先データを取得
    ''' </summary>
    Public Shared Function Get_ForSearch(ByVal v_nametype As Declaration.enNAMETYPE _
                                        , ByVal v_name As String _
                                        , ByVal v_deltype As Declaration.enDELTYPE _
                                        , ByVal v_onwcompany As Boolean _
                                        , ByVal v_partnercompany As Boolean) As DataTable
        Using odw As New OleDbWrapper_for_Jet

            Dim sql As New System.Text.StringBuilder(1000)
            Dim where As New System.Text.StringBuilder(300)

            sql.Append(" SELECT ")
            sql.Append("   A.取引先コード")
            sql.Append(" , A.取引先名")
            sql.Append(" , A.取引先名カナ")
            sql.Append(" , A.自社表示フラグ")
            sql.Append(" , A.取引先表示フラグ")
            sql.Append(" , A.郵便番号")
            sql.Append(" , A.都道府県")
            sql.Append(" , A.市区町村")
            sql.Append(" , A.番地")
            sql.Append(" , A.ビル名")
            sql.Append(" , A.電話番号")
            sql.Append(" , A.FAX番号")
            sql.Append(" , A.締日")
            sql.Append(" , A.支払日")
            sql.Append(" , A.請求期限日")
            sql.Append(" , A.備考")
            sql.Append(" , A.削除フラグ")
            sql.Append(" FROM M_取引先 AS A")

            If v_deltype = Declaration.enDELTYPE.USE Then
                where.Append(" A.削除フラグ = '0'")
            End If

            '取引先名（前方一致検索）
            If v_name.Trim.Length > 0 Then
                Select Case v_nametype
                    Case Declaration.enNAMETYPE.KANA
                        If where.Length > 0 Then where.Append(" AND ")
                        where.Append(" A.取引先名カナ LIKE '" & EscapeSql(v_name) & "%'")
                    Case Declaration.enNAMETYPE.KANJI
                        If where.Length > 0 Then where.Append(" AND ")
                        where.Append(" A.取引先名 LIKE '" & EscapeSql(v_name) & "%'")
                End Select
            End If

            ' Flag filter: partner only requires 取引先表示フラグ '1'; own company only requires 自社表示フラグ
            ' '1'; both false requires both flags to be '0'. When both are true, no flag condition
            ' is added.
            If (v_onwcompany = False AndAlso v_partnercompany = True) Then
                If where.Length > 0 Then where.Append(" AND ")
                where.Append(" A.取引先表示フラグ = '" & 1 & "'")
            ElseIf (v_onwcompany = True AndAlso v_partnercompany = False) Then
                If where.Length > 0 Then where.Append(" AND ")
                where.Append(" A.自社表示フラグ = '" & 1 & "'")
            ElseIf (v_onwcompany = False AndAlso v_partnercompany = False) Then
                If where.Length > 0 Then where.Append(" AND ")
                where.Append(" A.自社表示フラグ = '" & 0 & "'")
                ' At this point where is never empty, because of the append just above, so this
                ' AND is always added.
                If where.Length > 0 Then where.Append(" AND ")
                where.Append(" A.取引先表示フラグ = '" & 0 & "'")
            End If

            If where.Length > 0 Then
                sql.Append(" WHERE ")
                sql.Append(where.ToString)
            End If

            '並び替え
            sql.Append(" ORDER BY A.取引先コード")

            Dim ret As String = sql.ToString()

            Dim dt As New Data.DataTable()
            dt = odw.Fill(ret)

            Dim dt1 As DataTable = Set_DataTable1(dt)

            Return dt1
        End Using
    End Function


    '==============================
    '■登録
    '==============================
    Public Shared Function Insert(ByRef v_customer As CustomerColumns) As Boolean
        ' Code generation and the INSERT run on the same wrapper inside one transaction, so they
        ' commit or roll back together.
        Using odw As New OleDbWrapper_for_Jet

            odw.BeginTran()

            Try

                Dim newcode As String = Get_NewCode_Customer(odw)       '取引先コード
                ' Because v_customer is ByRef, the generated code is written back into the
                ' caller's structure. It stays set there even if the insert that follows fails and
                ' the method returns False.
                v_customer.Code = newcode
                Insert_Customer(odw, v_customer)

                odw.CommitTran()

                ' Any exception from code generation or the insert causes a rollback and is
                ' reported only as False; the exception itself is not passed on to the caller.
                Insert = True

            Catch ex As Exception

                odw.RollbackTran()

                Insert = False

            End Try
        End Using
    End Function

    ''' <summary>
    ''' 取引先データの1レコードを削除
    ''' </summary>
    ''' <param name="v_code">取引先コード</param>
    Public Shared Function Delete(ByVal v_code As String) As Integer
        ' Marks the row as deleted (flag '1') and stamps the update time instead of removing it,
        ' so the 削除フラグ = '0' filters used elsewhere hide it. It runs without a transaction and
        ' returns the affected row count, which is 0 when no row has that code.
        Using odw As New OleDbWrapper_for_Jet

            Dim sql As New System.Text.StringBuilder(1000)
            sql.Append("UPDATE M_取引先 SET ")
            sql.Append("   削除フラグ = '" & 1 & "'")
            ' Embeds the current local time as a #...# date literal; the text comes from string
            ' concatenation, so it follows the current culture's date format.
            sql.Append(" , 最終更新日時 = #" & Now & "#")
            sql.Append(" WHERE 取引先コード = '" & EscapeSql(v_code) & "'")

            Dim ret As String = sql.ToString()

            Dim cnt As Integer = 0

            cnt = odw.Execute(ret)

            Delete = cnt
        End Using
    End Function


    '==============================
    '■更新
    '==============================
    Public Shared Function Update(ByVal v_customer As CustomerColumns) As Boolean
        ' Runs Update_Customer inside a transaction, and an exception rolls back and yields False.
        ' The row count returned by Update_Customer is not checked, so True means only that no
        ' exception occurred.
        Using odw As New OleDbWrapper_for_Jet

            odw.BeginTran()

            Try
                Update_Customer(odw, v_customer)

                odw.CommitTran()

                Update = True

            Catch ex As Exception

                odw.RollbackTran()

                Update = False

            End Try
        End Using
    End Function


    '==============================
    '■DataTable作成
    '==============================
    ''' <summary>
    ''' DataTableの設計（取引先検索用）
    ''' </summary>
    Private Shared Function Get_DataTable1() As DataTable
        ' Builds the empty result schema: the same 17 column names as the SELECT lists, each typed
        ' String.
        Dim dt As New DataTable

        dt.Columns.Add("取引先コード", GetType(String))
        dt.Columns.Add("取引先名", GetType(String))
        dt.Columns.Add("取引先名カナ", GetType(String))
        dt.Columns.Add("自社表示フラグ", GetType(String))
        dt.Columns.Add("取引先表示フラグ", GetType(String))
        dt.Columns.Add("郵便番号", GetType(String))
        dt.Columns.Add("都道府県", GetType(String))
        dt.Columns.Add("市区町村", GetType(String))
        dt.Columns.Add("番地", GetType(String))
        dt.Columns.Add("ビル名", GetType(String))
        dt.Columns.Add("電話番号", GetType(String))
        dt.Columns.Add("FAX番号", GetType(String))
        dt.Columns.Add("締日", GetType(String))
        dt.Columns.Add("支払日", GetType(String))
        dt.Columns.Add("請求期限日", GetType(String))
        dt.Columns.Add("備考", GetType(String))
        dt.Columns.Add("削除フラグ", GetType(String))
        Return dt
    End Function

    ''' <summary>
    ''' 取引先検索用のDataTableにレコードをセット
    ''' </summary>
    Private Shared Function Set_DataTable1(ByVal v_dt As DataTable) As DataTable
        ' Copies each source row into a new row of the schema, column by name. If the source table
        ' lacks any of these names, the DataRow indexer throws. An empty source yields an empty
        ' table that still has the full schema.
        Dim dt As DataTable = Get_DataTable1()

        For Each dr As DataRow In v_dt.Rows
            Dim nr As DataRow

            nr = dt.NewRow
            nr("取引先コード") = dr("取引先コード")
            nr("取引先名") = dr("取引先名")
            nr("取引先名カナ") = dr("取引先名カナ")
            nr("自社表示フラグ") = dr("自社表示フラグ")
            nr("取引先表示フラグ") = dr("取引先表示フラグ")
            nr("郵便番号") = dr("郵便番号")
            nr("都道府県") = dr("都道府県")
            nr("市区町村") = dr("市区町村")
            nr("番地") = dr("番地")
            nr("ビル名") = dr("ビル名")
            nr("電話番号") = dr("電話番号")
            nr("FAX番号") = dr("FAX番号")
            nr("締日") = dr("締日")
            nr("支払日") = dr("支払日")
            nr("請求期限日") = dr("請求期限日")
            nr("備考") = dr("備考")
            nr("削除フラグ") = dr("削除フラグ")

            dt.Rows.Add(nr)
        Next

        Return dt
    End Function


    '==================================================
    '■以下、内部処理
    '==================================================
#Region "内部処理"

    ''' <summary>
    ''' SQL文字列リテラル用に単一引用符をエスケープ
    ''' </summary>
    Private Shared Function EscapeSql(ByVal v_value As String) As String
        ' Doubles each single quote so the value stays inside its '...' literal: a'b becomes a''b.
        ' Nothing is returned unchanged, and concatenating Nothing gives an empty string, so a
        ' Nothing field is written as ''.
        If v_value Is Nothing Then Return v_value
        Return v_value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' 新しい取引先コードを発番
    ''' </summary>
    Private Shared Function Get_NewCode_Customer(ByVal v_odw As OleDbWrapper_for_Jet) As String
        Dim sql As New System.Text.StringBuilder(1000)
        ' Val turns each code's text into a number, so MAX compares numerically. As text, "0100"
        ' would sort below "99"; as numbers, 100 is the larger.
        sql.Append(" SELECT MAX(Val(取引先コード)) AS 最大取引先コード")
        sql.Append(" FROM M_取引先 ")

        Dim ret As String = sql.ToString()

        Dim dt As New Data.DataTable
        dt = v_odw.Fill(ret)

        ' An empty table still returns one row whose MAX is Null. Both that case and a result with
        ' no rows yield the first code, "0001".
        If dt.Rows.Count = 0 OrElse dt.Rows(0)("最大取引先コード").Equals(DBNull.Value) Then
            Return String.Format("{0:" & FORMAT_CODE & "}", 1)
        Else

            ' Example: a highest code of "0042" gives Val 42, then CLng("42") + 1 = 43, formatted
            ' as "0043". A maximum of 9999 gives "10000".
            Dim dr As DataRow = dt.Rows(0)

            '文字列連結を防ぐため、Int64型に変換してから＋１する。
            Return String.Format("{0:" & FORMAT_CODE & "}", CLng(dr("最大取引先コード").ToString) + 1)
        End If
    End Function


    ''' <summary>
    ''' 取引先データの1レコードを登録
    ''' </summary>
    ''' <param name="v_cst">登録する取引先データ</param>
    Private Shared Function Insert_Customer(ByVal v_odw As OleDbWrapper_for_Jet, ByVal v_cst As CustomerColumns) As Integer
        ' Writes every structure field as a quoted string, including the code Insert assigned,
        ' plus the registration time; 最終更新日時 is left unset. It runs on the caller's wrapper, so it
        ' shares Insert's transaction, and it returns the row count from Execute.
        Dim sql As New System.Text.StringBuilder(1000)
        sql.Append(" INSERT INTO M_取引先 (")
        sql.Append("   取引先コード")
        sql.Append(" , 取引先名")
        sql.Append(" , 取引先名カナ")
        sql.Append(" , 自社表示フラグ")
        sql.Append(" , 取引先表示フラグ")
        sql.Append(" , 郵便番号")
        sql.Append(" , 都道府県")
        sql.Append(" , 市区町村")
        sql.Append(" , 番地")
        sql.Append(" , ビル名")
        sql.Append(" , 電話番号")
        sql.Append(" , FAX番号")
        sql.Append(" , 締日")
        sql.Append(" , 支払日")
        sql.Append(" , 請求期限日")
        sql.Append(" , 備考")
        sql.Append(" , 削除フラグ")
        sql.Append(" , 登録日時")
        sql.Append(" ) VALUES ( ")
        sql.Append("   '" & EscapeSql(v_cst.Code) & "'")
        sql.Append(" , '" & EscapeSql(v_cst.NameKanji) & "'")
        sql.Append(" , '" & EscapeSql(v_cst.NameKana) & "'")
        sql.Append(" , '" & EscapeSql(v_cst.OwnCompanyFlag) & "'")
        sql.Append(" , '" & EscapeSql(v_cst.PartnerCompanyFlag) & "'")
        sql.Append(" , '" & EscapeSql(v_cst.ZipCode) & "'")
        sql.Append(" , '" & EscapeSql(v_cst.Todofuken) & "'")
        sql.Append(" , '" & EscapeSql(v_cst.Sikutyoson) & "'")
        sql.Append(" , '" & EscapeSql(v_cst.Banti) & "'")
        sql.Append(" , '" & EscapeSql(v_cst.Building) & "'")
        sql.Append(" , '" & EscapeSql(v_cst.Tel) & "'")
        sql.Append(" , '" & EscapeSql(v_cst.Fax) & "'")
        sql.Append(" , '" & EscapeSql(v_cst.ClosingDay) & "'")
        sql.Append(" , '" & EscapeSql(v_cst.PaymentDay) & "'")
        sql.Append(" , '" & EscapeSql(v_cst.ExpirationDay) & "'")
        sql.Append(" , '" & EscapeSql(v_cst.Note) & "'")
        sql.Append(" , '" & EscapeSql(v_cst.DelFlag) & "'")
        sql.Append(" , #" & Now & "#")
        sql.Append(" )")

        Dim ret As String = sql.ToString()

        Dim cnt As Integer = 0

        cnt = v_odw.Execute(ret)

        Insert_Customer = cnt
    End Function

    ''' <summary>
    ''' 取引先データの1レコードを更新
    ''' </summary>
    ''' <param name="v_cst">更新する取引先データ（新値）</param>
    Private Shared Function Update_Customer(ByVal v_odw As OleDbWrapper_for_Jet, ByVal v_cst As CustomerColumns) As Integer
        ' Overwrites every column except the code and 登録日時, keyed on v_cst.Code, and sets 最終更新日時
        ' to now. Structure fields left as Nothing are stored as empty strings, so callers must
        ' fill every field, not just the changed ones.
        Dim sql As New System.Text.StringBuilder(1000)
        sql.Append(" UPDATE M_取引先 SET ")
        sql.Append("   取引先名 = '" & EscapeSql(v_cst.NameKanji) & "'")
        sql.Append(" , 取引先名カナ = '" & EscapeSql(v_cst.NameKana) & "'")
        sql.Append(" , 自社表示フラグ = '" & EscapeSql(v_cst.OwnCompanyFlag) & "'")
        sql.Append(" , 取引先表示フラグ = '" & EscapeSql(v_cst.PartnerCompanyFlag) & "'")
        sql.Append(" , 郵便番号 = '" & EscapeSql(v_cst.ZipCode) & "'")
        sql.Append(" , 都道府県 = '" & EscapeSql(v_cst.Todofuken) & "'")
        sql.Append(" , 市区町村 = '" & EscapeSql(v_cst.Sikutyoson) & "'")
        sql.Append(" , 番地 = '" & EscapeSql(v_cst.Banti) & "'")
        sql.Append(" , ビル名 = '" & EscapeSql(v_cst.Building) & "'")
        sql.Append(" , 電話番号 = '" & EscapeSql(v_cst.Tel) & "'")
        sql.Append(" , FAX番号 = '" & EscapeSql(v_cst.Fax) & "'")
        sql.Append(" , 締日 = '" & EscapeSql(v_cst.ClosingDay) & "'")
        sql.Append(" , 支払日 = '" & EscapeSql(v_cst.PaymentDay) & "'")
        sql.Append(" , 請求期限日 = '" & EscapeSql(v_cst.ExpirationDay) & "'")
        sql.Append(" , 備考 = '" & EscapeSql(v_cst.Note) & "'")
        sql.Append(" , 削除フラグ = '" & EscapeSql(v_cst.DelFlag) & "'")
        sql.Append(" , 最終更新日時 = #" & Now & "#")
        sql.Append(" WHERE 取引先コード = '" & EscapeSql(v_cst.Code) & "'")

        Dim ret As String = sql.ToString()

        Dim cnt As Integer = 0
        cnt = v_odw.Execute(ret)

        Update_Customer = cnt
    End Function


    ''' <summary>
    ''' 同一名称の既存取引先件数を返す
    ''' </summary>
    ''' <param name="v_number">取引先コード（自身を除外するために指定）</param>
    ''' <param name="v_name">取引先名</param>
    ''' <param name="v_kana">取引先カナ名</param>
    ''' <param name="dt">取引先名重複の場合は取引先名称の重複データを格納</param>
    Private Shared Function GetCount_DuplicateName(ByVal v_number As String _
                                            , ByVal v_name As String _
                                            , ByVal v_kana As String _
                                            , ByRef dt As DataTable) As Integer
        ' Unions two searches: rows whose name contains v_name, and rows whose kana contains
        ' v_kana. Each excludes the caller's own code when one is given. UNION drops identical
        ' rows, so a customer matching on both name and kana is counted once.
        Using odw As New OleDbWrapper_for_Jet

            Dim sql As New System.Text.StringBuilder(1000)
            Dim where As New System.Text.StringBuilder(200)

            sql.Append(" SELECT ")
            sql.Append("   A.取引先コード")
            sql.Append(" , A.取引先名")
            sql.Append(" , A.取引先名カナ")
            sql.Append(" FROM M_取引先 AS A ")

            ' A blank code, as for a new registration, excludes nothing. An existing code stops
            ' the record from matching itself during an update.
            If v_number.Trim.Length > 0 Then
                If where.Length > 0 Then where.Append(" AND ")
                where.Append(" 取引先コード <> '" & EscapeSql(v_number) & "'")
            End If

            If where.Length > 0 Then where.Append(" AND ")
            ' A substring match, unlike the prefix match in the searches: "abc" also finds
            ' "xabcx".
            where.Append(" A.取引先名 like '%" & EscapeSql(v_name) & "%'")

            ' This condition is always true here, since the name condition was just appended.
            If where.Length > 0 Then
                sql.Append(" WHERE ")
                sql.Append(where.ToString)
            End If

            sql.Append(" UNION ")

            ' Empties the builder so the second SELECT starts with its own conditions instead of
            ' carrying over the first one's.
            where.Remove(0, where.Length)
            sql.Append(" SELECT ")
            sql.Append("   A.取引先コード")
            sql.Append(" , A.取引先名")
            sql.Append(" , A.取引先名カナ")
            sql.Append(" FROM M_取引先 AS A ")

            If v_number.Trim.Length > 0 Then
                If where.Length > 0 Then where.Append(" AND ")
                where.Append(" 取引先コード <> '" & EscapeSql(v_number) & "'")
            End If

            If where.Length > 0 Then where.Append(" AND ")
            where.Append(" A.取引先名カナ like '%" & EscapeSql(v_kana) & "%'")

            If where.Length > 0 Then
                sql.Append(" WHERE ")
                sql.Append(where.ToString)
            End If

            Dim ret As String = sql.ToString

            ' Replaces the caller's table reference with the query result; this is how IsDuplicate
            ' fills _duplicate.
            dt = odw.Fill(ret)

            GetCount_DuplicateName = dt.Rows.Count
        End Using
    End Function
#End Region


    '==================================================
    '■Dispose
    '==================================================
    ''' <summary>
    ''' Disposeメソッドによるユーザーコードが呼び出されるときにTrue それ以外の場合はFalse
    ''' </summary>
    ''' <param name="disposing"></param>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' Instances hold no resources, so the disposing branch is empty. The flag only records
        ' that disposal happened, and repeated calls change nothing further.
        If Not disposedValue Then
            If disposing Then
            End If
        End If
        disposedValue = True
    End Sub

#Region " IDisposable Support "
    ''' <summary>
    ''' リソースを解放する
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Runs the core routine with True, then suppresses finalization; the class declares no
        ' finalizer.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
