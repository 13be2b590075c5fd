' Stand-in for EnterpriseDT.Net.Ftp.FTPFile: one entry of FTPConnection.GetFileInfos, read from
' FluentFTP's listing.
Imports FluentFTP

''' <summary>
''' Fields are copied once from a FluentFTP list item, and any entry that is not a directory, links
''' included, gets Dir False.
''' </summary>
Public Class FTPFile
    Public ReadOnly Name As String
    Public ReadOnly Dir As Boolean
    Public ReadOnly Size As Long
    Public ReadOnly LastModified As DateTime
    Public ReadOnly Permissions As String
    Public ReadOnly Owner As String

    Friend Sub New(ByVal item As FtpListItem)
        Name = item.Name
        Dir = item.Type = FtpObjectType.Directory
        Size = item.Size
        LastModified = item.Modified
        Permissions = item.RawPermissions
        Owner = item.RawOwner
    End Sub
End Class
