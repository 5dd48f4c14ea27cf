' Lets the user keep a list of saved server connections and pick one to connect to or test. The
' list view is filled from GlobalSettings.Connections in collection order, and adding or deleting
' changes the collection, saves settings and updates the view in step. Because of this, a row's
' index in the list view is also its index in GlobalSettings.Connections, and connecting and
' deleting depend on that match. Connecting hands the chosen entry to NetworkClient; pinging
' checks whether a host answers.
Imports FTLibrary

Public Class ConnectionForm
    Private Sub ConnectionForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.LanmeRelIcon
        Me.Text = String.Format("Connect to Server{0}", GlobalCertificate.TitleExtension)
        ResetNewConnectionFields()
        ' Clearing first stops rows from being duplicated if the form loads again, so each row
        ' lines up with one saved connection.
        ConnectionListView.Items.Clear()
        Try
            For Each savedConnection As Connection In GlobalSettings.Connections
                ConnectionListView.Items.Add(New ListViewItem(New String() {savedConnection.Name, savedConnection.IPAddress, savedConnection.PortNumber}))
            Next
        Catch ex As Exception
            ' If an entry fails partway through, the rows already added stay, and the rest of the
            ' collection is left out of the view.
            MessageBox.Show("Error: Unable to load connections." & vbCrLf & ex.Message, My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the new-connection fields with defaults after loading and after each successful add.
    ''' </summary>
    Private Sub ResetNewConnectionFields()
        IPAddressTextBox.Text = "127.0.0.1"
        PortNumberUpDown.Value = 4000
        ConnectionNameTextBox.Text = "My Connection"
    End Sub
    Private Sub AddConnectionButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddConnectionButton.Click
        If Not IsValidIPAddress(IPAddressTextBox.Text) Then
            MessageBox.Show("Please enter a valid IP Address.", My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' The up-down holds a Decimal, so it is converted for the Connection constructor. The
        ' settings are changed and saved before the row is added, so the list view and the
        ' collection stay in the same order.
        GlobalSettings.Connections.Add(New Connection(ConnectionNameTextBox.Text, IPAddressTextBox.Text, Convert.ToInt32(PortNumberUpDown.Value)))
        SaveSettings()
        ConnectionListView.Items.Add(New ListViewItem(New String() {ConnectionNameTextBox.Text, IPAddressTextBox.Text, PortNumberUpDown.Value}))
        ResetNewConnectionFields()
    End Sub
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.Close()
    End Sub
    Private Sub DeleteButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteButton.Click
        DeleteConnection()
    End Sub
    Private Sub DeleteConnection()
        ' Does nothing unless exactly one row is selected, because the row's index is used to find
        ' the saved connection.
        If Not ConnectionListView.SelectedItems.Count = 1 Then Exit Sub
        ' Button2 makes Cancel the default, so pressing Enter does not delete by accident.
        Dim delete As DialogResult = MessageBox.Show("Are you sure you want to remove this connection?", My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If delete = Windows.Forms.DialogResult.OK Then
            ' The index is read while the row is still selected. It removes the matching entry
            ' from the collection before the row itself is removed.
            GlobalSettings.Connections.RemoveAt(ConnectionListView.SelectedItems.Item(0).Index)
            SaveSettings()
            ConnectionListView.SelectedItems.Item(0).Remove()
        End If
    End Sub
    Private Sub ConnectionListView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ConnectionListView.DoubleClick
        Connect()
    End Sub
    Private Sub ConnectionListView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ConnectionListView.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                Connect()
            Case Keys.Delete
                DeleteConnection()
        End Select
    End Sub
    Private Sub ConnectionListView_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConnectionListView.SelectedIndexChanged
        ' These actions need exactly one selected row, so the buttons are disabled when nothing is
        ' selected or several rows are.
        ConnectButton.Enabled = ConnectionListView.SelectedItems.Count = 1
        PingButton.Enabled = ConnectionListView.SelectedItems.Count = 1
        DeleteButton.Enabled = ConnectionListView.SelectedItems.Count = 1
    End Sub
    Private Sub ConnectButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConnectButton.Click
        Connect()
    End Sub
    Private Sub Connect()
        If ConnectionListView.SelectedItems.Count = 1 Then
            ' Uses the selected row's index to find the saved connection, which relies on the list
            ' view order matching GlobalSettings.Connections.
            NetworkClient.ServerConnection = GlobalSettings.Connections(ConnectionListView.SelectedItems.Item(0).Index)
            NetworkClient.ConnectToServer(False)
        End If
    End Sub
    Private Sub PingNewConnectionButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PingNewConnectionButton.Click
        If Not IsValidIPAddress(IPAddressTextBox.Text) Then
            MessageBox.Show("Please enter a valid IP Address.", My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        PingConnection(IPAddressTextBox.Text, PortNumberUpDown.Value)
    End Sub
    Private Sub PingButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PingButton.Click
        If ConnectionListView.SelectedItems.Count = 1 Then
            ' The IP address and port are read from the row's sub-items by column index instead of
            ' from the saved collection.
            PingConnection(ConnectionListView.SelectedItems.Item(0).SubItems(IPAddressColumn.Index).Text, ConnectionListView.SelectedItems.Item(0).SubItems(PortNumberColumn.Index).Text)
        End If
    End Sub
    Private Sub PingConnection(ByVal ip As String, ByVal port As String)
        ' My.Computer.Network.Ping returns True when the host answers an ICMP echo request.
        If My.Computer.Network.Ping(ip) Then
            MessageBox.Show("Test connection successful.", My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("Test connection failed.", My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub
End Class
