<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class settings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(settings))
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.PasswordBox = New System.Windows.Forms.TextBox
        Me.PortBox = New System.Windows.Forms.TextBox
        Me.UsernameBox = New System.Windows.Forms.TextBox
        Me.ServerBox = New System.Windows.Forms.TextBox
        Me.CancelButton = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.AddButton = New System.Windows.Forms.Button
        Me.RemoveButton = New System.Windows.Forms.Button
        Me.SelectedList = New System.Windows.Forms.ListBox
        Me.AvailableList = New System.Windows.Forms.ListBox
        Me.AcceptButton = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.NameBox = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.DeleteServerButton = New System.Windows.Forms.Button
        Me.AddServerButton = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.ServerComboBox = New System.Windows.Forms.ComboBox
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(71, 75)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(26, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Port"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(59, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Server"
        '
        'PasswordBox
        '
        Me.PasswordBox.Location = New System.Drawing.Point(103, 124)
        Me.PasswordBox.Name = "PasswordBox"
        Me.PasswordBox.Size = New System.Drawing.Size(263, 20)
        Me.PasswordBox.TabIndex = 5
        '
        'PortBox
        '
        Me.PortBox.Location = New System.Drawing.Point(103, 72)
        Me.PortBox.Name = "PortBox"
        Me.PortBox.Size = New System.Drawing.Size(47, 20)
        Me.PortBox.TabIndex = 2
        '
        'UsernameBox
        '
        Me.UsernameBox.Location = New System.Drawing.Point(103, 98)
        Me.UsernameBox.Name = "UsernameBox"
        Me.UsernameBox.Size = New System.Drawing.Size(263, 20)
        Me.UsernameBox.TabIndex = 4
        '
        'ServerBox
        '
        Me.ServerBox.Location = New System.Drawing.Point(103, 46)
        Me.ServerBox.Name = "ServerBox"
        Me.ServerBox.Size = New System.Drawing.Size(263, 20)
        Me.ServerBox.TabIndex = 1
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.CancelButton.Location = New System.Drawing.Point(325, 469)
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.Size = New System.Drawing.Size(75, 23)
        Me.CancelButton.TabIndex = 13
        Me.CancelButton.Text = "Cancel"
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.AddButton)
        Me.GroupBox2.Controls.Add(Me.RemoveButton)
        Me.GroupBox2.Controls.Add(Me.SelectedList)
        Me.GroupBox2.Controls.Add(Me.AvailableList)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 209)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(394, 254)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Network Settings"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(262, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(97, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Selected Networks"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(23, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(98, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Available Networks"
        '
        'AddButton
        '
        Me.AddButton.Location = New System.Drawing.Point(155, 101)
        Me.AddButton.Name = "AddButton"
        Me.AddButton.Size = New System.Drawing.Size(75, 23)
        Me.AddButton.TabIndex = 9
        Me.AddButton.Text = "Add >>"
        Me.AddButton.UseVisualStyleBackColor = True
        '
        'RemoveButton
        '
        Me.RemoveButton.Location = New System.Drawing.Point(155, 130)
        Me.RemoveButton.Name = "RemoveButton"
        Me.RemoveButton.Size = New System.Drawing.Size(75, 23)
        Me.RemoveButton.TabIndex = 11
        Me.RemoveButton.Text = "<< Remove"
        Me.RemoveButton.UseVisualStyleBackColor = True
        '
        'SelectedList
        '
        Me.SelectedList.DisplayMember = "Name"
        Me.SelectedList.FormattingEnabled = True
        Me.SelectedList.Location = New System.Drawing.Point(238, 36)
        Me.SelectedList.Name = "SelectedList"
        Me.SelectedList.Size = New System.Drawing.Size(141, 212)
        Me.SelectedList.TabIndex = 10
        Me.SelectedList.ValueMember = "Gateway"
        '
        'AvailableList
        '
        Me.AvailableList.DisplayMember = "Name"
        Me.AvailableList.FormattingEnabled = True
        Me.AvailableList.Location = New System.Drawing.Point(6, 36)
        Me.AvailableList.Name = "AvailableList"
        Me.AvailableList.Size = New System.Drawing.Size(141, 212)
        Me.AvailableList.TabIndex = 8
        Me.AvailableList.ValueMember = "Gateway"
        '
        'AcceptButton
        '
        Me.AcceptButton.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.AcceptButton.Location = New System.Drawing.Point(244, 469)
        Me.AcceptButton.Name = "AcceptButton"
        Me.AcceptButton.Size = New System.Drawing.Size(75, 23)
        Me.AcceptButton.TabIndex = 12
        Me.AcceptButton.Text = "Accept"
        Me.AcceptButton.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(156, 75)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(35, 13)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Name"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(42, 101)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Username"
        '
        'NameBox
        '
        Me.NameBox.Location = New System.Drawing.Point(197, 72)
        Me.NameBox.Name = "NameBox"
        Me.NameBox.Size = New System.Drawing.Size(169, 20)
        Me.NameBox.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(44, 127)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Password"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.DeleteServerButton)
        Me.GroupBox1.Controls.Add(Me.AddServerButton)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.ServerComboBox)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.UsernameBox)
        Me.GroupBox1.Controls.Add(Me.NameBox)
        Me.GroupBox1.Controls.Add(Me.ServerBox)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.PortBox)
        Me.GroupBox1.Controls.Add(Me.PasswordBox)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(394, 184)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Server Settings"
        '
        'DeleteServerButton
        '
        Me.DeleteServerButton.Location = New System.Drawing.Point(268, 150)
        Me.DeleteServerButton.Name = "DeleteServerButton"
        Me.DeleteServerButton.Size = New System.Drawing.Size(98, 23)
        Me.DeleteServerButton.TabIndex = 7
        Me.DeleteServerButton.Text = "Delete Server"
        Me.DeleteServerButton.UseVisualStyleBackColor = True
        '
        'AddServerButton
        '
        Me.AddServerButton.Location = New System.Drawing.Point(187, 150)
        Me.AddServerButton.Name = "AddServerButton"
        Me.AddServerButton.Size = New System.Drawing.Size(75, 23)
        Me.AddServerButton.TabIndex = 6
        Me.AddServerButton.Text = "Add Server"
        Me.AddServerButton.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(26, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(71, 13)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "Select Server"
        '
        'ServerComboBox
        '
        Me.ServerComboBox.DisplayMember = "ServerName"
        Me.ServerComboBox.FormattingEnabled = True
        Me.ServerComboBox.Location = New System.Drawing.Point(103, 19)
        Me.ServerComboBox.Name = "ServerComboBox"
        Me.ServerComboBox.Size = New System.Drawing.Size(263, 21)
        Me.ServerComboBox.TabIndex = 0
        Me.ServerComboBox.ValueMember = "ServerName"
        '
        'settings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(418, 508)
        Me.ControlBox = False
        Me.Controls.Add(Me.AcceptButton)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "settings"
        Me.Text = "SynMessage Settings"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PortBox As System.Windows.Forms.TextBox
    Friend WithEvents UsernameBox As System.Windows.Forms.TextBox
    Friend WithEvents ServerBox As System.Windows.Forms.TextBox
    Friend WithEvents PasswordBox As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents AddButton As System.Windows.Forms.Button
    Friend WithEvents RemoveButton As System.Windows.Forms.Button
    Friend WithEvents SelectedList As System.Windows.Forms.ListBox
    Friend WithEvents AvailableList As System.Windows.Forms.ListBox
    Friend WithEvents AcceptButton As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents NameBox As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents DeleteServerButton As System.Windows.Forms.Button
    Friend WithEvents AddServerButton As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ServerComboBox As System.Windows.Forms.ComboBox
End Class
