''' <summary>
''' These tests check logging in and connecting against a local `Portal` server. Each `Portal`
''' starts that server over a temporary folder holding a.txt, b.csv and the subfolder Sub, and
''' points the program's settings at it. The tests drive the program's own forms through button
''' clicks, read the status and file views, or call the presenter's `SetConnection` directly.
''' `DialogCloser` cancels each modal dialog that opens while it lives and records its text.
''' </summary>
Public Class ConnectTests
    Inherits WindowTests

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub LoginOkConnectsAndListsTheTopFolder(ByVal encrypted As Boolean)
        Using portal As New Portal()
            ' The flag is set before OK is clicked, so the theory makes one connection with
            ' encryption and one without.
            Portal.Settings.Encrypted = encrypted
            Forms.MainForm.Show()
            Forms.LoginForm.Show()
            Forms.LoginForm.OK.PerformClick()

            Assert.Contains("Connected." & Environment.NewLine, Forms.StatusDialog.StatusTextBox.Text)
            ' Node 0 is the top folder, so its children are the portal folder's only subfolder.
            Assert.Equal({"Sub"}, Names(Forms.MainForm.FileManagerView1.FolderTreeView.Nodes(0).Nodes))
            Assert.Equal({"a.txt", "b.csv"}, Names(Forms.MainForm.FileManagerView1.FileListView))
        End Using
    End Sub

    <Fact>
    Public Sub LoginCancelKeepsTheSavedSettings()
        Using portal As New Portal()
            Forms.MainForm.Show()
            Forms.LoginForm.Show()
            ' The first OK stores the portal's account, alice, so the later cancel has saved
            ' settings to keep.
            Forms.LoginForm.OK.PerformClick()
            Forms.LoginForm.Show()
            Forms.LoginForm.UsernameTextBox.Text = "bob"
            ' Cancel must discard the typed name; only OK writes to the settings.
            Forms.LoginForm.Cancel.PerformClick()

            Assert.Equal("alice", Portal.Settings.Username)
        End Using
    End Sub

    ''' <summary>
    ''' `Nothing` leaves the portal's working address in place, so the wrong password is the only
    ''' fault left in that case.
    ''' </summary>
    <Theory>
    <InlineData("", "secret", "No Webservice address configured.")>
    <InlineData("localhost:1", "", "Blank password is not allowed.")>
    <InlineData(Nothing, "wrong", "Web service connection is not properly configured.")>
    Public Sub SetConnectionAnswersWhatIsWrong(ByVal address As String, ByVal password As String, ByVal expected As String)
        Using portal As New Portal(), shell As New MainForm
            If address IsNot Nothing Then Portal.Settings.WebServiceAddress = address
            Portal.Settings.Password = password
            Dim result As Object = Nothing
            ' `result` is filled only through this call, so `SetConnection` writes its answer back
            ' through the argument.
            Call New FileManagerViewPresenter(shell, shell.FileManagerView1).SetConnection(result)
            Assert.Equal(expected, result)
        End Using
    End Sub

    <Fact>
    Public Sub AnActionBeforeConnectingAsksForTheLogin()
        ' Clears the presenter's shared hidden field "header", so that a connection made by an
        ' earlier test does not carry over.
        GetType(FileManagerViewPresenter).GetField("header", Hidden).SetValue(Nothing, Nothing)
        Using portal As New Portal(), shell As New MainForm, closer As New DialogCloser
            shell.Show()
            shell.RefreshToolStripMenuItem.PerformClick()
            ' The closer records the warning and cancels it; the login form then opens for the
            ' user.
            Assert.Equal("No web service connection is configured.", closer.Messages.First())
            Assert.True(Forms.LoginForm.Visible)
            Forms.LoginForm.Close()
        End Using
    End Sub
End Class
