' Holds results sampled at points and turns them into the quantities that are drawn. Each
' SmartPoint owns a Result that stores eight base values per main load case. Combination values,
' and rotated, principal and design values, are computed on every read, using the angle the point
' gets from its IRotate source. A Strip is such a source, and it rebuilds an evenly spaced row of
' SmartPoints whenever its geometry or point count changes. ContourLine walks the triangles of its
' parent Contour and uses SmartPoint arithmetic to interpolate crossing points, while ColorPalet
' maps a value between set bounds to one of 120 colours.
Namespace Results

    ''' <summary>
    ''' Stores base results for one point, one column per main load case, and derives everything
    ''' else on request. Point must be set before any rotated quantity is read, since the angle
    ''' comes from it; the SmartPoint constructors set it.
    ''' </summary>
    <Serializable()> Public Class Result
        ''' <summary>
        ''' Rows 0 to 7 follow the first eight AResult members (Rx to Qy). Columns are load-case
        ''' positions, so only main cases have storage.
        ''' </summary>
        Dim value(,) As Single
        Dim mycases As New LoadCasesList
        Dim myNmainloadcases As Integer
        Dim myPoint As SmartPoint

        ''' <summary>
        ''' Only non-combination cases get a column. The column used later is the case's position in
        ''' the full list, so this layout fits when main cases take the first positions and
        ''' combinations follow. With no main case the second dimension is empty, and any stored
        ''' read or write raises an index error.
        ''' </summary>
        Sub New(ByVal loadcases As LoadCasesList)

            ' set the linked cases (And combination)
            cases = loadcases

            ' Define the number of points
            Dim count As Integer = 0
            For Each lc In cases
                If Not lc.IsaCombo Then count += 1
            Next
            myNmainloadcases = count


            ReDim value(7, count - 1)       ' is ByDefault = 0 
            ' It has not been solve yet (or needs to be resolved)

        End Sub


        ReadOnly Property Nmainloadcases() As Integer
            Get
                Return myNmainloadcases
            End Get
        End Property


        Public Property Point() As SmartPoint
            Get
                Return myPoint
            End Get
            Set(ByVal value As SmartPoint)
                myPoint = value
            End Set
        End Property

        Public Property cases() As LoadCasesList
            Get
                Return mycases
            End Get
            Set(ByVal value As LoadCasesList)
                mycases = value
            End Set
        End Property

        ''' <summary>
        ''' Indexes 0 to 7 are stored values; higher indexes are computed from Mxx, Mxy, Myy, Qx and
        ''' Qy at this point's angle. A combination is handled first only for base indexes. For
        ''' derived indexes it falls through to the rotation code, whose own reads of the base
        ''' values pass through the combination sum, so derived combination values come from
        ''' combined base values. An index with no matching Case below leaves the Select, and the
        ''' getter yields 0.
        ''' </summary>
        Default Public Property values(ByVal forceIndex As Integer, ByVal CaseIndex As Integer) As Single
            ' This proc solve in real time the value basedon the force matrix
            Get
                'forceIndex gives the type of force matrix

                ' First check if the index represents a combination
                Dim thecase As LoadCase = cases.Item(CaseIndex)
                If thecase.IsaCombo AndAlso forceIndex <= 7 Then

                    ' Sum Up the results from combination entries
                    Dim sum As Single
                    For Each entry In thecase.ComboEntries
                        ' Recursive: an entry that is itself a combination sums its own entries.
                        ' Example: entries (case 0, 1.35) and (case 1, 1.5) give Mxx = 1.35 × Mxx
                        ' of case 0 + 1.5 × Mxx of case 1.
                        sum += Me.values(forceIndex, cases.IndexOf(entry.Loadcase)) * entry.Factor
                    Next

                    Return sum

                End If


                ' Then proceed for loadCases

                ' Determine if the request value is a base value (in x,y coord system)
                ' or a derived value (on an arbitrary system 
                If forceIndex <= 7 Then
                    ' this is a base result
                    Return value(forceIndex, CaseIndex)

                Else

                    ' Get the base force values
                    Dim Mxx As Single = Me.values(SmartPoint.AResult.Mxx, CaseIndex)
                    Dim Mxy As Single = Me.values(SmartPoint.AResult.Mxy, CaseIndex)
                    Dim Myy As Single = Me.values(SmartPoint.AResult.Myy, CaseIndex)
                    Dim Qx As Single = Me.values(SmartPoint.AResult.Qx, CaseIndex)
                    Dim Qy As Single = Me.values(SmartPoint.AResult.Qy, CaseIndex)

                    ' Get the angle
                    Dim effTheta As Integer = Point.theta

                    ' reduce the angle if it is over 360°
                    If effTheta > 360 Then
                        ' IEEERemainder rounds the quotient to the nearest integer, so 400 becomes
                        ' 40 and 700 becomes -20. Angles within ±360 are used as they are, which
                        ' gives the same sine and cosine.
                        effTheta = Math.IEEERemainder(effTheta, 360)
                    ElseIf effTheta < -360 Then
                        effTheta = Math.IEEERemainder(effTheta, -360)
                    End If


                    ' Degrees to radians; c and s are reused by every rotated case below.
                    Dim c As Single = Math.Cos(effTheta * Math.PI / 180)
                    Dim s As Single = Math.Sin(effTheta * Math.PI / 180)

                    ' calculate result
                    Select Case forceIndex
                        Case SmartPoint.AResult.Mii
                            ' Rotation of the Mxx, Mxy, Myy set to axis i at angle theta from x.
                            ' Example: theta 90 gives c ≈ 0 and s 1, so Mii equals Myy, Mjj equals
                            ' Mxx and Mij equals -Mxy, up to rounding.
                            Return CSng(Mxx * c ^ 2 + Myy * s ^ 2 + 2 * Mxy * s * c)
                        Case SmartPoint.AResult.Mij
                            Return CSng(Mxy * (c ^ 2 - s ^ 2) + (Myy - Mxx) * s * c)
                        Case SmartPoint.AResult.Mjj
                            Return CSng(Mxx * s ^ 2 + Myy * c ^ 2 - 2 * Mxy * s * c)
                        Case SmartPoint.AResult.Qi
                            ' The shear pair rotates as a vector: Qi lies along axis i and Qj is
                            ' perpendicular to it.
                            Return CSng(Qx * c + Qy * s)
                        Case SmartPoint.AResult.Qj
                            Return CSng(-Qx * s + Qy * c)
                        Case SmartPoint.AResult.Mmax      ' Max Principal Stress
                            ' Centre plus radius of the Mohr circle, independent of theta.
                            ' Example: Mxx 10, Myy 2 and Mxy 3 give M1 6 and M2 5, so Mmax is 11
                            ' and Mmin is 1.
                            Dim M1 As Single = (Mxx + Myy) / 2
                            Dim M2 As Single = CSng(Math.Sqrt(((Mxx - Myy) / 2) ^ 2 + (Mxy) ^ 2))
                            Return CSng(M1 + M2)
                        Case SmartPoint.AResult.Mmin      ' MinPrincipal Stress
                            Dim M1 As Single = (Mxx + Myy) / 2
                            Dim M2 As Single = CSng(Math.Sqrt(((Mxx - Myy) / 2) ^ 2 + (Mxy) ^ 2))
                            Return CSng(M1 - M2)
                        Case SmartPoint.AResult.Mxxdes
                            ' Adds the magnitude of Mxy to Mxx while keeping the sign of Mxx.
                            ' Example: Mxx 10 with Mxy -3 gives 13, and Mxx -10 with Mxy 3 gives
                            ' -13. With Mxx 0 the product is 0 and the result is -Mxy.
                            If Mxx * Mxy > 0 Then
                                Return CSng(Mxx + Mxy)
                            Else
                                Return CSng(Mxx - Mxy)
                            End If
                        Case SmartPoint.AResult.Myydes
                            If Myy * Mxy > 0 Then
                                Return CSng(Myy + Mxy)
                            Else
                                Return CSng(Myy - Mxy)
                            End If
                        Case SmartPoint.AResult.Miides
                            Dim Mii As Single = values(SmartPoint.AResult.Mii, CaseIndex)
                            Dim Mij As Single = values(SmartPoint.AResult.Mij, CaseIndex)
                            Dim Mjj As Single = values(SmartPoint.AResult.Mjj, CaseIndex)

                            ' Same rule as Mxxdes, applied to the rotated pair, so the result
                            ' depends on theta.
                            If Mii * Mij > 0 Then
                                Return CSng(Mii + Mij)
                            Else
                                Return CSng(Mii - Mij)
                            End If

                        Case SmartPoint.AResult.Mjjdes
                            Dim Mii As Single = values(SmartPoint.AResult.Mii, CaseIndex)
                            Dim Mij As Single = values(SmartPoint.AResult.Mij, CaseIndex)
                            Dim Mjj As Single = values(SmartPoint.AResult.Mjj, CaseIndex)

                            If Mjj * Mij > 0 Then
                                Return CSng(Mjj + Mij)
                            Else
                                Return CSng(Mjj - Mij)
                            End If


                    End Select

                End If

            End Get

            Set(ByVal value As Single)
                ' Writes only stored cells, forceIndex 0 to 7 with a main-case column. Derived
                ' indexes or positions beyond the array raise an index error.
                Me.value(forceIndex, CaseIndex) = value
            End Set
        End Property
    End Class


    ''' <summary>
    ''' A grip point that carries a Result and an angle source. The arithmetic operators act on
    ''' position and stored base values together, so a point interpolated between two points also
    ''' gets interpolated results.
    ''' </summary>
    <Serializable()> Public Class SmartPoint
        Inherits SYTALIX.GraphicsObjects.GripPoint
        Private myResult As Results.Result
        Private myIsInside As Boolean = False
        Private myIRotate As IRotate

        Sub New(ByVal cases As LoadCasesList, ByVal myAngle As IRotate)
            myResult = New Result(cases)
            ' Back-link so the Result can read theta through this point; each constructor sets it.
            myResult.Point = Me
            myIRotate = myAngle
        End Sub

        Sub New(ByVal InsertionPoint As PointF, ByVal cases As LoadCasesList, ByVal myAngle As IRotate)

            Me.Center = InsertionPoint
            myResult = New Result(cases)
            myResult.Point = Me
            myIRotate = myAngle
        End Sub

        Sub New(ByVal x As Single, ByVal y As Single, ByVal cases As LoadCasesList, ByVal myAngle As IRotate)

            Me.Center = New PointF(x, y)
            myResult = New Result(cases)
            myResult.Point = Me
            myIRotate = myAngle

        End Sub


        Property Result() As Results.Result
            Get
                Return myResult
            End Get
            Set(ByVal value As Results.Result)
                myResult = value
            End Set
        End Property

        Property IsInside() As Boolean
            Get
                Return myIsInside
            End Get
            Set(ByVal value As Boolean)
                myIsInside = value
            End Set
        End Property

        ''' <summary>
        ''' Returns, in radians, half of atan2(2Mxy, Mxx - Myy), which is the principal direction;
        ''' theta, by contrast, is in whole degrees. Example: Mxx 10, Myy 2 and Mxy 3 give atan2(6,
        ''' 8) ≈ 0.6435, so the result is 0.3218, about 18.4°.
        ''' </summary>
        Default ReadOnly Property ThetaMax(ByVal CaseIndex As Integer) As Single
            Get
                Dim varA As Single = myResult.values(AResult.Mxx, CaseIndex) - myResult.values(AResult.Myy, CaseIndex)
                Dim varB As Single = 2 * myResult.values(AResult.Mxy, CaseIndex)

                Dim theta As Single
                ' When Mxx equals Myy, the result is π/4 for positive Mxy and 3π/4 otherwise, zero
                ' Mxy included.
                If varA = 0 Then
                    If varB > 0 Then
                        theta = CSng(Math.PI / 2)
                    Else
                        theta = CSng(3 * Math.PI / 2)
                    End If
                Else
                    theta = CSng(Math.Atan2(varB, varA))
                End If

                Return CSng(theta / 2)

            End Get
        End Property

        ReadOnly Property Maxs(ByVal CaseIndex As Integer) As Single
            Get
                Return ThetaMax(CaseIndex)
            End Get
        End Property

        ''' <summary>
        ''' Read from the rotation source on each call, so changing a Strip's Theta changes the
        ''' rotated results of its points without rebuilding them.
        ''' </summary>
        Public ReadOnly Property theta() As Integer
            Get

                Return myIRotate.Theta

            End Get
        End Property

        ''' <summary>
        ''' The result takes P1's case list and rotation source. Only stored rows 0 to 7 and
        ''' main-case columns are combined; combinations need no copy because they are summed on
        ''' read. Both operands need at least as many main-case columns as Sum.
        ''' </summary>
        Public Shared Operator +(ByVal P1 As SmartPoint, ByVal p2 As SmartPoint) As SmartPoint

            Dim cases As LoadCasesList = P1.Result.cases
            Dim Sum As SmartPoint = New SmartPoint(cases, P1.myIRotate)

            Sum.X = P1.X + p2.X
            Sum.Y = P1.Y + p2.Y

            For i As Integer = 0 To 7
                For j As Integer = 0 To Sum.Result.Nmainloadcases - 1
                    Sum.Result.values(i, j) = P1.Result.values(i, j) + p2.Result.values(i, j)
                Next
            Next

            Return Sum

        End Operator

        ''' <summary>
        ''' The operands are named P2 and p1. The result is P2 minus p1, with the case list and
        ''' rotation source taken from p1.
        ''' </summary>
        Public Shared Operator -(ByVal P2 As SmartPoint, ByVal p1 As SmartPoint) As SmartPoint

            Dim cases As LoadCasesList = p1.Result.cases
            Dim dif As SmartPoint = New SmartPoint(cases, p1.myIRotate)

            dif.X = P2.X - p1.X
            dif.Y = P2.Y - p1.Y

            For i As Integer = 0 To 7
                For j As Integer = 0 To dif.Result.Nmainloadcases - 1
                    dif.Result.values(i, j) = P2.Result.values(i, j) - p1.Result.values(i, j)
                Next
            Next

            Return dif

        End Operator

        ''' <summary>
        ''' Scales position and every stored value. GetContourPoint uses it with a fraction for
        ''' linear interpolation.
        ''' </summary>
        Public Shared Operator *(ByVal P1 As SmartPoint, ByVal factor As Single) As SmartPoint

            Dim cases As LoadCasesList = P1.Result.cases
            Dim dif As SmartPoint = New SmartPoint(cases, P1.myIRotate)

            dif.X = P1.X * factor
            dif.Y = P1.Y * factor

            For i As Integer = 0 To 7
                For j As Integer = 0 To dif.Result.Nmainloadcases - 1
                    dif.Result.values(i, j) = P1.Result.values(i, j) * factor
                Next
            Next

            Return dif

        End Operator
        Public Shared Operator *(ByVal factor As Single, ByVal P1 As SmartPoint) As SmartPoint

            Return P1 * factor

        End Operator

        ''' <summary>
        ''' Single division: a zero factor yields infinity or NaN values rather than an exception.
        ''' </summary>
        Public Shared Operator /(ByVal P1 As SmartPoint, ByVal factor As Single) As SmartPoint

            Dim cases As LoadCasesList = P1.Result.cases
            Dim dif As SmartPoint = New SmartPoint(cases, P1.myIRotate)

            dif.X = P1.X / factor
            dif.Y = P1.Y / factor

            For i As Integer = 0 To 7
                For j As Integer = 0 To dif.Result.Nmainloadcases - 1
                    dif.Result.values(i, j) = P1.Result.values(i, j) / factor
                Next
            Next

            Return dif

        End Operator

        ''' <summary>
        ''' Rx through Qy (0 to 7) are the stored rows, and Mii onward (8 to 18) are computed.
        ''' Result's indexer tells the two groups apart with forceIndex &lt;= 7, so the order here
        ''' must not change.
        ''' </summary>
        Public Enum AResult
            Rx
            Ry
            Uz
            Mxx
            Mxy
            Myy
            Qx
            Qy
            Mii
            Mij
            Mjj
            Qi
            Qj
            Mmax
            Mmin
            Mxxdes
            Myydes
            Miides
            Mjjdes
        End Enum

    End Class

    ''' <summary>
    ''' Three vertices for contouring. ContourLine reads Points(0) to Points(2), so a triangle made
    ''' with the empty constructor needs three points added before use.
    ''' </summary>
    <Serializable()> Public Class SmartTriangle

        Private myPoints As New List(Of SmartPoint)

        Sub New()

        End Sub

        Sub New(ByVal P1 As SmartPoint, ByVal P2 As SmartPoint, ByVal P3 As SmartPoint)
            myPoints.Add(P1)
            myPoints.Add(P2)
            myPoints.Add(P3)

        End Sub

        Property Points() As List(Of SmartPoint)
            Get
                Return myPoints
            End Get
            Set(ByVal value As List(Of SmartPoint))
                myPoints = value
            End Set
        End Property

    End Class
    <Serializable()> Public Class ResultLine


    End Class


    ''' <summary>
    ''' A line that samples results along its length and serves as the IRotate source for its own
    ''' points, so Theta sets the direction i of the rotated results for the whole strip. Setting
    ''' Status to ToBeSolved, directly or through Npoints and the ordered-pair setters, rebuilds the
    ''' points and discards their results.
    ''' </summary>
    <Serializable()> Public Class Strip
        Inherits SYTALIX.GraphicsObjects.Line
        Implements IRotate

