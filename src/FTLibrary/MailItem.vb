Namespace FTLibrary

    ''' <summary>
    ''' A message waiting in the settings' mail queue; Body is HTML.
    ''' </summary>
    <Serializable>
    Public Class MailItem

        Public Property Subject As String = ""
        Public Property Body As String = ""

    End Class

End Namespace
