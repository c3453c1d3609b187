Imports ValdeLia.IWebCF

''' <summary>
''' Each method makes blocking service calls on the calling thread and raises its events on that
''' thread too. Service errors are caught and reported through HasError and Status, and every
''' method ends by raising its completion event. Each call gets its own proxy, which Using
''' disposes.
''' </summary>
Public Class FileController
#Region "Events"
    ''' <summary>
    ''' Raised when a request to create a new folder is finished.
    ''' </summary>
    ''' <remarks></remarks>
    Friend Event FolderCreated As EventHandler(Of NewFolderEventArgs)

    ''' <summary>
    ''' Raised when a request to delete files is being called prior to deleting the files.
    ''' </summary>
    ''' <remarks></remarks>
    Friend Event FilesDeleting As EventHandler(Of DeleteFilesEventArgs)

    ''' <summary>
    ''' Raised when a request to delete files is finished.
    ''' </summary>
    ''' <remarks></remarks>
    Friend Event FilesDeleted As EventHandler(Of DeleteFilesEventArgs)

    ''' <summary>
    ''' Raised when a file's information is returned.
    ''' </summary>
    ''' <remarks></remarks>
    Friend Event FileInfoReceived As EventHandler(Of GetFileInfoEventArgs)

    ''' <summary>
    ''' Raised when a file is finished downloading.
    ''' </summary>
    ''' <remarks></remarks>
    Friend Event FileDownloaded As EventHandler(Of DownloadFileEventArgs)

    ''' <summary>
    ''' Raised prior to a file download starting.
    ''' </summary>
    ''' <remarks></remarks>
    Friend Event FileDownloading As EventHandler(Of DownloadFileEventArgs)

    ''' <summary>
    ''' Raised when a file has finished uploading.
    ''' </summary>
    ''' <remarks></remarks>
    Friend Event FileUploaded As EventHandler(Of FileTransferEventArgs)

    ''' <summary>
    ''' Raised prior to a file upload starting.
    ''' </summary>
    ''' <remarks></remarks>
    Friend Event FileUploading As EventHandler(Of FileTransferEventArgs)

    ''' <summary>
    ''' Raised when a list of folders has been returned.
    ''' </summary>
    ''' <remarks></remarks>
    Friend Event FolderListReceived As EventHandler(Of GetFoldersEventArgs)

    ''' <summary>
    ''' Raised when a list of files has been returned.
    ''' </summary>
    ''' <remarks></remarks>
    Friend Event FileListReceived As EventHandler(Of GetFilesEventArgs)

#End Region

