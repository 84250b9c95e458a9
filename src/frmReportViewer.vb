''' <summary>
''' Modal viewer form shown by BaseReport; it disposes itself from FormClosed.
''' </summary>
Public Class frmReportViewer

    Private Sub frmReportViewer_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub frmReportViewer_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()
    End Sub


End Class
