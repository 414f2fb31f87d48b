<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class contacts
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.AddButton = New System.Windows.Forms.Button()
        Me.AddNetworkBox = New System.Windows.Forms.ComboBox()
        Me.AddNumberBox = New System.Windows.Forms.TextBox()
        Me.AddNameBox = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RemoveButton = New System.Windows.Forms.Button()
        Me.RemoveNetworkBox = New System.Windows.Forms.TextBox()
        Me.RemoveNumberBox = New System.Windows.Forms.TextBox()
        Me.RemoveNameBox = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ContactList = New System.Windows.Forms.ListBox()
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.SplitContainer1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(326, 132)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Add Contact"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 16)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.AddButton)
        Me.SplitContainer1.Panel2.Controls.Add(Me.AddNetworkBox)
        Me.SplitContainer1.Panel2.Controls.Add(Me.AddNumberBox)
        Me.SplitContainer1.Panel2.Controls.Add(Me.AddNameBox)
        Me.SplitContainer1.Size = New System.Drawing.Size(320, 113)
        Me.SplitContainer1.SplitterDistance = 128
        Me.SplitContainer1.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(41, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(84, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Contact Number"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(38, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(87, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Contact Network"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(50, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Contact Name"
        '
        'AddButton
        '
        Me.AddButton.Location = New System.Drawing.Point(110, 82)
        Me.AddButton.Name = "AddButton"
        Me.AddButton.Size = New System.Drawing.Size(75, 23)
        Me.AddButton.TabIndex = 3
        Me.AddButton.Text = "Add Contact"
        Me.AddButton.UseVisualStyleBackColor = True
        '
        'AddNetworkBox
        '
        Me.AddNetworkBox.DisplayMember = "Name"
        Me.AddNetworkBox.FormattingEnabled = True
        Me.AddNetworkBox.Location = New System.Drawing.Point(3, 55)
        Me.AddNetworkBox.Name = "AddNetworkBox"
        Me.AddNetworkBox.Size = New System.Drawing.Size(182, 21)
        Me.AddNetworkBox.TabIndex = 2
        Me.AddNetworkBox.ValueMember = "Gateway"
        '
        'AddNumberBox
        '
        Me.AddNumberBox.Location = New System.Drawing.Point(3, 29)
        Me.AddNumberBox.Name = "AddNumberBox"
        Me.AddNumberBox.Size = New System.Drawing.Size(182, 20)
        Me.AddNumberBox.TabIndex = 1
        '
        'AddNameBox
        '
        Me.AddNameBox.Location = New System.Drawing.Point(3, 3)
        Me.AddNameBox.Name = "AddNameBox"
        Me.AddNameBox.Size = New System.Drawing.Size(182, 20)
        Me.AddNameBox.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RemoveButton)
        Me.GroupBox2.Controls.Add(Me.RemoveNetworkBox)
        Me.GroupBox2.Controls.Add(Me.RemoveNumberBox)
        Me.GroupBox2.Controls.Add(Me.RemoveNameBox)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.ContactList)
        Me.GroupBox2.Location = New System.Drawing.Point(15, 150)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(323, 173)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Remove Contact"
        '
        'RemoveButton
        '
        Me.RemoveButton.Location = New System.Drawing.Point(219, 139)
        Me.RemoveButton.Name = "RemoveButton"
        Me.RemoveButton.Size = New System.Drawing.Size(98, 23)
        Me.RemoveButton.TabIndex = 5
        Me.RemoveButton.Text = "Remove Contact"
        Me.RemoveButton.UseVisualStyleBackColor = True
        '
        'RemoveNetworkBox
        '
        Me.RemoveNetworkBox.Location = New System.Drawing.Point(135, 113)
        Me.RemoveNetworkBox.Name = "RemoveNetworkBox"
        Me.RemoveNetworkBox.ReadOnly = True
        Me.RemoveNetworkBox.Size = New System.Drawing.Size(182, 20)
        Me.RemoveNetworkBox.TabIndex = 9
        '
        'RemoveNumberBox
        '
        Me.RemoveNumberBox.Location = New System.Drawing.Point(135, 74)
        Me.RemoveNumberBox.Name = "RemoveNumberBox"
        Me.RemoveNumberBox.ReadOnly = True
        Me.RemoveNumberBox.Size = New System.Drawing.Size(182, 20)
        Me.RemoveNumberBox.TabIndex = 8
        '
        'RemoveNameBox
        '
        Me.RemoveNameBox.Location = New System.Drawing.Point(135, 35)
        Me.RemoveNameBox.Name = "RemoveNameBox"
        Me.RemoveNameBox.ReadOnly = True
        Me.RemoveNameBox.Size = New System.Drawing.Size(182, 20)
        Me.RemoveNameBox.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(132, 19)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(75, 13)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Contact Name"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(132, 58)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(84, 13)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Contact Number"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(132, 97)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(87, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Contact Network"
        '
        'ContactList
        '
        Me.ContactList.DisplayMember = "Name"
        Me.ContactList.FormattingEnabled = True
        Me.ContactList.Location = New System.Drawing.Point(6, 19)
        Me.ContactList.Name = "ContactList"
        Me.ContactList.Size = New System.Drawing.Size(120, 121)
        Me.ContactList.TabIndex = 4
        '
        'CloseButton
        '
        Me.CloseButton.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.CloseButton.Location = New System.Drawing.Point(257, 332)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(75, 23)
        Me.CloseButton.TabIndex = 6
        Me.CloseButton.Text = "Close"
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'contacts
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(352, 367)
        Me.ControlBox = False
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "contacts"
        Me.Text = "SynMessage Contacts"
        Me.GroupBox1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents AddButton As System.Windows.Forms.Button
    Friend WithEvents AddNetworkBox As System.Windows.Forms.ComboBox
    Friend WithEvents AddNumberBox As System.Windows.Forms.TextBox
    Friend WithEvents AddNameBox As System.Windows.Forms.TextBox
    Friend WithEvents RemoveButton As System.Windows.Forms.Button
    Friend WithEvents RemoveNetworkBox As System.Windows.Forms.TextBox
    Friend WithEvents RemoveNumberBox As System.Windows.Forms.TextBox
    Friend WithEvents RemoveNameBox As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ContactList As System.Windows.Forms.ListBox
    Friend WithEvents CloseButton As System.Windows.Forms.Button
End Class
