Namespace FTReports

    ''' <summary>
    ''' A player's season totals, filled by the player report. Each quarter shows the player's
    ''' field time summed over the season with its share of the same quarters' match time.
    ''' </summary>
    <Serializable>
    Public Class PlayerSeasonReport

        Private ReadOnly _totalQuarterTime(3) As Integer
        Private ReadOnly _totalMatchQuarterTime(3) As Integer

        Public Property TotalGames As Integer
        ''' <summary>The total with the average a game, e.g. "7 [Avg: 2.33]".</summary>
        Public Property TotalRotations As String
        Public Property HighestMatchTime As String
        Public Property LowestMatchTime As String

        ''' <summary>The player's field time in the quarter (1 to 4), summed over the season.</summary>
        Public Property TotalQuarterTime(ByVal quarter As Integer) As Integer
            Get
                Return _totalQuarterTime(quarter - 1)
            End Get
            Set(ByVal value As Integer)
                _totalQuarterTime(quarter - 1) = value
            End Set
        End Property

        ''' <summary>The match time of the quarter (1 to 4), summed over the same matches.</summary>
        Public Property TotalMatchQuarterTime(ByVal quarter As Integer) As Integer
            Get
                Return _totalMatchQuarterTime(quarter - 1)
            End Get
            Set(ByVal value As Integer)
                _totalMatchQuarterTime(quarter - 1) = value
            End Set
        End Property

        Public ReadOnly Property Q1 As String
            Get
                Return TimeShare(_totalQuarterTime(0), _totalMatchQuarterTime(0))
            End Get
        End Property

        Public ReadOnly Property Q2 As String
            Get
                Return TimeShare(_totalQuarterTime(1), _totalMatchQuarterTime(1))
            End Get
        End Property

        Public ReadOnly Property Q3 As String
            Get
                Return TimeShare(_totalQuarterTime(2), _totalMatchQuarterTime(2))
            End Get
        End Property

        Public ReadOnly Property Q4 As String
            Get
                Return TimeShare(_totalQuarterTime(3), _totalMatchQuarterTime(3))
            End Get
        End Property

    End Class

End Namespace
