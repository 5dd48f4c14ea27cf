''' <summary>
''' Form with an empty Load handler, so it runs no code when shown.
''' </summary>
Public Class ProxyForm

    Private Sub ProxyForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

End Class
