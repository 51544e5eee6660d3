Imports System.ComponentModel

Namespace Results
''' <summary>
''' This class is used to store punching assemblies.
''' </summary>
''' <remarks></remarks>
<Serializable()> _
Public Class PunchingAssemblies
    Inherits BindingList(Of PunchingAssembly)
End Class
End Namespace
