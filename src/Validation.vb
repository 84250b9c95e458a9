''' <summary>
''' Checks input text and validates TextBox contents on input screens. The plain checks (IsNumeric,
''' IsDate, IsEmpty, IsHiragana, IsKatakana) return a Boolean without side effects. Each Object
''' overload calls ToString and delegates to the String overload. The IsValidating_* functions take
''' a TextBox and often write a normalized form back into its Text. Most of them show a warning
''' MessageBox and return False when the input is rejected. They rely on the plain checks, on the
''' character constants at the top of the class, and on Conv helpers applied before conversion or
''' checking.
''' </summary>
Public Class Validation
    ''' <summary>
    ''' ひらがなチェックはこの文字列に存在する文字のみ有効とする
    ''' </summary>
    Private Const VALID_HIRAGANA As String = _
            "あいうえおかきくけこさしすせそたちつてとなにぬねのはひふへほまみむめもやゆよらりるれろわをんがぎぐげござじずぜぞだぢづでどばびぶべぼぱぴぷぺぽぁぃぅぇぉっゃゅょー　"

    ''' <summary>
    ''' カタカナチェックはこの文字列に存在する文字のみ有効とする
    ''' </summary>
    Private Const VALID_KATAKANA As String = _
        "アイウエオカキクケコサシスセソタチツテトナニヌネノハヒフヘホマミムメモヤユヨラリルレロワヲンガギグゲゴザジズゼゾダヂヅデドバビブベボパピプペポァィゥェォッャュョー　"

    ''' <summary>
    ''' 以下は使用できない
    ''' </summary>
    Private Const INVALID_STRING As String = "'"

    ''' <summary>
    ''' 「数値であること」の判定を行います。
    ''' </summary>
    Public Shared Function IsNumeric(ByVal v_target As String) As Boolean

        Dim lRet As Double
        Dim wNumberStyle As System.Globalization.NumberStyles
        wNumberStyle = Globalization.NumberStyles.Any

        ' NumberStyles.Any with a Nothing provider parses by the current culture and accepts
        ' signs, thousands separators, decimal points, exponents, currency symbols and
        ' parentheses. Text such as "1,234" or "1e3" counts as numeric, while blank text does not.
        Return Double.TryParse(v_target, wNumberStyle, Nothing, lRet)

    End Function

    ''' <summary>
    ''' 「数値であること」の判定を行います。
    ''' </summary>
    Public Shared Function IsNumeric(ByVal v_target As Object) As Boolean

        Return IsNumeric(v_target.ToString)

    End Function

    ''' <summary>
    ''' 「日付として有効であること」の判定を行います。
    ''' </summary>
    Public Shared Function IsDate(ByVal v_target As String) As Boolean

        Dim dDummy As Date
        Dim wDateStyle As System.Globalization.DateTimeStyles

        wDateStyle = Globalization.DateTimeStyles.None

        ' Parsing uses the current culture with no style flags, so any text the culture accepts as
        ' a date or date-time passes, and the parsed value is discarded.
        Return Date.TryParse(v_target, Nothing, wDateStyle, dDummy)

    End Function
    ''' <summary>
    ''' 「日付として有効であること」の判定を行います。
    ''' </summary>
    Public Shared Function IsDate(ByVal v_target As Object) As Boolean

        Return IsDate(v_target.ToString)

    End Function
    ''' <summary>
    ''' 「日付として有効であること」の判定を行います。
    ''' </summary>
    Public Shared Function IsDate(ByVal v_year As String, _
                                  ByVal v_month As String, _
                                  ByVal v_day As String) As Boolean

        ' The parts are joined as year/month/day and checked as one string, so a day past the end
        ' of its month fails the parse.
        Dim strDate As String = v_year & "/" & v_month & "/" & v_day

        Return IsDate(strDate)

    End Function
    ''' <summary>
    ''' 「日付として有効であること」の判定を行います。
    ''' </summary>
    Public Shared Function IsDate(ByVal v_year As Object, _
                                  ByVal v_month As Object, _
                                  ByVal v_day As Object) As Boolean

        Dim strDate As String = v_year.ToString & "/" & v_month.ToString & "/" & v_day.ToString

        Return IsDate(strDate)

    End Function
    ''' <summary>
    ''' 「空でないこと」の判定を行います
    ''' </summary>
    Public Shared Function IsEmpty(ByVal v_target As String) As Boolean

        ' Whitespace-only text counts as empty, and the result is True when empty: "  " gives True
        ' and "a" gives False.
        If v_target.Trim.Length = 0 Then
            Return True
        End If

        Return False
    End Function
    ''' <summary>
    ''' 「空でないこと」の判定を行います
    ''' </summary>
    Public Shared Function IsEmpty(ByVal v_target As Object) As Boolean

        Return IsEmpty(v_target.ToString)

    End Function
    ''' <summary>
    ''' 「ひらがなであること」の判定を行います。
    ''' </summary>
    ''' <param name="v_target">判定する文字列</param>
    Public Shared Function IsHiragana(ByVal v_target As String) As Boolean

        Dim i As Integer
        ' Each character must appear in VALID_HIRAGANA, and the first one that does not makes the
        ' result False. An empty string never enters the loop and returns True. The full-width
        ' space and long vowel mark in the constant are allowed.
        For i = 1 To v_target.Length

            Dim szChar As String = v_target(i - 1)

            Dim j As Integer = VALID_HIRAGANA.IndexOf(szChar)
            If j < 0 Then
                Return False
            End If

        Next

        Return True
    End Function

    ''' <summary>
    ''' 「カタカナであること」の判定を行います。
    ''' </summary>
    ''' <param name="v_target">判定する文字列</param>
    Public Shared Function IsKatakana(ByVal v_target As String) As Boolean
        Dim i As Integer
        ' The same rule as IsHiragana is applied against VALID_KATAKANA: empty input returns True,
        ' and any character outside the constant returns False.
        For i = 1 To v_target.Length

            Dim szChar As String = v_target(i - 1)

            Dim j As Integer = VALID_KATAKANA.IndexOf(szChar)
            If j < 0 Then
                Return False
            End If

        Next

        Return True
    End Function
    ''' <summary>
    ''' 「数値」のコントロール検証を行います
    ''' </summary>
    Public Shared Function IsValidating_Long(ByRef r_target As TextBox) As Boolean

        ' Blank input is not an error: the box is set to "0" and accepted without formatting.
        If r_target.Text.Trim.Length = 0 Then
            r_target.Text = "0"
            Return True
        End If

        If Validation.IsNumeric(r_target.Text) = False Then
            MessageBox.Show("数字で入力してください。", _
                            "メッセージ", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Warning)
            Return False
        End If

        ' CLng rounds fractions to the nearest even whole number, e.g. "2.5" becomes 2. Values
        ' beyond the Long range get the same warning as non-numeric text.
        Dim lValidatingString As Long
        Try
            lValidatingString = CLng(r_target.Text)
        Catch ex As OverflowException
            MessageBox.Show("数字で入力してください。", _
                            "メッセージ", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Warning)
            Return False
        End Try

        ' The Long is written back with no decimals, a leading digit and group separators, so
        ' "1234.6" becomes 1235 and then "1,235". Negatives keep a minus sign rather than
        ' parentheses.
        r_target.Text = FormatNumber(lValidatingString, 0, TriState.True, TriState.False, TriState.True)

        Return True

    End Function
    ''' <summary>
    ''' 「検証対象がNotEmptyならば数値であること」のコントロール検証を行います
    ''' </summary>
    Public Shared Function IsValidating_Number(ByRef r_target As TextBox) As Boolean

        ' Unlike IsValidating_Long, blank text is accepted unchanged and numeric text is never
        ' reformatted.
        If r_target.Text.Trim.Length = 0 Then
            Return True
        End If

        If Validation.IsNumeric(r_target.Text) = False Then
            MessageBox.Show("数字で入力してください。", _
                            "メッセージ", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Warning)
            Return False
        End If

        Return True

    End Function
    ''' <summary>
    ''' 「検証対象がNotEmptyならば正しい日付であること」のコントロール検証を行います
    ''' </summary>
    Public Shared Function IsValidating_Date(ByRef r_target As TextBox, _
                                             ByVal v_year As String, _
                                             ByVal v_month As String, _
                                             ByVal v_day As String) As Boolean

        ' The box's own text only has to be numeric here. The further rule is chosen from the
        ' control's Name, and the year, month and day checked come from the arguments, not from
        ' the box.
        If r_target.Text.Trim.Length = 0 Then
            r_target.Text = ""
            Return True
        End If

        If Validation.IsNumeric(r_target.Text) = False Then
            MessageBox.Show("数字で入力してください。", _
                            "メッセージ", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Warning)
            Return False
        End If
        Dim strName As String = r_target.Name
        ' A name containing "Year" gets no check beyond being numeric. Names are tested in the
        ' order Year, Month, Day, so a name containing both "Year" and "Month" takes the Year
        ' branch.
        If strName.Contains("Year") Then

        ElseIf strName.Contains("Month") Then
            Dim iTmp As Integer
            Try
                ' CInt rounds fractions, and overflow turns into 0 so it fails the 1 to 12 range
                ' below. "12.4" passes as 12, while "99999999999" is rejected.
                iTmp = CInt(r_target.Text)
            Catch ex As OverflowException
                iTmp = 0
            End Try
            If iTmp < 1 Or iTmp > 12 Then
                MessageBox.Show("正しい日付を入力してください。", _
                                "メッセージ", _
                                MessageBoxButtons.OK, _
                                MessageBoxIcon.Warning)
                Return False
            End If
        ElseIf strName.Contains("Day") Then

            ' The whole date is checked only when all three parts are non-empty, so the day is
            ' accepted while any part is still blank.
            If v_year.Length > 0 AndAlso _
               v_month.Length > 0 AndAlso _
               v_day.Length > 0 Then
                If Validation.IsDate(v_year, v_month, v_day) = False Then
                    MessageBox.Show("正しい日付を入力してください。", _
                                    "メッセージ", _
                                    MessageBoxButtons.OK, _
                                    MessageBoxIcon.Warning)
                    Return False
                End If

            End If
        End If


        Return True

    End Function
    ''' <summary>
    ''' 「検証対象がNotEmptyならば正しい全角であること」のコントロール検証を行います
    ''' </summary>
    Public Shared Function IsValidating_Zenkaku(ByRef r_target As TextBox) As Boolean

        Dim blRet As Boolean = False

        If r_target.Text.Trim.Length = 0 Then
            r_target.Text = ""
            Return True
        End If


        ' Conv.Replace_Return runs before the width conversion. The method returns True for any
        ' non-blank text, so it only normalizes and never rejects.
        r_target.Text = Conv.Replace_Return(r_target.Text)
        '半角の数字,英字,記号,スペースを 全角に変換する
        r_target.Text = StrConv(r_target.Text, VbStrConv.Wide)

        Return True

    End Function
    ''' <summary>
    ''' 「検証対象がNotEmptyならば正しいひらがな全角であること」のコントロール検証を行います
    ''' </summary>
    Public Shared Function IsValidating_ZenHiragana(ByRef r_target As TextBox) As Boolean

        If r_target.Text.Trim.Length = 0 Then
            r_target.Text = ""
            Return True
        End If

        ' The kana conversion is written to the box before the check, so the box keeps the
        ' converted text even when the warning is shown. Half-width katakana "ｱｲ" is widened,
        ' turned into hiragana and passes, while "1" becomes a full-width digit that is not in
        ' VALID_HIRAGANA and fails.
        r_target.Text = Conv.Replace_Return(r_target.Text)

        'ひらがな全角に変換する
        r_target.Text = StrConv(r_target.Text, VbStrConv.Wide Or VbStrConv.Hiragana)

        '--- ひらがなでなければエラー
        If IsHiragana(r_target.Text) = False Then
            MessageBox.Show("ひらがなで入力してください。", _
                            "メッセージ", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Warning)
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' 「検証対象がNotEmptyならば正しいカタカナ全角であること」のコントロール検証を行います
    ''' </summary>
    Public Shared Function IsValidating_ZenKatakana(ByRef r_target As TextBox) As Boolean

        If r_target.Text.Trim.Length = 0 Then
            r_target.Text = ""
            Return True
        End If

        ' As with the hiragana check, the converted text stays in the box whether or not the check
        ' passes. Hiragana input is turned into katakana first, so "あい" is accepted as "アイ".
        r_target.Text = Conv.Replace_Return(r_target.Text)

        'カタカナ全角に変換する
        r_target.Text = StrConv(r_target.Text, VbStrConv.Wide Or VbStrConv.Katakana)

        '--- カタカナでなければエラー
        If IsKatakana(r_target.Text) = False Then
            MessageBox.Show("カタカナで入力してください。", _
                            "メッセージ", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Warning)
            Return False
        End If

        Return True

    End Function
    ''' <summary>
    ''' 文字列検証
    ''' </summary>
    Public Shared Function IsValidating_String(ByRef r_target As TextBox) As Boolean

        Dim i As Integer
        ' Each occurrence of a character from INVALID_STRING shows its own warning, so text with
        ' two apostrophes shows two messages.
        For i = 1 To r_target.Text.Length

            Dim szChar As String = r_target.Text(i - 1)

            Dim k As Integer = INVALID_STRING.IndexOf(szChar)
            If k >= 0 Then
                MessageBox.Show(String.Format("半角の記号 {0} は使用できない為、全角に置き換えます。", INVALID_STRING), _
                                "メッセージ", _
                                MessageBoxButtons.OK, _
                                MessageBoxIcon.Warning)
            End If

        Next

        ' Conv.Replace_Escape is applied to the text whether or not a warning was shown. The
        ' method always returns True, so this check never blocks input.
        r_target.Text = Conv.Replace_Escape(r_target.Text)

        Return True

    End Function
End Class
