' Models a drawing segment between two GripPoint ends that is straight when bulge is 0 and a
' circular arc otherwise. Bulge drives every arc quantity: Theta comes from bulge, Radius from
' Theta and the chord Length, and ArcHead, ArcCenter and the arc angles build on those. Selection,
' boundary condition and division count are per-line settings, while reverse and moveby change the
' endpoints and keep the shape.
Namespace GraphicsObjects
<Serializable()> _
Public Class Line
	Implements IComparable
	Public Sub New()

	End Sub

	Public Sub New(theStart As PointF, theEnd As PointF, Optional abulge As Single = 0)
		StartPointF = theStart
		EndPointF = theEnd
		bulge = abulge
	End Sub

    ''' <summary>
    ''' Writes into the GripPoints created by the field initializers, which exist before this body
    ''' runs.
    ''' </summary>
    Public Sub New(theStart As Pointd, theEnd As Pointd, Optional abulge As Single = 0)
        StartPoint.X = theStart.x
        StartPoint.Y = theStart.y
        EndPoint.X = theEnd.x
        EndPoint.Y = theEnd.y
        bulge = abulge
    End Sub
    Public Enum BoundaryCondition
        Free
        Pinned
        Clamped
        SymmetryX
        SymmetryY
    End Enum
    ''' <summary>
    ''' Keeps the given GripPoint objects themselves, so a grip shared with another line changes
    ''' both lines when it moves.
    ''' </summary>
    Public Sub New(theStart As GripPoint, theEnd As GripPoint, Optional abulge As Single = 0)
        StartPoint = theStart
        EndPoint = theEnd
        bulge = abulge
    End Sub
    Dim myStartPoint As New GripPoint
    Dim myEndPoint As New GripPoint

    Public Property StartPoint() As GripPoint
        Get
            Return myStartPoint
        End Get
        Set(ByVal aStartPoint As GripPoint)
            myStartPoint = aStartPoint
        End Set
    End Property

    Public Property EndPoint() As GripPoint
        Get
            Return myEndPoint
        End Get
        Set(ByVal aEndPoint As GripPoint)
            myEndPoint = aEndPoint
        End Set
    End Property

    Public Property StartPointF() As PointF
        Get
            Return myStartPoint.Center
        End Get
        Set(ByVal aStartPoint As PointF)
            myStartPoint.Center = aStartPoint
        End Set
    End Property

    Public Property EndPointF() As PointF
        Get
            Return myEndPoint.Center
        End Get
        Set(ByVal aEndPoint As PointF)
            myEndPoint.Center = aEndPoint
        End Set
    End Property

	Dim isselected As Boolean = False
	Public Sub toggleselection()
		isselected = Not (isselected)
	End Sub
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


    Dim myBulge As Single = 0

    Public Property bulge() As Single
        Get
            Return myBulge
        End Get
        Set(ByVal value As Single)
			myBulge = value
		End Set
    End Property

    ''' <summary>
    ''' Straight chord length; it ignores bulge, so use ArcLength for the curve.
    ''' </summary>
    Public ReadOnly Property Length() As Single
        Get
            Return Math.Sqrt((EndPointF.X - StartPointF.X) ^ 2 + (EndPointF.Y - StartPointF.Y) ^ 2)
        End Get
    End Property

    Public ReadOnly Property ArcLength() As Single
        Get
            Return Math.Abs(Radius * Theta)
        End Get
    End Property

    Public ReadOnly Property Slope() As Single
        Get
            Return (EndPointF.Y - StartPointF.Y) / (EndPointF.X - StartPointF.X)
        End Get
    End Property

    Public ReadOnly Property Angle() As Single
        Get
            ' Radians, negated so the sign is opposite to the raw Atan2 of the Y and X
            ' differences.
            Return -Math.Atan2((EndPointF.Y - StartPointF.Y), (EndPointF.X - StartPointF.X))
        End Get
    End Property

    Public Sub SetP3(ByVal P3 As PointF)
        ' A third point lying on either endpoint leaves bulge unchanged.
        If GraphicsObjects.Geometry.SqrDistancebet(P3, Me.StartPointF) = 0 Or GraphicsObjects.Geometry.SqrDistancebet(P3, Me.EndPointF) = 0 Then Exit Sub
		bulge = GraphicsObjects.Geometry.Bulgeof(Me, P3)
    End Sub

    Public Function CompareTo(obj As Object) As Integer Implements IComparable.CompareTo
        Dim secondlin As Line = CType(obj, Line)

        ' Orders lines by chord length only, so sorting ignores bulge.
        Return Length.CompareTo(secondlin.Length)

    End Function
    Public Function Y4X(ByVal X As Single) As Single
        Dim x0 As Single = StartPointF.X
        Dim y0 As Single = StartPointF.Y
        Dim x9 As Single = EndPointF.X
        Dim y9 As Single = EndPointF.Y

        Dim dx As Single = x9 - x0
        Dim dy As Single = y9 - y0

        ' A vertical line returns early, which avoids dividing by its zero dx.
        If x0 = x9 Then Return x0

        Y4X = y0 + (X - x0) * dy / dx
    End Function
    Public Function X4Y(ByVal Y As Single) As Single
        Dim x0 As Single = StartPointF.X
        Dim y0 As Single = StartPointF.Y
        Dim x9 As Single = EndPointF.X
        Dim y9 As Single = EndPointF.Y

        Dim dx As Single = x9 - x0
        Dim dy As Single = y9 - y0

        If y0 = y9 Then Return y0

        X4Y = x0 + (Y - y0) * dx / dy

    End Function

    Public ReadOnly Property Radius() As Single
        Get
            ' Half the chord over the sine of half the included angle; e.g. chord 2 with bulge 1
            ' gives Theta pi and Radius 1.
            Return Math.Abs(Me.Length / 2.0 / Math.Sin(Me.Theta / 2))
        End Get
    End Property


    Public ReadOnly Property Theta() As Single
        Get
            ' Bulge is the tangent of a quarter of the included angle, so bulge 1 is a half circle
            ' (Theta = pi), and the sign of Theta follows the sign of bulge.
            Return 4 * Math.Atan(bulge)
        End Get
    End Property

    Public ReadOnly Property MidPointf() As PointF
        Get
            Dim PtMid As New PointF((StartPointF.X + EndPointF.X) / 2.0, (StartPointF.Y + EndPointF.Y) / 2.0)
            Return PtMid
        End Get
    End Property

    Public ReadOnly Property ArcHead() As PointF
        Get
			' LA is the arc's height above the chord midpoint, R(1 - cos(Theta/2)), and dx, dy
			' form a unit vector perpendicular to the chord. For (0,0) to (2,0) with bulge 0.5, R
			' is 1.25, LA is 0.5, and the head lands at (1, -0.5).
			Dim LA As Single = Math.Abs(Radius * (1 - Math.Cos(Theta / 2)))

			Dim dy = -(EndPointF.Y - StartPointF.Y) / Length
			Dim dx = (EndPointF.X - StartPointF.X) / Length
			Dim dHx = LA * dy
			Dim dHy = LA * dx

            If bulge = 0 Then
                Return MidPointf
            ElseIf bulge < 0 Then
                Return New PointF(MidPointf.X + dHx, MidPointf.Y + dHy)
            Else
				Return New PointF(MidPointf.X - dHx, MidPointf.Y - dHy)
            End If
        End Get
    End Property
	''' <summary>
	''' it gives the middle point of line or arc
	''' </summary>
	Public ReadOnly Property Midnode() As PointF
		Get
			If bulge = 0 Then
				Return MidPointf
			Else
				Return ArcHead
			End If
		End Get
	End Property

	Public ReadOnly Property ArcCenter() As PointF
        Get
            ' Here LA is the distance from the chord midpoint to the center, R·cos(Theta/2), taken
            ' along the same perpendicular that ArcHead uses.
            Dim LA As Single = Math.Abs(Radius * Math.Cos(Theta / 2))

            Dim dy = -(EndPointF.Y - StartPointF.Y) / Length
            Dim dx = (EndPointF.X - StartPointF.X) / Length
			Dim dHx = LA * dy
			Dim dHy = LA * dx

            ' A bulge larger than 1 in size means an arc beyond a half circle, whose center
            ' crosses to the other side of the chord. For (0,0) to (2,0) with bulge 0.5, the
            ' center is (1, 0.75), which is 1.25 from the head.
            Select Case bulge
				Case 0 To 1, Is < -1.0
					Return New PointF(MidPointf.X + dHx, MidPointf.Y + dHy)
				Case Is > 1, -1.0 To 0
					Return New PointF(MidPointf.X - dHx, MidPointf.Y - dHy)
                Case Else
            End Select

        End Get
    End Property

	Public ReadOnly Property ArcStartAngle() As Single
		Get
			' Degrees, with the sign flipped as in Angle. Points left of the center add 180 to
			' reach the half-plane that Atan cannot, so a point straight left gives 180 and one
			' with equal positive X and Y offsets gives -45.
			If (StartPointF.X - ArcCenter.X > 0) Then
				Return -Math.Atan((StartPointF.Y - ArcCenter.Y) / (StartPointF.X - ArcCenter.X)) * 180 / Math.PI
			Else
				Return 180 - Math.Atan((StartPointF.Y - ArcCenter.Y) / (StartPointF.X - ArcCenter.X)) * 180 / Math.PI
			End If
		End Get
	End Property
	Public ReadOnly Property ArcEndAngle() As Single
		Get
			If (EndPointF.X - ArcCenter.X > 0) Then
				Return -Math.Atan((EndPointF.Y - ArcCenter.Y) / (EndPointF.X - ArcCenter.X)) * 180 / Math.PI
			Else
				Return 180 - Math.Atan((EndPointF.Y - ArcCenter.Y) / (EndPointF.X - ArcCenter.X)) * 180 / Math.PI
			End If
		End Get
	End Property
	Public ReadOnly Property Thetanode() As Single
		Get
			' Radians without the sign flip used by ArcStartAngle; the left half adds pi.
			If (StartPointF.X - ArcCenter.X > 0) Then
				Return Math.Atan((StartPointF.Y - ArcCenter.Y) / (StartPointF.X - ArcCenter.X))
			Else
				Return Math.PI + Math.Atan((StartPointF.Y - ArcCenter.Y) / (StartPointF.X - ArcCenter.X))
			End If
		End Get
	End Property
	Public Sub reverse()
		' Swapping the grips alone would trace the arc the other way round, so bulge is negated to
		' keep the same curve.
		Dim temp = StartPoint
		StartPoint = EndPoint
		EndPoint = temp
		bulge = -bulge
	End Sub

	Dim myMaxElementSize As Single = 1.0
    Public Property MaxElementSize As Single
        Get
            Return myMaxElementSize
        End Get
        Set(value As Single)
            myMaxElementSize = value
        End Set
    End Property

    Public Function NearestPointof(ByVal apoint As PointF) As PointF
        Dim dist1 As Single = GraphicsObjects.Geometry.LineDistance(apoint, Me)
		Return GraphicsObjects.Geometry.Intersectionof(Me, apoint)
    End Function

	Dim myNdivisions As Int32 = 4
    Public Property Ndivisions As Int32
        Get
			If bulge = 0 Then
				Return myNdivisions
			Else
				' An arc gets at least one division per 22.5 degrees of sweep, e.g. 8 for a half
				' circle, and never fewer than the stored count.
				Dim n As Int32 = Math.Ceiling(Math.Abs(Theta) * 180 / Math.PI / 22.5)
				Return Math.Max(n, myNdivisions)
			End If
		End Get
        Set(value As Int32)
			' The setter applies the same floor, so an arc stores at least the count its angle
			' needs at the time of setting.
			If bulge = 0 Then
				myNdivisions = value
			Else
				Dim n As Int32 = Math.Ceiling(Math.Abs(Theta) * 180 / Math.PI / 22.5)
				myNdivisions = Math.Max(n, value)
			End If
        End Set
    End Property

	Public ReadOnly Property BCastext As String
		Get
			' Each condition maps to a fixed six-flag string, and any value outside the enum gets
			' the Free string.
			Select Case myBC
				Case BoundaryCondition.Free
					Return "1 0 1 0 1 0"
				Case BoundaryCondition.Pinned
					Return "1 0 1 0 0 0"
				Case BoundaryCondition.Clamped
					Return "0 0 0 0 0 0"
				Case BoundaryCondition.SymmetryX
					Return "0 0 1 0 1 0"
				Case BoundaryCondition.SymmetryY
					Return "1 0 0 0 1 0"
				Case Else
					Return "1 0 1 0 1 0"
			End Select

		End Get
	End Property


	Dim myBC As BoundaryCondition = BoundaryCondition.Free
	Public Property BC As BoundaryCondition
		Get
			Return myBC
		End Get
		Set(value As BoundaryCondition)
			myBC = value
		End Set
	End Property

	Public Sub moveby(ByVal vector As PointF)
		' Grips may be shared with neighboring lines, so the shared ends of those lines move as
		' well.
		myStartPoint.Moveby(vector)
		myEndPoint.Moveby(vector)
	End Sub
End Class
End Namespace
