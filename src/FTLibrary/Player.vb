Namespace FTLibrary

    ''' <summary>
    ''' A player of a league team. The default order is by surname, then first name; Number "100"
    ''' stands for no number.
    ''' </summary>
    <Serializable>
    Public Class Player
        Implements IComparable(Of Player)

        Public Property ID As Integer
        Public Property Number As String = ""
        Public Property FirstName As String = ""
        Public Property LastName As String = ""

        Private _customName As String = ""
        ''' <summary>The surname when no custom name was given.</summary>
        Public Property CustomName As String
            Get
                If String.IsNullOrEmpty(_customName) Then Return LastName
                Return _customName
            End Get
            Set(ByVal value As String)
                _customName = value
            End Set
        End Property

        ''' <summary>
        ''' The name as the display menus choose it. The mode is 0 (surname), 2 (first initial and
        ''' surname), 4 (first name and surname) or 6 (custom name), plus 1 when the menus show the
        ''' number; the number itself is shown only when showNumber is True. Example: mode 2 gives
        ''' "J. Smith", and with showNumber "12 J. Smith".
        ''' </summary>
        Public Function FullName(ByVal mode As Integer, ByVal showNumber As Boolean) As String
            Dim name As String
            Select Case mode \ 2
                Case 1
                    name = If(String.IsNullOrEmpty(FirstName), LastName, FirstName.Substring(0, 1) & ". " & LastName)
                Case 2
                    name = (FirstName & " " & LastName).Trim
                Case 3
                    name = CustomName
                Case Else
                    name = LastName
            End Select
            If showNumber AndAlso Not String.IsNullOrEmpty(Number) AndAlso Number <> "100" Then name = Number & " " & name
            Return name
        End Function

        Public Overrides Function ToString() As String
            Return FullName(4, False)
        End Function

        Public Function CompareTo(ByVal other As Player) As Integer Implements IComparable(Of Player).CompareTo
            If other Is Nothing Then Return 1
            Dim result As Integer = String.Compare(LastName, other.LastName, StringComparison.CurrentCultureIgnoreCase)
            If result = 0 Then result = String.Compare(FirstName, other.FirstName, StringComparison.CurrentCultureIgnoreCase)
            Return result
        End Function

        ''' <summary>Orders by number, lowest first; players with no number come last.</summary>
        Public Shared ReadOnly Property NumberComparer As IComparer(Of Player) = New PlayerNumberComparer

        <Serializable>
        Private Class PlayerNumberComparer
            Implements IComparer(Of Player)

            Public Function Compare(ByVal x As Player, ByVal y As Player) As Integer Implements IComparer(Of Player).Compare
                Dim result As Integer = NumberValue(x).CompareTo(NumberValue(y))
                If result = 0 Then result = x.CompareTo(y)
                Return result
            End Function

            Private Shared Function NumberValue(ByVal player As Player) As Integer
                Dim value As Integer
                If Integer.TryParse(player.Number, value) Then Return value
                Return Integer.MaxValue
            End Function
        End Class

    End Class

End Namespace
