Imports System.IO

''' <summary>
''' Checks frmMain's remote pane against the FTP server at FtpRoot, reached through Ui.Connect. The
''' tests share that root, so each one works only under its own name.
''' </summary>
Public Class RemotePaneTests
    Inherits FormTest

    <Fact>
    Public Sub ConnectListsUpThenFoldersThenFiles()
        ' Names with a comma check that listing rows split on columns, not on commas.
        Directory.CreateDirectory(Path.Combine(FtpRoot, name & ",dir"))
        File.WriteAllText(Path.Combine(FtpRoot, name & ".txt"), "hello")
        File.WriteAllText(Path.Combine(FtpRoot, name & ",b.txt"), "ab")
        Connect(form)
        Assert.True(form.FtpConnection1.IsConnected)
        Assert.False(form.Label5.Visible)
        Dim rows = form.listRemote.Items.Cast(Of ListViewItem)().ToList()
        Assert.Equal("Up", rows(0).Text)
        ' The first letter of each row's image key is taken, such as "f" from "folder" and "d"
        ' from "doc". The pattern then requires every folder row to come before every file row.
        Dim keys = String.Concat(rows.Skip(1).Select(Function(r) r.ImageKey.Substring(0, 1)))
        Assert.Matches("^f*d*$", keys)
        ' Leftovers of other tests sit in the same root, so the whole root is counted. One is
        ' subtracted for the Up row.
        Assert.Equal(Directory.GetFileSystemEntries(FtpRoot).Length, rows.Count - 1)
        Dim row = rows.First(Function(r) r.Text = name & ".txt")
        ' "5" is the length of "hello".
        Assert.Equal("5", row.SubItems(1).Text)
        ' The two times are compared only to the minute, each parsed and formatted the same way.
        Assert.Equal(File.GetLastWriteTimeUtc(Path.Combine(FtpRoot, name & ".txt")).ToString("yyyy-MM-dd HH:mm"), Date.Parse(row.SubItems(2).Text).ToString("yyyy-MM-dd HH:mm"))
        ' Column 3 holds the raw permission string and column 4 the owner.
        Assert.Matches("^-rw", row.SubItems(3).Text)
        Assert.NotEqual("", row.SubItems(4).Text)
        ' A comma in a name stays in the name and shifts no column.
        Assert.Equal("folder", rows.First(Function(r) r.Text = name & ",dir").ImageKey)
        ' "2" is the length of "ab".
        Assert.Equal("2", rows.First(Function(r) r.Text = name & ",b.txt").SubItems(1).Text)
    End Sub

    <Fact>
    Public Sub BadPortOrRefusedLoginShowsFtpErrorAndLeavesNoSession()
        Dim seen = AnswerMessage(DialogResult.OK)
        ' An empty port fails before any session exists, and so does a wrong password below.
        Connect(form, port:="")
        Assert.Equal("FTP Error", seen(0))
        Assert.False(form.FtpConnection1.IsConnected)
        seen = AnswerMessage(DialogResult.OK)
        Connect(form, password:="wrong")
        Assert.Equal("FTP Error", seen(0))
        Assert.False(form.FtpConnection1.IsConnected)
        ' Label5 is hidden while connected, as asserted earlier, and shows again after a failed
        ' login.
        Assert.True(form.Label5.Visible)
    End Sub

    <Fact>
    Public Sub BrowsesIntoAFolderAndBackUp()
        Directory.CreateDirectory(Path.Combine(FtpRoot, name))
        File.WriteAllText(Path.Combine(FtpRoot, name, "inner.txt"), "")
        Connect(form)
        ' Up at the root stays at the root.
        DoubleClick(form.listRemote, "Up")
        DoubleClick(form.listRemote, name)
        Assert.Equal({"Up", "inner.txt"}, Names(form.listRemote))
        ' Going up from name lists the root again, which holds name.
        DoubleClick(form.listRemote, "Up")
        Assert.Contains(name, Names(form.listRemote))
    End Sub

    <Fact>
    Public Sub UploadsTheSelectedLocalFileIntoTheCurrentRemoteFolder()
        Directory.CreateDirectory(Path.Combine(FtpRoot, name, "sub"))
        Dim dir = NewFolder()
        File.WriteAllText(Path.Combine(dir, "up.txt"), "data")
        Browse(form, dir)
        Connect(form)
        DoubleClick(form.listRemote, name)
        DoubleClick(form.listRemote, "sub")
        ' Going into sub and back up leaves the pane in name, so the upload must follow the path
        ' taken, not stay at the login folder.
        DoubleClick(form.listRemote, "Up")
        Pick(form.listLocal, "up.txt")
        form.btnUpload.PerformClick()
        Assert.Equal("data", File.ReadAllText(Path.Combine(FtpRoot, name, "up.txt")))
        ' The remote listing is reread after the upload.
        Assert.Equal({"Up", "sub", "up.txt"}, Names(form.listRemote))
        ' The local Up row is not a file, so its upload fails.
        Pick(form.listLocal, "Up")
        Dim seen = AnswerMessage(DialogResult.OK)
        form.btnUpload.PerformClick()
        Assert.Equal("FTP Error", seen(0))
        ' The cursor is reset even when the transfer fails.
        Assert.Equal(Cursors.Default, form.Cursor)
    End Sub

    <Fact>
    Public Sub DownloadsTheSelectedRemoteFileIntoTheCurrentLocalFolder()
        File.WriteAllText(Path.Combine(FtpRoot, name & ".txt"), "remote")
        Dim dir = NewFolder()
        Browse(form, dir)
        Connect(form)
        Pick(form.listRemote, name & ".txt")
        form.btnDownload.PerformClick()
        Assert.Equal("remote", File.ReadAllText(Path.Combine(dir, name & ".txt")))
        Assert.Equal({"Up", name & ".txt"}, Names(form.listLocal))
        Pick(form.listRemote, "Up")
        Dim seen = AnswerMessage(DialogResult.OK)
        form.btnDownload.PerformClick()
        Assert.Equal("FTP Error", seen(0))
        Assert.Equal(Cursors.Default, form.Cursor)
        ' A failed download leaves the local listing as it was.
        Assert.Equal({"Up", name & ".txt"}, Names(form.listLocal))
    End Sub

    <Fact>
    Public Sub DownloadRefusesANameThatLeavesTheLocalFolder()
        Dim dir = NewFolder()
        Directory.CreateDirectory(Path.Combine(dir, "inner"))
        Browse(form, Path.Combine(dir, "inner"))
        Connect(form)
        ' A row added by hand, which no server listing supplied. Its name, resolved from inner,
        ' would point into dir.
        form.listRemote.Items.Add("../" & name & ".txt").ImageKey = "doc"
        Pick(form.listRemote, "../" & name & ".txt")
        Dim seen = AnswerMessage(DialogResult.OK)
        form.btnDownload.PerformClick()
        Assert.Equal("Download failed.", seen(1))
        ' The refusal happens before anything is written in dir.
        Assert.False(File.Exists(Path.Combine(dir, name & ".txt")))
    End Sub

    <Fact>
    Public Sub DeletesAFileAndAFolderOnlyAfterYes()
        File.WriteAllText(Path.Combine(FtpRoot, name & ".txt"), "")
        Directory.CreateDirectory(Path.Combine(FtpRoot, name))
        File.WriteAllText(Path.Combine(FtpRoot, name, "inner.txt"), "")
        Connect(form)
        Pick(form.listRemote, name & ".txt")
        ' No leaves the file in place. The box text names the selected row.
        Dim seen = AnswerMessage(DialogResult.No)
        form.remoteDeleteMenuItem.PerformClick()
        Assert.Equal("Are you sure you want to delete " & name & ".txt?", seen(1))
        Assert.True(File.Exists(Path.Combine(FtpRoot, name & ".txt")))
        AnswerMessage(DialogResult.Yes)
        form.remoteDeleteMenuItem.PerformClick()
        ' The folder still holds inner.txt, so the delete must take its contents as well.
        Pick(form.listRemote, name)
        AnswerMessage(DialogResult.Yes)
        form.remoteDeleteMenuItem.PerformClick()
        Assert.False(File.Exists(Path.Combine(FtpRoot, name & ".txt")))
        Assert.False(Directory.Exists(Path.Combine(FtpRoot, name)))
        Assert.DoesNotContain(name, Names(form.listRemote))
        Assert.DoesNotContain(name & ".txt", Names(form.listRemote))
        ' A file that is gone from the server by now is refused.
        File.WriteAllText(Path.Combine(FtpRoot, name & ".txt"), "")
        ' The refresh lists the file, which is then removed on the server's side.
        form.remoteRefreshMenuItem.PerformClick()
        File.Delete(Path.Combine(FtpRoot, name & ".txt"))
        Pick(form.listRemote, name & ".txt")
        Dim refused As String() = Nothing
        ' The confirmation box's callback queues the answer to the error box that follows, then
        ' answers Yes. Answer picks the last visible modal form, so each callback meets its own
        ' box.
        Answer(Of Form)(Sub(box)
                            refused = AnswerMessage(DialogResult.OK)
                            box.DialogResult = DialogResult.Yes
                        End Sub)
        form.remoteDeleteMenuItem.PerformClick()
        Assert.Equal("FTP Error", refused(0))
        Assert.Equal(Cursors.Default, form.Cursor)
    End Sub

    <Fact>
    Public Sub RefreshRereadsTheCurrentFolder()
        Connect(form)
        File.WriteAllText(Path.Combine(FtpRoot, name & ".txt"), "")
        ' The file is written after connecting, so only the refresh can list it.
        form.remoteRefreshMenuItem.PerformClick()
        Assert.Contains(name & ".txt", Names(form.listRemote))
    End Sub

    <Fact>
    Public Sub DisconnectAndClosingTheWindowEndTheSession()
        Directory.CreateDirectory(Path.Combine(FtpRoot, name))
        Connect(form)
        DoubleClick(form.listRemote, name)
        form.btnDisconnect.PerformClick()
        Assert.False(form.FtpConnection1.IsConnected)
        ' Disconnecting empties the remote list and shows Label5 again.
        Assert.Empty(form.listRemote.Items)
        Assert.True(form.Label5.Visible)
        ' A new session lists the login folder, where it is.
        Connect(form)
        Assert.Contains(name, Names(form.listRemote))
        ' The connection is held before Close, so the session can still be checked after the
        ' window is gone.
        Dim connection = form.FtpConnection1
        form.Close()
        Assert.False(connection.IsConnected)
    End Sub
End Class
