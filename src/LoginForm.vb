''' <summary>
''' Dialog for editing connection settings: OK saves them, closes and calls MainForm.Connect, while
''' Cancel reloads the saved values.
''' </summary>
Public Class LoginForm
   Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
      ' Saving before Connect runs means the connection uses the values just entered.
      My.MySettings.Default.Save()
      Me.DialogResult = Windows.Forms.DialogResult.OK
      Me.Close()
      MainForm.Connect()
   End Sub

   Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
      ' The bindings have already copied each edit into the settings, so the saved ones are read back.
      My.MySettings.Default.Reload()
      Me.DialogResult = Windows.Forms.DialogResult.Cancel
      Me.Close()
   End Sub

   Private Sub EncryptedCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles EncryptedCheckBox.CheckedChanged
      ' A key can be typed only while the encryption box is checked.
      KeyTextBox.Enabled = EncryptedCheckBox.Checked
   End Sub

   Private Sub LoginForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
      ' Only Https is stored, so the HTTP button is set to its opposite when the form loads.
      HttpRadioButton.Checked = Not My.MySettings.Default.Https
   End Sub

End Class
