' Represents a closed outline of straight and bulged (arc) segments and computes its section
' properties: area, centroid and second moments about the centroid. Straight segments feed
' boundary-integral formulas of the shoelace type. Each arc is first split into 18 chords and fed
' through the same formulas, while a two-arc circle uses closed-form results. Area is cached by
' calculatearea, which the constructors, the Lines setter, Addline and Removeline call;
' CalculatedArea and CompareTo read that cache. The centroid can be overridden by the user, and a
' straight four-sided outline can be meshed into smaller quads by bilinear interpolation.
Imports SYTALIX.GraphicsObjects
Namespace GraphicsObjects
<Serializable()> Public Class Polyline
    Implements IComparable
#Region "Fields"
    Private myLines As New ArrayList 'arraylist to hold the lines
    Private isselected As Boolean = False
    ''' <summary>
    ''' Cache of Area for CalculatedArea and CompareTo. It is refreshed only when calculatearea
    ''' runs, not when the lines themselves or the list returned by Lines are edited directly.
    ''' </summary>
    Private mycalculatedarea As Double
    ''' <summary>
    ''' Default subdivision counts used by the parameterless Quads.
    ''' </summary>
    Private myNa As Int32 = 4
    Private myNb As Int32 = 4

    ''' <summary>
    ''' Last computed or user-set centroid. CG returns it unchanged while myCGIsUserDefined is True.
    ''' </summary>
    Private mycg As New Pointd
    Private myCGIsUserDefined As Boolean = False
#End Region

#Region "Constructors"
    Public Sub New()
    End Sub
    ''' <summary>
    ''' The parameter is untyped, so aSurface.Lines is late bound: any object whose Lines returns an
    ''' ArrayList works. The list object is shared, not copied.
    ''' </summary>
    Public Sub New(ByVal aSurface)
        Lines = aSurface.Lines
        calculatearea()
        calculateCG()
    End Sub
    Public Sub New(ByVal NewLine As Line)
        MyBase.New()
        myLines.Add(NewLine)
        calculatearea()
        calculateCG()
    End Sub
    Public Sub New(ByVal NewLines As ArrayList)
        MyBase.New()
        myLines = NewLines
        calculatearea()
        calculateCG()
    End Sub
    ''' <summary>
    ''' Builds a circle as two arcs of bulge 1 between the points one radius right and left of the
    ''' center, the second running back to the first. This is the shape IsCircular detects.
    ''' </summary>
    Public Sub New(ByVal Center As PointF, ByVal raduis As Single)
        Dim asurf As New ArrayList
        Dim startGrip As New GripPoint(Center)
        Dim endGrip As New GripPoint(Center)
        startGrip.X += raduis
        endGrip.X -= raduis
        Call asurf.Add(New Line(startGrip, endGrip, 1))
        Call asurf.Add(New Line(endGrip, startGrip, 1))

        myLines = asurf
        calculatearea()
    End Sub

#End Region

