' Lets the user define a league (a name, optional venues and one or more teams, one per line) and
' saves it as a binary .dat file. Clicking Create first runs OkCheck, then asks for a save path,
' and only then builds an FTLibrary.League from the text boxes and check boxes and serializes it
' with BinaryFormatter. Closing the form brings back MatchListForm.
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary

Public Class CreateLeagueForm

    ''' <summary>
    ''' Runs on every close of this form, so the selection form is shown again however this one is
    ''' dismissed.
    ''' </summary>
    Private Sub CreateLeagueForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

        'show selection form
        MatchListForm.Show()

    End Sub

    Private Sub CreateLeagueForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Icon = My.Resources.LanmeRelIcon
        Me.Text = "Create League File" & GlobalCertificate.TitleExtension

    End Sub

    ''' <summary>
    ''' Checks the name box and then the teams box, stopping at the first empty one and focusing it.
    ''' Text of only spaces is not empty here, so it passes.
    ''' </summary>
    Private Function OkCheck() As Boolean

        If NameTextBox.Text = "" Then

            MessageBox.Show("Please enter a valid League Name.", My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            NameTextBox.Focus()
            Return False

        End If

        If TeamsTextBox.Text = "" Then

            MessageBox.Show("Please enter at least one club.", My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            TeamsTextBox.Focus()
            Return False

        End If

        Return True

    End Function

    Private Sub CreateButton_Click(sender As Object, e As EventArgs) Handles CreateButton.Click

        If OkCheck() Then
            'dialog to allow user to browse for a storage location
            Dim OpenDialog As New SaveFileDialog
            OpenDialog.Title = My.Resources.MessageBoxCaption
            ' The league name is offered as the file name, and DefaultExt adds .dat when the user
            ' types a name without an extension.
            OpenDialog.FileName = NameTextBox.Text
            OpenDialog.DefaultExt = ".dat"
            OpenDialog.Filter = "Data Files|*.dat"

            If OpenDialog.ShowDialog() = DialogResult.OK Then

                Try

                    Dim FTLeague As New FTLibrary.League

                    FTLeague.Name = NameTextBox.Text
                    ' Formatting the current date as yyyyMMdd gives an eight-digit number with
                    ' year, month and day in order, so a league created later gets a larger
                    ' Version.
                    FTLeague.Version = CInt(Format(Now, "yyyyMMdd"))
                    FTLeague.HasReserves = ReservesFlagCheckBox.Checked
                    FTLeague.SubstituteRule = SubstituteFlagCheckBox.Checked
                    FTLeague.ClearUpdates = True

                    If VenuesTextBox.Text <> "" Then

                        ' Lines splits at each line break, CR+LF or the LF that Mono's TextBox types.
                        ' Empty lines are skipped below, but lines holding only spaces are kept as
                        ' names.
                        Dim VenueNames() As String = VenuesTextBox.Lines
                        Dim VenueCount As Integer

                        ' An empty array gives the loop range 0 To -1, so nothing runs.
                        For VenueCount = 0 To VenueNames.Count - 1

                            If VenueNames(VenueCount) <> "" Then
                                FTLeague.Venues.Add(VenueNames(VenueCount))
                            End If

                        Next

                    End If

                    Dim TeamNames() As String = TeamsTextBox.Lines
                    Dim TeamCount As Integer

                    ' Each non-empty line becomes a Team whose reserves flag copies the league's
                    ' check box. If every line is empty, no team is added.
                    For TeamCount = 0 To TeamNames.Count - 1

                        If TeamNames(TeamCount) <> "" Then
                            FTLeague.Teams.Add((New FTLibrary.Team() With {.Name = TeamNames(TeamCount), .HasReserves = ReservesFlagCheckBox.Checked}))
                        End If

                    Next

                    'create file
                    Using StreamFile As New FileStream(OpenDialog.FileName, FileMode.Create)

                        ' FileMode.Create replaces any existing file, and the Using block closes
                        ' the stream even if Serialize throws.
                        Dim StreamFormatter As New BinaryFormatter

                        StreamFormatter.Serialize(StreamFile, FTLeague)
                    End Using

                    MessageBox.Show("League file created successfully.", My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

                Catch ex As Exception

                    ' Any failure while building or writing the league ends up here, and the form
                    ' stays open so the user can try again.
                    MessageBox.Show("Error: Unable to create league." & vbNewLine & ex.Message, My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

                End Try

            End If

        End If

    End Sub

End Class
