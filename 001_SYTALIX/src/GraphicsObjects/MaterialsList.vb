' A serializable, bindable collection of Material objects, created empty.
Imports System.ComponentModel

Namespace GraphicsObjects
<Serializable()> _
Public Class MaterialsList
    Inherits BindingList(Of Material)

    Public Sub New()

        MyBase.New()

    End Sub
End Class
End Namespace
