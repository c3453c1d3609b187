''' <summary>
''' Makes the WCF clients. Binding and contract come from the client endpoints in the application
''' configuration; the server is the one the user set in LoginForm.
''' </summary>
Public Class ProxyFactory

    ''' <summary>
    ''' Uses the contract's one client endpoint.
    ''' </summary>
    Public Shared Function GetProxy(Of T)() As T
        Return GetProxy(Of T)(Nothing)
    End Function

    ''' <summary>
    ''' The address is http:// or https:// from the Https setting, then WebServiceAddress, then
    ''' the path of the configured endpoint, the service's own path on the portal.
    ''' </summary>
    Public Shared Function GetProxy(Of T)(ByVal endpointConfigurationName As String) As T
        Dim proxy As Object
        If endpointConfigurationName Is Nothing Then
            proxy = Activator.CreateInstance(GetType(T))
        Else
            proxy = Activator.CreateInstance(GetType(T), endpointConfigurationName)
        End If
        Dim protocol As String = "http://"
        If My.Settings.Https Then
            protocol = "https://"
            proxy.Endpoint.Binding.Security.Mode = ServiceModel.BasicHttpSecurityMode.Transport
        End If
        Dim path As String = proxy.Endpoint.Address.Uri.AbsolutePath
        proxy.Endpoint.Address = New ServiceModel.EndpointAddress(protocol & My.Settings.WebServiceAddress.TrimEnd("/"c) & path)
        Return CType(proxy, T)
    End Function
End Class
