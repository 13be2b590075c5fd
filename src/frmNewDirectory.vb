Public Class frmNewDirectory

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' A bare name lands in the server's working directory, which frmMain keeps in step with pth.
        frmMain.FtpConnection1.CreateDirectory(txtDirectory.Text)
        Me.Close()
    End Sub

End Class
