Public Class DbAgreement
    Implements IDisposable

#Region "IDisposable Support"
    ''' <summary>
    ''' Becomes True on the first Dispose call; Dispose(Boolean) checks it so its body runs its
    ''' guarded part only once per instance.
    ''' </summary>
    Private disposedValue As Boolean = False        ' 重複する呼び出しを検出するには

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' Repeat calls skip this block; disposedValue is set afterwards in either case, so it
        ' always ends up True.
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        disposedValue = True
    End Sub

    ' このコードは、破棄可能なパターンを正しく実装できるように Visual Basic によって追加されました。
    Public Sub Dispose() Implements IDisposable.Dispose
        ' このコードを変更しないでください。クリーンアップ コードを上の Dispose(ByVal disposing As Boolean) に記述します。
        Dispose(True)
        ' Tells the runtime not to call a finalizer for this instance, because Dispose has already
        ' run.
        GC.SuppressFinalize(Me)
    End Sub

#End Region


    ''' <summary>
    ''' Returns contracts matching any mix of optional filters, one row per T_契約 record with names
    ''' looked up from the masters, ordered by 契約書番号. Each String filter is skipped when empty or
    ''' all spaces, but it must not be Nothing, because .Trim is called on it. Non-blank values go
    ''' into the SQL untrimmed. With every filter blank and v_deltype other than USE, the query has
    ''' no WHERE and returns every contract, soft-deleted ones included.
    ''' </summary>
    Public Shared Function Get_ForList(ByVal v_class As String _
                                      , ByVal v_ordertype As String _
                                      , ByVal v_termstart_from As String _
                                      , ByVal v_termstart_to As String _
                                      , ByVal v_termfinish_from As String _
                                      , ByVal v_termfinish_to As String _
                                      , ByVal v_owncustomercode As String _
                                      , ByVal v_partnercustomercode As String _
                                      , ByVal v_partnercontractchargecode As String _
                                      , ByVal v_deltype As Declaration.enDELTYPE) As DataTable

        ' The wrapper is disposed at End Using even when Fill or the row copy throws; nothing is
        ' caught here, so a query error reaches the caller as an exception.
        Using odw As OleDbWrapper_for_Jet = New OleDbWrapper_for_Jet()

            '-------------------------------------------------------------------
            ' 抽出処理
            '-------------------------------------------------------------------
            Dim sqlstr As String

            ' Holds the converted result that is returned to the caller.
            Dim dt As DataTable
            ' Holds the raw result of the query before it is copied into the fixed layout.
            Dim dtwork As DataTable

            Dim sb As System.Text.StringBuilder
            ' Collects the SELECT and FROM parts; the capacity is only a starting size and grows
            ' if the text gets longer.
            sb = New System.Text.StringBuilder(1500)

            Dim sb1 As System.Text.StringBuilder
            ' WHERE conditions are gathered separately so that the WHERE keyword is added only
            ' when at least one filter applied, and so each later condition can test sb1.Length to
            ' decide whether it needs a leading AND.
            sb1 = New System.Text.StringBuilder(300)

            ' The aliases chosen here (自社名, 取引先名１, 自社担当者名１ and the rest) must match the names
            ' Set_DataTable1 reads, or copying the rows throws.
            sb.Append(" SELECT ")
            sb.Append("   A.契約書番号")
            sb.Append(" , A.契約書種別コード")
            sb.Append(" , R.契約書種別名称")
            sb.Append(" , A.受発注区分コード")
            sb.Append(" , P.受発注区分名称")
            sb.Append(" , A.契約書名")
            sb.Append(" , A.契約件名")
            sb.Append(" , A.自社コード")
            sb.Append(" , X.取引先名 AS 自社名")
            sb.Append(" , A.自社担当者コード")
            sb.Append(" , U.担当者名 AS 自社担当者名１")
            sb.Append(" , A.取引先コード１")
            sb.Append(" , W.取引先名 AS 取引先名１")
            sb.Append(" , A.取引先コード２")
            sb.Append(" , V.取引先名 AS 取引先名２")
            sb.Append(" , A.契約締結日")
            sb.Append(" , A.契約期間開始日")
            sb.Append(" , A.契約期間終了日")
            sb.Append(" , A.取引先担当者コード１")
            sb.Append(" , T.担当者名 AS 取引先担当者名１")
            sb.Append(" , A.取引先担当者コード２")
            sb.Append(" , S.担当者名 AS 取引先担当者名２")
            sb.Append(" , A.締日")
            sb.Append(" , A.支払日")
            sb.Append(" , A.請求期限日")
            sb.Append(" , A.委託料内容１")
            sb.Append(" , A.委託料内容２")
            sb.Append(" , A.諸費用１")
            sb.Append(" , A.諸費用２")
            sb.Append(" , A.備考")
            sb.Append(" , A.削除フラグ")
            ' Jet needs every JOIN nested in parentheses: the eight opening brackets here are
            ' closed one by one at the end of the eight LEFT JOIN lines below. Adding or removing
            ' a join means changing this count as well.
            sb.Append(" FROM ((((((((T_契約 AS A")
            ' 自社名 comes only from partner rows flagged 自社表示フラグ '1'. If the matching row lacks that
            ' flag, the LEFT JOIN still keeps the contract, and 自社名 comes back NULL while 自社コード is
            ' still returned.
            sb.Append(" LEFT JOIN (SELECT * FROM M_取引先 WHERE 自社表示フラグ = '" & 1 & "') AS X ON (A.自社コード = X.取引先コード))")
            ' 取引先名１ likewise comes only from rows flagged 取引先表示フラグ '1', while 取引先名２ on the next
            ' line reads M_取引先 with no flag condition.
            sb.Append(" LEFT JOIN (SELECT * FROM M_取引先 WHERE 取引先表示フラグ = '" & 1 & "') AS W ON (A.取引先コード１ = W.取引先コード))")
            sb.Append(" LEFT JOIN M_取引先 AS V ON (A.取引先コード２ = V.取引先コード))")
            ' M_担当者 is joined three times under the aliases U, T and S, once per person-code
            ' column, so each name lands in its own output column.
            sb.Append(" LEFT JOIN M_担当者 AS U ON (A.自社担当者コード = U.担当者コード))")
            sb.Append(" LEFT JOIN M_担当者 AS T ON (A.取引先担当者コード１ = T.担当者コード))")
            sb.Append(" LEFT JOIN M_担当者 AS S ON (A.取引先担当者コード２ = S.担当者コード))")
            ' Contract-type and order-type names come from their own lookup tables; a code with no
            ' matching entry leaves the name NULL and keeps the row.
            sb.Append(" LEFT JOIN M_契約書種別 AS R ON (A.契約書種別コード = R.契約書種別コード))")
            sb.Append(" LEFT JOIN S_受発注区分 AS P ON (A.受発注区分コード = P.受発注区分コード))")

            ' This is the first possible condition, so sb1 is still empty and no AND prefix is
            ' needed.
            If v_class.Trim.Length > 0 Then
                sb1.Append(" A.契約書種別コード = '" & Escape_Quote(v_class) & "'")
            End If

            If v_ordertype.Trim.Length > 0 Then
                ' Every later filter follows this pattern: it prefixes AND only when a condition
                ' is already present, so any subset of filters gives valid SQL.
                If sb1.Length > 0 Then sb1.Append(" AND ")
                sb1.Append(" A.受発注区分コード = '" & Escape_Quote(v_ordertype) & "'")
            End If

            If v_termstart_from.Trim.Length > 0 Then
                If sb1.Length > 0 Then sb1.Append(" AND ")
                ' Date filters are written as Jet #...# literals. Escape_Date strips any # so the
                ' text cannot end the literal early; the rest is passed through as typed and Jet
                ' parses it as a date.
                sb1.Append(" A.契約期間開始日 >= #" & Escape_Date(v_termstart_from) & "#")
            End If

            If v_termstart_to.Trim.Length > 0 Then
                If sb1.Length > 0 Then sb1.Append(" AND ")
                ' The from and to bounds are inclusive, and either one may be given alone for an
                ' open-ended range.
                sb1.Append(" A.契約期間開始日 <= #" & Escape_Date(v_termstart_to) & "#")
            End If

            If v_termfinish_from.Trim.Length > 0 Then
                If sb1.Length > 0 Then sb1.Append(" AND ")
                ' The end-date range filters 契約期間終了日 independently of the start-date range, so all
                ' four bounds can be combined.
                sb1.Append(" A.契約期間終了日 >= #" & Escape_Date(v_termfinish_from) & "#")
            End If

            If v_termfinish_to.Trim.Length > 0 Then
                If sb1.Length > 0 Then sb1.Append(" AND ")
                sb1.Append(" A.契約期間終了日 <= #" & Escape_Date(v_termfinish_to) & "#")
            End If

            If v_owncustomercode.Trim.Length > 0 Then
                If sb1.Length > 0 Then sb1.Append(" AND ")
                ' Compared for exact equality with the stored own-company code.
                sb1.Append(" A.自社コード = '" & Escape_Quote(v_owncustomercode) & "'")
            End If

            If v_partnercustomercode.Trim.Length > 0 Then
                If sb1.Length > 0 Then sb1.Append(" AND ")
                ' The brackets keep the OR inside this one condition, so it is ANDed with the
                ' others as a single unit. A contract matches when the code is in either partner
                ' column.
                sb1.Append("(")
                sb1.Append(" A.取引先コード１ = '" & Escape_Quote(v_partnercustomercode) & "'")
                sb1.Append(" OR ")
                sb1.Append(" A.取引先コード２ = '" & Escape_Quote(v_partnercustomercode) & "'")
                sb1.Append(")")
            End If

            ' The value is compared against all three person columns, own side and both partner
            ' sides, so a contract matches if that person holds any of the three roles.
            If v_partnercontractchargecode.Trim.Length > 0 Then
                If sb1.Length > 0 Then sb1.Append(" AND ")
                sb1.Append("(")
                sb1.Append(" A.自社担当者コード = '" & Escape_Quote(v_partnercontractchargecode) & "'")
                sb1.Append(" OR ")
                sb1.Append(" A.取引先担当者コード１ = '" & Escape_Quote(v_partnercontractchargecode) & "'")
                sb1.Append(" OR ")
                sb1.Append(" A.取引先担当者コード２ = '" & Escape_Quote(v_partnercontractchargecode) & "'")
                sb1.Append(")")
            End If

            ' Only USE adds 削除フラグ = '0'; any other enDELTYPE value leaves soft-deleted contracts
            ' in the result.
            If v_deltype = Declaration.enDELTYPE.USE Then
                If sb1.Length > 0 Then sb1.Append(" AND ")
                sb1.Append(" A.削除フラグ = '" & 0 & "'")
            End If

            ' Example: with only v_class set and v_deltype USE, the clause reads WHERE A.契約書種別コード
            ' = '…' AND A.削除フラグ = '0'.
            If sb1.Length > 0 Then
                sb.Append(" WHERE ")
                sb.Append(sb1.ToString)
            End If

            ' Numbers issued by Get_NewCode_Agreement start with the date, so this text sort also
            ' groups contracts by execution date.
            sb.Append(" ORDER BY A.契約書番号")

            sqlstr = sb.ToString

            dtwork = New DataTable()
            ' The empty DataTable created on the line above is replaced by the one Fill returns.
            dtwork = odw.Fill(sqlstr)

            ' Copies the rows into the String-typed layout from Get_DataTable1, keeping the row
            ' order of the query.
            dt = Set_DataTable1(dtwork)

            Return dt

        End Using

    End Function

    ''' <summary>
    ''' Fetches the one contract whose 契約書番号 equals v_number, with the same joins and columns as
    ''' Get_ForList but no 削除フラグ condition, so a soft-deleted contract is still returned. An unknown
    ''' number yields an empty table, not an error.
    ''' </summary>
    Public Shared Function Get_OneRecord_Header(ByVal v_number As String) As DataTable

        ' Each call opens its own wrapper; nothing here joins a transaction begun elsewhere.
        Using odw As OleDbWrapper_for_Jet = New OleDbWrapper_for_Jet()

            '-------------------------------------------------------------------
            ' 抽出処理
            '-------------------------------------------------------------------
            Dim sqlstr As String

            Dim dt As DataTable
            Dim dtwork As DataTable

            Dim sb As System.Text.StringBuilder
            sb = New System.Text.StringBuilder(1500)

            sb.Append(" SELECT ")
            sb.Append("   A.契約書番号")
            sb.Append(" , A.契約書種別コード")
            sb.Append(" , R.契約書種別名称")
            sb.Append(" , A.受発注区分コード")
            sb.Append(" , P.受発注区分名称")
            sb.Append(" , A.契約書名")
            sb.Append(" , A.契約件名")
            sb.Append(" , A.自社コード")
            sb.Append(" , X.取引先名 AS 自社名")
            sb.Append(" , A.自社担当者コード")
            sb.Append(" , U.担当者名 AS 自社担当者名１")
            sb.Append(" , A.取引先コード１")
            sb.Append(" , W.取引先名 AS 取引先名１")
            sb.Append(" , A.取引先コード２")
            sb.Append(" , V.取引先名 AS 取引先名２")
            sb.Append(" , A.契約締結日")
            sb.Append(" , A.契約期間開始日")
            sb.Append(" , A.契約期間終了日")
            sb.Append(" , A.取引先担当者コード１")
            sb.Append(" , T.担当者名 AS 取引先担当者名１")
            sb.Append(" , A.取引先担当者コード２")
            sb.Append(" , S.担当者名 AS 取引先担当者名２")
            sb.Append(" , A.締日")
            sb.Append(" , A.支払日")
            sb.Append(" , A.請求期限日")
            sb.Append(" , A.委託料内容１")
            sb.Append(" , A.委託料内容２")
            sb.Append(" , A.諸費用１")
            sb.Append(" , A.諸費用２")
            sb.Append(" , A.備考")
            sb.Append(" , A.削除フラグ")
            ' Same eight-level join nesting as Get_ForList, so the bracket count must change along
            ' with the joins.
            sb.Append(" FROM ((((((((T_契約 AS A")
            sb.Append(" LEFT JOIN (SELECT * FROM M_取引先 WHERE 自社表示フラグ = '" & 1 & "') AS X ON (A.自社コード = X.取引先コード))")
            sb.Append(" LEFT JOIN (SELECT * FROM M_取引先 WHERE 取引先表示フラグ = '" & 1 & "') AS W ON (A.取引先コード１ = W.取引先コード))")
            sb.Append(" LEFT JOIN M_取引先 AS V ON (A.取引先コード２ = V.取引先コード))")
            sb.Append(" LEFT JOIN M_担当者 AS U ON (A.自社担当者コード = U.担当者コード))")
            sb.Append(" LEFT JOIN M_担当者 AS T ON (A.取引先担当者コード１ = T.担当者コード))")
            sb.Append(" LEFT JOIN M_担当者 AS S ON (A.取引先担当者コード２ = S.担当者コード))")
            sb.Append(" LEFT JOIN M_契約書種別 AS R ON (A.契約書種別コード = R.契約書種別コード))")
            sb.Append(" LEFT JOIN S_受発注区分 AS P ON (A.受発注区分コード = P.受発注区分コード))")
            ' Exact match on the number; Escape_Quote doubles any ' so the value stays inside the
            ' literal.
            sb.Append(" WHERE A.契約書番号 = '" & Escape_Quote(v_number) & "'")
            sb.Append(" ORDER BY A.契約書番号")

            sqlstr = sb.ToString

            dtwork = New DataTable()
            dtwork = odw.Fill(sqlstr)

            ' Returns the same Get_DataTable1 layout as the list queries, so screens can treat a
            ' single record like a one-row list.
            dt = Set_DataTable1(dtwork)

            Return dt

        End Using

    End Function

    ''' <summary>
    ''' Lists the numbers of contracts linked to v_number, looking in both columns of T_契約関連付け,
    ''' because a link may be stored with v_number in either position. Only links whose 削除フラグ is '0'
    ''' are read. Update relies on this result to decide which links to add and which to retire.
    ''' </summary>
    Public Shared Function Get_OneRecord_Relationship(ByVal v_number As String) As DataTable

        Using odw As OleDbWrapper_for_Jet = New OleDbWrapper_for_Jet()

            '-------------------------------------------------------------------
            ' 抽出処理
            '-------------------------------------------------------------------
            Dim sqlstr As String

            Dim dt As DataTable
            Dim dtwork As DataTable

            Dim sb As System.Text.StringBuilder
            sb = New System.Text.StringBuilder(2000)

            sb.Append(" SELECT ")
            ' First branch: rows that store v_number as 番号１; the other end of the link is taken
            ' from 番号２.
            sb.Append("   A.契約書番号２ AS 関連契約番号")
            sb.Append(" FROM T_契約関連付け AS A")
            sb.Append(" WHERE A.契約書番号１ = '" & Escape_Quote(v_number) & "'")
            ' The flag value is produced by Conv.Integer_To_String; the header queries compare
            ' their flags with a literal built from the integer directly.
            sb.Append(" AND A.削除フラグ = '" & Conv.Integer_To_String(0) & "'")
            ' UNION ALL keeps duplicates, so a pair stored twice, once in each order, appears
            ' twice. No ORDER BY is given, so the row order is whatever Jet returns.
            sb.Append(" UNION ALL ")
            ' Second branch mirrors the first: v_number stored as 番号２, the other end taken from
            ' 番号１.
            sb.Append(" SELECT ")
            sb.Append("   A.契約書番号１ AS 関連契約番号")
            sb.Append(" FROM T_契約関連付け AS A")
            sb.Append(" WHERE A.契約書番号２ = '" & Escape_Quote(v_number) & "'")
            sb.Append(" AND A.削除フラグ = '" & Conv.Integer_To_String(0) & "'")

            sqlstr = sb.ToString

            dtwork = New DataTable()
            dtwork = odw.Fill(sqlstr)

            ' The result is a new table holding only 関連契約番号, which lets Update add its own marker
            ' column to it.
            dt = Set_DataTable1_Relationship(dtwork)

            Return dt

        End Using

    End Function

    ''' <summary>
    ''' Returns the file entries of one contract from T_契約ファイル, ordered by ファイル番号. No deletion flag
    ''' is checked on this table; an unknown number gives an empty table.
    ''' </summary>
    Public Shared Function Get_OneRecord_File(ByVal v_number As String) As DataTable

        Using odw As OleDbWrapper_for_Jet = New OleDbWrapper_for_Jet()

            '-------------------------------------------------------------------
            ' 抽出処理
            '-------------------------------------------------------------------
            Dim sqlstr As String

            Dim dt As DataTable
            Dim dtwork As DataTable

            Dim sb As System.Text.StringBuilder
            sb = New System.Text.StringBuilder(500)

            sb.Append(" SELECT ")
            sb.Append("   A.契約書番号")
            sb.Append(" , A.ファイル番号")
            sb.Append(" , A.表示名")
            sb.Append(" , A.保存名")
            ' The file table is read alone, with no joins; 表示名 and 保存名 are returned as stored.
            sb.Append(" FROM T_契約ファイル AS A")
            sb.Append(" WHERE A.契約書番号 = '" & Escape_Quote(v_number) & "'")
            ' Every row shares the same 契約書番号, so ファイル番号 on the next line decides the actual
            ' order.
            sb.Append(" ORDER BY A.契約書番号")
            sb.Append(" , A.ファイル番号")

            sqlstr = sb.ToString

            dtwork = New DataTable()
            dtwork = odw.Fill(sqlstr)

            ' Set_DataTable1_File puts ファイル番号 into an Integer column, so the stored value must
            ' convert to Integer or the copy throws.
            dt = Set_DataTable1_File(dtwork)

            Return dt

        End Using

    End Function

    ''' <summary>
    ''' Takes the same parameters and builds the same SQL as Get_ForList, with the same filter
    ''' rules, ordering and String-typed result. A change to one of the two leaves the other
    ''' unchanged.
    ''' </summary>
    Public Shared Function Get_ForSearch(ByVal v_class As String _
                                        , ByVal v_ordertype As String _
                                        , ByVal v_termstart_from As String _
                                        , ByVal v_termstart_to As String _
                                        , ByVal v_termfinish_from As String _
                                        , ByVal v_termfinish_to As String _
                                        , ByVal v_owncustomercode As String _
                                        , ByVal v_partnercustomercode As String _
                                        , ByVal v_partnercontractchargecode As String _
                                        , ByVal v_deltype As Declaration.enDELTYPE) As DataTable

        ' Like every reader here, the wrapper is released at End Using and exceptions pass through
        ' to the caller.
        Using odw As OleDbWrapper_for_Jet = New OleDbWrapper_for_Jet()

            '-------------------------------------------------------------------
            ' 抽出処理
            '-------------------------------------------------------------------
            Dim sqlstr As String

            Dim dt As DataTable
            Dim dtwork As DataTable

            Dim sb As System.Text.StringBuilder
            sb = New System.Text.StringBuilder(1500)

            Dim sb1 As System.Text.StringBuilder
            sb1 = New System.Text.StringBuilder(300)

            sb.Append(" SELECT ")
            sb.Append("   A.契約書番号")
            sb.Append(" , A.契約書種別コード")
            sb.Append(" , R.契約書種別名称")
            sb.Append(" , A.受発注区分コード")
            sb.Append(" , P.受発注区分名称")
            sb.Append(" , A.契約書名")
            sb.Append(" , A.契約件名")
            sb.Append(" , A.自社コード")
            sb.Append(" , X.取引先名 AS 自社名")
            sb.Append(" , A.自社担当者コード")
            sb.Append(" , U.担当者名 AS 自社担当者名１")
            sb.Append(" , A.取引先コード１")
            sb.Append(" , W.取引先名 AS 取引先名１")
            sb.Append(" , A.取引先コード２")
            sb.Append(" , V.取引先名 AS 取引先名２")
            sb.Append(" , A.契約締結日")
            sb.Append(" , A.契約期間開始日")
            sb.Append(" , A.契約期間終了日")
            sb.Append(" , A.取引先担当者コード１")
            sb.Append(" , T.担当者名 AS 取引先担当者名１")
            sb.Append(" , A.取引先担当者コード２")
            sb.Append(" , S.担当者名 AS 取引先担当者名２")
            sb.Append(" , A.締日")
            sb.Append(" , A.支払日")
            sb.Append(" , A.請求期限日")
            sb.Append(" , A.委託料内容１")
            sb.Append(" , A.委託料内容２")
            sb.Append(" , A.諸費用１")
            sb.Append(" , A.諸費用２")
            sb.Append(" , A.備考")
            sb.Append(" , A.削除フラグ")
            sb.Append(" FROM ((((((((T_契約 AS A")
            sb.Append(" LEFT JOIN (SELECT * FROM M_取引先 WHERE 自社表示フラグ = '" & 1 & "') AS X ON (A.自社コード = X.取引先コード))")
            sb.Append(" LEFT JOIN (SELECT * FROM M_取引先 WHERE 取引先表示フラグ = '" & 1 & "') AS W ON (A.取引先コード１ = W.取引先コード))")
            sb.Append(" LEFT JOIN M_取引先 AS V ON (A.取引先コード２ = V.取引先コード))")
            sb.Append(" LEFT JOIN M_担当者 AS U ON (A.自社担当者コード = U.担当者コード))")
            sb.Append(" LEFT JOIN M_担当者 AS T ON (A.取引先担当者コード１ = T.担当者コード))")
            sb.Append(" LEFT JOIN M_担当者 AS S ON (A.取引先担当者コード２ = S.担当者コード))")
            sb.Append(" LEFT JOIN M_契約書種別 AS R ON (A.契約書種別コード = R.契約書種別コード))")
            sb.Append(" LEFT JOIN S_受発注区分 AS P ON (A.受発注区分コード = P.受発注区分コード))")

            ' Blank or whitespace-only filters are skipped exactly as in Get_ForList; Nothing
            ' throws at .Trim.
            If v_class.Trim.Length > 0 Then
                sb1.Append(" A.契約書種別コード = '" & Escape_Quote(v_class) & "'")
            End If

            If v_ordertype.Trim.Length > 0 Then
                If sb1.Length > 0 Then sb1.Append(" AND ")
                sb1.Append(" A.受発注区分コード = '" & Escape_Quote(v_ordertype) & "'")
            End If

            If v_termstart_from.Trim.Length > 0 Then
                If sb1.Length > 0 Then sb1.Append(" AND ")
                sb1.Append(" A.契約期間開始日 >= #" & Escape_Date(v_termstart_from) & "#")
            End If

            If v_termstart_to.Trim.Length > 0 Then
                If sb1.Length > 0 Then sb1.Append(" AND ")
                sb1.Append(" A.契約期間開始日 <= #" & Escape_Date(v_termstart_to) & "#")
            End If

            If v_termfinish_from.Trim.Length > 0 Then
                If sb1.Length > 0 Then sb1.Append(" AND ")
                sb1.Append(" A.契約期間終了日 >= #" & Escape_Date(v_termfinish_from) & "#")
            End If

            If v_termfinish_to.Trim.Length > 0 Then
                If sb1.Length > 0 Then sb1.Append(" AND ")
                sb1.Append(" A.契約期間終了日 <= #" & Escape_Date(v_termfinish_to) & "#")
            End If

            If v_owncustomercode.Trim.Length > 0 Then
                If sb1.Length > 0 Then sb1.Append(" AND ")
                sb1.Append(" A.自社コード = '" & Escape_Quote(v_owncustomercode) & "'")
            End If

            ' Matches the partner code against either partner column, bracketed so the OR stays
            ' local.
            If v_partnercustomercode.Trim.Length > 0 Then
                If sb1.Length > 0 Then sb1.Append(" AND ")
                sb1.Append("(")
                sb1.Append(" A.取引先コード１ = '" & Escape_Quote(v_partnercustomercode) & "'")
                sb1.Append(" OR ")
                sb1.Append(" A.取引先コード２ = '" & Escape_Quote(v_partnercustomercode) & "'")
                sb1.Append(")")
            End If

            If v_partnercontractchargecode.Trim.Length > 0 Then
                If sb1.Length > 0 Then sb1.Append(" AND ")
                sb1.Append("(")
                sb1.Append(" A.自社担当者コード = '" & Escape_Quote(v_partnercontractchargecode) & "'")
                sb1.Append(" OR ")
                sb1.Append(" A.取引先担当者コード１ = '" & Escape_Quote(v_partnercontractchargecode) & "'")
                sb1.Append(" OR ")
                sb1.Append(" A.取引先担当者コード２ = '" & Escape_Quote(v_partnercontractchargecode) & "'")
                sb1.Append(")")
            End If

            ' As in Get_ForList, only USE hides soft-deleted contracts.
            If v_deltype = Declaration.enDELTYPE.USE Then
                If sb1.Length > 0 Then sb1.Append(" AND ")
                sb1.Append(" A.削除フラグ = '" & 0 & "'")
            End If

            ' The WHERE appears only when at least one filter produced a condition.
            If sb1.Length > 0 Then
                sb.Append(" WHERE ")
                sb.Append(sb1.ToString)
            End If

            sb.Append(" ORDER BY A.契約書番号")

            sqlstr = sb.ToString

            dtwork = New DataTable()
            dtwork = odw.Fill(sqlstr)

            dt = Set_DataTable1(dtwork)

            Return dt

        End Using

    End Function

    ''' <summary>
    ''' Returns one row per contract pair from T_契約関連付け, with summary fields of both contracts side
    ''' by side. Each active link appears twice, once with each contract as 契約1. The filters test
    ''' only the 契約1 side (alias Z), so a link is found whichever way it was stored. v_displaytype 1
    ''' also keeps only pairs whose order-type codes are both '01' or '02'.
    ''' </summary>
    Public Shared Function Get_ForRelationship(ByVal v_ordertype As String _
                                              , ByVal v_termstart_from As String _
                                              , ByVal v_termstart_to As String _
                                              , ByVal v_termfinish_from As String _
                                              , ByVal v_termfinish_to As String _
                                              , ByVal v_owncustomercode As String _
                                              , ByVal v_partnercustomercode As String _
                                              , ByVal v_displaytype As Integer) As DataTable

        Using odw As OleDbWrapper_for_Jet = New OleDbWrapper_for_Jet()

            '-------------------------------------------------------------------
            ' 抽出処理
            '-------------------------------------------------------------------
            Dim sqlstr As String

            Dim dt As DataTable
            Dim dtwork As DataTable

            Dim sb As System.Text.StringBuilder
            sb = New System.Text.StringBuilder(2000)

            Dim sb1 As System.Text.StringBuilder
            sb1 = New System.Text.StringBuilder(300)

            sb.Append(" SELECT ")
            ' The 契約1_ and 契約2_ prefixes let both contracts' fields share one row;
            ' Set_DataTable3_Relationship reads them by these exact names.
            sb.Append("   A.契約1_契約番号")
            sb.Append(" , Z.契約件名           AS 契約1_件名")
            sb.Append(" , Z.契約書種別コード     AS 契約1_契約書種別コード")
            sb.Append(" , ZR.契約書種別名称      AS 契約1_契約書種別名称")
            sb.Append(" , Z.受発注区分コード   AS 契約1_受発注区分コード")
            sb.Append(" , ZP.受発注区分名称    AS 契約1_受発注区分名称")
            ' Jet's FORMAT turns the dates into text in the query itself, so these columns reach
            ' the String columns of the layout already formatted as year/month/day.
            sb.Append(" , FORMAT(Z.契約締結日, 'YYYY/MM/DD')         AS 契約1_契約締結日")
            sb.Append(" , FORMAT(Z.契約期間開始日, 'YYYY/MM/DD')     AS 契約1_契約期間開始日")
            sb.Append(" , FORMAT(Z.契約期間終了日, 'YYYY/MM/DD')     AS 契約1_契約期間終了日")
            sb.Append(" , Z.取引先コード１     AS 契約1_取引先コード１")
            sb.Append(" , ZW.取引先名          AS 契約1_取引先名１")
            sb.Append(" , A.契約2_契約番号")
            sb.Append(" , Y.契約件名 AS 契約2_件名")
            sb.Append(" , Y.契約書種別コード     AS 契約2_契約書種別コード")
            sb.Append(" , YR.契約書種別名称      AS 契約2_契約書種別名称")
            sb.Append(" , Y.受発注区分コード   AS 契約2_受発注区分コード")
            sb.Append(" , YP.受発注区分名称    AS 契約2_受発注区分名称")
            sb.Append(" , FORMAT(Y.契約締結日, 'YYYY/MM/DD')         AS 契約2_契約締結日")
            sb.Append(" , FORMAT(Y.契約期間開始日, 'YYYY/MM/DD')     AS 契約2_契約期間開始日")
            sb.Append(" , FORMAT(Y.契約期間終了日, 'YYYY/MM/DD')     AS 契約2_契約期間終了日")
            sb.Append(" , Y.取引先コード１     AS 契約2_取引先コード１")
            sb.Append(" , YW.取引先名          AS 契約2_取引先名１")
            ' Nine opening brackets: one opens the derived table A, closed by ") AS A", and eight
            ' belong to the LEFT JOINs, each closed at the end of its join line. Adding or
            ' removing a join changes this count.
            sb.Append(" FROM (((( (((( (")
            sb.Append(" SELECT ")
            ' The first branch takes each stored link as written.
            sb.Append("   A1.契約書番号１ AS 契約1_契約番号")
            sb.Append(" , A1.契約書番号２ AS 契約2_契約番号")
            sb.Append(" FROM T_契約関連付け AS A1")
            ' Soft-deleted links are excluded in both branches.
            sb.Append(" WHERE A1.削除フラグ = '" & Conv.Integer_To_String(0) & "'")
            sb.Append(" UNION ALL ")
            sb.Append(" SELECT ")
            ' The second branch swaps the two numbers, so a link stored as (P, Q) also appears as
            ' (Q, P).
            sb.Append("   A2.契約書番号２ AS 契約1_契約番号")
            sb.Append(" , A2.契約書番号１ AS 契約2_契約番号")
            sb.Append(" FROM T_契約関連付け AS A2")
            sb.Append(" WHERE A2.削除フラグ = '" & Conv.Integer_To_String(0) & "'")
            sb.Append(" ) AS A")
            ' Z holds contract 1 and Y holds contract 2. LEFT JOIN keeps the pair even when a
            ' number has no T_契約 row, and that side's fields come back NULL.
            sb.Append(" LEFT JOIN T_契約 AS Z ON (A.契約1_契約番号 = Z.契約書番号))")
            ' Partner names come only from rows flagged 取引先表示フラグ '1', the same rule the header
            ' queries use for 取引先名１.
            sb.Append(" LEFT JOIN (SELECT * FROM M_取引先 WHERE 取引先表示フラグ = '" & 1 & "') AS ZW ON (Z.取引先コード１ = ZW.取引先コード))")
            sb.Append(" LEFT JOIN M_契約書種別 AS ZR ON (Z.契約書種別コード = ZR.契約書種別コード))")
            sb.Append(" LEFT JOIN S_受発注区分 AS ZP ON (Z.受発注区分コード = ZP.受発注区分コード))")
            sb.Append(" LEFT JOIN T_契約 AS Y ON (A.契約2_契約番号 = Y.契約書番号))")
            sb.Append(" LEFT JOIN (SELECT * FROM M_取引先 WHERE 取引先表示フラグ = '" & 1 & "') AS YW ON (Y.取引先コード１ = YW.取引先コード))")
            sb.Append(" LEFT JOIN M_契約書種別 AS YR ON (Y.契約書種別コード = YR.契約書種別コード))")
            sb.Append(" LEFT JOIN S_受発注区分 AS YP ON (Y.受発注区分コード = YP.受発注区分コード))")

            ' sb1 is still empty at this first check, so no AND is added when this is the only
            ' filter.
            If v_ordertype.Trim.Length > 0 Then
                If sb1.Length > 0 Then sb1.Append(" AND ")
                sb1.Append(" Z.受発注区分コード = '" & Escape_Quote(v_ordertype) & "'")
            End If

            ' All the date and party filters below test only Z, the 契約1 side; Y is restricted only
            ' by the display type.
            If v_termstart_from.Trim.Length > 0 Then
                If sb1.Length > 0 Then sb1.Append(" AND ")
                sb1.Append(" Z.契約期間開始日 >= #" & Escape_Date(v_termstart_from) & "#")
            End If

            If v_termstart_to.Trim.Length > 0 Then
                If sb1.Length > 0 Then sb1.Append(" AND ")
                sb1.Append(" Z.契約期間開始日 <= #" & Escape_Date(v_termstart_to) & "#")
            End If

            If v_termfinish_from.Trim.Length > 0 Then
                If sb1.Length > 0 Then sb1.Append(" AND ")
                sb1.Append(" Z.契約期間終了日 >= #" & Escape_Date(v_termfinish_from) & "#")
            End If

            If v_termfinish_to.Trim.Length > 0 Then
                If sb1.Length > 0 Then sb1.Append(" AND ")
                sb1.Append(" Z.契約期間終了日 <= #" & Escape_Date(v_termfinish_to) & "#")
            End If

            If v_owncustomercode.Trim.Length > 0 Then
                If sb1.Length > 0 Then sb1.Append(" AND ")
                ' Only contract 1's own-company code is compared; contract 2 may belong to any own
                ' company.
                sb1.Append(" Z.自社コード = '" & Escape_Quote(v_owncustomercode) & "'")
            End If

            If v_partnercustomercode.Trim.Length > 0 Then
                If sb1.Length > 0 Then sb1.Append(" AND ")
                sb1.Append("(")
                ' Matches the partner code in either of contract 1's two partner columns.
                sb1.Append(" Z.取引先コード１ = '" & Escape_Quote(v_partnercustomercode) & "'")
                sb1.Append(" OR ")
                sb1.Append(" Z.取引先コード２ = '" & Escape_Quote(v_partnercustomercode) & "'")
                sb1.Append(")")
            End If

            ' 表示パターン条件
            If v_displaytype = 1 Then
                If sb1.Length > 0 Then sb1.Append(" AND ")
                sb1.Append("(")
                ' {0:00} pads to two digits, so the list compares against '01' and '02'. Both
                ' contracts of the pair need one of these codes. Any v_displaytype other than 1
                ' adds no condition.
                sb1.Append(" Z.受発注区分コード IN ('" & String.Format("{0:00}", 1) & "', '" & String.Format("{0:00}", 2) & "')")
                sb1.Append(" AND ")
                sb1.Append(" Y.受発注区分コード IN ('" & String.Format("{0:00}", 1) & "', '" & String.Format("{0:00}", 2) & "')")
                sb1.Append(")")
            End If

            If sb1.Length > 0 Then
                sb.Append(" WHERE ")
                sb.Append(sb1.ToString)
            End If

            ' ORDER BY 1 sorts on the first output column, 契約1_契約番号, descending. With numbers in
            ' the date-prefixed form issued on insert, later dates come first.
            sb.Append(" ORDER BY 1 DESC")

            sqlstr = sb.ToString

            dtwork = New DataTable()
            dtwork = odw.Fill(sqlstr)

            ' Columns are copied by name, so the SELECT order may differ from the column order in
            ' Get_DataTable3_Relationship.
            dt = Set_DataTable3_Relationship(dtwork)

            Return dt

        End Using

    End Function

    ''' <summary>
    ''' Same pair query as the other overload, limited to pairs whose 契約1 side is v_agreement.
    ''' Because the union also adds the swapped rows, this gives every active link of v_agreement
    ''' with the partner contract in the 契約2 columns. A blank v_agreement removes the limit and
    ''' returns every pair in both orientations; Nothing throws at .Trim.
    ''' </summary>
    Public Shared Function Get_ForRelationship(ByVal v_agreement As String, ByVal v_displaytype As Integer) As DataTable

        Using odw As OleDbWrapper_for_Jet = New OleDbWrapper_for_Jet()

            '-------------------------------------------------------------------
            ' 抽出処理
            '-------------------------------------------------------------------
            Dim sqlstr As String

            Dim dt As DataTable
            Dim dtwork As DataTable

            Dim sb As System.Text.StringBuilder
            sb = New System.Text.StringBuilder(2000)

            Dim sb1 As System.Text.StringBuilder
            sb1 = New System.Text.StringBuilder(300)

            sb.Append(" SELECT ")
            sb.Append("   A.契約1_契約番号")
            sb.Append(" , Z.契約件名           AS 契約1_件名")
            sb.Append(" , Z.契約書種別コード     AS 契約1_契約書種別コード")
            sb.Append(" , ZR.契約書種別名称      AS 契約1_契約書種別名称")
            sb.Append(" , Z.受発注区分コード   AS 契約1_受発注区分コード")
            sb.Append(" , ZP.受発注区分名称    AS 契約1_受発注区分名称")
            sb.Append(" , FORMAT(Z.契約締結日, 'YYYY/MM/DD')         AS 契約1_契約締結日")
            sb.Append(" , FORMAT(Z.契約期間開始日, 'YYYY/MM/DD')     AS 契約1_契約期間開始日")
            sb.Append(" , FORMAT(Z.契約期間終了日, 'YYYY/MM/DD')     AS 契約1_契約期間終了日")
            sb.Append(" , Z.取引先コード１     AS 契約1_取引先コード１")
            sb.Append(" , ZW.取引先名          AS 契約1_取引先名１")
            sb.Append(" , A.契約2_契約番号")
            sb.Append(" , Y.契約件名 AS 契約2_件名")
            sb.Append(" , Y.契約書種別コード     AS 契約2_契約書種別コード")
            sb.Append(" , YR.契約書種別名称      AS 契約2_契約書種別名称")
            sb.Append(" , Y.受発注区分コード   AS 契約2_受発注区分コード")
            sb.Append(" , YP.受発注区分名称    AS 契約2_受発注区分名称")
            sb.Append(" , FORMAT(Y.契約締結日, 'YYYY/MM/DD')         AS 契約2_契約締結日")
            sb.Append(" , FORMAT(Y.契約期間開始日, 'YYYY/MM/DD')     AS 契約2_契約期間開始日")
            sb.Append(" , FORMAT(Y.契約期間終了日, 'YYYY/MM/DD')     AS 契約2_契約期間終了日")
            sb.Append(" , Y.取引先コード１     AS 契約2_取引先コード１")
            sb.Append(" , YW.取引先名          AS 契約2_取引先名１")
            sb.Append(" FROM (((( (((( (")
            sb.Append(" SELECT ")
            sb.Append("   A1.契約書番号１ AS 契約1_契約番号")
            sb.Append(" , A1.契約書番号２ AS 契約2_契約番号")
            sb.Append(" FROM T_契約関連付け AS A1")
            sb.Append(" WHERE A1.削除フラグ = '" & Conv.Integer_To_String(0) & "'")
            sb.Append(" UNION ALL ")
            sb.Append(" SELECT ")
            sb.Append("   A2.契約書番号２ AS 契約1_契約番号")
            sb.Append(" , A2.契約書番号１ AS 契約2_契約番号")
            sb.Append(" FROM T_契約関連付け AS A2")
            sb.Append(" WHERE A2.削除フラグ = '" & Conv.Integer_To_String(0) & "'")
            sb.Append(" ) AS A")
            sb.Append(" LEFT JOIN T_契約 AS Z ON (A.契約1_契約番号 = Z.契約書番号))")
            sb.Append(" LEFT JOIN (SELECT * FROM M_取引先 WHERE 取引先表示フラグ = '" & 1 & "') AS ZW ON (Z.取引先コード１ = ZW.取引先コード))")
            sb.Append(" LEFT JOIN M_契約書種別 AS ZR ON (Z.契約書種別コード = ZR.契約書種別コード))")
            sb.Append(" LEFT JOIN S_受発注区分 AS ZP ON (Z.受発注区分コード = ZP.受発注区分コード))")
            sb.Append(" LEFT JOIN T_契約 AS Y ON (A.契約2_契約番号 = Y.契約書番号))")
            sb.Append(" LEFT JOIN (SELECT * FROM M_取引先 WHERE 取引先表示フラグ = '" & 1 & "') AS YW ON (Y.取引先コード１ = YW.取引先コード))")
            sb.Append(" LEFT JOIN M_契約書種別 AS YR ON (Y.契約書種別コード = YR.契約書種別コード))")
            sb.Append(" LEFT JOIN S_受発注区分 AS YP ON (Y.受発注区分コード = YP.受発注区分コード))")

            ' sb1 is empty here, so when present this is always the first condition.
            If v_agreement.Trim.Length > 0 Then
                If sb1.Length > 0 Then sb1.Append(" AND ")
                sb1.Append(" Z.契約書番号 = '" & Escape_Quote(v_agreement) & "'")
            End If

            ' 表示パターン条件
            If v_displaytype = 1 Then
                ' Same display-type rule as the other overload: both sides must carry order type
                ' '01' or '02'.
                If sb1.Length > 0 Then sb1.Append(" AND ")
                sb1.Append("(")
                sb1.Append(" Z.受発注区分コード IN ('" & String.Format("{0:00}", 1) & "', '" & String.Format("{0:00}", 2) & "')")
                sb1.Append(" AND ")
                sb1.Append(" Y.受発注区分コード IN ('" & String.Format("{0:00}", 1) & "', '" & String.Format("{0:00}", 2) & "')")
                sb1.Append(")")
            End If

            If sb1.Length > 0 Then
                sb.Append(" WHERE ")
                sb.Append(sb1.ToString)
            End If

            ' With 契約1 fixed to a single number, every row shares the sort key, so the relative
            ' order of the pairs is whatever Jet returns.
            sb.Append(" ORDER BY 1 DESC")

            sqlstr = sb.ToString

            dtwork = New DataTable()
            dtwork = odw.Fill(sqlstr)

            dt = Set_DataTable3_Relationship(dtwork)

            Return dt

        End Using

    End Function

    ''' <summary>
    ''' Same single-contract query as Get_OneRecord_Header, including soft-deleted rows, but copied
    ''' through Set_DataTable2; that layout currently has the same columns and types as
    ''' Get_DataTable1.
    ''' </summary>
    Public Shared Function Get_ForReport_Header(ByVal v_number As String) As DataTable

        Using odw As OleDbWrapper_for_Jet = New OleDbWrapper_for_Jet()

            '-------------------------------------------------------------------
            ' 抽出処理
            '-------------------------------------------------------------------
            Dim sqlstr As String

            Dim dt As DataTable
            Dim dtwork As DataTable

            Dim sb As System.Text.StringBuilder
            sb = New System.Text.StringBuilder(1500)

            sb.Append(" SELECT ")
            sb.Append("   A.契約書番号")
            sb.Append(" , A.契約書種別コード")
            sb.Append(" , R.契約書種別名称")
            sb.Append(" , A.受発注区分コード")
            sb.Append(" , P.受発注区分名称")
            sb.Append(" , A.契約書名")
            sb.Append(" , A.契約件名")
            sb.Append(" , A.自社コード")
            sb.Append(" , X.取引先名 AS 自社名")
            sb.Append(" , A.自社担当者コード")
            sb.Append(" , U.担当者名 AS 自社担当者名１")
            sb.Append(" , A.取引先コード１")
            sb.Append(" , W.取引先名 AS 取引先名１")
            sb.Append(" , A.取引先コード２")
            sb.Append(" , V.取引先名 AS 取引先名２")
            sb.Append(" , A.契約締結日")
            sb.Append(" , A.契約期間開始日")
            sb.Append(" , A.契約期間終了日")
            sb.Append(" , A.取引先担当者コード１")
            sb.Append(" , T.担当者名 AS 取引先担当者名１")
            sb.Append(" , A.取引先担当者コード２")
            sb.Append(" , S.担当者名 AS 取引先担当者名２")
            sb.Append(" , A.締日")
            sb.Append(" , A.支払日")
            sb.Append(" , A.請求期限日")
            sb.Append(" , A.委託料内容１")
            sb.Append(" , A.委託料内容２")
            sb.Append(" , A.諸費用１")
            sb.Append(" , A.諸費用２")
            sb.Append(" , A.備考")
            sb.Append(" , A.削除フラグ")
            sb.Append(" FROM ((((((((T_契約 AS A")
            sb.Append(" LEFT JOIN (SELECT * FROM M_取引先 WHERE 自社表示フラグ = '" & 1 & "') AS X ON (A.自社コード = X.取引先コード))")
            sb.Append(" LEFT JOIN (SELECT * FROM M_取引先 WHERE 取引先表示フラグ = '" & 1 & "') AS W ON (A.取引先コード１ = W.取引先コード))")
            sb.Append(" LEFT JOIN M_取引先 AS V ON (A.取引先コード２ = V.取引先コード))")
            sb.Append(" LEFT JOIN M_担当者 AS U ON (A.自社担当者コード = U.担当者コード))")
            sb.Append(" LEFT JOIN M_担当者 AS T ON (A.取引先担当者コード１ = T.担当者コード))")
            sb.Append(" LEFT JOIN M_担当者 AS S ON (A.取引先担当者コード２ = S.担当者コード))")
            sb.Append(" LEFT JOIN M_契約書種別 AS R ON (A.契約書種別コード = R.契約書種別コード))")
            sb.Append(" LEFT JOIN S_受発注区分 AS P ON (A.受発注区分コード = P.受発注区分コード))")
            ' An unknown number gives an empty table; the report side receives no error for it.
            sb.Append(" WHERE A.契約書番号 = '" & Escape_Quote(v_number) & "'")
            sb.Append(" ORDER BY A.契約書番号")

            sqlstr = sb.ToString

            dtwork = New DataTable()
            dtwork = odw.Fill(sqlstr)

            ' Converts into the report layout from Get_DataTable2 instead of the screen layout.
            dt = Set_DataTable2(dtwork)

            Return dt

        End Using

    End Function

    ''' <summary>
    ''' Returns the same linked numbers as Get_OneRecord_Relationship, but wrapped in an outer
    ''' SELECT so the whole union is sorted, highest number first.
    ''' </summary>
    Public Shared Function Get_ForReport_Relationship(ByVal v_number As String) As DataTable

        Using odw As OleDbWrapper_for_Jet = New OleDbWrapper_for_Jet()

            '-------------------------------------------------------------------
            ' 抽出処理
            '-------------------------------------------------------------------
            Dim sqlstr As String

            Dim dt As DataTable
            Dim dtwork As DataTable

            Dim sb As System.Text.StringBuilder
            sb = New System.Text.StringBuilder(2000)

            sb.Append(" SELECT ")
            sb.Append("   関連契約番号")
            ' The union sits inside this derived table so that the ORDER BY below applies to the
            ' combined rows and not to one branch.
            sb.Append(" FROM (")
            sb.Append(" SELECT ")
            sb.Append("   A.契約書番号２ AS 関連契約番号")
            sb.Append(" FROM T_契約関連付け AS A")
            sb.Append(" WHERE A.契約書番号１ = '" & Escape_Quote(v_number) & "'")
            sb.Append(" AND A.削除フラグ = '" & Conv.Integer_To_String(0) & "'")
            sb.Append(" UNION ALL ")
            sb.Append(" SELECT ")
            sb.Append("   A.契約書番号１ AS 関連契約番号")
            sb.Append(" FROM T_契約関連付け AS A")
            sb.Append(" WHERE A.契約書番号２ = '" & Escape_Quote(v_number) & "'")
            sb.Append(" AND A.削除フラグ = '" & Conv.Integer_To_String(0) & "'")
            sb.Append(" )")
            ' ORDER BY 1 refers to 関連契約番号, the only output column.
            sb.Append(" ORDER BY 1 DESC")

            sqlstr = sb.ToString

            dtwork = New DataTable()
            dtwork = odw.Fill(sqlstr)

            dt = Set_DataTable1_Relationship(dtwork)

            Return dt

        End Using

    End Function

    ''' <summary>
    ''' Creates a contract and its links in one transaction: it issues a new 契約書番号, writes the T_契約
    ''' row, then adds one T_契約関連付け row per entry in rlt with the new number as 番号１. It returns True
    ''' after the commit. Any exception rolls everything back and returns False without rethrowing,
    ''' so the caller gets no error details.
    ''' </summary>
    Public Shared Function Insert(ByRef hdr As HeaderColumns _
                                 , ByRef rlt() As RelationshipColumns) As Boolean

        ' Sets the default result; each path below returns explicitly, so this only matters if
        ' control ever fell through.
        Insert = False

        Using odw As OleDbWrapper_for_Jet = New OleDbWrapper_for_Jet()

            ' Numbering, the header insert and the link inserts all use this one wrapper, so they
            ' commit or roll back together.
            odw.BeginTran()

            Dim new_code_agreement As String

            With hdr
                Try
                    '-------------------------------------------------------------------
                    ' 新規コード発番
                    '-------------------------------------------------------------------
                    new_code_agreement = DbAgreement.Get_NewCode_Agreement(odw, hdr)

                    ' hdr is ByRef and With works on it directly, so the caller sees the issued
                    ' number after the call, even when a later step fails and the transaction is
                    ' rolled back. If ExecutionDate is Date.MinValue, the number is an empty
                    ' string.
                    .AgreementNumber = new_code_agreement

                    '-------------------------------------------------------------------
                    ' インサート処理
                    '-------------------------------------------------------------------
                    DbAgreement.Ins_Agreement(odw, hdr)

                    ' A Nothing array and an empty array both mean no links; only each entry's
                    ' RelationshipNumber is used.
                    If rlt IsNot Nothing Then
                        For Each r In rlt
                            ' Every link is stored with the new contract as 番号１; the readers look
                            ' in both columns, so the direction does not limit later queries.
                            DbAgreement.Ins_Relationship(odw, new_code_agreement, r.RelationshipNumber)
                        Next
                    End If

                    ' Reached only if every step above finished without throwing.
                    odw.CommitTran()

                    Return True

                Catch ex As Exception

                    ' Undoes the header and any link rows already inserted in this transaction.
                    odw.RollbackTran()

                    Return False
                End Try
            End With

        End Using

    End Function

    ''' <summary>
    ''' Rewrites the contract header and brings its links in line with rlt, all in one transaction.
    ''' Requested links that do not yet exist are inserted with hdr.AgreementNumber as 番号１. Existing
    ''' links missing from rlt are soft-deleted, and links present in both are left as they are.
    ''' Example: existing links to B and C, rlt holds C and D: D is inserted, C is kept, and B is
    ''' flagged deleted. Any exception rolls back and returns False.
    ''' </summary>
    Public Shared Function Update(ByRef hdr As HeaderColumns _
                                 , ByRef rlt() As RelationshipColumns) As Boolean

        Update = False

        Using odw As OleDbWrapper_for_Jet = New OleDbWrapper_for_Jet()

            ' The header update, link inserts and link deletions all run inside this transaction.
            odw.BeginTran()

            Dim dt As DataTable
            Dim rows() As DataRow
            Dim rows2() As DataRow

            With hdr
                Try
                    '-------------------------------------------------------------------
                    ' アップデート処理
                    '-------------------------------------------------------------------
                    DbAgreement.Upd_Agreement(odw, hdr)

                    ' 関連付けテーブルの既存チェック
                    dt = DbAgreement.Get_OneRecord_Relationship(hdr.AgreementNumber)

                    ' 登録有フラグを追加
                    dt.Columns.Add("登録有フラグ", GetType(String))

                    ' 新規追加チェック
                    If rlt IsNot Nothing Then
                        ' A Nothing rlt inserts nothing and marks nothing, so every current link
                        ' is soft-deleted in the pass below.
                        For Each r In rlt
                            ' Doubling ' also suits DataTable.Select, which reads '' inside a
                            ' string literal as one quote.
                            rows = dt.Select("関連契約番号='" & Escape_Quote(r.RelationshipNumber) & "'")

                            ' No active link to this number exists yet, so one is added.
                            If rows.Length = 0 Then
                                DbAgreement.Ins_Relationship(odw, hdr.AgreementNumber, r.RelationshipNumber)
                            Else
                                ' Marks the current link as still wanted so the deletion pass
                                ' skips it. Only the first matching row is marked, so if the same
                                ' number appears twice in dt, the other row stays unmarked and is
                                ' retired.
                                rows(0)("登録有フラグ") = "1"
                            End If
                        Next
                    End If

                    ' 削除データ確認
                    If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                        ' The added column starts as DBNull in every row, so IS NULL selects
                        ' exactly the links that no entry in rlt matched.
                        rows2 = dt.Select("登録有フラグ IS NULL")
                        For Each r In rows2
                            ' The two-number Del_Relationship tries both column orders, because
                            ' this link may have been stored with this contract as either number.
                            DbAgreement.Del_Relationship(odw, hdr.AgreementNumber, r("関連契約番号").ToString)
                        Next
                    End If

                    ' Commits the header change together with all link changes.
                    odw.CommitTran()

                    Return True

                Catch ex As Exception

                    ' Restores the header and the links to their state before the call.
                    odw.RollbackTran()

                    Return False

                End Try

            End With

        End Using

    End Function

    ''' <summary>
    ''' Soft-deletes a contract and all of its links in one transaction. It returns the number of
    ''' T_契約 rows Del_Agreement updated, which is 0 when no contract has v_number. It also returns 0
    ''' when any step throws and the work is rolled back, so the caller cannot tell those two cases
    ''' apart.
    ''' </summary>
    Public Shared Function Delete(ByVal v_number As String) As Integer

        Delete = 0

        Using odw As OleDbWrapper_for_Jet = New OleDbWrapper_for_Jet()

            odw.BeginTran()

            Try
                '-------------------------------------------------------------------
                ' 削除処理
                '-------------------------------------------------------------------
                Dim retval As Integer

                ' Only this count becomes the result; the link count is not included.
                retval = DbAgreement.Del_Agreement(odw, v_number)

                ' Flags the contract's links in both columns, whichever way they were stored.
                DbAgreement.Del_Relationship(odw, v_number)

                odw.CommitTran()
                Return retval

            Catch ex As Exception

                odw.RollbackTran()

                Return 0
            End Try

        End Using

    End Function

