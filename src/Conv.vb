''' <summary>
''' Shared conversion helpers between numbers, date strings, year/month/day text boxes and
''' quote/line-break substitution. The number parsers return zero whenever Validation.IsNumeric
''' returns False. The date helpers use the default DateTime (Nothing, its minimum value) as the "no
''' date" marker. Each Object overload calls ToString and forwards to the String version, so a null
''' argument throws NullReferenceException before any check, while DBNull becomes an empty string.
''' </summary>
Public Class Conv

#Region "定数"
    ''' <summary>
    ''' Replace_Escape swaps every half-width apostrophe for this full-width one, so the result
    ''' holds no ASCII single quote.
    ''' </summary>
    Private Const ESCAPE_FIND As String = "'"              ' エスケープ短一quatation
    Private Const ESCAPE_CONV As String = "’"            ' エスケープ全角一quatation

    ''' <summary>
    ''' Only the CR+LF pair is matched, so a lone LF or lone CR passes through Replace_Return
    ''' unchanged.
    ''' </summary>
    Private Const RETURN_FIND As String = vbCrLf         ' 改行コード
    Private Const RETURN_CONV As String = " "            ' 空白
#End Region

#Region "デフォルト"
    ''' <summary>Conv</summary>
    Public Sub New()
    End Sub
#End Region

