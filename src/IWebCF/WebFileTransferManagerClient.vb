' A client for a remote file-transfer service: it uploads a byte array into a folder and downloads
' a file's bytes by id, and every call carries an authentication header. The message contract
' classes set the SOAP shape, with the name, folder, id and credentials as headers and the file
' bytes as the body. Each operation can be called in three ways: synchronously, as a Begin/End
' pair, or through an event-based Async method. In the event-based path, the XxxAsync method
' caches three delegates and passes its arguments as an object array to ClientBase.InvokeAsync.
' InvokeAsync calls OnBeginXxx to unpack the arguments and start the call, then OnEndXxx to finish
' it and pack the results. Finally OnXxxCompleted raises the public completion event.
Namespace IWebCF
    
    ''' <summary>
    ''' Because IsWrapped is True, the body member is serialized inside a wrapper element named by
    ''' WrapperName, and the class name does not appear on the wire.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="UploadFileRequest", WrapperNamespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileTransferManager", IsWrapped:=true),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class UploadFileRequest
        
        ''' <summary>
        ''' FileName is sent as a SOAP header, so the file name and folder travel apart from the
        ''' byte content in the body.
        ''' </summary>
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileTransferManager")>  _
        Public FileName As String
        
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileTransferManager")>  _
        Public FolderId As Integer
        
        ''' <summary>
        ''' The credentials ride as a header on every upload, and the convenience overloads copy the
        ''' caller's Header in unchanged.
        ''' </summary>
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileTransferManager")>  _
        Public Header As IWebAuthenticationHeader
        
        ''' <summary>
        ''' Content is the only body member, and Order 0 fixes its position inside the wrapper
        ''' element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileTransferManager", Order:=0)>  _
        Public Content() As Byte
        
        ''' <summary>
        ''' The parameterless form lets the UploadFile and BeginUploadFile overloads create an empty
        ''' request and fill its fields one at a time.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal FileName As String, ByVal FolderId As Integer, ByVal Header As IWebAuthenticationHeader, ByVal Content() As Byte)
            MyBase.New
            Me.FileName = FileName
            Me.FolderId = FolderId
            Me.Header = Header
            Me.Content = Content
        End Sub
    End Class
    
    ''' <summary>
    ''' Only the wire name FileIdRequest, taken from WrapperName, matters to the service; the class
    ''' name FileIdRequest1 is used only on the client side.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="FileIdRequest", WrapperNamespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileTransferManager", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class FileIdRequest1
        
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileTransferManager")>  _
        Public Header As IWebAuthenticationHeader
        
        ''' <summary>
        ''' The file id is the sole body member, while the credentials go in the SOAP header.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileTransferManager", Order:=0)>  _
        Public FileId As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Header As IWebAuthenticationHeader, ByVal FileId As Integer)
            MyBase.New
            Me.Header = Header
            Me.FileId = FileId
        End Sub
    End Class
    
    ''' <summary>
    ''' This wraps the download reply, and the DownloadFile and EndDownloadFile overloads return
    ''' only its Value field to callers.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="IWebResponseOf_ArrayOfByte", WrapperNamespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileTransferManager", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0")>  _
    Public Class IWebResponseOf_ArrayOfByte
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileTransferManager", Order:=0)>  _
        Public Value() As Byte
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Value() As Byte)
            MyBase.New
            Me.Value = Value
        End Sub
    End Class
    
    ''' <summary>
    ''' These event arguments carry the result array that ClientBase.InvokeAsync collected from
    ''' OnEndDownloadFile.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class DownloadFileCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' RaiseExceptionIfNecessary throws if the call failed or was cancelled, so the result can
        ''' be read only after success. On success, slot 0 holds the Byte() placed there by
        ''' OnEndDownloadFile.
        ''' </summary>
        Public ReadOnly Property Result() As Byte()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Byte())
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class WebFileTransferManagerClient
        Inherits System.ServiceModel.ClientBase(Of IWebFileTransferManager)
        Implements IWebFileTransferManager
        
        ''' <summary>
        ''' The six delegate fields start as Nothing and are filled on the first Async call for
        ''' their operation, then reused for every later call.
        ''' </summary>
        Private onBeginUploadFileDelegate As BeginOperationDelegate
        
        Private onEndUploadFileDelegate As EndOperationDelegate
        
        Private onUploadFileCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginDownloadFileDelegate As BeginOperationDelegate
        
        Private onEndDownloadFileDelegate As EndOperationDelegate
        
        Private onDownloadFileCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Each constructor passes straight to ClientBase. The endpoint comes from configuration by
        ''' name, or from an explicit binding and address.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Upload returns nothing, so its completion event uses plain AsyncCompletedEventArgs with
        ''' no result.
        ''' </summary>
        Public Event UploadFileCompleted As System.EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
        
        Public Event DownloadFileCompleted As System.EventHandler(Of DownloadFileCompletedEventArgs)
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Sub UploadFile(ByVal request As UploadFileRequest) Implements IWebFileTransferManager.UploadFile
            ' Channel performs the real service call, so transport and fault exceptions surface to
            ' the caller here.
            MyBase.Channel.UploadFile(request)
        End Sub
        
        ''' <summary>
        ''' The cast to the interface sends the call through the member above, which forwards it to
        ''' Channel.
        ''' </summary>
        Public Sub UploadFile(ByVal FileName As String, ByVal FolderId As Integer, ByVal Header As IWebAuthenticationHeader, ByVal Content() As Byte)
            Dim inValue As UploadFileRequest = New UploadFileRequest
            inValue.FileName = FileName
            inValue.FolderId = FolderId
            inValue.Header = Header
            inValue.Content = Content
            CType(Me,IWebFileTransferManager).UploadFile(inValue)
        End Sub
        
        ''' <summary>
        ''' The IAsyncResult returned here must be passed to EndUploadFile to complete the call and
        ''' to see any fault it raised.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginUploadFile(ByVal request As UploadFileRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IWebFileTransferManager.BeginUploadFile
            Return MyBase.Channel.BeginUploadFile(request, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginUploadFile(ByVal FileName As String, ByVal FolderId As Integer, ByVal Header As IWebAuthenticationHeader, ByVal Content() As Byte, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As UploadFileRequest = New UploadFileRequest
            inValue.FileName = FileName
            inValue.FolderId = FolderId
            inValue.Header = Header
            inValue.Content = Content
            Return CType(Me,IWebFileTransferManager).BeginUploadFile(inValue, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Sub EndUploadFile(ByVal result As System.IAsyncResult) Implements IWebFileTransferManager.EndUploadFile
            MyBase.Channel.EndUploadFile(result)
        End Sub
        
        ''' <summary>
        ''' The index order 0 FileName, 1 FolderId, 2 Header, 3 Content must match the array built
        ''' in UploadFileAsync. If the two orders differ, the casts here fail or mix up the values.
        ''' </summary>
        Private Function OnBeginUploadFile(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim FileName As String
            Dim FolderId As Integer
            Dim Header As IWebAuthenticationHeader
            Dim Content() As Byte
            FileName = CType(inValues(0),String)
            FolderId = CType(inValues(1),Integer)
            Header = CType(inValues(2),IWebAuthenticationHeader)
            Content = CType(inValues(3),Byte())
            Return Me.BeginUploadFile(FileName, FolderId, Header, Content, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Upload has no results, so this returns Nothing, and the completion handler does not read
        ''' Results.
        ''' </summary>
        Private Function OnEndUploadFile(ByVal result As System.IAsyncResult) As Object()
            Me.EndUploadFile(result)
            Return Nothing
        End Function
        
        Private Sub OnUploadFileCompleted(ByVal state As Object)
            ' The event arguments are built only when a handler is attached. The state is the
            ' InvokeAsyncCompletedEventArgs that ClientBase passes to the completion callback.
            If (Not (Me.UploadFileCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of IWebFileTransferManager).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of IWebFileTransferManager).InvokeAsyncCompletedEventArgs)
                RaiseEvent UploadFileCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub UploadFileAsync(ByVal FileName As String, ByVal FolderId As Integer, ByVal Header As IWebAuthenticationHeader, ByVal Content() As Byte)
            Me.UploadFileAsync(FileName, FolderId, Header, Content, Nothing)
        End Sub
        
        ''' <summary>
        ''' The delegates are created only once and then reused. The userState value comes back in
        ''' the completion event, which lets a handler tell overlapping uploads apart.
        ''' </summary>
        Public Overloads Sub UploadFileAsync(ByVal FileName As String, ByVal FolderId As Integer, ByVal Header As IWebAuthenticationHeader, ByVal Content() As Byte, ByVal userState As Object)
            If (Me.onBeginUploadFileDelegate Is Nothing) Then
                Me.onBeginUploadFileDelegate = AddressOf Me.OnBeginUploadFile
            End If
            If (Me.onEndUploadFileDelegate Is Nothing) Then
                Me.onEndUploadFileDelegate = AddressOf Me.OnEndUploadFile
            End If
            If (Me.onUploadFileCompletedDelegate Is Nothing) Then
                Me.onUploadFileCompletedDelegate = AddressOf Me.OnUploadFileCompleted
            End If
            ' ClientBase.InvokeAsync starts the call with OnBeginUploadFile, finishes it with
            ' OnEndUploadFile, then posts OnUploadFileCompleted to the synchronization context
            ' captured when the call started, such as a UI thread.
            MyBase.InvokeAsync(Me.onBeginUploadFileDelegate, New Object() {FileName, FolderId, Header, Content}, Me.onEndUploadFileDelegate, Me.onUploadFileCompletedDelegate, userState)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DownloadFile(ByVal request As FileIdRequest1) As IWebResponseOf_ArrayOfByte Implements IWebFileTransferManager.DownloadFile
            Return MyBase.Channel.DownloadFile(request)
        End Function
        
        ''' <summary>
        ''' This unwraps the response and returns Value as is, without copying or checking it.
        ''' </summary>
        Public Function DownloadFile(ByVal Header As IWebAuthenticationHeader, ByVal FileId As Integer) As Byte()
            Dim inValue As FileIdRequest1 = New FileIdRequest1
            inValue.Header = Header
            inValue.FileId = FileId
            Dim retVal As IWebResponseOf_ArrayOfByte = CType(Me,IWebFileTransferManager).DownloadFile(inValue)
            Return retVal.Value
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginDownloadFile(ByVal request As FileIdRequest1, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IWebFileTransferManager.BeginDownloadFile
            Return MyBase.Channel.BeginDownloadFile(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' This builds the same FileIdRequest1 as the synchronous overload and starts the call
        ''' through the interface member, so it is finished by either EndDownloadFile form.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginDownloadFile(ByVal Header As IWebAuthenticationHeader, ByVal FileId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As FileIdRequest1 = New FileIdRequest1
            inValue.Header = Header
            inValue.FileId = FileId
            Return CType(Me,IWebFileTransferManager).BeginDownloadFile(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The interface member gets its own name because the public EndDownloadFile below differs
        ''' only in return type, and Visual Basic cannot overload on return type alone.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function IWebCF_IWebFileTransferManager_EndDownloadFile(ByVal result As System.IAsyncResult) As IWebResponseOf_ArrayOfByte Implements IWebFileTransferManager.EndDownloadFile
            Return MyBase.Channel.EndDownloadFile(result)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndDownloadFile(ByVal result As System.IAsyncResult) As Byte()
            ' The interface cast routes this call to the explicitly named implementation above,
            ' and then the Byte() payload is taken out of the wrapper.
            Dim retVal As IWebResponseOf_ArrayOfByte = CType(Me,IWebFileTransferManager).EndDownloadFile(result)
            Return retVal.Value
        End Function
        
        ''' <summary>
        ''' Slot 0 holds Header and slot 1 holds FileId, in the order DownloadFileAsync packs them.
        ''' </summary>
        Private Function OnBeginDownloadFile(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Header As IWebAuthenticationHeader
            Dim FileId As Integer
            Header = CType(inValues(0),IWebAuthenticationHeader)
            FileId = CType(inValues(1),Integer)
            Return Me.BeginDownloadFile(Header, FileId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The bytes are wrapped in a one-element array because
        ''' DownloadFileCompletedEventArgs.Result reads slot 0.
        ''' </summary>
        Private Function OnEndDownloadFile(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Byte() = Me.EndDownloadFile(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OnDownloadFileCompleted(ByVal state As Object)
            ' This builds arguments only when a handler is attached, so with no subscriber the
            ' result is dropped.
            If (Not (Me.DownloadFileCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of IWebFileTransferManager).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of IWebFileTransferManager).InvokeAsyncCompletedEventArgs)
                ' e.Results is passed through unread. If the call failed, the event argument's
                ' Result property throws before that array is touched.
                RaiseEvent DownloadFileCompleted(Me, New DownloadFileCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub DownloadFileAsync(ByVal Header As IWebAuthenticationHeader, ByVal FileId As Integer)
            Me.DownloadFileAsync(Header, FileId, Nothing)
        End Sub
        
        ''' <summary>
        ''' This mirrors UploadFileAsync: the three delegates are created once, and userState comes
        ''' back in the DownloadFileCompleted event.
        ''' </summary>
        Public Overloads Sub DownloadFileAsync(ByVal Header As IWebAuthenticationHeader, ByVal FileId As Integer, ByVal userState As Object)
            If (Me.onBeginDownloadFileDelegate Is Nothing) Then
                Me.onBeginDownloadFileDelegate = AddressOf Me.OnBeginDownloadFile
            End If
            If (Me.onEndDownloadFileDelegate Is Nothing) Then
                Me.onEndDownloadFileDelegate = AddressOf Me.OnEndDownloadFile
            End If
            If (Me.onDownloadFileCompletedDelegate Is Nothing) Then
                Me.onDownloadFileCompletedDelegate = AddressOf Me.OnDownloadFileCompleted
            End If
            ' The object array must keep Header first and FileId second, because
            ' OnBeginDownloadFile reads them by those positions.
            MyBase.InvokeAsync(Me.onBeginDownloadFileDelegate, New Object() {Header, FileId}, Me.onEndDownloadFileDelegate, Me.onDownloadFileCompletedDelegate, userState)
        End Sub
        
    End Class
    
End Namespace
