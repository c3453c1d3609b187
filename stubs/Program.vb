' Stand-in portal server: starts PortalServer on localhost and runs until it is stopped.
Module Program

    ''' <summary>
    ''' PortalStub port folder username password key portalId [maxRequestKilobytes] [quotaBytes]
    ''' </summary>
    Sub Main(ByVal args() As String)
        If args.Length < 6 Then
            Console.Error.WriteLine("usage: PortalStub port folder username password key portalId [maxRequestKilobytes] [quotaBytes]")
            Environment.Exit(2)
        End If
        Dim maxRequestKilobytes As Long = If(args.Length > 6, Long.Parse(args(6)), 4096)
        Dim quotaBytes As Long = If(args.Length > 7, Long.Parse(args(7)), 104857600)
        Dim server As New PortalServer(args(1), args(2), args(3), args(4), Integer.Parse(args(5)), maxRequestKilobytes, quotaBytes)
        server.Start(Integer.Parse(args(0)))
        Console.WriteLine("Portal stand-in serving {0} on http://localhost:{1}/IWebCF/", Path.GetFullPath(args(1)), args(0))
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub
End Module
