' Each test gets frmMain's default instance, opened as the program opens it, and closes it after.
Public MustInherit Class FormTest
    Implements IDisposable

    Protected ReadOnly form As CalsaVo.frmMain = Main()
    ' A name of its own in the server's root for each test, as the tests share one server.
    Protected ReadOnly name As String = "t" & Guid.NewGuid().ToString("N").Substring(0, 8)

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Close()
    End Sub
End Class