#Region "画面側で使用するテーブル構造を定義"
    ''' <summary>
    ''' Defines the layout returned by the list, search and one-record header methods. Every column
    ''' is String, the three date columns included, so a Date from the database is converted to text
    ''' when Set_DataTable1 assigns it.
    ''' </summary>
    Private Shared Function Get_DataTable1() As DataTable

        '-------------------------------------------------------------------
        ' 戻りに使用するテーブルの型を定義
        '-------------------------------------------------------------------
        Dim dt1 As DataTable
        dt1 = New DataTable()

        dt1.Columns.Add("契約書番号", GetType(String))
        dt1.Columns.Add("契約書種別コード", GetType(String))
        dt1.Columns.Add("契約書種別名称", GetType(String))
        dt1.Columns.Add("受発注区分コード", GetType(String))
        dt1.Columns.Add("受発注区分名称", GetType(String))
        dt1.Columns.Add("契約書名", GetType(String))
        dt1.Columns.Add("契約件名", GetType(String))
        dt1.Columns.Add("自社コード", GetType(String))
        dt1.Columns.Add("自社名", GetType(String))
        dt1.Columns.Add("自社担当者コード", GetType(String))
        dt1.Columns.Add("自社担当者名１", GetType(String))
        dt1.Columns.Add("取引先コード１", GetType(String))
        dt1.Columns.Add("取引先名１", GetType(String))
        dt1.Columns.Add("取引先コード２", GetType(String))
        dt1.Columns.Add("取引先名２", GetType(String))
        dt1.Columns.Add("契約締結日", GetType(String))
        dt1.Columns.Add("契約期間開始日", GetType(String))
        dt1.Columns.Add("契約期間終了日", GetType(String))
        dt1.Columns.Add("取引先担当者コード１", GetType(String))
        dt1.Columns.Add("取引先担当者名１", GetType(String))
        dt1.Columns.Add("取引先担当者コード２", GetType(String))
        dt1.Columns.Add("取引先担当者名２", GetType(String))
        dt1.Columns.Add("締日", GetType(String))
        dt1.Columns.Add("支払日", GetType(String))
        dt1.Columns.Add("請求期限日", GetType(String))
        dt1.Columns.Add("委託料内容１", GetType(String))
        dt1.Columns.Add("委託料内容２", GetType(String))
        dt1.Columns.Add("諸費用１", GetType(String))
        dt1.Columns.Add("諸費用２", GetType(String))
        dt1.Columns.Add("備考", GetType(String))
        dt1.Columns.Add("削除フラグ", GetType(String))

        Return dt1

    End Function

    ''' <summary>
    ''' Copies each source row into a fresh Get_DataTable1 table, column by name. The source must
    ''' contain every listed column or Item throws; other source columns are dropped, and DBNull
    ''' values stay DBNull. An empty source gives an empty table that still has the full layout.
    ''' </summary>
    Private Shared Function Set_DataTable1(ByVal v_dt As DataTable) As DataTable

        Dim dt1 As DataTable
        Dim dr As DataRow
        Dim dr1 As DataRow

        '-------------------------------------------------------------------
        ' 戻りテーブルに値を設定
        '-------------------------------------------------------------------
        dt1 = Get_DataTable1()
        For Each dr In v_dt.Rows
            ' NewRow creates a row with the target schema; it joins the table only at Rows.Add.
            dr1 = dt1.NewRow
            dr1.Item("契約書番号") = dr.Item("契約書番号")
            dr1.Item("契約書種別コード") = dr.Item("契約書種別コード")
            dr1.Item("契約書種別名称") = dr.Item("契約書種別名称")
            dr1.Item("受発注区分コード") = dr.Item("受発注区分コード")
            dr1.Item("受発注区分名称") = dr.Item("受発注区分名称")
            dr1.Item("契約書名") = dr.Item("契約書名")
            dr1.Item("契約件名") = dr.Item("契約件名")
            dr1.Item("自社コード") = dr.Item("自社コード")
            dr1.Item("自社名") = dr.Item("自社名")
            dr1.Item("自社担当者コード") = dr.Item("自社担当者コード")
            dr1.Item("自社担当者名１") = dr.Item("自社担当者名１")
            dr1.Item("取引先コード１") = dr.Item("取引先コード１")
            dr1.Item("取引先名１") = dr.Item("取引先名１")
            dr1.Item("取引先コード２") = dr.Item("取引先コード２")
            dr1.Item("取引先名２") = dr.Item("取引先名２")
            dr1.Item("契約締結日") = dr.Item("契約締結日")
            dr1.Item("契約期間開始日") = dr.Item("契約期間開始日")
            dr1.Item("契約期間終了日") = dr.Item("契約期間終了日")
            dr1.Item("取引先担当者コード１") = dr.Item("取引先担当者コード１")
            dr1.Item("取引先担当者名１") = dr.Item("取引先担当者名１")
            dr1.Item("取引先担当者コード２") = dr.Item("取引先担当者コード２")
            dr1.Item("取引先担当者名２") = dr.Item("取引先担当者名２")
            dr1.Item("締日") = dr.Item("締日")
            dr1.Item("支払日") = dr.Item("支払日")
            dr1.Item("請求期限日") = dr.Item("請求期限日")
            dr1.Item("委託料内容１") = dr.Item("委託料内容１")
            dr1.Item("委託料内容２") = dr.Item("委託料内容２")
            dr1.Item("諸費用１") = dr.Item("諸費用１")
            dr1.Item("諸費用２") = dr.Item("諸費用２")
            dr1.Item("備考") = dr.Item("備考")
            dr1.Item("削除フラグ") = dr.Item("削除フラグ")
            dt1.Rows.Add(dr1)
        Next

        Return dt1

    End Function

    ''' <summary>
    ''' A single String column, shared by both relationship-number queries.
    ''' </summary>
    Private Shared Function Get_DataTable1_Relationship() As DataTable

        '-------------------------------------------------------------------
        ' 戻りに使用するテーブルの型を定義
        '-------------------------------------------------------------------
        Dim dt1 As DataTable
        dt1 = New DataTable()

        dt1.Columns.Add("関連契約番号", GetType(String))

        Return dt1

    End Function

    ''' <summary>
    ''' Copies 関連契約番号 from each fetched row, keeping the row order of the query.
    ''' </summary>
    Private Shared Function Set_DataTable1_Relationship(ByVal v_dt As DataTable) As DataTable

        Dim dt1 As DataTable
        Dim dr As DataRow
        Dim dr1 As DataRow

        '-------------------------------------------------------------------
        ' 戻りテーブルに値を設定
        '-------------------------------------------------------------------
        dt1 = Get_DataTable1_Relationship()
        For Each dr In v_dt.Rows
            dr1 = dt1.NewRow
            dr1.Item("関連契約番号") = dr.Item("関連契約番号")
            dt1.Rows.Add(dr1)
        Next

        Return dt1

    End Function

    ''' <summary>
    ''' ファイル番号 is the only non-String column among the layouts defined here.
    ''' </summary>
    Private Shared Function Get_DataTable1_File() As DataTable

        '-------------------------------------------------------------------
        ' 戻りに使用するテーブルの型を定義
        '-------------------------------------------------------------------
        Dim dt1 As DataTable
        dt1 = New DataTable()

        dt1.Columns.Add("契約書番号", GetType(String))
        dt1.Columns.Add("ファイル番号", GetType(Integer))
        dt1.Columns.Add("表示名", GetType(String))
        dt1.Columns.Add("保存名", GetType(String))

        Return dt1

    End Function

    ''' <summary>
    ''' Copies the four file columns by name; ファイル番号 is converted to Integer on assignment.
    ''' </summary>
    Private Shared Function Set_DataTable1_File(ByVal v_dt As DataTable) As DataTable

        Dim dt1 As DataTable
        Dim dr As DataRow
        Dim dr1 As DataRow

        '-------------------------------------------------------------------
        ' 戻りテーブルに値を設定
        '-------------------------------------------------------------------
        dt1 = Get_DataTable1_File()
        For Each dr In v_dt.Rows
            dr1 = dt1.NewRow
            dr1.Item("契約書番号") = dr.Item("契約書番号")
            dr1.Item("ファイル番号") = dr.Item("ファイル番号")
            dr1.Item("表示名") = dr.Item("表示名")
            dr1.Item("保存名") = dr.Item("保存名")
            dt1.Rows.Add(dr1)
        Next

        Return dt1

    End Function

    ''' <summary>
    ''' Layout for the report header; its column set is currently identical to Get_DataTable1.
    ''' </summary>
    Private Shared Function Get_DataTable2() As DataTable

        '-------------------------------------------------------------------
        ' 戻りに使用するテーブルの型を定義
        '-------------------------------------------------------------------
        Dim dt1 As DataTable
        dt1 = New DataTable()

        dt1.Columns.Add("契約書番号", GetType(String))
        dt1.Columns.Add("契約書種別コード", GetType(String))
        dt1.Columns.Add("契約書種別名称", GetType(String))
        dt1.Columns.Add("受発注区分コード", GetType(String))
        dt1.Columns.Add("受発注区分名称", GetType(String))
        dt1.Columns.Add("契約書名", GetType(String))
        dt1.Columns.Add("契約件名", GetType(String))
        dt1.Columns.Add("自社コード", GetType(String))
        dt1.Columns.Add("自社名", GetType(String))
        dt1.Columns.Add("自社担当者コード", GetType(String))
        dt1.Columns.Add("自社担当者名１", GetType(String))
        dt1.Columns.Add("取引先コード１", GetType(String))
        dt1.Columns.Add("取引先名１", GetType(String))
        dt1.Columns.Add("取引先コード２", GetType(String))
        dt1.Columns.Add("取引先名２", GetType(String))
        dt1.Columns.Add("契約締結日", GetType(String))
        dt1.Columns.Add("契約期間開始日", GetType(String))
        dt1.Columns.Add("契約期間終了日", GetType(String))
        dt1.Columns.Add("取引先担当者コード１", GetType(String))
        dt1.Columns.Add("取引先担当者名１", GetType(String))
        dt1.Columns.Add("取引先担当者コード２", GetType(String))
        dt1.Columns.Add("取引先担当者名２", GetType(String))
        dt1.Columns.Add("締日", GetType(String))
        dt1.Columns.Add("支払日", GetType(String))
        dt1.Columns.Add("請求期限日", GetType(String))
        dt1.Columns.Add("委託料内容１", GetType(String))
        dt1.Columns.Add("委託料内容２", GetType(String))
        dt1.Columns.Add("諸費用１", GetType(String))
        dt1.Columns.Add("諸費用２", GetType(String))
        dt1.Columns.Add("備考", GetType(String))
        dt1.Columns.Add("削除フラグ", GetType(String))

        Return dt1

    End Function

    ''' <summary>
    ''' The same name-by-name copy as Set_DataTable1, into the Get_DataTable2 layout.
    ''' </summary>
    Private Shared Function Set_DataTable2(ByVal v_dt As DataTable) As DataTable

        Dim dt1 As DataTable
        Dim dr As DataRow
        Dim dr1 As DataRow

        '-------------------------------------------------------------------
        ' 戻りテーブルに値を設定
        '-------------------------------------------------------------------
        dt1 = Get_DataTable2()
        For Each dr In v_dt.Rows
            dr1 = dt1.NewRow
            dr1.Item("契約書番号") = dr.Item("契約書番号")
            dr1.Item("契約書種別コード") = dr.Item("契約書種別コード")
            dr1.Item("契約書種別名称") = dr.Item("契約書種別名称")
            dr1.Item("受発注区分コード") = dr.Item("受発注区分コード")
            dr1.Item("受発注区分名称") = dr.Item("受発注区分名称")
            dr1.Item("契約書名") = dr.Item("契約書名")
            dr1.Item("契約件名") = dr.Item("契約件名")
            dr1.Item("自社コード") = dr.Item("自社コード")
            dr1.Item("自社名") = dr.Item("自社名")
            dr1.Item("自社担当者コード") = dr.Item("自社担当者コード")
            dr1.Item("自社担当者名１") = dr.Item("自社担当者名１")
            dr1.Item("取引先コード１") = dr.Item("取引先コード１")
            dr1.Item("取引先名１") = dr.Item("取引先名１")
            dr1.Item("取引先コード２") = dr.Item("取引先コード２")
            dr1.Item("取引先名２") = dr.Item("取引先名２")
            dr1.Item("契約締結日") = dr.Item("契約締結日")
            dr1.Item("契約期間開始日") = dr.Item("契約期間開始日")
            dr1.Item("契約期間終了日") = dr.Item("契約期間終了日")
            dr1.Item("取引先担当者コード１") = dr.Item("取引先担当者コード１")
            dr1.Item("取引先担当者名１") = dr.Item("取引先担当者名１")
            dr1.Item("取引先担当者コード２") = dr.Item("取引先担当者コード２")
            dr1.Item("取引先担当者名２") = dr.Item("取引先担当者名２")
            dr1.Item("締日") = dr.Item("締日")
            dr1.Item("支払日") = dr.Item("支払日")
            dr1.Item("請求期限日") = dr.Item("請求期限日")
            dr1.Item("委託料内容１") = dr.Item("委託料内容１")
            dr1.Item("委託料内容２") = dr.Item("委託料内容２")
            dr1.Item("諸費用１") = dr.Item("諸費用１")
            dr1.Item("諸費用２") = dr.Item("諸費用２")
            dr1.Item("備考") = dr.Item("備考")
            dr1.Item("削除フラグ") = dr.Item("削除フラグ")
            dt1.Rows.Add(dr1)
        Next

        Return dt1

    End Function

    ''' <summary>
    ''' Pair layout for Get_ForRelationship. The date columns are String and receive the text
    ''' produced by FORMAT in the query.
    ''' </summary>
    Private Shared Function Get_DataTable3_Relationship() As DataTable

        '-------------------------------------------------------------------
        ' 戻りに使用するテーブルの型を定義
        '-------------------------------------------------------------------
        Dim dt1 As DataTable
        dt1 = New DataTable()
        dt1.Columns.Add("契約1_契約番号", GetType(String))
        dt1.Columns.Add("契約1_件名", GetType(String))
        dt1.Columns.Add("契約1_契約書種別コード", GetType(String))
        dt1.Columns.Add("契約1_契約書種別名称", GetType(String))
        dt1.Columns.Add("契約1_受発注区分コード", GetType(String))
        dt1.Columns.Add("契約1_受発注区分名称", GetType(String))
        dt1.Columns.Add("契約1_取引先コード１", GetType(String))
        dt1.Columns.Add("契約1_取引先名１", GetType(String))
        dt1.Columns.Add("契約1_契約締結日", GetType(String))
        dt1.Columns.Add("契約1_契約期間開始日", GetType(String))
        dt1.Columns.Add("契約1_契約期間終了日", GetType(String))
        dt1.Columns.Add("契約2_契約番号", GetType(String))
        dt1.Columns.Add("契約2_件名", GetType(String))
        dt1.Columns.Add("契約2_契約書種別コード", GetType(String))
        dt1.Columns.Add("契約2_契約書種別名称", GetType(String))
        dt1.Columns.Add("契約2_受発注区分コード", GetType(String))
        dt1.Columns.Add("契約2_受発注区分名称", GetType(String))
        dt1.Columns.Add("契約2_取引先コード１", GetType(String))
        dt1.Columns.Add("契約2_取引先名１", GetType(String))
        dt1.Columns.Add("契約2_契約締結日", GetType(String))
        dt1.Columns.Add("契約2_契約期間開始日", GetType(String))
        dt1.Columns.Add("契約2_契約期間終了日", GetType(String))

        Return dt1

    End Function

    ''' <summary>
    ''' Copies every pair column by name; a source table missing any of them makes Item throw.
    ''' </summary>
    Private Shared Function Set_DataTable3_Relationship(ByVal v_dt As DataTable) As DataTable

        Dim dt1 As DataTable
        Dim dr As DataRow
        Dim dr1 As DataRow

        '-------------------------------------------------------------------
        ' 戻りテーブルに値を設定
        '-------------------------------------------------------------------
        dt1 = Get_DataTable3_Relationship()
        For Each dr In v_dt.Rows
            dr1 = dt1.NewRow
            dr1.Item("契約1_契約番号") = dr.Item("契約1_契約番号")
            dr1.Item("契約1_件名") = dr.Item("契約1_件名")
            dr1.Item("契約1_契約書種別コード") = dr.Item("契約1_契約書種別コード")
            dr1.Item("契約1_契約書種別名称") = dr.Item("契約1_契約書種別名称")
            dr1.Item("契約1_受発注区分コード") = dr.Item("契約1_受発注区分コード")
            dr1.Item("契約1_受発注区分名称") = dr.Item("契約1_受発注区分名称")
            dr1.Item("契約1_取引先コード１") = dr.Item("契約1_取引先コード１")
            dr1.Item("契約1_取引先名１") = dr.Item("契約1_取引先名１")
            dr1.Item("契約1_契約締結日") = dr.Item("契約1_契約締結日")
            dr1.Item("契約1_契約期間開始日") = dr.Item("契約1_契約期間開始日")
            dr1.Item("契約1_契約期間終了日") = dr.Item("契約1_契約期間終了日")
            dr1.Item("契約2_契約番号") = dr.Item("契約2_契約番号")
            dr1.Item("契約2_件名") = dr.Item("契約2_件名")
            dr1.Item("契約2_契約書種別コード") = dr.Item("契約2_契約書種別コード")
            dr1.Item("契約2_契約書種別名称") = dr.Item("契約2_契約書種別名称")
            dr1.Item("契約2_受発注区分コード") = dr.Item("契約2_受発注区分コード")
            dr1.Item("契約2_受発注区分名称") = dr.Item("契約2_受発注区分名称")
            dr1.Item("契約2_取引先コード１") = dr.Item("契約2_取引先コード１")
            dr1.Item("契約2_取引先名１") = dr.Item("契約2_取引先名１")
            dr1.Item("契約2_契約締結日") = dr.Item("契約2_契約締結日")
            dr1.Item("契約2_契約期間開始日") = dr.Item("契約2_契約期間開始日")
            dr1.Item("契約2_契約期間終了日") = dr.Item("契約2_契約期間終了日")
            dt1.Rows.Add(dr1)
        Next

        Return dt1

    End Function

#End Region

#Region "コードの採番を行うファンクション"
    ''' <summary>
    ''' コードの採番を行うファンクション
    ''' </summary>
    ''' <param name="v_odw"></param>
    ''' <param name="v_hdr"></param>
    ''' <returns></returns>
    Private Shared Function Get_NewCode_Agreement(ByVal v_odw As OleDbWrapper_for_Jet, ByVal v_hdr As HeaderColumns) As String

        Dim sqlstr As String
        Dim sb1 As System.Text.StringBuilder
        Dim dt1 As DataTable
        Dim dr1 As DataRow
        Dim value_no As String
        Dim value_yyyymmdd As String

        ' Without an execution date there is no prefix to number from, so an empty string is
        ' returned and Insert stores the contract under that empty number.
        If v_hdr.ExecutionDate = Date.MinValue Then
            Return ""
        End If

        ' The prefix is the execution date as four year digits, a dash, month and day, and a dash,
        ' ten characters in all; the issued number adds a sequence padded to at least three
        ' digits.
        value_yyyymmdd = String.Format("{0:yyyy-MMdd-}", v_hdr.ExecutionDate.Date)
        sb1 = New System.Text.StringBuilder(1000)

        sb1.Append(" SELECT MAX(契約書番号) AS 最大契約書番号")
        sb1.Append(" FROM T_契約 ")
        ' LIKE with % finds every number issued for that date, and MAX picks the highest by text
        ' comparison, which matches numeric order while every sequence on that date has three
        ' digits.
        sb1.Append(" WHERE 契約書番号 LIKE '" & value_yyyymmdd & "%'")

        sqlstr = sb1.ToString

        dt1 = New DataTable
        ' Runs on the caller's wrapper, so the lookup happens inside Insert's transaction.
        dt1 = v_odw.Fill(sqlstr)

        ' An aggregate query returns one row even when nothing matches, with MAX as NULL. Both
        ' that case and a missing row start the date at sequence 1, giving the prefix followed by
        ' 001.
        If dt1.Rows.Count = 0 Then
            Return value_yyyymmdd & String.Format("{0:" & FORMAT_HEADER_NUM & "}", FORMAT_FILE_NUM)
        ElseIf dt1.Rows(0).Item("最大契約書番号").Equals(DBNull.Value) Then
            Return value_yyyymmdd & String.Format("{0:" & FORMAT_HEADER_NUM & "}", FORMAT_FILE_NUM)
        End If

        dr1 = dt1.Rows(0)
        ' Takes the text after the prefix: for a maximum of the prefix plus 007, this yields 007.
        value_no = SharedMethod.Substring(dr1.Item("最大契約書番号").ToString(), value_yyyymmdd.Length)

        ' CLng(007) is 7, plus FORMAT_FILE_NUM gives 8, formatted with 000 as 008. A suffix that
        ' is not numeric makes CLng throw, which Insert turns into a rollback.
        Return value_yyyymmdd & String.Format("{0:" & FORMAT_HEADER_NUM & "}", CLng(value_no) + FORMAT_FILE_NUM)

    End Function

    ''' <summary>
    ''' Minimum width of the sequence part; the 0 format pads short values but does not cut longer
    ''' ones.
    ''' </summary>
    Private Const FORMAT_HEADER_NUM As String = "000"
    ''' <summary>
    ''' Serves both as the first sequence of a date and as the step added to the current maximum.
    ''' </summary>
    Private Const FORMAT_FILE_NUM As Long = 1
