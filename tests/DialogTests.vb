''' <summary>
''' These tests check the dialogs and status output of a main window that is connected to a
''' `Portal`. Most of them click a menu item and then read what the resulting window shows. Modal
''' dialogs are closed by a `DialogCloser`, whose list of recorded texts shows which dialogs opened.
''' Two tests call hidden members of the application object and of the framework by reflection, to
''' reach its unhandled-exception handler and its network-change event.
''' </summary>
Public Class DialogTests
    Inherits WindowTests

    <Fact>
    Public Sub PropertiesShowTheSelectedFile()
        Using portal As New Portal(), shell As MainForm = Connected()
            ' The list shows a.txt first, so index 1 is b.csv.
            shell.FileManagerView1.FileListView.Items(1).Selected = True
            shell.PropertiesToolStripMenuItem.PerformClick()

            Assert.True(Forms.FilePropertiesDialog.Visible)
            Assert.Equal("b.csv Properties", Forms.FilePropertiesDialog.Text)
            Assert.Equal("b.csv", Forms.FilePropertiesDialog.FileNameLabel.Text)
            ' The label must show the file's local last-write time in the default `ToString`
            ' format.
            Assert.Equal(IO.File.GetLastWriteTime(IO.Path.Combine(portal.Folder, "b.csv")).ToString, Forms.FilePropertiesDialog.LastModifiedValueLabel.Text)
            Forms.FilePropertiesDialog.Close()
        End Using
    End Sub

    <Fact>
    Public Sub PropertiesWithoutOneFileSelectedShowNoDialog()
        Using portal As New Portal(), shell As MainForm = Connected(), closer As New DialogCloser
            shell.FileManagerView1.FileListView.Items(0).Selected = True
            shell.FileManagerView1.FileListView.Items(1).Selected = True
            shell.PropertiesToolStripMenuItem.PerformClick()

            ' Selecting two files counts as not one, so the dialog is refused with this message.
            Assert.Equal("Please select only one file for this operation.", closer.Messages.First())
            Assert.False(Forms.FilePropertiesDialog.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub TheStatusWindowKeepsEveryLine()
        Using portal As New Portal(), shell As MainForm = Connected(), closer As New DialogCloser
            Dim longStatus As New String("s"c, 100)
            shell.FileManagerView1.Presenter.SetStatus(longStatus, False)
            shell.StatusToolStripMenuItem.PerformClick()

            Assert.Equal({"Status:"}, closer.Messages)
            ' The status bar cuts the 100-character text to 75 characters plus "...", while the
            ' status window keeps it whole.
            Assert.Equal(New String("s"c, 75) & "...", shell.ToolStripStatusLabel.Text)
            Dim lines As String() = Forms.StatusDialog.StatusTextBox.Lines
            ' Both byte counts are 8, because "alpha" is 5 bytes and "1,2" is 3. The limit of
            ' 1000000 bytes is the one the `Portal` passes to its server. The trailing empty line
            ' comes from the line break after the last status.
            Assert.Equal({"Connected.", "1 subfolders. 8 bytes used of 1000000 bytes.", "2 Files. 8 bytes used of 1000000 bytes.", longStatus, ""}, lines.Skip(lines.Length - 5))
        End Using
    End Sub

    <Fact>
    Public Sub AboutShowsThePortalsVersion()
        Using portal As New Portal(), shell As MainForm = Connected(), closer As New DialogCloser
            shell.AboutToolStripMenuItem.PerformClick()
            Assert.Equal({"About"}, closer.Messages)
            Assert.Equal("IWeb Version: 01.00.00", Forms.About.IWebVersionLabel.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ListPortalsShowsThePortalsLine()
        Using portal As New Portal(), shell As MainForm = Connected()
            shell.ListPortalsToolStripMenuItem.PerformClick()
            ' The line uses portal id 0 from the settings and the name of the portal's folder.
            Assert.Equal({"Portal 0: " & IO.Path.GetFileName(portal.Folder)}, Names(shell.FileManagerView1.FileListView))
        End Using
    End Sub

    ''' <summary>
    ''' The handler shows the first 500 characters and keeps the program running.
    ''' </summary>
    <Fact>
    Public Sub AnUnhandledExceptionIsShownAndTheProgramGoesOn()
        Using closer As New DialogCloser
            ' `ExitApplication` starts as True, so the assertion proves that the handler turns it
            ' off. The 600-character message is longer than the 500 characters the handler shows.
            Dim e As New ApplicationServices.UnhandledExceptionEventArgs(True, New Exception(New String("x"c, 600)))
            Dim application As Object = Global.ValdeLia.My.MyProject.Application
            ' The handler is private, so it is found through `Hidden` and called with no sender.
            application.GetType().GetMethod("MyApplication_UnhandledException", Hidden).Invoke(application, {Nothing, e})

            Assert.False(e.ExitApplication)
            Assert.Equal({New String("x"c, 500)}, closer.Messages)
        End Using
    End Sub

    ''' <summary>
    ''' The program started as the framework starts it; the system then reports the network
    ''' gone, and back.
    ''' </summary>
    <Fact>
    Public Sub LosingTheNetworkSaysSoAndItsReturnSaysNothing()
        ' Clearing the form lets `OnCreateMainForm` build a fresh main window, as it would at
        ' launch.
        Forms.MainForm = Nothing
        Dim application As Object = Global.ValdeLia.My.MyProject.Application
        Dim framework As Type = GetType(ApplicationServices.WindowsFormsApplicationBase)
        framework.GetMethod("OnStartup", Hidden).Invoke(application, {New ApplicationServices.StartupEventArgs(New ObjectModel.ReadOnlyCollection(Of String)({}))})
        framework.GetMethod("OnCreateMainForm", Hidden).Invoke(application, Nothing)
        Forms.MainForm.Show()
        ' The `AvailabilityChanged` delegate holds the handlers subscribed to network changes, so
        ' invoking it reports the change as the system would.
        Dim system As Object = GetType(Net.NetworkInformation.NetworkChange).GetField("networkChange", Hidden).GetValue(Nothing)
        Dim raise = CType(system.GetType().GetField("AvailabilityChanged", Hidden).GetValue(system), Net.NetworkInformation.NetworkAvailabilityChangedEventHandler)
        Using closer As New DialogCloser
            For Each available As Boolean In {False, True}
                raise(Nothing, CType(Activator.CreateInstance(GetType(Net.NetworkInformation.NetworkAvailabilityEventArgs), Hidden, Nothing, {available}, Nothing), Net.NetworkInformation.NetworkAvailabilityEventArgs))
                ' Messages are pumped for 500 ms, so that a reaction posted to the window thread
                ' can show its box and the closer, which checks every 50 ms, can cancel it.
                Dim waited As Stopwatch = Stopwatch.StartNew()
                Do While waited.ElapsedMilliseconds < 500
                    Application.DoEvents()
                    Threading.Thread.Sleep(10)
                Loop
            Next
            ' Only the loss produces a message; the network's return produces none.
            Assert.Equal({"You have been disconnected."}, closer.Messages)
        End Using
    End Sub
End Class
