Imports ValdeLia.IWebCF

Public Class FileManagerViewPresenter
#Region "Constants"
    Private Const STR_AllFilesFilter As String = "All Files (*.*)|*.*"
    Private Const Setting_MaxUploads As Integer = 10
    Private Const Setting_MaxDownloads As Integer = 10
    Private Const STR_AboutVersionPattern As String = "IWeb Version: {0}"
    Private Const STR_NewFolderDefaultName As String = "New Folder"
#End Region

    ''' <summary>
    ''' Shared, so every open file manager uses the same credentials. SetConnection replaces them
    ''' for all instances.
    ''' </summary>
    Private Shared header As IWebAuthenticationHeader
    'Members

    Private iconCtrl As IconController
    Private WithEvents fileCtrl As FileController

    ''' <summary>
    ''' These counters are shared by every presenter. Uploads rise in UploadFiles as each thread is
    ''' started, downloads in the Downloading handler, and both fall in the completed handlers. The
    ''' limits below are checked against them.
    ''' </summary>
    Private Shared currentUploads As Integer = 0
    Private Shared currentDownloads As Integer = 0

    ''' <summary>
    ''' Holds (folderId, local path) pairs. UploadFiles fills it and each UploadFile thread takes
    ''' one pair.
    ''' </summary>
    Private Shared _filesToUpload As New Queue(Of KeyValuePair(Of Integer, String))

    Private Shared lastDownloadFolder As String = String.Empty

    ''' <summary>
    ''' Shell and View must be assigned before the two calls below, since both read them.
    ''' </summary>
    Public Sub New(ByVal shell As MainForm, ByVal view As FileManagerView)
        'make sure we have the main form and also keep track of the open file managers
        MyBase.New()
        iconCtrl = New IconController()
        fileCtrl = New FileController()
        Me.Shell = shell
        Me.View = view
        Me.Shell.DownloadFileDialog.InitialDirectory = GetDownloadFolder()
        SetUpListViewColumns()
    End Sub

    ''' <summary>
    ''' Always sets result to a message string. A fresh header replaces the old one before any
    ''' check, so after a failed check GetHeader returns this empty header rather than Nothing.
    ''' </summary>
    Friend Sub SetConnection(ByRef result As Object)
        'store the web service credentials

        'clear out the old header
        header = New IWebAuthenticationHeader
        If (String.IsNullOrEmpty(My.Settings.WebServiceAddress)) Then
            'return an error if web service address has not been set
            result = "No Webservice address configured."
        ElseIf (String.IsNullOrEmpty(My.Settings.Password)) Then
            'Blank passwords are called out of spec since we encrypt everything.
            result = "Blank password is not allowed."
        Else
            Dim password As String = My.Settings.Password

            If (My.Settings.Encrypted) Then
                'Use client functions for this aspect of encryption.  

                Dim encryptionLibrary As New IWebEncryption
                'Whatever was stored gets decrypted
                password = encryptionLibrary.Encryption(password, My.Settings.Key)
            End If

            header.Username = My.Settings.Username
            ' Sent as the text "True" or "False".
            header.Encrypted = My.Settings.Encrypted.ToString()
            ' The password is URL-encoded after any decryption, so it is sent in encoded form.
            header.Password = Web.HttpUtility.UrlEncode(password)
            ' This conversion runs outside the Try below, so a non-numeric PortalId throws to the
            ' caller instead of setting result.
            header.PortalID = Convert.ToInt32(My.Settings.PortalId)
            header.ModuleId = -1
            'populate headers with login information

            Try
                Using proxy = ProxyFactory.GetProxy(Of WebCoreServiceClient)()

                    Dim version As String = proxy.GetVersion(header)

                    ' IsMatch searches anywhere in the text, so "07.02.01" and "v07.02.01-beta"
                    ' pass but "7.2.1" does not.
                    If (Text.RegularExpressions.Regex.IsMatch(version, "[0-9]{2}\.[0-9]{2}\.[0-9]{2}", Text.RegularExpressions.RegexOptions.Compiled)) Then
                        result = "Connected."
                    Else
                        result = "Web service connection is not properly configured."
                    End If
                End Using

            Catch ex As Exception
                'this part shouldn't happen
                My.Application.Log.WriteException(ex, TraceEventType.Error, "Web service connection is not properly configured.")
                result = "Web service connection is not properly configured."
            End Try

        End If
    End Sub