#Region "Methods"
    ''' <summary>
    ''' Each add or remove recomputes the cached area over all lines.
    ''' </summary>
    Public Sub Addline(ByVal NewLine As Line)
        myLines.Add(NewLine)
        calculatearea()
    End Sub
    Public Sub Removeline(ByVal Linetoremove As Line)
        myLines.Remove(Linetoremove)
        calculatearea()
    End Sub
#End Region

#Region "Properties"

    Public Property Lines() As ArrayList
        Get
            Return myLines
        End Get
        Set(ByVal value As ArrayList)
            myLines = value
            calculatearea()
        End Set
    End Property
    Public Sub calculatearea()
        mycalculatedarea = Area
    End Sub
    Public Sub calculateCG()
        mycg = CG
    End Sub
    ''' <summary>
    ''' An index outside 0 to Count-1 returns the last line instead. With no lines this becomes
    ''' index -1, which ArrayList rejects with an exception.
    ''' </summary>
    Default Public ReadOnly Property Line(ByVal indexer As Int32) As Line
        ' gets the line with index number
        Get
            If indexer >= 0 And indexer < myLines.Count() Then
                Return DirectCast(myLines(indexer), Line)
            Else
                Return DirectCast(myLines(myLines.Count() - 1), Line)
            End If
        End Get
    End Property
    Public ReadOnly Property Item(ByVal indexer As Int32) As Line
        Get
            Return Line(indexer)
        End Get
    End Property
    ''' <summary>
    ''' Signed area by the trapezoid form of the shoelace formula: each edge adds (x1-x2)*(y1+y2),
    ''' and half the sum is positive for counterclockwise order with y up. For the square
    ''' (0,0),(1,0),(1,1),(0,1) only the edge from (1,1) to (0,1) contributes, 1*2, giving 1.
    ''' Reversing the order gives -1.
    ''' </summary>
    Public ReadOnly Property AreaVector() As Double
        Get
            Dim num As Double = 0
            For Each Lin As Line In myLines
                Dim x1, y1, x2, y2 As Single
                If Lin.bulge = 0 Then
                    x1 = Lin.StartPointF.X : y1 = Lin.StartPointF.Y : x2 = Lin.EndPointF.X : y2 = Lin.EndPointF.Y
                    num += (x1 - x2) * (y1 + y2)

                Else
                    'calculates the interpolated point on a bulge line with a 1+18/2 degrees method
                    Dim dTheta As Single = Lin.Theta / 18
                    ' Samples 19 points at equal angle steps from Thetanode. Math.Cos and Math.Sin
                    ' take radians, so an arc with Theta = pi is stepped every pi/18, and each
                    ' chord is then treated like a straight edge.
                    For i As Integer = 1 To 18
                        Dim theta1 As Single = Lin.Thetanode + dTheta * (i - 1)
                        Dim theta2 As Single = Lin.Thetanode + dTheta * (i)
                        x1 = Lin.ArcCenter.X + Lin.Radius * Math.Cos(theta1)
                        y1 = Lin.ArcCenter.Y + Lin.Radius * Math.Sin(theta1)
                        x2 = Lin.ArcCenter.X + Lin.Radius * Math.Cos(theta2)
                        y2 = Lin.ArcCenter.Y + Lin.Radius * Math.Sin(theta2)
                        num += (x1 - x2) * (y1 + y2)
                    Next
                End If
            Next
            num = num / 2
            Return num
        End Get
    End Property
    ''' <summary>
    ''' Second moment about the horizontal axis through the centroid. Coordinates are first shifted
    ''' by CG, then each edge adds (x1-x2)*(y1^3+y1^2*y2+y1*y2^2+y2^3), and the sum over 12 is the
    ''' area integral of y squared. For a unit square centred on its centroid the two horizontal
    ''' edges each add 0.5, giving 1/12, the usual b*h^3/12.
    ''' </summary>
    Public ReadOnly Property InertiaX() As Double
        Get
            Dim inertia As Double
            If IsCircular() Then
                ' Circle: pi*r^4/4 from the first arc's radius, the same value for both axes.
                Return Math.PI * Line(0).Radius ^ 4 / 4
            Else
                inertia = 0
                Dim xg As Double = CG.x
                Dim yg As Double = CG.y
                For Each Lin As Line In myLines
                    Dim x1, y1, x2, y2 As Double
                    If Lin.bulge = 0 Then
                        x1 = Lin.StartPointF.X - xg : y1 = Lin.StartPointF.Y - yg : x2 = Lin.EndPointF.X - xg : y2 = Lin.EndPointF.Y - yg
                        inertia += (x1 - x2) * ((y1 ^ 3) + (y1 ^ 2 * y2) + (y1 * y2 ^ 2) + (y2 ^ 3))

                    Else
                        'calculates the interpolated point on a bulge line with a 1+18/2 degrees method
                        Dim dTheta As Double = Lin.Theta / 18
                        For i As Integer = 1 To 18
                            Dim theta1 As Double = Lin.Thetanode + dTheta * (i - 1)
                            Dim theta2 As Double = Lin.Thetanode + dTheta * (i)
                            x1 = Lin.ArcCenter.X + Lin.Radius * Math.Cos(theta1) - xg
                            y1 = Lin.ArcCenter.Y + Lin.Radius * Math.Sin(theta1) - yg
                            x2 = Lin.ArcCenter.X + Lin.Radius * Math.Cos(theta2) - xg
                            y2 = Lin.ArcCenter.Y + Lin.Radius * Math.Sin(theta2) - yg
                            inertia += (x1 - x2) * ((y1 ^ 3) + (y1 ^ 2 * y2) + (y1 * y2 ^ 2) + (y2 ^ 3))
                        Next
                    End If
                Next
                ' Math.Abs makes the result independent of winding direction.
                inertia = Math.Abs(inertia) / 12
            End If
            Return inertia
        End Get
    End Property
    ''' <summary>
    ''' InertiaX with the roles of x and y swapped. It uses (y2-y1) because the integral of x
    ''' squared runs along the change in y.
    ''' </summary>
    Public ReadOnly Property InertiaY() As Double
        Get
            Dim inertia As Double
            If IsCircular() Then
                Return Math.PI * Line(0).Radius ^ 4 / 4
            Else
                inertia = 0
                Dim xg As Double = CG.x
                Dim yg As Double = CG.y

                For Each Lin As Line In myLines
                    Dim x1, y1, x2, y2 As Double
                    If Lin.bulge = 0 Then
                        x1 = Lin.StartPointF.X - xg : y1 = Lin.StartPointF.Y - yg : x2 = Lin.EndPointF.X - xg : y2 = Lin.EndPointF.Y - yg
                        inertia += (y2 - y1) * ((x1 ^ 3) + (x1 ^ 2 * x2) + (x2 ^ 2 * x1) + (x2 ^ 3))

                    Else
                        'calculates the interpolated point on a bulge line with a 1+18/2 degrees method
                        Dim dTheta As Double = Lin.Theta / 18
                        For i As Integer = 1 To 18
                            Dim theta1 As Double = Lin.Thetanode + dTheta * (i - 1)
                            Dim theta2 As Double = Lin.Thetanode + dTheta * (i)
                            x1 = Lin.ArcCenter.X + Lin.Radius * Math.Cos(theta1) - xg
                            y1 = Lin.ArcCenter.Y + Lin.Radius * Math.Sin(theta1) - yg
                            x2 = Lin.ArcCenter.X + Lin.Radius * Math.Cos(theta2) - xg
                            y2 = Lin.ArcCenter.Y + Lin.Radius * Math.Sin(theta2) - yg
                            inertia += (y2 - y1) * ((x1 ^ 3) + (x1 ^ 2 * x2) + (x2 ^ 2 * x1) + (x2 ^ 3))
                        Next
                    End If
                Next
                inertia = Math.Abs(inertia) / 12
            End If
            Return inertia
        End Get
    End Property
    ''' <summary>
    ''' Product of area about the centroid axes, from the same chord loop with its own cubic
    ''' weights, summed and divided by 72. A circle returns 0, and Math.Abs keeps the result
    ''' non-negative.
    ''' </summary>
    Public ReadOnly Property InertiaXY() As Double
        Get
            Dim inertia As Double
            If IsCircular() Then
                Return 0
            Else
                inertia = 0
                Dim xg As Double = CG.x
                Dim yg As Double = CG.y

                For Each Lin As Line In myLines
                    Dim x1, y1, x2, y2 As Double
                    If Lin.bulge = 0 Then
                        x1 = Lin.StartPointF.X - xg : y1 = Lin.StartPointF.Y - yg : x2 = Lin.EndPointF.X - xg : y2 = Lin.EndPointF.Y - yg
                        inertia += (x1 - x2) * (x2 * (9 * y2 ^ 2 + 6 * y1 * y2 + 3 * y1 ^ 2) + x1 * (9 * y1 ^ 2 + 6 * y1 * y2 + 3 * y2 ^ 2))

                    Else
                        'calculates the interpolated point on a bulge line with a 1+18/2 degrees method
                        Dim dTheta As Double = Lin.Theta / 18
                        For i As Integer = 1 To 18
                            Dim theta1 As Double = Lin.Thetanode + dTheta * (i - 1)
                            Dim theta2 As Double = Lin.Thetanode + dTheta * (i)
                            x1 = Lin.ArcCenter.X + Lin.Radius * Math.Cos(theta1) - xg
                            y1 = Lin.ArcCenter.Y + Lin.Radius * Math.Sin(theta1) - yg
                            x2 = Lin.ArcCenter.X + Lin.Radius * Math.Cos(theta2) - xg
                            y2 = Lin.ArcCenter.Y + Lin.Radius * Math.Sin(theta2) - yg
                            inertia += (x1 - x2) * (x2 * (9 * y2 ^ 2 + 6 * y1 * y2 + 3 * y1 ^ 2) + x1 * (9 * y1 ^ 2 + 6 * y1 * y2 + 3 * y2 ^ 2))
                        Next
                    End If
                Next
                inertia = Math.Abs(inertia) / 72
            End If
            Return inertia
        End Get
    End Property

    ''' <summary>
    ''' Recomputed on every call by walking all lines. CalculatedArea gives the cached value.
    ''' </summary>
    Public ReadOnly Property Area() As Double
        Get
            If IsCircular() Then
                Return Math.PI * Line(0).Radius ^ 2
            Else
                Return Math.Abs(AreaVector())
            End If

        End Get
    End Property

    Public Sub toggleselection()
        isselected = Not isselected
    End Sub
    Public Sub selectme()
        isselected = True
    End Sub
    Public Sub deselectme()
        isselected = False
    End Sub
    Public Property selection() As Boolean
        Get
            Return isselected
        End Get
        Set(ByVal value As Boolean)
            isselected = value
        End Set
    End Property
    Public ReadOnly Property CalculatedArea() As Double
        Get
            Return mycalculatedarea
        End Get
    End Property
    ''' <summary>
    ''' Orders by cached area, so sorting puts smaller outlines first. obj must be a Polyline for
    ''' the cast to succeed.
    ''' </summary>
    Public Function CompareTo(ByVal obj As Object) As Integer Implements IComparable.CompareTo
        Dim asurface As Polyline = CType(obj, Polyline)
        Return mycalculatedarea.CompareTo(asurface.mycalculatedarea)
    End Function
    ''' <summary>
    ''' Reverses both the list order and each line's direction, flipping the winding: AreaVector
    ''' changes sign, while Area and the inertias do not.
    ''' </summary>
    Public Sub reverse()
        Lines.Reverse()
        For Each Lin As Line In Lines
            Lin.reverse()
        Next
    End Sub

    ''' <summary>
    ''' True for exactly two lines whose ends meet start-to-end both ways, with at least one bulge
    ''' within 0.001 of 1.
    ''' </summary>
    Public ReadOnly Property IsCircular() As Boolean
        Get
            If Lines.Count <> 2 Then Return False
            Dim Line1 As Line = Me.Line(0)
            Dim Line2 As Line = Me.Line(1)
            If Math.Abs(Line1.bulge - 1) >= 0.001 And Math.Abs(Line2.bulge - 1) >= 0.001 Then Return False
            If Not Line1.StartPointF = Line2.EndPointF Then Return False
            If Not Line1.EndPointF = Line2.StartPointF Then Return False
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Four straight lines; only the count and the bulges are checked, not whether the lines
    ''' connect.
    ''' </summary>
    Public ReadOnly Property IsQuad() As Boolean
        Get
            If Lines.Count <> 4 Then Return False
            For Each Lin As Line In Lines
                If Lin.bulge <> 0 Then Return False
            Next
            Return True
        End Get
    End Property
    Public ReadOnly Property IsTri() As Boolean
        Get
            If Lines.Count <> 3 Then Return False
            For Each Lin As Line In Lines
                If Lin.bulge <> 0 Then Return False
            Next
            Return True
        End Get
    End Property

    Public Property Na() As Int32
        Get
            Return myNa
        End Get
        Set(ByVal value As Int32)
            myNa = value
        End Set
    End Property
    Public Property Nb() As Int32
        Get
            Return myNb
        End Get
        Set(ByVal value As Int32)
            myNb = value
        End Set
    End Property

    Public ReadOnly Property Quads()
        Get
            Return Quads(myNa, myNb)
        End Get
    End Property
    ''' <summary>
    ''' Returns an empty list for anything but IsQuad. Otherwise it fills a (na+1) by (nb+1) node
    ''' grid from the start points of the four lines and builds na*nb four-sided polylines from
    ''' neighbouring nodes. The defaults 4 and 4 give 25 nodes and 16 quads.
    ''' </summary>
    Public ReadOnly Property Quads(ByVal na As Int32, ByVal nb As Int32) As ArrayList
        Get
            Quads = New ArrayList
            If Not IsQuad() Then Return Quads

            'distribute the nodes on the sides of the original quad 
            Dim nodesarray(na, nb) As PointF
            Dim p1 As PointF = Line(0).StartPointF 'left
            Dim p2 As PointF = Line(1).StartPointF 'top
            Dim p3 As PointF = Line(2).StartPointF 'right
            Dim p4 As PointF = Line(3).StartPointF 'bottom
            ' With s = I/na and t = j/nb (VB "/" divides in floating point, so these are
            ' fractions), p1 weighs (1-s)(1-t), p2 s(1-t), p4 t(1-s) and p3 s*t. For p1=(0,0),
            ' p2=(1,0), p3=(1,1), p4=(0,1) and na=nb=4, node(2,1) has s=0.5 and t=0.25, so it
            ' lands at (0.5, 0.25).
            For I As Int32 = 0 To na
                For j As Int32 = 0 To nb
                    'each node has a w1 w2 w3 w4 which are weight factors 
                    'and by the multiplication of them by the co-ord 
                    ' of each point the final co-ordinates would be obtained . 
                    Dim node As New PointF
                    'Node.x= P1.x * W1 +  P2.x * W2  + P3.x * W3  + P4.x * W4 
                    'Node.y= P1.y * W1 +  P2.y * W2  + P3.y * W3  + P4.y * W4
                    node.X = p1.X * (1 - I / na) * (1 - j / nb) + p2.X * (I / na) * (1 - j / nb) + p4.X * (j / nb) * (1 - I / na) + p3.X * (I / na * j / nb)
                    node.Y = p1.Y * (1 - I / na) * (1 - j / nb) + p2.Y * (I / na) * (1 - j / nb) + p4.Y * (j / nb) * (1 - I / na) + p3.Y * (I / na * j / nb)
                    nodesarray(I, j) = node
                Next j
            Next I
            'create final quads
            For i As Int32 = 0 To na - 1
                For j As Int32 = 0 To nb - 1
                    Dim fQuad As New Polyline
                    ' Each sub-quad runs (i,j), (i,j+1), (i+1,j+1), (i+1,j) and back to the start.
                    ' Addline refreshes its cached area as each side goes in.
                    fQuad.Addline(New Line(nodesarray(i, j), nodesarray(i, j + 1), 0))
                    fQuad.Addline(New Line(nodesarray(i, j + 1), nodesarray(i + 1, j + 1), 0))
                    fQuad.Addline(New Line(nodesarray(i + 1, j + 1), nodesarray(i + 1, j), 0))
                    fQuad.Addline(New Line(nodesarray(i + 1, j), nodesarray(i, j), 0))
                    Quads.Add(fQuad)
                Next j
            Next i

        End Get
    End Property
    Public Overridable ReadOnly Property Summary() As String
        Get
            Summary = ""
            Summary += "Area: " & Math.Round(CalculatedArea, 3) & vbNewLine
        End Get
    End Property

    Public Property CGIsUserDefined() As Boolean
        Get
            Return Me.myCGIsUserDefined
        End Get
        Set(ByVal value As Boolean)
            Me.myCGIsUserDefined = value
        End Set
    End Property
    Public Property CGIsCalculated() As Boolean
        Get
            Return Not Me.myCGIsUserDefined
        End Get
        Set(ByVal value As Boolean)
            Me.myCGIsUserDefined = Not value
        End Set
    End Property
    Public Property CG() As Pointd
        Get
            If Me.CGIsUserDefined Then Return mycg
            Dim xg, yg, num As Double
            ' A circle's centroid is the midpoint of its first arc's two ends, and it is not
            ' stored in mycg.
            If Me.IsCircular Then
                Dim startPt As PointF = Me.Line(0).StartPointF
                Dim endPt As PointF = Me.Line(0).EndPointF
                Return New Pointd((startPt.X + endPt.X) / 2, (startPt.Y + endPt.Y) / 2)
            End If
            ' Divides by the signed AreaVector rather than Area, so the sums and the divisor
            ' change sign together and either winding gives the same point.
            num = Me.AreaVector()
            For Each Lin As Line In Lines
                Dim _x1, _y1, _x2, _y2 As Double
                If Lin.bulge = 0 Then
                    _x1 = Lin.StartPointF.X : _y1 = Lin.StartPointF.Y : _x2 = Lin.EndPointF.X : _y2 = Lin.EndPointF.Y
                    xg += (_x1 - _x2) * (_y1 ^ 2 + _y1 * _y2 + _y2 ^ 2)
                    yg += (_y2 - _y1) * (_x1 ^ 2 + _x1 * _x2 + _x2 ^ 2)
                Else
                    'calculates the interpolated point on a bulge line with a 1+18/2 degrees method
                    Dim dTheta As Single = Lin.Theta / 18
                    For i As Int32 = 1 To 18
                        Dim theta1 As Double = Lin.Thetanode + dTheta * (i - 1)
                        Dim theta2 As Double = Lin.Thetanode + dTheta * (i)
                        _x1 = Lin.ArcCenter.X + Lin.Radius * Math.Cos(theta1)
                        _y1 = Lin.ArcCenter.Y + Lin.Radius * Math.Sin(theta1)
                        _x2 = Lin.ArcCenter.X + Lin.Radius * Math.Cos(theta2)
                        _y2 = Lin.ArcCenter.Y + Lin.Radius * Math.Sin(theta2)
                        xg += (_x1 - _x2) * (_y1 ^ 2 + _y1 * _y2 + _y2 ^ 2)
                        yg += (_y2 - _y1) * (_x1 ^ 2 + _x1 * _x2 + _x2 ^ 2)
                    Next
                End If
            Next
            ' xg over 6 times the signed area is the centroid's y, and yg over the same gives its
            ' x, hence the swapped order. For the unit square (0,0),(1,0),(1,1),(0,1) only the
            ' edge from (1,0) to (1,1) adds to yg, 1*3 = 3, and 3/6 = 0.5.
            mycg = New Pointd(yg / (6 * num), xg / (6 * num))
            Return mycg
        End Get
        Set(ByVal value As Pointd)
            myCGIsUserDefined = True
            mycg = value
        End Set
    End Property
    Public Property CGOrderedPair() As String
        Get
            Return CG.OrderedPair
        End Get
        Set(ByVal value As String)
            ' The flag is set first so CG hands back the stored mycg and the OrderedPair edit is
            ' kept. Otherwise the edit would land on a point the next read recomputes.
            myCGIsUserDefined = True
            CG.OrderedPair = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Calls Moveby on each line's start point by the vector. The cached area and centroid are not
    ''' recalculated here.
    ''' </summary>
    Public Sub moveby(ByVal vector As PointF)
        For Each Lin As Line In Lines
            Lin.StartPoint.Moveby(vector)
        Next
    End Sub

    ''' <summary>
    ''' Deep copy through a BinaryFormatter round trip, so every object reachable from the outline
    ''' must be serializable.
    ''' </summary>
    Public ReadOnly Property Clone() As Polyline
        Get
            Dim abf As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
            Dim ams As New System.IO.MemoryStream
            abf.Serialize(ams, Me)
            ams.Position = 0
            Return abf.Deserialize(ams)
        End Get
    End Property
End Class
End Namespace
