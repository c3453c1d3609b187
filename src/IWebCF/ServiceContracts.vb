' Declares the client-side WCF contracts for three remote services: a core service, a file and
' folder manager, and a file transfer service. Each operation appears as a blocking method and as
' a Begin/End pair marked AsyncPattern. Both forms share one Action, so callers can pick blocking
' or callback style for the same message exchange. Requests and replies are typed message classes.
' A proxy or channel built on one of these interfaces turns each call into a SOAP message
' addressed by its Action, so namespaces and action strings must match the server exactly or calls
' won't dispatch.
Namespace IWebCF
    
    ''' <summary>
    ''' The Namespace value becomes the XML namespace of this contract's messages. ConfigurationName
    ''' is the name an endpoint's contract entry in configuration must use to bind this interface to
    ''' an address and binding. Changing either one without matching the server or the config breaks
    ''' the connection.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/CoreService", ConfigurationName:="IWebCF.IWebCoreService")>  _
    Public Interface IWebCoreService
        
        ''' <summary>
        ''' Blocking form: the calling thread waits until a reply carrying ReplyAction arrives, then
        ''' gets it deserialized as IWebResponseOf_String1. Transport errors and service faults
        ''' surface as exceptions thrown from this call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://webservices.DotNetNuke.com/2007/12/CoreService/IWebCoreService/PortalsOnServer", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/CoreService/IWebCoreService/PortalsOnServerResponse")>  _
        Function PortalsOnServer(ByVal request As IWebRequest1) As IWebResponseOf_String1
        
        ''' <summary>
        ''' AsyncPattern marks the Begin half of an asynchronous pair. It sends the same message as
        ''' PortalsOnServer and returns at once. When the reply arrives it invokes callback with the
        ''' IAsyncResult, whose AsyncState is the asyncState passed here.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://webservices.DotNetNuke.com/2007/12/CoreService/IWebCoreService/PortalsOnServer", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/CoreService/IWebCoreService/PortalsOnServerResponse")>  _
        Function BeginPortalsOnServer(ByVal request As IWebRequest1, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' No attribute is needed here: WCF pairs an End method with its Begin method by name. Call
        ''' it once with the IAsyncResult from BeginPortalsOnServer to obtain the response. It
        ''' blocks if the reply hasn't arrived yet and rethrows any error raised during the call.
        ''' </summary>
        Function EndPortalsOnServer(ByVal result As System.IAsyncResult) As IWebResponseOf_String1
        
        ''' <summary>
        ''' The action strings are split with &amp; purely for line length; the concatenated value
        ''' is one URI ending in GetVersionResponse. An extra space or character at the join would
        ''' change the ReplyAction, and replies would no longer match this operation.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://webservices.DotNetNuke.com/2007/12/CoreService/IWebCoreService/GetVersion", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/CoreService/IWebCoreService/GetVersionRespons"& _ 
            "e")>  _
        Function GetVersion(ByVal request As IWebRequest1) As IWebResponseOf_String1
        
        ''' <summary>
        ''' Each Begin method repeats the Action and ReplyAction of its blocking twin character for
        ''' character, so both calling styles reach the same server operation and accept the same
        ''' reply.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://webservices.DotNetNuke.com/2007/12/CoreService/IWebCoreService/GetVersion", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/CoreService/IWebCoreService/GetVersionRespons"& _ 
            "e")>  _
        Function BeginGetVersion(ByVal request As IWebRequest1, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetVersion(ByVal result As System.IAsyncResult) As IWebResponseOf_String1
        
        ''' <summary>
        ''' EncryptData and UnEncryptData take the same EncryptionRequest type and return the same
        ''' string response type. Only their Action values tell the server which of the two to run,
        ''' so swapping the action strings would silently reverse the operation.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://webservices.DotNetNuke.com/2007/12/CoreService/IWebCoreService/EncryptData", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/CoreService/IWebCoreService/EncryptDataRespon"& _ 
            "se")>  _
        Function EncryptData(ByVal request As EncryptionRequest) As IWebResponseOf_String1
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://webservices.DotNetNuke.com/2007/12/CoreService/IWebCoreService/EncryptData", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/CoreService/IWebCoreService/EncryptDataRespon"& _ 
            "se")>  _
        Function BeginEncryptData(ByVal request As EncryptionRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndEncryptData(ByVal result As System.IAsyncResult) As IWebResponseOf_String1
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://webservices.DotNetNuke.com/2007/12/CoreService/IWebCoreService/UnEncryptData", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/CoreService/IWebCoreService/UnEncryptDataRespon"& _ 
            "se")>  _
        Function UnEncryptData(ByVal request As EncryptionRequest) As IWebResponseOf_String1
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://webservices.DotNetNuke.com/2007/12/CoreService/IWebCoreService/UnEncryptData", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/CoreService/IWebCoreService/UnEncryptDataRespon"& _ 
            "se")>  _
        Function BeginUnEncryptData(ByVal request As EncryptionRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndUnEncryptData(ByVal result As System.IAsyncResult) As IWebResponseOf_String1
        
        ''' <summary>
        ''' GetUser is the only core operation whose reply is a structured type,
        ''' IWebResponseOf_UserInfoDataContract; every other core operation answers with
        ''' IWebResponseOf_String1. It is also the only one that takes IWebRequestOf_String rather
        ''' than IWebRequest1 or a dedicated request class.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://webservices.DotNetNuke.com/2007/12/CoreService/IWebCoreService/GetUser", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/CoreService/IWebCoreService/GetUserRespons"& _ 
            "e")>  _
        Function GetUser(ByVal request As IWebRequestOf_String) As IWebResponseOf_UserInfoDataContract
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://webservices.DotNetNuke.com/2007/12/CoreService/IWebCoreService/GetUser", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/CoreService/IWebCoreService/GetUserRespons"& _ 
            "e")>  _
        Function BeginGetUser(ByVal request As IWebRequestOf_String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetUser(ByVal result As System.IAsyncResult) As IWebResponseOf_UserInfoDataContract
        
        ''' <summary>
        ''' CreateUser sends a dedicated CreateUserRequest but gets back only the shared string
        ''' response type, so any outcome of the creation reaches the caller as text inside
        ''' IWebResponseOf_String1.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://webservices.DotNetNuke.com/2007/12/CoreService/IWebCoreService/CreateUser", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/CoreService/IWebCoreService/CreateUserRespo"& _ 
            "nse")>  _
        Function CreateUser(ByVal request As CreateUserRequest) As IWebResponseOf_String1
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://webservices.DotNetNuke.com/2007/12/CoreService/IWebCoreService/CreateUser", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/CoreService/IWebCoreService/CreateUserRespo"& _ 
            "nse")>  _
        Function BeginCreateUser(ByVal request As CreateUserRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndCreateUser(ByVal result As System.IAsyncResult) As IWebResponseOf_String1
    End Interface
    
    ''' <summary>
    ''' A separate contract with its own XML namespace. Its action URIs follow namespace, then
    ''' contract name, then operation, which is why IWebFileManager appears twice in each path. It
    ''' uses IWebRequest and IWebResponseOf_String, which are types distinct from the core service's
    ''' IWebRequest1 and IWebResponseOf_String1 and are not interchangeable with them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", ConfigurationName:="IWebCF.IWebFileManager")>  _
    Public Interface IWebFileManager
        
        ''' <summary>
        ''' AddFolder is the only file-manager operation that replies with its own AddFolderResponse
        ''' class; every other operation here returns one of the IWebResponseOf_ wrapper types.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/AddFolder", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/AddFolderR"& _ 
            "esponse")>  _
        Function AddFolder(ByVal request As AddFolderRequest) As AddFolderResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/AddFolder", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/AddFolderR"& _ 
            "esponse")>  _
        Function BeginAddFolder(ByVal request As AddFolderRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndAddFolder(ByVal result As System.IAsyncResult) As AddFolderResponse
        
        ''' <summary>
        ''' CopyFile and DeleteFiles each have a dedicated request class but reply with the plain
        ''' IWebResponseOf_String, so their results arrive as text.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/CopyFile", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/CopyFileRespo"& _ 
            "nse")>  _
        Function CopyFile(ByVal request As CopyFileRequest) As IWebResponseOf_String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/CopyFile", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/CopyFileRespo"& _ 
            "nse")>  _
        Function BeginCopyFile(ByVal request As CopyFileRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndCopyFile(ByVal result As System.IAsyncResult) As IWebResponseOf_String
        
        ''' <summary>
        ''' FolderIdRequest is shared by four operations: DefaultProtectedFolders, GetFilesByFolder,
        ''' GetFoldersByParent and GetFolderById. A change to that request type affects all four.
        ''' This one replies with a Boolean wrapper.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/DefaultProtectedFolders", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/DefaultProtec"& _ 
            "tedFoldersResponse")>  _
        Function DefaultProtectedFolders(ByVal request As FolderIdRequest) As IWebResponseOf_Boolean
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/DefaultProtectedFolders", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/DefaultProtec"& _ 
            "tedFoldersResponse")>  _
        Function BeginDefaultProtectedFolders(ByVal request As FolderIdRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndDefaultProtectedFolders(ByVal result As System.IAsyncResult) As IWebResponseOf_Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/DeleteFiles", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/DeleteFilesR"& _ 
            "esponse")>  _
        Function DeleteFiles(ByVal request As DeleteFilesRequest) As IWebResponseOf_String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/DeleteFiles", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/DeleteFilesR"& _ 
            "esponse")>  _
        Function BeginDeleteFiles(ByVal request As DeleteFilesRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndDeleteFiles(ByVal result As System.IAsyncResult) As IWebResponseOf_String
        
        ''' <summary>
        ''' The list-returning operations deliver their whole result set in one reply message, so a
        ''' folder with many entries produces a correspondingly large response.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetFilesByFolder", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetFilesByFol"& _ 
            "derResponse")>  _
        Function GetFilesByFolder(ByVal request As FolderIdRequest) As IWebResponseOf_ListOf_FileInfoDataContract
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetFilesByFolder", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetFilesByFol"& _ 
            "derResponse")>  _
        Function BeginGetFilesByFolder(ByVal request As FolderIdRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetFilesByFolder(ByVal result As System.IAsyncResult) As IWebResponseOf_ListOf_FileInfoDataContract
        
        ''' <summary>
        ''' GetFileById takes FileIdRequest, which is a different type from the FileIdRequest1 used
        ''' by DownloadFile in the transfer contract. Values must be built separately for each
        ''' contract.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetFileById", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetFileByIdRes"& _ 
            "ponse")>  _
        Function GetFileById(ByVal request As FileIdRequest) As IWebResponseOf_FileInfoDataContract
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetFileById", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetFileByIdRes"& _ 
            "ponse")>  _
        Function BeginGetFileById(ByVal request As FileIdRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetFileById(ByVal result As System.IAsyncResult) As IWebResponseOf_FileInfoDataContract
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetFoldersByParent", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetFolders"& _ 
            "ByParentResponse")>  _
        Function GetFoldersByParent(ByVal request As FolderIdRequest) As IWebResponseOf_ListOf_FolderInfoDataContract
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetFoldersByParent", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetFolders"& _ 
            "ByParentResponse")>  _
        Function BeginGetFoldersByParent(ByVal request As FolderIdRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetFoldersByParent(ByVal result As System.IAsyncResult) As IWebResponseOf_ListOf_FolderInfoDataContract
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetFolderById", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetFolderByI"& _ 
            "dResponse")>  _
        Function GetFolderById(ByVal request As FolderIdRequest) As IWebResponseOf_FolderInfoDataContract
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetFolderById", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetFolderByI"& _ 
            "dResponse")>  _
        Function BeginGetFolderById(ByVal request As FolderIdRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetFolderById(ByVal result As System.IAsyncResult) As IWebResponseOf_FolderInfoDataContract
        
        ''' <summary>
        ''' GetMaxRequestLength and GetPortalRootFolders take the bare IWebRequest with no id. The
        ''' length comes back as an Int64, so callers storing it in an Integer can overflow on
        ''' values above Int32.MaxValue.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetMaxRequestLength", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetMaxRequ"& _ 
            "estLengthResponse")>  _
        Function GetMaxRequestLength(ByVal request As IWebRequest) As IWebResponseOf_Int64
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetMaxRequestLength", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetMaxRequ"& _ 
            "estLengthResponse")>  _
        Function BeginGetMaxRequestLength(ByVal request As IWebRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetMaxRequestLength(ByVal result As System.IAsyncResult) As IWebResponseOf_Int64
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetPortalRootFolders", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetPortal"& _ 
            "RootFoldersResponse")>  _
        Function GetPortalRootFolders(ByVal request As IWebRequest) As IWebResponseOf_ListOf_FolderInfoDataContract
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetPortalRootFolders", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetPortal"& _ 
            "RootFoldersResponse")>  _
        Function BeginGetPortalRootFolders(ByVal request As IWebRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetPortalRootFolders(ByVal result As System.IAsyncResult) As IWebResponseOf_ListOf_FolderInfoDataContract
        
        ''' <summary>
        ''' GetPortalSpaceUsed replies with a string rather than a number, so callers must parse the
        ''' text before doing any arithmetic on it.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetPortalSpaceUsed", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetPortal"& _ 
            "SpaceUsedResponse")>  _
        Function GetPortalSpaceUsed(ByVal request As PortalSpaceUsedRequest) As IWebResponseOf_String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetPortalSpaceUsed", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetPortal"& _ 
            "SpaceUsedResponse")>  _
        Function BeginGetPortalSpaceUsed(ByVal request As PortalSpaceUsedRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetPortalSpaceUsed(ByVal result As System.IAsyncResult) As IWebResponseOf_String
    End Interface
    
    ''' <summary>
    ''' In this contract the request Action values are bare words ("UploadFile", "DownloadFile")
    ''' rather than namespaced URIs, so the server must declare the same literal actions. The
    ''' DownloadFile reply still uses the full namespaced ReplyAction.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileTransferManager", ConfigurationName:="IWebCF.IWebFileTransferManager")>  _
    Public Interface IWebFileTransferManager
        
        ''' <summary>
        ''' One-way: the client returns as soon as the message is handed to the channel, and there
        ''' is no reply, hence no ReplyAction. Returning without an exception only means the send
        ''' succeeded; errors while the server processes the upload are not reported back through
        ''' this call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(IsOneWay:=true, Action:="UploadFile")>  _
        Sub UploadFile(ByVal request As UploadFileRequest)
        
        ''' <summary>
        ''' The asynchronous form keeps IsOneWay, so its completion also signals only that the send
        ''' finished, not that the upload was stored.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(IsOneWay:=true, AsyncPattern:=true, Action:="UploadFile")>  _
        Function BeginUploadFile(ByVal request As UploadFileRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' This is a Sub because a one-way operation has no result. It still must be called with
        ''' the IAsyncResult from BeginUploadFile to complete the send and observe any send-side
        ''' exception.
        ''' </summary>
        Sub EndUploadFile(ByVal result As System.IAsyncResult)
        
        ''' <summary>
        ''' DownloadFile is two-way even though its request action is a bare word: the reply must
        ''' carry the namespaced ReplyAction. The file content comes back as a byte array inside
        ''' IWebResponseOf_ArrayOfByte, so the whole file is held in memory as one array.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="DownloadFile", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileTransferManager/IWebFileTransferMana"& _ 
            "ger/DownloadFileResponse")>  _
        Function DownloadFile(ByVal request As FileIdRequest1) As IWebResponseOf_ArrayOfByte
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="DownloadFile", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileTransferManager/IWebFileTransferMana"& _ 
            "ger/DownloadFileResponse")>  _
        Function BeginDownloadFile(ByVal request As FileIdRequest1, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Returns the byte-array response for the matching BeginDownloadFile call. Call it once
        ''' per IAsyncResult, since it also rethrows any error raised during the download.
        ''' </summary>
        Function EndDownloadFile(ByVal result As System.IAsyncResult) As IWebResponseOf_ArrayOfByte
    End Interface
End Namespace
