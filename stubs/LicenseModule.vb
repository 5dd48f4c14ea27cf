' Stand-in for the client of the licence server (LanmeRel.License.LicenseModule), which can't be had
' here. It always refuses: Create registers no activations, Activate leaves the certificate
' unactivated and Deactivate changes nothing. Each tells the user so.
Namespace License
    Public Module LicenseModule

        ''' <summary>
        ''' Would register a new licence with its number of activations on the server. Always False,
        ''' so no licence file is written.
        ''' </summary>
        Public Function Create(ByVal uniqueID As String, ByVal activations As Integer, ByVal clubName As String) As Boolean
            Refuse("create the license " & uniqueID)
            Return False
        End Function

        ''' <summary>
        ''' Would activate this computer; GlobalCertificate.ActivatedFlag stays as it is (False).
        ''' </summary>
        Public Sub Activate(ByVal uniqueID As String)
            Refuse("activate the license " & uniqueID)
        End Sub

        ''' <summary>
        ''' Would release this computer's activation; nothing changes.
        ''' </summary>
        Public Sub Deactivate(ByVal uniqueID As String)
            Refuse("deactivate the license " & uniqueID)
        End Sub

        Private Sub Refuse(ByVal action As String)
            MessageBox.Show(String.Format("Error: Unable to {0}.{1}The license server is not available.", action, ControlChars.NewLine), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Sub

    End Module
End Namespace
