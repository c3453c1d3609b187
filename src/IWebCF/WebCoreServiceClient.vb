Namespace IWebCF

    ''' <summary>
    ''' Request carrying only the authentication header, for PortalsOnServer and GetVersion.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="IWebRequest", WrapperNamespace:="http://webservices.DotNetNuke.com/2007/12/CoreService", IsWrapped:=true)>  _
    Public Class IWebRequest1

        ''' <summary>
        ''' MessageHeaderAttribute sends the authentication header as a SOAP header in the service
        ''' namespace, so the wrapped body of this request stays empty.
        ''' </summary>
        <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://webservices.DotNetNuke.com/2007/12/CoreService")>  _
        Public Header As IWebAuthenticationHeader
    End Class

    ''' <summary>
    ''' Reply shape shared by PortalsOnServer and GetVersion: the wrapper element names the message,
    ''' and Value is its only body part.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="IWebResponseOf_String", WrapperNamespace:="http://webservices.DotNetNuke.com/2007/12/CoreService", IsWrapped:=true)>  _
    Public Class IWebResponseOf_String1

        ''' <summary>
        ''' Order 0 makes Value the first and only element inside the IWebResponseOf_String wrapper.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://webservices.DotNetNuke.com/2007/12/CoreService", Order:=0)>  _
        Public Value As String
    End Class

    ''' <summary>
    ''' Like IWebRequest1, this message carries nothing but the header; only its wrapper name
    ''' differs on the wire.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="EncryptionRequest", WrapperNamespace:="http://webservices.DotNetNuke.com/2007/12/CoreService", IsWrapped:=true)>  _
    Public Class EncryptionRequest

        <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://webservices.DotNetNuke.com/2007/12/CoreService")>  _
        Public Header As IWebAuthenticationHeader
    End Class

    ''' <summary>
    ''' Also a header-only request, wrapped under its own element name.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="IWebRequestOf_String", WrapperNamespace:="http://webservices.DotNetNuke.com/2007/12/CoreService", IsWrapped:=true)>  _
    Public Class IWebRequestOf_String

        <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://webservices.DotNetNuke.com/2007/12/CoreService")>  _
        Public Header As IWebAuthenticationHeader
    End Class

    <System.ServiceModel.MessageContractAttribute(WrapperName:="IWebResponseOf_UserInfoDataContract", WrapperNamespace:="http://webservices.DotNetNuke.com/2007/12/CoreService", IsWrapped:=true)>  _
    Public Class IWebResponseOf_UserInfoDataContract

        ''' <summary>
        ''' Holds the user record that the reply's body carries.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://webservices.DotNetNuke.com/2007/12/CoreService", Order:=0)>  _
        Public Value As UserInfoDataContract
    End Class

    <System.ServiceModel.MessageContractAttribute(WrapperName:="CreateUserRequest", WrapperNamespace:="http://webservices.DotNetNuke.com/2007/12/CoreService", IsWrapped:=true)>  _
    Public Class CreateUserRequest

        <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://webservices.DotNetNuke.com/2007/12/CoreService")>  _
        Public Header As IWebAuthenticationHeader
    End Class

    ''' <summary>
    ''' Proxy for the core service, with the blocking calls that the presenter makes. As with
    ''' WebFileManagerClient, a faulted instance cannot be reused.
    ''' </summary>
    Public Class WebCoreServiceClient
        Inherits System.ServiceModel.ClientBase(Of IWebCoreService)

        ''' <summary>
        ''' Uses the single client endpoint for IWebCoreService in the application configuration.
        ''' </summary>
        Public Sub New()
            ' ClientBase picks the endpoint by contract and throws if the configuration holds
            ' none, or more than one, for IWebCoreService.
            MyBase.New()
        End Sub

        Public Sub New(ByVal endpointConfigurationName As String)
            ' The name must match a client endpoint element for this contract; use this when the
            ' configuration has several.
            MyBase.New(endpointConfigurationName)
        End Sub

        Public Function PortalsOnServer(ByVal Header As IWebAuthenticationHeader) As String
            Dim inValue As IWebRequest1 = New IWebRequest1()
            inValue.Header = Header
            ' Channel opens the client on first use. The reply message is unwrapped to its Value
            ' string, and a service fault or transport error surfaces here as an exception.
            Return MyBase.Channel.PortalsOnServer(inValue).Value
        End Function

        Public Function GetVersion(ByVal Header As IWebAuthenticationHeader) As String
            Dim inValue As IWebRequest1 = New IWebRequest1()
            inValue.Header = Header
            ' Same wrapping as PortalsOnServer: one header-only message goes in, and the Value
            ' string of the reply comes out.
            Return MyBase.Channel.GetVersion(inValue).Value
        End Function
    End Class
End Namespace
