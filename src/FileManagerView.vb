Public Class FileManagerView

    ''' <summary>
    ''' The main window sets this once it has made the presenter for this view.
    ''' </summary>
    Friend Presenter As FileManagerViewPresenter

    Private Sub FolderTreeView_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles FolderTreeView.AfterSelect
        Presenter.BeginGetChildFolders(e.Node)
        Presenter.BeginGetFilesByFolder(Convert.ToInt32(e.Node.Tag))
    End Sub

    Private Sub FileListView_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles FileListView.ColumnClick
        Presenter.ReorderFileList(e)
    End Sub

End Class