#End Region

#Region "データを立てる・更新する SQL文を実行するファンクション群"

    ''' <summary>
    ''' Writes one T_契約 row from v_hdr and returns what v_odw.Execute reports. String fields are
    ''' quoted with ' after Escape_Quote; a Nothing field becomes an empty string, because &amp;
    ''' treats Nothing as empty. 登録日時 takes the current time, and 最終更新日時 is not set here.
    ''' </summary>
    Private Shared Function Ins_Agreement(ByVal v_odw As OleDbWrapper_for_Jet _
                                        , ByVal v_hdr As HeaderColumns) As Integer


        Dim sqlstr As String
        Dim sb As System.Text.StringBuilder
        sb = New System.Text.StringBuilder(3000)

        sb.Append(" INSERT INTO T_契約 (")
        sb.Append("   契約書番号")
        sb.Append(" , 契約書種別コード")
        sb.Append(" , 受発注区分コード")
        sb.Append(" , 契約書名")
        sb.Append(" , 契約件名")
        sb.Append(" , 自社コード")
        sb.Append(" , 自社担当者コード")
        sb.Append(" , 取引先コード１")
        sb.Append(" , 取引先コード２")
        sb.Append(" , 契約締結日")
        sb.Append(" , 契約期間開始日")
        sb.Append(" , 契約期間終了日")
        sb.Append(" , 取引先担当者コード１")
        sb.Append(" , 取引先担当者コード２")
        sb.Append(" , 締日")
        sb.Append(" , 支払日")
        sb.Append(" , 請求期限日")
        sb.Append(" , 委託料内容１")
        sb.Append(" , 委託料内容２")
        sb.Append(" , 諸費用１")
        sb.Append(" , 諸費用２")
        sb.Append(" , 備考")
        sb.Append(" , 削除フラグ")
        sb.Append(" , 登録日時")
        ' The order of the VALUES below must match the column list above one for one; the three
        ' dates sit between 取引先コード２ and 取引先担当者コード１.
        sb.Append(" ) VALUES ( ")
        sb.Append("   '" & Escape_Quote(v_hdr.AgreementNumber) & "'")
        sb.Append(" , '" & Escape_Quote(v_hdr.ClassCode) & "'")
        sb.Append(" , '" & Escape_Quote(v_hdr.OrderTypeCode) & "'")
        sb.Append(" , '" & Escape_Quote(v_hdr.DocumentName) & "'")
        sb.Append(" , '" & Escape_Quote(v_hdr.Title) & "'")
        sb.Append(" , '" & Escape_Quote(v_hdr.OwnCustomerCode) & "'")
        sb.Append(" , '" & Escape_Quote(v_hdr.OwnContractChargeCode) & "'")
        sb.Append(" , '" & Escape_Quote(v_hdr.PartnerCustomerCode1) & "'")
        sb.Append(" , '" & Escape_Quote(v_hdr.PartnerCustomerCode2) & "'")

        ' Date.MinValue is the default of an unset Date in HeaderColumns, so it is stored as NULL
        ' and not as a literal.
        If v_hdr.ExecutionDate = Date.MinValue Then
            sb.Append(" , NULL")
        Else
            ' The Date is converted to text by VB's default Date-to-String conversion and wrapped
            ' in # as a Jet date literal.
            sb.Append(" , #" & v_hdr.ExecutionDate & "#")
        End If

        If v_hdr.ContractTermStart = Date.MinValue Then
            sb.Append(" , NULL")
        Else
            sb.Append(" , #" & v_hdr.ContractTermStart & "#")
        End If

        If v_hdr.ContractTermFinish = Date.MinValue Then
            sb.Append(" , NULL")
        Else
            sb.Append(" , #" & v_hdr.ContractTermFinish & "#")
        End If

        sb.Append(" , '" & Escape_Quote(v_hdr.PartnerContractChargeCode1) & "'")
        sb.Append(" , '" & Escape_Quote(v_hdr.PartnerContractChargeCode2) & "'")
        sb.Append(" , '" & Escape_Quote(v_hdr.ClosingDay) & "'")
        sb.Append(" , '" & Escape_Quote(v_hdr.PaymentDay) & "'")
        sb.Append(" , '" & Escape_Quote(v_hdr.ExpirationDay) & "'")
        sb.Append(" , '" & Escape_Quote(v_hdr.ConsignmentFee1) & "'")
        sb.Append(" , '" & Escape_Quote(v_hdr.ConsignmentFee2) & "'")
        sb.Append(" , '" & Escape_Quote(v_hdr.SundryExpenses1) & "'")
        sb.Append(" , '" & Escape_Quote(v_hdr.SundryExpenses2) & "'")
        sb.Append(" , '" & Escape_Quote(v_hdr.Note) & "'")
        ' DelFlag is taken from the caller as text; the insert does not force it to '0'.
        sb.Append(" , '" & Escape_Quote(v_hdr.DelFlag) & "'")
        ' Now is the local clock at the moment the SQL text is built.
        sb.Append(" , #" & Now & "#")
        sb.Append(" )")

        sqlstr = sb.ToString

        Ins_Agreement = 0
        Ins_Agreement = v_odw.Execute(sqlstr)

        Return Ins_Agreement

    End Function

    ''' <summary>
    ''' Adds one active link row, with v_number1 and v_number2 in that column order and 削除フラグ '0'.
    ''' No check for an existing pair is made here; Update compares against the current links before
    ''' calling it.
    ''' </summary>
    Private Shared Function Ins_Relationship(ByVal v_odw As OleDbWrapper_for_Jet _
                                            , ByVal v_number1 As String _
                                            , ByVal v_number2 As String) As Integer

        Dim sqlstr As String
        Dim sb As System.Text.StringBuilder
        sb = New System.Text.StringBuilder(1000)

        sb.Append(" INSERT INTO T_契約関連付け (")
        sb.Append("   契約書番号１")
        sb.Append(" , 契約書番号２")
        sb.Append(" , 削除フラグ")
        sb.Append(" , 登録日時")
        sb.Append(" ) VALUES ( ")
        sb.Append("   '" & Escape_Quote(v_number1) & "'")
        sb.Append(" , '" & Escape_Quote(v_number2) & "'")
        sb.Append(" , '" & Conv.Integer_To_String(0) & "'")
        sb.Append(" , #" & Now & "#")
        sb.Append(" )")

        sqlstr = sb.ToString

        Ins_Relationship = 0
        Ins_Relationship = v_odw.Execute(sqlstr)

        Return Ins_Relationship

    End Function

    ''' <summary>
    ''' Overwrites every header column of the T_契約 row whose number equals v_hdr.AgreementNumber and
    ''' stamps 最終更新日時; 登録日時 is left as stored. Setting 契約書番号 to the same value it is matched on
    ''' leaves the key unchanged. If no row matches, nothing changes and the count is 0, which
    ''' Update does not check.
    ''' </summary>
    Private Shared Function Upd_Agreement(ByVal v_odw As OleDbWrapper_for_Jet _
                                         , ByVal v_hdr As HeaderColumns) As Integer

        Dim sqlstr As String
        Dim sb As System.Text.StringBuilder
        sb = New System.Text.StringBuilder(3000)

        sb.Append(" UPDATE T_契約 SET ")
        sb.Append("   契約書番号 = '" & Escape_Quote(v_hdr.AgreementNumber) & "'")
        sb.Append(" , 契約書種別コード = '" & Escape_Quote(v_hdr.ClassCode) & "'")
        sb.Append(" , 受発注区分コード = '" & Escape_Quote(v_hdr.OrderTypeCode) & "'")
        sb.Append(" , 契約書名 = '" & Escape_Quote(v_hdr.DocumentName) & "'")
        sb.Append(" , 契約件名 = '" & Escape_Quote(v_hdr.Title) & "'")
        sb.Append(" , 自社コード = '" & Escape_Quote(v_hdr.OwnCustomerCode) & "'")
        sb.Append(" , 自社担当者コード = '" & Escape_Quote(v_hdr.OwnContractChargeCode) & "'")
        sb.Append(" , 取引先コード１ = '" & Escape_Quote(v_hdr.PartnerCustomerCode1) & "'")
        sb.Append(" , 取引先コード２ = '" & Escape_Quote(v_hdr.PartnerCustomerCode2) & "'")

        ' Same MinValue-to-NULL rule as Ins_Agreement, so clearing a date in the header clears it
        ' in the table.
        If v_hdr.ExecutionDate = Date.MinValue Then
            sb.Append(" , 契約締結日 = NULL")
        Else
            sb.Append(" , 契約締結日 = #" & v_hdr.ExecutionDate & "#")
        End If

        If v_hdr.ContractTermStart = Date.MinValue Then
            sb.Append(" , 契約期間開始日 = NULL")
        Else
            sb.Append(" , 契約期間開始日 = #" & v_hdr.ContractTermStart & "#")
        End If

        If v_hdr.ContractTermFinish = Date.MinValue Then
            sb.Append(" , 契約期間終了日 = NULL")
        Else
            sb.Append(" , 契約期間終了日 = #" & v_hdr.ContractTermFinish & "#")
        End If

        sb.Append(" , 取引先担当者コード１ = '" & Escape_Quote(v_hdr.PartnerContractChargeCode1) & "'")
        sb.Append(" , 取引先担当者コード２ = '" & Escape_Quote(v_hdr.PartnerContractChargeCode2) & "'")
        sb.Append(" , 締日 = '" & Escape_Quote(v_hdr.ClosingDay) & "'")
        sb.Append(" , 支払日 = '" & Escape_Quote(v_hdr.PaymentDay) & "'")
        sb.Append(" , 請求期限日 = '" & Escape_Quote(v_hdr.ExpirationDay) & "'")
        sb.Append(" , 委託料内容１ = '" & Escape_Quote(v_hdr.ConsignmentFee1) & "'")
        sb.Append(" , 委託料内容２ = '" & Escape_Quote(v_hdr.ConsignmentFee2) & "'")
        sb.Append(" , 諸費用１ = '" & Escape_Quote(v_hdr.SundryExpenses1) & "'")
        sb.Append(" , 諸費用２ = '" & Escape_Quote(v_hdr.SundryExpenses2) & "'")
        sb.Append(" , 備考 = '" & Escape_Quote(v_hdr.Note) & "'")
        ' The caller's DelFlag is written as given, so an update can also restore or soft-delete
        ' the header.
        sb.Append(" , 削除フラグ = '" & Escape_Quote(v_hdr.DelFlag) & "'")
        sb.Append(" , 最終更新日時 = #" & Now & "#")
        sb.Append(" WHERE 契約書番号 = '" & Escape_Quote(v_hdr.AgreementNumber) & "'")

        sqlstr = sb.ToString

        Upd_Agreement = 0
        Upd_Agreement = v_odw.Execute(sqlstr)

        Return Upd_Agreement

    End Function

    ''' <summary>
    ''' Soft-deletes the link between two contracts. The pair is first looked for in the given
    ''' order; only when that statement updates no row is the reversed order tried, so a pair stored
    ''' once in either orientation gets flagged. It returns the count from whichever statement ran
    ''' last.
    ''' </summary>
    Private Shared Function Del_Relationship(ByVal v_odw As OleDbWrapper_for_Jet _
                                           , ByVal v_number1 As String _
                                           , ByVal v_number2 As String) As Integer

        Dim sqlstr As String
        Dim sb As System.Text.StringBuilder
        sb = New System.Text.StringBuilder(1000)

        sb.Append(" UPDATE T_契約関連付け SET ")
        sb.Append("   削除フラグ = '" & Conv.Integer_To_String(1) & "'")
        sb.Append(" , 最終更新日時 = #" & Now & "#")
        sb.Append(" WHERE 契約書番号１ = '" & Escape_Quote(v_number1) & "'")
        ' Both numbers must match, so only this one pair is flagged and other links of either
        ' contract stay active.
        sb.Append(" AND 契約書番号２ = '" & Escape_Quote(v_number2) & "'")

        sqlstr = sb.ToString

        Del_Relationship = 0
        Del_Relationship = v_odw.Execute(sqlstr)

        ' A positive count means the pair was found as given, so the reversed statement is
        ' skipped.
        If Del_Relationship > 0 Then
            Return Del_Relationship
        End If

        ' Empties the builder so it can hold the second statement.
        sb.Remove(0, sb.Length)

        sb.Append(" UPDATE T_契約関連付け SET ")
        sb.Append("   削除フラグ = '" & Conv.Integer_To_String(1) & "'")
        sb.Append(" , 最終更新日時 = #" & Now & "#")
        sb.Append(" WHERE 契約書番号１ = '" & Escape_Quote(v_number2) & "'")
        sb.Append(" AND 契約書番号２ = '" & Escape_Quote(v_number1) & "'")

        sqlstr = sb.ToString

        Del_Relationship = v_odw.Execute(sqlstr)

        Return Del_Relationship

    End Function

    ''' <summary>
    ''' Flags every link of v_number, stored as either number, and returns the sum of both update
    ''' counts. Example: two links stored as (v, A) and one stored as (B, v) give 2 + 1 = 3.
    ''' </summary>
    Private Shared Function Del_Relationship(ByVal v_odw As OleDbWrapper_for_Jet _
                                               , ByVal v_number As String) As Integer

        Dim sqlstr As String
        Dim sb As System.Text.StringBuilder
        sb = New System.Text.StringBuilder(1000)

        sb.Append(" UPDATE T_契約関連付け SET ")
        sb.Append("   削除フラグ = '" & Conv.Integer_To_String(1) & "'")
        sb.Append(" , 最終更新日時 = #" & Now & "#")
        sb.Append(" WHERE 契約書番号１ = '" & Escape_Quote(v_number) & "'")

        sqlstr = sb.ToString

        Del_Relationship = 0
        ' First pass: links that store v_number as 番号１.
        Del_Relationship = v_odw.Execute(sqlstr)

        sb.Remove(0, sb.Length)

        sb.Append(" UPDATE T_契約関連付け SET ")
        sb.Append("   削除フラグ = '" & Conv.Integer_To_String(1) & "'")
        sb.Append(" , 最終更新日時 = #" & Now & "#")
        sb.Append(" WHERE 契約書番号２ = '" & Escape_Quote(v_number) & "'")

        sqlstr = sb.ToString

        ' Second pass: links that store it as 番号２; the count is added to the first.
        Del_Relationship += v_odw.Execute(sqlstr)

        Return Del_Relationship

    End Function

    ''' <summary>
    ''' Soft-deletes by setting 削除フラグ to '1' and stamping 最終更新日時. The row stays in T_契約 and is still
    ''' read by the one-record and report queries, which do not filter on the flag.
    ''' </summary>
    Private Shared Function Del_Agreement(ByVal v_odw As OleDbWrapper_for_Jet _
                                        , ByVal v_number As String) As Integer

        Dim sqlstr As String
        Dim sb As System.Text.StringBuilder
        sb = New System.Text.StringBuilder(1000)

        sb.Append("UPDATE T_契約 SET ")
        ' The integer 1 is concatenated as text, giving the literal '1'.
        sb.Append("   削除フラグ = '" & 1 & "'")
        sb.Append(" , 最終更新日時 = #" & Now & "#")
        sb.Append(" WHERE 契約書番号 = '" & Escape_Quote(v_number) & "'")

        sqlstr = sb.ToString

        Del_Agreement = 0
        Del_Agreement = v_odw.Execute(sqlstr)

        Return Del_Agreement

    End Function

    ' 文字列リテラル内の引用符をエスケープ
    Private Shared Function Escape_Quote(ByVal v_value As String) As String
        ' Nothing passes through unchanged; when it is joined with &, it contributes an empty
        ' string, so the SQL receives ''.
        If v_value Is Nothing Then Return v_value
        ' Doubling ' is how Jet SQL, and DataTable.Select in Update, read a literal quote inside
        ' '...'; for example ab'c becomes ab''c.
        Return v_value.Replace("'", "''")
    End Function

    ' 日付リテラル内の区切り文字を除去
    Private Shared Function Escape_Date(ByVal v_value As String) As String
        ' Nothing passes through and becomes empty text when concatenated, giving an empty date
        ' literal.
        If v_value Is Nothing Then Return v_value
        ' Only # is removed, so 1#2 becomes 12; everything else is left for Jet to parse as a
        ' date.
        Return v_value.Replace("#", "")
    End Function

