Namespace FTLibrary

    ''' <summary>The matches saved under one year; seasons sort by year, earliest first.</summary>
    <Serializable>
    Public Class Season
        Implements IComparable(Of Season)

        Public Property Year As String = ""
        Public Property Matches As New List(Of Match)

        Public Function CompareTo(ByVal other As Season) As Integer Implements IComparable(Of Season).CompareTo
            ' A null season sorts before any season.
            If other Is Nothing Then Return 1
            Dim thisYear, otherYear As Integer
            ' Years compare as numbers only when both parse as integers, so "9" sorts before "10";
            ' And evaluates both TryParse calls, so both years are always parsed.
            If Integer.TryParse(Year, thisYear) And Integer.TryParse(other.Year, otherYear) Then Return thisYear.CompareTo(otherYear)
            ' If either year is not a whole number, the raw strings compare ordinally, character
            ' by character.
            Return String.Compare(Year, other.Year, StringComparison.Ordinal)
        End Function

    End Class

End Namespace
