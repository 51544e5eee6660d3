' Reads slab flexural design results from a text export into design slab objects, tests points
' against cells, design spans, polylines and general polygons, maps beam cells to element numbers,
' marks near-zero result points, and drives the solving of strips and contours. The two readers
' consume a fixed sequence of lines for each matching slab. In that sequence a status line decides
' whether steel-area lines follow, so the caller's reader must sit at that slab's block. Every
' isInside overload builds a closed vertex array and hands it to INSIDE, which sums turning
' angles. Both Solve overloads clip to an outline minus its openings, collect the points to
' compute, and call GetInternalResults once for all of them. Only after that do they mark the
' strips or contours solved.
Option Strict On
Imports System.Math
Imports SYTALIX.Results.SmartPoint
Imports Microsoft.Office.Interop
Imports System.Drawing.Drawing2D
Imports SYTALIX.GraphicsObjects
Partial Public Class Geometry
    Inherits Form
#Region "Initializing"

#End Region

#Region "Results"

    ''' <summary>
    ''' Reads two result blocks per direction for the slab named x2 and keeps the larger steel area
    ''' of each pair. The layout for each matching slab is: the major status, then top and bottom
    ''' major areas only when the status is 0, then the minor status with its two areas on the same
    ''' rule, then one extra line, then the same major and minor groups again. The number of lines
    ''' consumed therefore depends on the statuses. Every slab with a matching name reads its own
    ''' block, and with no match nothing is read.
    ''' </summary>
    Friend Sub SDDRreaderE(ByVal aDStrip As Results.DesignSlabArea, ByVal slabexportReader As IO.StreamReader, ByVal x2 As String, ByVal a1 As Double, ByVal a2 As Double, ByVal a3 As Double, ByVal a4 As Double)
        For Each aDSlab As Results.DesignSlab In aDStrip.myDesignSlabs
            If aDSlab.Name = x2 Then
                Dim tsteelmaj(1) As Double
                Dim bsteelmaj(1) As Double
                Dim tsteelmin(1) As Double
                Dim bsteelmin(1) As Double
                Dim flexstat(4) As Integer
                flexstat(0) = CInt(Val(slabexportReader.ReadLine))
                Dim checkvalmaj As String
                Select Case flexstat(0)
                    Case 0
                        ' The raw area is divided by the square of the length conversion factor,
                        ' offset by a1, floored at 0 and rounded to 7 decimals. Example: a raw
                        ' 1500 with ConvFactor 10 gives 15, so a1 = 4 yields 11 and a1 = 20 yields
                        ' 0. a1 and a2 apply to major top and bottom, a3 and a4 to minor top and
                        ' bottom.
                        tsteelmaj(0) = Math.Round(Math.Max(Val(slabexportReader.ReadLine) / Math.Pow(childLength.ConvFactor, 2) - a1, 0), 7)
                        bsteelmaj(0) = Math.Round(Math.Max(Val(slabexportReader.ReadLine) / Math.Pow(childLength.ConvFactor, 2) - a2, 0), 7)
                    Case Else
                        ' Only the error flag is set here and no value lines are read, so the
                        ' stream must hold no area lines after a nonzero status.
                        aDSlab.HasErrorMajor = True
                End Select
                flexstat(1) = CInt(Val(slabexportReader.ReadLine))
                Select Case flexstat(1)
                    Case 0
                        tsteelmin(0) = Math.Round(Math.Max(Val(slabexportReader.ReadLine) / Math.Pow(childLength.ConvFactor, 2) - a3, 0), 7)
                        bsteelmin(0) = Math.Round(Math.Max(Val(slabexportReader.ReadLine) / Math.Pow(childLength.ConvFactor, 2) - a4, 0), 7)
                    Case Else
                        aDSlab.HasErrorMinor = True
                End Select
                ' This line between the first and second block is consumed only to keep the stream
                ' aligned; its content is never used.
                checkvalmaj = slabexportReader.ReadLine
                flexstat(2) = CInt(Val(slabexportReader.ReadLine))
                Select Case flexstat(2)
                    Case 0
                        tsteelmaj(1) = Math.Round(Math.Max(Val(slabexportReader.ReadLine) / Math.Pow(childLength.ConvFactor, 2) - a1, 0), 7)
                        bsteelmaj(1) = Math.Round(Math.Max(Val(slabexportReader.ReadLine) / Math.Pow(childLength.ConvFactor, 2) - a2, 0), 7)
                    Case Else
                        aDSlab.HasErrorMajor = True
                End Select
                flexstat(3) = CInt(Val(slabexportReader.ReadLine))
                Select Case flexstat(3)
                    Case 0
                        tsteelmin(1) = Math.Round(Math.Max(Val(slabexportReader.ReadLine) / Math.Pow(childLength.ConvFactor, 2) - a3, 0), 7)
                        bsteelmin(1) = Math.Round(Math.Max(Val(slabexportReader.ReadLine) / Math.Pow(childLength.ConvFactor, 2) - a4, 0), 7)
                    Case Else
                        aDSlab.HasErrorMinor = True
                End Select
                ' Areas, Status and the no-error messages are written only when all four statuses
                ' are 0. Otherwise the slab's existing area values and Status stay as they were,
                ' and only the HasError flags and messages change.
                If flexstat(0) = 0 And flexstat(1) = 0 And flexstat(2) = 0 And flexstat(3) = 0 Then
                    ' Example: major top areas of 3.2 from the first block and 4.1 from the second
                    ' give TopSteelAreaMajor = 4.1.
                    aDSlab.TopSteelAreaMajor = Math.Max(tsteelmaj(0), tsteelmaj(1))
                    aDSlab.BotSteelAreaMajor = Math.Max(bsteelmaj(0), bsteelmaj(1))
                    aDSlab.TopSteelAreaMinor = Math.Max(tsteelmin(0), tsteelmin(1))
                    aDSlab.BotSteelAreaMinor = Math.Max(bsteelmin(0), bsteelmin(1))
                    aDSlab.Status = Results.SolStatus.Solved
                    aDSlab.ErrMsgMajor = "No errors."
                    aDSlab.ErrMsgMinor = "No errors."
                Else
                    ' These checks run in order and later ones overwrite the message, so -1 wins
                    ' over the cover and alpha messages. Codes not listed, such as -2, leave the
                    ' message unchanged. Major messages come from statuses 0 and 2, minor from 1
                    ' and 3.
                    If flexstat(0) = -5 Or flexstat(2) = -5 Then
                        aDSlab.ErrMsgMajor = "Please force doubly reinforced section and define alpha or use a singly reinforced section."
                    End If
                    If flexstat(1) = -5 Or flexstat(3) = -5 Then
                        aDSlab.ErrMsgMinor = "Please force doubly reinforced section and define alpha or use a singly reinforced section."
                    End If
                    ' Both major statuses must be -3, so a -3 paired with a 0 leaves the message
                    ' unchanged.
                    If flexstat(0) = -3 And flexstat(2) = -3 Then
                        aDSlab.ErrMsgMajor = "Please use a lower value of cover for double reinforcement steel."
                    End If
                    If flexstat(1) = -3 And flexstat(3) = -3 Then
                        aDSlab.ErrMsgMinor = "Please use a lower value of cover for double reinforcement steel."
                    End If
                    ' A mixed -3/-4 pair in either order gets the combined cover-and-moment
                    ' message. A -4 paired with another -4 or with 0 matches none of these checks.
                    If flexstat(0) = -3 And flexstat(2) = -4 Then
                        aDSlab.ErrMsgMajor = "Please use a lower value of cover for double reinforcement steel. &" & ChrW(10) & "Bending moment too high, alpha can not be predefined and doubly reinforced section can not be forced."
                    End If
                    If flexstat(1) = -3 And flexstat(3) = -4 Then
                        aDSlab.ErrMsgMinor = "Please use a lower value of cover for double reinforcement steel. &" & ChrW(10) & "Bending moment too high, alpha can not be predefined and doubly reinforced section can not be forced."
                    End If
                    If flexstat(0) = -4 And flexstat(2) = -3 Then
                        aDSlab.ErrMsgMajor = "Please use a lower value of cover for double reinforcement steel. &" & ChrW(10) & "Bending moment too high, alpha can not be predefined and doubly reinforced section can not be forced."
                    End If
                    If flexstat(1) = -4 And flexstat(3) = -3 Then
                        aDSlab.ErrMsgMinor = "Please use a lower value of cover for double reinforcement steel. &" & ChrW(10) & "Bending moment too high, alpha can not be predefined and doubly reinforced section can not be forced."
                    End If
                    If flexstat(0) = -1 Or flexstat(2) = -1 Then
                        aDSlab.ErrMsgMajor = "Bending moment is too high, please increse slab thickness."
                    End If
                    If flexstat(1) = -1 Or flexstat(3) = -1 Then
                        aDSlab.ErrMsgMinor = "Bending moment is too high, please increse slab thickness."
                    End If

                End If

            End If
        Next aDSlab

    End Sub
    ''' <summary>
    ''' Reads one major and one minor status for the slab named x2. Top and bottom area lines follow
    ''' a status only when it is 0 and isBasAdd is True, so isBasAdd must match how the export was
    ''' written or later reads fall out of step. Status 0 with isBasAdd False sets the no-error
    ''' message and leaves the areas untouched. Codes -1 to -5 flag the direction, set its message
    ''' and zero both of its areas, while any other code changes nothing for that direction.
    ''' </summary>
    Friend Sub SDDRreader(ByVal aDStrip As Results.DesignSlabArea, ByVal isBasAdd As Boolean, ByVal slabexportReader As IO.StreamReader, ByVal x2 As String, ByVal a1 As Double, ByVal a2 As Double, ByVal a3 As Double, ByVal a4 As Double)
        For Each aDSlab As Results.DesignSlab In aDStrip.myDesignSlabs
            If aDSlab.Name = x2 Then
                Dim flexstat As Integer = CInt(Val(slabexportReader.ReadLine))
                Select Case flexstat
                    Case 0
                        If isBasAdd Then
                            aDSlab.TopSteelAreaMajor = Math.Round(Math.Max(Val(slabexportReader.ReadLine) / Math.Pow(childLength.ConvFactor, 2) - a1, 0), 7)
                            aDSlab.BotSteelAreaMajor = Math.Round(Math.Max(Val(slabexportReader.ReadLine) / Math.Pow(childLength.ConvFactor, 2) - a2, 0), 7)
                        End If
                        aDSlab.ErrMsgMajor = "No errors."
                    Case -1
                        aDSlab.HasErrorMajor = True
                        aDSlab.ErrMsgMajor = "Bending moment is too high, please increse slab thickness."
                        aDSlab.TopSteelAreaMajor = 0
                        aDSlab.BotSteelAreaMajor = 0
                    Case -2
                        aDSlab.HasErrorMajor = True
                        aDSlab.ErrMsgMajor = "Bending moment is too high, please increse slab thickness or use a doubly reinforced section."
                        aDSlab.TopSteelAreaMajor = 0
                        aDSlab.BotSteelAreaMajor = 0
                    Case -3
                        aDSlab.HasErrorMajor = True
                        aDSlab.ErrMsgMajor = "Please use a lower value of cover for double reinforcement steel."
                        aDSlab.TopSteelAreaMajor = 0
                        aDSlab.BotSteelAreaMajor = 0
                    Case -4
                        aDSlab.HasErrorMajor = True
                        aDSlab.ErrMsgMajor = "Bending moment too high, alpha can not be predefined and doubly reinforced section can not be forced."
                        aDSlab.TopSteelAreaMajor = 0
                        aDSlab.BotSteelAreaMajor = 0
                    Case -5
                        aDSlab.HasErrorMajor = True
                        aDSlab.ErrMsgMajor = "Please force doubly reinforced section and define alpha or use a singly reinforced section."
                        aDSlab.TopSteelAreaMajor = 0
                        aDSlab.BotSteelAreaMajor = 0
                End Select
                ' The minor status comes straight after the major block, whose length depended on
                ' flexstat and isBasAdd.
                Dim flexstati As Integer = CInt(Val(slabexportReader.ReadLine))
                Select Case flexstati
                    Case 0
                        If isBasAdd Then
                            aDSlab.TopSteelAreaMinor = Math.Round(Math.Max(Val(slabexportReader.ReadLine) / Math.Pow(childLength.ConvFactor, 2) - a3, 0), 7)
                            aDSlab.BotSteelAreaMinor = Math.Round(Math.Max(Val(slabexportReader.ReadLine) / Math.Pow(childLength.ConvFactor, 2) - a4, 0), 7)
                        End If
                        aDSlab.ErrMsgMinor = "No errors."
                    Case -1
                        aDSlab.HasErrorMinor = True
                        aDSlab.ErrMsgMinor = "Bending moment is too high, please increse slab thickness."
                        aDSlab.TopSteelAreaMinor = 0
                        aDSlab.BotSteelAreaMinor = 0
                    Case -2
                        aDSlab.HasErrorMinor = True
                        aDSlab.ErrMsgMinor = "Bending moment is too high, please increse slab thickness or use a doubly reinforced section."
                        aDSlab.TopSteelAreaMinor = 0
                        aDSlab.BotSteelAreaMinor = 0
                    Case -3
                        aDSlab.HasErrorMinor = True
                        aDSlab.ErrMsgMinor = "Please use a lower value of cover for double reinforcement steel."
                        aDSlab.TopSteelAreaMinor = 0
                        aDSlab.BotSteelAreaMinor = 0
                    Case -4
                        aDSlab.HasErrorMinor = True
                        aDSlab.ErrMsgMinor = "Bending moment too high, alpha can not be predefined and doubly reinforced section can not be forced."
                        aDSlab.TopSteelAreaMinor = 0
                        aDSlab.BotSteelAreaMinor = 0
                    Case -5
                        aDSlab.HasErrorMinor = True
                        aDSlab.ErrMsgMinor = "Please force doubly reinforced section and define alpha or use a singly reinforced section."
                        aDSlab.TopSteelAreaMinor = 0
                        aDSlab.BotSteelAreaMinor = 0
                End Select
                ' Status becomes Solved only when both directions report 0. A failing slab keeps
                ' whatever Status it already had, and its HasError flags show which direction
                ' failed.
                If flexstat = 0 And flexstati = 0 Then
                    aDSlab.Status = Results.SolStatus.Solved
                End If
            End If
        Next aDSlab
    End Sub

#End Region

#Region "Program"

    ''' <summary>
    ''' Checks if a point is within the area of a cell if it's later contour result is to be displayed
    ''' </summary>
    ''' <param name="x">The point x coordinate</param>
    ''' <param name="y">The point y coordinate</param>
    ''' <param name="acell">The cell number</param>
    ''' <returns>Returns true if the point is found within the cell</returns>
    Public Function isInside(ByVal x As Single, ByVal y As Single, ByVal acell As Integer) As Boolean
        ' acell is 1-based, so cell 1 reads Columns(0). The four corner numbers stored on that
        ' column row are also 1-based indexes into Extreme_Points.
        Dim c As Integer = acell
        Dim ep1, ep2, ep3, ep4 As Integer
        ep1 = MultipleFormsAccess.childform.MyDataset.Columns(c - 1).Point1
        ep2 = MultipleFormsAccess.childform.MyDataset.Columns(c - 1).Point2
        ep3 = MultipleFormsAccess.childform.MyDataset.Columns(c - 1).Point3
        ep4 = MultipleFormsAccess.childform.MyDataset.Columns(c - 1).Point4

        ' There are five slots for four corners, and slot 4 repeats corner 1. INSIDE reads edge i
        ' to i+1 for i up to 3, and its vertex loop runs through index napex, so it needs this
        ' closing slot.
        Dim XAPEX(4), YAPEX(4) As Single

        XAPEX(0) = MultipleFormsAccess.childform.MyDataset.Extreme_Points(ep1 - 1).ExPtsX
        XAPEX(1) = MultipleFormsAccess.childform.MyDataset.Extreme_Points(ep2 - 1).ExPtsX
        XAPEX(2) = MultipleFormsAccess.childform.MyDataset.Extreme_Points(ep3 - 1).ExPtsX
        XAPEX(3) = MultipleFormsAccess.childform.MyDataset.Extreme_Points(ep4 - 1).ExPtsX
        XAPEX(4) = MultipleFormsAccess.childform.MyDataset.Extreme_Points(ep1 - 1).ExPtsX

        YAPEX(0) = MultipleFormsAccess.childform.MyDataset.Extreme_Points(ep1 - 1).ExPtsY
        YAPEX(1) = MultipleFormsAccess.childform.MyDataset.Extreme_Points(ep2 - 1).ExPtsY
        YAPEX(2) = MultipleFormsAccess.childform.MyDataset.Extreme_Points(ep3 - 1).ExPtsY
        YAPEX(3) = MultipleFormsAccess.childform.MyDataset.Extreme_Points(ep4 - 1).ExPtsY
        YAPEX(4) = MultipleFormsAccess.childform.MyDataset.Extreme_Points(ep1 - 1).ExPtsY

        ' loca is 0 and passed by value. When INSIDE cannot classify the point it returns 0, which
        ' counts as outside here.
        Dim loca As Integer
        Dim ptlocation As Integer = INSIDE(XAPEX, YAPEX, 4, x, y, loca)
        ' Codes 2, 3 and 4 (vertex, edge, inside) all count as inside; 0 (too few points) and 1
        ' (outside) do not.
        If ptlocation > 1 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Checks if a point is within the area of a slab design span if it's later contour result is to be displayed
    ''' </summary>
    ''' <param name="x">The point x coordinate</param>
    ''' <param name="y">The point y coordinate</param>
    ''' <param name="desingspan">The slab design span</param>
    ''' <returns>Returns true if the point is found within the slab design span</returns>
    Public Function isInside(ByVal x As Single, ByVal y As Single, ByVal desingspan As Results.DesignSlab) As Boolean
        Dim XAPEX(4), YAPEX(4) As Single
        ' Corners are taken in order Point1 to Point4 and closed back to Point1, so they must
        ' trace the span boundary without crossing for the angle sum in INSIDE to hold.
        XAPEX(0) = desingspan.Point1.X
        XAPEX(1) = desingspan.Point2.X
        XAPEX(2) = desingspan.Point3.X
        XAPEX(3) = desingspan.Point4.X
        XAPEX(4) = desingspan.Point1.X

        YAPEX(0) = desingspan.Point1.Y
        YAPEX(1) = desingspan.Point2.Y
        YAPEX(2) = desingspan.Point3.Y
        YAPEX(3) = desingspan.Point4.Y
        YAPEX(4) = desingspan.Point1.Y

        Dim loca As Integer
        Dim ptlocation As Integer = INSIDE(XAPEX, YAPEX, 4, x, y, loca)
        If ptlocation > 1 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Checks if a point is within the area of a polyline if it's later contour result is to be displayed
    ''' </summary>
    ''' <param name="x">The point x coordinate</param>
    ''' <param name="y">The point y coordinate</param>
    ''' <param name="myPolyline">The polyline to check</param>
    ''' <returns>Returns true if the point is found within the polyline</returns>
    Public Function isInside(ByVal x As Single, ByVal y As Single, ByVal myPolyline As Polyline) As Boolean
        ' The arrays have Lines.Count + 1 slots: one start point per line plus a closing copy of
        ' the first line's start. Only start points are used, so the lines are expected to run
        ' head to tail around the shape, and at least one line is required because Lines(0) is
        ' read.
        Dim XAPEX(myPolyline.Lines.Count), YAPEX(myPolyline.Lines.Count) As Single
        For Each alin As Line In myPolyline.Lines
            XAPEX(myPolyline.Lines.IndexOf(alin)) = alin.StartPointF.X
            YAPEX(myPolyline.Lines.IndexOf(alin)) = alin.StartPointF.Y
        Next
        Dim fconditionline As Line = CType(myPolyline.Lines(0), Line)
        XAPEX(myPolyline.Lines.Count) = fconditionline.StartPointF.X
        YAPEX(myPolyline.Lines.Count) = fconditionline.StartPointF.Y

        Dim loca As Integer
        ' napex is the line count, so with fewer than three lines INSIDE returns 0 and this
        ' overload returns False.
        Dim ptlocation As Integer = INSIDE(XAPEX, YAPEX, myPolyline.Lines.Count, x, y, loca)
        If ptlocation > 1 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Checks if a point is within an area defined by an array of extreme points
    ''' </summary>
    ''' <param name="XAPEX">The array containing the x coordinates of the points that bound the area</param>
    ''' <param name="yAPEX">The array containing the y coordinates of the points that bound the area</param>
    ''' <param name="napex">The number of total points that bound the area</param>
    ''' <param name="xpt">The x coordinates of the point to check</param>
    ''' <param name="ypt">The y coordinates of the point to check</param>
    ''' <param name="Loc">The location mode returned when none of the cases below applies</param>
    ''' <returns>0, if fewer than 3 points are entered
    ''' 1, If the point lies OUTSIDE the polygon
    ''' 2, If the point lies on a vertex of the polygon
    ''' 3, If the point lies ON AN EDGE of the polygon
    ''' 4, If the point lies INSIDE the polygon
    ''' else the given Loc
    ''' </returns>
    Public Function INSIDE(ByVal XAPEX() As Single, ByVal yAPEX() As Single, ByVal napex As Integer, ByVal xpt As Single, ByVal ypt As Single, ByVal Loc As Integer) As Integer
        'Check if the number of points is enough to form a polygon
        Dim i As Integer
        Dim Angl As Double
        Dim dTheta As Double
        Dim resu, Xdash, ydash As Double
        Dim Pi As Double
        ' Pi = 4·atan(1) is π in double precision. It is the threshold for both the edge test and
        ' the inside test.
        Pi = 4.0 * Atan(1.0)
        ' Loc is ByVal, so assigning it only shapes the return value; the caller's variable is
        ' never changed.
        If (napex < 3) Then
            Loc = 0
            Return Loc
        End If
        'Check if the point is on a vertex of the polygon
        For i = 0 To napex
            ' This is exact equality on Single coordinates, so a point a rounding step away from a
            ' vertex is left to the angle sum instead. The loop includes index napex, so both
            ' arrays need napex + 1 elements.
            If ((xpt = XAPEX(i)) And (ypt = yAPEX(i))) Then
                Loc = 2
                Return Loc
            End If
        Next i
        ' The closing slot is overwritten with the first vertex. An array passed ByVal is still
        ' the caller's array, so this write lands there.
        XAPEX(napex) = XAPEX(0)
        yAPEX(napex) = yAPEX(0)

        resu = 0.0
        ' This is a winding-angle sum. For each edge, the vector from the test point to vertex i+1
        ' is rotated by minus the angle of the vector to vertex i, so Atan2 of the rotated vector
        ' is the signed turn between them, between -π and π.
        For i = 0 To napex - 1
            Angl = Atan2(CDbl(yAPEX(i) - ypt), CDbl(XAPEX(i) - xpt))
            Xdash = (XAPEX(i + 1) - xpt) * Cos(Angl) + (yAPEX(i + 1) - ypt) * Sin(Angl)
            ydash = (yAPEX(i + 1) - ypt) * Cos(Angl) - (XAPEX(i + 1) - xpt) * Sin(Angl)
            dTheta = Atan2(ydash, Xdash)
            ' A turn of π means the point lies on the edge between the two vertices. It is caught
            ' only when the computed turn comes out exactly equal to Pi.
            If (dTheta = Pi) Then
                Loc = 3
                Return Loc
            End If
            resu = resu + dTheta
        Next i
        ' For a simple polygon the sum is near ±2π inside and near 0 outside, and Abs makes the
        ' vertex orientation irrelevant. Example: for the square (0,0),(1,0),(1,1),(0,1), the
        ' point (0.5,0.5) gives four turns of +π/2, summing to 2π > π, so 4. The point (2,0.5)
        ' gives turns that cancel to 0, so 1.
        If (Abs(resu) < 0.0001) Then
            Loc = 1
            Return Loc
        ElseIf (Abs(resu) > Pi) Then
            Loc = 4
            Return Loc
        Else
            ' A sum whose magnitude lies between 0.0001 and π is left unclassified, and the
            ' caller's Loc comes back unchanged.
            Return Loc
        End If
    End Function

    ''' <summary>
    ''' Generates a two-column array demonstrating connections between beam element numbers (column 1) and model cell IDs (column 2).
    ''' </summary>
    Public Sub generateBeamCell2ElementArray()
        ' There are rows 0 to Columns.Count and two columns: column 0 holds a cell number and
        ' column 1 its element number. The total number of cells across all SmartBeams must not
        ' exceed Columns.Count + 1 rows, and rows left unfilled stay 0.
        Dim newBeamCell2Element(MyDataset.Columns.Count, 1) As Integer
        ' Counts the column rows whose Ibeta is zero or more; this count is subtracted from every
        ' cell number below.
        Dim arelementstocreate As Integer = 0
        For Each acol As SYTALIXDataSet.ColumnsRow In MultipleFormsAccess.childform.MyDataset.Columns
            If acol.Ibeta >= 0 Then arelementstocreate += 1
        Next
        ' Writes to t.txt in the working directory, replacing any earlier file, as two lines per
        ' cell: the cell number, then the element number. AutoFlush pushes each line out as it is
        ' written.
        Dim swriter As New System.IO.StreamWriter("t.txt")
        swriter.AutoFlush = True
        Dim mysum As Integer = 0
        Dim i As Integer = 0
        For Each dbeam As Results.DesignBeam In SmartBeams
            For Each ceal As Integer In dbeam.CellsNumbers
                ' mysum grows by one at the last cell of each beam, before that cell's element is
                ' computed, and keeps growing across beams. Example with 10 counted columns: beam
                ' A cells 11, 12, 13 give 1, 2, 2, and beam B cells 14, 15 then give 3, 3. The
                ' position test uses IndexOf, so a cell number repeated within a beam is judged by
                ' its first position.
                If dbeam.CellsNumbers.IndexOf(CInt(ceal)) = dbeam.CellsNumbers.Count - 1 Then
                    mysum += 1
                End If
                newBeamCell2Element(i, 0) = CInt(ceal)
                newBeamCell2Element(i, 1) = CInt(ceal) - arelementstocreate - mysum
                swriter.WriteLine(newBeamCell2Element(i, 0).ToString)
                swriter.WriteLine(newBeamCell2Element(i, 1).ToString)
                i = i + 1
            Next
        Next
        swriter.Close()
        ' The field is replaced only after every beam has been processed.
        BeamCell2Element = newBeamCell2Element
    End Sub

    ''' <summary>
    ''' Marks points of the first smart contour whose resu value, for the load case selected in
    ''' casedialog's list, lies within tolerance of zero. Each marker is a gray-filled circle with a
    ''' black outline of size diam, and the marked points are joined with segments.
    ''' </summary>
    Public Sub drawzeromomentline(ByVal g As Graphics, ByVal resu As Results.SmartPoint.AResult, ByVal tolerance As Double, ByVal diam As Single)
        Dim acontour As Results.Contour = MultipleFormsAccess.childform.SmartContours(0)

        Dim atestcase As Results.LoadCase = DirectCast(casedialog.ListBox1.SelectedItem, Results.LoadCase)
        Dim zeroPen As New Pen(Color.Black, 3)
        Dim zeroPoints As New List(Of Results.SmartPoint)
        For Each pts As Results.SmartPoint In acontour.Points

            ' The selected case's position in childform.Cases picks which stored result of the
            ' point is read.
            Dim aval As Double = pts.Result(resu, MultipleFormsAccess.childform.Cases.IndexOf(atestcase))
            ' Example: with tolerance 0.01, values -0.004 and 0.009 are marked and 0.02 is not.
            If Abs(aval - 0) < tolerance Then
                ' Half of diam is subtracted in model coordinates before Xof and Yof map the point
                ' to the screen.
                Dim drawx As Single = Xof(pts.X - diam / 2)
                Dim drawy As Single = Yof(pts.Y - diam / 2)
                g.DrawEllipse(zeroPen, drawx, drawy, diam, diam)
                g.FillEllipse(Brushes.Gray, drawx, drawy, diam, diam)

                zeroPoints.Add(pts)
            End If
            ' This loop sits inside the point loop. After each point it walks all zero points
            ' found so far, in contour point order, and draws segments between consecutive ones
            ' again.
            Dim jnump As Integer = 0
            For jnump = 1 To zeroPoints.Count - 1
                Dim linearpoly(1) As PointF
                linearpoly(0).X = Xof(zeroPoints(jnump - 1).X)
                linearpoly(1).X = Xof(zeroPoints(jnump).X)
                linearpoly(0).Y = Yof(zeroPoints(jnump - 1).Y)
                linearpoly(1).Y = Yof(zeroPoints(jnump).Y)
                ' A two-point polygon draws as a line between the points. A segment is drawn only
                ' when the later point's screen Y is smaller than the earlier one's, so pairs with
                ' equal or larger screen Y are skipped.
                If linearpoly(1).Y < linearpoly(0).Y Then g.DrawPolygon(zeroPen, linearpoly)
            Next

        Next
    End Sub


    ''' <summary>
    ''' Performs the calculations and updates the smart contours and the finite element datasets
    ''' </summary>
    ''' <param name="str4solve">The list of contours to be updated</param>
    Friend Sub Solve(str4solve As Results.StripsList)
        Dim i As Integer = Cases.IndexOf(CurrentCase)

        Dim mypoints As New List(Of Results.SmartPoint)

        Dim lcontours As New Results.StripsList
        ' New Region() starts as an infinite region, so the first Intersect below cuts it down to
        ' the slab outline.
        Dim mysolveregion As New Region
        Dim myeraseregion As New Drawing2D.GraphicsPath
        Dim myhaloregion As New Drawing2D.GraphicsPath
        Dim maxdist As Single

        ' (Step 1) find the area where all the points related with the contours to calculate will be
        For Each aline As Line In SlabPolygon.Lines
            myeraseregion.AddLine(ScPoint(aline.StartPointF), ScPoint(aline.EndPointF))
            maxdist = Math.Max(maxdist, GraphicsObjects.Geometry.Distancebet(aline.StartPointF, aline.EndPointF))
        Next
        ' The outline is closed before it becomes a region: libgdiplus makes an open figure an empty
        ' region once an opening is excluded from it.
        myeraseregion.CloseFigure()
        ' Intersecting with the closed outline leaves exactly the slab area in screen coordinates,
        ' since every vertex went through ScPoint.
        mysolveregion.Intersect(myeraseregion)
        ' Each opening is cut out of the region and also gathered into myhaloregion. maxdist
        ' tracks the longest edge seen across the outline and the openings.
        For Each apolyline As Polyline In Openings
            Dim myexcludepath As New Drawing2D.GraphicsPath
            For Each aline As Line In apolyline.Lines
                myexcludepath.AddLine(ScPoint(aline.StartPointF), ScPoint(aline.EndPointF))
                maxdist = Math.Max(maxdist, GraphicsObjects.Geometry.Distancebet(aline.StartPointF, aline.EndPointF))
            Next

            mysolveregion.Exclude(myexcludepath)

            myhaloregion.AddPath(myexcludepath, False)
            ' The path is no longer needed after Exclude and AddPath, so it is disposed inside the
            ' loop.
            myexcludepath.Dispose()
        Next

        mysolveregion.Intersect(myeraseregion)

        ' Only strips still marked ToBeSolved take part. A point is queued and flagged only if its
        ' center, mapped to screen coordinates, lies in the slab area outside every opening.
        ' Points outside are neither queued nor flagged, yet their strip is still queued and later
        ' marked Solved.
        For Each astrip As Results.Strip In str4solve
            If astrip.Status = Results.SolStatus.ToBeSolved Then
                For Each apt As Results.SmartPoint In astrip.Points

                    If mysolveregion.IsVisible(ScPoint(apt.Center)) Then
                        mypoints.Add(apt)
                        apt.IsInside = True
                    End If
                Next apt

                lcontours.Add(astrip)
            End If
        Next astrip

        ' One call fetches results for all queued points from the file chosen in ImportFileDialog;
        ' strips are marked Solved only after it returns.
        GetInternalResults(ImportFileDialog.FileName, mypoints)

        For Each apnt As Results.Strip In lcontours

            apnt.Status = Results.SolStatus.Solved

        Next
    End Sub
    ''' <summary>
    ''' Performs the calculations and updates the smart contours and the finite element datasets
    ''' </summary>
    ''' <param name="contlist">The list of contours to be updated</param>
    Friend Sub Solve(ByVal contlist As List(Of Results.Contour))

        ' i is the current load case's index; it is used at the end for each contour's max and
        ' min.
        Dim i As Integer = Cases.IndexOf(CurrentCase)
        Dim mypoints As New List(Of Results.SmartPoint)
        Dim lcontours As New Results.ContoursList
        Dim lregions As New List(Of Region)
        Dim mysolveregion As New Region
        Dim myeraseregion As New Drawing2D.GraphicsPath
        Dim myhaloregion As New Drawing2D.GraphicsPath
        Dim maxdist As Single

        ' (Step 1) find the area where all the points related with the contours to calculate will be
        For Each aline As Line In SlabPolygon.Lines
            myeraseregion.AddLine(ScPoint(aline.StartPointF), ScPoint(aline.EndPointF))
            maxdist = Math.Max(maxdist, GraphicsObjects.Geometry.Distancebet(aline.StartPointF, aline.EndPointF))
        Next
        ' The outline is closed before it becomes a region: libgdiplus makes an open figure an empty
        ' region once an opening is excluded from it.
        myeraseregion.CloseFigure()
        mysolveregion.Intersect(myeraseregion)
        For Each apolyline As Polyline In Openings
            Dim myexcludepath As New Drawing2D.GraphicsPath
            For Each aline As Line In apolyline.Lines
                myexcludepath.AddLine(ScPoint(aline.StartPointF), ScPoint(aline.EndPointF))
                maxdist = Math.Max(maxdist, GraphicsObjects.Geometry.Distancebet(aline.StartPointF, aline.EndPointF))
            Next

            mysolveregion.Exclude(myexcludepath)

            myhaloregion.AddPath(myexcludepath, False)
            myexcludepath.Dispose()
        Next

        mysolveregion.Intersect(myeraseregion)

        For Each acont As Results.Contour In contlist
            ' A contour is processed only when it is Enabled and still ToBeSolved. For each one a
            ' fresh infinite region, outline path and halo path are created and maxdist restarts
            ' at 0, so nothing carries over from the slab-wide region or from the previous
            ' contour.
            If acont.Enabled And acont.Status = Results.SolStatus.ToBeSolved Then

                ' CreateTriangles runs first, before CleantrianglesnPoints and BoundaryRepelPoints
                ' receive the contour and its clipped region.
                acont.CreateTriangles(Cases)
                mysolveregion = New Region
                myeraseregion = New Drawing2D.GraphicsPath
                myhaloregion = New Drawing2D.GraphicsPath
                maxdist = 0
                For Each aline As Line In acont.MainPolygon.Lines
                    myeraseregion.AddLine(ScPoint(aline.StartPointF), ScPoint(aline.EndPointF))
                    maxdist = Math.Max(maxdist, GraphicsObjects.Geometry.Distancebet(aline.StartPointF, aline.EndPointF))
                Next
                myeraseregion.CloseFigure()
                ' With OffsetBoundary set, the contour's outer outline joins its openings in the
                ' halo path given to BoundaryRepelPoints; otherwise the halo holds only the
                ' openings.
                If acont.OffsetBoundary = True Then
                    myhaloregion.AddPath(myeraseregion, False)

                End If
                mysolveregion.Intersect(myeraseregion)
                For Each apolyline As Polyline In acont.Openings
                    Dim myexcludepath As New Drawing2D.GraphicsPath
                    For Each aline As Line In apolyline.Lines
                        myexcludepath.AddLine(ScPoint(aline.StartPointF), ScPoint(aline.EndPointF))
                        maxdist = Math.Max(maxdist, GraphicsObjects.Geometry.Distancebet(aline.StartPointF, aline.EndPointF))
                    Next

                    mysolveregion.Exclude(myexcludepath)
                    myhaloregion.AddPath(myexcludepath, False)
                    myexcludepath.Dispose()
                Next

                mysolveregion.Intersect(myeraseregion)
                CleantrianglesnPoints(acont, mysolveregion)

                BoundaryRepelPoints(acont, mysolveregion, myhaloregion, maxdist)

                ' Unlike in the strip overload, points are queued here without an IsVisible test,
                ' exactly as they remain after the two calls above.
                For Each apt As Results.SmartPoint In acont.Points

                    mypoints.Add(apt)
                    apt.IsInside = True

                Next apt
                lcontours.Add(acont)
                ' lregions is kept parallel to lcontours: the region at an index belongs to the
                ' contour at the same index, and the lookup in the final loop relies on that.
                lregions.Add(mysolveregion)
            End If
        Next acont

        ' One call fetches results for the points of every processed contour. The fitting and
        ' max/min steps below run after it, so they see the values for all queued points.
        GetInternalResults(ImportFileDialog.FileName, mypoints)

        For Each acont As Results.Contour In lcontours  ' calculate results interploalting values

            acont.Status = Results.SolStatus.Solved
            ' Each contour's own clipped region is found by the contour's position in lcontours,
            ' and CalculateMaxMin then works on load case index i.
            DataFitExtPts(acont, lregions(lcontours.IndexOf(acont)))
            acont.CalculateMaxMin(i)


        Next

    End Sub

#End Region


End Class
