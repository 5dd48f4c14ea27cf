Imports System.Globalization

Namespace FTLibrary

    ''' <summary>
    ''' The licence saved as Pass.dat. A blank certificate is a 14-day trial of every product: the
    ''' splash screen sets its ExpiryDate (dd/MM/yyyy) to today + 14 on the first start. Product
    ''' types are 0 N/A, 1 Lite and 2 Full.
    ''' </summary>
    <Serializable>
    Public Class Certificate

        Public Property UniqueID As String = Guid.NewGuid().ToString().ToUpperInvariant()
        Public Property ClubName As String = ""
        Public Property TrialFlag As Boolean = True
        Public Property ActivationRequiredFlag As Boolean = False
        Public Property ActivatedFlag As Boolean = False
        Public Property AdminFlag As Boolean = False
        Public Property SuperAdminFlag As Boolean = False
        Public Property ExpiredFlag As Boolean = False
        Public Property ExpiryDate As String = ""
        Public Property ExpiryYear As Integer = 0
        Public Property FootyEditType As Integer = 2
        Public Property FootyEditExpiryFlag As Boolean = True
        Public Property FootyStatType As Integer = 2
        Public Property FootyStatExpiryFlag As Boolean = True
        Public Property InterchangeType As Integer = 2
        Public Property InterchangeExpiryFlag As Boolean = True

        ''' <summary>
        ''' Whole days from today until ExpiryDate, never below 0. A missing or unreadable date
        ''' counts as 0, so it never passes the expiry check.
        ''' </summary>
        Public ReadOnly Property Remaining As Integer
            Get
                Dim expiry As Date
                ' The splash writes the date with the current culture's separator; licence files
                ' carry "/".
                If Not Date.TryParseExact(ExpiryDate, "dd/MM/yyyy", CultureInfo.CurrentCulture, DateTimeStyles.None, expiry) AndAlso
                   Not Date.TryParseExact(ExpiryDate, "dd/MM/yyyy", CultureInfo.InvariantCulture, DateTimeStyles.None, expiry) Then Return 0
                Return Math.Max(0, CInt((expiry.Date - Date.Today).TotalDays))
            End Get
        End Property

        ''' <summary>
        ''' Expired once no day remains, or once the splash has recorded the expiry in ExpiredFlag,
        ''' so turning the clock back does not revive the certificate.
        ''' </summary>
        Public ReadOnly Property IsExpired As Boolean
            Get
                Return ExpiredFlag OrElse Remaining = 0
            End Get
        End Property

        Public ReadOnly Property FootyEditFlag As Boolean
            Get
                Return FootyEditType > 0
            End Get
        End Property

        Public ReadOnly Property FootyStatFlag As Boolean
            Get
                Return FootyStatType > 0
            End Get
        End Property

        Public ReadOnly Property InterchangeFlag As Boolean
            Get
                Return InterchangeType > 0
            End Get
        End Property

        Public ReadOnly Property FootyEditIsExpired As Boolean
            Get
                Return FootyEditExpiryFlag AndAlso IsExpired
            End Get
        End Property

        Public ReadOnly Property FootyStatIsExpired As Boolean
            Get
                Return FootyStatExpiryFlag AndAlso IsExpired
            End Get
        End Property

        Public ReadOnly Property InterchangeIsExpired As Boolean
            Get
                Return InterchangeExpiryFlag AndAlso IsExpired
            End Get
        End Property

        Public ReadOnly Property FootyEditLicense As String
            Get
                Return LicenseText(FootyEditType)
            End Get
        End Property

        Public ReadOnly Property FootyStatLicense As String
            Get
                Return LicenseText(FootyStatType)
            End Get
        End Property

        Public ReadOnly Property InterchangeLicense As String
            Get
                Return LicenseText(InterchangeType)
            End Get
        End Property

        ''' <summary>
        ''' Appended to every window title: the trial state, a missing activation, or the club.
        ''' </summary>
        Public ReadOnly Property TitleExtension As String
            Get
                If TrialFlag Then
                    If IsExpired Then Return " - Trial Expired"
                    Return String.Format(" - Trial ({0} days remaining)", Remaining)
                End If
                If ActivationRequiredFlag And Not ActivatedFlag Then Return " - Not Activated"
                If ClubName <> "" Then Return " - " & ClubName
                Return ""
            End Get
        End Property

        Private Shared Function LicenseText(ByVal type As Integer) As String
            Select Case type
                Case 1 : Return "Lite"
                Case 2 : Return "Full"
            End Select
            Return "N/A"
        End Function

    End Class

End Namespace
