' Stand-in for one member of Visual Basic's run-time: My.Computer.Network.DownloadFile with the
' run-time's download progress dialog (showUI True), which under Mono ends the program with a
' NullReferenceException inside that dialog. This DownloadFile hands the download on to the
' run-time's own DownloadFile without the dialog; every other member of My.Computer.Network is the
' run-time's.
Namespace My
    Partial Friend Class MyComputer
        Private ReadOnly _network As New DownloadNetwork

        Public Shadows ReadOnly Property Network As DownloadNetwork
            Get
                Return _network
            End Get
        End Property
    End Class

    Friend Class DownloadNetwork
        Inherits Microsoft.VisualBasic.Devices.Network

        Public Overloads Sub DownloadFile(ByVal address As String, ByVal destinationFileName As String, ByVal userName As String, ByVal password As String, ByVal showUI As Boolean, ByVal connectionTimeout As Integer, ByVal overwrite As Boolean)
            MyBase.DownloadFile(address, destinationFileName, userName, password, False, connectionTimeout, overwrite)
        End Sub
    End Class
End Namespace
