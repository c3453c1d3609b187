''' <summary>
''' Exercises the changing commands end to end against a Portal fixture and a connected MainForm:
''' new folders from the menu and from the context menu, deletion, and downloads and uploads run on
''' the view's background workers through RunToEnd. Results are checked on both sides: in the
''' fixture's folder on disk, and in the list, tree, transfers pane and status dialog. Non-public
''' members are reached by reflection with the Hidden binding flags: Mono's list edit box, protected
''' WinForms event methods, and the presenter's upload counter and file controller. Tests that
''' expect a message box read it from a DialogCloser's Messages.
''' </summary>
Public Class ChangeTests
    Inherits WindowTests

    ''' <summary>
    ''' Ends the edit of the new folder item as a user does, with Enter after typing a name, or
    ''' with Escape. Mono edits a list item in a text box that the list's item control holds.
    ''' </summary>
    Private Shared Sub EndEdit(ByVal list As ListView, ByVal typed As String, ByVal key As Keys)
        ' item_control and edit_text_box are private fields of Mono's ListView. Where they are
        ' absent, GetField returns Nothing and the next call throws NullReferenceException.
        Dim items As Object = GetType(ListView).GetField("item_control", Hidden).GetValue(list)
        Dim box As TextBox = CType(items.GetType().GetField("edit_text_box", Hidden).GetValue(items), TextBox)
        If typed IsNot Nothing Then box.Text = typed
        ' Invokes the protected OnKeyDown directly, so Enter commits and Escape cancels without a
        ' real key message.
        GetType(TextBox).GetMethod("OnKeyDown", Hidden).Invoke(box, {New KeyEventArgs(key)})
    End Sub

    <Fact>
    Public Sub ANewFolderIsCreatedUnderTheTypedName()
        Using portal As New Portal(), shell As MainForm = Connected()
            Dim view As FileManagerView = shell.FileManagerView1
            shell.NewFolderToolStripMenuItem.PerformClick()
            ' The placeholder item is appended after the two files, so it is the third.
            Assert.Equal("New Folder", view.FileListView.Items(2).Text)
            EndEdit(view.FileListView, "Typed", Keys.Enter)

            Assert.True(IO.Directory.Exists(IO.Path.Combine(portal.Folder, "Typed")))
            Assert.Equal({"Sub", "Typed"}, Names(view.FolderTreeView.Nodes(0).Nodes))
            ' After the edit, the new folder appears in the tree only, not among the listed files.
            Assert.Equal({"a.txt", "b.csv"}, Names(view.FileListView))
            Assert.Contains("Typed was created." & Environment.NewLine, Forms.StatusDialog.StatusTextBox.Text)
        End Using
    End Sub

    ''' <summary>
    ''' From the list's context menu; a cancelled edit keeps the default name.
    ''' </summary>
    <Fact>
    Public Sub TheContextMenuAddsAFolderToo()
        Using portal As New Portal(), shell As MainForm = Connected()
            Dim view As FileManagerView = shell.FileManagerView1
            ' A right-button release at (20,20) is expected to open FileListContextMenuStrip,
            ' whose first item adds a folder.
            GetType(ListView).GetMethod("OnMouseUp", Hidden).Invoke(view.FileListView, {New MouseEventArgs(MouseButtons.Right, 1, 20, 20, 0)})
            Assert.Equal("Add Folder", view.FileListContextMenuStrip.Items(0).Text)
            GetType(ToolStrip).GetMethod("OnItemClicked", Hidden).Invoke(view.FileListContextMenuStrip, {New ToolStripItemClickedEventArgs(view.FileListContextMenuStrip.Items(0))})
            EndEdit(view.FileListView, Nothing, Keys.Escape)

            ' Escape still creates the folder, under the default name.
            Assert.True(IO.Directory.Exists(IO.Path.Combine(portal.Folder, "New Folder")))
        End Using
    End Sub

    <Fact>
    Public Sub TheSelectedFilesAreDeleted()
        Using portal As New Portal(), shell As MainForm = Connected()
            Dim list As ListView = shell.FileManagerView1.FileListView
            list.Items(0).Selected = True
            list.Items(1).Selected = True
            ' Both files go in one delete, and the status line expects the server's count of 2.
            shell.DeleteToolStripMenuItem.PerformClick()

            Assert.Empty(IO.Directory.GetFiles(portal.Folder))
            Assert.Empty(list.Items)
            Assert.Contains("2 files deleted." & Environment.NewLine, Forms.StatusDialog.StatusTextBox.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AFailedDeleteAsksToRetry()
        Using portal As New Portal(), shell As MainForm = Connected(), closer As New DialogCloser
            Dim list As ListView = shell.FileManagerView1.FileListView
            ' 999 is an id the server never handed out, so the delete fails and both files stay.
            list.Items(0).Tag = 999
            list.Items(0).Selected = True
            shell.DeleteToolStripMenuItem.PerformClick()

            Assert.Single(closer.Messages)
            Assert.Equal(2, IO.Directory.GetFiles(portal.Folder).Length)
        End Using
    End Sub

    ''' <summary>
    ''' The download folder does not exist yet; each file is listed in the transfers pane while it
    ''' runs.
    ''' </summary>
    <Fact>
    Public Sub TheFilesDownloadIntoTheChosenFolder()
        Using portal As New Portal(), shell As MainForm = Connected()
            Dim view As FileManagerView = shell.FileManagerView1
            ' Neither of these two folder levels exists yet, so the download must create them.
            Dim folder As String = IO.Path.Combine(portal.Folder, "downloads", "new")
            Dim files As New Dictionary(Of Integer, String)
            For Each item As ListViewItem In view.FileListView.Items
                files.Add(CInt(item.Tag), IO.Path.Combine(folder, item.Text))
            Next
            Dim listed As New List(Of String)
            ' Snapshots the transfers pane at every progress report, so a file shows up only if it
            ' was listed while running.
            AddHandler view.DownloadBackgroundWorker.ProgressChanged, Sub(sender, e) listed.AddRange(view.FileTransfers.DownloadsListBox.Items.Cast(Of String))
            RunToEnd(view, view.DownloadBackgroundWorker, files)

            Assert.Equal("alpha", IO.File.ReadAllText(IO.Path.Combine(folder, "a.txt")))
            Assert.Equal("1,2", IO.File.ReadAllText(IO.Path.Combine(folder, "b.csv")))
            ' Distinct keeps first appearances, so this also checks that files were listed in the
            ' dictionary's order.
            Assert.Equal(files.Values, listed.Distinct())
            Assert.Empty(view.FileTransfers.DownloadsListBox.Items)
            ' b.csv, the last file, is expected to report its saved path.
            Assert.Contains("File saved to " & IO.Path.Combine(folder, "b.csv"), Forms.StatusDialog.StatusTextBox.Text)
        End Using
    End Sub

    ''' <summary>
    ''' Several files at once, each listed in the transfers pane while it runs.
    ''' </summary>
    <Fact>
    Public Sub TheChosenFilesUploadIntoTheSelectedFolder()
        Using portal As New Portal(), shell As MainForm = Connected()
            Dim view As FileManagerView = shell.FileManagerView1
            Dim local As String = IO.Directory.CreateDirectory(IO.Path.Combine(portal.Folder, "Sub", "local")).FullName
            Dim files As New List(Of String)
            For Each name As String In {"u1.bin", "u2.bin", "u3.bin"}
                files.Add(IO.Path.Combine(local, name))
                ' Each file is 100000 bytes of a pattern offset by its second character. For
                ' u1.bin, byte i is (6i + 49) mod 256, so the three files differ.
                IO.File.WriteAllBytes(files.Last(), Enumerable.Range(0, 100000).Select(Function(i) CByte((i * name.Length + AscW(name(1))) Mod 256)).ToArray())
            Next
            Dim listed As New List(Of String)
            AddHandler view.UploadBackgroundWorker.ProgressChanged, Sub(sender, e) listed.AddRange(view.FileTransfers.UploadsListBox.Items.Cast(Of String))
            ' -1 is the top folder's id, so the uploads land beside a.txt and b.csv.
            RunToEnd(view, view.UploadBackgroundWorker, New KeyValuePair(Of Integer, List(Of String))(-1, files))

            For Each file As String In files
                Assert.Equal(IO.File.ReadAllBytes(file), IO.File.ReadAllBytes(IO.Path.Combine(portal.Folder, IO.Path.GetFileName(file))))
            Next
            Assert.Equal({"a.txt", "b.csv", "u1.bin", "u2.bin", "u3.bin"}, Names(view.FileListView))
            ' Both sides are sorted, since the uploads may be listed in any order.
            Assert.Equal(files.OrderBy(Function(f) f), listed.Distinct().OrderBy(Function(f) f))
            Assert.Empty(view.FileTransfers.UploadsListBox.Items)
        End Using
    End Sub

    ''' <summary>
    ''' More files than the upload limit: each upload, as it starts, sees no more than ten under way,
    ''' and as it ends it holds its local file open no more.
    ''' </summary>
    <Fact>
    Public Sub UploadsKeepToTheLimitAndLetGoOfTheirFiles()
        Using portal As New Portal(), shell As MainForm = Connected()
            Dim view As FileManagerView = shell.FileManagerView1
            Dim local As String = IO.Directory.CreateDirectory(IO.Path.Combine(portal.Folder, "Sub", "local")).FullName
            Dim files As List(Of String) = Enumerable.Range(1, 30).Select(Function(i) IO.Path.Combine(local, i & ".txt")).ToList()
            files.ForEach(Sub(file) IO.File.WriteAllText(file, file))
            ' currentUploads is read with GetValue(Nothing), so it is a shared field of
            ' FileManagerViewPresenter.
            Dim uploads As Reflection.FieldInfo = GetType(FileManagerViewPresenter).GetField("currentUploads", Hidden)
            Dim fileCtrl As FileController = CType(GetType(FileManagerViewPresenter).GetProperty("fileCtrl", Hidden).GetValue(view.Presenter), FileController)
            Dim seen As New Concurrent.ConcurrentBag(Of Integer)
            ' Each FileUploading records how many uploads the counter shows as that upload starts.
            AddHandler fileCtrl.FileUploading, Sub(sender, e) seen.Add(CInt(uploads.GetValue(Nothing)))
            Dim held As New Concurrent.ConcurrentBag(Of String)
            AddHandler fileCtrl.FileUploaded, Sub(sender, e)
                                                  Try
                                                      ' An exclusive open fails with IOException while any
                                                      ' handle on the local file is still open.
                                                      IO.File.Open(e.FileName, IO.FileMode.Open, IO.FileAccess.ReadWrite, IO.FileShare.None).Dispose()
                                                  Catch ex As IO.IOException
                                                      held.Add(e.FileName)
                                                  End Try
                                              End Sub
            RunToEnd(view, view.UploadBackgroundWorker, New KeyValuePair(Of Integer, List(Of String))(-1, files))

            Assert.Equal(30, seen.Count)
            ' The peak count must stay between 1 and 10 across all 30 starts.
            Assert.InRange(seen.Max(), 1, 10)
            Assert.Empty(held)
            ' 32 is a.txt and b.csv plus the 30 uploaded files.
            Assert.Equal(32, IO.Directory.GetFiles(portal.Folder).Length)
        End Using
    End Sub

    <Fact>
    Public Sub AFileOverTheMaximumRequestLengthIsRefused()
        Using portal As New Portal(1024), shell As MainForm = Connected(), closer As New DialogCloser
            Dim big As String = IO.Path.Combine(portal.Folder, "Sub", "big.bin")
            ' VB array bounds are inclusive, so this is 1048577 bytes: one byte over 1024 KB, the
            ' 1.00MB limit the message reports.
            IO.File.WriteAllBytes(big, New Byte(1024 * 1024) {})
            RunToEnd(shell.FileManagerView1, shell.FileManagerView1.UploadBackgroundWorker, New KeyValuePair(Of Integer, List(Of String))(-1, New List(Of String) From {big}))

            Assert.Equal({"File too large maximum request length is: 1.00MB"}, closer.Messages)
            ' The refused file must not reach the top folder.
            Assert.False(IO.File.Exists(IO.Path.Combine(portal.Folder, "big.bin")))
        End Using
    End Sub
End Class
