' Stateless plane-geometry helpers on points and lines: the circumcentre of three points and the
' arc bulge derived from it, point-to-line distance, a perpendicular offset, rotation, direction
' angles and line intersections. Bulgeof is built on CircumCircleCenterof and anglebet, and
' Perpend2 combines GetAngle with Rotate. The Line overloads read start and end points, Slope, X4Y
' and Y4X from the Line type. Angles from anglebet are in radians, while Rotate, Rad and GetAngle
' work in degrees.
Namespace GraphicsObjects
    Public Class Geometry
        ''' <summary>
        ''' Each equation states that the centre is as far from one point as from the next:
        ''' expanding |C-P1|² = |C-P2|² gives 2x(x1-x2) + 2y(y1-y2) = (x1²-x2²) + (y1²-y2²), and P2
        ''' with P3 gives the second equation.
        ''' </summary>
        Shared Function CircumCircleCenterof(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal x3 As Double, ByVal y3 As Double) As Pointd
            Dim x, y As Double
            ' The grid is a combination of these functions:
            '         |x1, y1, f1|     |x1, y1, 1|     |x1, y1, 1|
            ' Delta = |x2, y2, f2|  X  |x2, y2, 1| , X = |x2, y2, 1| ,          
            '         |x3, y3, f3|     |x3, y3, 1|     |x3, y3, 1| 
            ' So, we need know Delta and X:
            ' Delta = (x1 - x2)(y2-y3) - (x2-x3)(y1-y2), if y2 <> y3
            Dim xir As Double = x1 - x2
            Dim yir As Double = y1 - y2
            Dim xrs As Double = x2 - x3
            Dim yrs As Double = y2 - y3
            ' These differences of squares are the right-hand sides of those two equations.
            Dim xi2 As Double = x1 * x1 - x2 * x2
            Dim yi2 As Double = y1 * y1 - y2 * y2
            Dim xs2 As Double = x2 * x2 - x3 * x3
            Dim ys2 As Double = y2 * y2 - y3 * y3

            ' aDelta is twice the determinant of the 2x2 system. Collinear points make it zero,
            ' and then the Double divisions below give infinity or NaN rather than raising an
            ' error.
            Dim aDelta = 2 * (xir * yrs - yir * xrs)

            ' Cramer's rule. For (0,0), (2,0) and (0,2), aDelta = 8 and both numerators are 8,
            ' which gives the centre (1, 1).
            x = (yrs * (xi2 + yi2) - yir * (xs2 + ys2)) / aDelta
            y = (xir * (xs2 + ys2) - xrs * (xi2 + yi2)) / aDelta
            Return New Pointd(x, y)
        End Function

        Public Shared Function CircumCircleCenterof(p1 As System.Drawing.PointF, p2 As System.Drawing.PointF, p3 As System.Drawing.PointF) As Pointd
            Return CircumCircleCenterof(p1.X, p1.Y, p2.X, p2.Y, p3.X, p3.Y)
        End Function


        ''' <summary>
        ''' Bulge of the arc from p1 to p2 through p3: minus the tangent of a quarter of the angle
        ''' swept about the circumcentre, so a semicircle has magnitude 1.
        ''' </summary>
        Public Shared Function Bulgeof(p1 As System.Drawing.PointF, ByVal p2 As System.Drawing.PointF, ByVal p3 As System.Drawing.PointF) As Single
            Dim aCenter = CircumCircleCenterof(p1.X, p1.Y, p2.X, p2.Y, p3.X, p3.Y)
            Dim cenP As New PointF(aCenter.x, aCenter.y)
            Dim theta As Double
            ' By default the sweep goes the long way round, one full turn below the direct
            ' difference of the angles.
            theta = (anglebet(cenP, p1) - anglebet(cenP, p2) - Math.PI * 2)
            ' The direct difference is used when p3's angle lies strictly between p1's and p2's.
            ' With p1 (1,0), p2 (-1,0) and p3 (0,1), the angles about (0,0) are 0, π and π/2,
            ' theta = -π and the result is 1; with p3 (0,-1), theta = -3π and the result is -1.
            If (anglebet(cenP, p1) - anglebet(cenP, p3)) * (anglebet(cenP, p3) - anglebet(cenP, p2)) > 0 Then
                theta = anglebet(cenP, p1) - anglebet(cenP, p2)
            End If
            Return -Math.Tan(theta / 4)
        End Function
        Public Shared Function Bulgeof(aline As Line, ByVal p3 As System.Drawing.PointF) As Single
            Return Geometry.Bulgeof(aline.StartPointF, aline.EndPointF, p3)
        End Function

        ''' <summary>
        ''' Direction from aStart to anEnd in radians between -π and π, measured from the positive X
        ''' axis; (0,0) to (0,1) gives π/2.
        ''' </summary>
        Public Shared Function anglebet(aStart As System.Drawing.PointF, anEnd As System.Drawing.PointF)
            Return Math.Atan2(anEnd.Y - aStart.Y, anEnd.X - aStart.X)
        End Function

        ''' <summary>
        ''' Perpendicular distance from (x0, y0) to the unbounded line through (x1, y1) and (X2,
        ''' Y2).
        ''' </summary>
        Public Shared Function LineDistance(ByVal x0 As Double, ByVal y0 As Double, ByVal x1 As Double, ByVal y1 As Double, ByVal X2 As Double, ByVal Y2 As Double) As Double
            Dim A As Double
            Dim B As Double
            ' Vertical and horizontal lines are measured straight across; the vertical branch also
            ' takes coinciding endpoints.
            If x1 = X2 Then Return Math.Abs(x1 - x0)
            If y1 = Y2 Then Return Math.Abs(y1 - y0)
            ' Cross-product form: for the line (0,0)-(4,4) and the point (4,0), A = B = 4 and the
            ' result is 16 / √32 ≈ 2.83.
            A = X2 - x1                               ' Tim do dai phep chieu.
            B = Y2 - y1                               ' Sau do tinh do dai doan vuong goc
            ' Tra ket qua
            Return Math.Abs(B * x0 - A * y0 + X2 * y1 - x1 * Y2) / Math.Sqrt(A * A + B * B)
        End Function

        Public Shared Function LineDistance(apoint As System.Drawing.PointF, aline As Line) As Double
            Return LineDistance(apoint.X, apoint.Y, aline.StartPointF.X, aline.StartPointF.Y, aline.EndPointF.X, aline.EndPointF.Y)
        End Function

        ''' <summary>
        ''' Moves P3 a distance Dis at right angles to the direction from P1 to P2.
        ''' </summary>
        Public Shared Function Perpend2(ByVal P1 As PointF, ByVal P2 As System.Drawing.PointF, ByVal P3 As System.Drawing.PointF, ByVal Dis As Double) As PointF
            Dim P As PointF
            Dim angle As Single
            Dim cx As Double
            Dim cy As Double
            Dim P4A As PointF
            Dim P5A As PointF
            Dim P6A As PointF
            ' The working frame puts the lower corner of P1 and P2 at the origin, and the same
            ' offset is added back at the end.
            cx = Math.Min(P1.X, P2.X)
            cy = Math.Min(P1.Y, P2.Y)
            P4A = New PointF(P1.X - cx, P1.Y - cy)
            P5A = New PointF(P2.X - cx, P2.Y - cy)
            ' A third point level with P1, directly across from P2, makes GetAngle return the
            ' direction from P1 to P2.
            P6A = New PointF(P5A.X, P4A.Y)
            angle = GetAngle(P4A, P5A, P6A)
            P6A = New PointF(P3.X - cx, P3.Y - cy)
            ' Rotating by -angle lays the line along the X axis, so the offset is a plain Y shift
            ' before rotating back. With P1 (0,0), P2 (10,0), P3 (5,0) and Dis 2, angle is 0 and
            ' the result is (5, -2).
            P6A = Rotate(P6A, -angle)
            P = New PointF(P6A.X, P6A.Y - Dis)
            P = Rotate(P, angle)
            P = New PointF(P.X + cx, P.Y + cy)
            Return P
        End Function

        ''' <summary>
        ''' Rotates about the origin by Angle degrees, counter-clockwise when Y points up; (1,0)
        ''' turned by 90 gives about (0,1). A zero angle returns P unchanged, with no rounding.
        ''' </summary>
        Public Shared Function Rotate(P As PointF, Angle As Single) As PointF
            Dim X As Double
            Dim Y As Double
            Dim co As Double
            Dim Si As Double
            If Angle <> 0 Then
                Si = Math.Sin(Rad(Angle))
                co = Math.Cos(Rad(Angle))
                X = co * P.X - Si * P.Y
                Y = Si * P.X + co * P.Y
                Rotate = New PointF(X, Y)
            Else
                Rotate = P
            End If
        End Function

        Public Shared Function Rad(Angle As Single) As Single
            Return Angle * System.Math.PI / 180
        End Function

        ''' <summary>
        ''' Direction from P1 to P2 in degrees, from 0 to 360. The angle at P1 between P1→P2 and
        ''' P1→P3 is found from the three side lengths with the half-angle formula, then placed in a
        ''' quadrant by comparing P1 with P2 alone.
        ''' </summary>
        Public Shared Function GetAngle(ByVal P1 As PointF, ByVal P2 As PointF, ByVal P3 As PointF) As Single
            Dim Cos As Single, A As Single, B As Single, c As Single

            Dim x0 = CDbl(P1.X)
            Dim y0 = CDbl(P1.Y)
            Dim x1 = CDbl(P2.X)
            Dim y1 = CDbl(P2.Y)
            Dim X4 = CDbl(P3.X)
            Dim Y4 = CDbl(P3.Y)

            A = Math.Pow((((x0 - x1) ^ 2) + ((y0 - y1) ^ 2)), 0.5)
            x1 = X4
            y1 = Y4
            B = Math.Pow((((x0 - x1) ^ 2) + ((y0 - y1) ^ 2)), 0.5)
            x0 = CDbl(P2.X)
            y0 = CDbl(P2.Y)
            c = Math.Pow((((x0 - x1) ^ 2) + ((y0 - y1) ^ 2)), 0.5)

            Dim a1, b1, c1, p As Double
            ' a1 is the side opposite P1, so the formula below yields the angle at P1.
            a1 = c : b1 = A : c1 = B

            ' A zero-length side leaves Cos at 0 before the quadrant step.
            If a1 = 0 Or b1 = 0 Or c1 = 0 Then
            Else
                p = (a1 + b1 + c1) / 2
                If (p < c1) Then Return 0
                If (p < a1 Or p < b1) Then Return 0
                On Error Resume Next 'toan hoc xu ly qua thuc te khong khop, dan den bi am->error??
                ' The 200/π factor gives grads, which An360 converts to degrees. For P1 (0,0), P2
                ' (3,4) and P3 (3,0), the sides are 5, 3 and 4, p = 6, the root is 0.5 and the
                ' angle is 53.13°.
                Cos = 2 * Math.Atan(Math.Pow(((p - b1) * (p - c1) / p / (p - a1)), 0.5)) * (200 / Math.PI)
                Cos = An360(Cos)
            End If
            ' Axis-aligned directions get exact values. Otherwise, with larger Y counted as up, P2
            ' up-left of P1 gives 180 - Cos, down-left Cos + 180, down-right 360 - Cos, and
            ' up-right keeps Cos. Coinciding P1 and P2 fall through with Cos at 0.
            A = P1.X : B = P1.Y : x1 = P2.X : y1 = P2.Y
            If A = x1 Then
                If B > y1 Then
                    Cos = 270
                Else
                    If B < y1 Then
                        Cos = 90
                    End If
                End If
            Else
                If B = y1 Then
                    If A > x1 Then
                        Cos = 180
                    Else
                        If A < x1 Then
                            Cos = 0
                        End If
                    End If
                Else
                    If A > x1 And B < y1 Then
                        Cos = 90 - Cos + 90
                    Else
                        If A > x1 And B > y1 Then
                            Cos = Cos + 180
                        Else
                            If A < x1 And B > y1 Then
                                Cos = 90 - Cos + 270
                            End If
                        End If
                    End If
                End If
            End If
            Return Cos
        End Function

        ''' <summary>
        ''' Grads to degrees: dividing by 1.111… (10/9) turns 100 grads into 90 degrees.
        ''' </summary>
        Public Shared Function An360(An As Single) As Single
            If An <> 0 Then An360 = An / 1.11111111111111 Else An360 = 0
        End Function

        ''' <summary>
        ''' Finds the X where the two extended lines cross and returns True only when it lies
        ''' strictly between LineA's start and end X. For LineA (0,0)-(4,4) and LineB (0,4)-(4,0),
        ''' the slopes are 1 and -1, X = 2 and the product is 4, so the result is True; a crossing
        ''' exactly at an endpoint gives 0 and False.
        ''' </summary>
        Public Shared Function IsIntersectionof(ByVal LineA As Line, ByVal LineB As Line) As Boolean
            Dim X1, X2, Y1, Y2, X3, X4, Y3, Y4, Slope1, Slope2, X, Y As Single
            X1 = LineA.StartPoint.X
            Y1 = LineA.StartPoint.Y
            X3 = LineB.StartPoint.X
            Y3 = LineB.StartPoint.Y
            Slope1 = (LineA.EndPoint.Y - LineA.StartPoint.Y) / (LineA.EndPoint.X - LineA.StartPoint.X)
            Slope2 = (LineB.EndPoint.Y - LineB.StartPoint.Y) / (LineB.EndPoint.X - LineB.StartPoint.X)
            X = (X1 * Slope1 - X3 * Slope2 - Y1 + Y3) / (Slope1 - Slope2)
            ' A vertical LineB has an infinite slope, so its own X is where the lines cross.
            If Single.IsInfinity(Slope2) Then X = X3
            If (X1 - X) * (X - LineA.EndPoint.X) > 0 Then
                Return True
            Else
                Return False
            End If
        End Function

        ''' <summary>
        ''' Same test, with Pt1-Pt2 as the first line and Pt3-Pt4 as the second.
        ''' </summary>
        Public Shared Function IsIntersectionof(ByVal Pt1 As System.Drawing.PointF, ByVal Pt2 As System.Drawing.PointF, ByVal Pt3 As System.Drawing.PointF, ByVal Pt4 As System.Drawing.PointF) As Boolean
            Dim X1, Y1, X3, Y3, Slope1, Slope2, X, Y As Single
            X1 = Pt1.X
            Y1 = Pt1.Y
            X3 = Pt3.X
            Y3 = Pt3.Y
            Slope1 = (Pt2.Y - Pt1.Y) / (Pt2.X - Pt1.X)
            Slope2 = (Pt4.Y - Pt3.Y) / (Pt4.X - Pt3.X)
            X = (X1 * Slope1 - X3 * Slope2 - Y1 + Y3) / (Slope1 - Slope2)
            If Single.IsInfinity(Slope2) Then X = X3
            If (X1 - X) * (X - Pt2.X) > 0 Then
                Return True
            Else
                Return False
            End If
        End Function

        ''' <summary>
        ''' Crossing point of the two unbounded lines, found from their slopes and start points.
        ''' </summary>
        Public Shared Function Intersectionof(ByVal aline As Line, ByVal otherline As Line) As PointF
            Dim x, y As Single
            Dim x1, y1 As Single
            Dim x2, y2 As Single
            Dim a As Single
            Dim b As Single

            x1 = aline.StartPointF.X
            y1 = aline.StartPointF.Y

            x2 = otherline.StartPointF.X
            y2 = otherline.StartPointF.Y
            Dim k1 As Single = aline.Slope
            Dim k2 As Single = otherline.Slope
            ' Zero slopes are checked before infinite ones, so a horizontal aline against a
            ' vertical otherline is settled in this first branch.
            If k1 = 0 Then
                y = y1
                x = otherline.X4Y(y)
                Return New PointF(x, y)
            End If
            If k2 = 0 Then
                y = y2
                x = aline.X4Y(y)
                Return New PointF(x, y)
            End If
            If Single.IsInfinity(k1) Then
                x = x1
                y = otherline.Y4X(x)
                Return New PointF(x, y)
            End If
            If Single.IsInfinity(k2) Then
                x = x2
                y = aline.Y4X(x)
                Return New PointF(x, y)
            End If
            ' Solves k1(x - x1) + y1 = k2(x - x2) + y2; for slopes 1 and -1 through (0,0) and
            ' (0,4) this gives (2, 2). Equal slopes make k1 - k2 zero, and the Single result is
            ' not finite.
            x = (x1 * k1 - x2 * k2 - y1 + y2) / (k1 - k2)
            b = y1 - k1 * x1
            y = k1 * x + b
            Return New PointF(x, y)
        End Function

        ''' <summary>
        ''' Foot of the perpendicular from apoint to aline.
        ''' </summary>
        Public Shared Function Intersectionof(ByVal aline As Line, ByVal apoint As System.Drawing.PointF) As PointF
            Dim X1, Y1, X2, Y2 As Single
            Dim Slope1, Slope2, X, Y, PointX, PointY, Ci As Single
            X1 = aline.StartPointF.X
            Y1 = aline.StartPointF.Y
            X2 = apoint.X
            Y2 = apoint.Y
            Slope1 = aline.Slope
            ' For a horizontal line this divides by zero in floating point, which gives infinity
            ' without an error; that case returns before Slope2 is used.
            Slope2 = CSng(-1 / Slope1)
            If Slope1 = 0 Then
                Y = Y1
                X = X2
                Return New PointF(X, Y)
            End If
            If Single.IsInfinity(Slope1) Then
                X = X1
                Y = Y2
                Return New PointF(X, Y)
            End If
            ' This is where aline meets the line through apoint with slope Slope2; for slope 1
            ' through (0,0) and apoint (4,0), the foot is (2, 2).
            X = (X1 * Slope1 - X2 * Slope2 - Y1 + Y2) / (Slope1 - Slope2)
            Ci = Y1 - Slope1 * X1
            Y = Slope1 * X + Ci
            Return New PointF(X, Y)
        End Function

        ''' <summary>
        ''' Squared distance, cheaper than Distancebet when only comparing; (0,0) to (3,4) gives 25,
        ''' and Distancebet gives 5.
        ''' </summary>
        Public Shared Function SqrDistancebet(ByVal apoint As System.Drawing.PointF, ByVal Otherpoint As System.Drawing.PointF) As Single
            Dim dx, dy As Single
            dx = Otherpoint.X - apoint.X
            dy = Otherpoint.Y - apoint.Y
            Return CSng(dx ^ 2 + dy ^ 2)
        End Function
        Public Shared Function Distancebet(ByVal apoint As System.Drawing.PointF, ByVal Otherpoint As System.Drawing.PointF) As Single
            Return CSng(Math.Sqrt(SqrDistancebet(apoint, Otherpoint)))
        End Function

    End Class
End Namespace