#Region "EventHandlers"
#Region "fileCtrl Event Handlers"
    Private Sub fileCtrl_FileDownloading(ByVal sender As Object, ByVal e As DownloadFileEventArgs) Handles fileCtrl.FileDownloading
        ' ReportProgress needs WorkerReportsProgress set on the worker, or it throws
        ' InvalidOperationException.
        currentDownloads += 1
        'let the UI know we're working but let the code know that the asyc method worked
        View.DownloadBackgroundWorker.ReportProgress(0, e)
    End Sub

    Private Sub fileCtrl_FileDownloaded(ByVal sender As Object, ByVal e As DownloadFileEventArgs) Handles fileCtrl.FileDownloaded
        currentDownloads -= 1
        View.DownloadBackgroundWorker.ReportProgress(0, e)
    End Sub

    Private Sub fileCtrl_FileInfoReceived(ByVal sender As Object, ByVal e As GetFileInfoEventArgs) Handles fileCtrl.FileInfoReceived
        SetStatus(e.Status, e.HasError)
        If (Not e.HasError) Then
            Dim file As FileInfoDataContract = e.File
            FilePropertiesDialog.Text = String.Format("{0} Properties", file.FileName)
            FilePropertiesDialog.FileNameLabel.Text = file.FileName
            FilePropertiesDialog.LastModifiedValueLabel.Text = file.LastModified.ToString
            FilePropertiesDialog.IconPictureBox.Image = New IconController().GetImageByExt(file.Extension)
            FilePropertiesDialog.Show()
        End If
    End Sub

    Private Sub fileCtrl_FilesDeleted(ByVal sender As Object, ByVal e As DeleteFilesEventArgs) Handles fileCtrl.FilesDeleted
        If (e.HasError) Then
            ' Retry deletes whatever is selected now, not the ids of the failed request. The
            ' default button is Cancel.
            If MessageBox.Show(e.Status, "Error Deleteing File", MessageBoxButtons.RetryCancel, MessageBoxIcon.Error, MessageBoxDefaultButton.Button2) = DialogResult.Retry Then
                BeginDeleteSelectedFiles()
            End If

        Else
            SetStatus(e.Status, e.HasError)
            RefreshFiles()
        End If

    End Sub

    Private Sub fileCtrl_FileListReceived(ByVal sender As Object, ByVal e As GetFilesEventArgs) Handles fileCtrl.FileListReceived
        SetStatus(e.Status, e.HasError)
        AddFilesToListView(e.Files)

    End Sub

    Private Sub fileCtrl_FileUploading(ByVal sender As Object, ByVal e As FileTransferEventArgs) Handles fileCtrl.FileUploading
        If e.HasError Then
            View.UploadBackgroundWorker.ReportProgress(0, e.Status)
        Else
            View.UploadBackgroundWorker.ReportProgress(0, "Uploading " & e.FileName)
        End If
    End Sub

    Private Sub fileCtrl_FileUploaded(ByVal sender As Object, ByVal e As FileTransferEventArgs) Handles fileCtrl.FileUploaded
        Threading.Interlocked.Decrement(currentUploads)
        If e.HasError Then
            View.UploadBackgroundWorker.ReportProgress(0, e.Status)
        Else
            View.UploadBackgroundWorker.ReportProgress(0, "Uploaded " & e.FileName)
        End If
    End Sub

    Private Sub fileCtrl_FolderCreated(ByVal sender As Object, ByVal e As NewFolderEventArgs) Handles fileCtrl.FolderCreated
        SetStatus(e.Status, e.HasError)
        If (Not e.HasError) Then
            ' Listing the parent again shows the new folder in the tree, and refreshing the files
            ' takes the edited item out of the file list.
            Dim parentNode As TreeNode = GetTreeNodeByFolderId(View.FolderTreeView.Nodes(0), e.FolderId)
            If parentNode IsNot Nothing Then BeginGetChildFolders(parentNode)
            RefreshFiles()
        End If
    End Sub

    ''' <summary>
    ''' With a tree present, only the children of the node matching FolderId are replaced, if that
    ''' node is still there. Without one, a root node is built first.
    ''' </summary>
    Private Sub fileCtrl_FolderListReceived(ByVal sender As Object, ByVal e As GetFoldersEventArgs) Handles fileCtrl.FolderListReceived
        SetStatus(e.Status, e.HasError)
        If (Not e.HasError) Then
            Dim parentFolderId As Integer = e.FolderId
            'When I added a new folder the list didn't refresh properly often
            'Don't need to refresh the entire list
            If View.FolderTreeView.Nodes.Count > 0 Then
                Dim thisNode As TreeNode = GetTreeNodeByFolderId(View.FolderTreeView.Nodes(0), parentFolderId)
                ' A folder that is no longer in the tree has no node to take the list.
                If thisNode IsNot Nothing Then AddChildFolderNodes(thisNode, e.Folders)
            Else
                View.FolderTreeView.Nodes.Clear()
                Dim rootNode As New TreeNode
                rootNode.Tag = -1
                rootNode.Text = "Root"
                rootNode.ImageKey = "Folder"
                View.FolderTreeView.Nodes.Add(rootNode)
                AddChildFolderNodes(rootNode, e.Folders)
            End If

        End If


    End Sub
