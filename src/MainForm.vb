Public Class MainForm

    Private presenter As FileManagerViewPresenter

    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        presenter = New FileManagerViewPresenter(Me, FileManagerView1)
    End Sub

End Class
