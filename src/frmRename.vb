Public Class frmRename

    Private Sub frmRename_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblOldName.Text = frmMain.listRemote.SelectedItems.Item(0).Text
        txtNewName.Text = lblOldName.Text
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Bare names are resolved in the server's working directory, which frmMain keeps in step
        ' with pth.
        Try
            frmMain.FtpConnection1.RenameFile(lblOldName.Text, txtNewName.Text)
        Catch ex As System.Exception
            MessageBox.Show(Me, ex.Message, "FTP Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
        Me.Close()
    End Sub

End Class
