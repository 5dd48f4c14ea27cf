Namespace FTLibrary.FootyEdit

    ''' <summary>
    ''' A data tag button: its name, colours and the buffers (seconds) of the tags it adds.
    ''' </summary>
    <Serializable>
    Public Class Tag

        Public Property Name As String
        Public Property PreBuffer As Integer
        Public Property PostBuffer As Integer
        Public Property BackColour As Color
        Public Property ForeColour As Color

        Public Sub New(ByVal name As String, ByVal preBuffer As Integer, ByVal postBuffer As Integer, ByVal backColour As Color, ByVal foreColour As Color)
            Me.Name = name
            Me.PreBuffer = preBuffer
            Me.PostBuffer = postBuffer
            Me.BackColour = backColour
            Me.ForeColour = foreColour
        End Sub

    End Class

End Namespace
