<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class StartTests
    Inherits WindowTests

    ''' <summary>
    ''' A bare main window, with no server, must already have its six file columns, the Details view
    ''' and that menu item checked.
    ''' </summary>
    <Fact>
    Public Sub MainWindowOpensWithTheFileListSetUp()
        Using shell As New MainForm
            shell.Show()
            Dim fileList As ListView = shell.FileManagerView1.FileListView
            Assert.Equal({"Name", "Extension", "Type", "Size", "Height", "Width"}, fileList.Columns.Cast(Of ColumnHeader).Select(Function(c) c.Text).ToArray())
            Assert.Equal(View.Details, fileList.View)
            Assert.True(shell.DetailsToolStripMenuItem.Checked)
        End Using
    End Sub
End Class
