' Defines the data types and completion-event argument classes that carry a remote file, folder,
' portal and user service's SOAP messages, each data type mapped by XmlSerializer to elements in
' one XML namespace. The plain data classes are property bags: every public read/write property
' becomes a child element named exactly as the property, so renaming a property changes the wire
' format. Each CompletedEventArgs class takes an operation's return values as an object array plus
' error, cancel and user state, and its Result property throws through the base class before
' casting element 0. The header class rides in the SOAP header of calls.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace IWeb

	''' <summary>
	''' User record exchanged with the service; XmlSerializer fills it through the public setters,
	''' using the implicit parameterless constructor, so any added constructor must keep a
	''' parameterless one.
	''' </summary>
	<System.Serializable(),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.DotNetNuke.com/"),  _
	 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.312"),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Diagnostics.DebuggerStepThrough()>  _
	Public Class UserInfo

		''' <summary>
		''' Backing fields hold the values between deserialization and use; because the class is
		''' marked Serializable, these field names also define its binary-serialized form, separate
		''' from the XML element names taken from the properties.
		''' </summary>
		Private affiliateIDField As Integer
		Private displayNameField As String
		Private emailField As String
		Private firstNameField As String
		Private isSuperUserField As Boolean
		Private lastNameField As String
		Private membershipField As UserMembership
		Private portalIDField As Integer
		Private profileField As UserProfile
		''' <summary>
		''' Stays Nothing when the reply has no Roles element, so callers iterating Roles must
		''' handle Nothing as well as an empty array.
		''' </summary>
		Private rolesField() As String
		Private userIDField As Integer
		Private usernameField As String

		''' <summary>
		''' Integer properties read 0 when their element is missing from the XML, so 0 cannot be
		''' told apart from an absent value here.
		''' </summary>
		Public Property AffiliateID() As Integer
			Get
				Return Me.affiliateIDField
			End Get
			Set
				Me.affiliateIDField = value
			End Set
		End Property

		''' <summary>
		''' DisplayName, FirstName and LastName are independent strings; nothing here derives
		''' DisplayName from the other two or keeps them in step.
		''' </summary>
		Public Property DisplayName() As String
			Get
				Return Me.displayNameField
			End Get
			Set
				Me.displayNameField = value
			End Set
		End Property

		Public Property Email() As String
			Get
				Return Me.emailField
			End Get
			Set
				Me.emailField = value
			End Set
		End Property

		Public Property FirstName() As String
			Get
				Return Me.firstNameField
			End Get
			Set
				Me.firstNameField = value
			End Set
		End Property

		''' <summary>
		''' Defaults to False when the element is absent, so a reply that omits it is treated the
		''' same as an explicit false.
		''' </summary>
		Public Property IsSuperUser() As Boolean
			Get
				Return Me.isSuperUserField
			End Get
			Set
				Me.isSuperUserField = value
			End Set
		End Property

		Public Property LastName() As String
			Get
				Return Me.lastNameField
			End Get
			Set
				Me.lastNameField = value
			End Set
		End Property

		''' <summary>
		''' Nested object deserialized from its own child element; Nothing when the reply omits it.
		''' </summary>
		Public Property Membership() As UserMembership
			Get
				Return Me.membershipField
			End Get
			Set
				Me.membershipField = value
			End Set
		End Property

		Public Property PortalID() As Integer
			Get
				Return Me.portalIDField
			End Get
			Set
				Me.portalIDField = value
			End Set
		End Property

		''' <summary>
		''' Holds the nested profile; its FirstName and LastName are separate copies from this
		''' class's own FirstName and LastName, and neither setter updates the other.
		''' </summary>
		Public Property Profile() As UserProfile
			Get
				Return Me.profileField
			End Get
			Set
				Me.profileField = value
			End Set
		End Property

		''' <summary>
		''' XmlSerializer writes a string array as a Roles element wrapping one string child per
		''' entry; a Nothing array writes no element at all.
		''' </summary>
		Public Property Roles() As String()
			Get
				Return Me.rolesField
			End Get
			Set
				Me.rolesField = value
			End Set
		End Property

		''' <summary>
		''' UserID, PortalID and AffiliateID are plain integers with no range check, so negative or
		''' zero values pass through unchanged.
		''' </summary>
		Public Property UserID() As Integer
			Get
				Return Me.userIDField
			End Get
			Set
				Me.userIDField = value
			End Set
		End Property

		Public Property Username() As String
			Get
				Return Me.usernameField
			End Get
			Set
				Me.usernameField = value
			End Set
		End Property
	End Class

	''' <summary>
	''' The membership element of a UserInfo reply; no member of it is read.
	''' </summary>
	<System.Serializable(),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.DotNetNuke.com/")>  _
	Public Class UserMembership
	End Class

	''' <summary>
	''' Profile block nested inside UserInfo; its address, contact and locale fields are plain
	''' strings stored exactly as received, with no validation or normalisation.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.312"),  _
	 System.Serializable(),  _
	 System.Diagnostics.DebuggerStepThrough(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.DotNetNuke.com/")>  _
	Public Class UserProfile

		Private cellField As String
		Private cityField As String
		Private countryField As String
		Private faxField As String
		Private firstNameField As String
		Private imField As String
		Private lastNameField As String
		''' <summary>
		''' Backing value for ObjectHydrated; nothing in this class sets it, so it only reflects
		''' what the serialized data carried.
		''' </summary>
		Private objectHydratedField As Boolean
		Private postalCodeField As String
		Private preferredLocaleField As String
		''' <summary>
		''' Array of nested definitions; Nothing when the element is absent, and each entry is
		''' deserialized as a ProfilePropertyDefinition child.
		''' </summary>
		Private profilePropertiesField() As ProfilePropertyDefinition
		Private regionField As String
		Private streetField As String
		Private telephoneField As String
		Private unitField As String
		''' <summary>
		''' Numeric field among strings: a missing TimeZone element leaves 0, which is
		''' indistinguishable from a real zero value.
		''' </summary>
		Private timeZoneField As Integer
		Private websiteField As String

		Public Property Cell() As String
			Get
				Return Me.cellField
			End Get
			Set
				Me.cellField = value
			End Set
		End Property

		Public Property City() As String
			Get
				Return Me.cityField
			End Get
			Set
				Me.cityField = value
			End Set
		End Property

		Public Property Country() As String
			Get
				Return Me.countryField
			End Get
			Set
				Me.countryField = value
			End Set
		End Property

		Public Property Fax() As String
			Get
				Return Me.faxField
			End Get
			Set
				Me.faxField = value
			End Set
		End Property

		''' <summary>
		''' Independent of UserInfo.FirstName; changing one never changes the other.
		''' </summary>
		Public Property FirstName() As String
			Get
				Return Me.firstNameField
			End Get
			Set
				Me.firstNameField = value
			End Set
		End Property

		Public Property IM() As String
			Get
				Return Me.imField
			End Get
			Set
				Me.imField = value
			End Set
		End Property

		Public Property LastName() As String
			Get
				Return Me.lastNameField
			End Get
			Set
				Me.lastNameField = value
			End Set
		End Property

		''' <summary>
		''' Flag carried as-is in both directions; no property in this class consults it before
		''' returning a value.
		''' </summary>
		Public Property ObjectHydrated() As Boolean
			Get
				Return Me.objectHydratedField
			End Get
			Set
				Me.objectHydratedField = value
			End Set
		End Property

		Public Property PostalCode() As String
			Get
				Return Me.postalCodeField
			End Get
			Set
				Me.postalCodeField = value
			End Set
		End Property

		Public Property PreferredLocale() As String
			Get
				Return Me.preferredLocaleField
			End Get
			Set
				Me.preferredLocaleField = value
			End Set
		End Property

		''' <summary>
		''' Each array entry serializes as a ProfilePropertyDefinition element inside a
		''' ProfileProperties wrapper element.
		''' </summary>
		Public Property ProfileProperties() As ProfilePropertyDefinition()
			Get
				Return Me.profilePropertiesField
			End Get
			Set
				Me.profilePropertiesField = value
			End Set
		End Property

		Public Property Region() As String
			Get
				Return Me.regionField
			End Get
			Set
				Me.regionField = value
			End Set
		End Property

		Public Property Street() As String
			Get
				Return Me.streetField
			End Get
			Set
				Me.streetField = value
			End Set
		End Property

		Public Property Telephone() As String
			Get
				Return Me.telephoneField
			End Get
			Set
				Me.telephoneField = value
			End Set
		End Property

		Public Property Unit() As String
			Get
				Return Me.unitField
			End Get
			Set
				Me.unitField = value
			End Set
		End Property

		Public Property TimeZone() As Integer
			Get
				Return Me.timeZoneField
			End Get
			Set
				Me.timeZoneField = value
			End Set
		End Property

		Public Property Website() As String
			Get
				Return Me.websiteField
			End Get
			Set
				Me.websiteField = value
			End Set
		End Property
	End Class

	''' <summary>
	''' Describes one profile property; its property names are lower-case, and since XML element
	''' names are case-sensitive, changing their case would stop existing messages from matching.
	''' </summary>
	<System.Serializable(),  _
	System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.DotNetNuke.com/"),  _
	System.Diagnostics.DebuggerStepThrough(),  _
	System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.312"),  _
	System.ComponentModel.DesignerCategoryAttribute("code")>  _
	Public Class ProfilePropertyDefinition

		Private lengthField As Integer
		Private propertycategoryField As String
		Private propertynameField As String

		''' <summary>
		''' Integer with no bounds check; an absent element yields 0.
		''' </summary>
		Public Property length() As Integer
			Get
				Return Me.lengthField
			End Get
			Set
				Me.lengthField = value
			End Set
		End Property

		''' <summary>
		''' Both strings stay Nothing when their elements are absent, so callers comparing them
		''' should allow for Nothing.
		''' </summary>
		Public Property propertycategory() As String
			Get
				Return Me.propertycategoryField
			End Get
			Set
				Me.propertycategoryField = value
			End Set
		End Property

		Public Property propertyname() As String
			Get
				Return Me.propertynameField
			End Get
			Set
				Me.propertynameField = value
			End Set
		End Property
	End Class

	''' <summary>
	''' Event arguments passed to the completion handler of the GetPortalSpaceUsedAjax call; every
	''' CompletedEventArgs class below follows the same shape, differing only in the type Result
	''' casts to.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312"),  _
	 System.Diagnostics.DebuggerStepThrough(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code")>  _
	Public Class GetPortalSpaceUsedAjaxCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs

		''' <summary>
		''' Holds the operation's return values; index 0 is the method's return value, and the array
		''' may be Nothing when the call failed or was cancelled.
		''' </summary>
		Private results() As Object

		''' <summary>
		''' Friend, so only code in the same assembly can build these arguments; error, cancel flag
		''' and user state go to AsyncCompletedEventArgs, which exposes them as Error, Cancelled and
		''' UserState.
		''' </summary>
		Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
			MyBase.New(exception, cancelled, userState)
			Me.results = results
		End Sub

		''' <summary>
		''' Reading Result is how a handler gets the string the service returned, and it doubles as
		''' the point where a failed or cancelled call surfaces as an exception.
		''' </summary>
		Public ReadOnly Property Result() As String
			Get
				' Must run before indexing results: it throws TargetInvocationException wrapping
				' Error when the call failed, or InvalidOperationException when it was cancelled,
				' so a missing results array is never touched in those cases.
				Me.RaiseExceptionIfNecessary
				' CType of a Nothing element yields Nothing for this String result rather than
				' throwing.
				Return CType(Me.results(0),String)
			End Get
		End Property
	End Class

	''' <summary>
	''' Same layout as the Ajax variant above, for the GetPortalSpaceUsed completion event; both
	''' return a string.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312"),  _
	 System.Diagnostics.DebuggerStepThrough(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code")>  _
	Public Class GetPortalSpaceUsedCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs

		Private results() As Object

		Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
			MyBase.New(exception, cancelled, userState)
			Me.results = results
		End Sub

		Public ReadOnly Property Result() As String
			Get
				Me.RaiseExceptionIfNecessary
				Return CType(Me.results(0),String)
			End Get
		End Property
	End Class

	''' <summary>
	''' File metadata record returned by the file lookups; every member is a plain value copied in
	''' and out of XML without checks.
	''' </summary>
	<System.Serializable(),  _
	 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.312"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.DotNetNuke.com/"),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Diagnostics.DebuggerStepThrough()>  _
	Public Class IWebFileInfo


		Private contentTypeField As String

		Private extensionField As String

		''' <summary>
		''' Date value serialized as an XML dateTime; when the element is absent it stays at Date's
		''' default value.
		''' </summary>
		Private lastModifiedField As Date

		Private fileIdField As Integer

		Private fileNameField As String

		Private folderIdField As Integer

		Private heightField As Integer

		''' <summary>
		''' Integer size, so it can hold at most 2,147,483,647; a larger value in the XML would fail
		''' to deserialize into this field.
		''' </summary>
		Private sizeField As Integer

		Private widthField As Integer

		Public Property ContentType() As String
			Get
				Return Me.contentTypeField
			End Get
			Set(ByVal value As String)
				Me.contentTypeField = value
			End Set
		End Property

		Public Property Extension() As String
			Get
				Return Me.extensionField
			End Get
			Set(ByVal value As String)
				Me.extensionField = value
			End Set
		End Property

		Public Property LastModified() As Date
			Get
				Return Me.lastModifiedField
			End Get
			Set(ByVal value As Date)
				Me.lastModifiedField = value
			End Set
		End Property

		Public Property FileId() As Integer
			Get
				Return Me.fileIdField
			End Get
			Set(ByVal value As Integer)
				Me.fileIdField = value
			End Set
		End Property

		Public Property FileName() As String
			Get
				Return Me.fileNameField
			End Get
			Set(ByVal value As String)
				Me.fileNameField = value
			End Set
		End Property

		Public Property FolderId() As Integer
			Get
				Return Me.folderIdField
			End Get
			Set(ByVal value As Integer)
				Me.folderIdField = value
			End Set
		End Property

		''' <summary>
		''' Height and Width are stored as given; for content with no such dimensions they are
		''' simply whatever the message carried, 0 if absent.
		''' </summary>
		Public Property Height() As Integer
			Get
				Return Me.heightField
			End Get
			Set(ByVal value As Integer)
				Me.heightField = value
			End Set
		End Property

		Public Property Size() As Integer
			Get
				Return Me.sizeField
			End Get
			Set(ByVal value As Integer)
				Me.sizeField = value
			End Set
		End Property

		Public Property Width() As Integer
			Get
				Return Me.widthField
			End Get
			Set(ByVal value As Integer)
				Me.widthField = value
			End Set
		End Property
	End Class

	''' <summary>
	''' Completion arguments for UploadFileAjax; the result is a string, read through Result after
	''' the error and cancel check.
	''' </summary>
	<System.Diagnostics.DebuggerStepThrough(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312")>  _
	Public Class UploadFileAjaxCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs

		Private results() As Object

		Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
			MyBase.New(exception, cancelled, userState)
			Me.results = results
		End Sub

		Public ReadOnly Property Result() As String
			Get
				Me.RaiseExceptionIfNecessary
				Return CType(Me.results(0),String)
			End Get
		End Property
	End Class

	''' <summary>
	''' Counterpart of UploadFileAjaxCompletedEventArgs for the UploadFile completion event, with
	''' the same string result.
	''' </summary>
	<System.Diagnostics.DebuggerStepThrough(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312")>  _
	Public Class UploadFileCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs

		Private results() As Object

		Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
			MyBase.New(exception, cancelled, userState)
			Me.results = results
		End Sub

		Public ReadOnly Property Result() As String
			Get
				Me.RaiseExceptionIfNecessary
				Return CType(Me.results(0),String)
			End Get
		End Property
	End Class

	''' <summary>
	''' Completion arguments carrying a single IWebFileInfo for a GetFileByIdAjax call.
	''' </summary>
	<System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312"),  _
	 System.Diagnostics.DebuggerStepThrough()>  _
	Public Class GetFileByIdAjaxCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs

		Private results() As Object

		Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
			MyBase.New(exception, cancelled, userState)
			Me.results = results
		End Sub

		Public ReadOnly Property Result() As IWebFileInfo
			Get
				Me.RaiseExceptionIfNecessary
				' Yields Nothing when the reply carried no file object, so handlers should test
				' the result before reading its properties.
				Return CType(Me.results(0),IWebFileInfo)
			End Get
		End Property
	End Class

	''' <summary>
	''' Same as the Ajax version, for the GetFileById completion event.
	''' </summary>
	<System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Diagnostics.DebuggerStepThrough(),  _
	 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312")>  _
	Public Class GetFileByIdCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs

		Private results() As Object

		Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
			MyBase.New(exception, cancelled, userState)
			Me.results = results
		End Sub

		Public ReadOnly Property Result() As IWebFileInfo
			Get
				Me.RaiseExceptionIfNecessary
				Return CType(Me.results(0),IWebFileInfo)
			End Get
		End Property
	End Class

	''' <summary>
	''' Completion arguments whose result is an array of file records for one folder.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312"),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Diagnostics.DebuggerStepThrough()>  _
	Public Class GetFilesByFolderAjaxCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs

		Private results() As Object

		Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
			MyBase.New(exception, cancelled, userState)
			Me.results = results
		End Sub

		Public ReadOnly Property Result() As IWebFileInfo()
			Get
				Me.RaiseExceptionIfNecessary
				' The cast returns the deserialized array as-is; it can be Nothing or empty, and
				' handlers should accept both.
				Return CType(Me.results(0),IWebFileInfo())
			End Get
		End Property
	End Class

	''' <summary>
	''' Counterpart of GetFilesByFolderAjaxCompletedEventArgs with the same array result.
	''' </summary>
	<System.Diagnostics.DebuggerStepThrough(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312")>  _
	Public Class GetFilesByFolderCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs

		Private results() As Object

		Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
			MyBase.New(exception, cancelled, userState)
			Me.results = results
		End Sub

		Public ReadOnly Property Result() As IWebFileInfo()
			Get
				Me.RaiseExceptionIfNecessary
				Return CType(Me.results(0),IWebFileInfo())
			End Get
		End Property
	End Class

	''' <summary>
	''' Completion arguments for a download; the result is the file content as a byte array, which
	''' XmlSerializer carries as base64 text in the message.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312"),  _
	 System.Diagnostics.DebuggerStepThrough(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code")>  _
	Public Class DownloadFileAjaxCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs

		Private results() As Object

		Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
			MyBase.New(exception, cancelled, userState)
			Me.results = results
		End Sub

		Public ReadOnly Property Result() As Byte()
			Get
				Me.RaiseExceptionIfNecessary
				' Nothing when the reply held no content; otherwise the whole file is held in
				' memory as one array.
				Return CType(Me.results(0),Byte())
			End Get
		End Property
	End Class

	''' <summary>
	''' Same as the Ajax version, for the DownloadFile completion event.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312"),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Diagnostics.DebuggerStepThrough()>  _
	Public Class DownloadFileCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs

		Private results() As Object

		Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
			MyBase.New(exception, cancelled, userState)
			Me.results = results
		End Sub

		Public ReadOnly Property Result() As Byte()
			Get
				Me.RaiseExceptionIfNecessary
				Return CType(Me.results(0),Byte())
			End Get
		End Property
	End Class

	''' <summary>
	''' Completion arguments for DeleteFilesAjax, returning the service's string reply.
	''' </summary>
	<System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312"),  _
	 System.Diagnostics.DebuggerStepThrough()>  _
	Public Class DeleteFilesAjaxCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs

		Private results() As Object

		Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
			MyBase.New(exception, cancelled, userState)
			Me.results = results
		End Sub

		Public ReadOnly Property Result() As String
			Get
				Me.RaiseExceptionIfNecessary
				Return CType(Me.results(0),String)
			End Get
		End Property
	End Class

	''' <summary>
	''' Counterpart for the DeleteFiles completion event, also returning a string.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312"),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Diagnostics.DebuggerStepThrough()>  _
	Public Class DeleteFilesCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs

		Private results() As Object

		Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
			MyBase.New(exception, cancelled, userState)
			Me.results = results
		End Sub

		Public ReadOnly Property Result() As String
			Get
				Me.RaiseExceptionIfNecessary
				Return CType(Me.results(0),String)
			End Get
		End Property
	End Class

	''' <summary>
	''' Folder record holding only an id and a name; used alone or in arrays by the folder lookups
	''' below.
	''' </summary>
	<System.Serializable(),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.DotNetNuke.com/"),  _
	 System.Diagnostics.DebuggerStepThrough(),  _
	 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.312"),  _
	 System.ComponentModel.DesignerCategoryAttribute("code")>  _
	Public Class IWebFolderInfo

		Private folderIdField As Integer

		Private folderNameField As String

		Public Property FolderId() As Integer
			Get
				Return Me.folderIdField
			End Get
			Set(ByVal value As Integer)
				Me.folderIdField = value
			End Set
		End Property

		Public Property FolderName() As String
			Get
				Return Me.folderNameField
			End Get
			Set(ByVal value As String)
				Me.folderNameField = value
			End Set
		End Property
	End Class

	''' <summary>
	''' Completion arguments returning the child folders of a parent as an array.
	''' </summary>
	<System.Diagnostics.DebuggerStepThrough(),  _
	 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312"),  _
	 System.ComponentModel.DesignerCategoryAttribute("code")>  _
	Public Class GetFoldersByParentAjaxCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs

		Private results() As Object

		Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
			MyBase.New(exception, cancelled, userState)
			Me.results = results
		End Sub

		Public ReadOnly Property Result() As IWebFolderInfo()
			Get
				Me.RaiseExceptionIfNecessary
				Return CType(Me.results(0),IWebFolderInfo())
			End Get
		End Property
	End Class

	''' <summary>
	''' Same as the Ajax version, for the GetFoldersByParent completion event.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312"),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Diagnostics.DebuggerStepThrough()>  _
	Public Class GetFoldersByParentCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs

		Private results() As Object

		Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
			MyBase.New(exception, cancelled, userState)
			Me.results = results
		End Sub

		Public ReadOnly Property Result() As IWebFolderInfo()
			Get
				Me.RaiseExceptionIfNecessary
				Return CType(Me.results(0),IWebFolderInfo())
			End Get
		End Property
	End Class

	''' <summary>
	''' Completion arguments returning a portal's root folders as an array.
	''' </summary>
	<System.Diagnostics.DebuggerStepThrough(),  _
	 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312"),  _
	 System.ComponentModel.DesignerCategoryAttribute("code")>  _
	Public Class GetPortalRootFoldersAjaxCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs

		Private results() As Object

		Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
			MyBase.New(exception, cancelled, userState)
			Me.results = results
		End Sub

		Public ReadOnly Property Result() As IWebFolderInfo()
			Get
				Me.RaiseExceptionIfNecessary
				Return CType(Me.results(0),IWebFolderInfo())
			End Get
		End Property
	End Class

	''' <summary>
	''' Same as the Ajax version, for the GetPortalRootFolders completion event.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312"),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Diagnostics.DebuggerStepThrough()>  _
	Public Class GetPortalRootFoldersCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs

		Private results() As Object

		Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
			MyBase.New(exception, cancelled, userState)
			Me.results = results
		End Sub

		Public ReadOnly Property Result() As IWebFolderInfo()
			Get
				Me.RaiseExceptionIfNecessary
				Return CType(Me.results(0),IWebFolderInfo())
			End Get
		End Property
	End Class

	''' <summary>
	''' Completion arguments carrying one folder record for a GetFolderByIdAjax call.
	''' </summary>
	<System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312"),  _
	 System.Diagnostics.DebuggerStepThrough()>  _
	Public Class GetFolderByIdAjaxCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs

		Private results() As Object

		Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
			MyBase.New(exception, cancelled, userState)
			Me.results = results
		End Sub

		Public ReadOnly Property Result() As IWebFolderInfo
			Get
				Me.RaiseExceptionIfNecessary
				' Nothing when the reply held no folder element, so check before use.
				Return CType(Me.results(0),IWebFolderInfo)
			End Get
		End Property
	End Class

	''' <summary>
	''' Same as the Ajax version, for the GetFolderById completion event.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312"),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Diagnostics.DebuggerStepThrough()>  _
	Public Class GetFolderByIdCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs

		Private results() As Object

		Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
			MyBase.New(exception, cancelled, userState)
			Me.results = results
		End Sub

		Public ReadOnly Property Result() As IWebFolderInfo
			Get
				Me.RaiseExceptionIfNecessary
				Return CType(Me.results(0),IWebFolderInfo)
			End Get
		End Property
	End Class

	''' <summary>
	''' Completion arguments whose result is a Long rather than a string or record.
	''' </summary>
	<System.Diagnostics.DebuggerStepThrough(),  _
	 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312"),  _
	 System.ComponentModel.DesignerCategoryAttribute("code")>  _
	Public Class GetMaxRequestLengthAjaxCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs

		Private results() As Object

		Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
			MyBase.New(exception, cancelled, userState)
			Me.results = results
		End Sub

		Public ReadOnly Property Result() As Long
			Get
				Me.RaiseExceptionIfNecessary
				' For a value type, CType of Nothing gives 0, so a missing element reads as a
				' limit of 0 instead of raising an error.
				Return CType(Me.results(0),Long)
			End Get
		End Property
	End Class

	''' <summary>
	''' Same as the Ajax version, for the GetMaxRequestLength completion event.
	''' </summary>
	<System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312"),  _
	 System.Diagnostics.DebuggerStepThrough()>  _
	Public Class GetMaxRequestLengthCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs

		Private results() As Object

		Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
			MyBase.New(exception, cancelled, userState)
			Me.results = results
		End Sub

		Public ReadOnly Property Result() As Long
			Get
				Me.RaiseExceptionIfNecessary
				Return CType(Me.results(0),Long)
			End Get
		End Property
	End Class

	''' <summary>
	''' Completion arguments for PortalsOnServer; unlike most operations here, this file defines no
	''' Ajax-named counterpart for it.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312"),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Diagnostics.DebuggerStepThrough()>  _
	Public Class PortalsOnServerCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs

		Private results() As Object

		Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
			MyBase.New(exception, cancelled, userState)
			Me.results = results
		End Sub

		Public ReadOnly Property Result() As String
			Get
				Me.RaiseExceptionIfNecessary
				Return CType(Me.results(0),String)
			End Get
		End Property
	End Class

	''' <summary>
	''' Completion arguments for CopyFileAjax, returning the service's string reply.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312"),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Diagnostics.DebuggerStepThrough()>  _
	Public Class CopyFileAjaxCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs

		Private results() As Object

		Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
			MyBase.New(exception, cancelled, userState)
			Me.results = results
		End Sub

		Public ReadOnly Property Result() As String
			Get
				Me.RaiseExceptionIfNecessary
				Return CType(Me.results(0),String)
			End Get
		End Property
	End Class

	''' <summary>
	''' Same as the Ajax version, for the CopyFile completion event.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312"),  _
	 System.Diagnostics.DebuggerStepThrough(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code")>  _
	Public Class CopyFileCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs

		Private results() As Object

		Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
			MyBase.New(exception, cancelled, userState)
			Me.results = results
		End Sub

		Public ReadOnly Property Result() As String
			Get
				Me.RaiseExceptionIfNecessary
				Return CType(Me.results(0),String)
			End Get
		End Property
	End Class

	''' <summary>
	''' Completion arguments whose result is a Boolean.
	''' </summary>
	<System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Diagnostics.DebuggerStepThrough(),  _
	 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312")>  _
	Public Class DefaultProtectedFoldersAjaxCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs

		Private results() As Object

		Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
			MyBase.New(exception, cancelled, userState)
			Me.results = results
		End Sub

		Public ReadOnly Property Result() As Boolean
			Get
				Me.RaiseExceptionIfNecessary
				' A Nothing element converts to False, so an empty reply looks the same as a false
				' answer; errors and cancellation are still raised first by the call above.
				Return CType(Me.results(0),Boolean)
			End Get
		End Property
	End Class

	''' <summary>
	''' Same as the Ajax version, for the DefaultProtectedFolders completion event.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.312"),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Diagnostics.DebuggerStepThrough()>  _
	Public Class DefaultProtectedFoldersCompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs

		Private results() As Object

		Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
			MyBase.New(exception, cancelled, userState)
			Me.results = results
		End Sub

		Public ReadOnly Property Result() As Boolean
			Get
				Me.RaiseExceptionIfNecessary
				Return CType(Me.results(0),Boolean)
			End Get
		End Property
	End Class

	''' <summary>
	''' SOAP header class: inheriting SoapHeader lets it be attached to calls as a header element,
	''' and IsNullable False on the root means a Nothing header is left out rather than written as a
	''' nil element.
	''' </summary>
	<System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThrough(),  _
	 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.312"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservices.DotNetNuke.com/"),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://webservices.DotNetNuke.com/", IsNullable:=False)>  _
	Public Class IWebAuthendicationHeader
		Inherits System.Web.Services.Protocols.SoapHeader

		''' <summary>
		''' PortalID, UserID and ModuleId travel as plain integers in the header, defaulting to 0
		''' when unset.
		''' </summary>
		Private portalIDField As Integer

		Private userIDField As Integer

		Private usernameField As String

		''' <summary>
		''' Sent in the header exactly as set; nothing in this class transforms the value before it
		''' is serialized.
		''' </summary>
		Private passwordField As String

		''' <summary>
		''' Declared as a String, so whatever text the caller sets is passed through unchanged.
		''' </summary>
		Private encryptedField As String

		''' <summary>
		''' Free-form string carried in the header; this class gives it no fixed values.
		''' </summary>
		Private webPageCallField As String

		Private moduleIdField As Integer

		''' <summary>
		''' Collects attributes on the header element that match no property, so they survive
		''' deserialization and are written back out.
		''' </summary>
		Private anyAttrField() As System.Xml.XmlAttribute

		Public Property PortalID() As Integer
			Get
				Return Me.portalIDField
			End Get
			Set(ByVal value As Integer)
				Me.portalIDField = value
			End Set
		End Property

		Public Property UserID() As Integer
			Get
				Return Me.userIDField
			End Get
			Set(ByVal value As Integer)
				Me.userIDField = value
			End Set
		End Property

		Public Property Username() As String
			Get
				Return Me.usernameField
			End Get
			Set(ByVal value As String)
				Me.usernameField = value
			End Set
		End Property

		Public Property Password() As String
			Get
				Return Me.passwordField
			End Get
			Set(ByVal value As String)
				Me.passwordField = value
			End Set
		End Property

		Public Property Encrypted() As String
			Get
				Return Me.encryptedField
			End Get
			Set(ByVal value As String)
				Me.encryptedField = value
			End Set
		End Property

		Public Property WebPageCall() As String
			Get
				Return Me.webPageCallField
			End Get
			Set(ByVal value As String)
				Me.webPageCallField = value
			End Set
		End Property

		Public Property ModuleId() As Integer
			Get
				Return Me.moduleIdField
			End Get
			Set(ByVal value As Integer)
				Me.moduleIdField = value
			End Set
		End Property

		''' <summary>
		''' XmlAnyAttribute makes the serializer put unmatched attributes here when reading and emit
		''' them when writing; Nothing when there are none.
		''' </summary>
		<System.Xml.Serialization.XmlAnyAttributeAttribute()>  _
		Public Property AnyAttr() As System.Xml.XmlAttribute()
			Get
				Return Me.anyAttrField
			End Get
			Set(ByVal value As System.Xml.XmlAttribute())
				Me.anyAttrField = value
			End Set
		End Property
	End Class


End Namespace
