Namespace FTLibrary

    <Serializable>
    Public Class Certificate

        Public ActivatedFlag As Object
        Public ActivationRequiredFlag As Object
        Public AdminFlag As Object
        Public ClubName As Object
        Public ExpiredFlag As Object
        Public ExpiryDate As Object
        Public ExpiryYear As Object
        Public FootyEditExpiryFlag As Object
        Public FootyEditFlag As Object
        Public FootyEditIsExpired As Object
        Public FootyEditLicense As Object
        Public FootyEditType As Object
        Public FootyStatExpiryFlag As Object
        Public FootyStatFlag As Object
        Public FootyStatIsExpired As Object
        Public FootyStatLicense As Object
        Public FootyStatType As Object
        Public InterchangeExpiryFlag As Object
        Public InterchangeFlag As Object
        Public InterchangeIsExpired As Object
        Public InterchangeLicense As Object
        Public InterchangeType As Object
        Public IsExpired As Object
        Public Remaining As Object
        Public SuperAdminFlag As Object
        Public TitleExtension As Object
        Public TrialFlag As Object
        Public UniqueID As Object

    End Class

End Namespace
