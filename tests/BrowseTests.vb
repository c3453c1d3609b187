Public Class BrowseTests
    Inherits WindowTests

    <Fact>
    Public Sub SelectingAFolderListsItsFilesWithTheirIcons()
        Using portal As New Portal(), shell As MainForm = Connected()
            IO.File.WriteAllText(IO.Path.Combine(portal.Folder, "Sub", "c.md"), "gamma")
            Dim view As FileManagerView = shell.FileManagerView1
            view.FolderTreeView.SelectedNode = view.FolderTreeView.Nodes(0).Nodes(0)

            Assert.Equal({"c.md"}, Names(view.FileListView))
            ' Image keys are the file extension without its dot.
            Assert.Equal("md", view.FileListView.Items(0).ImageKey)
            Assert.True(view.LargeImageList.Images.ContainsKey("md"))
            ' 13 bytes is the total over all folders: "gamma" is 5, plus "alpha" (5) and "1,2" (3)
            ' from the top folder's files.
            Assert.Equal("1 Files. 13 bytes used of 1000000 bytes.", shell.ToolStripStatusLabel.Text)
            Assert.Contains("0 subfolders. 13 bytes used of 1000000 bytes.", Forms.StatusDialog.StatusTextBox.Text)
        End Using
    End Sub

    ''' <summary>
    ''' A folder two levels down gets its subfolders under its own node, found by its id.
    ''' </summary>
    <Fact>
    Public Sub SubfoldersGoUnderTheFolderThatWasListed()
        Using portal As New Portal()
            IO.Directory.CreateDirectory(IO.Path.Combine(portal.Folder, "Sub", "Deep", "Deeper"))
            Using shell As MainForm = Connected()
                Dim tree As TreeView = shell.FileManagerView1.FolderTreeView
                tree.SelectedNode = tree.Nodes(0).Nodes(0)
                ' Selecting Sub first lists its child Deep, which must exist as a node before it
                ' can be selected here.
                tree.SelectedNode = tree.SelectedNode.Nodes(0)

                Assert.Equal({"Sub"}, Names(tree.Nodes(0).Nodes))
                Assert.Equal({"Deeper"}, Names(tree.Nodes(0).Nodes(0).Nodes(0).Nodes))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub RefreshListsTheSelectedFolderAgain()
        Using portal As New Portal(), shell As MainForm = Connected()
            IO.File.WriteAllText(IO.Path.Combine(portal.Folder, "c.txt"), "new")
            shell.RefreshToolStripMenuItem.PerformClick()
            Assert.Equal({"a.txt", "b.csv", "c.txt"}, Names(shell.FileManagerView1.FileListView))
        End Using
    End Sub

    <Fact>
    Public Sub ConnectingAgainLeavesNoFolderSelected()
        Using portal As New Portal(), shell As MainForm = Connected()
            Dim tree As TreeView = shell.FileManagerView1.FolderTreeView
            tree.SelectedNode = tree.Nodes(0).Nodes(0)
            shell.Connect()
            ' Reconnecting is expected to drop the Sub selection, so refresh falls back to the top
            ' folder's files.
            shell.RefreshToolStripMenuItem.PerformClick()
            Assert.Equal({"a.txt", "b.csv"}, Names(shell.FileManagerView1.FileListView))
        End Using
    End Sub
End Class
