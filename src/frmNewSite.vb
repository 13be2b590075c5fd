''' <summary>
''' Appends the typed site to SiteManager.data and to frmSiteManager's default instance, where
''' ListBox2 gets the whole line and ListBox1 only the host.
''' </summary>
Public Class frmNewSite

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' One site a line, host‡user‡password‡port, as frmSiteManager_Load reads it.
        Dim site As String = txtHost.Text & "‡" & txtUser.Text & "‡" & txtPass.Text & "‡" & txtPort.Text
        System.IO.File.AppendAllText("SiteManager.data", site & Environment.NewLine)
        ' Both lists gain one item, so they stay the same length and order, one index per site.
        frmSiteManager.ListBox2.Items.Add(site)
        frmSiteManager.ListBox1.Items.Add(txtHost.Text)
        Me.Close()
    End Sub

End Class
