Imports System.Runtime.Serialization
Namespace Results
''' <summary>
''' Lets a results file read back only this program's own types and the framework lists, values
''' and drawing types they hold. Any other type named in the file stops the read.
''' </summary>
Public Class ResultsFileBinder
    Inherits SerializationBinder

    Private Shared ReadOnly FrameworkTypes As Type() = {GetType(String), GetType(ArrayList), GetType(List(Of )), GetType(Collection), GetType(PointF), GetType(Color)}

    Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
        Dim found As Type = Type.GetType(typeName & ", " & assemblyName)
        If found Is Nothing OrElse Not IsAllowed(found) Then Throw New SerializationException("A results file can not hold " & typeName & ".")
        Return found
    End Function

    Private Shared Function IsAllowed(ByVal aType As Type) As Boolean
        If aType.IsArray Then Return IsAllowed(aType.GetElementType())
        If aType.IsGenericType And Not aType.IsGenericTypeDefinition Then Return IsAllowed(aType.GetGenericTypeDefinition()) AndAlso aType.GetGenericArguments().All(AddressOf IsAllowed)
        Return aType.Assembly Is GetType(ResultsFileBinder).Assembly OrElse aType.IsPrimitive OrElse aType.IsEnum OrElse FrameworkTypes.Contains(aType)
    End Function

End Class
End Namespace
