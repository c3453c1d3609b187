Public Class FileManagerView

    ''' <summary>
    ''' The main window sets this once it has made the presenter for this view.
    ''' </summary>
    Friend Presenter As FileManagerViewPresenter

    ''' <summary>
    ''' Shown in the transfers pane, without its buttons, to list the uploads and downloads under
    ''' way.
    ''' </summary>
    Friend ReadOnly FileTransfers As New FileTransferDialog

    Public Sub New()
        InitializeComponent()
        FileTransfers.TopLevel = False
        FileTransfers.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        FileTransfers.Dock = DockStyle.Fill
        FileTransfers.MainPanel.Dock = DockStyle.Fill
        FileTransfers.TableLayoutPanel1.Visible = False
        FileTransfersSplitContainer.Panel2.Controls.Add(FileTransfers)
        FileTransfers.Show()
    End Sub

    ''' <summary>
    ''' The window thread keeps no synchronization context (see My.MyApplication), so a worker is
    ''' given one while it starts: it then reports its progress and end to this thread.
    ''' </summary>
    Friend Sub RunWorker(ByVal worker As System.ComponentModel.BackgroundWorker, ByVal argument As Object)
        Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        worker.RunWorkerAsync(argument)
        Threading.SynchronizationContext.SetSynchronizationContext(Nothing)
    End Sub

    Private Sub FolderTreeView_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles FolderTreeView.AfterSelect
        Presenter.BeginGetChildFolders(e.Node)
        Presenter.RefreshFiles()
    End Sub

    Private Sub FileListView_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles FileListView.ColumnClick
        Presenter.ReorderFileList(e)
    End Sub

    Private Sub FileListView_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles FileListView.MouseUp
        If e.Button = MouseButtons.Right Then
            Presenter.ShowFileContextMenu(e.Location)
        End If
    End Sub

    Private Sub FileListContextMenuStrip_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles FileListContextMenuStrip.ItemClicked
        Presenter.AddNewFolderItem()
    End Sub

    ''' <summary>
    ''' Only the new folder item, which carries no file id, is ever edited. Ending its edit
    ''' creates the folder, under the default name when the edit was cancelled.
    ''' </summary>
    Private Sub FileListView_AfterLabelEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LabelEditEventArgs) Handles FileListView.AfterLabelEdit
        FileListView.LabelEdit = False
        Dim newFolder As ListViewItem = FileListView.Items(e.Item)
        If newFolder.Tag Is Nothing Then
            Presenter.BeginAddFolder(If(e.Label, newFolder.Text))
        End If
    End Sub

    Private Sub DownloadBackgroundWorker_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles DownloadBackgroundWorker.DoWork
        Presenter.DownloadFiles(CType(e.Argument, Dictionary(Of Integer, String)))
    End Sub

    ''' <summary>
    ''' Each download reports at its start, which lists it, and at its end, which takes it off and
    ''' tells how it went.
    ''' </summary>
    Private Sub DownloadBackgroundWorker_ProgressChanged(ByVal sender As System.Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles DownloadBackgroundWorker.ProgressChanged
        Dim download As DownloadFileEventArgs = CType(e.UserState, DownloadFileEventArgs)
        Dim downloads As ListBox.ObjectCollection = FileTransfers.DownloadsListBox.Items
        If downloads.Contains(download.FileName) Then
            downloads.Remove(download.FileName)
            Presenter.SetStatus(download.Status, download.HasError)
        Else
            downloads.Add(download.FileName)
            Presenter.SetStatus(download.Status, False)
        End If
    End Sub

    Private Sub DownloadBackgroundWorker_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles DownloadBackgroundWorker.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            Presenter.SetStatus(e.Error.Message, True)
        End If
    End Sub

    Private Sub UploadBackgroundWorker_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles UploadBackgroundWorker.DoWork
        Dim upload As KeyValuePair(Of Integer, List(Of String)) = CType(e.Argument, KeyValuePair(Of Integer, List(Of String)))
        Presenter.UploadFiles(upload.Key, upload.Value)
    End Sub

    ''' <summary>
    ''' An upload reports "Uploading " and "Uploaded " with its file name, or its error.
    ''' </summary>
    Private Sub UploadBackgroundWorker_ProgressChanged(ByVal sender As System.Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles UploadBackgroundWorker.ProgressChanged
        Dim status As String = CStr(e.UserState)
        Dim uploads As ListBox.ObjectCollection = FileTransfers.UploadsListBox.Items
        Dim isError As Boolean = False
        If status.StartsWith("Uploading ") Then
            uploads.Add(status.Substring("Uploading ".Length))
        ElseIf status.StartsWith("Uploaded ") Then
            uploads.Remove(status.Substring("Uploaded ".Length))
        Else
            isError = True
        End If
        Presenter.SetStatus(status, isError)
    End Sub

    ''' <summary>
    ''' An error report carries no file name, so the uploads that failed leave the list when the
    ''' whole batch has ended.
    ''' </summary>
    Private Sub UploadBackgroundWorker_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles UploadBackgroundWorker.RunWorkerCompleted
        FileTransfers.UploadsListBox.Items.Clear()
        If e.Error IsNot Nothing Then
            Presenter.SetStatus(e.Error.Message, True)
        End If
        Presenter.RefreshFiles()
    End Sub

End Class
