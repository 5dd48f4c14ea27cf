Namespace FTLibrary

    ''' <summary>
    ''' Field seconds and rotations of one player in one position during one quarter.
    ''' </summary>
    <Serializable>
    Public Class MatchPlayerRotation

        Public Property Time As Integer
        Public Property Rotations As Integer

    End Class

End Namespace
