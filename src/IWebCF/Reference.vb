' Defines the wire types for a file and folder web service: three data contracts for user, file
' and folder records, message contracts for its requests and responses, and completion arguments
' for asynchronous calls. Each request class carries an authentication header plus ordered body
' parameters. Each response class wraps one Value of a primitive, a data contract or a list of
' data contracts. The data contracts raise PropertyChanged from their setters and keep unknown
' incoming elements through ExtensionData. Each completion-argument class holds the raw results
' array and exposes element zero as a typed Result, after first rethrowing any recorded error or
' cancellation.
Namespace IWebCF
    
    ''' <summary>
    ''' The contract Name and Namespace in this attribute set the XML element name and namespace the
    ''' serializer reads and writes, so they must match what the service sends or members
    ''' deserialize as defaults. Serializable also allows runtime binary serialization of the same
    ''' fields. DebuggerStepThrough makes the debugger step over these accessors rather than into
    ''' them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="UserInfoDataContract", [Namespace]:="http://schemas.datacontract.org/2004/07/DotNetNuke.Modules.IWebCF"),  _
     System.SerializableAttribute()>  _
    Public Class UserInfoDataContract
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Marked NonSerialized so runtime binary serialization skips it. Only the data contract
        ''' serializer fills it, from incoming elements that match no member here.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets runtime binary deserialization accept a stream that lacks this field.
        ''' The field then keeps its default, zero for Integer, False for Boolean and Nothing for
        ''' String and List, instead of the read failing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AffiliateIDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DisplayNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EmailField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FirstNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IsSuperUserField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LastNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PasswordField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PortalIDField As Integer
        
        ''' <summary>
        ''' Holds the list the caller or the serializer assigned, not a copy. It is Nothing when the
        ''' incoming message had no roles element.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RolesField As System.Collections.Generic.List(Of String)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UserIDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UsernameField As String
        
        ''' <summary>
        ''' The data contract serializer stores elements it cannot map here on read and writes them
        ''' back on the next write. A record received and sent back therefore keeps members this
        ''' class does not declare. Setting this to Nothing drops them. Browsable(false) hides it
        ''' from designer property grids. The setter raises no PropertyChanged.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataMember with no Name uses the property name as the element name. With no Order given,
        ''' the serializer emits these members in alphabetical order, so renaming a property changes
        ''' both the element name and its position on the wire.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AffiliateID() As Integer
            Get
                Return Me.AffiliateIDField
            End Get
            Set
                ' Value-type members compare with Equals, so assigning the number already held
                ' leaves the field alone and raises no event. For example, setting AffiliateID to
                ' 5 twice raises PropertyChanged once.
                If (Me.AffiliateIDField.Equals(value) <> true) Then
                    Me.AffiliateIDField = value
                    Me.RaisePropertyChanged("AffiliateID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DisplayName() As String
            Get
                Return Me.DisplayNameField
            End Get
            Set
                ' Strings compare by reference, not content. Assigning the same instance raises
                ' nothing. An equal string built at run time, such as "Ann" from "A" & "nn", is a
                ' different instance, so it is stored and PropertyChanged fires although the text
                ' is unchanged. Two identical literals are interned and count as the same
                ' instance.
                If (Object.ReferenceEquals(Me.DisplayNameField, value) <> true) Then
                    Me.DisplayNameField = value
                    Me.RaisePropertyChanged("DisplayName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Email() As String
            Get
                Return Me.EmailField
            End Get
            Set
                ' Same reference-only test as DisplayName: Nothing to Nothing raises no event,
                ' while any new instance does, even with equal text.
                If (Object.ReferenceEquals(Me.EmailField, value) <> true) Then
                    Me.EmailField = value
                    Me.RaisePropertyChanged("Email")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FirstName() As String
            Get
                Return Me.FirstNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FirstNameField, value) <> true) Then
                    Me.FirstNameField = value
                    Me.RaisePropertyChanged("FirstName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IsSuperUser() As Boolean
            Get
                Return Me.IsSuperUserField
            End Get
            Set
                ' Boolean compares by value, so only a real flip between True and False is stored
                ' and announced.
                If (Me.IsSuperUserField.Equals(value) <> true) Then
                    Me.IsSuperUserField = value
                    Me.RaisePropertyChanged("IsSuperUser")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LastName() As String
            Get
                Return Me.LastNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LastNameField, value) <> true) Then
                    Me.LastNameField = value
                    Me.RaisePropertyChanged("LastName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Password() As String
            Get
                Return Me.PasswordField
            End Get
            Set
                ' Reference-only comparison. Assigning an equal password held in a different
                ' String instance still raises PropertyChanged("Password").
                If (Object.ReferenceEquals(Me.PasswordField, value) <> true) Then
                    Me.PasswordField = value
                    Me.RaisePropertyChanged("Password")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PortalID() As Integer
            Get
                Return Me.PortalIDField
            End Get
            Set
                If (Me.PortalIDField.Equals(value) <> true) Then
                    Me.PortalIDField = value
                    Me.RaisePropertyChanged("PortalID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The getter hands back the stored list itself. Calls such as Roles.Add change that list
        ''' without passing through this setter, so no PropertyChanged is raised for in-place edits.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Roles() As System.Collections.Generic.List(Of String)
            Get
                Return Me.RolesField
            End Get
            Set
                ' Only assigning a different List instance counts as a change. Reassigning the
                ' same list after editing it raises nothing, so listeners that must see edits need
                ' a new list assigned.
                If (Object.ReferenceEquals(Me.RolesField, value) <> true) Then
                    Me.RolesField = value
                    Me.RaisePropertyChanged("Roles")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UserID() As Integer
            Get
                Return Me.UserIDField
            End Get
            Set
                ' Equality on Integer means a repeated UserID assignment is silent. Listeners see
                ' only transitions, never the first default of zero.
                If (Me.UserIDField.Equals(value) <> true) Then
                    Me.UserIDField = value
                    Me.RaisePropertyChanged("UserID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Username() As String
            Get
                Return Me.UsernameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UsernameField, value) <> true) Then
                    Me.UsernameField = value
                    Me.RaisePropertyChanged("Username")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Listeners are called synchronously on the thread that runs the setter, after the backing
        ''' field has already been updated.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' RaiseEvent does nothing when no handler is attached, so setters are safe to call before
        ''' anyone subscribes. The name string must match the property name exactly, because binding
        ''' code looks properties up by that text. It is Protected so a derived class can announce
        ''' its own properties through the same event.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Follows the same pattern as UserInfoDataContract: contract name and namespace fixed for the
    ''' wire, extension data kept across a round trip, and each setter raising PropertyChanged only
    ''' when its equality test reports a change.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="FileInfoDataContract", [Namespace]:="http://schemas.datacontract.org/2004/07/DotNetNuke.Modules.IWebCF"),  _
     System.SerializableAttribute()>  _
    Public Class FileInfoDataContract
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Skipped by binary serialization. It collects only elements the data contract serializer
        ''' could not match to a member of this class.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ContentTypeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ExtensionField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FileIdField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FileNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FolderIdField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HeightField As Integer
        
        ''' <summary>
        ''' Date is a value type, so a missing element leaves it at Date.MinValue rather than
        ''' Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LastModifiedField As Date
        
        ''' <summary>
        ''' Declared as Integer, so it cannot hold a value above 2,147,483,647. A larger size sent
        ''' by the service would not fit this member.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SizeField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private WidthField As Integer
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ContentType() As String
            Get
                Return Me.ContentTypeField
            End Get
            Set
                ' Reference comparison: an equal content type held in a new String instance is
                ' treated as a change.
                If (Object.ReferenceEquals(Me.ContentTypeField, value) <> true) Then
                    Me.ContentTypeField = value
                    Me.RaisePropertyChanged("ContentType")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Extension() As String
            Get
                Return Me.ExtensionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ExtensionField, value) <> true) Then
                    Me.ExtensionField = value
                    Me.RaisePropertyChanged("Extension")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FileId() As Integer
            Get
                Return Me.FileIdField
            End Get
            Set
                ' Value comparison on Integer: only a different id is stored and announced.
                If (Me.FileIdField.Equals(value) <> true) Then
                    Me.FileIdField = value
                    Me.RaisePropertyChanged("FileId")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FileName() As String
            Get
                Return Me.FileNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FileNameField, value) <> true) Then
                    Me.FileNameField = value
                    Me.RaisePropertyChanged("FileName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FolderId() As Integer
            Get
                Return Me.FolderIdField
            End Get
            Set
                If (Me.FolderIdField.Equals(value) <> true) Then
                    Me.FolderIdField = value
                    Me.RaisePropertyChanged("FolderId")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Height() As Integer
            Get
                Return Me.HeightField
            End Get
            Set
                If (Me.HeightField.Equals(value) <> true) Then
                    Me.HeightField = value
                    Me.RaisePropertyChanged("Height")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LastModified() As Date
            Get
                Return Me.LastModifiedField
            End Get
            Set
                ' Date.Equals compares ticks and ignores Kind. A Local and a Utc value with the
                ' same tick count count as equal, so that assignment is ignored and the stored
                ' Kind is kept.
                If (Me.LastModifiedField.Equals(value) <> true) Then
                    Me.LastModifiedField = value
                    Me.RaisePropertyChanged("LastModified")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Size() As Integer
            Get
                Return Me.SizeField
            End Get
            Set
                ' Only a different byte count passes this test. A zero assigned to a fresh record
                ' raises nothing, since zero is already the default.
                If (Me.SizeField.Equals(value) <> true) Then
                    Me.SizeField = value
                    Me.RaisePropertyChanged("Size")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Width() As Integer
            Get
                Return Me.WidthField
            End Get
            Set
                ' Width and Height are compared independently, so resizing both raises two
                ' separate PropertyChanged events, Height first if the caller sets it first.
                If (Me.WidthField.Equals(value) <> true) Then
                    Me.WidthField = value
                    Me.RaisePropertyChanged("Width")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' The smallest of the three records: an id and a name, with the same extension-data and
    ''' change-notification behaviour as the other contracts.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="FolderInfoDataContract", [Namespace]:="http://schemas.datacontract.org/2004/07/DotNetNuke.Modules.IWebCF"),  _
     System.SerializableAttribute()>  _
    Public Class FolderInfoDataContract
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField: zero after binary deserialization if the stream lacks it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FolderIdField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FolderNameField As String
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FolderId() As Integer
            Get
                Return Me.FolderIdField
            End Get
            Set
                ' Equals on Integer: a repeated id is ignored.
                If (Me.FolderIdField.Equals(value) <> true) Then
                    Me.FolderIdField = value
                    Me.RaisePropertyChanged("FolderId")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FolderName() As String
            Get
                Return Me.FolderNameField
            End Get
            Set
                ' Reference test only: a new String instance with the same folder name still
                ' triggers PropertyChanged("FolderName").
                If (Object.ReferenceEquals(Me.FolderNameField, value) <> true) Then
                    Me.FolderNameField = value
                    Me.RaisePropertyChanged("FolderName")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Raises nothing when no handler is attached. The name passed must equal the property name
        ''' for binding to resolve it.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' IsWrapped true places the body members inside one element named by WrapperName in the given
    ''' namespace. Changing either the WrapperName or the WrapperNamespace changes the message the
    ''' service must accept.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="AddFolderRequest", WrapperNamespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", IsWrapped:=true)>  _
    Public Class AddFolderRequest
        
        ''' <summary>
        ''' MessageHeader puts this value in the message header rather than the body, so it travels
        ''' beside the wrapper element, not inside it.
        ''' </summary>
        <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager")>  _
        Public Header As IWebAuthenticationHeader
        
        ''' <summary>
        ''' Order fixes body element order: NewFolderName (0) is written before ParentFolderId (1).
        ''' Reordering these values changes the message layout.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", Order:=0)>  _
        Public NewFolderName As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", Order:=1)>  _
        Public ParentFolderId As Integer
        
        ''' <summary>
        ''' Leaves Header and NewFolderName as Nothing and ParentFolderId at zero until the public
        ''' fields are assigned.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Parameter names shadow the fields, so Me. is what makes each line write the field
        ''' instead of reassigning the parameter to itself.
        ''' </summary>
        Public Sub New(ByVal Header As IWebAuthenticationHeader, ByVal NewFolderName As String, ByVal ParentFolderId As Integer)
            MyBase.New
            Me.Header = Header
            Me.NewFolderName = NewFolderName
            Me.ParentFolderId = ParentFolderId
        End Sub
    End Class
    
    ''' <summary>
    ''' Unwrapped with no members, so the body carries no elements. Receiving it only signals that
    ''' the call finished.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class AddFolderResponse
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Three body members written in Order 0, 1, 2: source id, then target name, then target folder
    ''' id. The header travels separately.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="CopyFileRequest", WrapperNamespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", IsWrapped:=true)>  _
    Public Class CopyFileRequest
        
        <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager")>  _
        Public Header As IWebAuthenticationHeader
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", Order:=0)>  _
        Public SourceFileID As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", Order:=1)>  _
        Public TargetFileName As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", Order:=2)>  _
        Public TargetFolderId As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Each argument is copied into the matching public field. Me. disambiguates the field from
        ''' the same-named parameter.
        ''' </summary>
        Public Sub New(ByVal Header As IWebAuthenticationHeader, ByVal SourceFileID As Integer, ByVal TargetFileName As String, ByVal TargetFolderId As Integer)
            MyBase.New
            Me.Header = Header
            Me.SourceFileID = SourceFileID
            Me.TargetFileName = TargetFileName
            Me.TargetFolderId = TargetFolderId
        End Sub
    End Class
    
    ''' <summary>
    ''' Single-value response: the wrapper element named by WrapperName contains one Value element
    ''' holding the returned string.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="IWebResponseOf_String", WrapperNamespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", IsWrapped:=true)>  _
    Public Class IWebResponseOf_String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", Order:=0)>  _
        Public Value As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Sets Value directly. The parameterless constructor leaves it Nothing.
        ''' </summary>
        Public Sub New(ByVal Value As String)
            MyBase.New
            Me.Value = Value
        End Sub
    End Class
    
    ''' <summary>
    ''' Header plus one Integer body member. An unassigned FolderID goes out as zero.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="FolderIdRequest", WrapperNamespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", IsWrapped:=true)>  _
    Public Class FolderIdRequest
        
        <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager")>  _
        Public Header As IWebAuthenticationHeader
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", Order:=0)>  _
        Public FolderID As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Header As IWebAuthenticationHeader, ByVal FolderID As Integer)
            MyBase.New
            Me.Header = Header
            Me.FolderID = FolderID
        End Sub
    End Class
    
    ''' <summary>
    ''' Boolean counterpart of the string response wrapper. An unset Value reads False.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="IWebResponseOf_Boolean", WrapperNamespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", IsWrapped:=true)>  _
    Public Class IWebResponseOf_Boolean
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", Order:=0)>  _
        Public Value As Boolean
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Value As Boolean)
            MyBase.New
            Me.Value = Value
        End Sub
    End Class
    
    ''' <summary>
    ''' FileIds is stored by reference. Changes the caller makes to the list before the message is
    ''' serialized are included, and a Nothing list is carried as given.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="DeleteFilesRequest", WrapperNamespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", IsWrapped:=true)>  _
    Public Class DeleteFilesRequest
        
        <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager")>  _
        Public Header As IWebAuthenticationHeader
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", Order:=0)>  _
        Public FileIds As System.Collections.Generic.List(Of Integer)
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Header As IWebAuthenticationHeader, ByVal FileIds As System.Collections.Generic.List(Of Integer))
            MyBase.New
            Me.Header = Header
            Me.FileIds = FileIds
        End Sub
    End Class
    
    ''' <summary>
    ''' Value is the list taken from the message body. It may be Nothing or empty, and callers
    ''' should handle both before iterating.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="IWebResponseOf_ListOf_FileInfoDataContract", WrapperNamespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", IsWrapped:=true)>  _
    Public Class IWebResponseOf_ListOf_FileInfoDataContract
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", Order:=0)>  _
        Public Value As System.Collections.Generic.List(Of FileInfoDataContract)
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Value As System.Collections.Generic.List(Of FileInfoDataContract))
            MyBase.New
            Me.Value = Value
        End Sub
    End Class
    
    ''' <summary>
    ''' Same shape as FolderIdRequest, but the one body member is named FileId, so the two types
    ''' produce differently named elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="FileIdRequest", WrapperNamespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", IsWrapped:=true)>  _
    Public Class FileIdRequest
        
        <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager")>  _
        Public Header As IWebAuthenticationHeader
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", Order:=0)>  _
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
    ''' Wraps a single file record. Value is Nothing if no record element came back.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="IWebResponseOf_FileInfoDataContract", WrapperNamespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", IsWrapped:=true)>  _
    Public Class IWebResponseOf_FileInfoDataContract
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", Order:=0)>  _
        Public Value As FileInfoDataContract
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Value As FileInfoDataContract)
            MyBase.New
            Me.Value = Value
        End Sub
    End Class
    
    ''' <summary>
    ''' List-of-folders response. The Value list and its elements are whatever the serializer built
    ''' from the body.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="IWebResponseOf_ListOf_FolderInfoDataContract", WrapperNamespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", IsWrapped:=true)>  _
    Public Class IWebResponseOf_ListOf_FolderInfoDataContract
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", Order:=0)>  _
        Public Value As System.Collections.Generic.List(Of FolderInfoDataContract)
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Value As System.Collections.Generic.List(Of FolderInfoDataContract))
            MyBase.New
            Me.Value = Value
        End Sub
    End Class
    
    ''' <summary>
    ''' Single-folder response wrapper.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="IWebResponseOf_FolderInfoDataContract", WrapperNamespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", IsWrapped:=true)>  _
    Public Class IWebResponseOf_FolderInfoDataContract
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", Order:=0)>  _
        Public Value As FolderInfoDataContract
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Value As FolderInfoDataContract)
            MyBase.New
            Me.Value = Value
        End Sub
    End Class
    
    ''' <summary>
    ''' Carries only the authentication header. The body holds an empty wrapper element named by
    ''' WrapperName.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="IWebRequest", WrapperNamespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", IsWrapped:=true)>  _
    Public Class IWebRequest
        
        <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager")>  _
        Public Header As IWebAuthenticationHeader
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Header As IWebAuthenticationHeader)
            MyBase.New
            Me.Header = Header
        End Sub
    End Class
    
    ''' <summary>
    ''' Long response wrapper, so values above the Integer range fit here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="IWebResponseOf_Int64", WrapperNamespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", IsWrapped:=true)>  _
    Public Class IWebResponseOf_Int64
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", Order:=0)>  _
        Public Value As Long
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Value As Long)
            MyBase.New
            Me.Value = Value
        End Sub
    End Class
    
    ''' <summary>
    ''' One Boolean body member, ShowQuota. If never set it is sent as False.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="PortalSpaceUsedRequest", WrapperNamespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", IsWrapped:=true)>  _
    Public Class PortalSpaceUsedRequest
        
        <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager")>  _
        Public Header As IWebAuthenticationHeader
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", Order:=0)>  _
        Public ShowQuota As Boolean
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Header As IWebAuthenticationHeader, ByVal ShowQuota As Boolean)
            MyBase.New
            Me.Header = Header
            Me.ShowQuota = ShowQuota
        End Sub
    End Class
    
    ''' <summary>
    ''' Wraps the outcome of an asynchronous call: the base class holds Error, Cancelled and
    ''' UserState, and this class adds the results array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class CopyFileCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Only element zero is ever read, so the array must have at least one element whenever
        ''' Result is read on a successful call.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The array is stored as passed, not copied.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' RaiseExceptionIfNecessary throws a TargetInvocationException wrapping Error when the
        ''' call failed, and an InvalidOperationException when it was cancelled. Handlers should
        ''' check Error and Cancelled before reading Result, or catch those exceptions.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Converts element zero to String. A Nothing element yields Nothing. An empty
                ' array throws IndexOutOfRangeException.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class DefaultProtectedFoldersCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Reading Result first rethrows any stored failure or cancellation, then converts element
        ''' zero.
        ''' </summary>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Converting Nothing to Boolean gives False, so a missing result reads the same as
                ' a real False.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class DeleteFilesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Throws before returning if Error is set or the call was cancelled. Otherwise returns
        ''' element zero as a String.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class GetFilesByFolderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Collections.Generic.List(Of FileInfoDataContract)
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the list object held in the array, not a copy. Nothing stays Nothing. An
                ' element of any other type makes the conversion throw InvalidCastException.
                Return CType(Me.results(0),System.Collections.Generic.List(Of FileInfoDataContract))
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class GetFileByIdCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Rethrows a stored error or cancellation first, then returns the file record from element
        ''' zero.
        ''' </summary>
        Public ReadOnly Property Result() As FileInfoDataContract
            Get
                Me.RaiseExceptionIfNecessary
                ' A Nothing element gives a Nothing record, so callers should test the result
                ' before reading its properties.
                Return CType(Me.results(0),FileInfoDataContract)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class GetFoldersByParentCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Collections.Generic.List(Of FolderInfoDataContract)
            Get
                Me.RaiseExceptionIfNecessary
                ' Hands back the stored folder list itself, so edits to it are visible to anyone
                ' else holding the same args object.
                Return CType(Me.results(0),System.Collections.Generic.List(Of FolderInfoDataContract))
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class GetFolderByIdCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FolderInfoDataContract
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the folder record from element zero, or Nothing when that element is
                ' Nothing.
                Return CType(Me.results(0),FolderInfoDataContract)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class GetMaxRequestLengthCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Long
            Get
                Me.RaiseExceptionIfNecessary
                ' Converting Nothing to Long gives zero. A boxed Integer in element zero is
                ' widened to Long rather than rejected.
                Return CType(Me.results(0),Long)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class GetPortalRootFoldersCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Collections.Generic.List(Of FolderInfoDataContract)
            Get
                Me.RaiseExceptionIfNecessary
                ' Same conversion as the other folder-list results: an error or cancellation is
                ' rethrown first, then element zero is returned as the list.
                Return CType(Me.results(0),System.Collections.Generic.List(Of FolderInfoDataContract))
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class GetPortalSpaceUsedCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Result is a String here even though the matching request carries a Boolean flag. Any
        ''' error or cancellation is rethrown before element zero is read.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
End Namespace