#Region "Var"

        Dim mysmartpoints As New List(Of SmartPoint)
        ''' <summary>
        ''' Default sample count; the constructor replaces it through Npoints.
        ''' </summary>
        Dim myNpoints As Integer = 30
        Dim myID As String = "Strip"
        Dim IsEnabled As Boolean = True
        Dim myResult As SmartPoint.AResult
        Dim myStatus As SolStatus = SolStatus.ToBeSolved
        Dim mymaxordpixels As Integer = 150 ' pixels - can control the drawing of result on screen 
        Dim mynLoadCases As Integer
        Dim mycases As New LoadCasesList
        Dim myItheta As Integer

#End Region

#Region "constructor"
        ''' <summary>
        ''' StartPointF and EndPointF are set before Npoints because the Npoints setter already
        ''' rebuilds the points from them. That first rebuild uses the default empty case list,
        ''' since mycases is assigned afterwards. The explicit ReconstructPoints call then rebuilds
        ''' the points with the given cases.
        ''' </summary>
        Sub New(ByVal theStart As PointF, ByVal theEnd As PointF, ByVal name As String, ByVal cases As LoadCasesList, _
                Optional ByVal npoints As Integer = 30)

            MyBase.New()
            StartPointF = theStart
            EndPointF = theEnd
            Me.Npoints = npoints
            ID = name


            ' Counts main cases the same way Result does.
            mynLoadCases = 0
            For Each lc As LoadCase In cases
                If Not lc.IsaCombo Then mynLoadCases += 1
            Next

            mycases = cases
            ReconstructPoints(cases)
            CheckDirection()
        End Sub


#End Region

#Region "GetSets"

        Property nLoadCases() As Integer
            Get
                Return mynLoadCases
            End Get
            Set(ByVal value As Integer)
                mynLoadCases = value
            End Set
        End Property

        Property Enabled() As Boolean
            Get
                Return IsEnabled
            End Get
            Set(ByVal value As Boolean)
                IsEnabled = value
            End Set
        End Property

        Property Result() As SmartPoint.AResult
            Get
                Return myResult
            End Get
            Set(ByVal value As SmartPoint.AResult)
                myResult = value
            End Set
        End Property

        ''' <summary>
        ''' Along the dominant axis (horizontal when |dx| exceeds |dy|, vertical otherwise, equal
        ''' spans included), calls reverse when the start's coordinate is smaller than the end's.
        ''' </summary>
        Public Sub CheckDirection()
            Dim xD = EndPointF.X - StartPointF.X
            Dim YD = EndPointF.Y - StartPointF.Y
            If Math.Abs(xD) > Math.Abs(YD) Then
                If StartPoint.X < EndPointF.X Then reverse()
            Else
                If StartPoint.Y < EndPointF.Y Then reverse()
            End If

        End Sub

        Property Points() As List(Of SmartPoint)
            Get
                Return mysmartpoints
            End Get
            Set(ByVal value As List(Of SmartPoint))
                mysmartpoints = value
            End Set
        End Property

        Public Property Theta() As Integer Implements IRotate.Theta
            Get
                Return myItheta
            End Get
            Set(ByVal value As Integer)
                myItheta = value
            End Set
        End Property

        Public Property StartOrderedPair() As String
            Get
                Return StartPoint.OrderedPair
            End Get
            Set(ByVal value As String)
                StartPoint.OrderedPair = value
                Status = SolStatus.ToBeSolved
            End Set
        End Property

        Public Property EndOrderedPair() As String
            Get
                Return EndPoint.OrderedPair
            End Get
            Set(ByVal value As String)
                EndPoint.OrderedPair = value
                Status = SolStatus.ToBeSolved
            End Set
        End Property

        ''' <summary>
        ''' Largest absolute value of one result over the strip's points. The running maximum starts
        ''' at 0, so an empty list or all-zero results return 0.
        ''' </summary>
        Default ReadOnly Property Max(ByVal index As Integer, CaseIndex As Integer)
            Get
                Dim myMax As Single
                For Each pt As SmartPoint In Points
                    myMax = Math.Max(myMax, Math.Abs(pt.Result.values(index, CaseIndex)))
                Next
                Return myMax
            End Get
        End Property

        Property Status() As SolStatus
            Get
                Return myStatus
            End Get
            Set(ByVal value As SolStatus)
                myStatus = value

                ' Only ToBeSolved triggers a rebuild; other states just record the value.
                If value = SolStatus.ToBeSolved Then
                    ReconstructPoints(mycases)
                End If
            End Set
        End Property

        Property Npoints() As Integer
            Get
                Return myNpoints
            End Get
            Set(ByVal value As Integer)
                myNpoints = value
                Status = SolStatus.ToBeSolved
            End Set
        End Property

        ' This propperty is used to store the maximal ord of result on the screen
        ' We are in pixel unit to be zoom independent
        Property maxordpixels() As Integer
            Get
                Return mymaxordpixels
            End Get
            Set(ByVal value As Integer)
                mymaxordpixels = value
            End Set
        End Property

        Property ID() As String
            Get
                Return myID
            End Get
            Set(ByVal value As String)
                myID = value
            End Set
        End Property

#End Region

        ''' <summary>
        ''' Splits the segment into Npoints - 1 equal steps: the start point, the interior points,
        ''' then the end point. Example: 30 points give 29 steps and 28 interior points. For Npoints
        ''' of 2 or less the loop does not run and only the two end points are made, so the list
        ''' holds at least two points and nothing is divided by zero.
        ''' </summary>
        Public Sub ReconstructPoints(ByVal Cases As LoadCasesList)

            Dim n As Integer = Npoints - 1

            Dim xD = EndPointF.X - StartPointF.X
            Dim YD = EndPointF.Y - StartPointF.Y

            Points.Clear()
            Points.Add(New SmartPoint(StartPointF, Cases, Me))
            For i = 1 To n - 1
                Points.Add(New SmartPoint(StartPointF.X + i * xD / n, StartPointF.Y + i * YD / n, mycases, Me))
            Next
            Points.Add(New SmartPoint(EndPointF, Cases, Me))


        End Sub

    End Class

    <Serializable()> Public Class StripsList
        Inherits System.ComponentModel.BindingList(Of Strip)


    End Class


    ''' <summary>
    ''' Maps a value between bounds to one of 120 colours. SetBound must be called first; GetColor
    ''' rebuilds the palette itself on each call.
    ''' </summary>
    <Serializable()> Public Class ColorPalet

#Region "var"

        Dim m_palet() As System.Drawing.Color
        Dim m_Step As Double
        Dim m_Min As Double
        Dim m_Max As Double


#End Region

#Region "Gets"
        Public ReadOnly Property Palet() As System.Drawing.Color()
            Get
                Palet = m_palet
            End Get
        End Property
        Public ReadOnly Property MIN() As Double
            Get
                MIN = m_Min

            End Get
        End Property
        Public ReadOnly Property [STEP]() As Double
            Get
                [STEP] = m_Step
            End Get
        End Property


#End Region

#Region "methods"

        ''' <summary>
        ''' Define the index palet for the current value to color
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub SetPalet()


            ' Four ramps of 30 entries each, in steps of 0.03: red with rising green, green with
            ' falling red, green with rising blue, then blue with falling green. Index 0 is the
            ' red end and 119 the blue end. Because i is stepped before use, each ramp starts 0.03
            ' from its first level.
            ReDim m_palet(119)
            Dim i As Single
            i = 0.0!
            For k = 0 To 29
                i = i + 0.03!
                m_palet(k) = System.Drawing.Color.FromArgb(255, CInt(i * 255), 0)
            Next k
            i = 1.0!
            For k = 30 To 59
                i = i - 0.03!
                m_palet(k) = System.Drawing.Color.FromArgb(CInt(i * 255), 255, 0)
            Next k
            i = 0.0!
            For k = 60 To 89
                i = i + 0.03!
                m_palet(k) = System.Drawing.Color.FromArgb(0, 255, CInt(i * 255))
            Next k
            i = 1.0!
            For k = 90 To 119
                i = i - 0.03!
                m_palet(k) = System.Drawing.Color.FromArgb(0, CInt(i * 255), 255)
            Next k

        End Sub

        ''' <summary>
        ''' Step spans the range in 119 intervals, one per gap between the 120 colours. Example: Max
        ''' 119 and Min 0 give Step 1.
        ''' </summary>
        Public Sub SetBound(ByVal Max As Double, ByVal MiN As Double)
            m_Step = (Max - MiN) / 119
            m_Min = MiN
            m_Max = Max
        End Sub
        ''' <summary>
        ''' Returns an ARGB integer. In range, the index is 119 minus the rounded number of steps
        ''' above Min, so Max maps to 0 (red) and Min to 119 (blue). Example: with Min 0 and Max
        ''' 119, value 30 gives index 89. A zero step, from equal bounds or from SetBound never
        ''' being called, returns the first colour.
        ''' </summary>
        Public Function GetColor(ByVal Value As Double) As Integer

            SetPalet()

            If m_Step = 0 Then
                Return m_palet(0).ToArgb
            Else

                ' With Max above Min, the product is negative when the value lies outside the
                ' bounds; such values end at index 0, the same colour as Max.
                If (Value - m_Min) * (m_Max - Value) < 0 Then
                    If (Value - m_Min) - (Value - m_Max) = 0 Then
                        Return m_palet(118).ToArgb
                    End If
                    Return m_palet(0).ToArgb
                Else

                    Return m_palet(119 - CInt((Value - m_Min) / m_Step)).ToArgb
                End If
            End If

        End Function

#End Region


    End Class


    ''' <summary>
    ''' One iso-line at level myValue of the parent Contour's current variable. CreateLine fills the
    ''' point list from the parent's triangles, and drawnLines turns consecutive pairs of those
    ''' points into segments.
    ''' </summary>
    <Serializable()> Public Class ContourLine

