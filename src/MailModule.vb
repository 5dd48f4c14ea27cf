Imports System.Net.Mail
Imports FTLibrary
Imports System.ComponentModel

Module MailModule

    ''' <summary>
    ''' Declared WithEvents so the DoWork handler below can bind to it through a Handles clause; the
    ''' whole module shares this one worker.
    ''' </summary>
    Private WithEvents _mailWorker As New BackgroundWorker

    ''' <summary>
    ''' Exposes the shared worker so other code can start a queue flush with RunWorkerAsync or check
    ''' IsBusy before starting another.
    ''' </summary>
    Public ReadOnly Property MailWorker As BackgroundWorker
        Get
            Return _mailWorker
        End Get
    End Property

    ''' <summary>
    ''' Runs on a thread-pool thread once the worker is started, so the queue flush and its network
    ''' calls stay off the UI thread.
    ''' </summary>
    Private Sub _mailWorker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles _mailWorker.DoWork
        SendMailQueue()
    End Sub

    ''' <summary>
    ''' Builds the HTML report from the global certificate, a fresh diagnostics snapshot and the
    ''' primary screen size. Each field starts with a line break so the sections stack. When
    ''' newVersion is True, a Previous Version line taken from globalSettings.CurrentVersion is
    ''' placed before the certificate block.
    ''' </summary>
    Public Function GetMailBody(ByVal newVersion As Boolean) As String
        'CERTIFICATE DATA
        Dim certificateString As String = ""
        certificateString &= String.Format("<br/><strong>Unique ID: </strong>{0}", globalCertificate.UniqueID)
        certificateString &= String.Format("<br/><strong>Club Name: </strong>{0}", globalCertificate.ClubName)
        certificateString &= String.Format("<br/><strong>Trial: </strong>{0}", globalCertificate.TrialFlag.ToString)
        certificateString &= String.Format("<br/><strong>Expiry Date: </strong>{0}", globalCertificate.ExpiryDate)
        ' The " - Expires" suffix is added only when the matching expiry flag is set; otherwise
        ' the license value stands alone.
        certificateString &= String.Format("<br/><strong>FootyEdit: </strong>{0}{1}", globalCertificate.FootyEditLicense, If(globalCertificate.FootyEditExpiryFlag, " - Expires", ""))
        certificateString &= String.Format("<br/><strong>FootyStat: </strong>{0}{1}", globalCertificate.FootyStatLicense, If(globalCertificate.FootyStatExpiryFlag, " - Expires", ""))
        certificateString &= String.Format("<br/><strong>Interchange: </strong>{0}{1}", globalCertificate.InterchangeLicense, If(globalCertificate.InterchangeExpiryFlag, " - Expires", ""))

        'DIAGNOSTICS DATA
        Dim diagnosticsString As String = ""
        Dim diagnostics As New FTLibrary.Diagnostics
        diagnosticsString &= String.Format("<br/><strong>Application Directory: </strong>{0}", diagnostics.ApplicationDirectory)
        diagnosticsString &= String.Format("<br/><strong>Data Directory: </strong>{0}", diagnostics.DataDirectory)
        diagnosticsString &= String.Format("<br/><strong>Operating System: </strong>{0} [{1}]", diagnostics.OSName, diagnostics.OSVersion)
        diagnosticsString &= String.Format("<br/><strong>Username: </strong>{0}", diagnostics.UserName)
        diagnosticsString &= String.Format("<br/><strong>Administrator: </strong>{0}", diagnostics.IsAdministrator)
        diagnosticsString &= String.Format("<br/><strong>Region Code: </strong>{0}", diagnostics.RegionCode)
        diagnosticsString &= String.Format("<br/><strong>IP Address: </strong>{0}", diagnostics.IPAddress)
        ' Reads the primary screen's bounds, giving text such as 1920x1080.
        diagnosticsString &= String.Format("<br/><strong>Screen Resolution: </strong>{0}x{1}", System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width, System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height)

        'BODY TEXT
        Return String.Format("<font face='Tahoma'><small><strong>{0}: </strong>{1}<br/><strong>{2}: </strong>{3}<br/>{4}{5}<br/>{6}</small></font>", "Generated", Now.ToString, "Software Version", My.Application.Info.Version.ToString, If(newVersion = True, String.Format("<strong>Previous Version: </strong>{0}<br/>", globalSettings.CurrentVersion), ""), certificateString, diagnosticsString)
    End Function

    ''' <summary>
    ''' Returns True only when the message was actually sent. When offline, it queues the item and
    ''' returns False; when an exception is thrown, it logs it, drops the item and returns False.
    ''' Settings are saved on every path.
    ''' </summary>
    Public Function SendMail(ByVal mail As MailItem, Optional ByVal attachment As Attachment = Nothing) As Boolean

        'Setup the template of the mail message
        Dim message As New MailMessage With {.IsBodyHtml = True}
        With message
            .To.Add("developer@vendor.example")
            .From = New MailAddress("software@vendor.example")
            ' Subject and body come straight from the item, so a message rebuilt from the queue
            ' matches the one first attempted.
            .Subject = mail.Subject
            .Body = mail.Body

            'Check if there are any attachments
            If attachment IsNot Nothing Then
                'Add the attachment
                .Attachments.Add(attachment)
            End If

            'Use a try-catch block to potentially catch the exception
            Try
                'Check for active internet
                If CheckForActiveInternet() Then
                    'Internet is active, send the mail
                    Dim smtp As New SmtpClient(My.Settings.SmtpHost, My.Settings.SmtpPort)
                    smtp.Credentials = New System.Net.NetworkCredential("mailer@vendor.example", "YOUR_SMTP_PASSWORD")
                    smtp.Send(message)

                    'Remove the message from the queue
                    globalSettings.MailQueue.Remove(mail)

                    'Save the game settings
                    SaveSettings()

                    ' Returning here skips the SaveSettings call below, because the queue change
                    ' was already saved.
                    Return True
                Else
                    ' The Contains check keeps an item that is already queued, such as one being
                    ' retried from SendMailQueue, from being added twice.
                    If Not globalSettings.MailQueue.Contains(mail) Then
                        'Internet is not active, add the message to the send queue
                        globalSettings.MailQueue.Add(mail)
                    End If
                End If
            Catch ex As Exception
                'An exception was thrown, so add it to the log
                LogMessage(278, ex.Message)
                ' A send that throws is logged under code 278 and removed from the queue, so it is
                ' not retried later.
                globalSettings.MailQueue.Remove(mail)
            End Try

            'Save the game settings
            SaveSettings()
        End With
        ' Reached only after queuing an offline message or after handling an exception.
        Return False
    End Function

    ''' <summary>
    ''' When online, passes each queued mail to SendMail, which removes every sent item from the
    ''' queue itself.
    ''' </summary>
    Private Sub SendMailQueue()
        ' Any exception here is swallowed, so it never reaches the worker's completion event as an
        ' error.
        Try
            'Check for active internet
            If CheckForActiveInternet() Then

                For i = 0 To globalSettings.MailQueue.Count - 1
                    ' A successful send removes item i and shifts later items down one slot, so
                    ' the index is stepped back to revisit slot i.
                    If SendMail(globalSettings.MailQueue(i)) Then i -= 1
                Next

                'Save the game settings
                SaveSettings()

            End If
        Catch ex As Exception
            'Ignore errors
        End Try
    End Sub

End Module
