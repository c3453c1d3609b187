Namespace IWebCF

    ''' <summary>
    ''' The credentials that every request message carries as a SOAP header. SetConnection fills
    ''' it from the login settings.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="IWebAuthenticationHeader", [Namespace]:="http://schemas.datacontract.org/2004/07/DotNetNuke.Modules.IWebCF")> _
    Public Class IWebAuthenticationHeader

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property Username() As String

        ''' <summary>
        ''' URL-encoded, and encrypted with IWebEncryption when Encrypted is "True".
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property Password() As String

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property Encrypted() As String

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property PortalID() As Integer

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ModuleId() As Integer
    End Class
End Namespace
