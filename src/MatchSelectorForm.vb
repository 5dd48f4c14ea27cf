''' <summary>
''' Lets the user pick one of three match types by clicking its picture box, then opens that type's
''' match form on OK. Load hides and shifts the boxes the license flags rule out and shrinks the
''' form to fit. Each click handler sets _selectedType, unless that license has expired before any
''' quarter has started, then refreshes the images and the OK button. OkButton_Click reads
''' _selectedType to set MyNetworkType and show the chosen form, and FormClosing decides whether to
''' go back to MatchListForm.
''' </summary>
Public Class MatchSelectorForm

#Region "Private Class Variables"

    ''' <summary>
    ''' 0 means nothing chosen yet; 1, 2 and 3 stand for the three picture boxes, and SetImages and
    ''' OkButton_Click both key on these values.
    ''' </summary>
    Private _selectedType As Integer = 0

#End Region

    Private Sub MatchSelectorForm_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' OkButton_Click shows a match form before calling Close, so finding one open here means a
        ' match is starting, and the disconnect and return to the match list are skipped.
        For Each item In Windows.Forms.Application.OpenForms()
            If item.ToString().Contains(".MatchForm") Then
                Exit Sub
            End If
        Next

        Disconnect(True)
        MatchListForm.Show()

    End Sub

    Private Sub MatchSelectorForm_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        Icon = My.Resources.LanmeRelIcon

        Text = String.Format("Match Type{0}", GlobalCertificate.TitleExtension)
        TitleLabel.Text = GlobalMatch.Title

        If (Not GlobalCertificate.TrialFlag And Not GlobalCertificate.FootyEditFlag) Or IsNetworkClient() Then
            'Dont show FootyEdit if not registered and not server; 
            'Dont show FootyEdit if this is a client
            FootyEditPictureBox.Visible = False
            ' Interchange takes FootyStat's old X before FootyStat itself moves left, so this
            ' order matters; each hidden box removes 305 pixels, so all three hidden shrinks the
            ' form by 915.
            InterchangePictureBox.Location = New Point(FootyStatPictureBox.Location.X, InterchangePictureBox.Location.Y)
            FootyStatPictureBox.Location = New Point(FootyEditPictureBox.Location.X, FootyStatPictureBox.Location.Y)
            Width -= 305
        End If

        If Not GlobalCertificate.TrialFlag And Not GlobalCertificate.FootyStatFlag Then
            'Don`t show FootyStat if not registered
            FootyStatPictureBox.Visible = False
            ' FootyStatPictureBox may already sit at FootyEdit's X after the block above, so
            ' Interchange follows it there and the boxes stay packed to the left.
            InterchangePictureBox.Location = New Point(FootyStatPictureBox.Location.X, InterchangePictureBox.Location.Y)
            Width -= 305
        End If

        If Not GlobalCertificate.TrialFlag And Not GlobalCertificate.InterchangeFlag() Then
            'Dont show Interchange if not registered
            InterchangePictureBox.Visible = False
            Width -= 305
        End If

        'Center this form
        Left = (Screen.PrimaryScreen.WorkingArea.Width - Width) / 2
        Top = (Screen.PrimaryScreen.WorkingArea.Height - Height) / 2

    End Sub

    Private Sub FootyEditPictureBox_Click(sender As Object, e As System.EventArgs) Handles FootyEditPictureBox.Click

        ' The expiry block applies only while CurrentQuarter is 0, so an expired license still
        ' allows the pick once a match is under way; on the warning path _selectedType keeps any
        ' earlier choice and OK stays enabled for it.
        If GlobalCertificate.FootyEditIsExpired And GlobalMatch.CurrentQuarter = 0 Then
            MessageBox.Show(String.Format("Your FootyEdit license has now expired.{0}If you have a valid license file, please import this using the License menu at the top of the Match List screen.{0}If you wish to purchase a license, please contact support@matchsoftware.example.", vbNewLine), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        Else
            _selectedType = 1
        End If

        SetImages()

        OkButton.Enabled = _selectedType > 0
        OkButton.Select()

    End Sub

    Private Sub FootyStatPictureBox_Click(sender As Object, e As System.EventArgs) Handles FootyStatPictureBox.Click

        If GlobalCertificate.FootyStatIsExpired And GlobalMatch.CurrentQuarter = 0 Then
            MessageBox.Show(String.Format("Your FootyStat license has now expired.{0}If you have a valid license file, please import this using the License menu at the top of the Match List screen.{0}If you wish to purchase a license, please contact support@matchsoftware.example.", vbNewLine), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        Else
            _selectedType = 2
        End If

        SetImages()

        OkButton.Enabled = _selectedType > 0
        OkButton.Select()

    End Sub

    Private Sub InterchangePictureBox_Click(sender As Object, e As System.EventArgs) Handles InterchangePictureBox.Click

        If GlobalCertificate.InterchangeIsExpired And GlobalMatch.CurrentQuarter = 0 Then
            MessageBox.Show(String.Format("Your Interchange license has now expired.{0}If you have a valid license file, please import this using the License menu at the top of the Match List screen.{0}If you wish to purchase a license, please contact support@matchsoftware.example.", vbNewLine), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        Else
            _selectedType = 3
        End If

        SetImages()

        OkButton.Enabled = _selectedType > 0
        OkButton.Select()

    End Sub

    Private Sub SetImages()

        ' Only the selected box shows its full-colour image; with _selectedType at 0 all three are
        ' greyscale.
        FootyEditPictureBox.Image = If(_selectedType = 1, My.Resources.FootyEdit, My.Resources.FootyEditGreyscale)
        FootyStatPictureBox.Image = If(_selectedType = 2, My.Resources.FootyStat, My.Resources.FootyStatGreyscale)
        InterchangePictureBox.Image = If(_selectedType = 3, My.Resources.Interchange, My.Resources.InterchangeGreyscale)

    End Sub

    Private Sub OkButton_Click(sender As Object, e As System.EventArgs) Handles OkButton.Click

        Select Case _selectedType

            Case 1 'FootyEdit
                ' The form thread fields of the types not chosen are cleared.
                FootyStatFormThread = Nothing
                InterchangeFormThread = Nothing
                MyNetworkType = NetworkType.FootyEdit
                My.Forms.LanmeRel_FootyEdit_MatchForm.Show()
                Close()

            Case 2 'FootyStat
                InterchangeFormThread = Nothing
                MyNetworkType = NetworkType.Server
                ' The InitialiseClient message is sent after MyNetworkType is set to the server
                ' role and before the new form is created and shown.
                SendNetworkMessage(NetworkMessage.InitialiseClient, NetworkType.FootyStatClient)
                FootyStatFormThread = New FootyStat.MatchForm
                FootyStatFormThread.Show()
                Close()

            Case 3 'Interchange
                FootyStatFormThread = Nothing
                MyNetworkType = NetworkType.InterchangeServer
                SendNetworkMessage(NetworkMessage.InitialiseClient, NetworkType.InterchangeClient)
                InterchangeFormThread = New Interchange.MatchForm
                InterchangeFormThread.Show()
                Close()

        End Select

    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click

        ' No match form is open on this path, so FormClosing calls Disconnect(True) and shows
        ' MatchListForm.
        Close()

    End Sub

End Class
