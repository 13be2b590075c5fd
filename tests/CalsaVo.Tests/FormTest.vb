' Each test gets frmMain's default instance, opened as the program opens it, and closes it after.
Public MustInherit Class FormTest
    Implements IDisposable

    Protected ReadOnly form As CalsaVo.frmMain = Main()

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Close()
    End Sub
End Class