#Region "Methods"
    ''' <summary>
    ''' Begins a background operation to add a new folder.That raises the FolderCreated event.
    ''' </summary>
    ''' <param name="args"></param>
    ''' <remarks></remarks>
    Friend Sub AddNewFolderAsync(ByVal args As NewFolderEventArgs)
        Try

            Using proxy As WebFileManagerClient = ProxyFactory.GetProxy(Of WebFileManagerClient)("VallaNiaFileManager")
                ' FolderId holds the parent folder id passed to the NewFolderEventArgs
                ' constructor.
                proxy.AddFolder(args.Header, args.NewFolderName, args.FolderId)
            End Using
            ' This replaces the "{0} created." default from NewFolderEventArgs.Status.
            args.Status = args.NewFolderName & " was created."
        Catch ex As Exception
            args.HasError = True
            args.Status = ex.Message
        End Try

        ' This is raised after the Try, so FolderCreated fires on success and failure alike.
        ' HasError tells the two apart.
        RaiseEvent FolderCreated(Me, args)
    End Sub

    ''' <summary>
    ''' Deletes the files asynchronously.Raising the FilesDeleting and FIlesDeleted Events.
    ''' </summary>
    ''' <param name="args"></param>
    Friend Sub DeleteFilesAsync(ByVal args As DeleteFilesEventArgs)
        Try
            ' This is raised inside the Try, so an exception from a FilesDeleting handler is
            ' reported through FilesDeleted instead of reaching the caller. No status is set
            ' yet, so Status returns the default count text: for ids {3, 7, 9}, handlers read
            ' "3 files deleted." here.
            RaiseEvent FilesDeleting(Me, args)

            Using proxy As WebFileManagerClient = ProxyFactory.GetProxy(Of WebFileManagerClient)("VallaNiaFileManager")
                ' The count in the message comes from the server's reply, not from
                ' FileIds.Length. The array is copied into a new list because the proxy takes
                ' a List. A null FileIds throws here and is reported as an error.
                args.Status = String.Format("{0} files deleted.", _
                            proxy.DeleteFiles(args.Header, New List(Of Integer)(args.FileIds)))
            End Using
            args.HasError = False
        Catch ex As Exception
            args.HasError = True
            args.Status = ex.Message
        End Try

        RaiseEvent FilesDeleted(Me, args)
    End Sub

    ''' <summary>
    ''' Downloads the file asynchronously.Raising the FileDownloading and FileDownloaded Events.
    ''' </summary>
    ''' <param name="args"></param>
    ''' <remarks></remarks>
    Friend Sub DownloadFileAsync(ByVal args As DownloadFileEventArgs)
        args.Status = String.Format("Downloading {0}", args.FileName)
        ' FileDownloading is raised outside the Try. An exception from one of its handlers
        ' reaches the caller, and FileDownloaded is then not raised.
        RaiseEvent FileDownloading(Me, args)
        Try
            Dim data As Byte()

            Using proxy As WebFileTransferManagerClient = ProxyFactory.GetProxy(Of WebFileTransferManagerClient)("VallaNiaFileTransferManager")
                data = proxy.DownloadFile(args.Header, args.FileId)
                ' A null reply writes nothing and is reported as an error, so any existing file
                ' at FileName stays as it was.
                If Not data Is Nothing Then
                    ' WriteAllBytes needs the target directory to exist. CreateDirectory does
                    ' nothing if it already does.
                    IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(args.FileName))
                    ' An existing file at this path is overwritten.
                    IO.File.WriteAllBytes(args.FileName, data)
                Else
                    Throw New IO.InvalidDataException("No data was returned for " & args.FileName)
                End If
            End Using

            args.Status = "File saved to " & args.FileName
            args.HasError = False
        Catch ex As Exception
            args.Status = ex.Message
            args.HasError = True
        End Try

        RaiseEvent FileDownloaded(Me, args)
    End Sub

    ''' <summary>
    ''' Begins a background operation to get a list of files in a folder. 
    ''' Raises the FileListReceived event.
    ''' </summary>
    ''' <param name="args"></param>
    ''' <remarks></remarks>
    Friend Sub GetFileListAsync(ByVal args As GetFilesEventArgs)
        Try
            Using proxy As WebFileManagerClient = ProxyFactory.GetProxy(Of WebFileManagerClient)()
                args.Files = proxy.GetFilesByFolder(args.Header, args.FolderId)
                ' GetPortalSpaceUsed is a second service call. If it throws, the catch
                ' replaces the list already received with an empty one, so handlers see zero
                ' files and HasError set.
                args.Status = String.Format("{0} Files. {1}", args.Files.Count, proxy.GetPortalSpaceUsed(args.Header, True))
            End Using
            args.HasError = False
        Catch ex As Exception
            args.HasError = True
            args.Status = ex.Message
            ' Handlers can always enumerate Files without a null check, even after an error.
            args.Files = New List(Of FileInfoDataContract)
        End Try


        RaiseEvent FileListReceived(Me, args)
    End Sub

    ''' <summary>
    ''' Begins a background operation to get a list of folders. 
    ''' Raises the FolderListReceived event.
    ''' </summary>
    ''' <param name="args"></param>
    ''' <remarks></remarks>
    Friend Sub GetFolderListAsync(ByVal args As GetFoldersEventArgs)
        Try
            Using proxy As WebFileManagerClient = ProxyFactory.GetProxy(Of WebFileManagerClient)("VallaNiaFileManager")
                args.Folders = proxy.GetFoldersByParent(args.Header, args.FolderId)
                args.Status = String.Format("{0} subfolders. {1}", args.Folders.Count, proxy.GetPortalSpaceUsed(args.Header, True))
                args.HasError = False
            End Using
        Catch ex As Exception
            args.HasError = True
            args.Status = ex.Message
            ' As with files, a failure in either call leaves Folders as an empty list, never
            ' Nothing.
            args.Folders = New List(Of FolderInfoDataContract)
        End Try

        RaiseEvent FolderListReceived(Me, args)
    End Sub

    ''' <summary>
    ''' Begins a background operation to get information for a the passed in file Id. 
    ''' Raises the FileInfoReceived event.
    ''' </summary>
    ''' <param name="args"></param>
    ''' <remarks></remarks>
    Friend Sub GetFileInfoAsync(ByVal args As GetFileInfoEventArgs)
        Try
            Using proxy As WebFileManagerClient = ProxyFactory.GetProxy(Of WebFileManagerClient)("VallaNiaFileManager")
                args.File = proxy.GetFileById(args.Header, args.FileId)
            End Using
        Catch ex As Exception
            ' On error File is an empty contract, never Nothing. On success HasError stays
            ' False and Status stays String.Empty, because this class does not override
            ' Status.
            args.File = New FileInfoDataContract
            args.HasError = True
            args.Status = ex.Message
        End Try

        RaiseEvent FileInfoReceived(Me, args)
    End Sub

    ''' <summary>
    ''' Begins upload of file asynhrnously.Raises the FileUploaded,Uploading events.
    ''' </summary>
    ''' <param name="args"></param>
    ''' <remarks></remarks>
    Friend Sub UploadFileAsync(ByVal args As FileTransferEventArgs)
        args.Status = String.Format("Uploading {0}", args.FileName)
        ' FileUploading is raised outside the Try. An exception from one of its handlers
        ' reaches the caller, and FileUploaded is then not raised. Handlers see the
        ' "Uploading" text set just before.
        RaiseEvent FileUploading(Me, args)
        Try
            Using stream As New IO.FileStream(args.FileName, IO.FileMode.Open, IO.FileAccess.Read)
                Dim size As Long

                Using maxClient As WebFileManagerClient = ProxyFactory.GetProxy(Of WebFileManagerClient)("VallaNiaFileManager")
                    size = maxClient.GetMaxRequestLength(args.Header)

                    ' The limit is compared in kilobytes, and / gives a fractional result. With
                    ' size 4096 the limit is 4,194,304 bytes, so a 4,194,305-byte file gives
                    ' 4096.001 and is rejected before anything is read or sent.
                    If New IO.FileInfo(args.FileName).Length / 1024 > size Then
                        ' The same kilobyte figure is shown in megabytes, so 4096 prints as
                        ' "4.00MB" and 3000 as "2.93MB". This branch makes no upload call, and
                        ' FileUploaded is still raised with HasError set.
                        args.Status = "File too large maximum request length is: " & (size / 1024).ToString("0.00") & "MB"
                        args.HasError = True
                    Else

                        ' The whole file is read into memory. ReadAllBytes throws IOException for
                        ' files of 2 GB or more, and the general handler reports it.
                        Dim data As Byte() = IO.File.ReadAllBytes(args.FileName)


                        Using uploadClient As WebFileTransferManagerClient = ProxyFactory.GetProxy(Of WebFileTransferManagerClient)("VallaNiaFileTransferManager")
                            ' FolderId here is the target folder given to the
                            ' FileTransferEventArgs constructor.
                            uploadClient.UploadFile(args.FileName, args.FolderId, args.Header, data)
                        End Using

                        args.HasError = False
                        args.Status = String.Format("{0} Uploaded.", args.FileName)
                    End If
                End Using
            End Using
        Catch ex As Net.WebException
            ' This handler must stay ahead of the general Exception handler, because the first
            ' matching Catch wins. It is the only path that writes to the application log.
            Select Case ex.Status
                ' ProtocolError covers any HTTP error status, so the message only says the
                ' file may have exceeded the limit.
                Case Net.WebExceptionStatus.ProtocolError, _
                    Net.WebExceptionStatus.MessageLengthLimitExceeded
                    args.Status = String.Format("File {0} may have exceeded the maxium request length.", args.FileName)
                Case Net.WebExceptionStatus.SecureChannelFailure
                    args.Status = "Could not establish SSL connection."
                Case Net.WebExceptionStatus.Timeout
                    args.Status = String.Format("The request for file {0} has timed out.", args.FileName)
                Case Net.WebExceptionStatus.ConnectionClosed
                    args.Status = "Connection closed."
                Case Else
                    args.Status = ex.Status.ToString
            End Select
            args.HasError = True
            My.Application.Log.WriteException(ex, TraceEventType.Error, "During uploading of " & args.FileName)
        Catch ex As Exception
            args.HasError = True
            args.Status = ex.Message
        End Try
        RaiseEvent FileUploaded(Me, args)

    End Sub
#End Region

End Class

''' <summary>
''' This is the base for all request arguments. A request fills in Status and HasError before
''' handing the instance to its completion event.
''' </summary>
Public Class FileManagerEventArgs
    Inherits EventArgs

    ''' <summary>
    ''' The parameterless constructor keeps this default instance. The other constructor
    ''' replaces it with whatever is passed, including Nothing.
    ''' </summary>
    Private headerField As New IWebAuthenticationHeader
    ''' <summary>
    ''' This field is protected so subclass constructors can set it behind the read-only
    ''' FolderId. It stays -1 for DeleteFilesEventArgs and DownloadFileEventArgs, which never
    ''' set it.
    ''' </summary>
    Protected folderIdField As Integer = -1
    Private statusField As String = String.Empty
    Private hasErrorField As Boolean = False

    Public Sub New()

    End Sub

    Public Sub New(ByVal header As IWebAuthenticationHeader)
        Me.Header = header
    End Sub

    ''' <summary>
    ''' Gets the header field.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Header() As IWebAuthenticationHeader
        Get
            Return Me.headerField
        End Get
        Set(ByVal value As IWebAuthenticationHeader)
            Me.headerField = value
        End Set
    End Property

    ''' <summary>
    ''' Gets the FolderId.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property FolderId() As Integer
        Get
            Return Me.folderIdField
        End Get
    End Property

    ''' <summary>
    ''' Contains the status message.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overridable Property Status() As String
        Get
            Return Me.statusField
        End Get
        Set(ByVal value As String)
            Me.statusField = value
        End Set
    End Property

    ''' <summary>
    '''Gets or sets whether this instance has error.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property HasError() As Boolean
        Get
            Return Me.hasErrorField
        End Get
        Set(ByVal value As Boolean)
            Me.hasErrorField = value
        End Set
    End Property
