' Plays a video in an embedded media player, either so the user can pick a quarter's start point
' or to show a timed clip. When ShowStartTime is set, the full player controls and a button are
' shown. Clicking that button stores the video path and the current position, passed through
' CalcSeconds, into GlobalMatch for CurrentQuarter. Otherwise the controls are hidden and a timer
' closes the form after EndTime - StartTime ticks. Closing the form stops the timer and the player
' before releasing them.
Namespace FootyEdit
Public Class VideoPreviewForm

    Public Property ShowStartTime As Boolean
    Public Property CurrentQuarter As Integer
    Public Property VideoLocation As String
    Public Property StartTime As Integer
    Public Property EndTime As Integer
    Private _time As Integer

    Private Sub VideoPreviewForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        PreviewTimer.Stop()

        MainMediaPlayer.Ctlcontrols.stop()
        MainMediaPlayer.close()
        MainMediaPlayer.Dispose()

        Me.Dispose()
    End Sub

    Private Sub VideoPreview_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Icon = My.Resources.LanmeRelIcon
        Me.Text = String.Format("Video Preview{0}", GlobalCertificate.TitleExtension)

        ' _time counts timer ticks since the form loaded.
        _time = 0
        MainMediaPlayer.URL = VideoLocation
        ' Only StartTime seeks the player; EndTime is used solely to work out how many ticks to
        ' wait.
        MainMediaPlayer.Ctlcontrols.currentPosition = StartTime

        If ShowStartTime Then
            MainMediaPlayer.uiMode = "full"
            StartTimeButton.Visible = True
        Else
            MainMediaPlayer.uiMode = "none"
            StartTimeButton.Visible = False
            PreviewTimer.Start()
        End If
    End Sub

    Private Sub VideoPreview_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Keeps the button 20 pixels from the right edge and 45 from the bottom of the form's
        ' outer size.
        StartTimeButton.Location = New Point(Me.Width - 20 - StartTimeButton.Width, Me.Height - 45 - StartTimeButton.Height)
    End Sub

    Private Sub StartTimeButton_Click(sender As Object, e As EventArgs) Handles StartTimeButton.Click
        GlobalMatch.Quarter(CurrentQuarter).VideoLocation = VideoLocation

        Dim s As String = MainMediaPlayer.Ctlcontrols.currentPositionString
        GlobalMatch.Quarter(CurrentQuarter).VideoStartTime = CalcSeconds(s)

        MessageBox.Show(String.Format("Video settings successfully set for Quarter {0}.", CurrentQuarter),
            My.Resources.MessageBoxCaption,
             MessageBoxButtons.OK,
             MessageBoxIcon.Information,
             MessageBoxDefaultButton.Button1)

        DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub PreviewTimer_Tick(sender As Object, e As EventArgs) Handles PreviewTimer.Tick
        _time += 1
        ' With StartTime 30 and EndTime 40, the form closes on the tenth tick. The test is exact
        ' equality, so if the difference is zero or negative, _time never matches it and the timer
        ' never closes the form.
        If _time = (EndTime - StartTime) Then
            Me.Close()
        End If
    End Sub

End Class
End Namespace
