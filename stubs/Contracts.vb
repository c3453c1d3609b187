' Stand-in for the portal's web services: the server side of the three contracts in
' src/IWebCF/Reference.3.vb, with the same namespaces, names and Action strings, and only the
' operations that the program calls. The messages are the program's own IWebCF classes.

Module Namespaces
    Public Const Core As String = "http://webservices.DotNetNuke.com/2007/12/CoreService"
    Public Const FileManager As String = "http://webservices.DotNetNuke.com/2007/12/IWebFileManager"
    Public Const Transfer As String = "http://webservices.DotNetNuke.com/2007/12/IWebFileTransferManager"
End Module

<ServiceContract(Name:="IWebCoreService", Namespace:=Core)>
Public Interface ICoreService
    <OperationContract(Action:=Core & "/IWebCoreService/PortalsOnServer", ReplyAction:=Core & "/IWebCoreService/PortalsOnServerResponse")>
    Function PortalsOnServer(ByVal request As IWebRequest1) As IWebResponseOf_String1

    <OperationContract(Action:=Core & "/IWebCoreService/GetVersion", ReplyAction:=Core & "/IWebCoreService/GetVersionResponse")>
    Function GetVersion(ByVal request As IWebRequest1) As IWebResponseOf_String1
End Interface

<ServiceContract(Name:="IWebFileManager", Namespace:=FileManager)>
Public Interface IFileManager
    <OperationContract(Action:=FileManager & "/IWebFileManager/AddFolder", ReplyAction:=FileManager & "/IWebFileManager/AddFolderResponse")>
    Function AddFolder(ByVal request As AddFolderRequest) As AddFolderResponse

    <OperationContract(Action:=FileManager & "/IWebFileManager/DeleteFiles", ReplyAction:=FileManager & "/IWebFileManager/DeleteFilesResponse")>
    Function DeleteFiles(ByVal request As DeleteFilesRequest) As IWebResponseOf_String

    <OperationContract(Action:=FileManager & "/IWebFileManager/GetFilesByFolder", ReplyAction:=FileManager & "/IWebFileManager/GetFilesByFolderResponse")>
    Function GetFilesByFolder(ByVal request As FolderIdRequest) As IWebResponseOf_ListOf_FileInfoDataContract

    <OperationContract(Action:=FileManager & "/IWebFileManager/GetFileById", ReplyAction:=FileManager & "/IWebFileManager/GetFileByIdResponse")>
    Function GetFileById(ByVal request As FileIdRequest) As IWebResponseOf_FileInfoDataContract

    <OperationContract(Action:=FileManager & "/IWebFileManager/GetFoldersByParent", ReplyAction:=FileManager & "/IWebFileManager/GetFoldersByParentResponse")>
    Function GetFoldersByParent(ByVal request As FolderIdRequest) As IWebResponseOf_ListOf_FolderInfoDataContract

    <OperationContract(Action:=FileManager & "/IWebFileManager/GetMaxRequestLength", ReplyAction:=FileManager & "/IWebFileManager/GetMaxRequestLengthResponse")>
    Function GetMaxRequestLength(ByVal request As IWebRequest) As IWebResponseOf_Int64

    <OperationContract(Action:=FileManager & "/IWebFileManager/GetPortalSpaceUsed", ReplyAction:=FileManager & "/IWebFileManager/GetPortalSpaceUsedResponse")>
    Function GetPortalSpaceUsed(ByVal request As PortalSpaceUsedRequest) As IWebResponseOf_String
End Interface

<ServiceContract(Name:="IWebFileTransferManager", Namespace:=Transfer)>
Public Interface IFileTransferManager
    <OperationContract(IsOneWay:=True, Action:="UploadFile")>
    Sub UploadFile(ByVal request As UploadFileRequest)

    <OperationContract(Action:="DownloadFile", ReplyAction:=Transfer & "/IWebFileTransferManager/DownloadFileResponse")>
    Function DownloadFile(ByVal request As FileIdRequest1) As IWebResponseOf_ArrayOfByte
End Interface
