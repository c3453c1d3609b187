''' <summary>
''' The stand-in portal server on a free localhost port, over a new folder that holds a.txt,
''' b.csv and the subfolder Sub, with the program's settings pointed at it.
''' </summary>
Public Class Portal
    Implements IDisposable

    Public ReadOnly Folder As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
    Private ReadOnly server As Process

    Public Sub New(Optional ByVal maxRequestKilobytes As Long = 4096)
        IO.Directory.CreateDirectory(IO.Path.Combine(Folder, "Sub"))
        IO.File.WriteAllText(IO.Path.Combine(Folder, "a.txt"), "alpha")
        IO.File.WriteAllText(IO.Path.Combine(Folder, "b.csv"), "1,2")
        Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        listener.Start()
        Dim port As Integer = CType(listener.LocalEndpoint, Net.IPEndPoint).Port
        listener.Stop()
        Dim stub As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "PortalStub.exe")
        Dim arguments As String = String.Format("{0} ""{1}"" alice secret k3y 0 {2} 1000000", port, Folder, maxRequestKilobytes)
        Dim start As New ProcessStartInfo(stub, arguments)
        If Type.GetType("Mono.Runtime") IsNot Nothing Then start = New ProcessStartInfo("mono", """" & stub & """ " & arguments)
        start.UseShellExecute = False
        start.RedirectStandardOutput = True
        server = Process.Start(start)
        ' The server prints its one line once it serves.
        server.StandardOutput.ReadLine()
        Settings.WebServiceAddress = "localhost:" & port
        Settings.Username = "alice"
        Settings.Password = "secret"
        Settings.Key = "k3y"
        Settings.PortalId = "0"
        Settings.Https = False
        Settings.Encrypted = False
    End Sub

    Friend Shared ReadOnly Property Settings As Global.ValdeLia.My.MySettings
        Get
            Return Global.ValdeLia.My.MySettings.Default
        End Get
    End Property

    Public Sub Dispose() Implements IDisposable.Dispose
        server.Kill()
        server.WaitForExit()
        IO.Directory.Delete(Folder, True)
    End Sub
End Class

''' <summary>
''' Closes every dialog that opens while it lives, and keeps the message each one showed.
''' </summary>
Public Class DialogCloser
    Implements IDisposable

    Public ReadOnly Messages As New List(Of String)
    Private WithEvents timer As New Timer With {.Interval = 50}

    Public Sub New()
        timer.Start()
    End Sub

    Private Sub timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles timer.Tick
        For Each dialog As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToList()
            ' Mono draws a message box's text itself and keeps it in this field.
            Dim text = dialog.GetType().GetField("msgbox_text", WindowTests.Hidden)
            Messages.Add(If(text Is Nothing, dialog.Text, CStr(text.GetValue(dialog))))
            dialog.DialogResult = DialogResult.Cancel
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Dispose()
    End Sub
End Class

''' <summary>
''' Base of the tests that make the program's windows.
''' </summary>
Public MustInherit Class WindowTests

    ''' <summary>
    ''' Under Mono, a blocking service call on a test thread that holds the Windows Forms
    ''' synchronization context waits forever for a reply posted to that context, so none is
    ''' installed. And the first URL encoding reads System.Web's settings, which turns a test
    ''' domain's configuration to machine.config, without the client endpoints; an encoder set
    ''' beforehand keeps the test assembly's configuration.
    ''' </summary>
    Shared Sub New()
        WindowsFormsSynchronizationContext.AutoInstall = False
        Web.Util.HttpEncoder.Current = New Web.Util.HttpEncoder()
    End Sub

    Friend Shared ReadOnly Forms As Global.ValdeLia.My.MyProject.MyForms = Global.ValdeLia.My.MyProject.Forms

    ''' <summary>
    ''' Finds the members, of the framework or of the program, that the tests reach past their
    ''' access.
    ''' </summary>
    Friend Const Hidden As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Static

    ''' <summary>
    ''' A shown main window, connected to the portal that the settings point at.
    ''' </summary>
    Friend Shared Function Connected() As MainForm
        Dim shell As New MainForm
        shell.Show()
        shell.Connect()
        Return shell
    End Function

    ''' <summary>
    ''' Starts a background worker as the main window does, and handles the window messages
    ''' until it has ended.
    ''' </summary>
    Friend Shared Sub RunToEnd(ByVal view As FileManagerView, ByVal worker As ComponentModel.BackgroundWorker, ByVal argument As Object)
        view.RunWorker(worker, argument)
        Do While worker.IsBusy
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    Friend Shared Function Names(ByVal list As ListView) As String()
        Return list.Items.Cast(Of ListViewItem).Select(Function(item) item.Text).ToArray()
    End Function

    Friend Shared Function Names(ByVal nodes As TreeNodeCollection) As String()
        Return nodes.Cast(Of TreeNode).Select(Function(node) node.Text).ToArray()
    End Function
End Class
