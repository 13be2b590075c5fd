' Runs a two-pane file manager: the local pane browses drives and folders through System.IO, and
' the remote pane browses an FTP server through FtpConnection1. The local side keeps its place in
' CurrentLocalDirectory, which always ends in a separator, and local actions rebuild listLocal
' through loadLocalDirectory. The remote side keeps its place in pth, which always ends in "/". It
' rebuilds listRemote by listing pth twice, folders first and then files, and stages each pass in
' ListBox1. Icon indexes and image keys on list rows double as type tags that the click, rename
' and delete handlers test, and most remote actions finish by clicking remoteRefreshMenuItem in
' code so the same listing runs again.
Imports System.IO
Public Class frmMain
    ''' <summary>
    ''' The setter appends the platform separator when it is missing, so callers can join a child
    ''' name straight on: "C:\a" becomes "C:\a\", and "C:\a\" &amp; "b" then gives "C:\a\b".
    ''' </summary>
    Private Property CurrentLocalDirectory() As String
    Get
        Return _CurrentLocalDirectory
    End Get
    Set(ByVal value As String)
        If value.EndsWith(Path.DirectorySeparatorChar.ToString) = False Then
            value += Path.DirectorySeparatorChar
        End If
        _CurrentLocalDirectory = value
    End Set
    End Property

    Private _CurrentLocalDirectory As String

    ''' <summary>
    ''' Moves the current folder and then rebuilds listLocal for it. "Up" goes to the parent, any
    ''' other name is joined onto the path, and String.Empty just reloads. Row icons 0, 1 and 2 mark
    ''' folder, Up and file, and other handlers read them back. Errors from listing the folder are
    ''' not caught here, so callers handle them.
    ''' </summary>
    Private Sub loadLocalDirectory(ByVal dirName As String)
        If dirName = "Up" Then
            If CurrentLocalDirectory.Length > 1 Then
                Try
                    ' Because of the trailing separator, GetParent returns the folder itself, so
                    ' its Parent is the real parent. "C:\a\b\" gives "C:\a\b", then "C:\a", which
                    ' the setter turns into "C:\a\". At a root such as "C:\", GetParent returns
                    ' Nothing and the path stays.
                    Dim dirInfo As DirectoryInfo = Directory.GetParent(CurrentLocalDirectory)
                    If Not dirInfo Is Nothing Then
                        CurrentLocalDirectory = dirInfo.Parent.FullName
                    End If
                Catch exc As System.Net.WebException
                    MessageBox.Show("Web error:" & exc.Message)
                    Exit Sub
                End Try
            End If
        Else
            ' The setter adds the trailing separator, so "C:\a\" plus "b" becomes "C:\a\b\". With
            ' String.Empty the path is unchanged.
            CurrentLocalDirectory += dirName
        End If
        listLocal.Items.Clear()
        Dim lviUp As New ListViewItem("Up")
        lviUp.ImageIndex = 1
        listLocal.Items.Add(lviUp)
        ' Folders are added before files, so all folder rows sit between the Up row and the first
        ' file row.
        Dim subdirEntries As String() = Directory.GetDirectories(CurrentLocalDirectory)

        Dim subdirName As String
        For Each subdirName In subdirEntries
            Dim dirInfo As New DirectoryInfo(subdirName)
            Dim lvi As New ListViewItem(dirInfo.Name)
            lvi.ImageIndex = 0
            listLocal.Items.Add(lvi)
        Next

        Dim dInfo As DirectoryInfo = New DirectoryInfo(CurrentLocalDirectory)
        Dim fileInfo As FileInfo
        For Each fileInfo In dInfo.GetFiles()
            Dim lvi As New ListViewItem(fileInfo.Name)
            lvi.SubItems.Add(fileInfo.Length.ToString())
            ' The date column shows UTC, not local time.
            lvi.SubItems.Add(fileInfo.LastWriteTimeUtc.ToString())
            lvi.ImageIndex = 2
            listLocal.Items.Add(lvi)
        Next
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim dInfo As DriveInfo
            ' Drive rows use icon 3. A drive's Name is its root, such as "C:\", which the drive
            ' handlers copy into CurrentLocalDirectory.
            For Each dInfo In DriveInfo.GetDrives()
                Dim lvi As New ListViewItem(dInfo.Name)
                lstDrive.Items.Add(lvi)
                lvi.ImageIndex = 3
            Next
            CurrentLocalDirectory = "C:\"
            ' String.Empty keeps the path as set and only fills the pane.
            loadLocalDirectory(String.Empty)

        Catch ex As System.Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub lstDrive_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstDrive.DoubleClick
        Try
            ' With no row selected, Item(0) throws, which lands in the Catch.
            CurrentLocalDirectory = lstDrive.SelectedItems.Item(0).Text
            loadLocalDirectory(String.Empty)
        Catch ex As System.Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Remote folder shown in listRemote. It starts as "/", is reset to "/" on connect, always ends
    ''' in "/", and prefixes the paths used for remote listing, download and delete.
    ''' </summary>
    Dim pth As String = "/"
    ''' <summary>
    ''' Copies the connection settings from the form, connects, and lists the login folder.
    ''' Integer.Parse throws on a non-numeric port or timeout, and the outer Catch reports that
    ''' after closing any open connection. An indeterminate check box leaves the transfer type or
    ''' connect mode as it was.
    ''' </summary>
    Public Sub btnConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConnect.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            listRemote.Items.Clear()
            FtpConnection1.ServerAddress = txtHost.Text
            FtpConnection1.ServerPort = Integer.Parse(txtPort.Text)
            FtpConnection1.UserName = txtLogin.Text
            FtpConnection1.Password = txtPass.Text
            FtpConnection1.Timeout = Integer.Parse(txtTimeout.Text)
            If chkBinary.CheckState = CheckState.Checked Then
                FtpConnection1.TransferType = EnterpriseDT.Net.Ftp.FTPTransferType.Binary
            ElseIf chkBinary.CheckState = CheckState.Unchecked Then
                FtpConnection1.TransferType = EnterpriseDT.Net.Ftp.FTPTransferType.Ascii
            End If

            If chkPassive.CheckState = CheckState.Checked Then
                FtpConnection1.ConnectMode = EnterpriseDT.Net.Ftp.FTPConnectMode.PASV
            ElseIf chkPassive.CheckState = CheckState.Unchecked Then
                FtpConnection1.ConnectMode = EnterpriseDT.Net.Ftp.FTPConnectMode.ACTIVE
            End If

            FtpConnection1.Connect()
            ' A new session starts in the login folder, so the listing starts there too.
            pth = "/"


            'Get the directories
            ListBox1.Items.Clear()
            ' The first pass keeps folders only, staged as bare names in ListBox1.
            For Each fi As EnterpriseDT.Net.Ftp.FTPFile In FtpConnection1.GetFileInfos(pth)
                If fi.Dir = True Then
                    ListBox1.Items.Add(fi.Name)
                End If
            Next

            listRemote.Items.Clear()
            Dim lviUp As New ListViewItem("Up")
            lviUp.ImageKey = "up"
            listRemote.Items.Add(lviUp)
            Dim i As Integer = 0
            ' Row 0 is Up, so folder k (counting from 1) goes to row k. A name with no NUL splits
            ' to itself in fields(0).
            For i = 1 To Me.ListBox1.Items.Count
                ListBox1.SelectedIndex = i - 1
                Dim fields() As String = ListBox1.SelectedItem.ToString.Split(vbNullChar)
                listRemote.Items.Add(fields(0))
                listRemote.Items(i).ImageKey = "folder"
            Next
            ' The inner Try means a failed file listing is reported while the connection stays
            ' open and Label5 still hides.
            Try
                ' Files start after Up and the folders. With 3 folders, rows 0 to 3 are taken and
                ' the first file goes to row 4, so file i is row i + 4.
                Dim firstFileIndex As Integer = ListBox1.Items.Count + 1
                ListBox1.Items.Clear()
                For Each fi As EnterpriseDT.Net.Ftp.FTPFile In FtpConnection1.GetFileInfos(pth)
                    If fi.Dir = False Then
                        ' NUL separates the fields, as no file name can hold one.
                        ListBox1.Items.Add(fi.Name & vbNullChar & fi.Size & vbNullChar & fi.LastModified & vbNullChar & fi.Permissions & vbNullChar & fi.Owner)
                    End If
                Next

                ' After the split the fields are name, size, last modified, permissions and owner,
                ' filling four columns after the name.
                For i = 0 To Me.ListBox1.Items.Count - 1
                    ListBox1.SelectedIndex = i
                    Dim fields() As String = ListBox1.SelectedItem.ToString.Split(vbNullChar)
                    listRemote.Items.Add(fields(0))
                    listRemote.Items.Item(i + firstFileIndex).SubItems.Add(fields(1))
                    listRemote.Items.Item(i + firstFileIndex).SubItems.Add(fields(2))
                    listRemote.Items.Item(i + firstFileIndex).SubItems.Add(fields(3))
                    listRemote.Items.Item(i + firstFileIndex).SubItems.Add(fields(4))
                    listRemote.Items.Item(i + firstFileIndex).ImageKey = "doc"
                Next
            Catch ex As System.Exception
                MessageBox.Show(Me, ex.Message, "FTP Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try

            ' Label5 hides once connected and shows again on disconnect.
            Label5.Visible = False
        Catch ex As System.Exception
            If FtpConnection1.IsConnected Then
                FtpConnection1.Close()
            End If
            MessageBox.Show(Me, ex.Message, "FTP Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' File rows (icon 2) are ignored, and folder and Up rows navigate.
    ''' </summary>
    Private Sub listLocal_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listLocal.DoubleClick
        If listLocal.SelectedItems.Count = 0 Then
            Exit Sub
        Else
            If listLocal.SelectedItems.Item(0).ImageIndex = 2 Then 'file
                Exit Sub
            End If
            ' The path is saved first because loadLocalDirectory moves CurrentLocalDirectory
            ' before listing, so a throw from the listing leaves it pointing at the unreadable
            ' folder.
            Dim oldDirectory As String = CurrentLocalDirectory
            Try
                loadLocalDirectory(listLocal.SelectedItems.Item(0).Text)
            Catch ex As System.Exception
                ' A folder that cannot be read leaves the pane on the folder it came from.
                MessageBox.Show(ex.Message)
                CurrentLocalDirectory = oldDirectory
                loadLocalDirectory(String.Empty)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Applies an edited label as a folder create, a folder rename or a file rename. The label
    ''' reverts unless the disk operation succeeds. e.Label is Nothing when the edit was cancelled,
    ''' and an empty label is refused. In both cases the row keeps its old text and the pane is not
    ''' reloaded.
    ''' </summary>
    Private Sub listLocal_AfterLabelEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LabelEditEventArgs) Handles listLocal.AfterLabelEdit
        e.CancelEdit = True 'assume label reversion
        If e.Label Is Nothing = False Then
            If e.Label.Length = 0 Then
                Exit Sub
            End If
            ' Icon 0 marks a folder row, and any other icon is handled as a file.
            If listLocal.Items.Item(e.Item).ImageIndex = 0 Then 'folder
                ' The "New Folder" tag is set only on the placeholder row added by
                ' localNewDirectoryMenuItem_Click. It marks a create; any other folder is a rename of
                ' an existing directory, even one named "New Folder".
                If listLocal.Items.Item(e.Item).Tag = "New Folder" Then
                    Try
                        ' A name already used by a folder is refused with a message instead of
                        ' CreateDirectory quietly doing nothing.
                        If Directory.Exists(CurrentLocalDirectory & e.Label) = False Then
                            Directory.CreateDirectory(CurrentLocalDirectory & e.Label)
                            e.CancelEdit = False
                        Else
                            MessageBox.Show("Directory creation failed.")
                        End If
                    Catch ex As System.Exception
                        MessageBox.Show("Directory creation failed.")
                    End Try
                Else
                    Try
                        If Directory.Exists(CurrentLocalDirectory & e.Label) = False Then
                            ' The old name comes from the row's Text, which still holds it while
                            ' the edit is pending.
                            Directory.Move(CurrentLocalDirectory & listLocal.Items.Item(e.Item).Text, CurrentLocalDirectory & e.Label)
                            e.CancelEdit = False
                        Else
                            MessageBox.Show("Directory rename failed.")
                        End If
                    Catch ex As System.Exception
                        MessageBox.Show("Directory rename failed.")
                    End Try
                End If
            Else 'file
                Try
                    ' Only an existing file is caught by this check. A folder with the new name
                    ' makes File.Move throw, which the Catch reports.
                    If File.Exists(CurrentLocalDirectory & e.Label) = False Then
                        File.Move(CurrentLocalDirectory & listLocal.Items.Item(e.Item).Text, _
                            CurrentLocalDirectory & e.Label)
                        e.CancelEdit = False
                    Else
                        MessageBox.Show("File rename failed.")
                    End If
                Catch ex As System.Exception
                    MessageBox.Show("File rename failed.")
                End Try
            End If
            ' The reload drops the placeholder row or shows the new name, whether or not the
            ' operation worked.
            loadLocalDirectory(String.Empty)
        End If
    End Sub

    Private Sub localNewDirectoryMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles localNewDirectoryMenuItem.Click
        ' BeginEdit needs LabelEdit turned on.
        listLocal.LabelEdit = True
        Dim lvi As ListViewItem = listLocal.Items.Add("New Folder")
        lvi.ImageIndex = 0
        ' The tag tells listLocal_AfterLabelEdit to create a folder rather than rename one.
        ' Nothing touches the disk until that edit ends.
        lvi.Tag = "New Folder"
        lvi.BeginEdit()
    End Sub

    Private Sub localRenameMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles localRenameMenuItem.Click
        If listLocal.SelectedItems.Count = 0 Then
            Exit Sub
        Else
            ' The Up row is navigation, not a disk entry, so it cannot be renamed or deleted.
            If listLocal.SelectedItems.Item(0).Text = "Up" Then
                Exit Sub
            End If
            listLocal.LabelEdit = True
            listLocal.SelectedItems.Item(0).BeginEdit()
        End If
    End Sub

    Private Sub localDeleteMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles localDeleteMenuItem.Click
        listLocal.LabelEdit = False
        If listLocal.SelectedItems.Count = 0 Then
            Exit Sub
        Else
            If listLocal.SelectedItems.Item(0).Text = "Up" Then
                Exit Sub
            End If

            Try
                Dim targetPath As String = CurrentLocalDirectory & listLocal.SelectedItems(0).Text
                If listLocal.SelectedItems.Item(0).ImageIndex = 0 Then 'directory
                    ' True deletes the folder's whole contents as well.
                    Directory.Delete(targetPath, True)
                Else 'file
                    File.Delete(targetPath)
                End If
            Catch exc As System.Exception
                ' On failure the pane is not reloaded.
                MessageBox.Show(exc.Message)
                Exit Sub
            End Try
            loadLocalDirectory(String.Empty)
        End If
    End Sub

    Private Sub localRefreshMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles localRefreshMenuItem.Click
        loadLocalDirectory(String.Empty)
    End Sub

    ''' <summary>
    ''' Does the same drive switch as lstDrive_DoubleClick, but without its Catch.
    ''' </summary>
    Private Sub lstDrive_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CurrentLocalDirectory = lstDrive.SelectedItems.Item(0).Text
        loadLocalDirectory(String.Empty)
    End Sub

    ''' <summary>
    ''' pth is not reset here; the next connect sets it back to "/".
    ''' </summary>
    Private Sub btnDisconnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisconnect.Click
        If FtpConnection1.IsConnected Then
            FtpConnection1.Close()
            listRemote.Items.Clear()
            Label5.Visible = True
        End If
    End Sub

    Private Sub frmMain_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If FtpConnection1.IsConnected Then
            FtpConnection1.Close()
        End If
    End Sub

    Private Sub btnSiteManager_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSiteManager.Click
        frmSiteManager.ShowDialog()
    End Sub

    ''' <summary>
    ''' Moves the server into the chosen folder or up one, then relists. Every error is dropped by
    ''' the empty Catch, including a double-click on a file or with nothing selected.
    ''' </summary>
    Private Sub listRemote_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listRemote.DoubleClick
        Me.Cursor = Cursors.WaitCursor

        Try
            If listRemote.SelectedItems.Item(0).Text = "Up" Then
                ' pth always ends in "/". Two cuts drop the last segment, for example "/a/b/" to
                ' "/a/b" to "/a/". This keeps pth in step with the server's working directory.
                ' At the root pth stays "/".
                If pth.Length > 1 Then
                    pth = pth.Substring(0, pth.LastIndexOf("/"))
                    pth = pth.Substring(0, pth.LastIndexOf("/") + 1)
                End If
                FtpConnection1.ChangeWorkingDirectoryUp()
            Else
                ' pth changes only after the server accepts the new folder, so a refused folder
                ' leaves pth as it was.
                Dim newPath As String = pth & listRemote.SelectedItems.Item(0).Text & "/"
                FtpConnection1.ChangeWorkingDirectory(newPath)
                pth = newPath
            End If

            'Get the directories
            ListBox1.Items.Clear()
            For Each fi As EnterpriseDT.Net.Ftp.FTPFile In FtpConnection1.GetFileInfos(pth)
                If fi.Dir = True Then
                    ListBox1.Items.Add(fi.Name)
                End If
            Next

            listRemote.Items.Clear()
            Dim lviUp As New ListViewItem("Up")
            lviUp.ImageKey = "up"
            listRemote.Items.Add(lviUp)
            Dim i As Integer = 0
            For i = 1 To Me.ListBox1.Items.Count
                ListBox1.SelectedIndex = i - 1
                Dim fields() As String = ListBox1.SelectedItem.ToString.Split(vbNullChar)
                listRemote.Items.Add(fields(0))
                listRemote.Items(i).ImageKey = "folder"
            Next
            ' Same row layout as btnConnect_Click: files follow Up and the folders.
            Dim firstFileIndex As Integer = ListBox1.Items.Count + 1
            ListBox1.Items.Clear()
            For Each fi As EnterpriseDT.Net.Ftp.FTPFile In FtpConnection1.GetFileInfos(pth)
                If fi.Dir = False Then
                    ListBox1.Items.Add(fi.Name & vbNullChar & fi.Size & vbNullChar & fi.LastModified & vbNullChar & fi.Permissions & vbNullChar & fi.Owner)
                End If
            Next

            For i = 0 To Me.ListBox1.Items.Count - 1
                ListBox1.SelectedIndex = i
                Dim fields() As String = ListBox1.SelectedItem.ToString.Split(vbNullChar)
                listRemote.Items.Add(fields(0))
                listRemote.Items.Item(i + firstFileIndex).SubItems.Add(fields(1))
                listRemote.Items.Item(i + firstFileIndex).SubItems.Add(fields(2))
                listRemote.Items.Item(i + firstFileIndex).SubItems.Add(fields(3))
                listRemote.Items.Item(i + firstFileIndex).SubItems.Add(fields(4))
                listRemote.Items.Item(i + firstFileIndex).ImageKey = "doc"
            Next
        Catch

        End Try

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpload.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The local path is the current folder plus the row's name. The remote name is bare,
            ' so the file lands in the server's working directory.
            FtpConnection1.UploadFile(CurrentLocalDirectory & listLocal.SelectedItems.Item(0).Text, listLocal.SelectedItems.Item(0).Text)
            ' PerformClick runs remoteRefreshMenuItem_Click, reusing its listing.
            remoteRefreshMenuItem.PerformClick()
        Catch ex As System.Exception
            MessageBox.Show(Me, ex.Message, "FTP Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' True only for a path strictly below the current folder. baseDir ends in a separator, so
    ''' "C:\a\" does not match the sibling "C:\ab\x". A resolved path equal to the base is not
    ''' longer than it and fails. Case is ignored, as on Windows file systems.
    ''' </summary>
    Private Function IsInsideCurrentLocalDirectory(ByVal fullPath As String) As Boolean
        Dim baseDir As String = Path.GetFullPath(CurrentLocalDirectory)
        Return fullPath.StartsWith(baseDir, StringComparison.OrdinalIgnoreCase) AndAlso fullPath.Length > baseDir.Length
    End Function

    Private Sub btnDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownload.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim remoteName As String = listRemote.SelectedItems.Item(0).Text
            ' GetFullPath resolves ".." in the server's name. With folder "C:\a\" and name
            ' "..\b.txt" the result is "C:\b.txt", which the check rejects.
            Dim localPath As String = Path.GetFullPath(CurrentLocalDirectory & remoteName)
            If Not IsInsideCurrentLocalDirectory(localPath) Then
                ' Exit Sub skips the reset at the end, so the cursor is restored here.
                Me.Cursor = Cursors.Default
                MessageBox.Show("Download failed.")
                Exit Sub
            End If
            ' DownloadFile takes the local path first, then the remote path under pth.
            FtpConnection1.DownloadFile(localPath, pth & remoteName)
            localRefreshMenuItem.PerformClick()
        Catch ex As System.Exception
            MessageBox.Show(Me, ex.Message, "FTP Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub remoteNewDirectoryMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles remoteNewDirectoryMenuItem.Click
        ' The refresh runs after the dialog closes, whatever the dialog returned.
        frmNewDirectory.ShowDialog()
        Me.Cursor = Cursors.WaitCursor
        remoteRefreshMenuItem.PerformClick()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub remoteRenameMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles remoteRenameMenuItem.Click
        If listRemote.SelectedItems.Count = 0 Then
            Exit Sub
        End If
        frmRename.ShowDialog()
        Me.Cursor = Cursors.WaitCursor
        remoteRefreshMenuItem.PerformClick()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub remoteDeleteMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles remoteDeleteMenuItem.Click
        If listRemote.SelectedItems.Count = 0 Then
            Exit Sub
        End If
        If MessageBox.Show("Are you sure you want to delete " & listRemote.SelectedItems.Item(0).Text & "?", "Delete?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Me.Cursor = Cursors.WaitCursor
            Try
                ' The image key picks the FTP command. The Up row, keyed "up", matches neither, so
                ' nothing is deleted.
                If listRemote.SelectedItems.Item(0).ImageKey = "folder" Then
                    FtpConnection1.DeleteDirectory(pth & listRemote.SelectedItems.Item(0).Text)
                ElseIf listRemote.SelectedItems.Item(0).ImageKey = "doc" Then
                    FtpConnection1.DeleteFile(pth & listRemote.SelectedItems.Item(0).Text)
                End If
            Catch ex As System.Exception
                MessageBox.Show(Me, ex.Message, "FTP Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
            ' The refresh runs even after a failed delete.
            remoteRefreshMenuItem.PerformClick()
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Relists pth without changing folders. It uses the same layout as btnConnect_Click, but file
    ''' rows get only size and date columns.
    ''' </summary>
    Private Sub remoteRefreshMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles remoteRefreshMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            'Get the directories
            ListBox1.Items.Clear()
            For Each fi As EnterpriseDT.Net.Ftp.FTPFile In FtpConnection1.GetFileInfos(pth)
                If fi.Dir = True Then
                    ListBox1.Items.Add(fi.Name)
                End If
            Next

            listRemote.Items.Clear()
            Dim lviUp As New ListViewItem("Up")
            lviUp.ImageKey = "up"
            listRemote.Items.Add(lviUp)
            Dim i As Integer = 0
            For i = 1 To Me.ListBox1.Items.Count
                ListBox1.SelectedIndex = i - 1
                Dim fields() As String = ListBox1.SelectedItem.ToString.Split(vbNullChar)
                listRemote.Items.Add(fields(0))
                listRemote.Items(i).ImageKey = "folder"
            Next
            Dim firstFileIndex As Integer = ListBox1.Items.Count + 1
            ListBox1.Items.Clear()
            For Each fi As EnterpriseDT.Net.Ftp.FTPFile In FtpConnection1.GetFileInfos(pth)
                If fi.Dir = False Then
                    ' Only three fields here, so file rows get two columns after the name instead
                    ' of four.
                    ListBox1.Items.Add(fi.Name & vbNullChar & fi.Size & vbNullChar & fi.LastModified)
                End If
            Next

            For i = 0 To Me.ListBox1.Items.Count - 1
                ListBox1.SelectedIndex = i
                Dim fields() As String = ListBox1.SelectedItem.ToString.Split(vbNullChar)
                listRemote.Items.Add(fields(0))
                listRemote.Items.Item(i + firstFileIndex).SubItems.Add(fields(1))
                listRemote.Items.Item(i + firstFileIndex).SubItems.Add(fields(2))
                listRemote.Items.Item(i + firstFileIndex).ImageKey = "doc"
            Next
        Catch ex As System.Exception
            MessageBox.Show(Me, ex.Message, "FTP Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

End Class
