<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FileTransferDialog
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.UploadingGroupBox = New System.Windows.Forms.GroupBox
        Me.MainPanel = New System.Windows.Forms.Panel
        Me.DownloadsGroupBox = New System.Windows.Forms.GroupBox
        Me.MainSplitContainer = New System.Windows.Forms.SplitContainer
        Me.UploadsListBox = New System.Windows.Forms.ListBox
        Me.DownloadsListBox = New System.Windows.Forms.ListBox
        Me.TableLayoutPanel1.SuspendLayout()
        Me.UploadingGroupBox.SuspendLayout()
        Me.MainPanel.SuspendLayout()
        Me.DownloadsGroupBox.SuspendLayout()
        Me.MainSplitContainer.Panel1.SuspendLayout()
        Me.MainSplitContainer.Panel2.SuspendLayout()
        Me.MainSplitContainer.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(342, 272)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'UploadingGroupBox
        '
        Me.UploadingGroupBox.Controls.Add(Me.UploadsListBox)
        Me.UploadingGroupBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UploadingGroupBox.Location = New System.Drawing.Point(0, 0)
        Me.UploadingGroupBox.Name = "UploadingGroupBox"
        Me.UploadingGroupBox.Size = New System.Drawing.Size(501, 133)
        Me.UploadingGroupBox.TabIndex = 1
        Me.UploadingGroupBox.TabStop = False
        Me.UploadingGroupBox.Text = "Current Uploads:"
        '
        'MainPanel
        '
        Me.MainPanel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MainPanel.Controls.Add(Me.MainSplitContainer)
        Me.MainPanel.Location = New System.Drawing.Point(0, 0)
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(501, 266)
        Me.MainPanel.TabIndex = 2
        '
        'DownloadsGroupBox
        '
        Me.DownloadsGroupBox.Controls.Add(Me.DownloadsListBox)
        Me.DownloadsGroupBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DownloadsGroupBox.Location = New System.Drawing.Point(0, 0)
        Me.DownloadsGroupBox.Name = "DownloadsGroupBox"
        Me.DownloadsGroupBox.Size = New System.Drawing.Size(501, 129)
        Me.DownloadsGroupBox.TabIndex = 2
        Me.DownloadsGroupBox.TabStop = False
        Me.DownloadsGroupBox.Text = "Current Downloads:"
        '
        'MainSplitContainer
        '
        Me.MainSplitContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainSplitContainer.Location = New System.Drawing.Point(0, 0)
        Me.MainSplitContainer.Name = "MainSplitContainer"
        Me.MainSplitContainer.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'MainSplitContainer.Panel1
        '
        Me.MainSplitContainer.Panel1.Controls.Add(Me.UploadingGroupBox)
        '
        'MainSplitContainer.Panel2
        '
        Me.MainSplitContainer.Panel2.Controls.Add(Me.DownloadsGroupBox)
        Me.MainSplitContainer.Size = New System.Drawing.Size(501, 266)
        Me.MainSplitContainer.SplitterDistance = 133
        Me.MainSplitContainer.TabIndex = 3
        '
        'UploadsListBox
        '
        Me.UploadsListBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UploadsListBox.FormattingEnabled = True
        Me.UploadsListBox.Location = New System.Drawing.Point(3, 16)
        Me.UploadsListBox.Name = "UploadsListBox"
        Me.UploadsListBox.Size = New System.Drawing.Size(495, 108)
        Me.UploadsListBox.TabIndex = 0
        '
        'DownloadsListBox
        '
        Me.DownloadsListBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DownloadsListBox.FormattingEnabled = True
        Me.DownloadsListBox.Location = New System.Drawing.Point(3, 16)
        Me.DownloadsListBox.Name = "DownloadsListBox"
        Me.DownloadsListBox.Size = New System.Drawing.Size(495, 108)
        Me.DownloadsListBox.TabIndex = 1
        '
        'FileTransferDialog
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(500, 313)
        Me.Controls.Add(Me.MainPanel)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FileTransferDialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "File Transfers"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.UploadingGroupBox.ResumeLayout(False)
        Me.MainPanel.ResumeLayout(False)
        Me.DownloadsGroupBox.ResumeLayout(False)
        Me.MainSplitContainer.Panel1.ResumeLayout(False)
        Me.MainSplitContainer.Panel2.ResumeLayout(False)
        Me.MainSplitContainer.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents UploadingGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents MainPanel As System.Windows.Forms.Panel
    Friend WithEvents DownloadsGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents MainSplitContainer As System.Windows.Forms.SplitContainer
    Friend WithEvents UploadsListBox As System.Windows.Forms.ListBox
    Friend WithEvents DownloadsListBox As System.Windows.Forms.ListBox

End Class
