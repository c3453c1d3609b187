''' <summary>
''' These tests check the file list and the window layout: column sorting, the view-mode drop-down
''' and the hiding of the two panes. The sort test adds a third file to the `Portal` folder before
''' connecting. Column clicks are raised through the list's protected `OnColumnClick`, with no mouse
''' involved. The other tests use a bare main window with no server.
''' </summary>
Public Class FileListTests
    Inherits WindowTests

    ''' <summary>
    ''' Sizes sort by their value, so a 10-byte file comes after a 3-byte one.
    ''' </summary>
    <Fact>
    Public Sub AColumnClickSortsByThatColumn()
        Using portal As New Portal()
            ' c.txt has 10 bytes, against a.txt's 5 and b.csv's 3.
            IO.File.WriteAllText(IO.Path.Combine(portal.Folder, "c.txt"), "0123456789")
            Using shell As MainForm = Connected()
                Dim list As ListView = shell.FileManagerView1.FileListView
                ' `OnColumnClick` is protected, so reflection raises `ColumnClick` as a header
                ' click would.
                Dim click = Sub(column As Integer) GetType(ListView).GetMethod("OnColumnClick", Hidden).Invoke(list, {New ColumnClickEventArgs(column)})

                ' Column 3 is Size, so the order is 3, 5 and 10 bytes. A text sort would put "10"
                ' before "3".
                click(3)
                Assert.Equal({"b.csv", "a.txt", "c.txt"}, Names(list))
                click(0)
                Assert.Equal({"a.txt", "b.csv", "c.txt"}, Names(list))
            End Using
        End Using
    End Sub

    <Theory>
    <InlineData("LargeIconsToolStripMenuItem", View.LargeIcon)>
    <InlineData("ListToolStripMenuItem", View.List)>
    <InlineData("SmallIconsToolStripMenuItem", View.SmallIcon)>
    <InlineData("TileToolStripMenuItem", View.Tile)>
    <InlineData("DetailsToolStripMenuItem", View.Details)>
    Public Sub AViewModeItemSetsTheListAndIsTheOneChecked(ByVal item As String, ByVal mode As View)
        Using shell As New MainForm
            shell.Show()
            Dim chosen As ToolStripItem = shell.ListViewToolStripButton.DropDownItems(item)
            chosen.PerformClick()

            Assert.Equal(mode, shell.FileManagerView1.FileListView.View)
            ' Choosing a mode must uncheck every other item in the drop-down.
            Assert.Equal({chosen}, shell.ListViewToolStripButton.DropDownItems.Cast(Of ToolStripMenuItem).Where(Function(i) i.Checked))
        End Using
    End Sub

    <Fact>
    Public Sub ThePanesHideAndComeBack()
        Using shell As New MainForm
            shell.Show()
            Dim view As FileManagerView = shell.FileManagerView1
            Assert.False(view.FoldersAndFilesSplitContainer.Panel1Collapsed Or view.FileTransfersSplitContainer.Panel2Collapsed)

            ' The toolbar button and the menu item toggle the same pane, so each hides one of the
            ' two panes.
            shell.FoldersToolStripButton.PerformClick()
            shell.FileTransfersToolStripMenuItem.PerformClick()
            Assert.True(view.FoldersAndFilesSplitContainer.Panel1Collapsed And view.FileTransfersSplitContainer.Panel2Collapsed)
            Assert.False(shell.FoldersToolStripMenuItem.Checked Or shell.FoldersToolStripButton.Checked Or shell.FileTransfersToolStripMenuItem.Checked)

            shell.FoldersToolStripMenuItem.PerformClick()
            shell.FileTransfersToolStripMenuItem.PerformClick()
            Assert.False(view.FoldersAndFilesSplitContainer.Panel1Collapsed Or view.FileTransfersSplitContainer.Panel2Collapsed)
            ' Showing the folders from the menu must also check the toolbar button, so the two
            ' stay in step.
            Assert.True(shell.FoldersToolStripButton.Checked And shell.FileTransfersToolStripMenuItem.Checked)
        End Using
    End Sub
End Class
