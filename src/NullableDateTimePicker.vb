Namespace ProjectMentor.Windows.Controls

    ''' <summary>
    ''' 空にできる日付選択コントロール。Value に DBNull.Value を設定すると空になり、
    ''' 空の間は何も表示せず Text は "" を返します。日付を選ぶとその日付を保持します。
    ''' </summary>
    Public Class NullableDateTimePicker
        Inherits System.Windows.Forms.DateTimePicker

#Region "フィールド"
        ''' <summary>
        ''' True while the control is empty. The base control still holds a date underneath, and
        ''' Value and Text hide it while this is set.
        ''' </summary>
        Private _isNull As Boolean = False
        ''' <summary>
        ''' The format the caller asked for. It is kept so it can be put back when the control
        ''' leaves the empty state, because the base Format is forced to Custom while empty.
        ''' </summary>
        Private _format As DateTimePickerFormat = DateTimePickerFormat.Long
#End Region

#Region "プロパティ"
        ''' <summary>日付（空のときは DBNull.Value）</summary>
        Public Shadows Property Value As Object
            Get
                If Me._isNull Then Return System.DBNull.Value
                Return MyBase.Value
            End Get
            Set(ByVal value As Object)
                If value Is Nothing OrElse value Is System.DBNull.Value Then
                    Me._isNull = True
                    ' A single-space custom format blanks the display and leaves the base date as
                    ' it was.
                    MyBase.CustomFormat = " "
                    MyBase.Format = DateTimePickerFormat.Custom
                Else
                    ' Setting the base value can raise OnValueChanged, which already clears the
                    ' empty state. That event does not fire when the date is unchanged, so
                    ' Set_NotNull is called again here.
                    MyBase.Value = CDate(value)
                    Me.Set_NotNull()
                End If
            End Set
        End Property

        ''' <summary>表示形式</summary>
        Public Shadows Property Format As DateTimePickerFormat
            Get
                Return Me._format
            End Get
            Set(ByVal value As DateTimePickerFormat)
                Me._format = value
                ' While the control is empty, the new format is only remembered, and Set_NotNull
                ' applies it later.
                If Not Me._isNull Then MyBase.Format = value
            End Set
        End Property

        ''' <summary>表示している日付（空のときは ""）</summary>
        Public Overrides Property Text As String
            Get
                If Me._isNull Then Return ""
                Return MyBase.Text
            End Get
            Set(ByVal value As String)
                MyBase.Text = value
            End Set
        End Property
#End Region

#Region "イベント"
        ''' <summary>空の状態で日付を選んだときは、その日付を保持する</summary>
        Protected Overrides Sub OnCloseUp(ByVal eventargs As System.EventArgs)
            ' Closing the drop-down leaves the empty state even when the picked date equals the
            ' hidden one and so raises no ValueChanged.
            Me.Set_NotNull()
            MyBase.OnCloseUp(eventargs)
        End Sub

        Protected Overrides Sub OnValueChanged(ByVal eventargs As System.EventArgs)
            ' This runs before the base call so that ValueChanged handlers already read a date
            ' from Value, not DBNull.
            Me.Set_NotNull()
            MyBase.OnValueChanged(eventargs)
        End Sub
#End Region

        Private Sub Set_NotNull()
            If Not Me._isNull Then Return
            Me._isNull = False
            MyBase.Format = Me._format
        End Sub

    End Class

End Namespace
