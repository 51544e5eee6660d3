' Holds editable drawing points. GripPoint keeps a single-precision center and a selection flag
' that selectme, deselectme and the selection property all share. Pointd keeps a double-precision
' X/Y pair. Both expose OrderedPair, a comma-joined text form rounded to three decimals, whose
' setter parses text back into the coordinates.
Namespace GraphicsObjects
<Serializable()> _
Public Class GripPoint
    ''' <summary>
    ''' Kept as a PointF field so that X, Y and Moveby can change its parts in place.
    ''' </summary>
    Dim myGripCenter As PointF
	Dim isselected As Boolean = False
	Public Sub New(InsertionPoint As PointF)
		myGripCenter = InsertionPoint
	End Sub

	Public Sub New()

	End Sub

    Public Property Center() As PointF
        Get
            Return myGripCenter
        End Get
        Set(ByVal value As PointF)
            myGripCenter = value
        End Set
    End Property

    Public Property X() As Single
        Get
            Return myGripCenter.X
        End Get
        Set(ByVal value As Single)
            myGripCenter.X = value
        End Set
    End Property

    Public Property Y() As Single
        Get
            Return myGripCenter.Y
        End Get
        Set(ByVal value As Single)
            myGripCenter.Y = value
        End Set
    End Property

    Public Property OrderedPair() As String
        Get
            ' Rounds each coordinate to three decimals before joining, e.g. (1.23456, 2) gives
            ' "1.235,2".
            Return Math.Round(X, 3) & "," & Math.Round(Y, 3)
        End Get
        Set(ByVal value As String)
            Dim theSeparator(0) As Char
			theSeparator(0) = CChar(",")
            ' Only the first two pieces are used, e.g. "3.5,2" sets X to 3.5 and Y to 2; text with
            ' no comma has no second piece, so the indexing throws.
            Dim mypair = value.Split(theSeparator)
			X = CSng(mypair(0))
			Y = CSng(mypair(1))
        End Set
    End Property
	Public Sub selectme()
		isselected = True
	End Sub
	Public Sub deselectme()
		isselected = False
	End Sub
    Public Property selection As Boolean
        Get
            Return isselected
        End Get
        Set(ByVal value As Boolean)
            isselected = value
        End Set
    End Property
    ''' <summary>
    ''' Adds the vector's components to the center, e.g. (1,2) moved by (3,-1) becomes (4,1).
    ''' </summary>
    Public Sub Moveby(ByVal vector As PointF)
        myGripCenter.X += vector.X
        myGripCenter.Y += vector.Y
    End Sub
End Class
<Serializable()> _
Public Class Pointd

    Private myX As Double
    Private myY As Double
    Public Sub New(ByVal X As Double, ByVal Y As Double)
        myX = X
        myY = Y
    End Sub
    Public Sub New()
        myX = 0
        myY = 0
    End Sub

    Public Property x() As Double
        Get
            Return myX
        End Get
        Set(ByVal value As Double)
            myX = value
        End Set
    End Property

    Public Property y() As Double
        Get
            Return myY
        End Get
        Set(ByVal value As Double)
            myY = value
        End Set
    End Property

    Public Property OrderedPair() As String
        Get
            Return Math.Round(x, 3) & "," & Math.Round(y, 3)
        End Get
        Set(ByVal value As String)
            Dim theSeparator(0) As Char
            theSeparator(0) = CType(",", Char)
            Dim mypair = value.Split(theSeparator)
            x = CDbl(mypair(0))
            y = CDbl(mypair(1))
        End Set
    End Property


End Class
End Namespace