End Class

Friend Class DeleteFilesEventArgs
    Inherits FileManagerEventArgs

    ''' <summary>
    ''' Filename holder for deletions.
    ''' </summary>
    ''' <remarks></remarks>
    Private fileNameField As String = String.Empty

    ''' <summary>
    ''' File list holder.
    ''' </summary>
    ''' <remarks></remarks>
    Private fileIdsField() As Integer

    ''' <summary>
    ''' Constructor that creates a new instance of a DeleteFilesEventsArgs.
    ''' </summary>
    ''' <param name="header"></param>
    ''' <param name="fileIds"></param>
    ''' <remarks></remarks>
    Public Sub New(ByVal header As IWebAuthenticationHeader, ByVal fileIds() As Integer)
        Me.Header = header
        Me.fileIdsField = fileIds
        ' With the status empty, the Status getter falls back to the count of FileIds.
        MyBase.Status = String.Empty
    End Sub

    ''' <summary>
    ''' Gets the FileIds.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property FileIds() As Integer()
        Get
            Return Me.fileIdsField
        End Get
    End Property

    ''' <summary>
    ''' Gets or Sets the Status.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides Property Status() As String
        Get
            ' While no status has been set, this requires fileIds to be non-null.
            If String.IsNullOrEmpty(MyBase.Status) Then
                Return String.Format("{0} files deleted.", Me.fileIdsField.Length)
            Else
                Return MyBase.Status
            End If
        End Get
        Set(ByVal value As String)
            MyBase.Status = value
        End Set
    End Property
