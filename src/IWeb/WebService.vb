Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace IWeb
    
    ''' <summary>
    ''' Proxy for the portal's file web service. Each operation has a blocking form that calls
    ''' Invoke and an event-based form, made of an Async method and a Completed event, that calls
    ''' InvokeAsync. Most operations also have an Ajax counterpart whose leading parameters carry
    ''' portal id, user name, password and two flags in the message body. The binding name and
    ''' namespace here qualify every request element and SOAP action, so they must match what the
    ''' service declares.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="WebServiceSoap", [Namespace]:="http://webservices.DotNetNuke.com/")>  _
    Public Class WebService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each operation has one completion delegate. It stays Nothing until that operation is
        ''' first started asynchronously, is then created once, and is reused for every later call.
        ''' </summary>
        Private AddFolderAjaxOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' There is one header value per proxy instance, shared by all operations that carry the
        ''' header. Changing it affects every later request made through this instance.
        ''' </summary>
        Private iWebAuthendicationHeaderValueField As IWebAuthendicationHeader
        
        ''' <summary>
        ''' Completion callback for AddFolder, the header-only form. The longer AddFolderAsync
        ''' overload fills it in, and it points at OnAddFolderOperationCompleted.
        ''' </summary>
        Private AddFolderOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for CopyFileAjax. Its handler wraps the raw Results array in
        ''' CopyFileAjaxCompletedEventArgs before raising CopyFileAjaxCompleted.
        ''' </summary>
        Private CopyFileAjaxOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for CopyFile. It is kept apart from the Ajax callback so that each
        ''' operation raises only its own event.
        ''' </summary>
        Private CopyFileOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for DefaultProtectedFoldersAjax, whose blocking form returns a
        ''' Boolean.
        ''' </summary>
        Private DefaultProtectedFoldersAjaxOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for DefaultProtectedFolders, the header-only form of the same check.
        ''' </summary>
        Private DefaultProtectedFoldersOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for DeleteFilesAjax, the operation that takes an Integer array of
        ''' file ids.
        ''' </summary>
        Private DeleteFilesAjaxOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for DeleteFiles. It is set by the longer DeleteFilesAsync overload.
        ''' </summary>
        Private DeleteFilesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for DownloadFileAjax. It fires only after the whole base64 response
        ''' has been received and decoded.
        ''' </summary>
        Private DownloadFileAjaxOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for DownloadFile, the header-only download.
        ''' </summary>
        Private DownloadFileOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for GetFilesByFolderAjax, whose result is an IWebFileInfo array.
        ''' </summary>
        Private GetFilesByFolderAjaxOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for GetFilesByFolder.
        ''' </summary>
        Private GetFilesByFolderOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for GetFileByIdAjax, whose result is a single IWebFileInfo.
        ''' </summary>
        Private GetFileByIdAjaxOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for GetFileById.
        ''' </summary>
        Private GetFileByIdOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for GetFoldersByParentAjax, whose result is an IWebFolderInfo array.
        ''' </summary>
        Private GetFoldersByParentAjaxOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for GetFoldersByParent.
        ''' </summary>
        Private GetFoldersByParentOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for GetFolderByIdAjax, whose result is a single IWebFolderInfo.
        ''' </summary>
        Private GetFolderByIdAjaxOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for GetFolderById.
        ''' </summary>
        Private GetFolderByIdOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for GetMaxRequestLengthAjax, whose result is a Long.
        ''' </summary>
        Private GetMaxRequestLengthAjaxOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for GetMaxRequestLength, the parameterless header-only form.
        ''' </summary>
        Private GetMaxRequestLengthOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for GetPortalRootFoldersAjax.
        ''' </summary>
        Private GetPortalRootFoldersAjaxOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for GetPortalRootFolders, which sends an empty argument array.
        ''' </summary>
        Private GetPortalRootFoldersOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for GetPortalSpaceUsedAjax, whose result is a String.
        ''' </summary>
        Private GetPortalSpaceUsedAjaxOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for GetPortalSpaceUsed.
        ''' </summary>
        Private GetPortalSpaceUsedOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for UploadFileAjax. It fires only after the whole base64-encoded
        ''' file has been sent and the answer has been read.
        ''' </summary>
        Private UploadFileAjaxOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for UploadFile.
        ''' </summary>
        Private UploadFileOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for PortalsOnServer, one of the six operations that have no Ajax
        ''' form.
        ''' </summary>
        Private PortalsOnServerOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for GetVersion, another operation without an Ajax form.
        ''' </summary>
        Private GetVersionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for EncryptData.
        ''' </summary>
        Private EncryptDataOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for UnEncryptData.
        ''' </summary>
        Private UnEncryptDataOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for GetUser, whose result is a UserInfo.
        ''' </summary>
        Private GetUserOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for CreateUser, the last of the per-operation callbacks.
        ''' </summary>
        Private CreateUserOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the setting counts as decided, either by the constructor's non-local branch or
        ''' by an assignment through the shadowed property. While it is False, the Url setter may
        ''' switch default credentials off when the URL leaves a local endpoint.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' The URL comes from the application settings each time an instance is built, so changing
        ''' that setting later does not affect proxies that already exist. A new instance also
        ''' starts with IWebAuthendicationHeaderValue at Nothing. Assign the header before the first
        ''' call that carries it.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' This goes through the shadowed Url setter below, not straight to the base property.
            ' Its credential check looks at the base URL as it was before this assignment. The
            ' explicit flag is still False at this point.
            Me.Url = My.MySettings.Default.ValdeLia_IWeb_WebService
            ' A local endpoint is host localhost with a port of 1024 or higher. Only such an
            ' endpoint gets the current Windows credentials automatically when the instance is
            ' built.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This assignment goes through the shadowed UseDefaultCredentials setter, which
                ' sets the explicit flag to True. The next statement must come after it and put
                ' the flag back to False. If the two lines were swapped, the flag would stay True,
                ' and a later move to a remote URL would keep the Windows credentials switched on.
                Me.UseDefaultCredentials = true
                ' Leaving the flag False here is what lets the Url setter switch default
                ' credentials off again later. It does so only if the URL moves away from a local
                ' endpoint and no caller has set UseDefaultCredentials in the meantime.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Any endpoint that is not local counts as an explicit choice from the start.
                ' Later Url changes on such an instance never touch UseDefaultCredentials,
                ' whatever URL they set.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Every operation marked with SoapHeaderAttribute("IWebAuthendicationHeaderValue")
        ''' serializes this value into its request. The attributes name this property as a string.
        ''' Renaming the property means changing every one of those strings, or the header members
        ''' no longer resolve. Assign it before calling those operations.
        ''' </summary>
        Public Property IWebAuthendicationHeaderValue() As IWebAuthendicationHeader
            Get
                ' The getter returns the stored reference as it is. Nothing here builds a default
                ' header on first access.
                Return Me.iWebAuthendicationHeaderValueField
            End Get
            Set
                ' Nothing is validated here. Whatever is assigned, including Nothing, is what the
                ' next header-carrying call reads when it serializes the request.
                Me.iWebAuthendicationHeaderValueField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows, not Overrides. Code that sets Url through a variable typed as
        ''' SoapHttpClientProtocol reaches the base property directly and skips the credential check
        ''' below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' Reading goes straight to the base property. The getter therefore also reflects a
                ' URL that was set through a base-typed reference, even though that assignment
                ' skipped the credential check.
                Return MyBase.Url
            End Get
            Set
                ' Example: the base URL is localhost on port 8080, the flag is False, and the new
                ' URL uses port 80 on another host. All three tests pass and default credentials
                ' are switched off. If the new URL were localhost on port 9000, the third test
                ' would fail and the credentials would stay on.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes the base property directly, not the shadowed one, so the
                    ' explicit flag stays False. Nothing in this setter ever turns default
                    ' credentials back on. Moving back to a local URL later leaves them off,
                    ' because only the constructor sets them on automatically.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The base URL is written only after the check. The first test therefore compares
                ' the old address, and the third test compares the new one. If the URL were stored
                ' first, both tests would see the same value and the switch-off could never
                ' happen.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Also Shadows. An assignment made through a base-typed reference does not set the
        ''' explicit flag, so a later Url change can still reset the value.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' Reading never changes the explicit flag. Only assignment through this property
                ' freezes the setting.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' The base value is written before the flag is set. The Url setter therefore never
                ' sees a new value together with a flag that is still False.
                MyBase.UseDefaultCredentials = value
                ' Any assignment made through this property, True or False, freezes the setting.
                ' From then on the Url setter leaves it alone.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each Completed event is raised only for calls started through the matching Async method.
        ''' Blocking calls never raise it. The handler receives the userState that was passed to the
        ''' call that finished.
        ''' </summary>
        Public Event AddFolderAjaxCompleted As AddFolderAjaxCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnAddFolderOperationCompleted with plain AsyncCompletedEventArgs, so it has no
        ''' result to read, only Error, Cancelled and UserState.
        ''' </summary>
        Public Event AddFolderCompleted As AddFolderCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnCopyFileAjaxOperationCompleted. Its argument object is built from the raw
        ''' Results array of the finished call.
        ''' </summary>
        Public Event CopyFileAjaxCompleted As CopyFileAjaxCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnCopyFileOperationCompleted for calls started through CopyFileAsync.
        ''' </summary>
        Public Event CopyFileCompleted As CopyFileCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnDefaultProtectedFoldersAjaxOperationCompleted. It carries the Boolean answer
        ''' inside its typed argument object.
        ''' </summary>
        Public Event DefaultProtectedFoldersAjaxCompleted As DefaultProtectedFoldersAjaxCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnDefaultProtectedFoldersOperationCompleted for the header-only form.
        ''' </summary>
        Public Event DefaultProtectedFoldersCompleted As DefaultProtectedFoldersCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnDeleteFilesAjaxOperationCompleted for calls started through
        ''' DeleteFilesAjaxAsync.
        ''' </summary>
        Public Event DeleteFilesAjaxCompleted As DeleteFilesAjaxCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnDeleteFilesOperationCompleted for calls started through DeleteFilesAsync.
        ''' </summary>
        Public Event DeleteFilesCompleted As DeleteFilesCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnDownloadFileAjaxOperationCompleted. Its arguments hold the decoded file
        ''' bytes within the Results array.
        ''' </summary>
        Public Event DownloadFileAjaxCompleted As DownloadFileAjaxCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnDownloadFileOperationCompleted for header-only downloads.
        ''' </summary>
        Public Event DownloadFileCompleted As DownloadFileCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnGetFilesByFolderAjaxOperationCompleted with the file listing of one folder.
        ''' </summary>
        Public Event GetFilesByFolderAjaxCompleted As GetFilesByFolderAjaxCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnGetFilesByFolderOperationCompleted.
        ''' </summary>
        Public Event GetFilesByFolderCompleted As GetFilesByFolderCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnGetFileByIdAjaxOperationCompleted with a single file record.
        ''' </summary>
        Public Event GetFileByIdAjaxCompleted As GetFileByIdAjaxCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnGetFileByIdOperationCompleted.
        ''' </summary>
        Public Event GetFileByIdCompleted As GetFileByIdCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnGetFoldersByParentAjaxOperationCompleted with the child folders.
        ''' </summary>
        Public Event GetFoldersByParentAjaxCompleted As GetFoldersByParentAjaxCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnGetFoldersByParentOperationCompleted.
        ''' </summary>
        Public Event GetFoldersByParentCompleted As GetFoldersByParentCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnGetFolderByIdAjaxOperationCompleted with a single folder record.
        ''' </summary>
        Public Event GetFolderByIdAjaxCompleted As GetFolderByIdAjaxCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnGetFolderByIdOperationCompleted.
        ''' </summary>
        Public Event GetFolderByIdCompleted As GetFolderByIdCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnGetMaxRequestLengthAjaxOperationCompleted with the Long value in its
        ''' Results.
        ''' </summary>
        Public Event GetMaxRequestLengthAjaxCompleted As GetMaxRequestLengthAjaxCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnGetMaxRequestLengthOperationCompleted.
        ''' </summary>
        Public Event GetMaxRequestLengthCompleted As GetMaxRequestLengthCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnGetPortalRootFoldersAjaxOperationCompleted.
        ''' </summary>
        Public Event GetPortalRootFoldersAjaxCompleted As GetPortalRootFoldersAjaxCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnGetPortalRootFoldersOperationCompleted.
        ''' </summary>
        Public Event GetPortalRootFoldersCompleted As GetPortalRootFoldersCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnGetPortalSpaceUsedAjaxOperationCompleted with the service's string answer.
        ''' </summary>
        Public Event GetPortalSpaceUsedAjaxCompleted As GetPortalSpaceUsedAjaxCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnGetPortalSpaceUsedOperationCompleted.
        ''' </summary>
        Public Event GetPortalSpaceUsedCompleted As GetPortalSpaceUsedCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnUploadFileAjaxOperationCompleted once the upload request has finished or
        ''' failed.
        ''' </summary>
        Public Event UploadFileAjaxCompleted As UploadFileAjaxCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnUploadFileOperationCompleted.
        ''' </summary>
        Public Event UploadFileCompleted As UploadFileCompletedEventHandler
        
        ''' <summary>
        ''' PortalsOnServer, GetVersion, EncryptData, UnEncryptData, GetUser and CreateUser have no
        ''' Ajax counterpart, so each of them has a single event.
        ''' </summary>
        Public Event PortalsOnServerCompleted As PortalsOnServerCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnGetVersionOperationCompleted with the version string in Results.
        ''' </summary>
        Public Event GetVersionCompleted As GetVersionCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnEncryptDataOperationCompleted with the string the service returned.
        ''' </summary>
        Public Event EncryptDataCompleted As EncryptDataCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnUnEncryptDataOperationCompleted with the string the service returned.
        ''' </summary>
        Public Event UnEncryptDataCompleted As UnEncryptDataCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnGetUserOperationCompleted. Its arguments hold the deserialized UserInfo,
        ''' which is Nothing when no user was returned.
        ''' </summary>
        Public Event GetUserCompleted As GetUserCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnCreateUserOperationCompleted with the string result of user creation.
        ''' </summary>
        Public Event CreateUserCompleted As CreateUserCompletedEventHandler
        
        ''' <summary>
        ''' This is the only operation without a SoapHeaderAttribute. AddFolderAjax therefore never
        ''' sends IWebAuthendicationHeaderValue, and its credentials travel only in the parameters.
        ''' With literal, wrapped binding each parameter name becomes an element name in the
        ''' request. Renaming a parameter here changes the XML the service receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservices.DotNetNuke.com/AddFolderAjax", RequestNamespace:="http://webservices.DotNetNuke.com/", ResponseNamespace:="http://webservices.DotNetNuke.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub AddFolderAjax(ByVal portalid As Integer, ByVal username As String, ByVal password As String, ByVal encrypted As Boolean, ByVal webPageCall As Boolean, ByVal moduleId As Integer, ByVal parentFolderId As Integer, ByVal newFolderName As String)
            ' Invoke locates the operation's metadata by this name string. The string must equal
            ' the name of the enclosing method, and the array must follow the order of the
            ' parameter list. The service returns no value, so nothing is read from the result.
            Me.Invoke("AddFolderAjax", New Object() {portalid, username, password, encrypted, webPageCall, moduleId, parentFolderId, newFolderName})
        End Sub
        
        ''' <summary>
        ''' Overload without a user state; the Completed event then reports Nothing as UserState.
        ''' </summary>
        Public Overloads Sub AddFolderAjaxAsync(ByVal portalid As Integer, ByVal username As String, ByVal password As String, ByVal encrypted As Boolean, ByVal webPageCall As Boolean, ByVal moduleId As Integer, ByVal parentFolderId As Integer, ByVal newFolderName As String)
            ' Forwards to the full overload with Nothing as userState. With this overload, a
            ' handler cannot tell two AddFolderAjax calls apart by UserState.
            Me.AddFolderAjaxAsync(portalid, username, password, encrypted, webPageCall, moduleId, parentFolderId, newFolderName, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload. userState goes to InvokeAsync unchanged, comes back as UserState in
        ''' AddFolderAjaxCompleted, and is the key CancelAsync uses to find this call. Give each
        ''' call that runs at the same time its own object.
        ''' </summary>
        Public Overloads Sub AddFolderAjaxAsync(ByVal portalid As Integer, ByVal username As String, ByVal password As String, ByVal encrypted As Boolean, ByVal webPageCall As Boolean, ByVal moduleId As Integer, ByVal parentFolderId As Integer, ByVal newFolderName As String, ByVal userState As Object)
            ' Lazy creation: the delegate is built on the first asynchronous call and kept for all
            ' later ones.
            If (Me.AddFolderAjaxOperationCompleted Is Nothing) Then
                ' AddressOf binds the delegate to this instance, so the completion runs on the
                ' proxy that started the call.
                Me.AddFolderAjaxOperationCompleted = AddressOf Me.OnAddFolderAjaxOperationCompleted
            End If
            ' InvokeAsync returns at once. The outcome, including a SOAP fault or a transport
            ' error, arrives only through AddFolderAjaxCompleted. Nothing is thrown to the caller
            ' of this method for a failed request.
            Me.InvokeAsync("AddFolderAjax", New Object() {portalid, username, password, encrypted, webPageCall, moduleId, parentFolderId, newFolderName}, Me.AddFolderAjaxOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs on the synchronization context that was current when InvokeAsync was called. A call
        ''' started on a Windows Forms UI thread therefore raises its event on that thread.
        ''' </summary>
        Private Sub OnAddFolderAjaxOperationCompleted(ByVal arg As Object)
            ' AddFolderAjaxCompletedEvent is the hidden field behind the event. When nobody is
            ' subscribed, no event arguments are built, and an error from the call is not reported
            ' anywhere.
            If (Not (Me.AddFolderAjaxCompletedEvent) Is Nothing) Then
                ' The callback receives InvokeCompletedEventArgs boxed as Object. The cast exposes
                ' Error, Cancelled and UserState. Results is ignored because AddFolderAjax is a
                ' Sub.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Plain AsyncCompletedEventArgs, because the operation returns nothing. Handlers
                ' learn of failure only by checking Error and Cancelled.
                RaiseEvent AddFolderAjaxCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Header form of folder creation. The body holds folderId and newFolderName, the SOAP
        ''' action ends in AddFolder, and no user name or password travels in the body. Assign
        ''' IWebAuthendicationHeaderValue before calling.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservices.DotNetNuke.com/AddFolder", RequestNamespace:="http://webservices.DotNetNuke.com/", ResponseNamespace:="http://webservices.DotNetNuke.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("IWebAuthendicationHeaderValue")>  _
        Public Sub AddFolder(ByVal folderId As Integer, ByVal newFolderName As String)
            ' The header from IWebAuthendicationHeaderValue goes with this call. The body carries
            ' only the parent folder id and the new name.
            Me.Invoke("AddFolder", New Object() {folderId, newFolderName})
        End Sub
        
        ''' <summary>
        ''' Shorter overload. It passes Nothing as userState to the full AddFolderAsync.
        ''' </summary>
        Public Overloads Sub AddFolderAsync(ByVal folderId As Integer, ByVal newFolderName As String)
            ' Delegating instead of repeating the InvokeAsync call keeps the argument order for
            ' the operation in one place.
            Me.AddFolderAsync(folderId, newFolderName, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the request and returns before any response arrives. The outcome, success or
        ''' failure, is reported only through AddFolderCompleted.
        ''' </summary>
        Public Overloads Sub AddFolderAsync(ByVal folderId As Integer, ByVal newFolderName As String, ByVal userState As Object)
            ' The first asynchronous AddFolder call on this instance builds the callback, and
            ' later calls reuse it.
            If (Me.AddFolderOperationCompleted Is Nothing) Then
                Me.AddFolderOperationCompleted = AddressOf Me.OnAddFolderOperationCompleted
            End If
            ' The operation name must equal the name of the method that carries the
            ' SoapDocumentMethod attribute, here AddFolder, because the base class looks up the
            ' request layout by that name.
            Me.InvokeAsync("AddFolder", New Object() {folderId, newFolderName}, Me.AddFolderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for AddFolderAsync, reached through AddFolderOperationCompleted.
        ''' </summary>
        Private Sub OnAddFolderOperationCompleted(ByVal arg As Object)
            ' Same pattern as the Ajax variant: no subscriber means the result and any error are
            ' dropped.
            If (Not (Me.AddFolderCompletedEvent) Is Nothing) Then
                ' Unboxes the argument so that the Error, Cancelled and UserState of the finished
                ' call can be passed on.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' No typed result for AddFolder, so the arguments carry only Error, Cancelled and
                ' UserState.
                RaiseEvent AddFolderCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Ajax form of the file copy. It sends the header and also the credentials in the body.
        ''' The body elements are the six shared values followed by sourceFileID, destFolderId and
        ''' destFileName. The SOAP action ends in CopyFileAjax.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("IWebAuthendicationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservices.DotNetNuke.com/CopyFileAjax", RequestNamespace:="http://webservices.DotNetNuke.com/", ResponseNamespace:="http://webservices.DotNetNuke.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CopyFileAjax(ByVal portalid As Integer, ByVal username As String, ByVal password As String, ByVal encrypted As Boolean, ByVal webPageCall As Boolean, ByVal moduleId As Integer, ByVal sourceFileID As Integer, ByVal destFolderId As Integer, ByVal destFileName As String) As String
            ' The Ajax variant sends both the header and the user name and password parameters.
            ' The argument array has nine entries in parameter order.
            Dim results() As Object = Me.Invoke("CopyFileAjax", New Object() {portalid, username, password, encrypted, webPageCall, moduleId, sourceFileID, destFolderId, destFileName})
            ' results(0) is the single return element of the response. Casting Nothing to String
            ' gives Nothing, so an absent value reaches the caller as Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState to the full CopyFileAjaxAsync.
        ''' </summary>
        Public Overloads Sub CopyFileAjaxAsync(ByVal portalid As Integer, ByVal username As String, ByVal password As String, ByVal encrypted As Boolean, ByVal webPageCall As Boolean, ByVal moduleId As Integer, ByVal sourceFileID As Integer, ByVal destFolderId As Integer, ByVal destFileName As String)
            Me.CopyFileAjaxAsync(portalid, username, password, encrypted, webPageCall, moduleId, sourceFileID, destFolderId, destFileName, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload. The nine values go into InvokeAsync in the same order as in the blocking
        ''' CopyFileAjax.
        ''' </summary>
        Public Overloads Sub CopyFileAjaxAsync(ByVal portalid As Integer, ByVal username As String, ByVal password As String, ByVal encrypted As Boolean, ByVal webPageCall As Boolean, ByVal moduleId As Integer, ByVal sourceFileID As Integer, ByVal destFolderId As Integer, ByVal destFileName As String, ByVal userState As Object)
            ' The callback is created once per instance, on the first asynchronous CopyFileAjax
            ' call.
            If (Me.CopyFileAjaxOperationCompleted Is Nothing) Then
                Me.CopyFileAjaxOperationCompleted = AddressOf Me.OnCopyFileAjaxOperationCompleted
            End If
            ' Serialization uses the attribute metadata on CopyFileAjax, found by name, so only
            ' the delivery of the result differs from the blocking path.
            Me.InvokeAsync("CopyFileAjax", New Object() {portalid, username, password, encrypted, webPageCall, moduleId, sourceFileID, destFolderId, destFileName}, Me.CopyFileAjaxOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for CopyFileAjaxAsync. It does nothing when no handler is attached to
        ''' CopyFileAjaxCompleted.
        ''' </summary>
        Private Sub OnCopyFileAjaxOperationCompleted(ByVal arg As Object)
            If (Not (Me.CopyFileAjaxCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole Results array is passed on, and the typed argument class takes its
                ' value from it.
                RaiseEvent CopyFileAjaxCompleted(Me, New CopyFileAjaxCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Header form of the file copy. The body has only sourceFileID, destFolderId and
        ''' destFileName, and identity comes from IWebAuthendicationHeaderValue.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("IWebAuthendicationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservices.DotNetNuke.com/CopyFile", RequestNamespace:="http://webservices.DotNetNuke.com/", ResponseNamespace:="http://webservices.DotNetNuke.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CopyFile(ByVal sourceFileID As Integer, ByVal destFolderId As Integer, ByVal destFileName As String) As String
            ' Source file id, destination folder id and destination name, in that order. Swapping
            ' the two ids still compiles, because both are Integer.
            Dim results() As Object = Me.Invoke("CopyFile", New Object() {sourceFileID, destFolderId, destFileName})
            ' The returned string is passed through unchanged; nothing here interprets it.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Convenience overload. UserState in CopyFileCompleted will be Nothing.
        ''' </summary>
        Public Overloads Sub CopyFileAsync(ByVal sourceFileID As Integer, ByVal destFolderId As Integer, ByVal destFileName As String)
            Me.CopyFileAsync(sourceFileID, destFolderId, destFileName, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload, where every CopyFileAsync call ends.
        ''' </summary>
        Public Overloads Sub CopyFileAsync(ByVal sourceFileID As Integer, ByVal destFolderId As Integer, ByVal destFileName As String, ByVal userState As Object)
            If (Me.CopyFileOperationCompleted Is Nothing) Then
                Me.CopyFileOperationCompleted = AddressOf Me.OnCopyFileOperationCompleted
            End If
            ' Argument order matches the blocking CopyFile: source id, destination folder id, then
            ' destination name.
            Me.InvokeAsync("CopyFile", New Object() {sourceFileID, destFolderId, destFileName}, Me.CopyFileOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises CopyFileCompleted with the raw Results array, which CopyFileCompletedEventArgs
        ''' wraps.
        ''' </summary>
        Private Sub OnCopyFileOperationCompleted(ByVal arg As Object)
            ' Reads the hidden field behind the event. Nothing means no subscriber, and the
            ' completion is dropped.
            If (Not (Me.CopyFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState come straight from the
                ' InvokeCompletedEventArgs.
                RaiseEvent CopyFileCompleted(Me, New CopyFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Ajax form of the protected-folder check for one folder id. It returns a Boolean and
        ''' sends both the header and the body credentials.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservices.DotNetNuke.com/DefaultProtectedFoldersAjax", RequestNamespace:="http://webservices.DotNetNuke.com/", ResponseNamespace:="http://webservices.DotNetNuke.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("IWebAuthendicationHeaderValue")>  _
        Public Function DefaultProtectedFoldersAjax(ByVal portalid As Integer, ByVal username As String, ByVal password As String, ByVal encrypted As Boolean, ByVal webPageCall As Boolean, ByVal moduleId As Integer, ByVal folderId As Integer) As Boolean
            ' The folder id is the last of seven arguments, after the six shared Ajax parameters.
            Dim results() As Object = Me.Invoke("DefaultProtectedFoldersAjax", New Object() {portalid, username, password, encrypted, webPageCall, moduleId, folderId})
            ' If results(0) were Nothing, CType would yield False, which cannot be told apart from
            ' a real False answer.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub DefaultProtectedFoldersAjaxAsync(ByVal portalid As Integer, ByVal username As String, ByVal password As String, ByVal encrypted As Boolean, ByVal webPageCall As Boolean, ByVal moduleId As Integer, ByVal folderId As Integer)
            Me.DefaultProtectedFoldersAjaxAsync(portalid, username, password, encrypted, webPageCall, moduleId, folderId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload. folderId is the seventh value in the argument array.
        ''' </summary>
        Public Overloads Sub DefaultProtectedFoldersAjaxAsync(ByVal portalid As Integer, ByVal username As String, ByVal password As String, ByVal encrypted As Boolean, ByVal webPageCall As Boolean, ByVal moduleId As Integer, ByVal folderId As Integer, ByVal userState As Object)
            If (Me.DefaultProtectedFoldersAjaxOperationCompleted Is Nothing) Then
                Me.DefaultProtectedFoldersAjaxOperationCompleted = AddressOf Me.OnDefaultProtectedFoldersAjaxOperationCompleted
            End If
            ' The seven values go in parameter order, followed by the callback and userState.
            Me.InvokeAsync("DefaultProtectedFoldersAjax", New Object() {portalid, username, password, encrypted, webPageCall, moduleId, folderId}, Me.DefaultProtectedFoldersAjaxOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for DefaultProtectedFoldersAjaxAsync.
        ''' </summary>
        Private Sub OnDefaultProtectedFoldersAjaxOperationCompleted(ByVal arg As Object)
            If (Not (Me.DefaultProtectedFoldersAjaxCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Boolean is not converted here. The typed argument class receives the whole
                ' Results array, so handlers should check Error and Cancelled before using the
                ' answer.
                RaiseEvent DefaultProtectedFoldersAjaxCompleted(Me, New DefaultProtectedFoldersAjaxCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Header form of the protected-folder check. It needs IWebAuthendicationHeaderValue set,
        ''' because the body holds nothing but folderId.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("IWebAuthendicationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservices.DotNetNuke.com/DefaultProtectedFolders", RequestNamespace:="http://webservices.DotNetNuke.com/", ResponseNamespace:="http://webservices.DotNetNuke.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DefaultProtectedFolders(ByVal folderId As Integer) As Boolean
            ' Only the folder id travels in the body; identity comes from the header.
            Dim results() As Object = Me.Invoke("DefaultProtectedFolders", New Object() {folderId})
            ' The same Nothing-to-False conversion as in the Ajax variant applies.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState to the full overload.
        ''' </summary>
        Public Overloads Sub DefaultProtectedFoldersAsync(ByVal folderId As Integer)
            Me.DefaultProtectedFoldersAsync(folderId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload. A single folderId becomes a one-element argument array.
        ''' </summary>
        Public Overloads Sub DefaultProtectedFoldersAsync(ByVal folderId As Integer, ByVal userState As Object)
            If (Me.DefaultProtectedFoldersOperationCompleted Is Nothing) Then
                Me.DefaultProtectedFoldersOperationCompleted = AddressOf Me.OnDefaultProtectedFoldersOperationCompleted
            End If
            ' The argument array has the same one value as the blocking call.
            Me.InvokeAsync("DefaultProtectedFolders", New Object() {folderId}, Me.DefaultProtectedFoldersOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for DefaultProtectedFoldersAsync.
        ''' </summary>
        Private Sub OnDefaultProtectedFoldersOperationCompleted(ByVal arg As Object)
            If (Not (Me.DefaultProtectedFoldersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the raw Results, the error and the cancellation flag to
                ' DefaultProtectedFoldersCompletedEventArgs.
                RaiseEvent DefaultProtectedFoldersCompleted(Me, New DefaultProtectedFoldersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Ajax form of the multi-file delete. files is an Integer array of ids. Neither Nothing
        ''' nor a zero-length array is checked here, so whatever files holds goes to the serializer.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservices.DotNetNuke.com/DeleteFilesAjax", RequestNamespace:="http://webservices.DotNetNuke.com/", ResponseNamespace:="http://webservices.DotNetNuke.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("IWebAuthendicationHeaderValue")>  _
        Public Function DeleteFilesAjax(ByVal portalid As Integer, ByVal username As String, ByVal password As String, ByVal encrypted As Boolean, ByVal webPageCall As Boolean, ByVal moduleId As Integer, ByVal files() As Integer) As String
            ' As in DeleteFiles, the files array is one argument among seven and sits in the last
            ' position, matching the parameter list.
            Dim results() As Object = Me.Invoke("DeleteFilesAjax", New Object() {portalid, username, password, encrypted, webPageCall, moduleId, files})
            ' The service's string goes back unchanged. This proxy gives it no meaning.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub DeleteFilesAjaxAsync(ByVal portalid As Integer, ByVal username As String, ByVal password As String, ByVal encrypted As Boolean, ByVal webPageCall As Boolean, ByVal moduleId As Integer, ByVal files() As Integer)
            Me.DeleteFilesAjaxAsync(portalid, username, password, encrypted, webPageCall, moduleId, files, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload. The files array is passed on by reference with the other six values.
        ''' </summary>
        Public Overloads Sub DeleteFilesAjaxAsync(ByVal portalid As Integer, ByVal username As String, ByVal password As String, ByVal encrypted As Boolean, ByVal webPageCall As Boolean, ByVal moduleId As Integer, ByVal files() As Integer, ByVal userState As Object)
            If (Me.DeleteFilesAjaxOperationCompleted Is Nothing) Then
                Me.DeleteFilesAjaxOperationCompleted = AddressOf Me.OnDeleteFilesAjaxOperationCompleted
            End If
            ' files is placed in the argument array as one element, exactly as in the blocking
            ' DeleteFilesAjax.
            Me.InvokeAsync("DeleteFilesAjax", New Object() {portalid, username, password, encrypted, webPageCall, moduleId, files}, Me.DeleteFilesAjaxOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for DeleteFilesAjaxAsync.
        ''' </summary>
        Private Sub OnDeleteFilesAjaxOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteFilesAjaxCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the Results array to DeleteFilesAjaxCompletedEventArgs, which holds the
                ' string answer.
                RaiseEvent DeleteFilesAjaxCompleted(Me, New DeleteFilesAjaxCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Header form of the multi-file delete. The body holds only the files array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservices.DotNetNuke.com/DeleteFiles", RequestNamespace:="http://webservices.DotNetNuke.com/", ResponseNamespace:="http://webservices.DotNetNuke.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("IWebAuthendicationHeaderValue")>  _
        Public Function DeleteFiles(ByVal files() As Integer) As String
            ' The whole Integer array goes in as one argument, so it is serialized as a single
            ' files element holding the list. Spreading its items into the argument array would
            ' give Invoke more arguments than the method declares.
            Dim results() As Object = Me.Invoke("DeleteFiles", New Object() {files})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub DeleteFilesAsync(ByVal files() As Integer)
            Me.DeleteFilesAsync(files, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload, where every DeleteFilesAsync call ends.
        ''' </summary>
        Public Overloads Sub DeleteFilesAsync(ByVal files() As Integer, ByVal userState As Object)
            If (Me.DeleteFilesOperationCompleted Is Nothing) Then
                Me.DeleteFilesOperationCompleted = AddressOf Me.OnDeleteFilesOperationCompleted
            End If
            ' The array is wrapped as a single argument, matching the one files parameter of the
            ' operation.
            Me.InvokeAsync("DeleteFiles", New Object() {files}, Me.DeleteFilesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for DeleteFilesAsync.
        ''' </summary>
        Private Sub OnDeleteFilesOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteFilesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises DeleteFilesCompleted only when someone has subscribed.
                RaiseEvent DeleteFilesCompleted(Me, New DeleteFilesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Ajax form of the file download. The return value is marked base64Binary, so the bytes
        ''' arrive as base64 text and are decoded into a Byte array before the cast. A file of 3,000
        ''' bytes travels as 4,000 characters.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("IWebAuthendicationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservices.DotNetNuke.com/DownloadFileAjax", RequestNamespace:="http://webservices.DotNetNuke.com/", ResponseNamespace:="http://webservices.DotNetNuke.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DownloadFileAjax(ByVal portalid As Integer, ByVal username As String, ByVal password As String, ByVal encrypted As Boolean, ByVal webPageCall As Boolean, ByVal moduleId As Integer, ByVal fileId As Integer) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' The file id is the seventh argument, after the six shared Ajax parameters.
            Dim results() As Object = Me.Invoke("DownloadFileAjax", New Object() {portalid, username, password, encrypted, webPageCall, moduleId, fileId})
            ' At this point the whole file is held in memory as one array. Nothing is streamed.
            Return CType(results(0),Byte())
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub DownloadFileAjaxAsync(ByVal portalid As Integer, ByVal username As String, ByVal password As String, ByVal encrypted As Boolean, ByVal webPageCall As Boolean, ByVal moduleId As Integer, ByVal fileId As Integer)
            Me.DownloadFileAjaxAsync(portalid, username, password, encrypted, webPageCall, moduleId, fileId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload. fileId is the seventh value.
        ''' </summary>
        Public Overloads Sub DownloadFileAjaxAsync(ByVal portalid As Integer, ByVal username As String, ByVal password As String, ByVal encrypted As Boolean, ByVal webPageCall As Boolean, ByVal moduleId As Integer, ByVal fileId As Integer, ByVal userState As Object)
            If (Me.DownloadFileAjaxOperationCompleted Is Nothing) Then
                Me.DownloadFileAjaxOperationCompleted = AddressOf Me.OnDownloadFileAjaxOperationCompleted
            End If
            ' The seven values follow the same order as in the blocking DownloadFileAjax.
            Me.InvokeAsync("DownloadFileAjax", New Object() {portalid, username, password, encrypted, webPageCall, moduleId, fileId}, Me.DownloadFileAjaxOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for DownloadFileAjaxAsync.
        ''' </summary>
        Private Sub OnDownloadFileAjaxOperationCompleted(ByVal arg As Object)
            If (Not (Me.DownloadFileAjaxCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' DownloadFileAjaxCompletedEventArgs receives the Results array that holds the
                ' decoded bytes.
                RaiseEvent DownloadFileAjaxCompleted(Me, New DownloadFileAjaxCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Header form of the download. It sends only fileId and relies on
        ''' IWebAuthendicationHeaderValue for identity.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservices.DotNetNuke.com/DownloadFile", RequestNamespace:="http://webservices.DotNetNuke.com/", ResponseNamespace:="http://webservices.DotNetNuke.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("IWebAuthendicationHeaderValue")>  _
        Public Function DownloadFile(ByVal fileId As Integer) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' As in DownloadFileAjax, the entire file content is returned in this single call.
            Dim results() As Object = Me.Invoke("DownloadFile", New Object() {fileId})
            ' An empty file and an absent value differ only in Nothing versus a zero-length array.
            ' Callers that write the result to disk should handle both.
            Return CType(results(0),Byte())
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub DownloadFileAsync(ByVal fileId As Integer)
            Me.DownloadFileAsync(fileId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload. The lazy callback creation and InvokeAsync follow the same pattern as
        ''' every other operation.
        ''' </summary>
        Public Overloads Sub DownloadFileAsync(ByVal fileId As Integer, ByVal userState As Object)
            If (Me.DownloadFileOperationCompleted Is Nothing) Then
                Me.DownloadFileOperationCompleted = AddressOf Me.OnDownloadFileOperationCompleted
            End If
            ' A one-element argument array holding fileId.
            Me.InvokeAsync("DownloadFile", New Object() {fileId}, Me.DownloadFileOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for DownloadFileAsync.
        ''' </summary>
        Private Sub OnDownloadFileOperationCompleted(ByVal arg As Object)
            If (Not (Me.DownloadFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises DownloadFileCompleted with the decoded bytes inside Results.
                RaiseEvent DownloadFileCompleted(Me, New DownloadFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Ajax form of the file listing for one folder. The response element is deserialized into
        ''' an IWebFileInfo array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("IWebAuthendicationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservices.DotNetNuke.com/GetFilesByFolderAjax", RequestNamespace:="http://webservices.DotNetNuke.com/", ResponseNamespace:="http://webservices.DotNetNuke.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFilesByFolderAjax(ByVal portalid As Integer, ByVal username As String, ByVal password As String, ByVal encrypted As Boolean, ByVal webPageCall As Boolean, ByVal moduleId As Integer, ByVal folderId As Integer) As IWebFileInfo()
            ' Returns the files of one folder as an array of IWebFileInfo, cast from the single
            ' response element.
            Dim results() As Object = Me.Invoke("GetFilesByFolderAjax", New Object() {portalid, username, password, encrypted, webPageCall, moduleId, folderId})
            ' If the response holds no value, the cast yields Nothing rather than an empty array,
            ' so test for Nothing before looping.
            Return CType(results(0),IWebFileInfo())
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetFilesByFolderAjaxAsync(ByVal portalid As Integer, ByVal username As String, ByVal password As String, ByVal encrypted As Boolean, ByVal webPageCall As Boolean, ByVal moduleId As Integer, ByVal folderId As Integer)
            Me.GetFilesByFolderAjaxAsync(portalid, username, password, encrypted, webPageCall, moduleId, folderId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload. folderId is the seventh value.
        ''' </summary>
        Public Overloads Sub GetFilesByFolderAjaxAsync(ByVal portalid As Integer, ByVal username As String, ByVal password As String, ByVal encrypted As Boolean, ByVal webPageCall As Boolean, ByVal moduleId As Integer, ByVal folderId As Integer, ByVal userState As Object)
            If (Me.GetFilesByFolderAjaxOperationCompleted Is Nothing) Then
                Me.GetFilesByFolderAjaxOperationCompleted = AddressOf Me.OnGetFilesByFolderAjaxOperationCompleted
            End If
            ' The seven values go in parameter order.
            Me.InvokeAsync("GetFilesByFolderAjax", New Object() {portalid, username, password, encrypted, webPageCall, moduleId, folderId}, Me.GetFilesByFolderAjaxOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for GetFilesByFolderAjaxAsync.
        ''' </summary>
        Private Sub OnGetFilesByFolderAjaxOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFilesByFolderAjaxCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' GetFilesByFolderAjaxCompletedEventArgs receives the raw Results holding the
                ' deserialized array.
                RaiseEvent GetFilesByFolderAjaxCompleted(Me, New GetFilesByFolderAjaxCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Header form of the folder file listing. IWebAuthendicationHeaderValue must be set before
        ''' the call.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservices.DotNetNuke.com/GetFilesByFolder", RequestNamespace:="http://webservices.DotNetNuke.com/", ResponseNamespace:="http://webservices.DotNetNuke.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("IWebAuthendicationHeaderValue")>  _
        Public Function GetFilesByFolder(ByVal folderId As Integer) As IWebFileInfo()
            ' The folder id alone is sent; the header supplies identity.
            Dim results() As Object = Me.Invoke("GetFilesByFolder", New Object() {folderId})
            Return CType(results(0),IWebFileInfo())
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetFilesByFolderAsync(ByVal folderId As Integer)
            Me.GetFilesByFolderAsync(folderId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload, where every GetFilesByFolderAsync call ends.
        ''' </summary>
        Public Overloads Sub GetFilesByFolderAsync(ByVal folderId As Integer, ByVal userState As Object)
            If (Me.GetFilesByFolderOperationCompleted Is Nothing) Then
                Me.GetFilesByFolderOperationCompleted = AddressOf Me.OnGetFilesByFolderOperationCompleted
            End If
            ' A one-element argument array holding folderId.
            Me.InvokeAsync("GetFilesByFolder", New Object() {folderId}, Me.GetFilesByFolderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for GetFilesByFolderAsync.
        ''' </summary>
        Private Sub OnGetFilesByFolderOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFilesByFolderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises GetFilesByFolderCompleted only when it has a subscriber.
                RaiseEvent GetFilesByFolderCompleted(Me, New GetFilesByFolderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Ajax lookup of one file record by fileId. It returns a single IWebFileInfo, not an
        ''' array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("IWebAuthendicationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservices.DotNetNuke.com/GetFileByIdAjax", RequestNamespace:="http://webservices.DotNetNuke.com/", ResponseNamespace:="http://webservices.DotNetNuke.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFileByIdAjax(ByVal portalid As Integer, ByVal username As String, ByVal password As String, ByVal encrypted As Boolean, ByVal webPageCall As Boolean, ByVal moduleId As Integer, ByVal fileId As Integer) As IWebFileInfo
            ' Returns a single IWebFileInfo, not an array.
            Dim results() As Object = Me.Invoke("GetFileByIdAjax", New Object() {portalid, username, password, encrypted, webPageCall, moduleId, fileId})
            ' Nothing comes back when the response holds no record, so check before reading its
            ' members.
            Return CType(results(0),IWebFileInfo)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetFileByIdAjaxAsync(ByVal portalid As Integer, ByVal username As String, ByVal password As String, ByVal encrypted As Boolean, ByVal webPageCall As Boolean, ByVal moduleId As Integer, ByVal fileId As Integer)
            Me.GetFileByIdAjaxAsync(portalid, username, password, encrypted, webPageCall, moduleId, fileId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload. fileId is the seventh value.
        ''' </summary>
        Public Overloads Sub GetFileByIdAjaxAsync(ByVal portalid As Integer, ByVal username As String, ByVal password As String, ByVal encrypted As Boolean, ByVal webPageCall As Boolean, ByVal moduleId As Integer, ByVal fileId As Integer, ByVal userState As Object)
            If (Me.GetFileByIdAjaxOperationCompleted Is Nothing) Then
                Me.GetFileByIdAjaxOperationCompleted = AddressOf Me.OnGetFileByIdAjaxOperationCompleted
            End If
            ' The seven values go in parameter order, followed by the callback and userState.
            Me.InvokeAsync("GetFileByIdAjax", New Object() {portalid, username, password, encrypted, webPageCall, moduleId, fileId}, Me.GetFileByIdAjaxOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for GetFileByIdAjaxAsync.
        ''' </summary>
        Private Sub OnGetFileByIdAjaxOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFileByIdAjaxCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands Results, Error, Cancelled and UserState to
                ' GetFileByIdAjaxCompletedEventArgs.
                RaiseEvent GetFileByIdAjaxCompleted(Me, New GetFileByIdAjaxCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Header form of the single-file lookup. The body holds only fileId.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservices.DotNetNuke.com/GetFileById", RequestNamespace:="http://webservices.DotNetNuke.com/", ResponseNamespace:="http://webservices.DotNetNuke.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("IWebAuthendicationHeaderValue")>  _
        Public Function GetFileById(ByVal fileId As Integer) As IWebFileInfo
            ' Single-record lookup by file id.
            Dim results() As Object = Me.Invoke("GetFileById", New Object() {fileId})
            ' Same cast as the Ajax form. A response without a record yields Nothing.
            Return CType(results(0),IWebFileInfo)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetFileByIdAsync(ByVal fileId As Integer)
            Me.GetFileByIdAsync(fileId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload, where every GetFileByIdAsync call ends.
        ''' </summary>
        Public Overloads Sub GetFileByIdAsync(ByVal fileId As Integer, ByVal userState As Object)
            If (Me.GetFileByIdOperationCompleted Is Nothing) Then
                Me.GetFileByIdOperationCompleted = AddressOf Me.OnGetFileByIdOperationCompleted
            End If
            ' A one-element argument array holding fileId.
            Me.InvokeAsync("GetFileById", New Object() {fileId}, Me.GetFileByIdOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for GetFileByIdAsync.
        ''' </summary>
        Private Sub OnGetFileByIdOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFileByIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises GetFileByIdCompleted with the raw Results.
                RaiseEvent GetFileByIdCompleted(Me, New GetFileByIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Ajax form of the child-folder listing. The response element becomes an IWebFolderInfo
        ''' array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservices.DotNetNuke.com/GetFoldersByParentAjax", RequestNamespace:="http://webservices.DotNetNuke.com/", ResponseNamespace:="http://webservices.DotNetNuke.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("IWebAuthendicationHeaderValue")>  _
        Public Function GetFoldersByParentAjax(ByVal portalid As Integer, ByVal username As String, ByVal password As String, ByVal encrypted As Boolean, ByVal webPageCall As Boolean, ByVal moduleId As Integer, ByVal parentFolderId As Integer) As IWebFolderInfo()
            ' Returns the child folders of parentFolderId.
            Dim results() As Object = Me.Invoke("GetFoldersByParentAjax", New Object() {portalid, username, password, encrypted, webPageCall, moduleId, parentFolderId})
            ' If the response carries no list, the result is Nothing instead of a zero-length
            ' array.
            Return CType(results(0),IWebFolderInfo())
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetFoldersByParentAjaxAsync(ByVal portalid As Integer, ByVal username As String, ByVal password As String, ByVal encrypted As Boolean, ByVal webPageCall As Boolean, ByVal moduleId As Integer, ByVal parentFolderId As Integer)
            Me.GetFoldersByParentAjaxAsync(portalid, username, password, encrypted, webPageCall, moduleId, parentFolderId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload. parentFolderId is the seventh value.
        ''' </summary>
        Public Overloads Sub GetFoldersByParentAjaxAsync(ByVal portalid As Integer, ByVal username As String, ByVal password As String, ByVal encrypted As Boolean, ByVal webPageCall As Boolean, ByVal moduleId As Integer, ByVal parentFolderId As Integer, ByVal userState As Object)
            If (Me.GetFoldersByParentAjaxOperationCompleted Is Nothing) Then
                Me.GetFoldersByParentAjaxOperationCompleted = AddressOf Me.OnGetFoldersByParentAjaxOperationCompleted
            End If
            ' The seven values go in parameter order.
            Me.InvokeAsync("GetFoldersByParentAjax", New Object() {portalid, username, password, encrypted, webPageCall, moduleId, parentFolderId}, Me.GetFoldersByParentAjaxOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for GetFoldersByParentAjaxAsync.
        ''' </summary>
        Private Sub OnGetFoldersByParentAjaxOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFoldersByParentAjaxCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' GetFoldersByParentAjaxCompletedEventArgs receives the array inside Results.
                RaiseEvent GetFoldersByParentAjaxCompleted(Me, New GetFoldersByParentAjaxCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Header form of the child-folder listing. parentFolderId is the only body element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("IWebAuthendicationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservices.DotNetNuke.com/GetFoldersByParent", RequestNamespace:="http://webservices.DotNetNuke.com/", ResponseNamespace:="http://webservices.DotNetNuke.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFoldersByParent(ByVal parentFolderId As Integer) As IWebFolderInfo()
            ' Same child-folder listing, authenticated by the header alone.
            Dim results() As Object = Me.Invoke("GetFoldersByParent", New Object() {parentFolderId})
            ' Cast to the folder array. Nothing when the response holds no list.
            Return CType(results(0),IWebFolderInfo())
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetFoldersByParentAsync(ByVal parentFolderId As Integer)
            Me.GetFoldersByParentAsync(parentFolderId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload, where every GetFoldersByParentAsync call ends.
        ''' </summary>
        Public Overloads Sub GetFoldersByParentAsync(ByVal parentFolderId As Integer, ByVal userState As Object)
            If (Me.GetFoldersByParentOperationCompleted Is Nothing) Then
                Me.GetFoldersByParentOperationCompleted = AddressOf Me.OnGetFoldersByParentOperationCompleted
            End If
            ' A one-element argument array holding parentFolderId.
            Me.InvokeAsync("GetFoldersByParent", New Object() {parentFolderId}, Me.GetFoldersByParentOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for GetFoldersByParentAsync.
        ''' </summary>
        Private Sub OnGetFoldersByParentOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFoldersByParentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises GetFoldersByParentCompleted only when it has a subscriber.
                RaiseEvent GetFoldersByParentCompleted(Me, New GetFoldersByParentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Ajax lookup of one folder by folderId, returning a single IWebFolderInfo.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("IWebAuthendicationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservices.DotNetNuke.com/GetFolderByIdAjax", RequestNamespace:="http://webservices.DotNetNuke.com/", ResponseNamespace:="http://webservices.DotNetNuke.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFolderByIdAjax(ByVal portalid As Integer, ByVal username As String, ByVal password As String, ByVal encrypted As Boolean, ByVal webPageCall As Boolean, ByVal moduleId As Integer, ByVal folderId As Integer) As IWebFolderInfo
            ' Single IWebFolderInfo for the given folder id.
            Dim results() As Object = Me.Invoke("GetFolderByIdAjax", New Object() {portalid, username, password, encrypted, webPageCall, moduleId, folderId})
            ' Nothing comes back when the response holds no folder.
            Return CType(results(0),IWebFolderInfo)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetFolderByIdAjaxAsync(ByVal portalid As Integer, ByVal username As String, ByVal password As String, ByVal encrypted As Boolean, ByVal webPageCall As Boolean, ByVal moduleId As Integer, ByVal folderId As Integer)
            Me.GetFolderByIdAjaxAsync(portalid, username, password, encrypted, webPageCall, moduleId, folderId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload. folderId is the seventh value.
        ''' </summary>
        Public Overloads Sub GetFolderByIdAjaxAsync(ByVal portalid As Integer, ByVal username As String, ByVal password As String, ByVal encrypted As Boolean, ByVal webPageCall As Boolean, ByVal moduleId As Integer, ByVal folderId As Integer, ByVal userState As Object)
            If (Me.GetFolderByIdAjaxOperationCompleted Is Nothing) Then
                Me.GetFolderByIdAjaxOperationCompleted = AddressOf Me.OnGetFolderByIdAjaxOperationCompleted
            End If
            ' The seven values go in parameter order.
            Me.InvokeAsync("GetFolderByIdAjax", New Object() {portalid, username, password, encrypted, webPageCall, moduleId, folderId}, Me.GetFolderByIdAjaxOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for GetFolderByIdAjaxAsync.
        ''' </summary>
        Private Sub OnGetFolderByIdAjaxOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFolderByIdAjaxCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the raw Results to GetFolderByIdAjaxCompletedEventArgs.
                RaiseEvent GetFolderByIdAjaxCompleted(Me, New GetFolderByIdAjaxCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Header form of the single-folder lookup. The body holds only folderId.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("IWebAuthendicationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservices.DotNetNuke.com/GetFolderById", RequestNamespace:="http://webservices.DotNetNuke.com/", ResponseNamespace:="http://webservices.DotNetNuke.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFolderById(ByVal folderId As Integer) As IWebFolderInfo
            ' Header-only counterpart of GetFolderByIdAjax.
            Dim results() As Object = Me.Invoke("GetFolderById", New Object() {folderId})
            ' Same cast as the Ajax form. A missing folder yields Nothing.
            Return CType(results(0),IWebFolderInfo)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetFolderByIdAsync(ByVal folderId As Integer)
            Me.GetFolderByIdAsync(folderId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload, where every GetFolderByIdAsync call ends.
        ''' </summary>
        Public Overloads Sub GetFolderByIdAsync(ByVal folderId As Integer, ByVal userState As Object)
            If (Me.GetFolderByIdOperationCompleted Is Nothing) Then
                Me.GetFolderByIdOperationCompleted = AddressOf Me.OnGetFolderByIdOperationCompleted
            End If
            ' A one-element argument array holding folderId.
            Me.InvokeAsync("GetFolderById", New Object() {folderId}, Me.GetFolderByIdOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for GetFolderByIdAsync.
        ''' </summary>
        Private Sub OnGetFolderByIdOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFolderByIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises GetFolderByIdCompleted with the raw Results.
                RaiseEvent GetFolderByIdCompleted(Me, New GetFolderByIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Ajax form returning a Long. The body carries only the six shared values.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("IWebAuthendicationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservices.DotNetNuke.com/GetMaxRequestLengthAjax", RequestNamespace:="http://webservices.DotNetNuke.com/", ResponseNamespace:="http://webservices.DotNetNuke.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMaxRequestLengthAjax(ByVal portalid As Integer, ByVal username As String, ByVal password As String, ByVal encrypted As Boolean, ByVal webPageCall As Boolean, ByVal moduleId As Integer) As Long
            ' Takes only the six shared Ajax parameters, with no operation-specific one.
            Dim results() As Object = Me.Invoke("GetMaxRequestLengthAjax", New Object() {portalid, username, password, encrypted, webPageCall, moduleId})
            ' Long, not Integer: the element is read as a 64-bit value. If results(0) were
            ' Nothing, CType would give 0.
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetMaxRequestLengthAjaxAsync(ByVal portalid As Integer, ByVal username As String, ByVal password As String, ByVal encrypted As Boolean, ByVal webPageCall As Boolean, ByVal moduleId As Integer)
            Me.GetMaxRequestLengthAjaxAsync(portalid, username, password, encrypted, webPageCall, moduleId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload. It has six values and no operation-specific one.
        ''' </summary>
        Public Overloads Sub GetMaxRequestLengthAjaxAsync(ByVal portalid As Integer, ByVal username As String, ByVal password As String, ByVal encrypted As Boolean, ByVal webPageCall As Boolean, ByVal moduleId As Integer, ByVal userState As Object)
            If (Me.GetMaxRequestLengthAjaxOperationCompleted Is Nothing) Then
                Me.GetMaxRequestLengthAjaxOperationCompleted = AddressOf Me.OnGetMaxRequestLengthAjaxOperationCompleted
            End If
            ' The six shared values go in parameter order.
            Me.InvokeAsync("GetMaxRequestLengthAjax", New Object() {portalid, username, password, encrypted, webPageCall, moduleId}, Me.GetMaxRequestLengthAjaxOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for GetMaxRequestLengthAjaxAsync.
        ''' </summary>
        Private Sub OnGetMaxRequestLengthAjaxOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMaxRequestLengthAjaxCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' GetMaxRequestLengthAjaxCompletedEventArgs receives the Long inside Results.
                RaiseEvent GetMaxRequestLengthAjaxCompleted(Me, New GetMaxRequestLengthAjaxCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Header form with no body parameters. All context comes from
        ''' IWebAuthendicationHeaderValue.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("IWebAuthendicationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservices.DotNetNuke.com/GetMaxRequestLength", RequestNamespace:="http://webservices.DotNetNuke.com/", ResponseNamespace:="http://webservices.DotNetNuke.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMaxRequestLength() As Long
            ' New Object(-1) {} is an empty argument array, with an upper bound of -1, for
            ' operations that take no parameters.
            Dim results() As Object = Me.Invoke("GetMaxRequestLength", New Object(-1) {})
            ' The 64-bit value is returned as read. No range check or unit conversion happens
            ' here.
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetMaxRequestLengthAsync()
            Me.GetMaxRequestLengthAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload. Only userState distinguishes one pending call from another.
        ''' </summary>
        Public Overloads Sub GetMaxRequestLengthAsync(ByVal userState As Object)
            If (Me.GetMaxRequestLengthOperationCompleted Is Nothing) Then
                Me.GetMaxRequestLengthOperationCompleted = AddressOf Me.OnGetMaxRequestLengthOperationCompleted
            End If
            ' The same empty array is used for the asynchronous call, so the request body holds
            ' only the wrapper element.
            Me.InvokeAsync("GetMaxRequestLength", New Object(-1) {}, Me.GetMaxRequestLengthOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for GetMaxRequestLengthAsync.
        ''' </summary>
        Private Sub OnGetMaxRequestLengthOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMaxRequestLengthCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises GetMaxRequestLengthCompleted only when it has a subscriber.
                RaiseEvent GetMaxRequestLengthCompleted(Me, New GetMaxRequestLengthCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Ajax form of the root-folder listing. It takes the six shared values and returns an
        ''' IWebFolderInfo array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("IWebAuthendicationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservices.DotNetNuke.com/GetPortalRootFoldersAjax", RequestNamespace:="http://webservices.DotNetNuke.com/", ResponseNamespace:="http://webservices.DotNetNuke.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPortalRootFoldersAjax(ByVal portalid As Integer, ByVal username As String, ByVal password As String, ByVal encrypted As Boolean, ByVal webPageCall As Boolean, ByVal moduleId As Integer) As IWebFolderInfo()
            ' Root folders of the portal given by portalid.
            Dim results() As Object = Me.Invoke("GetPortalRootFoldersAjax", New Object() {portalid, username, password, encrypted, webPageCall, moduleId})
            ' Nothing when the response carries no list.
            Return CType(results(0),IWebFolderInfo())
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetPortalRootFoldersAjaxAsync(ByVal portalid As Integer, ByVal username As String, ByVal password As String, ByVal encrypted As Boolean, ByVal webPageCall As Boolean, ByVal moduleId As Integer)
            Me.GetPortalRootFoldersAjaxAsync(portalid, username, password, encrypted, webPageCall, moduleId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload with the six shared values.
        ''' </summary>
        Public Overloads Sub GetPortalRootFoldersAjaxAsync(ByVal portalid As Integer, ByVal username As String, ByVal password As String, ByVal encrypted As Boolean, ByVal webPageCall As Boolean, ByVal moduleId As Integer, ByVal userState As Object)
            If (Me.GetPortalRootFoldersAjaxOperationCompleted Is Nothing) Then
                Me.GetPortalRootFoldersAjaxOperationCompleted = AddressOf Me.OnGetPortalRootFoldersAjaxOperationCompleted
            End If
            ' The six values go in parameter order.
            Me.InvokeAsync("GetPortalRootFoldersAjax", New Object() {portalid, username, password, encrypted, webPageCall, moduleId}, Me.GetPortalRootFoldersAjaxOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for GetPortalRootFoldersAjaxAsync.
        ''' </summary>
        Private Sub OnGetPortalRootFoldersAjaxOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPortalRootFoldersAjaxCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the raw Results to GetPortalRootFoldersAjaxCompletedEventArgs.
                RaiseEvent GetPortalRootFoldersAjaxCompleted(Me, New GetPortalRootFoldersAjaxCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Header form of the root-folder listing, with an empty request body apart from the
        ''' wrapper element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservices.DotNetNuke.com/GetPortalRootFolders", RequestNamespace:="http://webservices.DotNetNuke.com/", ResponseNamespace:="http://webservices.DotNetNuke.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("IWebAuthendicationHeaderValue")>  _
        Public Function GetPortalRootFolders() As IWebFolderInfo()
            ' No arguments; the portal comes from the header or the service side.
            Dim results() As Object = Me.Invoke("GetPortalRootFolders", New Object(-1) {})
            ' Same cast as the Ajax form.
            Return CType(results(0),IWebFolderInfo())
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetPortalRootFoldersAsync()
            Me.GetPortalRootFoldersAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload, where every GetPortalRootFoldersAsync call ends.
        ''' </summary>
        Public Overloads Sub GetPortalRootFoldersAsync(ByVal userState As Object)
            If (Me.GetPortalRootFoldersOperationCompleted Is Nothing) Then
                Me.GetPortalRootFoldersOperationCompleted = AddressOf Me.OnGetPortalRootFoldersOperationCompleted
            End If
            ' An empty argument array, as in the blocking call.
            Me.InvokeAsync("GetPortalRootFolders", New Object(-1) {}, Me.GetPortalRootFoldersOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for GetPortalRootFoldersAsync.
        ''' </summary>
        Private Sub OnGetPortalRootFoldersOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPortalRootFoldersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises GetPortalRootFoldersCompleted with the raw Results.
                RaiseEvent GetPortalRootFoldersCompleted(Me, New GetPortalRootFoldersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Ajax form of the space-used query. It returns a String, and showQuota changes only what
        ''' the service is asked for, not how the answer is handled here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservices.DotNetNuke.com/GetPortalSpaceUsedAjax", RequestNamespace:="http://webservices.DotNetNuke.com/", ResponseNamespace:="http://webservices.DotNetNuke.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("IWebAuthendicationHeaderValue")>  _
        Public Function GetPortalSpaceUsedAjax(ByVal portalid As Integer, ByVal username As String, ByVal password As String, ByVal encrypted As Boolean, ByVal webPageCall As Boolean, ByVal moduleId As Integer, ByVal showQuota As Boolean) As String
            ' showQuota is the last of seven arguments and is sent as a Boolean element.
            Dim results() As Object = Me.Invoke("GetPortalSpaceUsedAjax", New Object() {portalid, username, password, encrypted, webPageCall, moduleId, showQuota})
            ' The string answer is returned unchanged.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetPortalSpaceUsedAjaxAsync(ByVal portalid As Integer, ByVal username As String, ByVal password As String, ByVal encrypted As Boolean, ByVal webPageCall As Boolean, ByVal moduleId As Integer, ByVal showQuota As Boolean)
            Me.GetPortalSpaceUsedAjaxAsync(portalid, username, password, encrypted, webPageCall, moduleId, showQuota, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload. showQuota is the seventh value.
        ''' </summary>
        Public Overloads Sub GetPortalSpaceUsedAjaxAsync(ByVal portalid As Integer, ByVal username As String, ByVal password As String, ByVal encrypted As Boolean, ByVal webPageCall As Boolean, ByVal moduleId As Integer, ByVal showQuota As Boolean, ByVal userState As Object)
            If (Me.GetPortalSpaceUsedAjaxOperationCompleted Is Nothing) Then
                Me.GetPortalSpaceUsedAjaxOperationCompleted = AddressOf Me.OnGetPortalSpaceUsedAjaxOperationCompleted
            End If
            ' The seven values go in parameter order.
            Me.InvokeAsync("GetPortalSpaceUsedAjax", New Object() {portalid, username, password, encrypted, webPageCall, moduleId, showQuota}, Me.GetPortalSpaceUsedAjaxOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for GetPortalSpaceUsedAjaxAsync.
        ''' </summary>
        Private Sub OnGetPortalSpaceUsedAjaxOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPortalSpaceUsedAjaxCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' GetPortalSpaceUsedAjaxCompletedEventArgs receives the string inside Results.
                RaiseEvent GetPortalSpaceUsedAjaxCompleted(Me, New GetPortalSpaceUsedAjaxCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Header form of the space-used query. The body holds only showQuota.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservices.DotNetNuke.com/GetPortalSpaceUsed", RequestNamespace:="http://webservices.DotNetNuke.com/", ResponseNamespace:="http://webservices.DotNetNuke.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("IWebAuthendicationHeaderValue")>  _
        Public Function GetPortalSpaceUsed(ByVal showQuota As Boolean) As String
            ' Only the showQuota flag travels in the body.
            Dim results() As Object = Me.Invoke("GetPortalSpaceUsed", New Object() {showQuota})
            ' The string answer is returned unchanged.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetPortalSpaceUsedAsync(ByVal showQuota As Boolean)
            Me.GetPortalSpaceUsedAsync(showQuota, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload, where every GetPortalSpaceUsedAsync call ends.
        ''' </summary>
        Public Overloads Sub GetPortalSpaceUsedAsync(ByVal showQuota As Boolean, ByVal userState As Object)
            If (Me.GetPortalSpaceUsedOperationCompleted Is Nothing) Then
                Me.GetPortalSpaceUsedOperationCompleted = AddressOf Me.OnGetPortalSpaceUsedOperationCompleted
            End If
            ' A one-element argument array holding the flag.
            Me.InvokeAsync("GetPortalSpaceUsed", New Object() {showQuota}, Me.GetPortalSpaceUsedOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for GetPortalSpaceUsedAsync.
        ''' </summary>
        Private Sub OnGetPortalSpaceUsedOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPortalSpaceUsedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises GetPortalSpaceUsedCompleted only when it has a subscriber.
                RaiseEvent GetPortalSpaceUsedCompleted(Me, New GetPortalSpaceUsedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Ajax form of the upload. bytes is marked base64Binary, so the whole file is sent as
        ''' base64 text: every 3 bytes become 4 characters. A 1,000-byte file takes 1,336
        ''' characters, 334 groups of 4 with the last group padded.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservices.DotNetNuke.com/UploadFileAjax", RequestNamespace:="http://webservices.DotNetNuke.com/", ResponseNamespace:="http://webservices.DotNetNuke.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("IWebAuthendicationHeaderValue")>  _
        Public Function UploadFileAjax(ByVal portalid As Integer, ByVal username As String, ByVal password As String, ByVal encrypted As Boolean, ByVal webPageCall As Boolean, ByVal moduleId As Integer, ByVal folderId As Integer, ByVal fileName As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal bytes() As Byte) As String
            ' The byte array is the ninth and last argument, after folder id and file name.
            Dim results() As Object = Me.Invoke("UploadFileAjax", New Object() {portalid, username, password, encrypted, webPageCall, moduleId, folderId, fileName, bytes})
            ' The service's string answer is returned unchanged.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub UploadFileAjaxAsync(ByVal portalid As Integer, ByVal username As String, ByVal password As String, ByVal encrypted As Boolean, ByVal webPageCall As Boolean, ByVal moduleId As Integer, ByVal folderId As Integer, ByVal fileName As String, ByVal bytes() As Byte)
            Me.UploadFileAjaxAsync(portalid, username, password, encrypted, webPageCall, moduleId, folderId, fileName, bytes, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload. The file bytes are the ninth value.
        ''' </summary>
        Public Overloads Sub UploadFileAjaxAsync(ByVal portalid As Integer, ByVal username As String, ByVal password As String, ByVal encrypted As Boolean, ByVal webPageCall As Boolean, ByVal moduleId As Integer, ByVal folderId As Integer, ByVal fileName As String, ByVal bytes() As Byte, ByVal userState As Object)
            If (Me.UploadFileAjaxOperationCompleted Is Nothing) Then
                Me.UploadFileAjaxOperationCompleted = AddressOf Me.OnUploadFileAjaxOperationCompleted
            End If
            ' The byte array is held by the argument array until the request has been written.
            ' Changing its contents before completion can alter what is sent.
            Me.InvokeAsync("UploadFileAjax", New Object() {portalid, username, password, encrypted, webPageCall, moduleId, folderId, fileName, bytes}, Me.UploadFileAjaxOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for UploadFileAjaxAsync.
        ''' </summary>
        Private Sub OnUploadFileAjaxOperationCompleted(ByVal arg As Object)
            If (Not (Me.UploadFileAjaxCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the Results array, holding the string answer, to
                ' UploadFileAjaxCompletedEventArgs.
                RaiseEvent UploadFileAjaxCompleted(Me, New UploadFileAjaxCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Header form of the upload. The body holds folderId, fileName and the base64-encoded
        ''' bytes, in that order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("IWebAuthendicationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservices.DotNetNuke.com/UploadFile", RequestNamespace:="http://webservices.DotNetNuke.com/", ResponseNamespace:="http://webservices.DotNetNuke.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UploadFile(ByVal folderId As Integer, ByVal fileName As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal bytes() As Byte) As String
            ' The same base64 growth applies as in UploadFileAjax. The whole file is sent in one
            ' request.
            Dim results() As Object = Me.Invoke("UploadFile", New Object() {folderId, fileName, bytes})
            ' The string answer is returned unchanged.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub UploadFileAsync(ByVal folderId As Integer, ByVal fileName As String, ByVal bytes() As Byte)
            Me.UploadFileAsync(folderId, fileName, bytes, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload, where every UploadFileAsync call ends.
        ''' </summary>
        Public Overloads Sub UploadFileAsync(ByVal folderId As Integer, ByVal fileName As String, ByVal bytes() As Byte, ByVal userState As Object)
            If (Me.UploadFileOperationCompleted Is Nothing) Then
                Me.UploadFileOperationCompleted = AddressOf Me.OnUploadFileOperationCompleted
            End If
            ' The three values go in parameter order. The byte array is referenced, not copied, by
            ' the argument array.
            Me.InvokeAsync("UploadFile", New Object() {folderId, fileName, bytes}, Me.UploadFileOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for UploadFileAsync.
        ''' </summary>
        Private Sub OnUploadFileOperationCompleted(ByVal arg As Object)
            If (Not (Me.UploadFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises UploadFileCompleted with the raw Results.
                RaiseEvent UploadFileCompleted(Me, New UploadFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless call that carries the header and returns a single string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservices.DotNetNuke.com/PortalsOnServer", RequestNamespace:="http://webservices.DotNetNuke.com/", ResponseNamespace:="http://webservices.DotNetNuke.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("IWebAuthendicationHeaderValue")>  _
        Public Function PortalsOnServer() As String
            ' No parameters; the result is a single string passed through unchanged.
            Dim results() As Object = Me.Invoke("PortalsOnServer", New Object(-1) {})
            ' The string answer is returned unchanged.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub PortalsOnServerAsync()
            Me.PortalsOnServerAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload with only userState.
        ''' </summary>
        Public Overloads Sub PortalsOnServerAsync(ByVal userState As Object)
            If (Me.PortalsOnServerOperationCompleted Is Nothing) Then
                Me.PortalsOnServerOperationCompleted = AddressOf Me.OnPortalsOnServerOperationCompleted
            End If
            ' An empty argument array, as in the blocking call.
            Me.InvokeAsync("PortalsOnServer", New Object(-1) {}, Me.PortalsOnServerOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for PortalsOnServerAsync.
        ''' </summary>
        Private Sub OnPortalsOnServerOperationCompleted(ByVal arg As Object)
            If (Not (Me.PortalsOnServerCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises PortalsOnServerCompleted only when it has a subscriber.
                RaiseEvent PortalsOnServerCompleted(Me, New PortalsOnServerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless call that carries the header. The request body holds only the wrapper
        ''' element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("IWebAuthendicationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservices.DotNetNuke.com/GetVersion", RequestNamespace:="http://webservices.DotNetNuke.com/", ResponseNamespace:="http://webservices.DotNetNuke.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVersion() As String
            ' Parameterless call whose string result is passed through unchanged.
            Dim results() As Object = Me.Invoke("GetVersion", New Object(-1) {})
            ' The string answer is returned unchanged.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetVersionAsync()
            Me.GetVersionAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload with only userState.
        ''' </summary>
        Public Overloads Sub GetVersionAsync(ByVal userState As Object)
            If (Me.GetVersionOperationCompleted Is Nothing) Then
                Me.GetVersionOperationCompleted = AddressOf Me.OnGetVersionOperationCompleted
            End If
            ' An empty argument array.
            Me.InvokeAsync("GetVersion", New Object(-1) {}, Me.GetVersionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for GetVersionAsync.
        ''' </summary>
        Private Sub OnGetVersionOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVersionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the raw Results to GetVersionCompletedEventArgs.
                RaiseEvent GetVersionCompleted(Me, New GetVersionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Carries the header and two body elements, UnEncryptedData then Key. Both values go over
        ''' the wire as plain XML text within the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservices.DotNetNuke.com/EncryptData", RequestNamespace:="http://webservices.DotNetNuke.com/", ResponseNamespace:="http://webservices.DotNetNuke.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("IWebAuthendicationHeaderValue")>  _
        Public Function EncryptData(ByVal UnEncryptedData As String, ByVal Key As String) As String
            ' Both the data and the key are sent in the request body, and the work is done by the
            ' service.
            Dim results() As Object = Me.Invoke("EncryptData", New Object() {UnEncryptedData, Key})
            ' The resulting string is returned unchanged. No decoding or validation happens in the
            ' proxy.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub EncryptDataAsync(ByVal UnEncryptedData As String, ByVal Key As String)
            Me.EncryptDataAsync(UnEncryptedData, Key, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload. The data comes first and the key second, as in the blocking call.
        ''' </summary>
        Public Overloads Sub EncryptDataAsync(ByVal UnEncryptedData As String, ByVal Key As String, ByVal userState As Object)
            If (Me.EncryptDataOperationCompleted Is Nothing) Then
                Me.EncryptDataOperationCompleted = AddressOf Me.OnEncryptDataOperationCompleted
            End If
            ' Swapping the two strings still compiles, because both are String, but it would send
            ' the key as the data.
            Me.InvokeAsync("EncryptData", New Object() {UnEncryptedData, Key}, Me.EncryptDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for EncryptDataAsync.
        ''' </summary>
        Private Sub OnEncryptDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.EncryptDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises EncryptDataCompleted with the raw Results.
                RaiseEvent EncryptDataCompleted(Me, New EncryptDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Carries the header and two body elements, EncryptedData then Key.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("IWebAuthendicationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservices.DotNetNuke.com/UnEncryptData", RequestNamespace:="http://webservices.DotNetNuke.com/", ResponseNamespace:="http://webservices.DotNetNuke.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UnEncryptData(ByVal EncryptedData As String, ByVal Key As String) As String
            ' Both the encrypted data and the key go to the service in the body.
            Dim results() As Object = Me.Invoke("UnEncryptData", New Object() {EncryptedData, Key})
            ' The service's string is returned unchanged.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub UnEncryptDataAsync(ByVal EncryptedData As String, ByVal Key As String)
            Me.UnEncryptDataAsync(EncryptedData, Key, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload. The order is data first, key second.
        ''' </summary>
        Public Overloads Sub UnEncryptDataAsync(ByVal EncryptedData As String, ByVal Key As String, ByVal userState As Object)
            If (Me.UnEncryptDataOperationCompleted Is Nothing) Then
                Me.UnEncryptDataOperationCompleted = AddressOf Me.OnUnEncryptDataOperationCompleted
            End If
            ' Both arguments are String, so the compiler cannot catch a swapped order.
            Me.InvokeAsync("UnEncryptData", New Object() {EncryptedData, Key}, Me.UnEncryptDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for UnEncryptDataAsync.
        ''' </summary>
        Private Sub OnUnEncryptDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.UnEncryptDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises UnEncryptDataCompleted only when it has a subscriber.
                RaiseEvent UnEncryptDataCompleted(Me, New UnEncryptDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Looks up a user by PortalID and Username. The response element is deserialized into
        ''' UserInfo. The element names are PortalID and Username, with that exact case.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservices.DotNetNuke.com/GetUser", RequestNamespace:="http://webservices.DotNetNuke.com/", ResponseNamespace:="http://webservices.DotNetNuke.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("IWebAuthendicationHeaderValue")>  _
        Public Function GetUser(ByVal PortalID As Integer, ByVal Username As String) As UserInfo
            ' Two values in parameter order: PortalID, then Username.
            Dim results() As Object = Me.Invoke("GetUser", New Object() {PortalID, Username})
            ' The response element is cast to UserInfo. If the response holds no user, the result
            ' is Nothing.
            Return CType(results(0),UserInfo)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetUserAsync(ByVal PortalID As Integer, ByVal Username As String)
            Me.GetUserAsync(PortalID, Username, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload, where every GetUserAsync call ends.
        ''' </summary>
        Public Overloads Sub GetUserAsync(ByVal PortalID As Integer, ByVal Username As String, ByVal userState As Object)
            If (Me.GetUserOperationCompleted Is Nothing) Then
                Me.GetUserOperationCompleted = AddressOf Me.OnGetUserOperationCompleted
            End If
            ' The same two values as the blocking call.
            Me.InvokeAsync("GetUser", New Object() {PortalID, Username}, Me.GetUserOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for GetUserAsync.
        ''' </summary>
        Private Sub OnGetUserOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' GetUserCompletedEventArgs receives the deserialized UserInfo inside Results.
                RaiseEvent GetUserCompleted(Me, New GetUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends seven body elements: PortalID, NewUsername, FirstName, LastName, DisplayName,
        ''' email and Newpassword. Element names follow the parameter names exactly, including case,
        ''' so email and Newpassword must keep their spelling.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("IWebAuthendicationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservices.DotNetNuke.com/CreateUser", RequestNamespace:="http://webservices.DotNetNuke.com/", ResponseNamespace:="http://webservices.DotNetNuke.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateUser(ByVal PortalID As Integer, ByVal NewUsername As String, ByVal FirstName As String, ByVal LastName As String, ByVal DisplayName As String, ByVal email As String, ByVal Newpassword As String) As String
            ' Newpassword is sent in the request body along with the other user details.
            Dim results() As Object = Me.Invoke("CreateUser", New Object() {PortalID, NewUsername, FirstName, LastName, DisplayName, email, Newpassword})
            ' The string result is returned unchanged. This proxy does not interpret it.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub CreateUserAsync(ByVal PortalID As Integer, ByVal NewUsername As String, ByVal FirstName As String, ByVal LastName As String, ByVal DisplayName As String, ByVal email As String, ByVal Newpassword As String)
            Me.CreateUserAsync(PortalID, NewUsername, FirstName, LastName, DisplayName, email, Newpassword, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload. Six of the seven values are strings, so their order must be kept by
        ''' position alone.
        ''' </summary>
        Public Overloads Sub CreateUserAsync(ByVal PortalID As Integer, ByVal NewUsername As String, ByVal FirstName As String, ByVal LastName As String, ByVal DisplayName As String, ByVal email As String, ByVal Newpassword As String, ByVal userState As Object)
            If (Me.CreateUserOperationCompleted Is Nothing) Then
                Me.CreateUserOperationCompleted = AddressOf Me.OnCreateUserOperationCompleted
            End If
            ' The same seven values in the same order as the blocking call, with userState passed
            ' separately to InvokeAsync.
            Me.InvokeAsync("CreateUser", New Object() {PortalID, NewUsername, FirstName, LastName, DisplayName, email, Newpassword}, Me.CreateUserOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for CreateUserAsync.
        ''' </summary>
        Private Sub OnCreateUserOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises CreateUserCompleted with the raw Results.
                RaiseEvent CreateUserCompleted(Me, New CreateUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending asynchronous call started with this userState, and its Completed
        ''' event reports Cancelled.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Simply forwards to the base class.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Holds the only rule for what counts as a local endpoint. Both the constructor and the
        ''' Url setter call it, so changing it changes when default credentials are switched on and
        ''' off.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' This guard runs before the Uri constructor, which does not accept Nothing. A missing
            ' URL simply counts as not local.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' Early exit before any parsing. Callers then treat the URL as not local.
                Return false
            End If
            ' The Uri constructor throws UriFormatException for a relative or malformed string.
            ' Through this method that exception reaches the class constructor, via the configured
            ' URL, and any assignment to Url.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Both conditions must hold. Example: host localhost on port 8080 gives True. Host
            ' localhost on port 80 gives False, and another host on port 8080 gives False. The
            ' host is compared as text, ignoring case, so LocalHost and LOCALHOST match. A numeric
            ' loopback address does not match, because it is a different host string.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            ' Every URL that is not localhost with a port of at least 1024 ends here, including
            ' URLs on the same machine written another way.
            Return false
        End Function
    End Class
    
End Namespace
