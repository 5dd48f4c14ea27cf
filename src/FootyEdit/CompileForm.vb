' Stores a compile type string that callers set through the write-only CompileType property; the
' Load handler is empty.
Namespace FootyEdit
Public Class CompileForm
    Private _compileType As String

    Public WriteOnly Property CompileType() As String
        Set(ByVal value As String)
            Me._compileType = value
        End Set
    End Property

    Private Sub CompileForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
End Namespace
