Imports System.IO
Imports CalsaVo

''' <summary>
''' Checks frmSiteManager as opened from frmMain's btnSiteManager. Each test writes its own
''' SiteManager.data first.
''' </summary>
Public Class SiteManagerTests
    Inherits FormTest

    ' SiteManager.data is read from the working directory.
    Public Sub New()
        ' The base class has already opened frmMain by this point. The site file is only read when
        ' the manager loads, after this line, so each test starts from the file it writes.
        Environment.CurrentDirectory = NewFolder()
    End Sub

    <Fact>
    Public Sub ConnectsWithTheSelectedSite()
        ' The second line points at the test server that Ui.Connect uses.
        File.WriteAllLines("SiteManager.data", {"first.example‡nobody‡none‡21", "127.0.0.1‡calsavo‡calsavo‡2121"})
        Dim listed As String() = Nothing
        Answer(Of frmSiteManager)(Sub(manager)
                                      listed = manager.ListBox1.Items.Cast(Of String)().ToArray()
                                      ' Index 1 picks the second site. Its port 2121 then appears
                                      ' in frmMain's txtPort.
                                      manager.ListBox1.SelectedIndex = 1
                                      manager.btnConnect.PerformClick()
                                  End Sub)
        form.btnSiteManager.PerformClick()
        Assert.Equal({"first.example", "127.0.0.1"}, listed)
        Assert.Equal("2121", form.txtPort.Text)
        Assert.True(form.FtpConnection1.IsConnected)
        ' The session is up and the remote pane is listed, starting with Up.
        Assert.Equal("Up", form.listRemote.Items(0).Text)
    End Sub

    <Fact>
    Public Sub NewSiteIsSavedAndListed()
        File.WriteAllLines("SiteManager.data", {"first.example‡nobody‡none‡21"})
        Dim listed As String() = Nothing
        Answer(Of frmSiteManager)(Sub(manager)
                                      ' Queued from inside the manager's callback because
                                      ' frmNewSite opens modally on top of the manager.
                                      Answer(Of frmNewSite)(Sub(dialog)
                                                                dialog.txtHost.Text = "second.example"
                                                                dialog.txtUser.Text = "me"
                                                                dialog.txtPass.Text = "secret"
                                                                dialog.txtPort.Text = "2121"
                                                                dialog.btnSave.PerformClick()
                                                            End Sub)
                                      manager.btnNew.PerformClick()
                                      ' This is read after btnNew returns, once frmNewSite has
                                      ' added its host.
                                      listed = manager.ListBox1.Items.Cast(Of String)().ToArray()
                                      ' Cancel closes the manager without connecting.
                                      manager.btnCancel.PerformClick()
                                  End Sub)
        form.btnSiteManager.PerformClick()
        Assert.Equal({"first.example", "second.example"}, listed)
        ' The first line is kept and the new site is appended as exactly one line.
        Assert.Equal({"first.example‡nobody‡none‡21", "second.example‡me‡secret‡2121"}, File.ReadAllLines("SiteManager.data"))
    End Sub
End Class