#End Region
#End Region

#Region "Online Functions"
    Friend Sub BeginAddFolder(ByVal newFolder As String)
        fileCtrl.AddNewFolderAsync(New NewFolderEventArgs(GetHeader(), GetSelectedFolderId(), newFolder))

    End Sub

    Friend Sub BeginDeleteSelectedFiles()
        fileCtrl.DeleteFilesAsync(New DeleteFilesEventArgs(GetHeader(), GetSelectedFileIds().ToArray))

    End Sub

    Friend Sub BeginDownloadFiles(ByVal fileId As Integer, ByVal fileName As String)
        fileCtrl.DownloadFileAsync(New DownloadFileEventArgs(GetHeader(), fileId, fileName))

    End Sub

    Friend Sub BeginGetInfo()
        ' When the selection is not exactly one file, the request goes out with a file id of -1.
        Dim metaDataEventArgs As New GetFileInfoEventArgs(GetHeader(), -1, GetSelectedFileId())
        metaDataEventArgs.Header = GetHeader()
        fileCtrl.GetFileInfoAsync(metaDataEventArgs)

    End Sub

    Friend Sub BeginGetChildFolders(ByVal node As TreeNode)
        fileCtrl.GetFolderListAsync(New GetFoldersEventArgs(GetHeader(), Convert.ToInt32(node.Tag)))
    End Sub

    Friend Sub BeginGetFilesByFolder(ByVal folderId As Integer)
        fileCtrl.GetFileListAsync(New GetFilesEventArgs(GetHeader(), folderId))

    End Sub

    Friend Sub BeginUploadFile(ByVal folderId As Integer, ByVal fileName As String)
        fileCtrl.UploadFileAsync(New FileTransferEventArgs(GetHeader(), folderId, fileName))

    End Sub

