Public Class MainForm

    Private presenter As FileManagerViewPresenter

    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        presenter = New FileManagerViewPresenter(Me, FileManagerView1)
    End Sub

    ''' <summary>
    ''' Runs when LoginForm is closed with OK: connects with the saved settings and, once
    ''' connected, lists the portal's top folder.
    ''' </summary>
    Friend Sub Connect()
        Dim result As Object = Nothing
        presenter.SetConnection(result)
        presenter.SetStatus(result, result <> "Connected.")
        If result = "Connected." Then
            presenter.PopulateRootFolders()
        End If
    End Sub

    Private Sub LoginToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoginToolStripMenuItem.Click
        LoginForm.ShowDialog(Me)
    End Sub

End Class
