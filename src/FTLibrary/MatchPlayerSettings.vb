Namespace FTLibrary

    ''' <summary>
    ''' A player's Interchange settings, kept by player ID in Players.dat and copied onto the match
    ''' player. Times are in seconds and percentages whole numbers; a limit of 0 is switched off.
    ''' The Minutes and Percent limits here are for the whole match, Quarter(1 to 4) holds each
    ''' quarter's own.
    ''' </summary>
    <Serializable>
    Public Class MatchPlayerSettings

        Private _quarter() As MatchPlayerSettingsQuarter = {New MatchPlayerSettingsQuarter, New MatchPlayerSettingsQuarter, New MatchPlayerSettingsQuarter, New MatchPlayerSettingsQuarter, New MatchPlayerSettingsQuarter}

        Public Property ID As Integer
        Public Property DisableAlerts As Boolean = False
        Public Property MinutesWarning As Integer
        Public Property MinutesAlert As Integer
        Public Property PercentWarning As Integer
        Public Property PercentAlert As Integer
        ''' <summary>
        ''' Transparent means no rotation colour.
        ''' </summary>
        Public Property RotationColour As Color = Color.Transparent
        ''' <summary>
        ''' Field position (Back, Midfield, Forward...); empty means none.
        ''' </summary>
        Public Property Position As String = ""

        Public Property Quarter(ByVal index As Integer) As MatchPlayerSettingsQuarter
            Get
                Return _quarter(index)
            End Get
            Set(ByVal value As MatchPlayerSettingsQuarter)
                _quarter(index) = value
            End Set
        End Property

        Public Function IsMinutesWarning(ByVal time As Integer) As Boolean
            Return ReachedLimit(time, MinutesWarning)
        End Function

        Public Function IsMinutesAlert(ByVal time As Integer) As Boolean
            Return ReachedLimit(time, MinutesAlert)
        End Function

        Public Function IsPercentWarning(ByVal percent As Integer) As Boolean
            Return ReachedLimit(percent, PercentWarning)
        End Function

        Public Function IsPercentAlert(ByVal percent As Integer) As Boolean
            Return ReachedLimit(percent, PercentAlert)
        End Function

        Friend Shared Function ReachedLimit(ByVal value As Integer, ByVal limit As Integer) As Boolean
            Return limit > 0 AndAlso value >= limit
        End Function

    End Class

    ''' <summary>
    ''' A player's limits for one quarter: time on the field in one stint (Field), time on the bench
    ''' before being ready to go back on (ReadyToGo), quarter minutes and quarter percentage.
    ''' </summary>
    <Serializable>
    Public Class MatchPlayerSettingsQuarter

        Public Property FieldWarning As Integer
        Public Property FieldAlert As Integer
        Public Property ReadyToGo As Integer
        Public Property MinutesWarning As Integer
        Public Property MinutesAlert As Integer
        Public Property PercentWarning As Integer
        Public Property PercentAlert As Integer

        Public Function IsFieldWarning(ByVal time As Integer) As Boolean
            Return MatchPlayerSettings.ReachedLimit(time, FieldWarning)
        End Function

        Public Function IsFieldAlert(ByVal time As Integer) As Boolean
            Return MatchPlayerSettings.ReachedLimit(time, FieldAlert)
        End Function

        Public Function IsReadyToGo(ByVal time As Integer) As Boolean
            Return MatchPlayerSettings.ReachedLimit(time, ReadyToGo)
        End Function

        Public Function IsMinutesWarning(ByVal time As Integer) As Boolean
            Return MatchPlayerSettings.ReachedLimit(time, MinutesWarning)
        End Function

        Public Function IsMinutesAlert(ByVal time As Integer) As Boolean
            Return MatchPlayerSettings.ReachedLimit(time, MinutesAlert)
        End Function

        Public Function IsPercentWarning(ByVal percent As Integer) As Boolean
            Return MatchPlayerSettings.ReachedLimit(percent, PercentWarning)
        End Function

        Public Function IsPercentAlert(ByVal percent As Integer) As Boolean
            Return MatchPlayerSettings.ReachedLimit(percent, PercentAlert)
        End Function

    End Class

End Namespace