#End Region

    Friend Sub ListPortals()
        View.FileListView.Items.Clear()
        Using proxy = ProxyFactory.GetProxy(Of WebCoreServiceClient)("CoreService")
            View.FileListView.Items.Add(proxy.PortalsOnServer(GetHeader()))
        End Using


    End Sub

    Friend Sub ShowVersion()
        Using proxy = ProxyFactory.GetProxy(Of WebCoreServiceClient)("CoreService")

            About.IWebVersionLabel.Text = String.Format(STR_AboutVersionPattern, proxy.GetVersion(GetHeader))
            About.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' The member order is the column index. SetUpListViewColumns, the SubItems order in
    ''' AddFilesToListView and ReorderFileList all rely on it, so they must change together.
    ''' </summary>
    Private Enum ColumnNames
        Name
        Extension
        [Type]
        Size
        Height
        Width
    End Enum

    Private Sub AddFilesToListView(ByVal files As List(Of FileInfoDataContract))
        View.FileListView.Items.Clear()
        For Each file As FileInfoDataContract In files
            ' Only the small list is checked, so both image lists must always receive the same
            ' keys.
            If Not View.SmallImageList.Images.ContainsKey(file.Extension) Then
                View.SmallImageList.Images.Add(file.Extension, iconCtrl.GetImageByExt(file.Extension))
                View.LargeImageList.Images.Add(file.Extension, iconCtrl.GetImageByExt(file.Extension))
            End If
            Dim newItem As ListViewItem = View.FileListView.Items.Add(file.FileName, file.Extension)
            ' The file id kept here is what GetSelectedFileId and GetSelectedFileIds read back.
            newItem.Tag = file.FileId
            newItem.SubItems.AddRange({file.Extension, file.ContentType, file.Size.ToString, file.Height.ToString, file.Width.ToString})
        Next
    End Sub

    Friend Sub AddNewFolderItem()

        'If they got to this point they are online
        Dim newFolder As New ListViewItem
        newFolder.Text = STR_NewFolderDefaultName
        View.FileListView.LabelEdit = True
        View.FileListView.Items.Add(newFolder)
        ' The new item has no Tag, so it carries no folder id until the list is refreshed.
        newFolder.BeginEdit()

    End Sub

    Friend Function GetDownloadFolder() As String
        If (String.IsNullOrEmpty(lastDownloadFolder)) Then
            lastDownloadFolder = IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments, "ValdeLia")
        End If
        ' CreateDirectory does nothing when the folder already exists, so the folder is ensured on
        ' every call.
        IO.Directory.CreateDirectory(lastDownloadFolder)
        Return lastDownloadFolder
    End Function

    Friend Sub PopulateRootFolders()
        ' Mono's TreeView keeps a removed node selected after Clear, so none is selected first.
        View.FolderTreeView.SelectedNode = Nothing
        View.FolderTreeView.Nodes.Clear()
        Dim rootNode As New TreeNode
        ' The Tag of -1 marks the top level. GetSelectedFolderId and GetTreeNodeByFolderId use the
        ' same value.
        rootNode.Tag = -1
        rootNode.Text = "Root"
        rootNode.ImageKey = "Folder"
        View.FolderTreeView.Nodes.Add(rootNode)
        Try

            BeginGetChildFolders(rootNode)
            BeginGetFilesByFolder(-1)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, "PopulateRootFolders")
            ' Failures while starting either request are logged and rethrown as a single
            ' InvalidOperationException.
            Throw New InvalidOperationException("Could not retrieve a list of files and folders.", ex)
        End Try
    End Sub

    Friend Sub ReorderFileList(ByVal e As System.Windows.Forms.ColumnClickEventArgs)
        ' Keys are compared as culture-sensitive strings. Numbers are padded with zeros to one width
        ' first, so "0000000009-a.txt" comes before "0000000010-b.txt". Two items with the same key
        ' make Add throw ArgumentException.
        Dim theseItems As New SortedDictionary(Of String, ListViewItem)
        For Each item As ListViewItem In View.FileListView.Items
            If (e.Column = ColumnNames.Name) Then
                theseItems.Add(item.Text, item)
            ElseIf (e.Column >= ColumnNames.Size) Then
                theseItems.Add(item.SubItems(e.Column).Text.PadLeft(10, "0"c) & "-" & item.Text, item)
            Else
                ' Appending the item name keeps equal column values distinct, so two files of the
                ' same size do not collide.
                theseItems.Add(item.SubItems(e.Column).Text & "-" & item.Text, item)
            End If
        Next
        View.FileListView.Items.Clear()
        For Each itemKey As String In theseItems.Keys
            View.FileListView.Items.Add(theseItems(itemKey))
        Next

    End Sub

    Friend Sub ToggleFoldersVisible()
        ' The menu item holds the state. The button mirrors it, and the panel collapses when it is
        ' unchecked.
        Shell.FoldersToolStripMenuItem.Checked = Not Shell.FoldersToolStripMenuItem.Checked
        Shell.FoldersToolStripButton.Checked = Shell.FoldersToolStripMenuItem.Checked
        View.FoldersAndFilesSplitContainer.Panel1Collapsed = Not Shell.FoldersToolStripMenuItem.Checked
    End Sub

    Friend Sub ToggleFileTransfersVisible()
        Shell.FileTransfersToolStripMenuItem.Checked = Not Shell.FileTransfersToolStripMenuItem.Checked
        View.FileTransfersSplitContainer.Panel2Collapsed = Not Shell.FileTransfersToolStripMenuItem.Checked
    End Sub

    Friend Sub ShowFileContextMenu(ByVal position As Point)
        ' The item is added only on the first show, so repeated right-clicks do not duplicate it.
        If View.FileListContextMenuStrip.Items.Count = 0 Then
            View.FileListContextMenuStrip.Items.Add("Add Folder")
        End If
        View.FileListContextMenuStrip.Show(View.FileListView, position)

    End Sub

    Friend Sub SetUpListViewColumns()
        With View.FileListView.Columns

            .Clear()
            .Add(ColumnNames.Name.ToString)
            .Add(ColumnNames.Extension.ToString)
            .Add(ColumnNames.Type.ToString)
            .Add(ColumnNames.Size.ToString)
            .Add(ColumnNames.Height.ToString)
            .Add(ColumnNames.Width.ToString)
        End With
        SetView(Windows.Forms.View.Details)

    End Sub

    ''' <summary>
    ''' The parameter hides the View property, which is why the last line uses Me.View. An unknown
    ''' value falls back to Details.
    ''' </summary>
    Friend Sub SetView(ByVal View As Windows.Forms.View)

        Dim buttonToSet As ToolStripMenuItem = Nothing
        Select Case View
            Case View.Details
                buttonToSet = Shell.DetailsToolStripMenuItem
            Case View.LargeIcon
                buttonToSet = Shell.LargeIconsToolStripMenuItem
            Case View.List
                buttonToSet = Shell.ListToolStripMenuItem
            Case View.SmallIcon
                buttonToSet = Shell.SmallIconsToolStripMenuItem
            Case View.Tile
                buttonToSet = Shell.TileToolStripMenuItem
            Case Else
                Debug.Fail("Unexpected View")
                View = Windows.Forms.View.Details
                buttonToSet = Shell.DetailsToolStripMenuItem
        End Select
        Dim curItem As ToolStripMenuItem
        ' Every drop-down item must be a ToolStripMenuItem, or this loop throws
        ' InvalidCastException.
        For Each curItem In Me.Shell.ListViewToolStripButton.DropDownItems
            If (curItem Is buttonToSet) Then
                curItem.Checked = True
            Else
                curItem.Checked = False

            End If
        Next
        Me.View.FileListView.View = View
    End Sub

    Friend Sub RefreshFiles()
        If (View.FolderTreeView.SelectedNode IsNot Nothing) Then
            Me.BeginGetFilesByFolder(GetSelectedFolderId)

        Else
            'populate the list view with the root folder
            BeginGetFilesByFolder(-1)
        End If
    End Sub

    Friend Sub AddLineToStatusWindow(ByVal status As String)
        Dim statusPartial = New Text.StringBuilder()
        statusPartial.AppendLine(status)
        StatusDialog.StatusTextBox.Text &= statusPartial.ToString()
        Debug.WriteLine(statusPartial.ToString)
        ' AppendLine adds a newline, so Text is never empty here and Length - 1 is never negative.
        StatusDialog.StatusTextBox.Select(StatusDialog.StatusTextBox.Text.Length - 1, 0)
    End Sub

    Friend Sub SetStatus(ByVal status As String, ByVal hasError As Boolean)
        If (hasError) Then
            My.Application.Log.WriteEntry(status, TraceEventType.Error)
            'trim message down to something that actually fits in the dialog
            Dim maxLength As Integer = Math.Min(status.Length, 400)

            ' maxLength is the smaller of 400 and the message length. For example, a
            ' 1000-character error shows its first 400 characters.
            MessageBox.Show(status.Substring(0, maxLength), "An Error Occured.", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End If
        If Not (String.IsNullOrEmpty(status)) Then
            ' The status bar keeps the first 75 characters. A 100-character status shows 75
            ' characters plus "...", while the status window gets the full text.
            If status.Length > 75 Then
                Shell.ToolStripStatusLabel.Text = status.Substring(0, 75) & "..."
            Else
                Shell.ToolStripStatusLabel.Text = status
            End If           'Keep the entire status history 
            AddLineToStatusWindow(status)

        End If

    End Sub

    ''' <summary>
    ''' The limit is checked once before starting. Each further file then waits in 10 ms steps for a
    ''' slot. The counter rises only when FileDownloading fires, not when a request is started.
    ''' </summary>
    Friend Sub DownloadFiles(ByVal files As Dictionary(Of Integer, String))
        If (currentDownloads >= Setting_MaxDownloads) Then
            MessageBox.Show("Maximum number of downloads already in progress please wait until current downloads complete and try again.", "Maximum Downloads", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            'Asynchronous methods are requiring more overhead than I can handle.  
            'Need to build a queue and download as needed.
            For Each file As KeyValuePair(Of Integer, String) In files
                While (currentDownloads >= Setting_MaxDownloads)
                    Threading.Thread.Sleep(10)
                End While
                fileCtrl.DownloadFileAsync(New DownloadFileEventArgs(GetHeader(), file.Key, file.Value))
            Next

        End If

    End Sub

    ''' <summary>
    ''' Runs on its own thread and takes at most one queued item. A path that no longer exists is
    ''' skipped without raising any event, so it gives back the upload slot taken for it.
    ''' </summary>
    Private Sub UploadFile(ByVal state As Object)
        'wait until it is our turn to read a file to upload
        Dim nextFile As KeyValuePair(Of Integer, String)? = Nothing
        ' UploadFiles locks the same queue object while enqueuing, so a dequeue never interleaves
        ' with a batch being added.
        SyncLock (_filesToUpload)
            If (_filesToUpload.Count > 0) Then
                nextFile = _filesToUpload.Dequeue
            End If
        End SyncLock

        'wait for the lock to finish so all we have to block on is the upload limit
        If (nextFile.HasValue) Then
            Dim fileName As String = nextFile.Value.Value
            If (IO.File.Exists(fileName)) Then
                fileCtrl.UploadFileAsync(New FileTransferEventArgs(GetHeader(), nextFile.Value.Key, fileName))
            Else
                Threading.Interlocked.Decrement(currentUploads)
            End If
        End If


    End Sub

    ''' <summary>
    ''' Throws at once if the upload limit is already reached. Otherwise it queues every file,
    ''' starts a thread for each one as soon as an upload slot is free, then blocks the caller until
    ''' those threads have ended and the upload counter falls back to zero.
    ''' </summary>
    Friend Sub UploadFiles(ByVal folderId As Integer, ByVal fileNames As List(Of String))

        If (currentUploads >= Setting_MaxUploads) Then
            Throw New InvalidOperationException("Maximum number of uploads already in progress please wait until current uploads complete and try again.")
        End If

        'create the jobs
        SyncLock (_filesToUpload)

            For Each fileName As String In fileNames

                _filesToUpload.Enqueue(New KeyValuePair(Of Integer, String)(folderId, fileName))

            Next
        End SyncLock

        'start the jobs
        Dim uploadThreads As New List(Of Threading.Thread)
        For Each fileName As String In fileNames

            While (currentUploads >= Setting_MaxUploads)
                Threading.Thread.Sleep(10)
            End While
            ' The slot is counted before the thread starts, so the next pass already sees it.
            Threading.Interlocked.Increment(currentUploads)
            Dim uploadThread As New Threading.Thread(AddressOf UploadFile)
            uploadThread.Start()
            uploadThreads.Add(uploadThread)

        Next

        ' Each thread ends with its upload; the counter also covers uploads that other file
        ' managers started.
        uploadThreads.ForEach(Sub(uploadThread) uploadThread.Join())

        'Do not allow any further actions until all files are done uploading
        While (Not currentUploads = 0)
            Threading.Thread.Sleep(100)
        End While

    End Sub

#Region "Private Methods"
#Region "Populate UI"
    Private Sub AddChildFolderNodes(ByVal node As TreeNode, ByVal folders As List(Of FolderInfoDataContract))
        node.Nodes.Clear()
        If Not View.SmallImageList.Images.ContainsKey("folder") Then
            View.SmallImageList.Images.Add("folder", iconCtrl.GetImageByExt("folder"))
        End If
        For Each folder As FolderInfoDataContract In folders
            Dim newFolder As New TreeNode
            newFolder.Tag = folder.FolderId
            newFolder.Text = folder.FolderName
            newFolder.ImageKey = "folder"
            node.Nodes.Add(newFolder)
        Next
    End Sub

#End Region
#End Region

#Region "Get Selected"

    ''' <summary>
    ''' Returns Nothing and opens the login form when SetConnection has never run. Callers pass that
    ''' Nothing on in their request.
    ''' </summary>
    Private Function GetHeader() As IWebAuthenticationHeader
        If header Is Nothing Then
            MessageBox.Show("No web service connection is configured.")
            LoginForm.Show()
            Return Nothing
        Else
            Return header
        End If
    End Function

    Friend Function GetSelectedFolderId() As Integer
        If (View.FolderTreeView.SelectedNode IsNot Nothing) Then
            Return Convert.ToInt32(View.FolderTreeView.SelectedNode.Tag)
        Else
            Return -1
        End If
    End Function

    ''' <summary>
    ''' Shows a message and returns -1 unless exactly one item is selected.
    ''' </summary>
    Private Function GetSelectedFileId() As Integer
        If (View.FileListView.SelectedItems.Count <> 1) Then
            MessageBox.Show("Please select only one file for this operation.")
            Return -1
        Else

            Return Convert.ToInt32(View.FileListView.SelectedItems(0).Tag)
        End If

    End Function

    Private Function GetSelectedFileIds() As List(Of Integer)
        Dim retVal As New List(Of Integer)

        For Each item As ListViewItem In View.FileListView.SelectedItems
            retVal.Add(Convert.ToInt32(item.Tag))
        Next
        Return retVal

    End Function

    ''' <summary>
    ''' A folderId of -1 or lower returns startingNode itself. Otherwise the search is depth-first
    ''' and returns Nothing when no node has that id.
    ''' </summary>
    Private Function GetTreeNodeByFolderId(ByVal startingNode As TreeNode, ByVal folderId As Integer) As TreeNode

        If (folderId > -1) Then
            Dim retVal As TreeNode = Nothing
            For Each thisNode As TreeNode In startingNode.Nodes
                If Convert.ToInt32(thisNode.Tag) = folderId Then
                    retVal = thisNode
                    Exit For
                Else
                    If (thisNode.Nodes.Count > 0) Then
                        retVal = GetTreeNodeByFolderId(thisNode, folderId)
                        If (retVal IsNot Nothing) Then
                            Exit For
                        End If
                    End If
                End If
            Next
            Return retVal
        Else
            Return startingNode
        End If

    End Function

#End Region

#Region "Data Members"

    Private WithEvents viewField As FileManagerView
    Public Property View() As FileManagerView
        Get
            Return viewField
        End Get
        Set(ByVal value As FileManagerView)
            viewField = value

        End Set
    End Property

    Private WithEvents shellField As MainForm
    Public Property Shell() As MainForm
        Get
            Return shellField
        End Get
        Set(ByVal value As MainForm)
            shellField = value

        End Set
    End Property

#End Region

End Class
