' Holds one circle as a center point and a radius; both are stored as given, with no checks on the
' radius.
Namespace Results
<Serializable()> _
Public Class CircleDXF
    Inherits Object
    Private myRadius As Double
    Dim myPoint As System.Drawing.PointF

    Public Property Radius() As Double
        Get
            Return myRadius
        End Get
        Set(ByVal Value As Double)
            myRadius = Value
        End Set
    End Property

    Public Property PointC() As System.Drawing.PointF
        Get
            Return myPoint
        End Get
        Set(ByVal Value As System.Drawing.PointF)
            myPoint = Value
        End Set
    End Property
End Class
End Namespace
