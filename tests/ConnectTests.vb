Public Class ConnectTests
    Inherits WindowTests

    Private Shared ReadOnly Forms As Global.ValdeLia.My.MyProject.MyForms = Global.ValdeLia.My.MyProject.Forms

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub LoginOkConnectsAndListsTheTopFolder(ByVal encrypted As Boolean)
        Using portal As New Portal()
            Portal.Settings.Encrypted = encrypted
            Forms.MainForm.Show()
            Forms.LoginForm.Show()
            Forms.LoginForm.OK.PerformClick()

            Assert.Contains("Connected." & Environment.NewLine, Forms.StatusDialog.StatusTextBox.Text)
            Dim root As TreeNode = Forms.MainForm.FileManagerView1.FolderTreeView.Nodes(0)
            Assert.Equal({"Sub"}, root.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
            Assert.Equal({"a.txt", "b.csv"}, Forms.MainForm.FileManagerView1.FileListView.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
        End Using
    End Sub

    <Theory>
    <InlineData("", "secret", "No Webservice address configured.")>
    <InlineData("localhost:1", "", "Blank password is not allowed.")>
    <InlineData(Nothing, "wrong", "Web service connection is not properly configured.")>
    Public Sub SetConnectionAnswersWhatIsWrong(ByVal address As String, ByVal password As String, ByVal expected As String)
        Using portal As New Portal(), shell As New MainForm
            If address IsNot Nothing Then Portal.Settings.WebServiceAddress = address
            Portal.Settings.Password = password
            Dim result As Object = Nothing
            Call New FileManagerViewPresenter(shell, shell.FileManagerView1).SetConnection(result)
            Assert.Equal(expected, result)
        End Using
    End Sub

    <Fact>
    Public Sub AnActionBeforeConnectingAsksForTheLogin()
        GetType(FileManagerViewPresenter).GetField("header", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).SetValue(Nothing, Nothing)
        Using portal As New Portal(), shell As New MainForm, closer As New DialogCloser
            shell.Show()
            Dim presenter As New FileManagerViewPresenter(shell, shell.FileManagerView1)
            presenter.RefreshFiles()
            Assert.Equal("No web service connection is configured.", closer.Messages.First())
            Assert.True(Forms.LoginForm.Visible)
            Forms.LoginForm.Close()
        End Using
    End Sub
End Class
