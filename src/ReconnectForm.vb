' Counts down from ten, one step per timer tick, keeping the count label centred and showing the
' attempt number. At zero it stops the timer, logs the attempt and asks the network client module
' to reconnect. Load resets both counters before starting the timer, and closing stops the timer
' so no tick runs after the form is gone.
Imports LanmeRel.NetworkClient

Public Class ReconnectForm

    Private _count As Integer = 10
    Private _number As Integer = 1

    Private Sub ReconnectForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ReconnectTimer.Stop()
    End Sub

    Private Sub ReconnectForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Icon = My.Resources.LanmeRelIcon
        Text = "Attempting Reconnect..."
        _count = 10
        CountLabel.Text = _count
        CountLabel.Left = (Width - CountLabel.Width) / 2

        _number = 1
        NumberLabel.Text = "Attempt Number: " & _number

        ReconnectTimer.Start()
    End Sub


    Private Sub ReconnectTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReconnectTimer.Tick
        _count = _count - 1
        CountLabel.Text = _count

        CountLabel.Left = (Width - CountLabel.Width) / 2


        NumberLabel.Text = "Attempt Number: " & _number

        If (_count = 0) Then
            ' Set to 11 so that, if the timer is started again, the first tick's decrement shows
            ' 10.
            _count = 11
            _number = _number + 1
            ReconnectTimer.Stop()
            LogMessage(45, "Attempting Automatic Reconnect")
            NetworkClientModule.ConnectToServer(True)
        End If

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.Close()
    End Sub


End Class
