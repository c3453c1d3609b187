<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FileManagerView
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.FileTransfersSplitContainer = New System.Windows.Forms.SplitContainer
        Me.FoldersAndFilesSplitContainer = New System.Windows.Forms.SplitContainer
        Me.FolderTreeView = New System.Windows.Forms.TreeView
        Me.SmallImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.FileListView = New System.Windows.Forms.ListView
        Me.LargeImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.FileListContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DownloadBackgroundWorker = New System.ComponentModel.BackgroundWorker
        Me.UploadBackgroundWorker = New System.ComponentModel.BackgroundWorker
        Me.FileTransfersSplitContainer.Panel1.SuspendLayout()
        Me.FileTransfersSplitContainer.SuspendLayout()
        Me.FoldersAndFilesSplitContainer.Panel1.SuspendLayout()
        Me.FoldersAndFilesSplitContainer.Panel2.SuspendLayout()
        Me.FoldersAndFilesSplitContainer.SuspendLayout()
        Me.SuspendLayout()
        '
        'FileTransfersSplitContainer
        '
        Me.FileTransfersSplitContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FileTransfersSplitContainer.Location = New System.Drawing.Point(0, 0)
        Me.FileTransfersSplitContainer.Name = "FileTransfersSplitContainer"
        Me.FileTransfersSplitContainer.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'FileTransfersSplitContainer.Panel1
        '
        Me.FileTransfersSplitContainer.Panel1.Controls.Add(Me.FoldersAndFilesSplitContainer)
        Me.FileTransfersSplitContainer.Size = New System.Drawing.Size(784, 491)
        Me.FileTransfersSplitContainer.SplitterDistance = 340
        Me.FileTransfersSplitContainer.TabIndex = 0
        '
        'FoldersAndFilesSplitContainer
        '
        Me.FoldersAndFilesSplitContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FoldersAndFilesSplitContainer.Location = New System.Drawing.Point(0, 0)
        Me.FoldersAndFilesSplitContainer.Name = "FoldersAndFilesSplitContainer"
        '
        'FoldersAndFilesSplitContainer.Panel1
        '
        Me.FoldersAndFilesSplitContainer.Panel1.Controls.Add(Me.FolderTreeView)
        '
        'FoldersAndFilesSplitContainer.Panel2
        '
        Me.FoldersAndFilesSplitContainer.Panel2.Controls.Add(Me.FileListView)
        Me.FoldersAndFilesSplitContainer.Size = New System.Drawing.Size(784, 340)
        Me.FoldersAndFilesSplitContainer.SplitterDistance = 220
        Me.FoldersAndFilesSplitContainer.TabIndex = 0
        '
        'FolderTreeView
        '
        Me.FolderTreeView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FolderTreeView.HideSelection = False
        Me.FolderTreeView.ImageList = Me.SmallImageList
        Me.FolderTreeView.Location = New System.Drawing.Point(0, 0)
        Me.FolderTreeView.Name = "FolderTreeView"
        Me.FolderTreeView.Size = New System.Drawing.Size(220, 340)
        Me.FolderTreeView.TabIndex = 0
        '
        'SmallImageList
        '
        Me.SmallImageList.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.SmallImageList.ImageSize = New System.Drawing.Size(16, 16)
        '
        'FileListView
        '
        Me.FileListView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FileListView.LargeImageList = Me.LargeImageList
        Me.FileListView.Location = New System.Drawing.Point(0, 0)
        Me.FileListView.Name = "FileListView"
        Me.FileListView.Size = New System.Drawing.Size(560, 340)
        Me.FileListView.SmallImageList = Me.SmallImageList
        Me.FileListView.TabIndex = 0
        Me.FileListView.UseCompatibleStateImageBehavior = False
        '
        'LargeImageList
        '
        Me.LargeImageList.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.LargeImageList.ImageSize = New System.Drawing.Size(32, 32)
        '
        'FileListContextMenuStrip
        '
        Me.FileListContextMenuStrip.Name = "FileListContextMenuStrip"
        '
        'DownloadBackgroundWorker
        '
        Me.DownloadBackgroundWorker.WorkerReportsProgress = True
        '
        'UploadBackgroundWorker
        '
        Me.UploadBackgroundWorker.WorkerReportsProgress = True
        '
        'FileManagerView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.FileTransfersSplitContainer)
        Me.Name = "FileManagerView"
        Me.Size = New System.Drawing.Size(784, 491)
        Me.FileTransfersSplitContainer.Panel1.ResumeLayout(False)
        Me.FileTransfersSplitContainer.ResumeLayout(False)
        Me.FoldersAndFilesSplitContainer.Panel1.ResumeLayout(False)
        Me.FoldersAndFilesSplitContainer.Panel2.ResumeLayout(False)
        Me.FoldersAndFilesSplitContainer.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FileTransfersSplitContainer As System.Windows.Forms.SplitContainer
    Friend WithEvents FoldersAndFilesSplitContainer As System.Windows.Forms.SplitContainer
    Friend WithEvents FolderTreeView As System.Windows.Forms.TreeView
    Friend WithEvents FileListView As System.Windows.Forms.ListView
    Friend WithEvents SmallImageList As System.Windows.Forms.ImageList
    Friend WithEvents LargeImageList As System.Windows.Forms.ImageList
    Friend WithEvents FileListContextMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DownloadBackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents UploadBackgroundWorker As System.ComponentModel.BackgroundWorker

End Class
