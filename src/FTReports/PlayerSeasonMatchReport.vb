Namespace FTReports

    ''' <summary>
    ''' One match of a player's season, filled by the player report: where and against whom, and
    ''' each quarter's field time with its share of the quarter.
    ''' </summary>
    <Serializable>
    Public Class PlayerSeasonMatchReport

        Private ReadOnly _quarterTime(3) As Integer
        Private ReadOnly _matchQuarterTime(3) As Integer

        Public Property League As String
        Public Property Round As String
        Public Property Opposition As String

        ''' <summary>The player's field time in the quarter (1 to 4).</summary>
        Public Property QuarterTime(ByVal quarter As Integer) As Integer
            Get
                Return _quarterTime(quarter - 1)
            End Get
            Set(ByVal value As Integer)
                _quarterTime(quarter - 1) = value
            End Set
        End Property

        ''' <summary>The length of the quarter (1 to 4) in the match.</summary>
        Public Property MatchQuarterTime(ByVal quarter As Integer) As Integer
            Get
                Return _matchQuarterTime(quarter - 1)
            End Get
            Set(ByVal value As Integer)
                _matchQuarterTime(quarter - 1) = value
            End Set
        End Property

        Public ReadOnly Property Q1 As String
            Get
                Return TimeShare(_quarterTime(0), _matchQuarterTime(0))
            End Get
        End Property

        Public ReadOnly Property Q2 As String
            Get
                Return TimeShare(_quarterTime(1), _matchQuarterTime(1))
            End Get
        End Property

        Public ReadOnly Property Q3 As String
            Get
                Return TimeShare(_quarterTime(2), _matchQuarterTime(2))
            End Get
        End Property

        Public ReadOnly Property Q4 As String
            Get
                Return TimeShare(_quarterTime(3), _matchQuarterTime(3))
            End Get
        End Property

    End Class

End Namespace
