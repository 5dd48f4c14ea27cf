Namespace FTLibrary

    ''' <summary>
    ''' A copy of a match statistic in FootyEdit's custom list, with its quarter and check state.
    ''' </summary>
    <Serializable>
    Public Class MatchStatCustom
        Inherits MatchStat

        Public Property Quarter As Integer
        Public Property Checked As Boolean

    End Class

End Namespace