End Class

Friend Class FileTransferEventArgs
    Inherits FileManagerEventArgs

    Private fileNameField As String = String.Empty

    Public Sub New(ByVal header As IWebAuthenticationHeader, ByVal folderId As Integer, ByVal fileName As String)
        Me.Header = header
        Me.folderIdField = folderId
        Me.fileNameField = fileName
    End Sub

    Public ReadOnly Property FileName() As String
        Get
            Return Me.fileNameField
        End Get
    End Property

    ''' <summary>
    ''' Gets or sets the Status.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides Property Status() As String
        Get
            If String.IsNullOrEmpty(MyBase.Status) Then
                Return String.Format("{0} transfered.", Me.FileName)
            Else
                Return MyBase.Status
            End If
        End Get
        Set(ByVal value As String)
            MyBase.Status = value
        End Set
    End Property
End Class

Friend Class DownloadFileEventArgs
    Inherits FileManagerEventArgs

    Private fileNameField As String = String.Empty
    Private fileIdField As Integer = -1

    Public Sub New(ByVal header As IWebAuthenticationHeader, ByVal fileId As Integer, ByVal fileName As String)
        Me.Header = header
        Me.fileIdField = fileId
        Me.fileNameField = fileName
    End Sub

    Public ReadOnly Property FileId() As Integer
        Get
            Return Me.fileIdField
        End Get
    End Property

    Public ReadOnly Property FileName() As String
        Get
            Return Me.fileNameField
        End Get
    End Property


    ''' <summary>
    ''' Gets or sets the status, if empty then returns a default message.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides Property Status() As String
        Get
            If String.IsNullOrEmpty(MyBase.Status) Then
                Return String.Format("{0} downloaded.", Me.FileName)
            Else
                Return MyBase.Status
            End If
        End Get
        Set(ByVal value As String)
            MyBase.Status = value
        End Set
    End Property
