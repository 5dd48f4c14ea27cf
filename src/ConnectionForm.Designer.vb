<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConnectionForm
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
        Me.NewConnectionGroupBox = New System.Windows.Forms.GroupBox()
        Me.PortNumberUpDown = New System.Windows.Forms.NumericUpDown()
        Me.PingNewConnectionButton = New System.Windows.Forms.Button()
        Me.PortNumberLabel = New System.Windows.Forms.Label()
        Me.AddConnectionButton = New System.Windows.Forms.Button()
        Me.ConnectionNameTextBox = New System.Windows.Forms.TextBox()
        Me.ConnectionNameLabel = New System.Windows.Forms.Label()
        Me.IPAddressLabel = New System.Windows.Forms.Label()
        Me.IPAddressTextBox = New System.Windows.Forms.TextBox()
        Me.ConnectionGroupBox = New System.Windows.Forms.GroupBox()
        Me.PingButton = New System.Windows.Forms.Button()
        Me.DeleteButton = New System.Windows.Forms.Button()
        Me.ConnectionListView = New System.Windows.Forms.ListView()
        Me.ConnectionNameColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.IPAddressColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.PortNumberColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ConnectButton = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.NewConnectionGroupBox.SuspendLayout
        CType(Me.PortNumberUpDown,System.ComponentModel.ISupportInitialize).BeginInit
        Me.ConnectionGroupBox.SuspendLayout
        Me.SuspendLayout
        '
        'NewConnectionGroupBox
        '
        Me.NewConnectionGroupBox.Controls.Add(Me.PortNumberUpDown)
        Me.NewConnectionGroupBox.Controls.Add(Me.PingNewConnectionButton)
        Me.NewConnectionGroupBox.Controls.Add(Me.PortNumberLabel)
        Me.NewConnectionGroupBox.Controls.Add(Me.AddConnectionButton)
        Me.NewConnectionGroupBox.Controls.Add(Me.ConnectionNameTextBox)
        Me.NewConnectionGroupBox.Controls.Add(Me.ConnectionNameLabel)
        Me.NewConnectionGroupBox.Controls.Add(Me.IPAddressLabel)
        Me.NewConnectionGroupBox.Controls.Add(Me.IPAddressTextBox)
        Me.NewConnectionGroupBox.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.NewConnectionGroupBox.ForeColor = System.Drawing.Color.Black
        Me.NewConnectionGroupBox.Location = New System.Drawing.Point(10, 8)
        Me.NewConnectionGroupBox.Name = "NewConnectionGroupBox"
        Me.NewConnectionGroupBox.Size = New System.Drawing.Size(200, 245)
        Me.NewConnectionGroupBox.TabIndex = 17
        Me.NewConnectionGroupBox.TabStop = false
        Me.NewConnectionGroupBox.Text = "Add New Connection"
        '
        'PortNumberUpDown
        '
        Me.PortNumberUpDown.Location = New System.Drawing.Point(21, 94)
        Me.PortNumberUpDown.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.PortNumberUpDown.Minimum = New Decimal(New Integer() {80, 0, 0, 0})
        Me.PortNumberUpDown.Name = "PortNumberUpDown"
        Me.PortNumberUpDown.Size = New System.Drawing.Size(100, 22)
        Me.PortNumberUpDown.TabIndex = 23
        Me.PortNumberUpDown.Value = New Decimal(New Integer() {4000, 0, 0, 0})
        '
        'PingNewConnectionButton
        '
        Me.PingNewConnectionButton.Location = New System.Drawing.Point(102, 196)
        Me.PingNewConnectionButton.Name = "PingNewConnectionButton"
        Me.PingNewConnectionButton.Size = New System.Drawing.Size(75, 23)
        Me.PingNewConnectionButton.TabIndex = 21
        Me.PingNewConnectionButton.Text = "Test"
        Me.PingNewConnectionButton.UseVisualStyleBackColor = true
        '
        'PortNumberLabel
        '
        Me.PortNumberLabel.AutoSize = true
        Me.PortNumberLabel.Location = New System.Drawing.Point(18, 78)
        Me.PortNumberLabel.Name = "PortNumberLabel"
        Me.PortNumberLabel.Size = New System.Drawing.Size(75, 13)
        Me.PortNumberLabel.TabIndex = 20
        Me.PortNumberLabel.Text = "Port Number:"
        '
        'AddConnectionButton
        '
        Me.AddConnectionButton.ForeColor = System.Drawing.Color.Black
        Me.AddConnectionButton.Location = New System.Drawing.Point(21, 196)
        Me.AddConnectionButton.Name = "AddConnectionButton"
        Me.AddConnectionButton.Size = New System.Drawing.Size(75, 23)
        Me.AddConnectionButton.TabIndex = 3
        Me.AddConnectionButton.Text = "Add"
        Me.AddConnectionButton.UseVisualStyleBackColor = true
        '
        'ConnectionNameTextBox
        '
        Me.ConnectionNameTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.ConnectionNameTextBox.Location = New System.Drawing.Point(21, 143)
        Me.ConnectionNameTextBox.Name = "ConnectionNameTextBox"
        Me.ConnectionNameTextBox.Size = New System.Drawing.Size(156, 21)
        Me.ConnectionNameTextBox.TabIndex = 2
        Me.ConnectionNameTextBox.Text = "My Connection"
        '
        'ConnectionNameLabel
        '
        Me.ConnectionNameLabel.AutoSize = true
        Me.ConnectionNameLabel.Location = New System.Drawing.Point(18, 127)
        Me.ConnectionNameLabel.Name = "ConnectionNameLabel"
        Me.ConnectionNameLabel.Size = New System.Drawing.Size(102, 13)
        Me.ConnectionNameLabel.TabIndex = 16
        Me.ConnectionNameLabel.Text = "Connection Name:"
        '
        'IPAddressLabel
        '
        Me.IPAddressLabel.AutoSize = true
        Me.IPAddressLabel.Location = New System.Drawing.Point(18, 25)
        Me.IPAddressLabel.Name = "IPAddressLabel"
        Me.IPAddressLabel.Size = New System.Drawing.Size(66, 13)
        Me.IPAddressLabel.TabIndex = 15
        Me.IPAddressLabel.Text = "IP Address: "
        '
        'IPAddressTextBox
        '
        Me.IPAddressTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.IPAddressTextBox.Location = New System.Drawing.Point(21, 41)
        Me.IPAddressTextBox.MaxLength = 15
        Me.IPAddressTextBox.Name = "IPAddressTextBox"
        Me.IPAddressTextBox.Size = New System.Drawing.Size(100, 21)
        Me.IPAddressTextBox.TabIndex = 0
        Me.IPAddressTextBox.Text = "127.0.0.1"
        '
        'ConnectionGroupBox
        '
        Me.ConnectionGroupBox.Controls.Add(Me.PingButton)
        Me.ConnectionGroupBox.Controls.Add(Me.DeleteButton)
        Me.ConnectionGroupBox.Controls.Add(Me.ConnectionListView)
        Me.ConnectionGroupBox.Controls.Add(Me.ConnectButton)
        Me.ConnectionGroupBox.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.ConnectionGroupBox.ForeColor = System.Drawing.Color.Black
        Me.ConnectionGroupBox.Location = New System.Drawing.Point(216, 8)
        Me.ConnectionGroupBox.Name = "ConnectionGroupBox"
        Me.ConnectionGroupBox.Size = New System.Drawing.Size(377, 245)
        Me.ConnectionGroupBox.TabIndex = 18
        Me.ConnectionGroupBox.TabStop = false
        Me.ConnectionGroupBox.Text = "Select Connection"
        '
        'PingButton
        '
        Me.PingButton.Enabled = false
        Me.PingButton.ForeColor = System.Drawing.Color.Black
        Me.PingButton.Location = New System.Drawing.Point(207, 196)
        Me.PingButton.Name = "PingButton"
        Me.PingButton.Size = New System.Drawing.Size(75, 23)
        Me.PingButton.TabIndex = 9
        Me.PingButton.Text = "Test"
        Me.PingButton.UseVisualStyleBackColor = true
        '
        'DeleteButton
        '
        Me.DeleteButton.Enabled = false
        Me.DeleteButton.ForeColor = System.Drawing.Color.Black
        Me.DeleteButton.Location = New System.Drawing.Point(288, 196)
        Me.DeleteButton.Name = "DeleteButton"
        Me.DeleteButton.Size = New System.Drawing.Size(75, 23)
        Me.DeleteButton.TabIndex = 8
        Me.DeleteButton.Text = "Delete"
        Me.DeleteButton.UseVisualStyleBackColor = true
        '
        'ConnectionListView
        '
        Me.ConnectionListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ConnectionNameColumn, Me.IPAddressColumn, Me.PortNumberColumn})
        Me.ConnectionListView.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.ConnectionListView.FullRowSelect = true
        Me.ConnectionListView.Location = New System.Drawing.Point(13, 25)
        Me.ConnectionListView.MultiSelect = false
        Me.ConnectionListView.Name = "ConnectionListView"
        Me.ConnectionListView.Size = New System.Drawing.Size(350, 165)
        Me.ConnectionListView.TabIndex = 5
        Me.ConnectionListView.UseCompatibleStateImageBehavior = false
        Me.ConnectionListView.View = System.Windows.Forms.View.Details
        '
        'ConnectionNameColumn
        '
        Me.ConnectionNameColumn.Text = "Connection Name"
        Me.ConnectionNameColumn.Width = 140
        '
        'IPAddressColumn
        '
        Me.IPAddressColumn.Text = "IP Address"
        Me.IPAddressColumn.Width = 100
        '
        'PortNumberColumn
        '
        Me.PortNumberColumn.Text = "Port Number"
        Me.PortNumberColumn.Width = 80
        '
        'ConnectButton
        '
        Me.ConnectButton.Enabled = false
        Me.ConnectButton.ForeColor = System.Drawing.Color.Black
        Me.ConnectButton.Location = New System.Drawing.Point(126, 196)
        Me.ConnectButton.Name = "ConnectButton"
        Me.ConnectButton.Size = New System.Drawing.Size(75, 23)
        Me.ConnectButton.TabIndex = 6
        Me.ConnectButton.Text = "Connect"
        Me.ConnectButton.UseVisualStyleBackColor = true
        '
        'Cancel_Button
        '
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Cancel_Button.Location = New System.Drawing.Point(518, 259)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(75, 23)
        Me.Cancel_Button.TabIndex = 19
        Me.Cancel_Button.Text = "Cancel"
        Me.Cancel_Button.UseVisualStyleBackColor = true
        '
        'ConnectionForm
        '
        Me.AcceptButton = Me.ConnectButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(602, 291)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.NewConnectionGroupBox)
        Me.Controls.Add(Me.ConnectionGroupBox)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "ConnectionForm"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ConnectionForm"
        Me.NewConnectionGroupBox.ResumeLayout(false)
        Me.NewConnectionGroupBox.PerformLayout
        CType(Me.PortNumberUpDown,System.ComponentModel.ISupportInitialize).EndInit
        Me.ConnectionGroupBox.ResumeLayout(false)
        Me.ResumeLayout(false)

