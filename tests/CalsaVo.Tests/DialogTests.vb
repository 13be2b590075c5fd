Imports System.IO
Imports CalsaVo

''' <summary>
''' Drives frmNewDirectory and frmRename through frmMain's remote menu. Each dialog is answered by a
''' callback queued with Answer before the click that opens it.
''' </summary>
Public Class DialogTests
    Inherits FormTest

    <Fact>
    Public Sub NewDirectoryIsMadeInTheCurrentRemoteFolder()
        Directory.CreateDirectory(Path.Combine(FtpRoot, name))
        Connect(form)
        DoubleClick(form.listRemote, name)
        ' This is queued before the click because ShowDialog blocks until the dialog closes. Only
        ' the timer, ticking inside the dialog's modal loop, can fill in the name and press OK.
        Answer(Of frmNewDirectory)(Sub(dialog)
                                       dialog.txtDirectory.Text = "made"
                                       dialog.btnOK.PerformClick()
                                   End Sub)
        form.remoteNewDirectoryMenuItem.PerformClick()
        ' The new folder lands under the folder opened by the double-click, not under the root.
        Assert.True(Directory.Exists(Path.Combine(FtpRoot, name, "made")))
        ' The pane is reread after the dialog closes, so the new folder shows up next to Up.
        Assert.Equal({"Up", "made"}, Names(form.listRemote))
    End Sub

    <Fact>
    Public Sub RenameRenamesTheSelectedItem()
        File.WriteAllText(Path.Combine(FtpRoot, name & ".txt"), "")
        Connect(form)
        Pick(form.listRemote, name & ".txt")
        Dim shown As String = Nothing
        Answer(Of frmRename)(Sub(dialog)
                                 shown = dialog.lblOldName.Text
                                 dialog.txtNewName.Text = name & ".new"
                                 dialog.btnOK.PerformClick()
                             End Sub)
        form.remoteRenameMenuItem.PerformClick()
        ' The dialog opens with the selected row's name, captured here before OK is pressed.
        Assert.Equal(name & ".txt", shown)
        Assert.True(File.Exists(Path.Combine(FtpRoot, name & ".new")))
        Assert.Contains(name & ".new", Names(form.listRemote))
        Assert.DoesNotContain(name & ".txt", Names(form.listRemote))
        ' A rename that the server refuses, here of a file gone by now, is reported.
        File.Delete(Path.Combine(FtpRoot, name & ".new"))
        Pick(form.listRemote, name & ".new")
        Dim refused As String() = Nothing
        Answer(Of frmRename)(Sub(dialog)
                                 ' The error box opens while the dialog is still modal, so its
                                 ' answer is queued from inside the dialog's callback.
                                 ' AnswerMessage fills refused only once that box appears.
                                 refused = AnswerMessage(DialogResult.OK)
                                 dialog.btnOK.PerformClick()
                             End Sub)
        form.remoteRenameMenuItem.PerformClick()
        Assert.Equal("FTP Error", refused(0))
    End Sub
End Class
