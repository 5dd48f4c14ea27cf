' Lets the user choose up to four LanmeRel match files (FootyStat, FootyStat opposition,
' Interchange and Interchange opposition) through file dialogs, each of which writes the chosen
' path into its own text box. OkButton_Click then reads those text boxes and requires at least two
' paths. It loads each non-empty path with LoadMatch into its matching field and checks that the
' match holds data, then calls CombineMatchFiles and closes the form. The four fields are the
' state shared between the OK handler and CombineMatchFiles. Closing the form by OK, Cancel or the
' window's close box always passes through FormClosing, which shows MatchListForm again.
Imports FTLibrary

Public Class CombineForm

#Region "Private Declarations"

    ''' <summary>
    ''' One loaded match per text box. Each field is assigned only in OkButton_Click and only when
    ''' its box is non-empty, so a field is not cleared when its box is later left blank.
    ''' </summary>
    Private _footyStatMatch As Match
    Private _footyStatOppMatch As Match
    Private _interchangeMatch As Match
    Private _interchangeOppMatch As Match

#End Region

#Region "Form Events"

    Private Sub CombineForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Runs on every close, so the match list reappears whether the user combined files or
        ' cancelled.
        MatchListForm.Show()
    End Sub

    Private Sub CombineForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.LanmeRelIcon

        ' TitleExtension's result is appended directly after the fixed caption text, with no
        ' separator added here.
        Me.Text = String.Format("Combine Match Files{0}", GlobalCertificate.TitleExtension())
    End Sub

#End Region

