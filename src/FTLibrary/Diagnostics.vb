Namespace FTLibrary

    <Serializable>
    Public Class Diagnostics

        Public ApplicationDirectory As Object
        Public DataDirectory As Object
        Public IPAddress As Object
        Public IsAdministrator As Object
        Public OSName As Object
        Public OSVersion As Object
        Public RegionCode As Object
        Public UserName As Object

    End Class

End Namespace
