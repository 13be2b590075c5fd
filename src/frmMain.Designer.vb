<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.FtpConnection1 = New EnterpriseDT.Net.Ftp.FTPConnection(Me.components)
        Me.ListImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnSiteManager = New System.Windows.Forms.Button()
        Me.chkPassive = New System.Windows.Forms.CheckBox()
        Me.chkBinary = New System.Windows.Forms.CheckBox()
        Me.txtTimeout = New System.Windows.Forms.TextBox()
        Me.label6 = New System.Windows.Forms.Label()
        Me.btnDownload = New System.Windows.Forms.Button()
        Me.btnDisconnect = New System.Windows.Forms.Button()
        Me.btnUpload = New System.Windows.Forms.Button()
        Me.txtPort = New System.Windows.Forms.TextBox()
        Me.txtPass = New System.Windows.Forms.TextBox()
        Me.btnConnect = New System.Windows.Forms.Button()
        Me.label3 = New System.Windows.Forms.Label()
        Me.txtHost = New System.Windows.Forms.TextBox()
        Me.label4 = New System.Windows.Forms.Label()
        Me.label1 = New System.Windows.Forms.Label()
        Me.label2 = New System.Windows.Forms.Label()
        Me.txtLogin = New System.Windows.Forms.TextBox()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.listLocal = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.localMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.localNewDirectoryMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.localRenameMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.localDeleteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.localRefreshMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lstDrive = New System.Windows.Forms.ListView()
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.listRemote = New System.Windows.Forms.ListView()
        Me.FileName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.FileSize = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Modified = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Permissions = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Owner = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.remoteMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.remoteNewDirectoryMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.remoteRenameMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.remoteDeleteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.remoteRefreshMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.localMenu.SuspendLayout()
        Me.remoteMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'FtpConnection1
        '
        Me.FtpConnection1.ParentControl = Me
        Me.FtpConnection1.TransferNotifyInterval = CType(4096, Long)
        '
        'ListImageList
        '
        Me.ListImageList.ImageStream = CType(resources.GetObject("ListImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ListImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ListImageList.Images.SetKeyName(0, "folder.png")
        Me.ListImageList.Images.SetKeyName(1, "up.png")
        Me.ListImageList.Images.SetKeyName(2, "doc.png")
        Me.ListImageList.Images.SetKeyName(3, "drive.png")
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnSiteManager)
        Me.Panel1.Controls.Add(Me.chkPassive)
        Me.Panel1.Controls.Add(Me.chkBinary)
        Me.Panel1.Controls.Add(Me.txtTimeout)
        Me.Panel1.Controls.Add(Me.label6)
        Me.Panel1.Controls.Add(Me.btnDownload)
        Me.Panel1.Controls.Add(Me.btnDisconnect)
        Me.Panel1.Controls.Add(Me.btnUpload)
        Me.Panel1.Controls.Add(Me.txtPort)
        Me.Panel1.Controls.Add(Me.txtPass)
        Me.Panel1.Controls.Add(Me.btnConnect)
        Me.Panel1.Controls.Add(Me.label3)
        Me.Panel1.Controls.Add(Me.txtHost)
        Me.Panel1.Controls.Add(Me.label4)
        Me.Panel1.Controls.Add(Me.label1)
        Me.Panel1.Controls.Add(Me.label2)
        Me.Panel1.Controls.Add(Me.txtLogin)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(754, 59)
        Me.Panel1.TabIndex = 2
        '
        'btnSiteManager
        '
        Me.btnSiteManager.Location = New System.Drawing.Point(8, 3)
        Me.btnSiteManager.Name = "btnSiteManager"
        Me.btnSiteManager.Size = New System.Drawing.Size(93, 23)
        Me.btnSiteManager.TabIndex = 44
        Me.btnSiteManager.Text = "Site Manager"
        Me.btnSiteManager.UseVisualStyleBackColor = True
        '
        'chkPassive
        '
        Me.chkPassive.AutoSize = True
        Me.chkPassive.Checked = True
        Me.chkPassive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPassive.Location = New System.Drawing.Point(502, 7)
        Me.chkPassive.Name = "chkPassive"
        Me.chkPassive.Size = New System.Drawing.Size(63, 17)
        Me.chkPassive.TabIndex = 71
        Me.chkPassive.Text = "Passive"
        Me.chkPassive.UseVisualStyleBackColor = True
        '
        'chkBinary
        '
        Me.chkBinary.AutoSize = True
        Me.chkBinary.Checked = True
        Me.chkBinary.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkBinary.Location = New System.Drawing.Point(441, 7)
        Me.chkBinary.Name = "chkBinary"
        Me.chkBinary.Size = New System.Drawing.Size(55, 17)
        Me.chkBinary.TabIndex = 72
        Me.chkBinary.Text = "Binary"
        Me.chkBinary.UseVisualStyleBackColor = True
        '
        'txtTimeout
        '
        Me.txtTimeout.Location = New System.Drawing.Point(359, 6)
        Me.txtTimeout.Name = "txtTimeout"
        Me.txtTimeout.Size = New System.Drawing.Size(76, 20)
        Me.txtTimeout.TabIndex = 76
        Me.txtTimeout.Text = "120000"
        '
        'label6
        '
        Me.label6.AutoSize = True
        Me.label6.Location = New System.Drawing.Point(305, 9)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(48, 13)
        Me.label6.TabIndex = 75
        Me.label6.Text = "Timeout:"
        '
        'btnDownload
        '
        Me.btnDownload.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDownload.Location = New System.Drawing.Point(206, 3)
        Me.btnDownload.Name = "btnDownload"
        Me.btnDownload.Size = New System.Drawing.Size(93, 23)
        Me.btnDownload.TabIndex = 64
        Me.btnDownload.Text = "Download"
        Me.btnDownload.UseVisualStyleBackColor = True
        '
        'btnDisconnect
        '
        Me.btnDisconnect.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDisconnect.ImageIndex = 0
        Me.btnDisconnect.Location = New System.Drawing.Point(571, 30)
        Me.btnDisconnect.Name = "btnDisconnect"
        Me.btnDisconnect.Size = New System.Drawing.Size(93, 23)
        Me.btnDisconnect.TabIndex = 43
        Me.btnDisconnect.Text = "Disconnect"
        Me.btnDisconnect.UseVisualStyleBackColor = True
        '
        'btnUpload
        '
        Me.btnUpload.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUpload.Location = New System.Drawing.Point(107, 3)
        Me.btnUpload.Name = "btnUpload"
        Me.btnUpload.Size = New System.Drawing.Size(93, 23)
        Me.btnUpload.TabIndex = 63
        Me.btnUpload.Text = "Upload"
        Me.btnUpload.UseVisualStyleBackColor = True
        '
        'txtPort
        '
        Me.txtPort.Location = New System.Drawing.Point(535, 32)
        Me.txtPort.Name = "txtPort"
        Me.txtPort.Size = New System.Drawing.Size(30, 20)
        Me.txtPort.TabIndex = 32
        '
        'txtPass
        '
        Me.txtPass.Location = New System.Drawing.Point(392, 32)
        Me.txtPass.Name = "txtPass"
        Me.txtPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPass.Size = New System.Drawing.Size(102, 20)
        Me.txtPass.TabIndex = 2
        '
        'btnConnect
        '
        Me.btnConnect.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnConnect.ImageIndex = 0
        Me.btnConnect.Location = New System.Drawing.Point(571, 3)
        Me.btnConnect.Name = "btnConnect"
        Me.btnConnect.Size = New System.Drawing.Size(93, 23)
        Me.btnConnect.TabIndex = 3
        Me.btnConnect.Text = "Connect"
        Me.btnConnect.UseVisualStyleBackColor = True
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.Location = New System.Drawing.Point(500, 35)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(29, 13)
        Me.label3.TabIndex = 42
        Me.label3.Text = "Port:"
        '
        'txtHost
        '
        Me.txtHost.Location = New System.Drawing.Point(50, 32)
        Me.txtHost.Name = "txtHost"
        Me.txtHost.Size = New System.Drawing.Size(102, 20)
        Me.txtHost.TabIndex = 0
        '
        'label4
        '
        Me.label4.AutoSize = True
        Me.label4.Location = New System.Drawing.Point(12, 35)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(32, 13)
        Me.label4.TabIndex = 38
        Me.label4.Text = "Host:"
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Location = New System.Drawing.Point(158, 35)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(58, 13)
        Me.label1.TabIndex = 30
        Me.label1.Text = "Username:"
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Location = New System.Drawing.Point(330, 35)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(56, 13)
        Me.label2.TabIndex = 33
        Me.label2.Text = "Password:"
        '
        'txtLogin
        '
        Me.txtLogin.Location = New System.Drawing.Point(222, 32)
        Me.txtLogin.Name = "txtLogin"
        Me.txtLogin.Size = New System.Drawing.Size(102, 20)
        Me.txtLogin.TabIndex = 1
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 59)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.listLocal)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lstDrive)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label5)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ListBox1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.listRemote)
        Me.SplitContainer1.Size = New System.Drawing.Size(754, 577)
        Me.SplitContainer1.SplitterDistance = 200
        Me.SplitContainer1.SplitterWidth = 3
        Me.SplitContainer1.TabIndex = 3
        '
        'listLocal
        '
        Me.listLocal.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.listLocal.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.listLocal.ContextMenuStrip = Me.localMenu
        Me.listLocal.Location = New System.Drawing.Point(147, 4)
        Me.listLocal.Name = "listLocal"
        Me.listLocal.ShowGroups = False
        Me.listLocal.Size = New System.Drawing.Size(593, 189)
        Me.listLocal.SmallImageList = Me.ListImageList
        Me.listLocal.TabIndex = 22
        Me.listLocal.UseCompatibleStateImageBehavior = False
        Me.listLocal.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Name"
        Me.ColumnHeader1.Width = 240
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Size"
        Me.ColumnHeader2.Width = 80
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Modified"
        Me.ColumnHeader3.Width = 150
        '
        'localMenu
        '
        Me.localMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.localNewDirectoryMenuItem, Me.localRenameMenuItem, Me.localDeleteMenuItem, Me.ToolStripMenuItem1, Me.localRefreshMenuItem})
        Me.localMenu.Name = "localMenu"
        Me.localMenu.Size = New System.Drawing.Size(150, 98)
        '
        'localNewDirectoryMenuItem
        '
        Me.localNewDirectoryMenuItem.Name = "localNewDirectoryMenuItem"
        Me.localNewDirectoryMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.localNewDirectoryMenuItem.Text = "New Directory"
        '
        'localRenameMenuItem
        '
        Me.localRenameMenuItem.Name = "localRenameMenuItem"
        Me.localRenameMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.localRenameMenuItem.Text = "Rename"
        '
        'localDeleteMenuItem
        '
        Me.localDeleteMenuItem.Name = "localDeleteMenuItem"
        Me.localDeleteMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.localDeleteMenuItem.Text = "Delete"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(146, 6)
        '
        'localRefreshMenuItem
        '
        Me.localRefreshMenuItem.Name = "localRefreshMenuItem"
        Me.localRefreshMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.localRefreshMenuItem.Text = "Refresh"
        '
        'lstDrive
        '
        Me.lstDrive.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lstDrive.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4})
        Me.lstDrive.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstDrive.Location = New System.Drawing.Point(6, 4)
        Me.lstDrive.Name = "lstDrive"
        Me.lstDrive.Size = New System.Drawing.Size(135, 189)
        Me.lstDrive.SmallImageList = Me.ListImageList
        Me.lstDrive.TabIndex = 21
        Me.lstDrive.UseCompatibleStateImageBehavior = False
        Me.lstDrive.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Drive"
        Me.ColumnHeader4.Width = 131
        '
        'listRemote
        '
        Me.listRemote.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.listRemote.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.FileName, Me.FileSize, Me.Modified, Me.Permissions, Me.Owner})
        Me.listRemote.ContextMenuStrip = Me.remoteMenu
        Me.listRemote.Location = New System.Drawing.Point(8, 4)
        Me.listRemote.Name = "listRemote"
        Me.listRemote.ShowGroups = False
        Me.listRemote.Size = New System.Drawing.Size(734, 362)
        Me.listRemote.SmallImageList = Me.ListImageList
        Me.listRemote.TabIndex = 19
        Me.listRemote.UseCompatibleStateImageBehavior = False
        Me.listRemote.View = System.Windows.Forms.View.Details
        '
        'FileName
        '
        Me.FileName.Text = "Name"
        Me.FileName.Width = 241
        '
        'FileSize
        '
        Me.FileSize.Text = "Size"
        Me.FileSize.Width = 80
        '
        'Modified
        '
        Me.Modified.Text = "Modified"
        Me.Modified.Width = 150
        '
        'Permissions
        '
        Me.Permissions.Text = "Permissions"
        Me.Permissions.Width = 100
        '
        'Owner
        '
        Me.Owner.Text = "Owner/Group"
        Me.Owner.Width = 135
        '
        'remoteMenu
        '
        Me.remoteMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.remoteNewDirectoryMenuItem, Me.remoteRenameMenuItem, Me.remoteDeleteMenuItem, Me.ToolStripSeparator1, Me.remoteRefreshMenuItem})
        Me.remoteMenu.Name = "remoteMenu"
        Me.remoteMenu.Size = New System.Drawing.Size(150, 98)
        '
        'remoteNewDirectoryMenuItem
        '
        Me.remoteNewDirectoryMenuItem.Name = "remoteNewDirectoryMenuItem"
        Me.remoteNewDirectoryMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.remoteNewDirectoryMenuItem.Text = "New Directory"
        '
        'remoteRenameMenuItem
        '
        Me.remoteRenameMenuItem.Name = "remoteRenameMenuItem"
        Me.remoteRenameMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.remoteRenameMenuItem.Text = "Rename"
        '
        'remoteDeleteMenuItem
        '
        Me.remoteDeleteMenuItem.Name = "remoteDeleteMenuItem"
        Me.remoteDeleteMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.remoteDeleteMenuItem.Text = "Delete"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(146, 6)
        '
        'remoteRefreshMenuItem
        '
        Me.remoteRefreshMenuItem.Name = "remoteRefreshMenuItem"
        Me.remoteRefreshMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.remoteRefreshMenuItem.Text = "Refresh"
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(900, 79)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(120, 95)
        Me.ListBox1.TabIndex = 20
        Me.ListBox1.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(291, 57)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(157, 15)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "Not connected to any server"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(754, 636)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BelraRex FTP Client"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        Me.localMenu.ResumeLayout(False)
        Me.remoteMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FtpConnection1 As EnterpriseDT.Net.Ftp.FTPConnection
    Private WithEvents ListImageList As System.Windows.Forms.ImageList
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnSiteManager As System.Windows.Forms.Button
    Friend WithEvents chkPassive As System.Windows.Forms.CheckBox
    Friend WithEvents chkBinary As System.Windows.Forms.CheckBox
    Friend WithEvents txtTimeout As System.Windows.Forms.TextBox
    Friend WithEvents label6 As System.Windows.Forms.Label
    Friend WithEvents btnDownload As System.Windows.Forms.Button
    Friend WithEvents btnDisconnect As System.Windows.Forms.Button
    Friend WithEvents btnUpload As System.Windows.Forms.Button
    Friend WithEvents txtPort As System.Windows.Forms.TextBox
    Friend WithEvents txtPass As System.Windows.Forms.TextBox
    Friend WithEvents btnConnect As System.Windows.Forms.Button
    Friend WithEvents label3 As System.Windows.Forms.Label
    Friend WithEvents txtHost As System.Windows.Forms.TextBox
    Friend WithEvents label4 As System.Windows.Forms.Label
    Friend WithEvents label1 As System.Windows.Forms.Label
    Friend WithEvents label2 As System.Windows.Forms.Label
    Friend WithEvents txtLogin As System.Windows.Forms.TextBox
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents listLocal As System.Windows.Forms.ListView
    Friend WithEvents lstDrive As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Public WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents localMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents localNewDirectoryMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents localRenameMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents localDeleteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents localRefreshMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents remoteMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents remoteNewDirectoryMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents remoteRenameMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents remoteDeleteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents remoteRefreshMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents listRemote As System.Windows.Forms.ListView
    Friend WithEvents FileName As System.Windows.Forms.ColumnHeader
    Friend WithEvents FileSize As System.Windows.Forms.ColumnHeader
    Friend WithEvents Modified As System.Windows.Forms.ColumnHeader
    Friend WithEvents Permissions As System.Windows.Forms.ColumnHeader
    Friend WithEvents Owner As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Label5 As System.Windows.Forms.Label


End Class