End Class

''' <summary>
''' Event Args holder for get file info methods.
''' </summary>
''' <remarks></remarks>
Public Class GetFileInfoEventArgs
    Inherits FileManagerEventArgs

    Private fileField As FileInfoDataContract
    Private fileIdField As Integer = -1

    ''' <summary>
    ''' Constructor that creates a new instance of a GetFileInfoEventArgs.
    ''' </summary>
    ''' <param name="header"></param>
    ''' <param name="folderId"></param>
    ''' <param name="fileId"></param>
    ''' <remarks></remarks>
    Public Sub New(ByVal header As IWebAuthenticationHeader, ByVal folderId As Integer, ByVal fileId As Integer)
        Me.Header = header
        Me.folderIdField = folderId
        Me.fileIdField = fileId
    End Sub

    ''' <summary>
    ''' Gets or set the File.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property File() As FileInfoDataContract
        Get
            Return Me.fileField
        End Get
        Set(ByVal value As FileInfoDataContract)
            Me.fileField = value
        End Set
    End Property

    Public ReadOnly Property FileId() As Integer
        Get
            Return Me.fileIdField
        End Get
    End Property
End Class

''' <summary>
''' EventArgs used for event trnasfers when getting a list of files.
''' </summary>
''' <remarks></remarks>
Public Class GetFilesEventArgs
    Inherits FileManagerEventArgs
    ''' <summary>
    ''' This stays Nothing until GetFileListAsync assigns it.
    ''' </summary>
    Private filesField As List(Of FileInfoDataContract)

    ''' <summary>
    ''' Constructor that create a new instance of a GetFilesEventsArgs.
    ''' </summary>
    ''' <param name="header"></param>
    ''' <param name="folderId"></param>
    ''' <remarks></remarks>
    Public Sub New(ByVal header As IWebAuthenticationHeader, ByVal folderId As Integer)
        folderIdField = folderId
        Me.Header = header
    End Sub

    ''' <summary>
    ''' Gets or sets the File list property.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Files() As List(Of FileInfoDataContract)
        Get
            Return Me.filesField
        End Get
        Set(ByVal value As List(Of FileInfoDataContract))
            Me.filesField = value
        End Set
    End Property
End Class


Public Class GetFoldersEventArgs
    Inherits FileManagerEventArgs

    ''' <summary>
    ''' This stays Nothing until GetFolderListAsync assigns it.
    ''' </summary>
    Private foldersField As List(Of FolderInfoDataContract)

    ''' <summary>
    ''' Creates a new instance of a GetFoldersEventsArgs.
    ''' </summary>
    ''' <param name="header"></param>
    ''' <param name="folderId"></param>
    ''' <remarks></remarks>
    Public Sub New(ByVal header As IWebAuthenticationHeader, ByVal folderId As Integer)
        Me.Header = header
        folderIdField = folderId
    End Sub

    ''' <summary>
    ''' Gets or sets the Folder list property.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Folders() As List(Of FolderInfoDataContract)
        Get
            Return Me.foldersField
        End Get

        Set(ByVal value As List(Of FolderInfoDataContract))
            Me.foldersField = value
        End Set
    End Property
End Class


Public Class NewFolderEventArgs
    Inherits FileManagerEventArgs
    Private newFolderNameField As String

    ''' <summary>
    ''' Creates a new instance of a NewFolderEventArgs.
    ''' </summary>
    ''' <param name="header"></param>
    ''' <param name="parentFolderId"></param>
    ''' <param name="newFolderName"></param>
    ''' <remarks></remarks>
    Public Sub New(ByVal header As IWebAuthenticationHeader, _
        ByVal parentFolderId As Integer, ByVal newFolderName As String)
        Me.Header = header
        ' The inherited FolderId is the parent of the folder to be created.
        Me.folderIdField = parentFolderId
        Me.newFolderNameField = newFolderName
    End Sub


    ''' <summary>
    '''  Gets new folder name property.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property NewFolderName() As String
        Get
            Return Me.newFolderNameField
        End Get
    End Property

    ''' <summary>
    ''' Gets or sets the status, 
    ''' If the value is empty, return a default value.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides Property Status() As String
        Get
            If String.IsNullOrEmpty(MyBase.Status) Then
                Return String.Format("{0} created.", Me.NewFolderName)
            Else
                Return MyBase.Status
            End If
        End Get
        Set(ByVal value As String)
            MyBase.Status = value
        End Set
    End Property
End Class
