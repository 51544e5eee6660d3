' Turns a polyline into a soil-supported region: the constructor takes the polyline's Lines and
' computes its area, and Ks defaults to 1500.
Imports SYTALIX.GraphicsObjects
Namespace GraphicsObjects
<Serializable()> _
Public Class SoilSupport
    Inherits Polyline

    Public Sub New(ByVal aSurface As Polyline)
        Lines = aSurface.Lines
        calculatearea()
    End Sub
    Private myKs As Single = 1500
    Public Property Ks() As Single
        Get
            Return myKs
        End Get
        Set(ByVal value As Single)
            myKs = value
        End Set
    End Property
End Class
End Namespace
