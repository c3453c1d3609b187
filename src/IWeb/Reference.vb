' Holds the outcome of asynchronous web service calls: each CompletedEventArgs class wraps the
' object array returned for one call, along with the error, the cancellation flag and the caller's
' state, and exposes the first array element as a typed Result. The delegates give the signatures
' of the matching completion events, so a handler receives the sender and one of these argument
' objects when a call finishes. Result rethrows a failure instead of returning a value, so Error
' and Cancelled should be checked before it is read. The AddFolder and AddFolderAjax handlers take
' the plain AsyncCompletedEventArgs, so those completions carry no result value, only the error,
' cancellation and state.
Option Strict Off
Option Explicit On

Imports System

Namespace IWeb
    
    ''' <summary>
    ''' Carries the outcome of one call whose Result is a String. DebuggerStepThrough makes the
    ''' debugger step over these members rather than into them. The "code" designer category stops
    ''' designers from opening the class as a visual component.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetVersionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw return values of the call, in order. Result reads only index 0, so any further
        ''' elements are ignored.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend limits construction to code in this assembly. exception, cancelled and userState
        ''' are not stored here; the base class keeps them and exposes them as Error, Cancelled and
        ''' UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array is stored by reference, not copied. If the code that passed it in later
            ' changes element 0, Result shows the change.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' This runs before the array is touched. If Error is set, it throws
                ' TargetInvocationException with Error as InnerException; otherwise, if the call
                ' was cancelled, it throws InvalidOperationException. For example, with exception
                ' set to a timeout and cancelled False, reading Result throws, and the timeout is
                ' the inner exception.
                Me.RaiseExceptionIfNecessary
                ' A Nothing results array raises NullReferenceException, and an empty one raises
                ' IndexOutOfRangeException. An element that is Nothing comes back as Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class EncryptDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' As in the class above, only element 0 of this array ever reaches the caller.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The argument order is results, exception, cancelled, userState, and it must match the
        ''' base constructor call below.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' On a failed or cancelled call, Result never reaches the array. A handler that
                ' may see errors should test Error and Cancelled first rather than catch the
                ' exception from this getter.
                Me.RaiseExceptionIfNecessary
                ' CType to String applies Visual Basic conversion rather than a plain cast. A
                ' boxed number at index 0 comes back as its text, while an object with no string
                ' conversion raises InvalidCastException.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UnEncryptDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same layout as the arrays above: the call's values in order, read only at index 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Passing cancelled True with exception Nothing still makes Result throw, because the base
        ''' class checks the flag as well as the exception.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The base constructor has already stored the error and state by this point, so only
            ' the result array is left to keep.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' The check goes through the base class, so Error, Cancelled and UserState stay
                ' readable even when Result throws.
                Me.RaiseExceptionIfNecessary
                ' For example, results {"xyz"}, exception Nothing and cancelled False give Result
                ' "xyz".
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetUserCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 is expected to hold a UserInfo instance rather than text.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Only code in the same assembly can build these arguments with a typed result array.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As UserInfo
            Get
                ' Failure and cancellation are raised here in the same order as for the String
                ' results: Error first, then Cancelled.
                Me.RaiseExceptionIfNecessary
                ' Unlike the String results, this is a reference cast. An element of another type
                ' raises InvalidCastException, and an element that is Nothing returns Nothing
                ' rather than an empty UserInfo.
                Return CType(Me.results(0),UserInfo)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CreateUserCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Values returned by the call, of which Result uses only the first.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The exception and cancellation arguments decide whether Result can be read at all. The
        ''' results array matters only when both indicate success.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' A handler that reads Result without checking Error gets
                ' TargetInvocationException, and the original error is in its InnerException.
                Me.RaiseExceptionIfNecessary
                ' Example: results {"abc"} with no error gives "abc", and results {Nothing} gives
                ' Nothing, so a missing value looks the same as a null one.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312")>  _
    Public Delegate Sub AddFolderAjaxCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312")>  _
    Public Delegate Sub AddFolderCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312")>  _
    Public Delegate Sub CopyFileAjaxCompletedEventHandler(ByVal sender As Object, ByVal e As CopyFileAjaxCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312")>  _
    Public Delegate Sub CopyFileCompletedEventHandler(ByVal sender As Object, ByVal e As CopyFileCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312")>  _
    Public Delegate Sub CreateUserCompletedEventHandler(ByVal sender As Object, ByVal e As CreateUserCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312")>  _
    Public Delegate Sub DefaultProtectedFoldersAjaxCompletedEventHandler(ByVal sender As Object, ByVal e As DefaultProtectedFoldersAjaxCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312")>  _
    Public Delegate Sub DefaultProtectedFoldersCompletedEventHandler(ByVal sender As Object, ByVal e As DefaultProtectedFoldersCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312")>  _
    Public Delegate Sub DeleteFilesAjaxCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteFilesAjaxCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312")>  _
    Public Delegate Sub DeleteFilesCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteFilesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312")>  _
    Public Delegate Sub DownloadFileAjaxCompletedEventHandler(ByVal sender As Object, ByVal e As DownloadFileAjaxCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312")>  _
    Public Delegate Sub DownloadFileCompletedEventHandler(ByVal sender As Object, ByVal e As DownloadFileCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312")>  _
    Public Delegate Sub EncryptDataCompletedEventHandler(ByVal sender As Object, ByVal e As EncryptDataCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312")>  _
    Public Delegate Sub GetFileByIdAjaxCompletedEventHandler(ByVal sender As Object, ByVal e As GetFileByIdAjaxCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312")>  _
    Public Delegate Sub GetFileByIdCompletedEventHandler(ByVal sender As Object, ByVal e As GetFileByIdCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312")>  _
    Public Delegate Sub GetFilesByFolderAjaxCompletedEventHandler(ByVal sender As Object, ByVal e As GetFilesByFolderAjaxCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312")>  _
    Public Delegate Sub GetFilesByFolderCompletedEventHandler(ByVal sender As Object, ByVal e As GetFilesByFolderCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312")>  _
    Public Delegate Sub GetFolderByIdAjaxCompletedEventHandler(ByVal sender As Object, ByVal e As GetFolderByIdAjaxCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312")>  _
    Public Delegate Sub GetFolderByIdCompletedEventHandler(ByVal sender As Object, ByVal e As GetFolderByIdCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312")>  _
    Public Delegate Sub GetFoldersByParentAjaxCompletedEventHandler(ByVal sender As Object, ByVal e As GetFoldersByParentAjaxCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312")>  _
    Public Delegate Sub GetFoldersByParentCompletedEventHandler(ByVal sender As Object, ByVal e As GetFoldersByParentCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312")>  _
    Public Delegate Sub GetMaxRequestLengthAjaxCompletedEventHandler(ByVal sender As Object, ByVal e As GetMaxRequestLengthAjaxCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312")>  _
    Public Delegate Sub GetMaxRequestLengthCompletedEventHandler(ByVal sender As Object, ByVal e As GetMaxRequestLengthCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312")>  _
    Public Delegate Sub GetPortalRootFoldersAjaxCompletedEventHandler(ByVal sender As Object, ByVal e As GetPortalRootFoldersAjaxCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312")>  _
    Public Delegate Sub GetPortalRootFoldersCompletedEventHandler(ByVal sender As Object, ByVal e As GetPortalRootFoldersCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312")>  _
    Public Delegate Sub GetPortalSpaceUsedAjaxCompletedEventHandler(ByVal sender As Object, ByVal e As GetPortalSpaceUsedAjaxCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312")>  _
    Public Delegate Sub GetPortalSpaceUsedCompletedEventHandler(ByVal sender As Object, ByVal e As GetPortalSpaceUsedCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312")>  _
    Public Delegate Sub GetUserCompletedEventHandler(ByVal sender As Object, ByVal e As GetUserCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312")>  _
    Public Delegate Sub GetVersionCompletedEventHandler(ByVal sender As Object, ByVal e As GetVersionCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312")>  _
    Public Delegate Sub PortalsOnServerCompletedEventHandler(ByVal sender As Object, ByVal e As PortalsOnServerCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312")>  _
    Public Delegate Sub UnEncryptDataCompletedEventHandler(ByVal sender As Object, ByVal e As UnEncryptDataCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312")>  _
    Public Delegate Sub UploadFileAjaxCompletedEventHandler(ByVal sender As Object, ByVal e As UploadFileAjaxCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312")>  _
    Public Delegate Sub UploadFileCompletedEventHandler(ByVal sender As Object, ByVal e As UploadFileCompletedEventArgs)
    
End Namespace
