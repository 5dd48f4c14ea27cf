Namespace FTLibrary

    ''' <summary>
    ''' A saved server that a client copy can connect to.
    ''' </summary>
    <Serializable>
    Public Class Connection

        Public Property Name As String
        Public Property IPAddress As String
        Public Property PortNumber As Integer

        Public Sub New(ByVal name As String, ByVal ipAddress As String, ByVal portNumber As Integer)
            Me.Name = name
            Me.IPAddress = ipAddress
            Me.PortNumber = portNumber
        End Sub

    End Class

End Namespace
