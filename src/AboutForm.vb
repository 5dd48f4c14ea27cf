''' <summary>
''' Shows the version, a website link and an email link, plus a hidden text box whose Enter key
''' toggles the shared SuperAdminMode flag. Load sets the label texts and adds the link targets that
''' the LinkClicked handlers pass to Process.Start. FormClosing clears those links and the text box,
''' so each Load must add them again. When the flag changes and the match list form is open, its
''' admin menu items are re-shown from the flag combined with the certificate flags.
''' </summary>
Public NotInheritable Class AboutForm

#Region "Form Events"

  Private Sub AdminTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles AdminTextBox.KeyDown
    ' Enter with the matching text, compared in lower case, flips the mode; And does not
    ' short-circuit, so both sides are always evaluated.
    If e.KeyCode = Keys.Enter And AdminTextBox.Text.ToLower() = "dxadmin" Then
      If SuperAdminMode Then
        SuperAdminMode = False
      Else
        SuperAdminMode = True
      End If
      If Application.OpenForms("MatchListForm") IsNot Nothing Then
        ' The View and admin settings items follow only the super-admin conditions, while the
        ' admin menu also shows for a certificate with just AdminFlag.
        MatchListForm.ViewMenuItem.Visible = SuperAdminMode Or GlobalCertificate.SuperAdminFlag
        MatchListForm.AdminMenuItem.Visible = SuperAdminMode Or GlobalCertificate.SuperAdminFlag Or GlobalCertificate.AdminFlag
        MatchListForm.AdminSettingsMenuItem.Visible = SuperAdminMode Or GlobalCertificate.SuperAdminFlag
      End If
      MessageBox.Show(String.Format("Administration Mode: {0}", SuperAdminMode.ToString), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
      Me.Close()
    ElseIf e.KeyCode = Keys.Enter And Not AdminTextBox.Text.ToLower() = "dxadmin" Then
      ' Pressing Enter with any other text only empties the box, with no message.
      AdminTextBox.Text = ""
    End If
  End Sub

  Private Sub EmailLabel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles EmailLabel.LinkClicked
    ' LinkData is the target added in Load, so the email label opens a mailto target through the
    ' default handler.
    Process.Start(e.Link.LinkData.ToString)
  End Sub

  Private Sub OkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
    Me.Close()
  End Sub

  Private Sub WebsiteLabel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles WebsiteLabel.LinkClicked
    Process.Start(e.Link.LinkData.ToString)
  End Sub

  Private Sub AboutForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    'WE DON'T WANT THESE LINKABLE SO GET RID OF THEM UPON EXIT OF ABOUT FORM IN CASE OF CHANGE
    Me.WebsiteLabel.Links.Clear()
    Me.EmailLabel.Links.Clear()
    Me.AdminTextBox.Clear()
  End Sub

  Private Sub AboutForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ' ProductVersion is read from the assembly's version information.
    Me.UpdateLabel.Text = String.Format("Current Version: {0}", Me.ProductVersion.ToString)
    Me.Icon = My.Resources.LanmeRelIcon
    Me.Text = String.Format("About{0}", GlobalCertificate.TitleExtension)
    Me.WebsiteLabel.Text = "http://www.vendor.example"
    ' The link spans the whole text, from 0 to Length, so a click anywhere on the label raises
    ' LinkClicked.
    Me.WebsiteLabel.Links.Add(0, WebsiteLabel.Text.Length, "http://www.vendor.example")
    Me.EmailLabel.Text = "support@vendor.example"
    Me.EmailLabel.Links.Add(0, EmailLabel.Text.Length, "mailto:support@vendor.example")
  End Sub

#End Region

End Class
