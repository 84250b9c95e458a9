' Shared window behaviour for forms that inherit it. Enter moves focus to the next control, and
' Shift+Enter moves it to the previous one. Closing the form disposes it.
Imports GrapeCity.Win.MultiRow

Public Class BaseForm

    ''' <summary>閉じるボタン動作</summary>
    Private Sub BaseForm_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        Me.Dispose()

    End Sub

    ''' <summary>キーの押下に伴うフォーカス操作</summary>
    Private Sub BaseForm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter AndAlso Not e.Control Then
            ' Not e.Shift turns Shift+Enter into backward movement. The flags limit the move to
            ' tab-stop controls, include nested controls and wrap around past the last one.
            Me.SelectNextControl(ActiveControl, Not e.Shift, True, True, True)
        End If
    End Sub

    ''' <summary>Enterキー無効</summary>
    Private Sub BaseForm_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marking the carriage return as handled keeps it from being processed further after
        ' KeyDown has already moved focus.
        If e.KeyChar = vbCr Then e.Handled = True
    End Sub

    ''' <summary>戻るボタン動作</summary>
    Private Sub btnBack_Click(sender As System.Object, e As System.EventArgs) Handles btnBack.Click

    End Sub

    ''' <summary>バージョン情報</summary>
    Private Sub tsmiVersion_Click(sender As Object, e As System.EventArgs) Handles tsmiVersion.Click
        Cursor.Current = Cursors.WaitCursor
        frmAbout.ShowDialog()
    End Sub

End Class
