''' <summary>
''' Shared helpers for Windows Forms screens: substrings that tolerate out-of-range bounds, reading
''' a column from a data-bound ComboBox selection, clearing and locking the input controls in a
''' container tree, turning stored flag codes into display marks, and finding the last day of a
''' month. Each Object overload calls ToString and delegates to its String overload. Init_ReferForm
''' builds on Switch_ReadOnly and Init_Combo. The month-end functions use Validation.IsEmpty,
''' IsNumeric and IsDate to reject input before parsing.
''' </summary>
Public Class SharedMethod
    ''' <summary>
    ''' 第一引数の数値まで切り出し
    ''' </summary>
    Public Shared Function Substring(ByVal v_stTarget As String, _
                                     ByVal v_startindex As Integer, _
                                     ByVal v_length As Integer) As String
        ' An empty target returns "" before any index check, so every start and length on an empty
        ' string gives "".
        If v_stTarget.Length = 0 Then
            Return ""
        End If

        ' Only a start past the end returns "". A start equal to the length passes, and a length
        ' running past the end gives the rest of the string.
        If v_stTarget.Length < v_startindex Then
            Return ""
        End If

        ' For example, "ABCDE" with start 3 and length 5 sums to 8, which is past the length of 5,
        ' so the result is "DE".
        If v_stTarget.Length < v_startindex + v_length Then
            Return v_stTarget.Substring(v_startindex)
        End If

        Return v_stTarget.Substring(v_startindex, v_length)
    End Function
    ''' <summary>
    ''' 第一引数の数値まで切り出し
    ''' </summary>
    Public Shared Function Substring(ByVal v_stTarget As String, _
                                     ByVal v_startindex As Integer) As String
        If v_stTarget.Length = 0 Then
            Return ""
        End If

        ' A start equal to the length passes this check and yields "", for example "ABC" with
        ' start 3.
        If v_stTarget.Length < v_startindex Then
            Return ""
        End If

        Return v_stTarget.Substring(v_startindex)
    End Function
    ''' <summary>
    ''' 第一引数の数値まで切り出し
    ''' </summary>
    Public Shared Function Substring(ByVal oTarget As Object, _
                                     ByVal v_startindex As Integer, _
                                     ByVal v_length As Integer) As String
        ' The value goes through ToString first, so an Integer 12345 with start 1 and length 2
        ' gives "23".
        Return Substring(oTarget.ToString, v_startindex, v_length)
    End Function
    ''' <summary>
    ''' 第一引数の数値まで切り出し
    ''' </summary>
    Public Shared Function Substring(ByVal oTarget As Object, _
                                     ByVal v_startindex As Integer) As String

        Return Substring(oTarget.ToString, v_startindex)
    End Function
    ''' <summary>
    ''' TextBoxの読み取り専用フラグを指定された値に設定します
    ''' </summary>
    Public Shared Sub Switch_ReadOnly(ByVal v_target As TextBox, ByVal v_switch As Boolean)
        ' Read-only and TabStop are set as opposites, so the Tab key skips a locked box and can
        ' reach an editable one again.
        v_target.ReadOnly = v_switch
        v_target.TabStop = Not (v_switch)
    End Sub
    ''' <summary>
    ''' ComboBoxを初期化する
    ''' </summary>
    Public Shared Sub Init_Combo(ByVal v_combo As ComboBox)
        ' Index -1 leaves the combo with no selection and keeps the item list.
        v_combo.SelectedIndex = -1
    End Sub
    ''' <summary>
    ''' ComboBoxに選択されている要素を取得する
    ''' </summary>
    Public Shared Function Get_ComboValue_SelectedItem(ByVal v_combo As ComboBox, ByVal v_itemname As String) As String
        Dim strRet As String = ""

        ' Only a data-bound combo whose items are DataRowView yields a value. With no selection,
        ' or with other item types, the result is "". v_itemname names the column read from the
        ' selected row.
        Dim dr As DataRowView = TryCast(v_combo.SelectedItem, DataRowView)
        If dr Is Nothing Then
            Return strRet
        End If
        strRet = dr.Item(v_itemname).ToString()

        Return strRet
    End Function
    ''' <summary>
    ''' 新しい値と旧名称を結合し、それを返す。
    ''' </summary>
    Public Shared Function Join_ValueAndName(ByVal v_val As String, _
                                             ByVal v_name As String) As String

        ' Trim drops the separating space when a part is empty, so ("01", "A") gives "01 A" and
        ' ("", "A") gives "A".
        Dim strRet As String = (v_val & " " & v_name).Trim

        Return strRet
    End Function
    ''' <summary>
    ''' 新しい値と旧名称を結合し、それを返す。
    ''' </summary>
    Public Shared Function Join_ValueAndName(ByVal v_val As Object, _
                                             ByVal v_name As Object) As String

        Return Join_ValueAndName(v_val.ToString, v_name.ToString)
    End Function
    ''' <summary>
    ''' 画面のコントロールを初期化します
    ''' </summary>
    Public Shared Sub Init_ReferForm(ByRef target As System.Windows.Forms.Control)

        Dim cont As Control
        Dim txt As TextBox
        Dim cmb As ComboBox
        Dim chk As CheckBox
        Dim opt As RadioButton


        ' Types are matched exactly with GetType Is, so subclasses of TextBox and the other
        ' handled types are left untouched. Only GroupBox, Panel, TabControl and TabPage children
        ' are descended into, and other containers keep their contents.
        If target.HasChildren Then
            For Each cont In target.Controls
                '--- TextBoxの場合
                If cont.GetType Is GetType(TextBox) Then
                    txt = TryCast(cont, TextBox)
                    Switch_ReadOnly(txt, True)
                    ' The text is cleared after the box is made read-only, so every TextBox
                    ' reached ends up blank and out of the tab order.
                    txt.Text = ""
                End If
                '--- ComboBoxの場合
                If cont.GetType Is GetType(ComboBox) Then
                    cmb = TryCast(cont, ComboBox)
                    Init_Combo(cmb)
                    cmb.Enabled = False
                    cmb.TabStop = False
                End If
                '--- CheckBoxの場合
                If cont.GetType Is GetType(CheckBox) Then
                    chk = TryCast(cont, CheckBox)
                    chk.Checked = False
                    chk.Enabled = False
                    chk.TabStop = False
                End If
                '--- Radioの場合
                If cont.GetType Is GetType(RadioButton) Then
                    opt = TryCast(cont, RadioButton)
                    opt.Checked = False
                    opt.Enabled = False
                    opt.TabStop = False
                End If
                '--- GroupBox,Panel,TabPage,TabControlの場合
                If cont.GetType Is GetType(GroupBox) _
                    Or cont.GetType Is GetType(Panel) _
                    Or cont.GetType Is GetType(TabControl) _
                    Or cont.GetType Is GetType(TabPage) Then
                    Init_ReferForm(cont)

                End If
            Next
        End If

    End Sub
    ''' <summary>
    ''' 「自社フラグ」に設定されている値から、表示名称を取得します。
    ''' </summary>
    Public Shared Function GetName_OwnCompanyFlag(ByVal v_target As String) As String

        Dim strName As String

        ' The text is compared with each enum value converted by Conv.Integer_To_String, and any
        ' other text, blank included, maps to "".
        Select Case v_target
            Case Conv.Integer_To_String(enOWNCOMPANY.INVISIBLE)
                strName = "×"
            Case Conv.Integer_To_String(enOWNCOMPANY.VISIBLE)
                strName = "○"
            Case Else
                strName = ""
        End Select

        Return strName

    End Function
    ''' <summary>
    ''' 「自社フラグ」に設定されている値から、表示名称を取得します。
    ''' </summary>
    Public Shared Function GetName_OwnCompanyFlag(ByVal v_target As Object) As String
        Return GetName_OwnCompanyFlag(v_target.ToString)
    End Function

    ''' <summary>
    ''' 「取引先となったフラグ」に設定されている値から、表示名称を取得します。
    ''' </summary>
    Public Shared Function GetName_PartnerCompanyFlag(ByVal v_target As String) As String

        Dim strName As String

        Select Case v_target
            Case Conv.Integer_To_String(enPARTNERCOMPANY.INVISIBLE)
                strName = "×"
            Case Conv.Integer_To_String(enPARTNERCOMPANY.VISIBLE)
                strName = "○"
            Case Else
                strName = ""
        End Select

        Return strName

    End Function
    ''' <summary>
    ''' 「取引先となったフラグ」に設定されている値から、表示名称を取得します。
    ''' </summary>
    Public Shared Function GetName_PartnerCompanyFlag(ByVal v_target As Object) As String
        Return GetName_PartnerCompanyFlag(v_target.ToString)
    End Function
    ''' <summary>
    ''' 「削除フラグ」に設定されている値から、表示名称を取得します。
    ''' </summary>
    Public Shared Function GetName_DeleteFlag(ByVal v_target As String) As String

        Dim strName As String

        ' Both NON and unmatched values give "", so only the DEL value shows a mark.
        Select Case v_target
            Case Conv.Integer_To_String(enDELETE.NON)
                strName = ""
            Case Conv.Integer_To_String(enDELETE.DEL)
                strName = "削"
            Case Else
                strName = ""
        End Select

        Return strName

    End Function
    ''' <summary>
    ''' 「削除フラグ」に設定されている値から、表示名称を取得します。
    ''' </summary>
    Public Shared Function GetName_DeleteFlag(ByVal v_target As Object) As String
        Return GetName_DeleteFlag(v_target.ToString)
    End Function
    ''' <summary>
    ''' 年月を指定し、その年月の末日を返します。
    ''' </summary>
    Public Shared Function Get_EndOfTheMonth(ByVal year As String, ByVal month As String) As String

        ' A blank or non-numeric year or month returns "" before Date.Parse is reached.
        If Validation.IsEmpty(year) = True OrElse _
            Validation.IsNumeric(year) = False Then
            Return ""
        End If

        If Validation.IsEmpty(month) = True OrElse _
            Validation.IsNumeric(month) = False Then
            Return ""
        End If

        ' The last day is the first of the next month minus one day. Month "4" gives the 30th, and
        ' month "12" rolls into January before stepping back to the 31st.
        Dim sDate As Date = Date.Parse(year & "/" & month & "/1")
        Dim wDate As Date = sDate.AddMonths(1)

        Return wDate.AddDays(-1).ToString("yyyy/MM/dd")

    End Function
    ''' <summary>
    ''' 年月を指定し、その年月の末日を返します。
    ''' </summary>
    Public Shared Function Get_EndOfTheMonth(ByVal target As ProjectMentor.Windows.Controls.NullableDateTimePicker) As String

        ' A picker whose Value does not parse as a date returns "".
        If Validation.IsDate(target.Value) = False Then
            Return ""
        End If

        Dim sDate As Date
        Dim targetDate As Date = Date.Parse(target.Value.ToString)
        ' Only the year and month are kept, so the day and time of the picked value do not affect
        ' the result.
        sDate = Date.Parse(targetDate.Year & "/" & targetDate.Month & "/1")

        Dim wDate As Date = sDate.AddMonths(1)

        Return wDate.AddDays(-1).ToString("yyyy/MM/dd")
    End Function
End Class
