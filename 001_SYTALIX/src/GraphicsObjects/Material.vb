' Holds a named material with three Single values, E, Niew and Gamma, which the single constructor
' sets and plain properties edit. WallSupport and WallSupportAssembly pass it to each Column they
' generate and read its E to scale the axial and rotational stiffnesses.
Imports System
Namespace GraphicsObjects
<Serializable()> _
Public Class Material
    Private myname As String
    Private myE, myNiew, myGamma As Single

    Sub New(ByVal name As String, ByVal E As Single, ByVal Niew As Single, ByVal gamma As Single)
        myname = name : myE = E : myNiew = Niew : myGamma = gamma

    End Sub
    Public Property Name() As String
        Get
            Return myname
        End Get
        Set(ByVal value As String)
            myname = value
        End Set
    End Property
    Public Property E() As Single
        Get
            Return myE
        End Get
        Set(ByVal value As Single)
            myE = value
        End Set
    End Property
    Public Property Niew() As Single
        Get
            Return myNiew
        End Get
        Set(ByVal value As Single)
            myNiew = value
        End Set
    End Property
    Public Property Gamma() As Single
        Get
            Return myGamma
        End Get
        Set(ByVal value As Single)
            myGamma = value
        End Set
    End Property

End Class
End Namespace
