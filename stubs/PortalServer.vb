' Stand-in for the portal's web services (see Contracts.vb). The portal's file store is a local
' folder: folder id -1 is that folder, and every subfolder and file gets an id the first time it
' is seen, which it keeps while the server runs.

<ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single)>
Public Class PortalServer
    Implements ICoreService, IFileManager, IFileTransferManager

    Private ReadOnly root As String
    Private ReadOnly username As String
    Private ReadOnly password As String
    Private ReadOnly key As String
    Private ReadOnly portalId As Integer
    Private ReadOnly maxRequestKilobytes As Long
    Private ReadOnly quotaBytes As Long
    Private ReadOnly paths As New List(Of String)

    Public Sub New(ByVal root As String, ByVal username As String, ByVal password As String, ByVal key As String, ByVal portalId As Integer, ByVal maxRequestKilobytes As Long, ByVal quotaBytes As Long)
        Me.root = Path.GetFullPath(root).TrimEnd(Path.DirectorySeparatorChar)
        Me.username = username
        Me.password = password
        Me.key = key
        Me.portalId = portalId
        Me.maxRequestKilobytes = maxRequestKilobytes
        Me.quotaBytes = quotaBytes
    End Sub

    ''' <summary>
    ''' Serves the three contracts under http://localhost:port/IWebCF/, at the service paths of the
    ''' program's client endpoints. They share one listen address: Mono serves only the first of
    ''' several in one host.
    ''' </summary>
    Public Sub Start(ByVal port As Integer)
        Dim binding As New BasicHttpBinding()
        binding.MaxReceivedMessageSize = Integer.MaxValue
        binding.MaxBufferSize = Integer.MaxValue
        binding.ReaderQuotas.MaxArrayLength = Integer.MaxValue
        binding.ReaderQuotas.MaxStringContentLength = Integer.MaxValue
        Dim listenUri As New Uri(String.Format("http://localhost:{0}/IWebCF/", port))
        Dim host As New ServiceHost(Me)
        host.AddServiceEndpoint(GetType(ICoreService), binding, New Uri(listenUri, "CoreService.svc"), listenUri)
        host.AddServiceEndpoint(GetType(IFileManager), binding, New Uri(listenUri, "FileManager.svc"), listenUri)
        host.AddServiceEndpoint(GetType(IFileTransferManager), binding, New Uri(listenUri, "FileTransferManager.svc"), listenUri)
        host.Open()
        ' Mono joins the endpoints to the HTTP listener a moment after Open and drops requests
        ' meanwhile, so this waits until the listener answers.
        Dim answered As Boolean = False
        Do Until answered
            Try
                Net.WebRequest.Create(listenUri).GetResponse().Close()
                answered = True
            Catch ex As Net.WebException
                answered = ex.Response IsNot Nothing
            End Try
        Loop
    End Sub

#Region "Store"
    Private Function IdOf(ByVal fullPath As String) As Integer
        If fullPath = root Then Return -1
        Dim id As Integer = paths.IndexOf(fullPath)
        If id < 0 Then
            paths.Add(fullPath)
            id = paths.Count - 1
        End If
        Return id
    End Function

    Private Function PathOf(ByVal id As Integer) As String
        Return If(id = -1, root, paths(id))
    End Function

    Private Function FileRecord(ByVal fullPath As String) As FileInfoDataContract
        Dim info As New FileInfo(fullPath)
        Dim record As New FileInfoDataContract()
        record.FileId = IdOf(fullPath)
        record.FolderId = IdOf(info.DirectoryName)
        record.FileName = info.Name
        record.Extension = info.Extension.TrimStart("."c)
        record.ContentType = Web.MimeMapping.GetMimeMapping(info.Name)
        record.Size = CInt(info.Length)
        record.LastModified = info.LastWriteTime
        If record.ContentType.StartsWith("image/") Then
            Try
                Using image As Drawing.Image = Drawing.Image.FromFile(fullPath)
                    record.Height = image.Height
                    record.Width = image.Width
                End Using
            Catch ex As Exception
                ' Not a readable image after all: no height or width.
            End Try
        End If
        Return record
    End Function
#End Region

#Region "Authentication"
    ''' <summary>
    ''' The password arrives URL-encoded and, when Encrypted is "True", encrypted with the
    ''' program's IWebEncryption cipher under the shared key.
    ''' </summary>
    Private Sub Check(ByVal header As IWebAuthenticationHeader)
        If header Is Nothing OrElse header.Username <> username OrElse header.PortalID <> portalId OrElse PasswordOf(header) <> password Then
            Throw New FaultException("Access denied.")
        End If
    End Sub

    Private Function PasswordOf(ByVal header As IWebAuthenticationHeader) As String
        Dim text As String = Web.HttpUtility.UrlDecode(header.Password)
        If header.Encrypted <> "True" Then Return text
        Dim data As Byte() = Convert.FromBase64String(text)
        Using aes As Security.Cryptography.Aes = Security.Cryptography.Aes.Create()
            Using sha As Security.Cryptography.SHA256 = Security.Cryptography.SHA256.Create()
                aes.Key = sha.ComputeHash(System.Text.Encoding.UTF8.GetBytes(key))
            End Using
            aes.IV = data.Take(16).ToArray()
            Using decryptor As Security.Cryptography.ICryptoTransform = aes.CreateDecryptor()
                Return System.Text.Encoding.UTF8.GetString(decryptor.TransformFinalBlock(data, 16, data.Length - 16))
            End Using
        End Using
    End Function
#End Region

#Region "Core service"
    Public Function PortalsOnServer(ByVal request As IWebRequest1) As IWebResponseOf_String1 Implements ICoreService.PortalsOnServer
        Check(request.Header)
        Return New IWebResponseOf_String1 With {.Value = String.Format("Portal {0}: {1}", portalId, Path.GetFileName(root))}
    End Function

    Public Function GetVersion(ByVal request As IWebRequest1) As IWebResponseOf_String1 Implements ICoreService.GetVersion
        Check(request.Header)
        Return New IWebResponseOf_String1 With {.Value = "01.00.00"}
    End Function
#End Region

#Region "File manager"
    Public Function AddFolder(ByVal request As AddFolderRequest) As AddFolderResponse Implements IFileManager.AddFolder
        Check(request.Header)
        Directory.CreateDirectory(Path.Combine(PathOf(request.ParentFolderId), request.NewFolderName))
        Return New AddFolderResponse()
    End Function

    Public Function DeleteFiles(ByVal request As DeleteFilesRequest) As IWebResponseOf_String Implements IFileManager.DeleteFiles
        Check(request.Header)
        Dim deleted As Integer = 0
        For Each fileId As Integer In request.FileIds
            If File.Exists(PathOf(fileId)) Then
                File.Delete(PathOf(fileId))
                deleted += 1
            End If
        Next
        Return New IWebResponseOf_String(deleted.ToString())
    End Function

    Public Function GetFilesByFolder(ByVal request As FolderIdRequest) As IWebResponseOf_ListOf_FileInfoDataContract Implements IFileManager.GetFilesByFolder
        Check(request.Header)
        Return New IWebResponseOf_ListOf_FileInfoDataContract(Directory.GetFiles(PathOf(request.FolderID)).OrderBy(Function(f) f).Select(AddressOf FileRecord).ToList())
    End Function

    Public Function GetFileById(ByVal request As FileIdRequest) As IWebResponseOf_FileInfoDataContract Implements IFileManager.GetFileById
        Check(request.Header)
        Return New IWebResponseOf_FileInfoDataContract(FileRecord(PathOf(request.FileId)))
    End Function

    Public Function GetFoldersByParent(ByVal request As FolderIdRequest) As IWebResponseOf_ListOf_FolderInfoDataContract Implements IFileManager.GetFoldersByParent
        Check(request.Header)
        Dim folders As New List(Of FolderInfoDataContract)
        For Each folder As String In Directory.GetDirectories(PathOf(request.FolderID)).OrderBy(Function(f) f)
            folders.Add(New FolderInfoDataContract With {.FolderId = IdOf(folder), .FolderName = Path.GetFileName(folder)})
        Next
        Return New IWebResponseOf_ListOf_FolderInfoDataContract(folders)
    End Function

    Public Function GetMaxRequestLength(ByVal request As IWebRequest) As IWebResponseOf_Int64 Implements IFileManager.GetMaxRequestLength
        Check(request.Header)
        Return New IWebResponseOf_Int64(maxRequestKilobytes)
    End Function

    Public Function GetPortalSpaceUsed(ByVal request As PortalSpaceUsedRequest) As IWebResponseOf_String Implements IFileManager.GetPortalSpaceUsed
        Check(request.Header)
        Dim used As Long = Directory.GetFiles(root, "*", SearchOption.AllDirectories).Sum(Function(f) New FileInfo(f).Length)
        Dim text As String = String.Format("{0} bytes used", used)
        If request.ShowQuota Then text &= String.Format(" of {0} bytes", quotaBytes)
        Return New IWebResponseOf_String(text & ".")
    End Function
#End Region

#Region "File transfer"
    ''' <summary>
    ''' FileName is the client's local path; only its last part names the new file.
    ''' </summary>
    Public Sub UploadFile(ByVal request As UploadFileRequest) Implements IFileTransferManager.UploadFile
        Check(request.Header)
        File.WriteAllBytes(Path.Combine(PathOf(request.FolderId), Path.GetFileName(request.FileName.Replace("\"c, "/"c))), request.Content)
    End Sub

    Public Function DownloadFile(ByVal request As FileIdRequest1) As IWebResponseOf_ArrayOfByte Implements IFileTransferManager.DownloadFile
        Check(request.Header)
        Return New IWebResponseOf_ArrayOfByte(File.ReadAllBytes(PathOf(request.FileId)))
    End Function
#End Region
End Class
