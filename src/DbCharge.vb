' Reads and writes the M_担当者 (person in charge) table through OleDbWrapper_for_Jet, each Shared
' method opening its own wrapper in a Using block. Queries are built as SQL text, with Esc_Sql
' doubling single quotes in every embedded value. Read results are copied by Set_DataTable1 into a
' fixed all-String schema that includes the customer name joined from M_取引先. Insert assigns a new
' code from MAX(Val(担当者コード)) and inserts inside one transaction, Update also runs in a
' transaction, and Delete only sets the delete flag. IsDuplicate runs a partial name/kana match
' and leaves the matching rows in a Shared field, so it must be read before Get_DuplicateData.
Option Explicit On

Imports System.Text

''' <summary>
''' Every working member is Shared, so callers use the class without creating an instance; an
''' instance holds only the disposal flag.
''' </summary>
Public Class DbCharge
    Implements IDisposable

#Region " メンバー変数 "

    '*****************************************************************************
    '  機能：担当者名・カナの重複有無を返し、重複データをデータテーブルに保持するプロパティ
    '  引数：コード(除外対象)、担当者名、担当者名カナ
    '  戻値：True:重複レコードあり  False:重複レコードなし
    ' 備考：実行後、Get_DuplicateData で重複データを読み込み可能となります。
    '*****************************************************************************
    Public Shared ReadOnly Property IsDuplicate( _
    ByVal v_code As String, ByVal v_name As String, ByVal v_kana As String) As Boolean
        Get
            ' Each read of the property runs the query again and replaces _duplicate through the
            ' ByRef argument. A count of 0 gives False, and any positive count gives True.
            If GetCount_DuplicateName(v_code, v_name, v_kana, _duplicate) <= 0 Then
                Return False
            End If

            Return True
        End Get
    End Property
    ''' <summary>
    ''' Returns the table left by the most recent IsDuplicate read. It is Nothing until IsDuplicate
    ''' has been read once, and each later read overwrites it for every caller.
    ''' </summary>
    Public Shared ReadOnly Property Get_DuplicateData() As DataTable
        Get
            Return _duplicate
        End Get
    End Property
    Private Shared _duplicate As DataTable

#End Region

