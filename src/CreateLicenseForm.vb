' Collects license settings, checks them, builds an FTLibrary.Certificate and writes it with a
' BinaryFormatter to a .dat file the user picks, then queues a notification mail and starts
' MailWorker to send it. The trial checkbox decides both which inputs are shown and which values
' are written. In trial mode the three product combo boxes are hidden, skipped by OkCheck and
' replaced by type 2 with the expiry flag set. When activation is required,
' License.LicenseModule.Create must succeed before any file is written. Every close of the form
' shows MatchListForm again.
Imports System.Runtime.Serialization.Formatters
Imports Binary = System.Runtime.Serialization.Formatters.Binary
Imports System.IO

Public Class CreateLicenseForm

#Region " Form Items"

    ''' <summary>
    ''' Runs on every close, whether from Cancel or from the Close after a successful save, so
    ''' MatchListForm always comes back.
    ''' </summary>
    Private Sub CreateLicenseForm_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        MatchListForm.Show()

    End Sub

    Private Sub CreateLicenseForm_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load

        Icon = My.Resources.LanmeRelIcon
        Text = "Create License File" & GlobalCertificate.TitleExtension()
        ' The default expiry is 14 days from today in day/month/year form. OkButton_Click copies
        ' this text unchanged into ExpiryDate, so whatever the user types is what gets stored.
        DateComboBox.Text = Format(Now.AddDays(14), "dd/MM/yyyy")

    End Sub