#End Region

    ' 内部で使用する構造体を定義
    Public Structure HeaderColumns
        ''' <summary>
        ''' Empty until Insert fills it with the issued number; Update and the link helpers use it
        ''' as the key.
        ''' </summary>
        Public AgreementNumber As String
        Public DocumentName As String
        Public Title As String
        Public ClassCode As String
        Public OrderTypeCode As String
        Public OwnCustomerCode As String
        Public OwnContractChargeCode As String
        Public PartnerCustomerCode1 As String
        Public PartnerContractChargeCode1 As String
        Public PartnerCustomerCode2 As String
        Public PartnerContractChargeCode2 As String
        ''' <summary>
        ''' Besides being stored, the execution date sets the number prefix on insert; if it is left
        ''' at Date.MinValue, Insert issues an empty number.
        ''' </summary>
        Public ExecutionDate As Date
        ''' <summary>
        ''' Date.MinValue marks an unset start date, which is stored as NULL.
        ''' </summary>
        Public ContractTermStart As Date
        ''' <summary>
        ''' Date.MinValue marks an unset end date, which is stored as NULL.
        ''' </summary>
        Public ContractTermFinish As Date
        Public ClosingDay As String
        Public PaymentDay As String
        Public ExpirationDay As String
        Public ConsignmentFee1 As String
        Public ConsignmentFee2 As String
        Public SundryExpenses1 As String
        Public SundryExpenses2 As String
        Public Note As String
        Public Relationship As String
        ''' <summary>
        ''' Written as given by both insert and update; the readers treat '0' as active and the
        ''' soft-delete helpers set '1'.
        ''' </summary>
        Public DelFlag As String
    End Structure
    ''' <summary>
    ''' One requested link; RelationshipNumber holds the other contract's number, and the owning
    ''' contract comes from the header passed alongside.
    ''' </summary>
    Public Structure RelationshipColumns
        Public AgreementNumber As String
        Public RelationshipNumber As String
    End Structure

End Class
