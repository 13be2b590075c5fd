' Stand-in for EnterpriseDT.Net.Ftp.FTPConnection, which no registry here serves: only the members
' that CalsaVo calls, each handing the real FTP work on to FluentFTP's FtpClient.
Imports System.ComponentModel
Imports FluentFTP

Public Enum FTPTransferType
    Binary
    Ascii
End Enum

Public Enum FTPConnectMode
    PASV
    ACTIVE
End Enum

Public Class FTPConnection
    Inherits Component

    Private client As FtpClient

    Public Sub New(ByVal container As IContainer)
        container.Add(Me)
    End Sub

    Public Property ParentControl As System.Windows.Forms.Control
    Public Property TransferNotifyInterval As Long
    Public Property ServerAddress As String
    Public Property ServerPort As Integer = 21
    Public Property UserName As String
    Public Property Password As String
    ' Milliseconds, for the control and the data connections alike.
    Public Property Timeout As Integer
    Public Property TransferType As FTPTransferType = FTPTransferType.Binary
    Public Property ConnectMode As FTPConnectMode = FTPConnectMode.PASV

    Public Sub Connect()
        ' A new session replaces the last one, whose socket is dropped without waiting on a reply
        ' to QUIT from a server that may be gone.
        If client IsNot Nothing Then
            client.Config.DisconnectWithQuit = False
            client.Dispose()
        End If
        client = New FtpClient(ServerAddress, UserName, Password, ServerPort)
        client.Config.ConnectTimeout = Timeout
        client.Config.ReadTimeout = Timeout
        client.Config.DataConnectionConnectTimeout = Timeout
        client.Config.DataConnectionReadTimeout = Timeout
        client.Config.DataConnectionType = If(ConnectMode = FTPConnectMode.PASV, FtpDataConnectionType.PASV, FtpDataConnectionType.PORT)
        client.Config.UploadDataType = If(TransferType = FTPTransferType.Binary, FtpDataType.Binary, FtpDataType.ASCII)
        client.Config.DownloadDataType = client.Config.UploadDataType
        client.Connect()
    End Sub

    Public ReadOnly Property IsConnected As Boolean
        Get
            Return client IsNot Nothing AndAlso client.IsConnected
        End Get
    End Property

    Public Sub Close()
        client.Disconnect()
    End Sub

    ' LIST rather than MLSD, so that the permissions and the owner are filled.
    Public Function GetFileInfos(ByVal path As String) As FTPFile()
        Return Array.ConvertAll(client.GetListing(path, FtpListOption.ForceList), Function(item) New FTPFile(item))
    End Function

    Public Sub ChangeWorkingDirectory(ByVal path As String)
        client.SetWorkingDirectory(path)
    End Sub

    ' FluentFTP caches the working directory, so the parent is set by its path instead of CDUP.
    Public Sub ChangeWorkingDirectoryUp()
        Dim cwd As String = client.GetWorkingDirectory().TrimEnd("/"c)
        client.SetWorkingDirectory(If(cwd.LastIndexOf("/"c) > 0, cwd.Substring(0, cwd.LastIndexOf("/"c)), "/"))
    End Sub

    ' FluentFTP answers a local file that cannot be read, such as a folder, with a status, not an
    ' exception.
    Public Sub UploadFile(ByVal localPath As String, ByVal remoteFile As String)
        If client.UploadFile(localPath, remoteFile, FtpRemoteExists.Overwrite) = FtpStatus.Failed Then
            Throw New Exceptions.FtpException("Upload of " & localPath & " failed.")
        End If
    End Sub

    Public Sub DownloadFile(ByVal localPath As String, ByVal remoteFile As String)
        client.DownloadFile(localPath, remoteFile, FtpLocalExists.Overwrite)
    End Sub

    Public Sub CreateDirectory(ByVal directory As String)
        client.CreateDirectory(directory)
    End Sub

    Public Sub RenameFile(ByVal from As String, ByVal [to] As String)
        client.Rename(from, [to])
    End Sub

    Public Sub DeleteFile(ByVal remoteFile As String)
        client.DeleteFile(remoteFile)
    End Sub

    ' The folder's contents go with it.
    Public Sub DeleteDirectory(ByVal directory As String)
        client.DeleteDirectory(directory)
    End Sub
End Class
