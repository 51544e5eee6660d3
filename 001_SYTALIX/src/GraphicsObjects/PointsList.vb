' A serializable, bindable collection of GripPoint objects, created empty.
Imports System.ComponentModel

Namespace GraphicsObjects
<Serializable()> _
Public Class PointsList
    Inherits BindingList(Of GripPoint)

    Public Sub New()
        MyBase.New()
    End Sub
End Class
End Namespace
