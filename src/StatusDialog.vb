''' <summary>
''' Either button closes the dialog: OK or Cancel sets DialogResult to the matching value, then
''' hides the form so the caller can read the result and show the same instance again.
''' </summary>
Public Class StatusDialog

#Region " Event Handlers "

#Region " Buttons "
    ' Button events
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Hide()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Hide()
    End Sub
#End Region


#End Region

End Class