#End Region
    
    ''' <summary>
    ''' Stops at the first failing check, shows a message, focuses the offending control and returns
    ''' False. The club name is checked first. Only a completely empty name is rejected, so a name
    ''' of just spaces passes.
    ''' </summary>
    Private Function OkCheck() As Boolean

        ' Make sure the setting are valid
        If LicenseClubNameTextBox.Text = "" Then
            MessageBox.Show("Please enter a valid Club Name.", My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            LicenseClubNameTextBox.Focus()
            Return (False)
        ElseIf Not LicenseTrialCheckBox.Checked Then
            If LicenseFootyEditComboBox.SelectedItem Is Nothing Then
                MessageBox.Show("Please select a license type for FootyEdit", My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                LicenseFootyEditComboBox.Focus()
                Return (False)
            ElseIf LicenseFootyStatComboBox.SelectedItem Is Nothing Then
                MessageBox.Show("Please select a license type for FootyStat", My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                LicenseFootyStatComboBox.Focus()
                Return (False)
            ElseIf LicenseInterchangeComboBox.SelectedItem Is Nothing Then
                MessageBox.Show("Please select a license type for Interchange", My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                LicenseInterchangeComboBox.Focus()
                Return (False)
            End If
        End If

        Return (True)

    End Function

    Private Sub OkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click

        ' Nothing is asked or written unless validation passes.
        If OkCheck() Then

            Dim SaveFileDialog As New SaveFileDialog
            With SaveFileDialog
                .Title = My.Resources.MessageBoxCaption
                .FileName = "LanmeRel License"
                .DefaultExt = ".dat"
                .Filter = "Data Files|*.dat"
            End With
            ' Try to create and save the license file.
            If SaveFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                Try

                    ' Create the license
                    Dim certificate As New FTLibrary.Certificate

                    certificate.ClubName = LicenseClubNameTextBox.Text
                    certificate.TrialFlag = LicenseTrialCheckBox.Checked
                    certificate.ActivationRequiredFlag = ActivationCheckBox.Checked
                    certificate.ExpiryDate = DateComboBox.Text
                    ' FootyEdit maps index 0 to 0 and any other index to 2, so index 1 gives 2.
                    ' FootyStat and Interchange below store the selected index directly. Trial
                    ' mode forces all three to 2.
                    certificate.FootyEditType = If(LicenseTrialCheckBox.Checked, 2, If(LicenseFootyEditComboBox.SelectedIndex = 0, 0, 2))
                    ' In trial mode every product's expiry flag is forced True, whatever the
                    ' hidden checkboxes say.
                    certificate.FootyEditExpiryFlag = If(LicenseTrialCheckBox.Checked, True, LicenseFootyEditExpiresCheckBox.Checked)
                    certificate.FootyStatType = If(LicenseTrialCheckBox.Checked, 2, LicenseFootyStatComboBox.SelectedIndex)
                    certificate.FootyStatExpiryFlag = If(LicenseTrialCheckBox.Checked, True, LicenseFootyStatExpiresCheckBox.Checked)
                    certificate.InterchangeType = If(LicenseTrialCheckBox.Checked, 2, LicenseInterchangeComboBox.SelectedIndex)
                    certificate.InterchangeExpiryFlag = If(LicenseTrialCheckBox.Checked, True, LicenseInterchangeExpiresCheckBox.Checked)
                    ' Set the activation count
                    If certificate.ActivationRequiredFlag Then
                        ' Passes the certificate's UniqueID, the up-down value converted to Int32
                        ' and the club name. On a False result the handler returns before the file
                        ' is created, shows no message here and leaves the form open.
                        If Not License.LicenseModule.Create(certificate.UniqueID, Convert.ToInt32(ActivationUpDown.Value), LicenseClubNameTextBox.Text) Then
                            Exit Sub
                        End If

                    End If
                    ' Create a filestream that will receive the serialized object
                    Dim myFileStream As New FileStream(SaveFileDialog.FileName, FileMode.Create)

                    ' Create a BinaryFormatter
                    Dim myBinaryFormatter As New Binary.BinaryFormatter

                    ' Save the certificate and close the filestream
                    myBinaryFormatter.Serialize(myFileStream, certificate)
                    ' Closing the stream after Serialize makes sure the certificate bytes reach
                    ' the file before the mail step.
                    myFileStream.Close()

                    ' Notify the developer
                    Dim mailitem As New FTLibrary.MailItem
                    With mailitem
                        .Subject = "LanmeRel - License Created"
                        ' Placeholders {8}, {10} and {12} become " - Expires" only when the
                        ' matching expiry flag is True. For example, a trial license shows " -
                        ' Expires" after all three products.
                        .Body = String.Format("<font face='Tahoma'><small><strong>Created: </strong>{0}<br/><strong>Software Version: </strong>{1}<br/><br/><strong>Unique ID: </strong>{2}<br/><strong>Club Name: </strong>{3}<br/><strong>Trial: </strong>{4}<br/><strong>Activation Required: </strong>{5}<br/><strong>Expiry Date: </strong>{6}<br/><strong>FootyEdit: </strong>{7}{8}<br/><strong>FootyStat: </strong>{9}{10}<br/><strong>Interchange: </strong>{11}{12}</small></font>",
                                               Now.ToString, _
                                               My.Application.Info.Version.ToString, _
                                               certificate.UniqueID, _
                                               certificate.ClubName, _
                                               certificate.TrialFlag.ToString, _
                                               certificate.ActivationRequiredFlag.ToString, _
                                               certificate.ExpiryDate, _
                                               certificate.FootyEditLicense(), _
                                               If(certificate.FootyEditExpiryFlag, " - Expires", ""), _
                                               certificate.FootyStatLicense(), _
                                               If(certificate.FootyStatExpiryFlag, " - Expires", ""), _
                                               certificate.InterchangeLicense(), _
                                               If(certificate.InterchangeExpiryFlag, " - Expires", ""))
                    End With
                    ' The mail goes into the shared GlobalSettings.MailQueue, and MailWorker sends
                    ' it in the background, so the success message below does not wait for
                    ' delivery.
                    GlobalSettings.MailQueue.Add(mailitem)
                    MailWorker.RunWorkerAsync()

                    MessageBox.Show("License file created successfully.", My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                    ' Closing here triggers FormClosing, which shows MatchListForm again.
                    Close()

                Catch ex As Exception
                    ' Catches failures from activation creation, file writing, serialization and
                    ' mail queueing alike, then shows ex.Message. The form stays open so the user
                    ' can try again.
                    MessageBox.Show("Error: Unable to create license." & vbNewLine & ex.Message, My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                End Try
            End If
        End If

    End Sub

    ''' <summary>
    ''' Closing raises FormClosing, which returns the user to MatchListForm.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click

        Close()

    End Sub

    ''' <summary>
    ''' Shows or hides all nine product controls together. Turning trial off shows the expires
    ''' checkboxes even when index 0 is selected, until the next selection change hides them.
    ''' </summary>
    Private Sub LicenseTrialCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles LicenseTrialCheckBox.CheckedChanged

        LicenseFootyEditLabel.Visible = Not LicenseTrialCheckBox.Checked
        LicenseFootyEditComboBox.Visible = Not LicenseTrialCheckBox.Checked
        LicenseFootyEditExpiresCheckBox.Visible = Not LicenseTrialCheckBox.Checked
        LicenseFootyStatLabel.Visible = Not LicenseTrialCheckBox.Checked
        LicenseFootyStatComboBox.Visible = Not LicenseTrialCheckBox.Checked
        LicenseFootyStatExpiresCheckBox.Visible = Not LicenseTrialCheckBox.Checked
        LicenseInterchangeLabel.Visible = Not LicenseTrialCheckBox.Checked
        LicenseInterchangeComboBox.Visible = Not LicenseTrialCheckBox.Checked
        LicenseInterchangeExpiresCheckBox.Visible = Not LicenseTrialCheckBox.Checked

    End Sub

    Private Sub LicenseFootyEditComboBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LicenseFootyEditComboBox.SelectedIndexChanged

        ' The expires option is shown only for an index above 0. Index 0, or -1 with nothing
        ' selected, hides it.
        LicenseFootyEditExpiresCheckBox.Visible = (LicenseFootyEditComboBox.SelectedIndex > 0)

    End Sub

    Private Sub LicenseFootyStatComboBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LicenseFootyStatComboBox.SelectedIndexChanged

        ' Follows the same index rule as FootyEdit above.
        LicenseFootyStatExpiresCheckBox.Visible = (LicenseFootyStatComboBox.SelectedIndex > 0)

    End Sub

    Private Sub LicenseInterchangeComboBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LicenseInterchangeComboBox.SelectedIndexChanged

        ' Follows the same index rule for Interchange. A hidden checkbox can still be checked, and
        ' its value is written when trial is off.
        LicenseInterchangeExpiresCheckBox.Visible = (LicenseInterchangeComboBox.SelectedIndex > 0)

    End Sub

End Class
