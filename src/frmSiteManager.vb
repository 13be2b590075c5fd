''' <summary>
''' Reads saved FTP-style site records from SiteManager.data, one per line, with fields split on ‡
''' in the order host, user, password, port. ListBox2 keeps each whole line and ListBox1 shows only
''' its first field, so the same index in both lists is the same site. Picking a site copies its
''' fields into the text boxes, and Connect copies them to frmMain, runs frmMain's connect handler
''' and then closes this form.
''' </summary>
Public Class frmSiteManager

#Region "Load"
    Private Sub frmSiteManager_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Top = frmMain.Top + 65
        Me.Left = frmMain.Left + 120
        'Load Sites'
        If System.IO.File.Exists("SiteManager.data") = True Then
            Dim FILE_NAME As String = "SiteManager.data"
            Dim TextLine As String = ""
            Dim objReader As System.IO.StreamReader
            objReader = System.IO.File.OpenText(FILE_NAME)
            ListBox2.Items.Clear()
            Do While objReader.Peek() >= 0
                TextLine = objReader.ReadLine()
                ListBox2.Items.Add(TextLine)
            Loop
            objReader.Close()
        End If
        ListBox1.Items.Clear()
        ' An empty file or a line with fewer than four fields throws in this block, and the empty
        ' Catch leaves the text boxes unfilled.
        Try
            Dim i As Integer = 0
            For i = 0 To ListBox2.Items.Count - 1
                ListBox2.SelectedIndex = i
                Dim siteLine As String = ListBox2.SelectedItem.ToString()
                Dim siteFields() As String = siteLine.Split("‡".ToCharArray)
                ListBox1.Items.Add(siteFields(0))
            Next
            ' This also raises ListBox1_SelectedIndexChanged, which fills the boxes before the
            ' lines below do the same.
            ListBox1.SelectedIndex = 0
            ListBox2.SelectedIndex = 0
            Dim firstSiteLine As String = ListBox2.SelectedItem.ToString()
            Dim firstSiteFields() As String = firstSiteLine.Split("‡".ToCharArray)
            txtHost.Text = firstSiteFields(0)
            txtUser.Text = firstSiteFields(1)
            txtPass.Text = firstSiteFields(2)
            txtPort.Text = firstSiteFields(3)
        Catch exc As Exception
        End Try
    End Sub
#End Region

#Region "Connect"
    Private Sub btnConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConnect.Click
        frmMain.txtHost.Text = txtHost.Text
        frmMain.txtLogin.Text = txtUser.Text
        frmMain.txtPass.Text = txtPass.Text
        frmMain.txtPort.Text = txtPort.Text
        ' The connection is started before this form closes.
        frmMain.btnConnect_Click(btnConnect, e)
        Me.Close()
    End Sub
#End Region

#Region "Add New Site"
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        frmNewSite.ShowDialog()
    End Sub
#End Region

#Region "ListBox1_SelectedIndexChanged"
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        ' A line "host‡user‡pw‡21" gives txtHost "host", txtUser "user", txtPass "pw" and txtPort
        ' "21".
        ListBox2.SelectedIndex = ListBox1.SelectedIndex
        Dim siteLine As String = ListBox2.SelectedItem.ToString()
        Dim siteFields() As String = siteLine.Split("‡".ToCharArray)
        txtHost.Text = siteFields(0)
        txtUser.Text = siteFields(1)
        txtPass.Text = siteFields(2)
        txtPort.Text = siteFields(3)
    End Sub
#End Region

End Class
