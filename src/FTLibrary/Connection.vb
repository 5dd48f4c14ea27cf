Namespace FTLibrary

    <Serializable>
    Public Class Connection

        Public IPAddress As Object
        Public Name As Object
        Public PortNumber As Object

    End Class

End Namespace