#Region " 公開メソッド(プロシージャ)の定義 "

    ''' <summary>
    ''' 指定された条件で、DB読込を行い List用のデータテーブルを返します。
    ''' </summary>
    Public Shared Function Get_ForList(ByVal v_nametype As Declaration.enNAMETYPE, _
                                        ByVal v_name As String, _
                                        ByVal v_deltype As Declaration.enDELTYPE, _
                                        ByVal v_companycode As String) As DataTable

        ' The wrapper is disposed at End Using even though the method returns from inside the
        ' block.
        Using odw As New OleDbWrapper_for_Jet

            'SQL文
            Dim w_Sql As String

            '画面表示用データテーブル
            Dim w_dt As DataTable

            '作業用データテーブル
            Dim w_dt2 As DataTable

            Dim w_sb As New StringBuilder(1000)
            Dim w_where As New StringBuilder(300)

            w_sb.Append(" SELECT ")
            w_sb.Append("   A.担当者コード")
            w_sb.Append(" , A.担当者名")
            w_sb.Append(" , A.担当者名カナ")
            w_sb.Append(" , A.取引先コード")
            w_sb.Append(" , Z.取引先名")
            w_sb.Append(" , A.連絡先電話番号")
            w_sb.Append(" , A.メールアドレス")
            w_sb.Append(" , A.削除フラグ")
            w_sb.Append(" FROM M_担当者 AS A")
            ' LEFT JOIN keeps people whose 取引先コード has no row in M_取引先; for them 取引先名 comes back as
            ' DBNull.
            w_sb.Append(" LEFT JOIN M_取引先 AS Z ON (A.取引先コード = Z.取引先コード)")


            '削除フラグ
            If v_deltype = Declaration.enDELTYPE.USE Then
                ' Only USE restricts to rows flagged '0'; any other enDELTYPE leaves deleted rows
                ' in the result.
                w_where.Append(" A.削除フラグ = '0'")
            End If

            '名称の条件変換
            If v_name.Trim.Length > 0 Then

                ' An enNAMETYPE other than KANA or KANJI adds no name condition, even when a name
                ' is given.
                Select Case v_nametype

                    Case Declaration.enNAMETYPE.KANA

                        ' " AND " is added only after an earlier condition, so the clause never
                        ' starts with AND whatever the combination of filters.
                        If w_where.Length > 0 Then
                            w_where.Append(" AND ")
                        End If

                        ' Prefix match. For example, KANA with "ヤマ" under USE gives " A.削除フラグ =
                        ' '0' AND  A.担当者名カナ LIKE 'ヤマ%'". The blank check trims, but the value is
                        ' embedded untrimmed.
                        w_where.Append(" A.担当者名カナ LIKE '" & Esc_Sql(v_name) & "%'")

                    Case Declaration.enNAMETYPE.KANJI

                        If w_where.Length > 0 Then
                            w_where.Append(" AND ")
                        End If

                        w_where.Append(" A.担当者名 LIKE '" & Esc_Sql(v_name) & "%'")

                End Select

            End If

            '企業の条件
            If v_companycode.Trim.Length > 0 Then

                If w_where.Length > 0 Then
                    w_where.Append(" AND ")
                End If

                ' The company filter is an exact match and is combined with the other conditions
                ' by AND.
                w_where.Append(" A.取引先コード = '" & Esc_Sql(v_companycode) & "'")

            End If


            ' With no conditions, the WHERE keyword is left out and every row of M_担当者 is
            ' returned.
            If w_where.Length > 0 Then
                w_sb.Append(" WHERE ")
                w_sb.Append(w_where.ToString)
            End If

            w_sb.Append(" ORDER BY A.担当者コード")

            w_Sql = w_sb.ToString
            w_dt2 = New DataTable
            ' The empty table created on the line above is discarded and replaced by the result of
            ' Fill.
            w_dt2 = odw.Fill(w_Sql)

            ' Copies the result into the fixed screen schema, so callers get the same columns from
            ' every read method.
            w_dt = Set_DataTable1(w_dt2)

            Return w_dt
        End Using

    End Function

    ''' <summary>
    ''' 指定された番号で、DB読込を行い OneRecord用のデータテーブルを返します。
    ''' </summary>
    Public Shared Function Get_OneRecord_Charge(ByVal v_code As String) As DataTable

        Using odw As New OleDbWrapper_for_Jet

            'SQL文
            Dim w_Sql As String

            '画面表示用データテーブル
            Dim w_dt As DataTable

            '作業用データテーブル
            Dim w_dt2 As DataTable

            Dim w_sb As New StringBuilder(1000)

            w_sb.Append(" SELECT ")
            w_sb.Append("   A.担当者コード")
            w_sb.Append(" , A.担当者名")
            w_sb.Append(" , A.担当者名カナ")
            w_sb.Append(" , A.取引先コード")
            w_sb.Append(" , Z.取引先名")
            w_sb.Append(" , A.連絡先電話番号")
            w_sb.Append(" , A.メールアドレス")
            w_sb.Append(" , A.削除フラグ")

            w_sb.Append(" FROM M_担当者 AS A")
            w_sb.Append(" LEFT JOIN M_取引先 AS Z ON (A.取引先コード = Z.取引先コード)")

            '取得条件
            w_sb.Append(" WHERE A.担当者コード = '" & Esc_Sql(v_code) & "'")

            w_sb.Append(" ORDER BY A.担当者コード")

            w_Sql = w_sb.ToString
            w_dt2 = New DataTable
            w_dt2 = odw.Fill(w_Sql)

            w_dt = Set_DataTable1(w_dt2)

            Return w_dt

        End Using

    End Function

    ''' <summary>
    ''' Builds the same query, with the same filters, ordering and output schema, as Get_ForList.
    ''' </summary>
    Public Shared Function Get_ForSearch(ByVal v_nametype As Declaration.enNAMETYPE, _
                                        ByVal v_name As String, _
                                        ByVal v_deltype As Declaration.enDELTYPE, _
                                        ByVal v_companycode As String) As DataTable

        Using odw As New OleDbWrapper_for_Jet

            'SQL文
            Dim w_Sql As String

            '画面表示用データテーブル
            Dim w_dt As DataTable

            '作業用データテーブル
            Dim w_dt2 As DataTable

            Dim w_sb As New StringBuilder(1000)
            Dim w_where As New StringBuilder(300)

            w_sb.Append(" SELECT ")
            w_sb.Append("   A.担当者コード")
            w_sb.Append(" , A.担当者名")
            w_sb.Append(" , A.担当者名カナ")
            w_sb.Append(" , A.取引先コード")
            w_sb.Append(" , Z.取引先名")
            w_sb.Append(" , A.連絡先電話番号")
            w_sb.Append(" , A.メールアドレス")
            w_sb.Append(" , A.削除フラグ")

            w_sb.Append(" FROM M_担当者 AS A")
            w_sb.Append(" LEFT JOIN M_取引先 AS Z ON (A.取引先コード = Z.取引先コード)")


            '削除フラグ
            If v_deltype = Declaration.enDELTYPE.USE Then
                w_where.Append(" A.削除フラグ = '0'")
            End If

            '名称の条件変換
            If v_name.Trim.Length > 0 Then

                Select Case v_nametype

                    Case Declaration.enNAMETYPE.KANA

                        If w_where.Length > 0 Then
                            w_where.Append(" AND ")
                        End If

                        w_where.Append(" A.担当者名カナ LIKE '" & Esc_Sql(v_name) & "%'")

                    Case Declaration.enNAMETYPE.KANJI

                        If w_where.Length > 0 Then
                            w_where.Append(" AND ")
                        End If

                        w_where.Append(" A.担当者名 LIKE '" & Esc_Sql(v_name) & "%'")

                End Select

            End If

            '企業の条件
            If v_companycode.Trim.Length > 0 Then

                If w_where.Length > 0 Then
                    w_where.Append(" AND ")
                End If

                w_where.Append(" A.取引先コード = '" & Esc_Sql(v_companycode) & "'")

            End If


            If w_where.Length > 0 Then
                w_sb.Append(" WHERE ")
                w_sb.Append(w_where.ToString)
            End If

            w_sb.Append(" ORDER BY A.担当者コード")

            w_Sql = w_sb.ToString
            w_dt2 = New DataTable
            w_dt2 = odw.Fill(w_Sql)

            w_dt = Set_DataTable1(w_dt2)

            Return w_dt
        End Using

    End Function

    ''' <summary>
    ''' 担当者テーブルに1レコード(行)をInsertします
    ''' </summary>
    ''' <param name="v_charge">追加するレコード(採番したコードが設定されます)</param>
    ''' <returns>True:成功  False:失敗</returns>
    Public Shared Function Insert(ByRef v_charge As ChargeColumns) As Boolean

        Using w_odw As New OleDbWrapper_for_Jet

            Dim w_SeqCode As String     '新規採番コード

            ' The transaction starts before numbering, so reading MAX and the INSERT share one
            ' transaction and are committed or rolled back together.
            w_odw.BeginTran()

            Try

                '新コードの取得
                w_SeqCode = Get_NewCode_Charge(w_odw)
                ' v_charge is ByRef, so the caller's structure receives the new code even when the
                ' insert that follows fails and is rolled back.
                v_charge.Code = w_SeqCode

                Insert_Charge(w_odw, v_charge)

                w_odw.CommitTran()

                Return True

            Catch ex As Exception
                ' Any exception is swallowed after rollback; the caller sees only False and no
                ' error detail.
                w_odw.RollbackTran()
                Return False
            End Try

        End Using

    End Function

    ''' <summary>
    ''' 担当者テーブルに1レコード(行)をUPDATEします
    ''' </summary>
    ''' <param name="v_charge">更新するレコード</param>
    ''' <returns>True:成功  False:失敗</returns>
    Public Shared Function Update(ByVal v_charge As ChargeColumns) As Boolean

        Using w_odw As New OleDbWrapper_for_Jet

            w_odw.BeginTran()

            Try

                ' The affected-row count is not checked, so an unmatched code still commits and
                ' returns True.
                Update_Charge(w_odw, v_charge)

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

        ' The row is not removed; its delete flag is set with a single UPDATE that runs outside a
        ' transaction. The return value is the affected-row count, which is 0 when no row has the
        ' code.
        Using w_odw As New OleDbWrapper_for_Jet

            Dim w_sb As New StringBuilder(1000)
            Dim w_sql As String
            Dim w_Exec As Integer

            w_sb.Append("UPDATE M_担当者 SET ")
            ' CType of an enum value to String gives its numeric value as text.
            w_sb.Append("   削除フラグ = '" & CType(Declaration.enDELETE.DEL, String) & "'")
            w_sb.Append(" , 最終更新日時 = #" & CStr(Now) & "#")
            w_sb.Append(" WHERE 担当者コード = '" & Esc_Sql(v_code) & "'")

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

        ' Nothing is returned unchanged; when it is joined with & it becomes an empty string, so
        ' the SQL gets ''.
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

        w_dt.Columns.Add("担当者コード", GetType(String))
        w_dt.Columns.Add("担当者名", GetType(String))
        w_dt.Columns.Add("担当者名カナ", GetType(String))
        w_dt.Columns.Add("取引先コード", GetType(String))
        w_dt.Columns.Add("取引先名", GetType(String))
        w_dt.Columns.Add("連絡先電話番号", GetType(String))
        w_dt.Columns.Add("メールアドレス", GetType(String))
        w_dt.Columns.Add("削除フラグ", GetType(String))

        Return w_dt

    End Function

    ''' <summary>
    ''' 引数テーブルの情報を整理し、画面に提供するデータテーブルを返します。
    ''' </summary>
    Private Shared Function Set_DataTable1(ByVal v_dt As DataTable) As DataTable

        ' Every output column is String. Values are copied row by row, and DBNull source values
        ' stay DBNull.
        Dim w_dt As DataTable = Get_DataTable1()
        Dim w_row As DataRow

        For Each w_drow As DataRow In v_dt.Rows

            w_row = w_dt.NewRow

            w_row("担当者コード") = w_drow("担当者コード")
            w_row("担当者名") = w_drow("担当者名")
            w_row("担当者名カナ") = w_drow("担当者名カナ")
            w_row("取引先コード") = w_drow("取引先コード")
            w_row("取引先名") = w_drow("取引先名")
            w_row("連絡先電話番号") = w_drow("連絡先電話番号")
            w_row("メールアドレス") = w_drow("メールアドレス")
            w_row("削除フラグ") = w_drow("削除フラグ")

            w_dt.Rows.Add(w_row)

        Next

        Return w_dt

    End Function

    ''' <summary>
    ''' ＤＢから次の担当者コードを取得します。
    ''' </summary>
    Private Shared Function Get_NewCode_Charge(ByVal v_odw As OleDbWrapper_for_Jet) As String

        Dim w_sql As String
        Dim w_sb As New StringBuilder(1000)
        Dim w_dt As DataTable
        Dim w_dr As DataRow

        ' Jet's Val reads the leading numeric part of each code, so the maximum is numeric rather
        ' than a text comparison.
        w_sb.Append(" SELECT MAX(Val(担当者コード)) AS 最大担当者コード")
        w_sb.Append(" FROM M_担当者 ")

        w_sql = w_sb.ToString

        w_dt = New DataTable
        w_dt = v_odw.Fill(w_sql)

        ' An empty table makes MAX return Null, so the first code issued is "0001".
        If w_dt.Rows.Count = 0 OrElse w_dt.Rows(0).Item("最大担当者コード").Equals(DBNull.Value) Then
            Return String.Format("{0:" & FORMAT_CODE & "}", 1)
        End If

        w_dr = w_dt.Rows(0)

        ' Example: a maximum of "0042" gives 43 and then "0043". Codes are compared by their
        ' numeric value, so "10000" ranks above "9999".
        Return String.Format("{0:" & FORMAT_CODE & "}", CType(w_dr("最大担当者コード").ToString, Long) + 1)

    End Function

    ''' <summary>
    ''' 担当者テーブル(M_担当者)にInsertします
    ''' </summary>
    ''' <param name="v_odw">DBラッパー</param>
    ''' <param name="v_chg">追加するレコード</param>
    ''' <returns>追加レコード数</returns>
    Private Shared Function Insert_Charge(ByVal v_odw As OleDbWrapper_for_Jet, _
                                            ByVal v_chg As ChargeColumns) As Integer

        Dim w_sb As New StringBuilder(1000)
        Dim w_sql As String
        Dim w_ret As Integer

        w_sb.Append(" INSERT INTO M_担当者 (")
        w_sb.Append("   担当者コード")
        w_sb.Append(" , 担当者名")
        w_sb.Append(" , 担当者名カナ")
        w_sb.Append(" , 取引先コード")
        w_sb.Append(" , 連絡先電話番号")
        w_sb.Append(" , メールアドレス")
        w_sb.Append(" , 削除フラグ")
        w_sb.Append(" , 登録日時")
        w_sb.Append(" ) VALUES ( ")
        ' The code is the one just assigned by Get_NewCode_Charge. 登録日時 is taken from the local
        ' clock when the SQL is built.
        w_sb.Append("   '" & Esc_Sql(v_chg.Code) & "'")
        w_sb.Append(" , '" & Esc_Sql(v_chg.NameKanji) & "'")
        w_sb.Append(" , '" & Esc_Sql(v_chg.NameKana) & "'")
        w_sb.Append(" , '" & Esc_Sql(v_chg.CustomerCode) & "'")
        w_sb.Append(" , '" & Esc_Sql(v_chg.Tel) & "'")
        w_sb.Append(" , '" & Esc_Sql(v_chg.EMail) & "'")
        w_sb.Append(" , '" & Esc_Sql(v_chg.DelFlag) & "'")
        w_sb.Append(" , #" & CStr(Now) & "#")
        w_sb.Append(" )")

        w_sql = w_sb.ToString
        w_ret = 0

        w_ret = v_odw.Execute(w_sql)

        Return w_ret

    End Function

    ''' <summary>
    ''' 担当者テーブル(M_担当者)にUpdateを実行します。
    ''' </summary>
    ''' <param name="v_odw">DBラッパー</param>
    ''' <param name="v_chg">更新するレコード</param>
    ''' <returns>更新レコード数</returns>
    Private Shared Function Update_Charge(ByVal v_odw As OleDbWrapper_for_Jet, _
                                            ByVal v_chg As ChargeColumns _
                                            ) As Integer

        Dim w_sb As New StringBuilder(1000)
        Dim w_sql As String
        Dim w_ret As Integer

        w_sb.Append(" UPDATE M_担当者 SET ")
        w_sb.Append("   担当者名 = '" & Esc_Sql(v_chg.NameKanji) & "'")
        w_sb.Append(" , 担当者名カナ = '" & Esc_Sql(v_chg.NameKana) & "'")
        w_sb.Append(" , 取引先コード = '" & Esc_Sql(v_chg.CustomerCode) & "'")
        w_sb.Append(" , 連絡先電話番号 = '" & Esc_Sql(v_chg.Tel) & "'")
        w_sb.Append(" , メールアドレス = '" & Esc_Sql(v_chg.EMail) & "'")
        w_sb.Append(" , 削除フラグ = '" & Esc_Sql(v_chg.DelFlag) & "'")
        w_sb.Append(" , 最終更新日時 = #" & CStr(Now) & "#")
        ' The code only selects the row and is never changed by Update. Every other column is
        ' overwritten with the structure's values, so the caller must fill in all fields.
        w_sb.Append(" WHERE 担当者コード = '" & Esc_Sql(v_chg.Code) & "'")

        w_sql = w_sb.ToString
        w_ret = 0

        w_ret = v_odw.Execute(w_sql)

        Return w_ret

    End Function

    ''' <summary>
    ''' ＤＢに登録してもよいかをチェックします。主に登録前処理として使われます。
    ''' </summary>
    ''' <param name="v_number">除外する担当者コード</param>
    ''' <param name="v_name">担当者名</param>
    ''' <param name="v_kana">担当者名カナ</param>
    ''' <param name="dt">重複レコードを受け取るデータテーブル</param>
    ''' <returns>重複レコード数(0:重複レコードなし)</returns>
    Private Shared Function GetCount_DuplicateName(ByVal v_number As String, _
                                    ByVal v_name As String, _
                                    ByVal v_kana As String, _
                                    ByRef dt As DataTable) As Integer

        Dim w_sql As String

        Using odw As New OleDbWrapper_for_Jet

            '自動追加するSQL文の定義
            Dim w_sb As New StringBuilder(1000)
            Dim w_where As New StringBuilder(200)

            w_sb.Append(" SELECT ")
            w_sb.Append("   A.担当者コード")
            w_sb.Append(" , A.担当者名")
            w_sb.Append(" , A.担当者名カナ")
            w_sb.Append(" FROM M_担当者 AS A ")

            ' A non-blank v_number excludes that record, so a record being edited is not reported
            ' as a duplicate of itself; a blank code checks against every row.
            If v_number.Trim.Length > 0 Then
                If w_where.Length > 0 Then
                    w_where.Append(" AND ")
                End If

                w_where.Append(" 担当者コード <> '" & Esc_Sql(v_number) & "'")
            End If

            If w_where.Length > 0 Then
                w_where.Append(" AND ")
            End If

            ' Matches both sides: "田中" matches "田中太郎" and "山田中". An empty name gives '%%', which
            ' matches every non-null name.
            w_where.Append(" A.担当者名 like '%" & Esc_Sql(v_name) & "%'")

            If w_where.Length > 0 Then
                w_sb.Append(" WHERE ")
                w_sb.Append(w_where.ToString)
            End If

            ' UNION merges the name half and the kana half and drops identical rows, so a record
            ' that matches both is counted once.
            w_sb.Append(" UNION ")
            ' The buffer is cleared so that the kana half builds its own condition from scratch.
            w_where.Remove(0, w_where.Length)

            w_sb.Append(" SELECT ")
            w_sb.Append("   A.担当者コード")
            w_sb.Append(" , A.担当者名")
            w_sb.Append(" , A.担当者名カナ")
            w_sb.Append(" FROM M_担当者 AS A ")

            If v_number.Trim.Length > 0 Then
                If w_where.Length > 0 Then
                    w_where.Append(" AND ")
                End If

                w_where.Append(" 担当者コード <> '" & Esc_Sql(v_number) & "'")
            End If

            If w_where.Length > 0 Then
                w_where.Append(" AND ")
            End If

            w_where.Append(" A.担当者名カナ like '%" & Esc_Sql(v_kana) & "%'")

            If w_where.Length > 0 Then
                w_sb.Append(" WHERE ")
                w_sb.Append(w_where.ToString)
            End If

            w_sql = w_sb.ToString

            dt = odw.Fill(w_sql)

            ' The returned count is the number of distinct matching rows; dt is passed back ByRef
            ' and ends up in _duplicate.
            Return dt.Rows.Count

        End Using

    End Function

#End Region

#Region " 公開構造体の定義 "

    ''' <summary>
    ''' リクエストを一元化するための構造体を定義します。
    ''' </summary>
    ''' <remarks>データベースに登録された担当者情報と一致する文字配列です。</remarks>
    Public Structure ChargeColumns

        ''' <summary>
        ''' Code can be left empty when calling Insert, which fills it in; Update and Delete locate
        ''' the row by Code.
        ''' </summary>
        Public Code As String
        Public NameKanji As String
        Public NameKana As String
        Public CustomerCode As String
        Public Tel As String
        Public EMail As String
        Public DelFlag As String

    End Structure

#End Region

#Region " IDisposableの実装 "

    Private disposedValue As Boolean = False        ' 重複する呼び出しを検出するには

    ''' <summary>
    ''' Format of issued codes: 1 becomes "0001" and 43 becomes "0043". Values above 9999 keep all
    ''' their digits, so 10000 becomes "10000".
    ''' </summary>
    Private Const FORMAT_CODE As String = "0000"

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' No resources are held, so disposing only records that Dispose has run.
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
