' Pairs a name with a Polyline so shapes can be listed by name, and PolygonsList collects these
' pairs in a bindable list. Both are marked serializable, and neither checks its values.
Namespace Results
<Serializable()> _
Public Class Polygons
    Private myname As String
    Private mypol As SYTALIX.GraphicsObjects.Polyline

    Public Property name As String
        Get
            Return myname
        End Get
        Set(ByVal value As String)
            myname = value
        End Set
    End Property

    Public Property poly As SYTALIX.GraphicsObjects.Polyline
        Get
            Return mypol
        End Get
        Set(ByVal value As SYTALIX.GraphicsObjects.Polyline)
            mypol = value
        End Set

    End Property
End Class
<Serializable()> _
Public Class PolygonsList
    Inherits System.ComponentModel.BindingList(Of Polygons)
End Class
End Namespace