#Region "Main Methods"

    ''' <summary>
    ''' The four browse handlers differ only in the text box they fill. Cancelling the dialog leaves
    ''' that box's existing path unchanged.
    ''' </summary>
    Private Sub FootyStatButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FootyStatButton.Click
        Dim footyStatSelectFileDialog As New OpenFileDialog()

        footyStatSelectFileDialog.DefaultExt = My.Resources.MatchFileExtension
        ' The filter takes the form description|pattern, so the dialog lists only files ending in
        ' the MatchFileExtension resource. DefaultExt adds that extension when the user types a
        ' name without one.
        footyStatSelectFileDialog.Filter = String.Format("LanmeRel Match Files|*{0}", My.Resources.MatchFileExtension)

        With footyStatSelectFileDialog
            If .ShowDialog() = DialogResult.OK Then
                FootyStatTextBox.Text = .FileName
            End If
        End With
    End Sub

    Private Sub FootyStatOppositionButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FootyStatOppositionButton.Click
        Dim footyStatOppositionSelectFileDialog As New OpenFileDialog()

        footyStatOppositionSelectFileDialog.DefaultExt = My.Resources.MatchFileExtension
        footyStatOppositionSelectFileDialog.Filter = String.Format("LanmeRel Match Files|*{0}", My.Resources.MatchFileExtension)

        With footyStatOppositionSelectFileDialog
            If .ShowDialog() = DialogResult.OK Then
                FootyStatOppositionTextBox.Text = .FileName
            End If
        End With
    End Sub

    Private Sub InterchangeButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InterchangeButton.Click
        Dim interchangeSelectFileDialog As New OpenFileDialog()

        interchangeSelectFileDialog.DefaultExt = My.Resources.MatchFileExtension
        interchangeSelectFileDialog.Filter = String.Format("LanmeRel Match Files|*{0}", My.Resources.MatchFileExtension)

        With interchangeSelectFileDialog
            If .ShowDialog() = DialogResult.OK Then
                InterchangeTextBox.Text = .FileName
            End If
        End With
    End Sub

    Private Sub InterchangeOppositionButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InterchangeOppositionButton.Click
        Dim interchangeOppositionSelectFileDialog As New OpenFileDialog()

        interchangeOppositionSelectFileDialog.DefaultExt = My.Resources.MatchFileExtension
        interchangeOppositionSelectFileDialog.Filter = String.Format("LanmeRel Match Files|*{0}", My.Resources.MatchFileExtension)

        With interchangeOppositionSelectFileDialog
            If .ShowDialog() = DialogResult.OK Then
                InterchangeOppositionTextBox.Text = .FileName
            End If
        End With
    End Sub

    Private Sub OkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        Dim numberOfFiles As Integer

        ' Counts non-empty boxes only; a box holding just spaces still counts. For example,
        ' filling FootyStat and Interchange gives 2 and passes the check, while a single filled
        ' box gives 1 and stops with a message.
        numberOfFiles = 0

        If FootyStatTextBox.Text <> "" Then numberOfFiles += 1
        If FootyStatOppositionTextBox.Text <> "" Then numberOfFiles += 1
        If InterchangeTextBox.Text <> "" Then numberOfFiles += 1
        If InterchangeOppositionTextBox.Text <> "" Then numberOfFiles += 1

        'Ensure there is at least two match files selected.
        If numberOfFiles < 2 Then
            MessageBox.Show("Please select at least two match files to combine.",
                My.Resources.MessageBoxCaption,
                MessageBoxButtons.OK,
                MessageBoxIcon.Exclamation,
                MessageBoxDefaultButton.Button1)

            Exit Sub
        End If

        'Ensure the match files are valid.
        If FootyStatTextBox.Text <> "" Then
            ' When LoadMatch returns Nothing, this handler exits without a message of its own and
            ' the form stays open for another choice.
            _footyStatMatch = LoadMatch(FootyStatTextBox.Text)
            If _footyStatMatch Is Nothing Then Exit Sub
            ' FootyStat files need both a started quarter and a stat collection. Or does not
            ' short-circuit, but _footyStatMatch is already known to be non-Nothing at this point.
            If _footyStatMatch.CurrentQuarter = 0 Or _footyStatMatch.StatCollection Is Nothing Then
                MessageBox.Show(String.Format("FootyStat match file does not contain any valid match data.{0}Please select a different match file.", vbCrLf),
                    My.Resources.MessageBoxCaption,
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Exclamation,
                    MessageBoxDefaultButton.Button1)

                Exit Sub
            End If
        End If

        If FootyStatOppositionTextBox.Text <> "" Then
            _footyStatOppMatch = LoadMatch(FootyStatOppositionTextBox.Text)
            If _footyStatOppMatch Is Nothing Then Exit Sub
            If _footyStatOppMatch.CurrentQuarter = 0 Or _footyStatOppMatch.StatCollection Is Nothing Then
                MessageBox.Show(
                    String.Format(
                        "FootyStat Opposition match file does not contain any valid match data.{0}Please select a different match file.", vbCrLf),
                    My.Resources.MessageBoxCaption,
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Exclamation,
                    MessageBoxDefaultButton.Button1)

                Exit Sub
            End If
        End If

        If InterchangeTextBox.Text <> "" Then
            _interchangeMatch = LoadMatch(InterchangeTextBox.Text)
            If _interchangeMatch Is Nothing Then Exit Sub
            ' Interchange files are checked only for a started quarter; no stat collection is
            ' required of them.
            If _interchangeMatch.CurrentQuarter = 0 Then
                MessageBox.Show(String.Format("Interchange match file does not contain any valid match data.{0}Please select a different match file.", vbCrLf),
                    My.Resources.MessageBoxCaption,
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Exclamation,
                    MessageBoxDefaultButton.Button1)

                Exit Sub
            End If
        End If

        If InterchangeOppositionTextBox.Text <> "" Then
            _interchangeOppMatch = LoadMatch(InterchangeOppositionTextBox.Text)
            If _interchangeOppMatch Is Nothing Then Exit Sub
            If _interchangeOppMatch.CurrentQuarter = 0 Then
                MessageBox.Show(String.Format("Interchange Opposition match file does not contain any valid match data.{0}Please select a different match file.", vbCrLf),
                    My.Resources.MessageBoxCaption,
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Exclamation,
                    MessageBoxDefaultButton.Button1)

                Exit Sub
            End If
        End If

        ' Reached only when every filled box loaded a match that passed its check, so the field
        ' for each filled box holds that match.
        CombineMatchFiles()

        ' Closing raises FormClosing, which brings the match list back.
        Me.Close()

    End Sub

    Private Sub CombineMatchFiles()
        Dim match As Match

        match = New Match
    End Sub

    ''' <summary>
    ''' Closes without loading anything; FormClosing still shows the match list again.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.Close()
    End Sub

#End Region

End Class
