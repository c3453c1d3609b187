' Wraps a WCF channel to a remote file-and-folder service, so callers can add folders, copy and
' delete files, list and fetch files and folders, and read a request-size limit and the space
' used, with each call carrying an IWebAuthenticationHeader. Every operation is offered three
' ways: a blocking call, a Begin/End pair built on IAsyncResult, and an ...Async method that
' reports through a ...Completed event. The overloads that take loose arguments pack them into a
' request message and call the request-based member through a cast to IWebFileManager, and that
' member forwards to MyBase.Channel; on return they unwrap the response's Value. The event path
' runs through ClientBase.InvokeAsync in three steps: a private OnBegin delegate receives the
' arguments as an object array, an OnEnd delegate turns the result back into an object array, and
' an On...Completed callback raises the event. The delegates for that path are created on first
' use and cached per instance in the private fields.
Option Strict On
Option Explicit On

Imports System
Imports System.ServiceModel


Namespace IWebCF
    
    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over these members instead of into them. The
    ''' class is both a ClientBase over the IWebFileManager contract and an implementation of that
    ''' same contract. That is what lets the argument-taking overloads reach the request-based
    ''' members through CType(Me, IWebFileManager), whatever name each implementing member carries.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0")>  _
    Public Class WebFileManagerClient
        Inherits System.ServiceModel.ClientBase(Of ValdeLia.IWebCF.IWebFileManager)
        Implements ValdeLia.IWebCF.IWebFileManager
        
        ''' <summary>
        ''' Begin step handed to InvokeAsync by AddFolderAsync. It stays Nothing until the first
        ''' AddFolderAsync call on this instance, and every later call reuses the same delegate.
        ''' Each operation below has the same trio of begin, end and completed fields, filled the
        ''' same way.
        ''' </summary>
        Private onBeginAddFolderDelegate As BeginOperationDelegate
        
        ''' <summary>
        ''' End step for AddFolderAsync. InvokeAsync calls it with the IAsyncResult once the channel
        ''' call finishes, and the object array it returns becomes the Results seen by the completed
        ''' callback.
        ''' </summary>
        Private onEndAddFolderDelegate As EndOperationDelegate
        
        ''' <summary>
        ''' Completion callback for AddFolderAsync. InvokeAsync posts the
        ''' InvokeAsyncCompletedEventArgs to it through the synchronization context captured when
        ''' the call started, if there was one, so UI callers get the event on their own thread.
        ''' </summary>
        Private onAddFolderCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Begin, end and completed delegates for CopyFileAsync, cached like the AddFolder trio and
        ''' set only inside CopyFileAsync.
        ''' </summary>
        Private onBeginCopyFileDelegate As BeginOperationDelegate
        
        Private onEndCopyFileDelegate As EndOperationDelegate
        
        Private onCopyFileCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate trio for DefaultProtectedFoldersAsync, created lazily on the first call of that
        ''' method.
        ''' </summary>
        Private onBeginDefaultProtectedFoldersDelegate As BeginOperationDelegate
        
        Private onEndDefaultProtectedFoldersDelegate As EndOperationDelegate
        
        Private onDefaultProtectedFoldersCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate trio for DeleteFilesAsync, created lazily and reused by every later
        ''' DeleteFilesAsync call on this client.
        ''' </summary>
        Private onBeginDeleteFilesDelegate As BeginOperationDelegate
        
        Private onEndDeleteFilesDelegate As EndOperationDelegate
        
        Private onDeleteFilesCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate trio for GetFilesByFolderAsync, filled on first use.
        ''' </summary>
        Private onBeginGetFilesByFolderDelegate As BeginOperationDelegate
        
        Private onEndGetFilesByFolderDelegate As EndOperationDelegate
        
        Private onGetFilesByFolderCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate trio for GetFileByIdAsync, filled on first use.
        ''' </summary>
        Private onBeginGetFileByIdDelegate As BeginOperationDelegate
        
        Private onEndGetFileByIdDelegate As EndOperationDelegate
        
        Private onGetFileByIdCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate trio for GetFoldersByParentAsync, filled on first use.
        ''' </summary>
        Private onBeginGetFoldersByParentDelegate As BeginOperationDelegate
        
        Private onEndGetFoldersByParentDelegate As EndOperationDelegate
        
        Private onGetFoldersByParentCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate trio for GetFolderByIdAsync, filled on first use.
        ''' </summary>
        Private onBeginGetFolderByIdDelegate As BeginOperationDelegate
        
        Private onEndGetFolderByIdDelegate As EndOperationDelegate
        
        Private onGetFolderByIdCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate trio for GetMaxRequestLengthAsync, filled on first use.
        ''' </summary>
        Private onBeginGetMaxRequestLengthDelegate As BeginOperationDelegate
        
        Private onEndGetMaxRequestLengthDelegate As EndOperationDelegate
        
        Private onGetMaxRequestLengthCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate trio for GetPortalRootFoldersAsync, filled on first use.
        ''' </summary>
        Private onBeginGetPortalRootFoldersDelegate As BeginOperationDelegate
        
        Private onEndGetPortalRootFoldersDelegate As EndOperationDelegate
        
        Private onGetPortalRootFoldersCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate trio for GetPortalSpaceUsedAsync, filled on first use.
        ''' </summary>
        Private onBeginGetPortalSpaceUsedDelegate As BeginOperationDelegate
        
        Private onEndGetPortalSpaceUsedDelegate As EndOperationDelegate
        
        Private onGetPortalSpaceUsedCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' With no arguments, ClientBase takes the binding and address from the client endpoint
        ''' configured for the IWebFileManager contract in the application configuration.
        ''' </summary>
        Public Sub New()
            MyBase.New()
        End Sub
        
        ''' <summary>
        ''' Selects the client endpoint element by its name, which is what picks one endpoint when
        ''' the configuration holds several for this contract.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Keeps the binding and behaviors of the named endpoint but sends to the given address
        ''' string instead of the configured one.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same as the string form, but the EndpointAddress can also carry an identity and address
        ''' headers along with the URI.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Builds the client entirely from code: the binding and address given here are used, and
        ''' no endpoint element is read from configuration.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Raised once per AddFolderAsync call. AddFolder yields no value, so handlers get plain
        ''' AsyncCompletedEventArgs and should check Error and Cancelled to learn whether the call
        ''' succeeded.
        ''' </summary>
        Public Event AddFolderCompleted As System.EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
        
        ''' <summary>
        ''' Raised once per CopyFileAsync call. The args are built from the Results array, whose
        ''' only element is the string OnEndCopyFile produced.
        ''' </summary>
        Public Event CopyFileCompleted As System.EventHandler(Of CopyFileCompletedEventArgs)
        
        ''' <summary>
        ''' Raised once per DefaultProtectedFoldersAsync call, with the Boolean result boxed in
        ''' Results(0).
        ''' </summary>
        Public Event DefaultProtectedFoldersCompleted As System.EventHandler(Of DefaultProtectedFoldersCompletedEventArgs)
        
        ''' <summary>
        ''' Raised once per DeleteFilesAsync call, with the string reply in Results(0).
        ''' </summary>
        Public Event DeleteFilesCompleted As System.EventHandler(Of DeleteFilesCompletedEventArgs)
        
        ''' <summary>
        ''' Raised once per GetFilesByFolderAsync call, with the file list in Results(0).
        ''' </summary>
        Public Event GetFilesByFolderCompleted As System.EventHandler(Of GetFilesByFolderCompletedEventArgs)
        
        ''' <summary>
        ''' Raised once per GetFileByIdAsync call, with the single file record in Results(0).
        ''' </summary>
        Public Event GetFileByIdCompleted As System.EventHandler(Of GetFileByIdCompletedEventArgs)
        
        ''' <summary>
        ''' Raised once per GetFoldersByParentAsync call, with the folder list in Results(0).
        ''' </summary>
        Public Event GetFoldersByParentCompleted As System.EventHandler(Of GetFoldersByParentCompletedEventArgs)
        
        ''' <summary>
        ''' Raised once per GetFolderByIdAsync call, with the single folder record in Results(0).
        ''' </summary>
        Public Event GetFolderByIdCompleted As System.EventHandler(Of GetFolderByIdCompletedEventArgs)
        
        ''' <summary>
        ''' Raised once per GetMaxRequestLengthAsync call, with a boxed Long in Results(0).
        ''' </summary>
        Public Event GetMaxRequestLengthCompleted As System.EventHandler(Of GetMaxRequestLengthCompletedEventArgs)
        
        ''' <summary>
        ''' Raised once per GetPortalRootFoldersAsync call, with the folder list in Results(0).
        ''' </summary>
        Public Event GetPortalRootFoldersCompleted As System.EventHandler(Of GetPortalRootFoldersCompletedEventArgs)
        
        ''' <summary>
        ''' Raised once per GetPortalSpaceUsedAsync call, with the string reply in Results(0).
        ''' </summary>
        Public Event GetPortalSpaceUsedCompleted As System.EventHandler(Of GetPortalSpaceUsedCompletedEventArgs)
        
        ''' <summary>
        ''' Implements IWebFileManager.AddFolder by passing the message straight to the channel.
        ''' Both the blocking overload below and any caller that holds the client as IWebFileManager
        ''' end up here. Faults and communication errors from the channel propagate to the caller
        ''' unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function AddFolder(ByVal request As AddFolderRequest) As AddFolderResponse Implements IWebFileManager.AddFolder
            Return MyBase.Channel.AddFolder(request)
        End Function
        
        ''' <summary>
        ''' Packs the three arguments into an AddFolderRequest and sends it synchronously, blocking
        ''' until the service answers or the channel throws. The call goes through the interface
        ''' cast, so it lands on whichever member implements IWebFileManager.AddFolder. The CType on
        ''' Header is to its own declared type, so no conversion takes place.
        ''' </summary>
        Public Sub AddFolder(ByVal Header As ValdeLia.IWebCF.IWebAuthenticationHeader, ByVal NewFolderName As String, ByVal ParentFolderId As Integer)
            Dim inValue As AddFolderRequest = New AddFolderRequest()
            inValue.Header = CType(Header,IWebAuthenticationHeader)
            inValue.NewFolderName = NewFolderName
            inValue.ParentFolderId = ParentFolderId
            Dim retVal As AddFolderResponse = CType(Me,IWebFileManager).AddFolder(inValue)
        End Sub
        
        ''' <summary>
        ''' Request-based begin half of the IAsyncResult pattern. The IAsyncResult it returns must
        ''' be passed to the interface's EndAddFolder to finish the call and observe any fault.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginAddFolder(ByVal request As AddFolderRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IWebFileManager.BeginAddFolder
            Return MyBase.Channel.BeginAddFolder(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Builds the same request as the blocking overload, then starts it without waiting. The
        ''' callback runs when the channel completes, and asyncState comes back as
        ''' IAsyncResult.AsyncState.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginAddFolder(ByVal Header As ValdeLia.IWebCF.IWebAuthenticationHeader, ByVal NewFolderName As String, ByVal ParentFolderId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As AddFolderRequest = New AddFolderRequest()
            inValue.Header = CType(Header,IWebAuthenticationHeader)
            inValue.NewFolderName = NewFolderName
            inValue.ParentFolderId = ParentFolderId
            Return CType(Me,IWebFileManager).BeginAddFolder(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Implements IWebFileManager.EndAddFolder under a prefixed name. A public EndAddFolder
        ''' with the same single IAsyncResult parameter already exists, and VB cannot overload on
        ''' return type alone, so this member is reached through the interface.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function IWebCF_IWebFileManager_EndAddFolder(ByVal result As System.IAsyncResult) As AddFolderResponse Implements IWebFileManager.EndAddFolder
            Return MyBase.Channel.EndAddFolder(result)
        End Function
        
        ''' <summary>
        ''' Completes a call started by either BeginAddFolder overload, and any error from the
        ''' service is thrown here. It passes nothing back because AddFolder gives its callers no
        ''' value.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Sub EndAddFolder(ByVal result As System.IAsyncResult)
            Dim retVal As AddFolderResponse = CType(Me,IWebFileManager).EndAddFolder(result)
        End Sub
        
        ''' <summary>
        ''' Begin step for InvokeAsync. It reads inValues by position, so the order Header,
        ''' NewFolderName, ParentFolderId must match the array built in AddFolderAsync. Example: {h,
        ''' "Docs", 7} yields Header h, NewFolderName "Docs" and ParentFolderId 7; reordering the
        ''' array would make these casts throw or assign the wrong values. Option Strict requires
        ''' each element to be cast out of Object explicitly.
        ''' </summary>
        Private Function OnBeginAddFolder(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Header As IWebAuthenticationHeader = CType(inValues(0),IWebAuthenticationHeader)
            Dim NewFolderName As String = CType(inValues(1),String)
            Dim ParentFolderId As Integer = CType(inValues(2),Integer)
            Return Me.BeginAddFolder(Header, NewFolderName, ParentFolderId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' End step. It finishes the call and returns Nothing, so the completion args for AddFolder
        ''' carry no Results. An exception thrown by EndAddFolder is caught by InvokeAsync and
        ''' reaches the handler as e.Error rather than propagating.
        ''' </summary>
        Private Function OnEndAddFolder(ByVal result As System.IAsyncResult) As Object()
            Me.EndAddFolder(result)
            Return Nothing
        End Function
        
        ''' <summary>
        ''' Receives the InvokeAsyncCompletedEventArgs as state, once per AddFolderAsync call.
        ''' Testing the hidden AddFolderCompletedEvent field first skips the cast and the new args
        ''' when nobody is subscribed. The error, cancel flag and user state are copied across
        ''' unchanged.
        ''' </summary>
        Private Sub OnAddFolderCompleted(ByVal state As Object)
            If (Not (Me.AddFolderCompletedEvent) Is Nothing) Then
                Dim e As InvokeAsyncCompletedEventArgs = CType(state,InvokeAsyncCompletedEventArgs)
                RaiseEvent AddFolderCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Starts AddFolder in the background with a Nothing user state, so handlers cannot tell
        ''' overlapping calls apart by UserState.
        ''' </summary>
        Public Sub AddFolderAsync(ByVal Header As ValdeLia.IWebCF.IWebAuthenticationHeader, ByVal NewFolderName As String, ByVal ParentFolderId As Integer)
            Me.AddFolderAsync(Header, NewFolderName, ParentFolderId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates the three delegates if they are still Nothing, then hands InvokeAsync the
        ''' arguments as an object array. It returns at once, and the outcome, including any
        ''' failure, arrives only through AddFolderCompleted, where userState reappears as
        ''' e.UserState.
        ''' </summary>
        Public Sub AddFolderAsync(ByVal Header As ValdeLia.IWebCF.IWebAuthenticationHeader, ByVal NewFolderName As String, ByVal ParentFolderId As Integer, ByVal userState As Object)
            If (Me.onBeginAddFolderDelegate Is Nothing) Then
                Me.onBeginAddFolderDelegate = AddressOf Me.OnBeginAddFolder
            End If
            If (Me.onEndAddFolderDelegate Is Nothing) Then
                Me.onEndAddFolderDelegate = AddressOf Me.OnEndAddFolder
            End If
            If (Me.onAddFolderCompletedDelegate Is Nothing) Then
                Me.onAddFolderCompletedDelegate = AddressOf Me.OnAddFolderCompleted
            End If
            ' The array order here fixes the indices OnBeginAddFolder reads: 0 header, 1 folder
            ' name, 2 parent folder id.
            MyBase.InvokeAsync(Me.onBeginAddFolderDelegate, New Object() {Header, NewFolderName, ParentFolderId}, Me.onEndAddFolderDelegate, Me.onAddFolderCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards the CopyFileRequest to the channel and returns the whole IWebResponseOf_String
        ''' wrapper. The overload below returns only the wrapper's Value.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function CopyFile(ByVal request As CopyFileRequest) As IWebResponseOf_String Implements IWebFileManager.CopyFile
            Return MyBase.Channel.CopyFile(request)
        End Function
        
        ''' <summary>
        ''' Fills a CopyFileRequest with the source file id, target name and target folder id, sends
        ''' it, and returns the response's Value string. The response must not be Nothing, because
        ''' Value is read from it directly.
        ''' </summary>
        Public Function CopyFile(ByVal Header As ValdeLia.IWebCF.IWebAuthenticationHeader, ByVal SourceFileID As Integer, ByVal TargetFileName As String, ByVal TargetFolderId As Integer) As String
            Dim inValue As CopyFileRequest = New CopyFileRequest()
            inValue.Header = CType(Header,IWebAuthenticationHeader)
            inValue.SourceFileID = SourceFileID
            inValue.TargetFileName = TargetFileName
            inValue.TargetFolderId = TargetFolderId
            Dim retVal As IWebResponseOf_String = CType(Me,IWebFileManager).CopyFile(inValue)
            Return retVal.Value
        End Function
        
        ''' <summary>
        ''' Request-based begin for CopyFile. Pair the IAsyncResult it returns with the interface's
        ''' EndCopyFile to get the wrapper back.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginCopyFile(ByVal request As CopyFileRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IWebFileManager.BeginCopyFile
            Return MyBase.Channel.BeginCopyFile(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Builds the request the same way the blocking CopyFile does and starts it. The string
        ''' result is collected later through EndCopyFile(result).
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginCopyFile(ByVal Header As ValdeLia.IWebCF.IWebAuthenticationHeader, ByVal SourceFileID As Integer, ByVal TargetFileName As String, ByVal TargetFolderId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As CopyFileRequest = New CopyFileRequest()
            inValue.Header = CType(Header,IWebAuthenticationHeader)
            inValue.SourceFileID = SourceFileID
            inValue.TargetFileName = TargetFileName
            inValue.TargetFolderId = TargetFolderId
            Return CType(Me,IWebFileManager).BeginCopyFile(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Carries a prefixed name for the same reason as the AddFolder end member: it shares
        ''' EndCopyFile's parameter list with the public unwrapping overload but returns the wrapper
        ''' instead.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function IWebCF_IWebFileManager_EndCopyFile(ByVal result As System.IAsyncResult) As IWebResponseOf_String Implements IWebFileManager.EndCopyFile
            Return MyBase.Channel.EndCopyFile(result)
        End Function
        
        ''' <summary>
        ''' Finishes the call and unwraps the response to its Value string, the same value the
        ''' blocking overload would have returned.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function EndCopyFile(ByVal result As System.IAsyncResult) As String
            Dim retVal As IWebResponseOf_String = CType(Me,IWebFileManager).EndCopyFile(result)
            Return retVal.Value
        End Function
        
        ''' <summary>
        ''' Reads four positional arguments: index 0 header, 1 source file id, 2 target name, 3
        ''' target folder id, matching CopyFileAsync's array. Example: {h, 12, "copy.txt", 4} copies
        ''' file 12 into folder 4 as "copy.txt".
        ''' </summary>
        Private Function OnBeginCopyFile(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Header As IWebAuthenticationHeader = CType(inValues(0),IWebAuthenticationHeader)
            Dim SourceFileID As Integer = CType(inValues(1),Integer)
            Dim TargetFileName As String = CType(inValues(2),String)
            Dim TargetFolderId As Integer = CType(inValues(3),Integer)
            Return Me.BeginCopyFile(Header, SourceFileID, TargetFileName, TargetFolderId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the string in a one-element array, which InvokeAsync exposes as e.Results, so
        ''' Results(0) holds the copy result.
        ''' </summary>
        Private Function OnEndCopyFile(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndCopyFile(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises CopyFileCompleted only when a handler is attached, passing the Results array on
        ''' to CopyFileCompletedEventArgs together with the error, cancel flag and user state.
        ''' </summary>
        Private Sub OnCopyFileCompleted(ByVal state As Object)
            If (Not (Me.CopyFileCompletedEvent) Is Nothing) Then
                Dim e As InvokeAsyncCompletedEventArgs = CType(state,InvokeAsyncCompletedEventArgs)
                RaiseEvent CopyFileCompleted(Me, New CopyFileCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Starts CopyFile without a user state.
        ''' </summary>
        Public Sub CopyFileAsync(ByVal Header As ValdeLia.IWebCF.IWebAuthenticationHeader, ByVal SourceFileID As Integer, ByVal TargetFileName As String, ByVal TargetFolderId As Integer)
            Me.CopyFileAsync(Header, SourceFileID, TargetFileName, TargetFolderId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses the same lazy delegate setup as AddFolderAsync. The four-element array built here
        ''' must stay in the order OnBeginCopyFile reads.
        ''' </summary>
        Public Sub CopyFileAsync(ByVal Header As ValdeLia.IWebCF.IWebAuthenticationHeader, ByVal SourceFileID As Integer, ByVal TargetFileName As String, ByVal TargetFolderId As Integer, ByVal userState As Object)
            If (Me.onBeginCopyFileDelegate Is Nothing) Then
                Me.onBeginCopyFileDelegate = AddressOf Me.OnBeginCopyFile
            End If
            If (Me.onEndCopyFileDelegate Is Nothing) Then
                Me.onEndCopyFileDelegate = AddressOf Me.OnEndCopyFile
            End If
            If (Me.onCopyFileCompletedDelegate Is Nothing) Then
                Me.onCopyFileCompletedDelegate = AddressOf Me.OnCopyFileCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginCopyFileDelegate, New Object() {Header, SourceFileID, TargetFileName, TargetFolderId}, Me.onEndCopyFileDelegate, Me.onCopyFileCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Sends a FolderIdRequest and returns the Boolean wrapper. GetFilesByFolder,
        ''' GetFoldersByParent and GetFolderById use the same request type, so a change to
        ''' FolderIdRequest affects all four operations.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function DefaultProtectedFolders(ByVal request As FolderIdRequest) As IWebResponseOf_Boolean Implements IWebFileManager.DefaultProtectedFolders
            Return MyBase.Channel.DefaultProtectedFolders(request)
        End Function
        
        ''' <summary>
        ''' Sends a single folder id with the header and returns the Boolean Value of the response;
        ''' as with CopyFile, the response must not be Nothing.
        ''' </summary>
        Public Function DefaultProtectedFolders(ByVal Header As ValdeLia.IWebCF.IWebAuthenticationHeader, ByVal FolderID As Integer) As Boolean
            Dim inValue As FolderIdRequest = New FolderIdRequest()
            inValue.Header = CType(Header,IWebAuthenticationHeader)
            inValue.FolderID = FolderID
            Dim retVal As IWebResponseOf_Boolean = CType(Me,IWebFileManager).DefaultProtectedFolders(inValue)
            Return retVal.Value
        End Function
        
        ''' <summary>
        ''' Request-based begin for DefaultProtectedFolders; it is finished by the interface's
        ''' EndDefaultProtectedFolders.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginDefaultProtectedFolders(ByVal request As FolderIdRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IWebFileManager.BeginDefaultProtectedFolders
            Return MyBase.Channel.BeginDefaultProtectedFolders(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Builds the FolderIdRequest the same way the blocking overload does and starts it
        ''' asynchronously.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginDefaultProtectedFolders(ByVal Header As ValdeLia.IWebCF.IWebAuthenticationHeader, ByVal FolderID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As FolderIdRequest = New FolderIdRequest()
            inValue.Header = CType(Header,IWebAuthenticationHeader)
            inValue.FolderID = FolderID
            Return CType(Me,IWebFileManager).BeginDefaultProtectedFolders(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Prefixed interface implementation, because the public EndDefaultProtectedFolders takes
        ''' the same IAsyncResult but returns a Boolean.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function IWebCF_IWebFileManager_EndDefaultProtectedFolders(ByVal result As System.IAsyncResult) As IWebResponseOf_Boolean Implements IWebFileManager.EndDefaultProtectedFolders
            Return MyBase.Channel.EndDefaultProtectedFolders(result)
        End Function
        
        ''' <summary>
        ''' Unwraps the finished call to its Boolean Value.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function EndDefaultProtectedFolders(ByVal result As System.IAsyncResult) As Boolean
            Dim retVal As IWebResponseOf_Boolean = CType(Me,IWebFileManager).EndDefaultProtectedFolders(result)
            Return retVal.Value
        End Function
        
        ''' <summary>
        ''' Two-element argument array: index 0 header, index 1 the folder id boxed as an Integer.
        ''' </summary>
        Private Function OnBeginDefaultProtectedFolders(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Header As IWebAuthenticationHeader = CType(inValues(0),IWebAuthenticationHeader)
            Dim FolderID As Integer = CType(inValues(1),Integer)
            Return Me.BeginDefaultProtectedFolders(Header, FolderID, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Boxes the Boolean result into Results(0) for the completion args.
        ''' </summary>
        Private Function OnEndDefaultProtectedFolders(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Boolean = Me.EndDefaultProtectedFolders(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises the event only when it has subscribers, handing e.Results on to
        ''' DefaultProtectedFoldersCompletedEventArgs.
        ''' </summary>
        Private Sub OnDefaultProtectedFoldersCompleted(ByVal state As Object)
            If (Not (Me.DefaultProtectedFoldersCompletedEvent) Is Nothing) Then
                Dim e As InvokeAsyncCompletedEventArgs = CType(state,InvokeAsyncCompletedEventArgs)
                RaiseEvent DefaultProtectedFoldersCompleted(Me, New DefaultProtectedFoldersCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Starts the call with a Nothing user state.
        ''' </summary>
        Public Sub DefaultProtectedFoldersAsync(ByVal Header As ValdeLia.IWebCF.IWebAuthenticationHeader, ByVal FolderID As Integer)
            Me.DefaultProtectedFoldersAsync(Header, FolderID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates the delegates on first use, then queues the call; the array {Header, FolderID}
        ''' must match OnBeginDefaultProtectedFolders.
        ''' </summary>
        Public Sub DefaultProtectedFoldersAsync(ByVal Header As ValdeLia.IWebCF.IWebAuthenticationHeader, ByVal FolderID As Integer, ByVal userState As Object)
            If (Me.onBeginDefaultProtectedFoldersDelegate Is Nothing) Then
                Me.onBeginDefaultProtectedFoldersDelegate = AddressOf Me.OnBeginDefaultProtectedFolders
            End If
            If (Me.onEndDefaultProtectedFoldersDelegate Is Nothing) Then
                Me.onEndDefaultProtectedFoldersDelegate = AddressOf Me.OnEndDefaultProtectedFolders
            End If
            If (Me.onDefaultProtectedFoldersCompletedDelegate Is Nothing) Then
                Me.onDefaultProtectedFoldersCompletedDelegate = AddressOf Me.OnDefaultProtectedFoldersCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginDefaultProtectedFoldersDelegate, New Object() {Header, FolderID}, Me.onEndDefaultProtectedFoldersDelegate, Me.onDefaultProtectedFoldersCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Passes the DeleteFilesRequest to the channel and returns the string wrapper as received.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function DeleteFiles(ByVal request As DeleteFilesRequest) As IWebResponseOf_String Implements IWebFileManager.DeleteFiles
            Return MyBase.Channel.DeleteFiles(request)
        End Function
        
        ''' <summary>
        ''' Puts the header and the caller's list of file ids into a DeleteFilesRequest and returns
        ''' the reply's Value string. The CType on FileIds is to the parameter's own type, so it
        ''' performs no conversion.
        ''' </summary>
        Public Function DeleteFiles(ByVal Header As ValdeLia.IWebCF.IWebAuthenticationHeader, ByVal FileIds As Collections.Generic.List(Of Integer)) As String
            Dim inValue As DeleteFilesRequest = New DeleteFilesRequest()
            inValue.Header = CType(Header,IWebAuthenticationHeader)
            inValue.FileIds = CType(FileIds,System.Collections.Generic.List(Of Integer))
            Dim retVal As IWebResponseOf_String = CType(Me,IWebFileManager).DeleteFiles(inValue)
            Return retVal.Value
        End Function
        
        ''' <summary>
        ''' Request-based begin for DeleteFiles; its IAsyncResult goes to the interface's
        ''' EndDeleteFiles.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginDeleteFiles(ByVal request As DeleteFilesRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IWebFileManager.BeginDeleteFiles
            Return MyBase.Channel.BeginDeleteFiles(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Builds the same DeleteFilesRequest as the blocking overload and starts it without
        ''' waiting.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginDeleteFiles(ByVal Header As ValdeLia.IWebCF.IWebAuthenticationHeader, ByVal FileIds As Collections.Generic.List(Of Integer), ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As DeleteFilesRequest = New DeleteFilesRequest()
            inValue.Header = CType(Header,IWebAuthenticationHeader)
            inValue.FileIds = CType(FileIds,System.Collections.Generic.List(Of Integer))
            Return CType(Me,IWebFileManager).BeginDeleteFiles(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Prefixed because the public EndDeleteFiles has the same parameter but returns the
        ''' unwrapped string.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function IWebCF_IWebFileManager_EndDeleteFiles(ByVal result As System.IAsyncResult) As IWebResponseOf_String Implements IWebFileManager.EndDeleteFiles
            Return MyBase.Channel.EndDeleteFiles(result)
        End Function
        
        ''' <summary>
        ''' Finishes a DeleteFiles call and returns only the response's Value string.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function EndDeleteFiles(ByVal result As System.IAsyncResult) As String
            Dim retVal As IWebResponseOf_String = CType(Me,IWebFileManager).EndDeleteFiles(result)
            Return retVal.Value
        End Function
        
        ''' <summary>
        ''' Index 1 must hold a List(Of Integer); CType throws InvalidCastException if the array
        ''' holds anything else at that position.
        ''' </summary>
        Private Function OnBeginDeleteFiles(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Header As IWebAuthenticationHeader = CType(inValues(0),IWebAuthenticationHeader)
            Dim FileIds As Collections.Generic.List(Of Integer) = CType(inValues(1),Collections.Generic.List(Of Integer))
            Return Me.BeginDeleteFiles(Header, FileIds, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Places the reply string in Results(0).
        ''' </summary>
        Private Function OnEndDeleteFiles(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndDeleteFiles(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Builds DeleteFilesCompletedEventArgs from the Results array only when someone listens to
        ''' DeleteFilesCompleted.
        ''' </summary>
        Private Sub OnDeleteFilesCompleted(ByVal state As Object)
            If (Not (Me.DeleteFilesCompletedEvent) Is Nothing) Then
                Dim e As InvokeAsyncCompletedEventArgs = CType(state,InvokeAsyncCompletedEventArgs)
                RaiseEvent DeleteFilesCompleted(Me, New DeleteFilesCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Starts DeleteFiles with no user state.
        ''' </summary>
        Public Sub DeleteFilesAsync(ByVal Header As ValdeLia.IWebCF.IWebAuthenticationHeader, ByVal FileIds As Collections.Generic.List(Of Integer))
            Me.DeleteFilesAsync(Header, FileIds, Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates the delegates on first use, then queues the call; the array carries the list
        ''' object itself at index 1 and the header at index 0.
        ''' </summary>
        Public Sub DeleteFilesAsync(ByVal Header As ValdeLia.IWebCF.IWebAuthenticationHeader, ByVal FileIds As Collections.Generic.List(Of Integer), ByVal userState As Object)
            If (Me.onBeginDeleteFilesDelegate Is Nothing) Then
                Me.onBeginDeleteFilesDelegate = AddressOf Me.OnBeginDeleteFiles
            End If
            If (Me.onEndDeleteFilesDelegate Is Nothing) Then
                Me.onEndDeleteFilesDelegate = AddressOf Me.OnEndDeleteFiles
            End If
            If (Me.onDeleteFilesCompletedDelegate Is Nothing) Then
                Me.onDeleteFilesCompletedDelegate = AddressOf Me.OnDeleteFilesCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginDeleteFilesDelegate, New Object() {Header, FileIds}, Me.onEndDeleteFilesDelegate, Me.onDeleteFilesCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards the FolderIdRequest and returns the wrapper around the list of
        ''' FileInfoDataContract records.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GetFilesByFolder(ByVal request As FolderIdRequest) As IWebResponseOf_ListOf_FileInfoDataContract Implements IWebFileManager.GetFilesByFolder
            Return MyBase.Channel.GetFilesByFolder(request)
        End Function
        
        ''' <summary>
        ''' Asks for the files in one folder and returns the list held in the response's Value.
        ''' </summary>
        Public Function GetFilesByFolder(ByVal Header As ValdeLia.IWebCF.IWebAuthenticationHeader, ByVal FolderID As Integer) As Collections.Generic.List(Of FileInfoDataContract)
            Dim inValue As FolderIdRequest = New FolderIdRequest()
            inValue.Header = CType(Header,IWebAuthenticationHeader)
            inValue.FolderID = FolderID
            Dim retVal As IWebResponseOf_ListOf_FileInfoDataContract = CType(Me,IWebFileManager).GetFilesByFolder(inValue)
            Return retVal.Value
        End Function
        
        ''' <summary>
        ''' Request-based begin for GetFilesByFolder; it is completed by the interface's
        ''' EndGetFilesByFolder.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginGetFilesByFolder(ByVal request As FolderIdRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IWebFileManager.BeginGetFilesByFolder
            Return MyBase.Channel.BeginGetFilesByFolder(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Builds the FolderIdRequest from the header and folder id and starts the call.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginGetFilesByFolder(ByVal Header As ValdeLia.IWebCF.IWebAuthenticationHeader, ByVal FolderID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As FolderIdRequest = New FolderIdRequest()
            inValue.Header = CType(Header,IWebAuthenticationHeader)
            inValue.FolderID = FolderID
            Return CType(Me,IWebFileManager).BeginGetFilesByFolder(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Prefixed interface member that returns the wrapper, leaving the plain name
        ''' EndGetFilesByFolder to the unwrapping overload.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function IWebCF_IWebFileManager_EndGetFilesByFolder(ByVal result As System.IAsyncResult) As IWebResponseOf_ListOf_FileInfoDataContract Implements IWebFileManager.EndGetFilesByFolder
            Return MyBase.Channel.EndGetFilesByFolder(result)
        End Function
        
        ''' <summary>
        ''' Finishes the call and returns the file list from the response's Value.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function EndGetFilesByFolder(ByVal result As System.IAsyncResult) As Collections.Generic.List(Of FileInfoDataContract)
            Dim retVal As IWebResponseOf_ListOf_FileInfoDataContract = CType(Me,IWebFileManager).EndGetFilesByFolder(result)
            Return retVal.Value
        End Function
        
        ''' <summary>
        ''' Reads the header from index 0 and the boxed folder id from index 1.
        ''' </summary>
        Private Function OnBeginGetFilesByFolder(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Header As IWebAuthenticationHeader = CType(inValues(0),IWebAuthenticationHeader)
            Dim FolderID As Integer = CType(inValues(1),Integer)
            Return Me.BeginGetFilesByFolder(Header, FolderID, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the list in a one-element array so that Results(0) is the file list.
        ''' </summary>
        Private Function OnEndGetFilesByFolder(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Collections.Generic.List(Of FileInfoDataContract) = Me.EndGetFilesByFolder(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises GetFilesByFolderCompleted only when a handler is attached, with the Results array
        ''' passed to the event args.
        ''' </summary>
        Private Sub OnGetFilesByFolderCompleted(ByVal state As Object)
            If (Not (Me.GetFilesByFolderCompletedEvent) Is Nothing) Then
                Dim e As InvokeAsyncCompletedEventArgs = CType(state,InvokeAsyncCompletedEventArgs)
                RaiseEvent GetFilesByFolderCompleted(Me, New GetFilesByFolderCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Starts GetFilesByFolder without a user state.
        ''' </summary>
        Public Sub GetFilesByFolderAsync(ByVal Header As ValdeLia.IWebCF.IWebAuthenticationHeader, ByVal FolderID As Integer)
            Me.GetFilesByFolderAsync(Header, FolderID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates the delegates on first use and queues the call with the array {Header,
        ''' FolderID}.
        ''' </summary>
        Public Sub GetFilesByFolderAsync(ByVal Header As ValdeLia.IWebCF.IWebAuthenticationHeader, ByVal FolderID As Integer, ByVal userState As Object)
            If (Me.onBeginGetFilesByFolderDelegate Is Nothing) Then
                Me.onBeginGetFilesByFolderDelegate = AddressOf Me.OnBeginGetFilesByFolder
            End If
            If (Me.onEndGetFilesByFolderDelegate Is Nothing) Then
                Me.onEndGetFilesByFolderDelegate = AddressOf Me.OnEndGetFilesByFolder
            End If
            If (Me.onGetFilesByFolderCompletedDelegate Is Nothing) Then
                Me.onGetFilesByFolderCompletedDelegate = AddressOf Me.OnGetFilesByFolderCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginGetFilesByFolderDelegate, New Object() {Header, FolderID}, Me.onEndGetFilesByFolderDelegate, Me.onGetFilesByFolderCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Sends a FileIdRequest, the only operation here that uses it, and returns the wrapper
        ''' around one FileInfoDataContract.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GetFileById(ByVal request As FileIdRequest) As IWebResponseOf_FileInfoDataContract Implements IWebFileManager.GetFileById
            Return MyBase.Channel.GetFileById(request)
        End Function
        
        ''' <summary>
        ''' Fetches one file record by id and returns the response's Value.
        ''' </summary>
        Public Function GetFileById(ByVal Header As ValdeLia.IWebCF.IWebAuthenticationHeader, ByVal FileId As Integer) As FileInfoDataContract
            Dim inValue As FileIdRequest = New FileIdRequest()
            inValue.Header = CType(Header,IWebAuthenticationHeader)
            inValue.FileId = FileId
            Dim retVal As IWebResponseOf_FileInfoDataContract = CType(Me,IWebFileManager).GetFileById(inValue)
            Return retVal.Value
        End Function
        
        ''' <summary>
        ''' Request-based begin for GetFileById; it is finished by the interface's EndGetFileById.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginGetFileById(ByVal request As FileIdRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IWebFileManager.BeginGetFileById
            Return MyBase.Channel.BeginGetFileById(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Builds the FileIdRequest and starts it; the record is collected later with
        ''' EndGetFileById.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginGetFileById(ByVal Header As ValdeLia.IWebCF.IWebAuthenticationHeader, ByVal FileId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As FileIdRequest = New FileIdRequest()
            inValue.Header = CType(Header,IWebAuthenticationHeader)
            inValue.FileId = FileId
            Return CType(Me,IWebFileManager).BeginGetFileById(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Prefixed so that it does not clash with the public EndGetFileById, which has the same
        ''' parameter list.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function IWebCF_IWebFileManager_EndGetFileById(ByVal result As System.IAsyncResult) As IWebResponseOf_FileInfoDataContract Implements IWebFileManager.EndGetFileById
            Return MyBase.Channel.EndGetFileById(result)
        End Function
        
        ''' <summary>
        ''' Finishes the call and returns the single file record from the response.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function EndGetFileById(ByVal result As System.IAsyncResult) As FileInfoDataContract
            Dim retVal As IWebResponseOf_FileInfoDataContract = CType(Me,IWebFileManager).EndGetFileById(result)
            Return retVal.Value
        End Function
        
        ''' <summary>
        ''' Reads the header from index 0 and the file id from index 1, matching GetFileByIdAsync's
        ''' array.
        ''' </summary>
        Private Function OnBeginGetFileById(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Header As IWebAuthenticationHeader = CType(inValues(0),IWebAuthenticationHeader)
            Dim FileId As Integer = CType(inValues(1),Integer)
            Return Me.BeginGetFileById(Header, FileId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Places the file record in Results(0).
        ''' </summary>
        Private Function OnEndGetFileById(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As FileInfoDataContract = Me.EndGetFileById(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises GetFileByIdCompleted only when it has subscribers.
        ''' </summary>
        Private Sub OnGetFileByIdCompleted(ByVal state As Object)
            If (Not (Me.GetFileByIdCompletedEvent) Is Nothing) Then
                Dim e As InvokeAsyncCompletedEventArgs = CType(state,InvokeAsyncCompletedEventArgs)
                RaiseEvent GetFileByIdCompleted(Me, New GetFileByIdCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Starts GetFileById with a Nothing user state.
        ''' </summary>
        Public Sub GetFileByIdAsync(ByVal Header As ValdeLia.IWebCF.IWebAuthenticationHeader, ByVal FileId As Integer)
            Me.GetFileByIdAsync(Header, FileId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates the delegates on first use, then queues the call with {Header, FileId}.
        ''' </summary>
        Public Sub GetFileByIdAsync(ByVal Header As ValdeLia.IWebCF.IWebAuthenticationHeader, ByVal FileId As Integer, ByVal userState As Object)
            If (Me.onBeginGetFileByIdDelegate Is Nothing) Then
                Me.onBeginGetFileByIdDelegate = AddressOf Me.OnBeginGetFileById
            End If
            If (Me.onEndGetFileByIdDelegate Is Nothing) Then
                Me.onEndGetFileByIdDelegate = AddressOf Me.OnEndGetFileById
            End If
            If (Me.onGetFileByIdCompletedDelegate Is Nothing) Then
                Me.onGetFileByIdCompletedDelegate = AddressOf Me.OnGetFileByIdCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginGetFileByIdDelegate, New Object() {Header, FileId}, Me.onEndGetFileByIdDelegate, Me.onGetFileByIdCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards the FolderIdRequest and returns the wrapper around a list of
        ''' FolderInfoDataContract, the same wrapper type GetPortalRootFolders returns.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GetFoldersByParent(ByVal request As FolderIdRequest) As IWebResponseOf_ListOf_FolderInfoDataContract Implements IWebFileManager.GetFoldersByParent
            Return MyBase.Channel.GetFoldersByParent(request)
        End Function
        
        ''' <summary>
        ''' Lists the child folders of the given folder id and returns the list held in Value.
        ''' </summary>
        Public Function GetFoldersByParent(ByVal Header As ValdeLia.IWebCF.IWebAuthenticationHeader, ByVal FolderID As Integer) As Collections.Generic.List(Of FolderInfoDataContract)
            Dim inValue As FolderIdRequest = New FolderIdRequest()
            inValue.Header = CType(Header,IWebAuthenticationHeader)
            inValue.FolderID = FolderID
            Dim retVal As IWebResponseOf_ListOf_FolderInfoDataContract = CType(Me,IWebFileManager).GetFoldersByParent(inValue)
            Return retVal.Value
        End Function
        
        ''' <summary>
        ''' Request-based begin for GetFoldersByParent.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginGetFoldersByParent(ByVal request As FolderIdRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IWebFileManager.BeginGetFoldersByParent
            Return MyBase.Channel.BeginGetFoldersByParent(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Builds the FolderIdRequest and starts the call without blocking.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginGetFoldersByParent(ByVal Header As ValdeLia.IWebCF.IWebAuthenticationHeader, ByVal FolderID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As FolderIdRequest = New FolderIdRequest()
            inValue.Header = CType(Header,IWebAuthenticationHeader)
            inValue.FolderID = FolderID
            Return CType(Me,IWebFileManager).BeginGetFoldersByParent(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Prefixed interface member returning the wrapper; the plain-named overload unwraps it.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function IWebCF_IWebFileManager_EndGetFoldersByParent(ByVal result As System.IAsyncResult) As IWebResponseOf_ListOf_FolderInfoDataContract Implements IWebFileManager.EndGetFoldersByParent
            Return MyBase.Channel.EndGetFoldersByParent(result)
        End Function
        
        ''' <summary>
        ''' Finishes the call and returns the folder list from Value.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function EndGetFoldersByParent(ByVal result As System.IAsyncResult) As Collections.Generic.List(Of FolderInfoDataContract)
            Dim retVal As IWebResponseOf_ListOf_FolderInfoDataContract = CType(Me,IWebFileManager).EndGetFoldersByParent(result)
            Return retVal.Value
        End Function
        
        ''' <summary>
        ''' Reads the header from index 0 and the parent folder id from index 1.
        ''' </summary>
        Private Function OnBeginGetFoldersByParent(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Header As IWebAuthenticationHeader = CType(inValues(0),IWebAuthenticationHeader)
            Dim FolderID As Integer = CType(inValues(1),Integer)
            Return Me.BeginGetFoldersByParent(Header, FolderID, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Puts the folder list in Results(0) for the completion args.
        ''' </summary>
        Private Function OnEndGetFoldersByParent(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Collections.Generic.List(Of FolderInfoDataContract) = Me.EndGetFoldersByParent(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises GetFoldersByParentCompleted only when a handler exists.
        ''' </summary>
        Private Sub OnGetFoldersByParentCompleted(ByVal state As Object)
            If (Not (Me.GetFoldersByParentCompletedEvent) Is Nothing) Then
                Dim e As InvokeAsyncCompletedEventArgs = CType(state,InvokeAsyncCompletedEventArgs)
                RaiseEvent GetFoldersByParentCompleted(Me, New GetFoldersByParentCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Starts GetFoldersByParent with no user state.
        ''' </summary>
        Public Sub GetFoldersByParentAsync(ByVal Header As ValdeLia.IWebCF.IWebAuthenticationHeader, ByVal FolderID As Integer)
            Me.GetFoldersByParentAsync(Header, FolderID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates the delegates on first use and queues the call with {Header, FolderID}.
        ''' </summary>
        Public Sub GetFoldersByParentAsync(ByVal Header As ValdeLia.IWebCF.IWebAuthenticationHeader, ByVal FolderID As Integer, ByVal userState As Object)
            If (Me.onBeginGetFoldersByParentDelegate Is Nothing) Then
                Me.onBeginGetFoldersByParentDelegate = AddressOf Me.OnBeginGetFoldersByParent
            End If
            If (Me.onEndGetFoldersByParentDelegate Is Nothing) Then
                Me.onEndGetFoldersByParentDelegate = AddressOf Me.OnEndGetFoldersByParent
            End If
            If (Me.onGetFoldersByParentCompletedDelegate Is Nothing) Then
                Me.onGetFoldersByParentCompletedDelegate = AddressOf Me.OnGetFoldersByParentCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginGetFoldersByParentDelegate, New Object() {Header, FolderID}, Me.onEndGetFoldersByParentDelegate, Me.onGetFoldersByParentCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards the FolderIdRequest and returns the wrapper around a single
        ''' FolderInfoDataContract.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GetFolderById(ByVal request As FolderIdRequest) As IWebResponseOf_FolderInfoDataContract Implements IWebFileManager.GetFolderById
            Return MyBase.Channel.GetFolderById(request)
        End Function
        
        ''' <summary>
        ''' Fetches one folder record by id and returns the response's Value.
        ''' </summary>
        Public Function GetFolderById(ByVal Header As ValdeLia.IWebCF.IWebAuthenticationHeader, ByVal FolderID As Integer) As FolderInfoDataContract
            Dim inValue As FolderIdRequest = New FolderIdRequest()
            inValue.Header = CType(Header,IWebAuthenticationHeader)
            inValue.FolderID = FolderID
            Dim retVal As IWebResponseOf_FolderInfoDataContract = CType(Me,IWebFileManager).GetFolderById(inValue)
            Return retVal.Value
        End Function
        
        ''' <summary>
        ''' Request-based begin for GetFolderById.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginGetFolderById(ByVal request As FolderIdRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IWebFileManager.BeginGetFolderById
            Return MyBase.Channel.BeginGetFolderById(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Builds the FolderIdRequest and starts the call asynchronously.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginGetFolderById(ByVal Header As ValdeLia.IWebCF.IWebAuthenticationHeader, ByVal FolderID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As FolderIdRequest = New FolderIdRequest()
            inValue.Header = CType(Header,IWebAuthenticationHeader)
            inValue.FolderID = FolderID
            Return CType(Me,IWebFileManager).BeginGetFolderById(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Prefixed because the public EndGetFolderById has the same parameter but returns the
        ''' unwrapped record.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function IWebCF_IWebFileManager_EndGetFolderById(ByVal result As System.IAsyncResult) As IWebResponseOf_FolderInfoDataContract Implements IWebFileManager.EndGetFolderById
            Return MyBase.Channel.EndGetFolderById(result)
        End Function
        
        ''' <summary>
        ''' Finishes the call and returns the folder record from Value.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function EndGetFolderById(ByVal result As System.IAsyncResult) As FolderInfoDataContract
            Dim retVal As IWebResponseOf_FolderInfoDataContract = CType(Me,IWebFileManager).EndGetFolderById(result)
            Return retVal.Value
        End Function
        
        ''' <summary>
        ''' Reads the header from index 0 and the folder id from index 1.
        ''' </summary>
        Private Function OnBeginGetFolderById(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Header As IWebAuthenticationHeader = CType(inValues(0),IWebAuthenticationHeader)
            Dim FolderID As Integer = CType(inValues(1),Integer)
            Return Me.BeginGetFolderById(Header, FolderID, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Places the folder record in Results(0).
        ''' </summary>
        Private Function OnEndGetFolderById(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As FolderInfoDataContract = Me.EndGetFolderById(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises GetFolderByIdCompleted only when it has subscribers.
        ''' </summary>
        Private Sub OnGetFolderByIdCompleted(ByVal state As Object)
            If (Not (Me.GetFolderByIdCompletedEvent) Is Nothing) Then
                Dim e As InvokeAsyncCompletedEventArgs = CType(state,InvokeAsyncCompletedEventArgs)
                RaiseEvent GetFolderByIdCompleted(Me, New GetFolderByIdCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Starts GetFolderById with a Nothing user state.
        ''' </summary>
        Public Sub GetFolderByIdAsync(ByVal Header As ValdeLia.IWebCF.IWebAuthenticationHeader, ByVal FolderID As Integer)
            Me.GetFolderByIdAsync(Header, FolderID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates the delegates on first use and queues the call with {Header, FolderID}.
        ''' </summary>
        Public Sub GetFolderByIdAsync(ByVal Header As ValdeLia.IWebCF.IWebAuthenticationHeader, ByVal FolderID As Integer, ByVal userState As Object)
            If (Me.onBeginGetFolderByIdDelegate Is Nothing) Then
                Me.onBeginGetFolderByIdDelegate = AddressOf Me.OnBeginGetFolderById
            End If
            If (Me.onEndGetFolderByIdDelegate Is Nothing) Then
                Me.onEndGetFolderByIdDelegate = AddressOf Me.OnEndGetFolderById
            End If
            If (Me.onGetFolderByIdCompletedDelegate Is Nothing) Then
                Me.onGetFolderByIdCompletedDelegate = AddressOf Me.OnGetFolderByIdCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginGetFolderByIdDelegate, New Object() {Header, FolderID}, Me.onEndGetFolderByIdDelegate, Me.onGetFolderByIdCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' This operation's request is a bare IWebRequest that holds only the header. Even the
        ''' synchronous implementation carries a prefixed name, so the argument-taking
        ''' GetMaxRequestLength reaches it only through the IWebFileManager cast.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function IWebCF_IWebFileManager_GetMaxRequestLength(ByVal request As IWebRequest) As IWebResponseOf_Int64 Implements IWebFileManager.GetMaxRequestLength
            Return MyBase.Channel.GetMaxRequestLength(request)
        End Function
        
        ''' <summary>
        ''' Sends just the header and returns the Int64 Value of the response as a Long.
        ''' </summary>
        Public Function GetMaxRequestLength(ByVal Header As ValdeLia.IWebCF.IWebAuthenticationHeader) As Long
            Dim inValue As IWebRequest = New IWebRequest()
            inValue.Header = CType(Header,IWebAuthenticationHeader)
            Dim retVal As IWebResponseOf_Int64 = CType(Me,IWebFileManager).GetMaxRequestLength(inValue)
            Return retVal.Value
        End Function
        
        ''' <summary>
        ''' Prefixed request-based begin; the public BeginGetMaxRequestLength below takes the header
        ''' instead and calls this member through the interface.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function IWebCF_IWebFileManager_BeginGetMaxRequestLength(ByVal request As IWebRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IWebFileManager.BeginGetMaxRequestLength
            Return MyBase.Channel.BeginGetMaxRequestLength(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the header in an IWebRequest and starts the call; the Long result comes back from
        ''' EndGetMaxRequestLength.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginGetMaxRequestLength(ByVal Header As ValdeLia.IWebCF.IWebAuthenticationHeader, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As IWebRequest = New IWebRequest()
            inValue.Header = CType(Header,IWebAuthenticationHeader)
            Return CType(Me,IWebFileManager).BeginGetMaxRequestLength(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Prefixed interface member that returns the Int64 wrapper.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function IWebCF_IWebFileManager_EndGetMaxRequestLength(ByVal result As System.IAsyncResult) As IWebResponseOf_Int64 Implements IWebFileManager.EndGetMaxRequestLength
            Return MyBase.Channel.EndGetMaxRequestLength(result)
        End Function
        
        ''' <summary>
        ''' Finishes the call and returns the Long Value.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function EndGetMaxRequestLength(ByVal result As System.IAsyncResult) As Long
            Dim retVal As IWebResponseOf_Int64 = CType(Me,IWebFileManager).EndGetMaxRequestLength(result)
            Return retVal.Value
        End Function
        
        ''' <summary>
        ''' This operation's argument array has a single element, the header at index 0.
        ''' </summary>
        Private Function OnBeginGetMaxRequestLength(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Header As IWebAuthenticationHeader = CType(inValues(0),IWebAuthenticationHeader)
            Return Me.BeginGetMaxRequestLength(Header, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Boxes the Long into Results(0).
        ''' </summary>
        Private Function OnEndGetMaxRequestLength(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Long = Me.EndGetMaxRequestLength(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises GetMaxRequestLengthCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnGetMaxRequestLengthCompleted(ByVal state As Object)
            If (Not (Me.GetMaxRequestLengthCompletedEvent) Is Nothing) Then
                Dim e As InvokeAsyncCompletedEventArgs = CType(state,InvokeAsyncCompletedEventArgs)
                RaiseEvent GetMaxRequestLengthCompleted(Me, New GetMaxRequestLengthCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Starts GetMaxRequestLength with no user state.
        ''' </summary>
        Public Sub GetMaxRequestLengthAsync(ByVal Header As ValdeLia.IWebCF.IWebAuthenticationHeader)
            Me.GetMaxRequestLengthAsync(Header, Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates the delegates on first use and queues the call with the one-element array
        ''' {Header}.
        ''' </summary>
        Public Sub GetMaxRequestLengthAsync(ByVal Header As ValdeLia.IWebCF.IWebAuthenticationHeader, ByVal userState As Object)
            If (Me.onBeginGetMaxRequestLengthDelegate Is Nothing) Then
                Me.onBeginGetMaxRequestLengthDelegate = AddressOf Me.OnBeginGetMaxRequestLength
            End If
            If (Me.onEndGetMaxRequestLengthDelegate Is Nothing) Then
                Me.onEndGetMaxRequestLengthDelegate = AddressOf Me.OnEndGetMaxRequestLength
            End If
            If (Me.onGetMaxRequestLengthCompletedDelegate Is Nothing) Then
                Me.onGetMaxRequestLengthCompletedDelegate = AddressOf Me.OnGetMaxRequestLengthCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginGetMaxRequestLengthDelegate, New Object() {Header}, Me.onEndGetMaxRequestLengthDelegate, Me.onGetMaxRequestLengthCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Like GetMaxRequestLength, this sends a header-only IWebRequest and is implemented under
        ''' a prefixed name, reached through the interface cast.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function IWebCF_IWebFileManager_GetPortalRootFolders(ByVal request As IWebRequest) As IWebResponseOf_ListOf_FolderInfoDataContract Implements IWebFileManager.GetPortalRootFolders
            Return MyBase.Channel.GetPortalRootFolders(request)
        End Function
        
        ''' <summary>
        ''' Sends only the header and returns the folder list from the response's Value.
        ''' </summary>
        Public Function GetPortalRootFolders(ByVal Header As ValdeLia.IWebCF.IWebAuthenticationHeader) As Collections.Generic.List(Of FolderInfoDataContract)
            Dim inValue As IWebRequest = New IWebRequest()
            inValue.Header = CType(Header,IWebAuthenticationHeader)
            Dim retVal As IWebResponseOf_ListOf_FolderInfoDataContract = CType(Me,IWebFileManager).GetPortalRootFolders(inValue)
            Return retVal.Value
        End Function
        
        ''' <summary>
        ''' Prefixed request-based begin; the header-taking overload below calls it through the
        ''' interface.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function IWebCF_IWebFileManager_BeginGetPortalRootFolders(ByVal request As IWebRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IWebFileManager.BeginGetPortalRootFolders
            Return MyBase.Channel.BeginGetPortalRootFolders(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the header in an IWebRequest and starts the call.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginGetPortalRootFolders(ByVal Header As ValdeLia.IWebCF.IWebAuthenticationHeader, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As IWebRequest = New IWebRequest()
            inValue.Header = CType(Header,IWebAuthenticationHeader)
            Return CType(Me,IWebFileManager).BeginGetPortalRootFolders(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Prefixed interface member that returns the list wrapper.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function IWebCF_IWebFileManager_EndGetPortalRootFolders(ByVal result As System.IAsyncResult) As IWebResponseOf_ListOf_FolderInfoDataContract Implements IWebFileManager.EndGetPortalRootFolders
            Return MyBase.Channel.EndGetPortalRootFolders(result)
        End Function
        
        ''' <summary>
        ''' Finishes the call and returns the folder list.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function EndGetPortalRootFolders(ByVal result As System.IAsyncResult) As Collections.Generic.List(Of FolderInfoDataContract)
            Dim retVal As IWebResponseOf_ListOf_FolderInfoDataContract = CType(Me,IWebFileManager).EndGetPortalRootFolders(result)
            Return retVal.Value
        End Function
        
        ''' <summary>
        ''' Reads the header from index 0, the only element of the array.
        ''' </summary>
        Private Function OnBeginGetPortalRootFolders(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Header As IWebAuthenticationHeader = CType(inValues(0),IWebAuthenticationHeader)
            Return Me.BeginGetPortalRootFolders(Header, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Places the folder list in Results(0).
        ''' </summary>
        Private Function OnEndGetPortalRootFolders(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Collections.Generic.List(Of FolderInfoDataContract) = Me.EndGetPortalRootFolders(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises GetPortalRootFoldersCompleted only when it has subscribers.
        ''' </summary>
        Private Sub OnGetPortalRootFoldersCompleted(ByVal state As Object)
            If (Not (Me.GetPortalRootFoldersCompletedEvent) Is Nothing) Then
                Dim e As InvokeAsyncCompletedEventArgs = CType(state,InvokeAsyncCompletedEventArgs)
                RaiseEvent GetPortalRootFoldersCompleted(Me, New GetPortalRootFoldersCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Starts GetPortalRootFolders with a Nothing user state.
        ''' </summary>
        Public Sub GetPortalRootFoldersAsync(ByVal Header As ValdeLia.IWebCF.IWebAuthenticationHeader)
            Me.GetPortalRootFoldersAsync(Header, Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates the delegates on first use and queues the call with {Header}.
        ''' </summary>
        Public Sub GetPortalRootFoldersAsync(ByVal Header As ValdeLia.IWebCF.IWebAuthenticationHeader, ByVal userState As Object)
            If (Me.onBeginGetPortalRootFoldersDelegate Is Nothing) Then
                Me.onBeginGetPortalRootFoldersDelegate = AddressOf Me.OnBeginGetPortalRootFolders
            End If
            If (Me.onEndGetPortalRootFoldersDelegate Is Nothing) Then
                Me.onEndGetPortalRootFoldersDelegate = AddressOf Me.OnEndGetPortalRootFolders
            End If
            If (Me.onGetPortalRootFoldersCompletedDelegate Is Nothing) Then
                Me.onGetPortalRootFoldersCompletedDelegate = AddressOf Me.OnGetPortalRootFoldersCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginGetPortalRootFoldersDelegate, New Object() {Header}, Me.onEndGetPortalRootFoldersDelegate, Me.onGetPortalRootFoldersCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Sends a PortalSpaceUsedRequest and returns the string wrapper.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GetPortalSpaceUsed(ByVal request As PortalSpaceUsedRequest) As IWebResponseOf_String Implements IWebFileManager.GetPortalSpaceUsed
            Return MyBase.Channel.GetPortalSpaceUsed(request)
        End Function
        
        ''' <summary>
        ''' Passes the ShowQuota flag along with the header and returns the reply's Value string.
        ''' </summary>
        Public Function GetPortalSpaceUsed(ByVal Header As ValdeLia.IWebCF.IWebAuthenticationHeader, ByVal ShowQuota As Boolean) As String
            Dim inValue As PortalSpaceUsedRequest = New PortalSpaceUsedRequest()
            inValue.Header = CType(Header,IWebAuthenticationHeader)
            inValue.ShowQuota = ShowQuota
            Dim retVal As IWebResponseOf_String = CType(Me,IWebFileManager).GetPortalSpaceUsed(inValue)
            Return retVal.Value
        End Function
        
        ''' <summary>
        ''' Request-based begin for GetPortalSpaceUsed.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginGetPortalSpaceUsed(ByVal request As PortalSpaceUsedRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IWebFileManager.BeginGetPortalSpaceUsed
            Return MyBase.Channel.BeginGetPortalSpaceUsed(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Builds the PortalSpaceUsedRequest and starts it without waiting.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginGetPortalSpaceUsed(ByVal Header As ValdeLia.IWebCF.IWebAuthenticationHeader, ByVal ShowQuota As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As PortalSpaceUsedRequest = New PortalSpaceUsedRequest()
            inValue.Header = CType(Header,IWebAuthenticationHeader)
            inValue.ShowQuota = ShowQuota
            Return CType(Me,IWebFileManager).BeginGetPortalSpaceUsed(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Prefixed because the public EndGetPortalSpaceUsed has the same parameter but returns the
        ''' unwrapped string.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function IWebCF_IWebFileManager_EndGetPortalSpaceUsed(ByVal result As System.IAsyncResult) As IWebResponseOf_String Implements IWebFileManager.EndGetPortalSpaceUsed
            Return MyBase.Channel.EndGetPortalSpaceUsed(result)
        End Function
        
        ''' <summary>
        ''' Finishes the call and returns the string Value.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function EndGetPortalSpaceUsed(ByVal result As System.IAsyncResult) As String
            Dim retVal As IWebResponseOf_String = CType(Me,IWebFileManager).EndGetPortalSpaceUsed(result)
            Return retVal.Value
        End Function
        
        ''' <summary>
        ''' Reads the header from index 0 and the boxed Boolean ShowQuota from index 1; a
        ''' non-Boolean value at that index would be converted or rejected by CType.
        ''' </summary>
        Private Function OnBeginGetPortalSpaceUsed(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Header As IWebAuthenticationHeader = CType(inValues(0),IWebAuthenticationHeader)
            Dim ShowQuota As Boolean = CType(inValues(1),Boolean)
            Return Me.BeginGetPortalSpaceUsed(Header, ShowQuota, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Places the reply string in Results(0).
        ''' </summary>
        Private Function OnEndGetPortalSpaceUsed(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndGetPortalSpaceUsed(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises GetPortalSpaceUsedCompleted only when a handler exists, building its args from
        ''' the Results array.
        ''' </summary>
        Private Sub OnGetPortalSpaceUsedCompleted(ByVal state As Object)
            If (Not (Me.GetPortalSpaceUsedCompletedEvent) Is Nothing) Then
                Dim e As InvokeAsyncCompletedEventArgs = CType(state,InvokeAsyncCompletedEventArgs)
                RaiseEvent GetPortalSpaceUsedCompleted(Me, New GetPortalSpaceUsedCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Starts GetPortalSpaceUsed with no user state.
        ''' </summary>
        Public Sub GetPortalSpaceUsedAsync(ByVal Header As ValdeLia.IWebCF.IWebAuthenticationHeader, ByVal ShowQuota As Boolean)
            Me.GetPortalSpaceUsedAsync(Header, ShowQuota, Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates the delegates on first use and queues the call; the array {Header, ShowQuota}
        ''' must match what OnBeginGetPortalSpaceUsed reads.
        ''' </summary>
        Public Sub GetPortalSpaceUsedAsync(ByVal Header As ValdeLia.IWebCF.IWebAuthenticationHeader, ByVal ShowQuota As Boolean, ByVal userState As Object)
            If (Me.onBeginGetPortalSpaceUsedDelegate Is Nothing) Then
                Me.onBeginGetPortalSpaceUsedDelegate = AddressOf Me.OnBeginGetPortalSpaceUsed
            End If
            If (Me.onEndGetPortalSpaceUsedDelegate Is Nothing) Then
                Me.onEndGetPortalSpaceUsedDelegate = AddressOf Me.OnEndGetPortalSpaceUsed
            End If
            If (Me.onGetPortalSpaceUsedCompletedDelegate Is Nothing) Then
                Me.onGetPortalSpaceUsedCompletedDelegate = AddressOf Me.OnGetPortalSpaceUsedCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginGetPortalSpaceUsedDelegate, New Object() {Header, ShowQuota}, Me.onEndGetPortalSpaceUsedDelegate, Me.onGetPortalSpaceUsedCompletedDelegate, userState)
        End Sub
    End Class
End Namespace
