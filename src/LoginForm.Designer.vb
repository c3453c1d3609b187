<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LoginForm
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
    Friend WithEvents OK As System.Windows.Forms.Button
    Friend WithEvents Cancel As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LoginForm))
        Me.OK = New System.Windows.Forms.Button
        Me.Cancel = New System.Windows.Forms.Button
        Me.KeyLabel = New System.Windows.Forms.Label
        Me.HttpRadioButton = New System.Windows.Forms.RadioButton
        Me.PortalIdLabel = New System.Windows.Forms.Label
        Me.PasswordLabel = New System.Windows.Forms.Label
        Me.UsernameLabel = New System.Windows.Forms.Label
        Me.WebSiteAddressLabel = New System.Windows.Forms.Label
        Me.KeyTextBox = New System.Windows.Forms.TextBox
        Me.EncryptedCheckBox = New System.Windows.Forms.CheckBox
        Me.HttpsRadioButton = New System.Windows.Forms.RadioButton
        Me.PortalIdTextBox = New System.Windows.Forms.TextBox
        Me.AddressTextBox = New System.Windows.Forms.TextBox
        Me.PasswordTextBox = New System.Windows.Forms.TextBox
        Me.UsernameTextBox = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'OK
        '
        Me.OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OK.Location = New System.Drawing.Point(109, 165)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(94, 23)
        Me.OK.TabIndex = 8
        Me.OK.Text = "&OK"
        '
        'Cancel
        '
        Me.Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel.Location = New System.Drawing.Point(212, 165)
        Me.Cancel.Name = "Cancel"
        Me.Cancel.Size = New System.Drawing.Size(94, 23)
        Me.Cancel.TabIndex = 9
        Me.Cancel.Text = "&Cancel"
        '
        'KeyLabel
        '
        Me.KeyLabel.Location = New System.Drawing.Point(134, 110)
        Me.KeyLabel.Name = "KeyLabel"
        Me.KeyLabel.Size = New System.Drawing.Size(36, 23)
        Me.KeyLabel.TabIndex = 26
        Me.KeyLabel.Text = "Key"
        Me.KeyLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'HttpRadioButton
        '
        Me.HttpRadioButton.AutoSize = True
        Me.HttpRadioButton.Location = New System.Drawing.Point(13, 38)
        Me.HttpRadioButton.Name = "HttpRadioButton"
        Me.HttpRadioButton.Size = New System.Drawing.Size(56, 17)
        Me.HttpRadioButton.TabIndex = 0
        Me.HttpRadioButton.TabStop = True
        Me.HttpRadioButton.Tag = "protocol"
        Me.HttpRadioButton.Text = "http://"
        Me.HttpRadioButton.UseVisualStyleBackColor = True
        '
        'PortalIdLabel
        '
        Me.PortalIdLabel.Location = New System.Drawing.Point(10, 136)
        Me.PortalIdLabel.Name = "PortalIdLabel"
        Me.PortalIdLabel.Size = New System.Drawing.Size(58, 23)
        Me.PortalIdLabel.TabIndex = 21
        Me.PortalIdLabel.Text = "&Portal"
        Me.PortalIdLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PasswordLabel
        '
        Me.PasswordLabel.Location = New System.Drawing.Point(10, 84)
        Me.PasswordLabel.Name = "PasswordLabel"
        Me.PasswordLabel.Size = New System.Drawing.Size(69, 23)
        Me.PasswordLabel.TabIndex = 17
        Me.PasswordLabel.Text = "&Password"
        Me.PasswordLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UsernameLabel
        '
        Me.UsernameLabel.Location = New System.Drawing.Point(10, 58)
        Me.UsernameLabel.Name = "UsernameLabel"
        Me.UsernameLabel.Size = New System.Drawing.Size(70, 23)
        Me.UsernameLabel.TabIndex = 15
        Me.UsernameLabel.Text = "&User name"
        Me.UsernameLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'WebSiteAddressLabel
        '
        Me.WebSiteAddressLabel.Location = New System.Drawing.Point(12, 9)
        Me.WebSiteAddressLabel.Name = "WebSiteAddressLabel"
        Me.WebSiteAddressLabel.Size = New System.Drawing.Size(220, 23)
        Me.WebSiteAddressLabel.TabIndex = 28
        Me.WebSiteAddressLabel.Text = "&Web site address"
        Me.WebSiteAddressLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'KeyTextBox
        '
        Me.KeyTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "Key", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.KeyTextBox.Location = New System.Drawing.Point(165, 110)
        Me.KeyTextBox.Name = "KeyTextBox"
        Me.KeyTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.KeyTextBox.Size = New System.Drawing.Size(137, 20)
        Me.KeyTextBox.TabIndex = 6
        Me.KeyTextBox.Text = My.MySettings.Default.Key
        '
        'EncryptedCheckBox
        '
        Me.EncryptedCheckBox.AutoSize = True
        Me.EncryptedCheckBox.Checked = My.MySettings.Default.Encrypted
        Me.EncryptedCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.EncryptedCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "Encrypted", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.EncryptedCheckBox.Location = New System.Drawing.Point(16, 114)
        Me.EncryptedCheckBox.Name = "EncryptedCheckBox"
        Me.EncryptedCheckBox.Size = New System.Drawing.Size(74, 17)
        Me.EncryptedCheckBox.TabIndex = 5
        Me.EncryptedCheckBox.Text = "Encrypted"
        Me.EncryptedCheckBox.UseVisualStyleBackColor = True
        '
        'HttpsRadioButton
        '
        Me.HttpsRadioButton.AutoSize = True
        Me.HttpsRadioButton.Checked = My.MySettings.Default.Https
        Me.HttpsRadioButton.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "Https", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.HttpsRadioButton.Location = New System.Drawing.Point(74, 38)
        Me.HttpsRadioButton.Name = "HttpsRadioButton"
        Me.HttpsRadioButton.Size = New System.Drawing.Size(61, 17)
        Me.HttpsRadioButton.TabIndex = 1
        Me.HttpsRadioButton.TabStop = True
        Me.HttpsRadioButton.Tag = "protocol"
        Me.HttpsRadioButton.Text = "https://"
        Me.HttpsRadioButton.UseVisualStyleBackColor = True
        '
        'PortalIdTextBox
        '
        Me.PortalIdTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "PortalId", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.PortalIdTextBox.Location = New System.Drawing.Point(46, 138)
        Me.PortalIdTextBox.Name = "PortalIdTextBox"
        Me.PortalIdTextBox.Size = New System.Drawing.Size(101, 20)
        Me.PortalIdTextBox.TabIndex = 7
        Me.PortalIdTextBox.Text = My.MySettings.Default.PortalId
        '
        'AddressTextBox
        '
        Me.AddressTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "WebServiceAddress", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.AddressTextBox.Location = New System.Drawing.Point(136, 37)
        Me.AddressTextBox.Name = "AddressTextBox"
        Me.AddressTextBox.Size = New System.Drawing.Size(165, 20)
        Me.AddressTextBox.TabIndex = 2
        Me.AddressTextBox.Text = My.MySettings.Default.WebServiceAddress
        '
        'PasswordTextBox
        '
        Me.PasswordTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "Password", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.PasswordTextBox.Location = New System.Drawing.Point(74, 86)
        Me.PasswordTextBox.Name = "PasswordTextBox"
        Me.PasswordTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.PasswordTextBox.Size = New System.Drawing.Size(228, 20)
        Me.PasswordTextBox.TabIndex = 4
        Me.PasswordTextBox.Text = My.MySettings.Default.Password
        '
        'UsernameTextBox
        '
        Me.UsernameTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "Username", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.UsernameTextBox.Location = New System.Drawing.Point(74, 60)
        Me.UsernameTextBox.Name = "UsernameTextBox"
        Me.UsernameTextBox.Size = New System.Drawing.Size(228, 20)
        Me.UsernameTextBox.TabIndex = 3
        Me.UsernameTextBox.Text = My.MySettings.Default.Username
        '
        'LoginForm
        '
        Me.AcceptButton = Me.OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel
        Me.ClientSize = New System.Drawing.Size(313, 196)
        Me.Controls.Add(Me.WebSiteAddressLabel)
        Me.Controls.Add(Me.KeyTextBox)
        Me.Controls.Add(Me.KeyLabel)
        Me.Controls.Add(Me.EncryptedCheckBox)
        Me.Controls.Add(Me.HttpsRadioButton)
        Me.Controls.Add(Me.HttpRadioButton)
        Me.Controls.Add(Me.PortalIdTextBox)
        Me.Controls.Add(Me.PortalIdLabel)
        Me.Controls.Add(Me.AddressTextBox)
        Me.Controls.Add(Me.PasswordTextBox)
        Me.Controls.Add(Me.UsernameTextBox)
        Me.Controls.Add(Me.PasswordLabel)
        Me.Controls.Add(Me.UsernameLabel)
        Me.Controls.Add(Me.Cancel)
        Me.Controls.Add(Me.OK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "LoginForm"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "DotNetNuke Login Information:"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub 'InitializeComponent
   
    Friend WithEvents KeyTextBox As System.Windows.Forms.TextBox
    Friend WithEvents KeyLabel As System.Windows.Forms.Label
    Friend WithEvents EncryptedCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents HttpsRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents HttpRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents PortalIdTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PortalIdLabel As System.Windows.Forms.Label
    Friend WithEvents AddressTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PasswordTextBox As System.Windows.Forms.TextBox
    Friend WithEvents UsernameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PasswordLabel As System.Windows.Forms.Label
    Friend WithEvents UsernameLabel As System.Windows.Forms.Label
    Friend WithEvents WebSiteAddressLabel As System.Windows.Forms.Label
End Class
