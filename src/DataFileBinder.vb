Imports System.Runtime.Serialization

''' <summary>
''' Lets the binary formatter build only the types that the program's own files and messages hold:
''' FTLibrary's data classes and the values, lists, colours, points, sizes and images inside them.
''' A file or message naming any other type is refused before an object of that type is made.
''' </summary>
Public Class DataFileBinder
    Inherits SerializationBinder

    Private Shared ReadOnly _values As Type() = {GetType(String), GetType(Date), GetType(Decimal), GetType(TimeSpan), GetType(Color), GetType(Point), GetType(Size), GetType(Bitmap)}

    Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
        Dim found As Type = Type.GetType(typeName & ", " & assemblyName)
        If found Is Nothing OrElse Not IsData(found) Then Throw New SerializationException("The file holds a type that is not LanmeRel data: " & typeName)
        Return found
    End Function

    Private Shared Function IsData(ByVal candidate As Type) As Boolean
        If candidate.IsArray Then Return IsData(candidate.GetElementType())
        If candidate.IsGenericType Then Return candidate.GetGenericTypeDefinition() Is GetType(List(Of )) AndAlso candidate.GetGenericArguments().All(AddressOf IsData)
        Return candidate.IsPrimitive OrElse candidate.IsEnum OrElse _values.Contains(candidate) OrElse candidate.Assembly Is GetType(Match).Assembly
    End Function
End Class