End Sub
    Private WithEvents IPAddressColumn As System.Windows.Forms.ColumnHeader
    Private WithEvents PortNumberColumn As System.Windows.Forms.ColumnHeader
    Private WithEvents ConnectionNameColumn As System.Windows.Forms.ColumnHeader
    Private WithEvents Cancel_Button As System.Windows.Forms.Button
    Private WithEvents PingNewConnectionButton As System.Windows.Forms.Button
    Private WithEvents NewConnectionGroupBox As System.Windows.Forms.GroupBox
    Private WithEvents PortNumberLabel As System.Windows.Forms.Label
    Private WithEvents AddConnectionButton As System.Windows.Forms.Button
    Private WithEvents ConnectionNameTextBox As System.Windows.Forms.TextBox
    Private WithEvents ConnectionNameLabel As System.Windows.Forms.Label
    Private WithEvents IPAddressLabel As System.Windows.Forms.Label
    Private WithEvents IPAddressTextBox As System.Windows.Forms.TextBox
    Private WithEvents ConnectionGroupBox As System.Windows.Forms.GroupBox
    Private WithEvents DeleteButton As System.Windows.Forms.Button
    Private WithEvents ConnectionListView As System.Windows.Forms.ListView
    Private WithEvents ConnectButton As System.Windows.Forms.Button
    Friend WithEvents PortNumberUpDown As System.Windows.Forms.NumericUpDown
    Private WithEvents PingButton As System.Windows.Forms.Button
End Class
