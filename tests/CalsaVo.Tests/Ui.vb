Imports System.Reflection
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Drives the forms as a user does: the default instances that the program itself uses, and the
' modal dialogs answered from a timer while ShowDialog runs.
Module Ui
    ' The FTP server that the README's command starts on this machine.
    Public Const FtpRoot As String = "/tmp/calsavo-ftp"

    Public Function Main() As CalsaVo.frmMain
        Dim form = CalsaVo.My.Forms.frmMain
        If Not form.Visible Then
            ' Linux has no C:\, so Load reports it before the window opens.
            AnswerMessage(DialogResult.OK)
            form.Show()
        End If
        Return form
    End Function

    Public Sub Connect(ByVal form As CalsaVo.frmMain, Optional ByVal password As String = "calsavo", Optional ByVal port As String = "2121")
        form.txtHost.Text = "127.0.0.1"
        form.txtLogin.Text = "calsavo"
        form.txtPass.Text = password
        form.txtPort.Text = port
        form.btnConnect.PerformClick()
    End Sub

    Public Sub Answer(Of T As Form)(ByVal act As Action(Of T))
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   Dim found = Application.OpenForms.OfType(Of T)().LastOrDefault(Function(f) f.Visible AndAlso f.Modal)
                                   If found IsNot Nothing Then
                                       timer.Stop()
                                       act(found)
                                   End If
                               End Sub
        timer.Start()
    End Sub

    ' Answers the next message box and returns its caption and text once it is answered.
    Public Function AnswerMessage(ByVal result As DialogResult) As String()
        Dim seen(1) As String
        Answer(Of Form)(Sub(box)
                            seen(0) = box.Text
                            seen(1) = CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                            box.DialogResult = result
                        End Sub)
        Return seen
    End Function

    Public Sub DoubleClick(ByVal list As ListView, ByVal text As String)
        Pick(list, text)
        GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(list, {EventArgs.Empty})
    End Sub

    Public Sub Pick(ByVal list As ListView, ByVal text As String)
        list.SelectedItems.Clear()
        list.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = text).Selected = True
    End Sub

    ' Types into the label editor that BeginEdit opened and presses Enter.
    Public Sub TypeLabel(ByVal list As ListView, ByVal text As String)
        Dim flags = BindingFlags.NonPublic Or BindingFlags.Instance
        Dim items = GetType(ListView).GetField("item_control", flags).GetValue(list)
        Dim box = CType(items.GetType().GetField("edit_text_box", flags).GetValue(items), TextBox)
        box.Text = text
        GetType(Control).GetMethod("OnKeyDown", flags).Invoke(box, {New KeyEventArgs(Keys.Enter)})
    End Sub

    Public Function Names(ByVal list As ListView) As String()
        Return list.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray()
    End Function

    ' Opens folder in the local pane from the drive list, one double-click a folder.
    Public Sub Browse(ByVal form As CalsaVo.frmMain, ByVal folder As String)
        DoubleClick(form.lstDrive, "/")
        For Each part In folder.Split({"/"c}, StringSplitOptions.RemoveEmptyEntries)
            DoubleClick(form.listLocal, part)
        Next
    End Sub

    Public Function NewFolder() As String
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "calsavo-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Return folder
    End Function
End Module
