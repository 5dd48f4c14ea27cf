Namespace FTLibrary.FootyEdit

    ''' <summary>
    ''' FootyEdit settings: the data tag buttons, in button order, and the buffers (seconds) a new
    ''' video tag gets.
    ''' </summary>
    <Serializable>
    Public Class Settings

        Public Property DataTagCollection As New List(Of Tag)
        Public Property VideoTagPreBuffer As Integer = 5
        Public Property VideoTagPostBuffer As Integer = 5

        Public Sub New()
            For Each name As String In {"Goal", "Behind", "Inside 50", "Rebound 50", "Clearance", "Turnover", "Tackle", "Mark", "Free Kick"}
                DataTagCollection.Add(New Tag(name, 5, 5, Color.Transparent, Color.Black))
            Next
        End Sub

    End Class

End Namespace
