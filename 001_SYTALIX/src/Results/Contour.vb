' Builds colour contour plots of a SmartPoint result over a polygon. CreateTriangles lays a grid
' of points, adds a centre point to each cell and splits each cell into four triangles. Calculate
' then sets evenly spaced ContourLine levels between the bounds, splits the triangles along every
' level in CalculateFlood, and files the split faces into ContourBand lists by their centroid
' values. Calculate works on whatever triangles CreateTriangles last produced, and it rebuilds the
' lines, bands and flood faces together on each call. Changing the spacing, case, variable, bounds
' or line count clears the calculated flag; changing the spacing also clears the meshes.
' ContoursList holds contours for data binding.
Imports System.Math
Imports System.Windows.Forms
Imports SYTALIX.GraphicsObjects

Namespace Results

<Serializable()>
Public Class Contour
    Implements IRotate

    Private myPoints As New List(Of SmartPoint)
    Private myTriangles As New List(Of SmartTriangle)
    ''' <summary>
    ''' Working set of faces: it starts as a copy of Triangles, and each face cut by a contour line
    ''' is replaced by three smaller ones.
    ''' </summary>
    Private myFloodFaces As New List(Of SmartTriangle)
    Private myCurrentVariable As SmartPoint.AResult = SmartPoint.AResult.Mxx
    Private myCurrentCase As Integer
    Private myLines As List(Of ContourLine)
    Private Variables As List(Of String)
    Private LinesCount As Integer
    ''' <summary>
    ''' Bounds of the colour scale and of the line levels; the max and min getters recompute them
    ''' from the results unless the matching user-defined flag is set.
    ''' </summary>
    Private MaxVal As Single
    Private MinVal As Single
    Private IsMaxUserDefined As Boolean = False
    Private IsMinUserDefined As Boolean = False
    Private myPalet As New ColorPalet
    Private myBands As New List(Of ContourBand)
    Private myMainPolygon As New Polyline
    Private myOpenings As New List(Of Polyline)
    Private myID As String = "Contour"
    ''' <summary>
    ''' Target grid step for CreateTriangles; the actual steps dX and dY are stretched so that a
    ''' whole number of cells spans the box.
    ''' </summary>
    Private mySpacing As Single = 0.5
    Private myStatus As SolStatus = SolStatus.ToBeSolved
    Private myContoursCalculated As Boolean = False
    Private IsEnabled As Boolean = False
    ''' <summary>
    ''' When set, CreateTriangles widens the box by a fifth of the spacing on every side.
    ''' </summary>
    Private myOffsetBoundary As Boolean
    Private myItheta As Integer
    ''' <summary>
    ''' Not serialized, so after deserialization the field is empty and the ContourCalcDialog getter
    ''' builds a fresh dialog on demand.
    ''' </summary>
    <NonSerialized()> Private myContourCalcDialog As New ContourCalculationDialog

    Sub New(MainPolygon As Polyline, someopening As List(Of Polyline), anID As String, Optional BoundaryOffset As Boolean = False,
            Optional max As Single = 1, Optional min As Single = -1, Optional Nlines As Integer = 8)
        myTriangles = Triangles
        MaxVal = max
        MinVal = min
        LinesCount = Nlines
        myID = anID
        myMainPolygon = MainPolygon
        Openings = someopening
        myOffsetBoundary = BoundaryOffset
    End Sub

    Public Property ID As String
        Set(value As String)
            myID = value
        End Set
        Get
            Return myID
        End Get
    End Property

    ''' <summary>
    ''' Creates the progress dialog lazily so that a deserialized contour still has one.
    ''' </summary>
    Private Property ContourCalcDialog() As ContourCalculationDialog
        Get
            If myContourCalcDialog Is Nothing Then myContourCalcDialog = New ContourCalculationDialog
            Return myContourCalcDialog
        End Get
        Set(value As ContourCalculationDialog)
            myContourCalcDialog = value
        End Set
    End Property

    Public Property Enabled As Boolean
        Get
            Return IsEnabled
        End Get
        Set(value As Boolean)
            IsEnabled = value
        End Set
    End Property

    Public Property Status As SolStatus
        Set(value As SolStatus)
            myStatus = value
        End Set
        Get
            Return myStatus
        End Get
    End Property

    Public Property Openings As List(Of Polyline)
        Set(value As List(Of Polyline))
            myOpenings = value
        End Set
        Get
            Return myOpenings
        End Get
    End Property

    Public Property Points As List(Of SmartPoint)
        Set(value As List(Of SmartPoint))
            myPoints = value
        End Set
        Get
            Return myPoints
        End Get
    End Property

    Public Property Lines As List(Of ContourLine)
        Set(value As List(Of ContourLine))
            myLines = value
        End Set
        Get
            Return myLines
        End Get
    End Property

    Public Property MainPolygon As Polyline
        Set(value As Polyline)
            myMainPolygon = value
        End Set
        Get
            Return myMainPolygon
        End Get
    End Property

    Public Property OffsetBoundary As Boolean
        Get
            Return myOffsetBoundary
        End Get
        Set(value As Boolean)
            myOffsetBoundary = value
        End Set
    End Property

    Public ReadOnly Property ContoursCalcuated As Boolean
        Get
            Return myContoursCalculated
        End Get
    End Property
    Public Property Triangles As List(Of SmartTriangle)
        Set(value As List(Of SmartTriangle))
            myTriangles = value
        End Set
        Get
            Return myTriangles
        End Get
    End Property

    Public Property FloodFaces As List(Of SmartTriangle)
        Set(value As List(Of SmartTriangle))
            myFloodFaces = value
        End Set
        Get
            Return myFloodFaces
        End Get
    End Property

    Public Property Spacing As Single
        Get
            Return mySpacing
        End Get
        Set(value As Single)
            ' The spacing defines the grid, so the existing points, triangles, flood faces and
            ' bands no longer fit it and are dropped; the status returns to ToBeSolved so the mesh
            ' is rebuilt.
            mySpacing = value
            myContoursCalculated = False
            myStatus = SolStatus.ToBeSolved
            myFloodFaces.Clear()
            myTriangles.Clear()
            myPoints.Clear()
            myBands.Clear()
        End Set
    End Property

    Property max As Single
        Get
            ' Reading max triggers a full scan of the current case's results unless the user fixed
            ' the value; reading min does the same.
            If IsMaxUserDefined = False Then CalculateMaxMin(CurrentCase)
            Return MaxVal
        End Get
        Set(value As Single)
            IsMaxUserDefined = True
            MaxVal = value
            myContoursCalculated = False
        End Set
    End Property

    Property min As Single
        Get
            If IsMinUserDefined = False Then CalculateMaxMin(CurrentCase)
            Return MinVal
        End Get
        Set(value As Single)
            IsMinUserDefined = True
            MinVal = value
            myContoursCalculated = False
        End Set
    End Property

    Public Property Bands As List(Of ContourBand)
        Set(value As List(Of ContourBand))
            myBands = value
        End Set
        Get
            Return myBands
        End Get
    End Property

    Property N As Integer
        Get
            Return LinesCount
        End Get
        Set(value As Integer)
            ' Clamps the line count into 2 to 120, so 150 becomes 120 and 0 becomes 2; keeping at
            ' least two lines stops the level step in CreateLines from dividing by zero.
            Select Case value
                Case 2 To 120
                    LinesCount = value
                Case Is > 120
                    LinesCount = 120
                Case Is < 2
                    LinesCount = 2
            End Select
            myContoursCalculated = False
        End Set
    End Property

    Property MaxIsUserdefined As Boolean
        Set(value As Boolean)
            IsMaxUserDefined = value
        End Set
        Get
            Return IsMaxUserDefined
        End Get
    End Property

    Property MinIsUserdefined As Boolean
        Set(value As Boolean)
            IsMinUserDefined = value
        End Set
        Get
            Return IsMinUserDefined
        End Get
    End Property

    Property CurrentVariable As SmartPoint.AResult
        Get
            Return myCurrentVariable
        End Get
        Set(value As SmartPoint.AResult)
            myCurrentVariable = value
            myContoursCalculated = False
        End Set
    End Property

    Property CurrentCase As Integer
        Get
            Return myCurrentCase
        End Get
        Set(value As Integer)
            myCurrentCase = value
            myContoursCalculated = False
        End Set
    End Property

    ''' <summary>
    ''' Runs the steps in their required order: levels and bands first, then the flood split that
    ''' needs the levels, then the band filling that needs both the bands and the split faces. It
    ''' uses MaxVal and MinVal as they stand and does not recompute them.
    ''' </summary>
    Sub Calculate(CaseIndex As Integer, Cases As LoadCasesList)
        CurrentCase = CaseIndex
        ContourCalcDialog.Percent = 0
        ContourCalcDialog.Show()
        CreateLines(CaseIndex)
        CalculateFlood(CaseIndex, Cases)
        Dim counter As Integer = 0
        PopulateBands(CaseIndex, Cases)
        ContourCalcDialog.Hide()
        myContoursCalculated = True
    End Sub

    Sub CreateTriangles(cases As LoadCasesList)

        '***********************************************
        Dim dX As Single, XNodes As Integer, DrawRightX As Single, DrawLeftX As Single 'X specific
        Dim dY As Single, YNodes As Integer, DrawUpY As Single, Drawdwy As Single 'Y specific

        ' The bounding box is taken from the start point of each polygon edge.
        For Each aline As Line In MainPolygon.Lines
            DrawRightX = Math.Max(DrawRightX, aline.StartPointF.X)
            DrawLeftX = Math.Min(DrawLeftX, aline.StartPointF.X)
            DrawUpY = Math.Max(DrawUpY, aline.StartPointF.Y)
            Drawdwy = Math.Min(Drawdwy, aline.StartPointF.Y)
        Next

        Dim GraphWidth As Single
        Dim GraphHeight As Single
        If OffsetBoundary = True Then
            DrawRightX += mySpacing * 0.2
            DrawLeftX -= mySpacing * 0.2
            DrawUpY += mySpacing * 0.2
            Drawdwy -= mySpacing * 0.2
        End If
        GraphWidth = DrawRightX - DrawLeftX
        GraphHeight = DrawUpY - Drawdwy

        ' Cell counts round up so the spacing acts as a maximum: a width of 3.2 with spacing 0.5
        ' gives Ceiling(6.4) = 7 cells, so dX = 3.2 / 7 ≈ 0.457.
        XNodes = CInt(Ceiling(GraphWidth / mySpacing))
        YNodes = CInt(Ceiling(GraphHeight / mySpacing))


        dX = GraphWidth / XNodes
        dY = GraphHeight / YNodes

        ' Grid points are stored column by column, so point (i, j) sits at index i * (YNodes + 1)
        ' + j; the corner lookups below rely on this layout.
        myPoints.Clear()
        Triangles.Clear()
        For i = 0 To XNodes
            For j = 0 To YNodes
                myPoints.Add(New SmartPoint(DrawLeftX + dX * i, Drawdwy + dY * j, cases, Me))
            Next
        Next

        For i As Integer = 0 To XNodes - 1
            For j As Integer = 0 To YNodes - 1

                Dim TriA As New SmartTriangle
                Dim TriB As New SmartTriangle
                Dim TriC As New SmartTriangle
                Dim TriD As New SmartTriangle
                Dim Point5 As SmartPoint
                Dim Point1 As SmartPoint = myPoints((i * (YNodes + 1)) + j) ' down left point 
                Dim Point2 As SmartPoint = myPoints((i * (YNodes + 1)) + j + 1) 'Up Left point 
                Dim Point4 As SmartPoint = myPoints(((i + 1) * (YNodes + 1)) + j) ' down right point 
                Dim Point3 As SmartPoint = myPoints(((i + 1) * (YNodes + 1)) + j + 1) 'up right point 

                '
                '_________________
                'I(2)     I      I(3)
                'I               I
                'I       I(5)    I
                'I               I
                'I(1)    I       I(4)
                '______________
                '
                '        2   3 
                '         I I
                '        1   4
                '

                Point5 = New SmartPoint((Point1.X + Point2.X + Point3.X + Point4.X) / 4, (Point1.Y + Point2.Y + Point3.Y + Point4.Y) / 4, cases, Me)

                ' Centre points are appended after all grid points, so the grid indices used by
                ' later cells stay valid.
                myPoints.Add(Point5)

                ' Each cell becomes a fan of four triangles around its centre, one per side (left,
                ' top, right, bottom), and each triangle lists the centre as its third point.
                TriA.Points.Add(Point1)
                TriA.Points.Add(Point2)
                TriA.Points.Add(Point5)
                Triangles.Add(TriA)

                TriB.Points.Add(Point2)
                TriB.Points.Add(Point3)
                TriB.Points.Add(Point5)
                Triangles.Add(TriB)

                TriC.Points.Add(Point4)
                TriC.Points.Add(Point3)
                TriC.Points.Add(Point5)
                Triangles.Add(TriC)

                TriD.Points.Add(Point4)
                TriD.Points.Add(Point1)
                TriD.Points.Add(Point5)
                Triangles.Add(TriD)


            Next
        Next
        '***********************************************
    End Sub

    Sub CreateLines(CaseIndex As Integer)

        ' Even step between levels: with min -1, max 1 and 8 lines the step is 2/7 ≈ 0.286, giving
        ' levels -1, -0.714, ..., 1, so both bounds are drawn as lines.
        Dim Transition As Double = (MaxVal - MinVal) / (LinesCount - 1)
        myLines = New List(Of ContourLine)
        ' The palette is bounded before any colour is requested so that colours map onto the
        ' current range.
        myPalet.SetBound(MaxVal, MinVal)
        For i As Integer = 0 To LinesCount - 1
            Dim Value As Double = MinVal + i * Transition
            Dim aline As New ContourLine(Me, myPalet.GetColor(Value), Value)
            aline.CreateLine(CaseIndex)
            myLines.Add(aline)
        Next
        CreateBands(Transition)
    End Sub

    ''' <summary>
    ''' Builds LinesCount + 1 bands: one half a step below MinVal, one at each midpoint between
    ''' neighbouring levels, and one half a step above MaxVal. With levels -1 to 1 in steps of 2/7
    ''' the band values run -1.143, -0.857, ..., 1.143; the first and last fall outside the bounds
    ''' and so take the gray colours from GetBandColor.
    ''' </summary>
    Sub CreateBands(transition As Double)
        myBands = New List(Of ContourBand)
        Dim bande1, bandefin As New ContourBand

        ' With max equal to min the half-step is zero, so the end bands are placed one percent of
        ' the bound's size below and above the bounds instead.
        If transition = 0 Then
            bande1.Value = MinVal - Abs(MinVal) * 0.01F
            bandefin.Value = MaxVal + Abs(MaxVal) * 0.01F
        Else
            bande1.Value = MinVal - transition / 2
            bandefin.Value = MaxVal + transition / 2
        End If

        myBands.Add(bande1)
        For i As Integer = 0 To LinesCount - 2
            Dim aBand As New ContourBand
            aBand.Value = (myLines(i).value + myLines(i + 1).value) / 2
            myBands.Add(aBand)
        Next
        myBands.Add(bandefin)

        For Each aband In Bands
            aband.Color = GetBandColor(aband.Value)
        Next

    End Sub

    ''' <summary>
    ''' Scans every vertex of every triangle for the current variable and case; a shared vertex is
    ''' read once for each triangle it belongs to. Only the bounds the user has not fixed are
    ''' replaced.
    ''' </summary>
    Sub CalculateMaxMin(CaseIndex As Integer)
        Dim atriMax, atriMin As Single
        For Each atri In myTriangles
            For Each apoint In atri.Points
                atriMax = Math.Max(atriMax, apoint.Result(CurrentVariable, CaseIndex))
                atriMin = Math.Min(atriMin, apoint.Result(CurrentVariable, CaseIndex))
            Next
        Next
        If IsMaxUserDefined = False Then
            MaxVal = atriMax
            myContoursCalculated = False
        End If
        If IsMinUserDefined = False Then
            MinVal = atriMin
            myContoursCalculated = False
        End If

    End Sub


    ''' <summary>
    ''' Splits the mesh one level at a time. For each line, every face is tested edge by edge, and a
    ''' face crossed on exactly two edges is replaced by three triangles, so later levels cut faces
    ''' that are already refined.
    ''' </summary>
    Sub CalculateFlood(CaseIndex As Integer, cases As LoadCasesList) ' calculate facets for each polyline
        Dim purgeLst As New List(Of SmartTriangle)
        Dim NewList As New List(Of SmartTriangle)
        myFloodFaces.Clear()
        For Each atri In Triangles
            myFloodFaces.Add(atri)
        Next
        Dim LayerCount As Integer
        For Each aline As ContourLine In myLines
            Dim FacesCount = myFloodFaces.Count
            Dim ScanCount = 0
            LayerCount += 1
            For Each aFace As SmartTriangle In myFloodFaces
                Dim contourLst As New List(Of SmartPoint)
                Dim pointerr As Integer = 0
                ' Each crossed edge adds its own weight (1 for edge 0-1, 2 for 1-2, 3 for 2-0), so
                ' the sum of two crossings names the vertex that is cut off: 3 means edges 0-1 and
                ' 1-2 (vertex 1), 4 means 0-1 and 2-0 (vertex 0), and 5 means 1-2 and 2-0 (vertex
                ' 2).
                If aline.ValueWithIn(aFace.Points(0).Result(CurrentVariable, CaseIndex), aFace.Points(1).Result(CurrentVariable, CaseIndex)) Then
                    aline.GetContourPoint(aFace.Points(0), aFace.Points(1), contourLst, CaseIndex)
                    pointerr += 1
                End If
                If aline.ValueWithIn(aFace.Points(1).Result(CurrentVariable, CaseIndex), aFace.Points(2).Result(CurrentVariable, CaseIndex)) Then
                    aline.GetContourPoint(aFace.Points(1), aFace.Points(2), contourLst, CaseIndex)
                    pointerr += 2
                End If
                If aline.ValueWithIn(aFace.Points(2).Result(CurrentVariable, CaseIndex), aFace.Points(0).Result(CurrentVariable, CaseIndex)) Then
                    aline.GetContourPoint(aFace.Points(2), aFace.Points(0), contourLst, CaseIndex)
                    pointerr += 3
                End If
                ' A face with fewer or more than two collected points stays whole for this level.
                If contourLst.Count = 2 Then
                    ' Removal waits until the loop ends, because a List cannot be changed while
                    ' For Each walks it.
                    purgeLst.Add(aFace)

                    Dim Point1, Point2, Point3, Point4, Point5 As New SmartPoint(cases, Me)
                    ' Each case puts the isolated vertex in Point1 and orders the others so that
                    ' Point4 lies on the edge from Point1 to Point2 and Point5 on the edge from
                    ' Point1 to Point3. The three triangles below are then the tip triangle plus
                    ' the quadrilateral Point2, Point4, Point5, Point3, split along Point2 to
                    ' Point5.
                    Select Case pointerr
                        Case 3
                            '     1
                            '   5         2
                            '   3         4
                            Point1 = aFace.Points(1)
                            Point2 = aFace.Points(0)
                            Point3 = aFace.Points(2)
                            Point4 = contourLst(0)
                            Point5 = contourLst(1)
                        Case 4
                            '     2
                            '   5         3
                            '   1         4
                            Point1 = aFace.Points(0)
                            Point2 = aFace.Points(1)
                            Point3 = aFace.Points(2)
                            Point4 = contourLst(0)
                            Point5 = contourLst(1)
                        Case 5
                            '     3
                            '   4         1
                            '   5         2
                            Point1 = aFace.Points(2)
                            Point2 = aFace.Points(0)
                            Point3 = aFace.Points(1)
                            ' The points are swapped because the edge 1-2 point is collected
                            ' before the edge 2-0 point, while Point4 must be the one on the edge
                            ' towards vertex 0.
                            Point4 = contourLst(1)
                            Point5 = contourLst(0)
                        Case Else
                            MsgBox("error 505 : Contour Calclations failed")
                    End Select
                    NewList.Add(New SmartTriangle(Point1, Point4, Point5))
                    NewList.Add(New SmartTriangle(Point2, Point4, Point5))
                    NewList.Add(New SmartTriangle(Point3, Point2, Point5))
                End If
                ScanCount += 1
                ' Progress counts the finished layers plus the scanned share of this layer: with 8
                ' lines, halfway through layer 3, (2 + 0.5) / 8 * 100 gives 31. Updates begin once
                ' more than 5 percent of the layer has been scanned.
                If ScanCount / FacesCount > 0.05 Then ContourCalcDialog.Percent = CInt(((LayerCount - 1 + ScanCount / FacesCount) / myLines.Count * 100))
            Next
            ' Swaps the split faces for their pieces so that the next line works on the refined
            ' set.
            For Each atri In purgeLst
                myFloodFaces.Remove(atri)
            Next
            purgeLst.Clear()
            For Each atri In NewList
                myFloodFaces.Add(atri)
            Next
            NewList.Clear()
        Next

    End Sub

    ''' <summary>
    ''' Colours a face by the result at its centroid, the average of its three vertices. A value on
    ''' or beyond the bounds gets DarkGray when above both bounds and LightGray otherwise. An inner
    ''' value takes the palette colour of the midpoint of its two enclosing levels; for example, 0.1
    ''' between -0.143 and 0.143 takes the colour at 0.
    ''' </summary>
    Function GetFaceFloodColor(ByVal aface As SmartTriangle, CaseIndex As Integer, cases As LoadCasesList) As Color
        Dim facecenter As New SmartPoint(cases, Me)
        facecenter = (aface.Points(0) + aface.Points(1) + aface.Points(2)) / 3
        Dim Value As Single = facecenter.Result(CurrentVariable, CaseIndex)

        If (MaxVal - Value) * (Value - MinVal) <= 0 Then
            If Value > MaxVal And Value > MinVal Then
                Return Color.DarkGray
            Else
                Return Color.LightGray
            End If
        End If
        For i As Integer = 0 To LinesCount - 2
            If (myLines(i + 1).value - Value) * (Value - myLines(i).value) > 0 Then
                Dim BandValue As Single = (myLines(i + 1).value + myLines(i).value) / 2
                Return Color.FromArgb(myPalet.GetColor(BandValue))
            End If
        Next

    End Function

    ''' <summary>
    ''' Uses the same gray rule as the face colour, so the end bands built half a step outside the
    ''' range come out gray; any value strictly between the bounds maps straight through the
    ''' palette.
    ''' </summary>
    Function GetBandColor(ByVal value As Single) As Color

        If (MaxVal - value) * (value - MinVal) <= 0 Then
            If value > MaxVal And value > MinVal Then
                Return Color.DarkGray
            Else
                Return Color.LightGray
            End If
        End If

        Return Color.FromArgb(myPalet.GetColor(value))
    End Function
    ''' <summary>
    ''' Returns the palette colour without any bounds check.
    ''' </summary>
    Function GetColor(ByVal value As Single) As Color
        Return Color.FromArgb(myPalet.GetColor(value))
    End Function

    ''' <summary>
    ''' Files each flood face under one band by its centroid value. A value on or outside the bounds
    ''' goes to the last band if it is at or above MaxVal, and to the first band otherwise. A value
    ''' strictly between levels i and i + 1 goes to band i + 1, so the bands must come from
    ''' CreateBands for the same lines.
    ''' </summary>
    Sub PopulateBands(CaseIndex As Integer, cases As LoadCasesList)
        For Each atri In FloodFaces
            Dim facecenter As New SmartPoint(cases, Me)
            facecenter = (atri.Points(0) + atri.Points(1) + atri.Points(2)) / 3
            Dim value As Single = facecenter.Result(CurrentVariable, CaseIndex)
            If (MaxVal - value) * (value - MinVal) <= 0 Then
                If value >= MaxVal And value > MinVal Then
                    myBands(myBands.Count - 1).Tris.Add(atri)
                Else
                    myBands.Item(0).Tris.Add(atri)
                End If
            End If
            For i As Integer = 0 To LinesCount - 2
                If (myLines(i + 1).value - value) * (value - myLines(i).value) > 0 Then
                    myBands(i + 1).Tris.Add(atri)
                End If
            Next
        Next

    End Sub

    ''' <summary>
    ''' Stores the rotation angle required by IRotate; nothing in this class reads it.
    ''' </summary>
    Public Property Theta As Integer Implements IRotate.Theta
        Get
            Return myItheta
        End Get
        Set(value As Integer)
            myItheta = value
        End Set
    End Property
End Class

''' <summary>
''' A BindingList, so contours can be shown in bound controls.
''' </summary>
<Serializable()>
Public Class ContoursList
    Inherits System.ComponentModel.BindingList(Of Contour)

End Class
End Namespace
