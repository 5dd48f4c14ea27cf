Namespace FTLibrary

    <Serializable>
    Public Class MailItem

        Public Body As Object
        Public Subject As Object

    End Class

End Namespace
