Public Class frmNewDirectory

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' A bare name lands in the server's working directory, which frmMain keeps in step with pth.
        Try
            frmMain.FtpConnection1.CreateDirectory(txtDirectory.Text)
        Catch ex As System.Exception
            MessageBox.Show(Me, ex.Message, "FTP Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
        Me.Close()
    End Sub

End Class
