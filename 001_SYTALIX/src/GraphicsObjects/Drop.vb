Namespace GraphicsObjects
<Serializable()>
Public Class Drop
    Inherits Polyline

    ''' <summary>
    ''' Starts at 0.2 for every new Drop until Ks is set.
    ''' </summary>
    Private myKs As Single = 0.2

    Sub New(ByVal aSurface As Polyline)
        Me.Lines = aSurface.Lines
        ' Runs after Lines is assigned, so the area reflects the surface's lines.
        Me.calculatearea()
    End Sub

    Public Property Ks As Single
        Get
            Return Me.myKs
        End Get
        Set(value As Single)
            Me.myKs = value
        End Set
    End Property

End Class
End Namespace
