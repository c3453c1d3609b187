''' <summary>
''' Main window that forwards its menu and toolbar commands to a FileManagerViewPresenter. Load
''' builds that presenter from this form and the embedded FileManagerView1, and the view gets the
''' same presenter back. Connect asks the presenter for a connection result, shows it as status and,
''' only on success, fills the folder tree. Download and upload build a job argument (file ids
''' mapped to local paths, or a folder id with local paths) and start the transfer by handing it to
''' the view's matching background worker through RunWorker. The handlers that use the presenter
''' rely on Load having set it first.
''' </summary>
Public Class MainForm

    ''' <summary>
    ''' Nothing until Load runs; the handlers below that call it would fail before then.
    ''' </summary>
    Private presenter As FileManagerViewPresenter

    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        presenter = New FileManagerViewPresenter(Me, FileManagerView1)
        ' The form and the view now drive one shared presenter instance.
        FileManagerView1.Presenter = presenter
    End Sub

    ''' <summary>
    ''' Runs when LoginForm is closed with OK: connects with the saved settings and, once
    ''' connected, lists the portal's top folder.
    ''' </summary>
    Friend Sub Connect()
        Dim result As Object = Nothing
        ' result starts as Nothing and is compared as text afterwards. If SetConnection leaves it
        ' Nothing, the late-bound comparison treats it as an empty string, so it counts as not
        ' connected.
        presenter.SetConnection(result)
        ' The flag is True for every reply except exactly "Connected.".
        presenter.SetStatus(result, result <> "Connected.")
        If result = "Connected." Then
            presenter.PopulateRootFolders()
        End If
    End Sub

    Private Sub LoginToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoginToolStripMenuItem.Click
        LoginForm.ShowDialog(Me)
    End Sub

    Private Sub FoldersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FoldersToolStripMenuItem.Click, FoldersToolStripButton.Click
        presenter.ToggleFoldersVisible()
    End Sub

    Private Sub FileTransfersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileTransfersToolStripMenuItem.Click
        presenter.ToggleFileTransfersVisible()
    End Sub

    ''' <summary>
    ''' Each view mode item carries its View in its Tag.
    ''' </summary>
    Private Sub ViewModeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DetailsToolStripMenuItem.Click, LargeIconsToolStripMenuItem.Click, ListToolStripMenuItem.Click, SmallIconsToolStripMenuItem.Click, TileToolStripMenuItem.Click
        ' A Tag that is not a View throws InvalidCastException; an empty Tag converts to 0, which
        ' is View.LargeIcon.
        presenter.SetView(CType(CType(sender, ToolStripMenuItem).Tag, View))
    End Sub

    Private Sub StatusToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatusToolStripMenuItem.Click
        StatusDialog.ShowDialog(Me)
    End Sub

    Private Sub ListPortalsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListPortalsToolStripMenuItem.Click
        presenter.ListPortals()
    End Sub

    Private Sub RefreshToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshToolStripMenuItem.Click
        presenter.RefreshFiles()
    End Sub

    Private Sub PropertiesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PropertiesToolStripMenuItem.Click
        presenter.BeginGetInfo()
    End Sub

    Private Sub NewFolderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewFolderToolStripMenuItem.Click
        presenter.AddNewFolderItem()
    End Sub

    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        presenter.BeginDeleteSelectedFiles()
    End Sub

    ''' <summary>
    ''' The selected files go into the folder of the file chosen in DownloadFileDialog, under
    ''' their own names.
    ''' </summary>
    Private Sub DownloadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DownloadToolStripMenuItem.Click
        Dim selected As ListView.SelectedListViewItemCollection = FileManagerView1.FileListView.SelectedItems
        If selected.Count > 0 Then
            ' Presets the dialog to the first selected name. With nothing selected, the dialog
            ' keeps its last name and the job built below ends up empty.
            DownloadFileDialog.FileName = selected(0).Text
        End If
        If DownloadFileDialog.ShowDialog(Me) = DialogResult.OK Then
            ' Only the chosen folder is used. Picking D:\dl\a.txt while a.txt and b.csv are
            ' selected gives D:\dl\a.txt and D:\dl\b.csv.
            Dim folder As String = IO.Path.GetDirectoryName(DownloadFileDialog.FileName)
            Dim files As New Dictionary(Of Integer, String)
            For Each item As ListViewItem In selected
                ' Keys are file ids read from each item's Tag; two items with the same id would
                ' make Add throw.
                files.Add(Convert.ToInt32(item.Tag), IO.Path.Combine(folder, item.Text))
            Next
            FileManagerView1.RunWorker(FileManagerView1.DownloadBackgroundWorker, files)
        End If
    End Sub

    Private Sub UploadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UploadToolStripMenuItem.Click
        If UploadFileDialog.ShowDialog(Me) = DialogResult.OK Then
            ' Pairs the presenter's selected folder id with all the chosen local paths to form one
            ' upload job.
            Dim upload As New KeyValuePair(Of Integer, List(Of String))(presenter.GetSelectedFolderId(), UploadFileDialog.FileNames.ToList())
            FileManagerView1.RunWorker(FileManagerView1.UploadBackgroundWorker, upload)
        End If
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        presenter.ShowVersion()
    End Sub

End Class
