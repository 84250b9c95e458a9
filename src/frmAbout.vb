Public Class frmAbout

#Region "イベント"

    Private Sub btnBack_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) Handles btnBack.Click

        Me.Close()
    End Sub

    Private Sub frmAbout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' タイトル設定
        Dim applicationTitle As String
        ' An empty assembly title falls back to the assembly name without its extension.
        If My.Application.Info.Title <> "" Then
            applicationTitle = My.Application.Info.Title
        Else
            applicationTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.Text = String.Format("バージョン情報 {0}", applicationTitle)

        ' 各種バージョン情報を動的に設定する
        Me.lblProductName.Text = My.Application.Info.ProductName
        ' Version.ToString gives all four parts, for example 1.0.0.0.
        Me.lblVersion.Text = My.Application.Info.Version.ToString
        Me.lblCopyright.Text = My.Application.Info.Copyright

        Me.lblCompanyName.Text = My.Application.Info.CompanyName
    End Sub

    ''' <summary>
    ''' Both links share this handler. The label text itself is passed to Process.Start, so it must
    ''' stay a full URL.
    ''' </summary>
    Private Sub LinkLabel_LinkClicked(ByVal sender As Object, _
                                      ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
    Handles lklUrl.LinkClicked, lklToi.LinkClicked
        Dim lkl As LinkLabel = TryCast(sender, LinkLabel)
        If lkl Is Nothing Then
            Exit Sub
        End If
        ' クリック後の環境色に色変更
        lkl.LinkVisited = True

        ' ブラウザを起動し、リンク表示
        Process.Start(lkl.Text)
    End Sub

#End Region

End Class
