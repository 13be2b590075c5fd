Imports System.IO

''' <summary>
''' Checks the local pane against this machine's file system. Browse starts at / in the drive list
''' and opens a fresh folder from NewFolder, so no two tests see the same entries.
''' </summary>
Public Class LocalPaneTests
    Inherits FormTest

    <Fact>
    Public Sub StartListsTheDrives()
        Assert.Equal("BelraRex FTP Client", form.Text)
        ' On Linux the drive list holds the root /, which Browse double-clicks first.
        Assert.Contains("/", Names(form.lstDrive))
    End Sub

    <Fact>
    Public Sub BrowsesADriveAFolderAndUp()
        Dim dir = NewFolder()
        Directory.CreateDirectory(Path.Combine(dir, "sub"))
        File.WriteAllText(Path.Combine(dir, "a.txt"), "abc")
        Browse(form, dir)
        ' Up comes first, then folders, then files.
        Assert.Equal({"Up", "sub", "a.txt"}, Names(form.listLocal))
        ' "3" is the byte length of "abc". The date column holds the UTC last-write time in
        ' ToString's default format.
        Assert.Equal("3", form.listLocal.Items(2).SubItems(1).Text)
        Assert.Equal(File.GetLastWriteTimeUtc(Path.Combine(dir, "a.txt")).ToString(), form.listLocal.Items(2).SubItems(2).Text)
        ' Double-clicking a file changes nothing in the listing.
        DoubleClick(form.listLocal, "a.txt")
        Assert.Equal({"Up", "sub", "a.txt"}, Names(form.listLocal))
        DoubleClick(form.listLocal, "sub")
        ' sub is empty, so only Up is left.
        Assert.Equal({"Up"}, Names(form.listLocal))
        DoubleClick(form.listLocal, "Up")
        Assert.Equal({"Up", "sub", "a.txt"}, Names(form.listLocal))
        ' A folder that can no longer be read is reported, and the pane stays where it was.
        Directory.Delete(Path.Combine(dir, "sub"))
        ' Queued before the click. seen is filled in place by the timer, so it can be read after
        ' DoubleClick returns.
        Dim seen = AnswerMessage(DialogResult.OK)
        DoubleClick(form.listLocal, "sub")
        Assert.NotNull(seen(1))
        ' The pane still shows dir, now without sub.
        Assert.Equal({"Up", "a.txt"}, Names(form.listLocal))
    End Sub

    <Fact>
    Public Sub NewDirectoryRenameDeleteAndRefresh()
        Dim dir = NewFolder()
        File.WriteAllText(Path.Combine(dir, "a.txt"), "abc")
        Browse(form, dir)
        form.localNewDirectoryMenuItem.PerformClick()
        ' The new item opens in the list's label editor, and TypeLabel names it and presses Enter.
        TypeLabel(form.listLocal, "made")
        ' A file inside made shows that a folder rename, and later a folder delete, carry the
        ' folder's contents.
        File.WriteAllText(Path.Combine(dir, "made", "inner.txt"), "x")
        Pick(form.listLocal, "made")
        form.localRenameMenuItem.PerformClick()
        TypeLabel(form.listLocal, "moved")
        Pick(form.listLocal, "a.txt")
        form.localRenameMenuItem.PerformClick()
        TypeLabel(form.listLocal, "b.txt")
        Assert.Equal({"Up", "moved", "b.txt"}, Names(form.listLocal))
        Assert.True(File.Exists(Path.Combine(dir, "moved", "inner.txt")))
        Pick(form.listLocal, "moved")
        form.localDeleteMenuItem.PerformClick()
        Pick(form.listLocal, "b.txt")
        form.localDeleteMenuItem.PerformClick()
        ' moved still held inner.txt when it was deleted, so an empty dir shows that the contents
        ' went too.
        Assert.Empty(Directory.GetFileSystemEntries(dir))
        ' A delete that fails, here of a folder gone since the listing, is reported.
        Directory.CreateDirectory(Path.Combine(dir, "gone"))
        ' The refresh lists gone, which is then removed behind the pane's back.
        form.localRefreshMenuItem.PerformClick()
        Directory.Delete(Path.Combine(dir, "gone"))
        Dim seen = AnswerMessage(DialogResult.OK)
        Pick(form.listLocal, "gone")
        form.localDeleteMenuItem.PerformClick()
        Assert.NotNull(seen(1))
        File.WriteAllText(Path.Combine(dir, "c.txt"), "")
        form.localRefreshMenuItem.PerformClick()
        ' The refresh picks up c.txt, written outside the program.
        Assert.Equal({"Up", "c.txt"}, Names(form.listLocal))
    End Sub

    <Fact>
    Public Sub NamesThatExistAlreadyAreRefused()
        Dim dir = NewFolder()
        Directory.CreateDirectory(Path.Combine(dir, "d1"))
        Directory.CreateDirectory(Path.Combine(dir, "d2"))
        File.WriteAllText(Path.Combine(dir, "a.txt"), "a")
        File.WriteAllText(Path.Combine(dir, "b.txt"), "b")
        Browse(form, dir)
        ' Each AnswerMessage answers just one box, so a fresh one is queued before every step
        ' expected to fail.
        Dim seen = AnswerMessage(DialogResult.OK)
        form.localNewDirectoryMenuItem.PerformClick()
        TypeLabel(form.listLocal, "d1")
        Assert.Equal("Directory creation failed.", seen(1))
        seen = AnswerMessage(DialogResult.OK)
        Pick(form.listLocal, "d1")
        form.localRenameMenuItem.PerformClick()
        TypeLabel(form.listLocal, "d2")
        Assert.Equal("Directory rename failed.", seen(1))
        seen = AnswerMessage(DialogResult.OK)
        Pick(form.listLocal, "a.txt")
        form.localRenameMenuItem.PerformClick()
        TypeLabel(form.listLocal, "b.txt")
        Assert.Equal("File rename failed.", seen(1))
        ' Only the set of names is compared, not their order. The listing neither gains nor loses
        ' an entry from the refused steps.
        Assert.Equal({"Up", "a.txt", "b.txt", "d1", "d2"}, Names(form.listLocal).OrderBy(Function(n) n, StringComparer.Ordinal))
        ' a.txt still holds "a", so the refused rename to b.txt changed neither file.
        Assert.Equal("a", File.ReadAllText(Path.Combine(dir, "a.txt")))
    End Sub
End Class