#Region "型コンバート"
    ''' <summary>Integer -> 数字文字列</summary>
    Public Shared Function Integer_To_String(ByVal v_in As Integer) As String
        Return CStr(v_in)
    End Function

    ''' <summary>数字文字列 -> Integer</summary>
    Public Shared Function String_To_Integer(ByVal v_in As String) As Integer
        Dim tmpret As Integer
        If Validation.IsNumeric(v_in) = False Then
            tmpret = 0
        Else
            ' If Validation.IsNumeric accepts text beyond Integer range, such as "3000000000",
            ' CType throws OverflowException instead of returning 0. Decimal text is rounded to
            ' even, e.g. "2.5" gives 2 and "3.5" gives 4.
            tmpret = CType(v_in, Integer)
        End If
        Return tmpret
    End Function

    ''' <summary>数字文字列 -> Long</summary>
    Public Shared Function String_To_Long(ByVal v_in As String) As Long
        Dim tmpret As Long
        If Validation.IsNumeric(v_in) = False Then
            tmpret = 0
        Else
            ' The same rules apply here with the wider Long range; out-of-range text throws
            ' instead of returning 0.
            tmpret = CType(v_in, Long)
        End If
        Return tmpret
    End Function

    ''' <summary>数字文字列 -> Double</summary>
    Public Shared Function String_To_Double(ByVal v_in As String) As Double
        Dim tmpret As Double
        If Validation.IsNumeric(v_in) = False Then
            tmpret = 0
        Else
            tmpret = CType(v_in, Double)
        End If
        Return tmpret
    End Function

    ''' <summary>日付文字列 -> テキストボックス年月日</summary>
    Public Shared Sub DateString_To_DateTextBox(ByVal v_target As String,
                                                ByVal v_year As TextBox,
                                                ByVal v_month As TextBox,
                                                ByVal v_day As TextBox)
        Dim LdtmpDate As DateTime
        Dim LstrWork As String

        'nullまたは空文字のとき代入するとand演算子無効化
        LstrWork = v_target
        ' Empty input skips the parse. Otherwise Convert.ToDateTime throws FormatException on text
        ' that is not a date, so callers must pass valid text or empty.
        If Validation.IsEmpty(LstrWork) Then
            LdtmpDate = Nothing
        Else
            LdtmpDate = Convert.ToDateTime(v_target)
        End If

        ' The second test also blanks the boxes when the text parses to the DateTime minimum.
        ' Otherwise the parts are written without zero padding, so month three shows as 3, not 03.
        If Validation.IsEmpty(v_target) OrElse
            LdtmpDate = Nothing Then
            v_year.Text = ""
            v_month.Text = ""
            v_day.Text = ""
        Else
            v_year.Text = LdtmpDate.Year.ToString
            v_month.Text = LdtmpDate.Month.ToString
            v_day.Text = LdtmpDate.Day.ToString
        End If
    End Sub

    ''' <summary>日付文字列 -> テキストボックス年月日</summary>
    Public Shared Sub DateString_To_DateTextBox(ByVal v_target As Object,
                                                ByVal v_year As TextBox,
                                                ByVal v_month As TextBox,
                                                ByVal v_day As TextBox)

        ' A DBNull value turns into an empty string here and so clears all three boxes.
        Call DateString_To_DateTextBox(v_target.ToString(), v_year, v_month, v_day)
    End Sub

    ''' <summary>日付文字列 -> Date</summary>
    Public Shared Function DateString_To_Date(ByVal v_target As String) As Date
        Dim tmpret As DateTime
        Dim LstrWork As String

        'nullまたは空文字のとき代入するとand演算子無効化
        LstrWork = v_target
        If Validation.IsEmpty(LstrWork) Then
            ' Empty input returns the minimum DateTime's date, which callers have to treat as "no
            ' date".
            tmpret = Nothing
            Return tmpret.Date
        End If

        tmpret = Convert.ToDateTime(v_target)
        ' .Date drops any time of day that was present in the parsed text.
        Return tmpret.Date
    End Function

    ''' <summary>日付文字列 -> Date</summary>
    Public Shared Function DateString_To_Date(ByVal v_target As Object) As Date

        Return Conv.DateString_To_Date(v_target.ToString)

    End Function

    ''' <summary>テキストボックス年月日 -> 日付文字列</summary>
    Public Shared Function DateTextBox_To_DateString(ByVal v_year As String,
                                                     ByVal v_month As String,
                                                     ByVal v_day As String) As String

        Dim tmpret As DateTime

        ' TryParse's return value is not used. On failure tmpret keeps its default, which the
        ' Nothing comparison catches, so a combination like month 13 or three empty boxes ("//")
        ' yields "". On success, month and day come out zero-padded.
        DateTime.TryParse(v_year + "/" + v_month + "/" + v_day, tmpret)
        If tmpret <> Nothing Then
            Return tmpret.ToString("yyyy/MM/dd")
        Else
            Return ""
        End If
    End Function

    ''' <summary>テキストボックス年月日 -> 日付文字列</summary>
    Public Shared Function DateTextBox_To_DateString(ByVal v_year As Object,
                                                     ByVal v_month As Object,
                                                     ByVal v_day As Object) As String

        Return Conv.DateTextBox_To_DateString(v_year.ToString, v_month.ToString, v_day.ToString)
    End Function

    ''' <summary>テキストボックス年月日 -> Date</summary>
    Public Shared Function DateTextBox_To_Date(ByVal v_year As String,
                                               ByVal v_month As String,
                                               ByVal v_day As String) As Date

        Dim tmpret As DateTime
        ' Unlike DateTextBox_To_DateString, a failed parse is not turned into an empty value: the
        ' minimum DateTime itself is returned.
        DateTime.TryParse(v_year + "/" + v_month + "/" + v_day, tmpret)
        Return tmpret
    End Function

    ''' <summary>テキストボックス年月日 -> Date</summary>
    Public Shared Function DateTextBox_To_Date(ByVal v_year As Object,
                                               ByVal v_month As Object,
                                               ByVal v_day As Object) As Date

        Return Conv.DateTextBox_To_Date(v_year.ToString, v_month.ToString, v_day.ToString)
    End Function

    ''' <summary>数字文字列 -> 数字文字列（3ケタカンマ編集付き）</summary>
    Public Shared Function LongString_To_FormatNumberString(v_in As String) As String

        ' CLng rounds decimal text, so "12.6" becomes 13. FormatNumber then groups digits with the
        ' current culture's separator, so "1234567" gives "1,234,567", and writes negatives with a
        ' minus sign rather than parentheses. Text CLng cannot convert, or that is out of Long
        ' range, ends in the Catch and returns "0".
        LongString_To_FormatNumberString = Nothing

        Try
            Dim tmpret As Long = CLng(v_in)
            LongString_To_FormatNumberString = FormatNumber(tmpret, 0, TriState.True, TriState.False, TriState.True)

        Catch ex As Exception
            Return "0"
        End Try

    End Function


#End Region

#Region "データコンバート"
    ''' <summary> エスケープ置換（「’」への一括置換処理）</summary>
    Public Shared Function Replace_Escape(ByVal target As String) As String

        Return Replace(target, ESCAPE_FIND, ESCAPE_CONV)

    End Function

    ''' <summary> エスケープ置換（「’」への一括置換処理）</summary>
    Public Shared Function Replace_Escape(ByVal target As Object) As String

        Return Replace_Escape(target.ToString())

    End Function

    ''' <summary> 改行コード置換</summary>
    Public Shared Function Replace_Return(ByVal target As String) As String

        Return Replace(target, RETURN_FIND, RETURN_CONV)

    End Function

    ''' <summary> 改行コード置換</summary>
    Public Shared Function Replace_Return(ByVal target As Object) As String

        Return Replace_Return(target.ToString())

    End Function

#End Region

End Class