#Region "var"

        Dim myParent As Contour
        Dim myPoints As List(Of SmartPoint)
        Dim myLines As List(Of SYTALIX.GraphicsObjects.Line)
        Dim myColor As Integer
        Dim myValue As Double

#End Region


        Sub New(ByVal parent As Contour, ByVal color As Integer, ByVal value As Double)

            myParent = parent
            myColor = color
            myValue = value

            myPoints = New List(Of SmartPoint)

        End Sub


        ''' <summary>
        ''' make the list of SmartPoints of the contourline
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub CreateLine(ByVal CaseIndex As Integer)

            Dim var As Integer = myParent.CurrentVariable

            myPoints.Clear()

            ' Each vertex counts as either above or below the level, so a triangle has either no
            ' crossing edge or exactly two. Points are therefore added in pairs per triangle,
            ' which drawnLines relies on.
            For Each tri In myParent.Triangles

                ' We evaluate for each couple of gripPoint (vertex)
                ' if a resultLine is crossing
                ' It does so if the value is included between the 2 vertex calue

                If ValueWithIn(tri.Points(0).Result.values(var, CaseIndex), tri.Points(1).Result.values(var, CaseIndex)) Then

                    GetContourPoint(tri.Points(0), tri.Points(1), myPoints, CaseIndex)

                End If

                If ValueWithIn(tri.Points(1).Result.values(var, CaseIndex), tri.Points(2).Result.values(var, CaseIndex)) Then
                    GetContourPoint(tri.Points(1), tri.Points(2), myPoints, CaseIndex)
                End If

                If ValueWithIn(tri.Points(2).Result.values(var, CaseIndex), tri.Points(0).Result.values(var, CaseIndex)) Then
                    GetContourPoint(tri.Points(2), tri.Points(0), myPoints, CaseIndex)
                End If

            Next

        End Sub

        ''' <summary>
        ''' give the smartpoint of the contourLine (MyPoint) in the list
        ''' </summary>
        ''' <param name="Vertex1"></param>
        ''' <param name="Vertex2"></param>
        ''' <param name="pointslist"></param>
        ''' <remarks></remarks>
        Public Sub GetContourPoint(ByVal Vertex1 As SmartPoint, ByVal Vertex2 As SmartPoint, ByVal pointslist As List(Of SmartPoint), ByVal CaseIndex As Integer)

            Dim var As Integer = myParent.CurrentVariable

            ' Linear interpolation along the edge: t = (level - v1) / (v2 - v1). Example: v1 2, v2
            ' 6 and level 3 give t 0.25, a point a quarter of the way from Vertex1.
            Dim deltaV As Double = Vertex2.Result.values(var, CaseIndex) - Vertex1.Result.values(var, CaseIndex)
            Dim percentage As Double = 0
            ' ValueWithIn puts the two ends on different sides, so deltaV is nonzero on that path.
            ' Otherwise the guard keeps t at 0, which gives Vertex1's position.
            If deltaV <> 0 Then
                percentage = (myValue - Vertex1.Result.values(var, CaseIndex)) / deltaV
            End If

            ' Built with the SmartPoint operators, so the new point gets an interpolated position
            ' and interpolated stored values for every main case. Derived quantities at it are
            ' recomputed from those values, and its rotation source is Vertex1's.
            Dim pt As SmartPoint = (Vertex1 + (Vertex2 - Vertex1) * CSng(percentage))

            pointslist.Add(pt)

        End Sub

        Public Function ValueWithIn(ByVal Val1 As Single, ByVal Val2 As Single) As Boolean

            ' An end equal to the level counts as above it; an edge whose ends are equal reports
            ' no crossing.
            If (Val1 >= myValue) <> (Val2 >= myValue) Then

                Return True

            End If

            Return False

        End Function

        ''' <summary>
        ''' Pairs points 2i and 2i+1 into one segment each, copying only X and Y; an odd last point
        ''' is left out. The list is whatever the last CreateLine produced.
        ''' </summary>
        Public Function drawnLines() As List(Of SYTALIX.GraphicsObjects.Line)

            Dim myLines As New List(Of SYTALIX.GraphicsObjects.Line)
            For i As Integer = 0 To myPoints.Count \ 2 - 1
                Dim aLine As New SYTALIX.GraphicsObjects.Line
                aLine.StartPoint.X = myPoints(2 * i).X
                aLine.StartPoint.Y = myPoints(2 * i).Y

                aLine.EndPoint.X = myPoints(2 * i + 1).X
                aLine.EndPoint.Y = myPoints(2 * i + 1).Y

                myLines.Add(aLine)
            Next

            Return myLines

        End Function

        Property value() As Single
            Get
                Return CSng(myValue)
            End Get
            Set(ByVal value As Single)
                myValue = value
            End Set
        End Property

        Property points() As List(Of SmartPoint)
            Get
                Return myPoints
            End Get
            Set(ByVal value As List(Of SmartPoint))
                myPoints = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Holds a band's level, colour and triangles; nothing here fills them.
    ''' </summary>
    <Serializable()> Public Class ContourBand


        Private myTris As New List(Of SmartTriangle)
        Private myValue As Single
        Private myColor As System.Drawing.Color

        Sub New()

        End Sub


        Property Value() As Single
            Get
                Return myValue
            End Get
            Set(ByVal value As Single)
                myValue = value
            End Set
        End Property

        Property Color() As System.Drawing.Color
            Get
                Return myColor
            End Get
            Set(ByVal value As System.Drawing.Color)
                myColor = value
            End Set
        End Property

        Property Tris() As List(Of SmartTriangle)
            Get
                Return myTris
            End Get
            Set(ByVal value As List(Of SmartTriangle))
                myTris = value
            End Set
        End Property
    End Class

End Namespace
