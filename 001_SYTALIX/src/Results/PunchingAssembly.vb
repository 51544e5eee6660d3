' Holds the geometry and check values for one footprint, either a column outline or a single slab
' cell. It tests that the footprint is a rectangle or a circle, measures its sides, and builds two
' outlines that sit outward from it by multiples of the depth D. canCalcProps runs the test and
' caches the flag that calcProps reads, so it must be evaluated first. calcProps finds the
' corners, reads an offset factor and a corner style for the active design code from a settings
' file, and fills PrimaryCriticalSection and SecondaryCriticalSection. PopulatePoints then uses
' the larger and smaller of those outlines as the bounds of radial strips or a triangulated
' Contour. Bo, Beta, the Q ratios and updateAlpha derive values from a, b, D, the Type string, a
' second settings file and the shared MultipleFormsAccess.childform dataset.
Imports SYTALIX.Results
Imports System.IO

Namespace Results
    ''' <summary>
    ''' One instance per checked footprint. IsSupport decides whether geometry comes from Asm (a
    ''' column outline) or from LAsm (a cell in the childform dataset). Type must exactly match
    ''' "Interior", "Exterior - X", "Exterior - Y" or "Corner" for Bo and updateAlpha to pick a
    ''' value.
    ''' </summary>
    <Serializable()> Public Class PunchingAssembly

        ''' <summary>
        ''' Read only when myIsSupport is True; its first column supplies the outline lines.
        ''' </summary>
        Private myAsm As ResultsAssembly
        ''' <summary>
        ''' Read only when myIsSupport is False; its single cell indexes the childform dataset.
        ''' </summary>
        Private myLasm As ResultsLoadAssembly
        Private myIsSupport As Boolean
        Private myName As String
        ''' <summary>
        ''' Smaller side length from calcProps, or the diameter of the pass-1 circle when the
        ''' footprint is circular.
        ''' </summary>
        Private myA As Double
        ''' <summary>
        ''' Larger side length from calcProps; it equals myA for a circle.
        ''' </summary>
        Private myB As Double
        Private myBeta As Double
        Private myIsBetaUser As Boolean
        ''' <summary>
        ''' Integer backing for the Double Alpha property, so stored values are rounded to a whole
        ''' number; setting 2.5 stores 2 because Visual Basic rounds halves to even.
        ''' </summary>
        Private myAlpha As Integer
        Private myD As Double
        ''' <summary>
        ''' Overwritten on every read of Bo unless myIsBoUser is True, in which case the value set
        ''' by the caller is kept.
        ''' </summary>
        Private myBo As Double
        Private myIsBoUser As Boolean
        ''' <summary>
        ''' The starting type is "Interior", so Bo and updateAlpha have a valid case before Type is
        ''' set.
        ''' </summary>
        Private myType As String = "Interior"
        Private mycanCalcProps As Boolean 'dichiara che non tutte le condizioni sono rispettate
        ''' <summary>
        ''' Built by calcProps in pass 1, with the offset factor read from the settings file.
        ''' </summary>
        Private myPrimaryCriticalSection As New SYTALIX.GraphicsObjects.Polyline
        ''' <summary>
        ''' Built by calcProps in pass 2, with DistFactor as the offset factor.
        ''' </summary>
        Private mySecondaryCriticalSection As New SYTALIX.GraphicsObjects.Polyline
        ''' <summary>
        ''' Grid and strip spacing used by PopulatePoints; 0.1 makes a 0.2-long strip count as 2
        ''' divisions.
        ''' </summary>
        Private mySpacing As Double = 0.1
        Private myEnvelope As Envelope
        Private EnvDesign As Boolean = False
        Private myStatus As SolStatus = SolStatus.ToBeSolved
        Private myCheckMode As Boolean = True
        ''' <summary>
        ''' Evaluated when the object is constructed, so childform must already exist and hold at
        ''' least one load case at that moment.
        ''' </summary>
        Private myLC As LoadCase = MultipleFormsAccess.childform.Cases(0)
        Private myQcritical As Double
        Private myQallowable As Double
        Private myQcriticalBE As Double
        Private myBERedFact As Double = 0.15
        Private myRo1 As Double
        Private myRo2 As Double
        Private mySAxial As Double
        ''' <summary>
        ''' Also taken from childform at construction, so the default material in effect then is the
        ''' one kept.
        ''' </summary>
        Private myMaterial As DesignMaterial = MultipleFormsAccess.childform.DefaultMaterial
        Private myB1 As Double
        Private myB2 As Double
        Private myStrips As New StripsList
        ''' <summary>
        ''' Multiplier of D for the second outline; with D = 0.2 the default 2 pushes each side out
        ''' by 0.4.
        ''' </summary>
        Private myDistFactor As Double = 2
        Private myPoints As New List(Of SmartPoint)
        ''' <summary>
        ''' Set to True by calcProps when the footprint is a circle; calcProps, PopulatePoints and
        ''' Bo then take their circle paths.
        ''' </summary>
        Private myiscircular As Boolean = False
        Private myCont As Contour


#Region "Punching Properties"

        ''' <summary>
        ''' Replaced by PopulatePoints for non-circular footprints with a triangulated region
        ''' between the two outlines.
        ''' </summary>
        Public Property Contour() As Contour
            Get
                Return myCont
            End Get
            Set(ByVal value As Contour)
                myCont = value
            End Set
        End Property

        Public Property iscircular() As Boolean
            Get
                Return myiscircular
            End Get
            Set(ByVal value As Boolean)
                myiscircular = value
            End Set
        End Property

        Public Property DistFactor() As Double
            Get
                Return myDistFactor
            End Get
            Set(ByVal value As Double)
                myDistFactor = value
            End Set
        End Property

        Public Property B2() As Double
            Get
                Return myB2
            End Get
            Set(ByVal value As Double)
                myB2 = value
            End Set
        End Property

        Public Property B1() As Double
            Get
                Return myB1
            End Get
            Set(ByVal value As Double)
                myB1 = value
            End Set
        End Property

        Public Property Material() As DesignMaterial
            Get
                Return myMaterial
            End Get
            Set(ByVal value As DesignMaterial)
                myMaterial = value
            End Set
        End Property

        Public Property Ro1() As Double
            Get
                Return myRo1
            End Get
            Set(ByVal value As Double)
                myRo1 = value
            End Set
        End Property

        Public Property Ro2() As Double
            Get
                Return myRo2
            End Get
            Set(ByVal value As Double)
                myRo2 = value
            End Set
        End Property

        Public Property SAxial() As Double
            Get
                Return mySAxial
            End Get
            Set(ByVal value As Double)
                mySAxial = value
            End Set
        End Property

        Public Property BERedFact() As Double
            Get
                Return myBERedFact
            End Get
            Set(ByVal value As Double)
                myBERedFact = value
            End Set
        End Property

        ''' <summary>
        ''' The test is strict: Qcritical 120 against Qallowable 150 gives 0.8 and "SAFE", while 150
        ''' against 150 gives 1 and "UNSAFE".
        ''' </summary>
        Public ReadOnly Property SafeMessage() As String
            Get
                Dim myStr As String = "UNSAFE"
                If Qratio < 1 Then myStr = "SAFE"
                Return myStr
            End Get
        End Property

        ''' <summary>
        ''' Same ratio as Qratio but built from QcriticalBE, so SafeMessage2 judges that value by
        ''' the same strict below-1 rule.
        ''' </summary>
        Public ReadOnly Property Qratio2() As Double
            Get
                Return Math.Abs((QcriticalBE) / Qallowable)
            End Get
        End Property

        Public ReadOnly Property SafeMessage2() As String
            Get
                Dim myStr As String = "UNSAFE"
                If Qratio2 < 1 Then myStr = "SAFE"
                Return myStr
            End Get
        End Property

        ''' <summary>
        ''' Math.Abs makes the sign of Qcritical irrelevant. A Qallowable of zero gives Infinity, or
        ''' NaN for 0/0; neither compares below 1, so SafeMessage reports "UNSAFE".
        ''' </summary>
        Public ReadOnly Property Qratio() As Double
            Get
                Return Math.Abs((Qcritical) / Qallowable)
            End Get
        End Property

        Public Property QcriticalBE() As Double
            Get
                Return myQcriticalBE
            End Get
            Set(ByVal value As Double)
                myQcriticalBE = value
            End Set
        End Property


        Public Property Qallowable() As Double
            Get
                Return myQallowable
            End Get
            Set(ByVal value As Double)
                myQallowable = value
            End Set
        End Property

        Public Property Qcritical() As Double
            Get
                Return myQcritical
            End Get
            Set(ByVal value As Double)
                myQcritical = value
            End Set
        End Property

        Public Property LC() As LoadCase
            Get
                Return myLC
            End Get
            Set(ByVal value As LoadCase)
                myLC = value
            End Set
        End Property

        Public Property CheckMode() As Boolean
            Get
                Return myCheckMode
            End Get
            Set(ByVal value As Boolean)
                myCheckMode = value
            End Set
        End Property

        Public Property IsEnvelopeDesign() As Boolean
            Get
                Return EnvDesign
            End Get
            Set(ByVal value As Boolean)
                EnvDesign = value
            End Set
        End Property

        Public Property Envelopee() As Envelope
            Get
                Return myEnvelope
            End Get
            Set(ByVal value As Envelope)
                myEnvelope = value
            End Set
        End Property

        Public Property Status() As SolStatus
            Get
                Return myStatus
            End Get
            Set(ByVal value As SolStatus)
                myStatus = value
            End Set
        End Property

        ''' <summary>
        ''' Recomputed on every read, and the result is written to mycanCalcProps, which is the only
        ''' value calcProps checks. Bo reads this property too, so reading Bo also refreshes the
        ''' flag.
        ''' </summary>
        Public ReadOnly Property canCalcProps As Boolean
            Get
                Select Case myIsSupport
                    Case True
                        ' Only an assembly with exactly one column is accepted; zero or several
                        ' columns give False.
                        If myAsm.Columns.Count = 1 Then
                            ' The first curved line decides the outcome. A circle is accepted only
                            ' as exactly two arcs, both with positive bulge; any other curved
                            ' outline is rejected. Exit Select leaves the loop and the Select
                            ' together.
                            For Each l As GraphicsObjects.Line In myAsm.Columns(0).Lines
                                If Math.Abs(l.bulge) > 0 Then
                                    If myAsm.Columns(0).Lines.Count = 2 Then
                                        Dim l1 As GraphicsObjects.Line = myAsm.Columns(0).Lines(0)
                                        Dim l2 As GraphicsObjects.Line = myAsm.Columns(0).Lines(1)
                                        If l1.bulge > 0 And l2.bulge > 0 Then
                                            mycanCalcProps = True
                                            Exit Select
                                        End If
                                        mycanCalcProps = False
                                        Exit Select
                                    Else
                                        mycanCalcProps = False
                                        Exit Select
                                    End If
                                End If
                            Next

                            ' Reached only when no line is curved. Lines(0) to Lines(3) are read,
                            ' so a straight outline needs at least four lines, and only those four
                            ' are compared.
                            Dim ll1 As GraphicsObjects.Line = myAsm.Columns(0).Lines(0)
                            Dim ll2 As GraphicsObjects.Line = myAsm.Columns(0).Lines(1)
                            Dim ll3 As GraphicsObjects.Line = myAsm.Columns(0).Lines(2)
                            Dim ll4 As GraphicsObjects.Line = myAsm.Columns(0).Lines(3)
                            ' Perpendicular sides have slopes whose product is -1; slopes 2 and
                            ' -0.5 give exactly -1 and pass the 0.02 tolerance.
                            Dim devCos As Double = ll1.Slope * ll2.Slope
                            Dim angCheck As Boolean = False
                            ' A first or second side with almost no X extent is accepted as the
                            ' right-angle case, because its slope cannot be compared.
                            If Math.Abs(devCos + 1) < 0.02 Or Math.Abs(ll1.EndPointF.X - ll1.StartPointF.X) < 0.01 Or Math.Abs(ll2.EndPointF.X - ll2.StartPointF.X) < 0.01 Then
                                angCheck = True
                            End If
                            ' Opposite sides 1-3 and 2-4 must match within 0.01; sides 0.4, 0.6,
                            ' 0.4, 0.6 pass, but 0.4, 0.6, 0.45, 0.6 fail.
                            If Math.Abs(ll1.Length - ll3.Length) < 0.01 And Math.Abs(ll2.Length - ll4.Length) < 0.01 And angCheck Then
                                mycanCalcProps = True
                            Else
                                mycanCalcProps = False
                            End If
                        Else
                            mycanCalcProps = False
                        End If
                    Case False 'non è supporto
                        ' A non-support footprint is accepted only when the load assembly holds
                        ' exactly one cell.
                        If myLasm.Cells.Count = 1 Then
                            ' Commas are removed and Val reads the leading number, so "7," becomes
                            ' cell 7; that number indexes the Cells table directly.
                            Dim ncell As Integer = Val(myLasm.AssemblyCells.Replace(",", ""))
                            ' A cell whose first two entries are both -1 is taken as a circle and
                            ' accepted without any shape test; calcProps reads the same marker.
                            If MultipleFormsAccess.childform.MyDataset.Cells.Item(ncell).Item(0) = -1 And MultipleFormsAccess.childform.MyDataset.Cells.Item(ncell).Item(1) = -1 Then
                                mycanCalcProps = True
                            Else
                                ' The four entries are 1-based point numbers, hence the -1 when
                                ' indexing Extreme_Points; item 0 of a point is X and item 1 is Y.
                                Dim enum1 As Integer = MultipleFormsAccess.childform.MyDataset.Cells.Item(ncell).Item(0)
                                Dim enum2 As Integer = MultipleFormsAccess.childform.MyDataset.Cells.Item(ncell).Item(1)
                                Dim enum3 As Integer = MultipleFormsAccess.childform.MyDataset.Cells.Item(ncell).Item(2)
                                Dim enum4 As Integer = MultipleFormsAccess.childform.MyDataset.Cells.Item(ncell).Item(3)

                                Dim px1 As Double = MultipleFormsAccess.childform.MyDataset.Extreme_Points.Item(enum1 - 1).Item(0)
                                Dim px2 As Double = MultipleFormsAccess.childform.MyDataset.Extreme_Points.Item(enum2 - 1).Item(0)
                                Dim px3 As Double = MultipleFormsAccess.childform.MyDataset.Extreme_Points.Item(enum3 - 1).Item(0)
                                Dim px4 As Double = MultipleFormsAccess.childform.MyDataset.Extreme_Points.Item(enum4 - 1).Item(0)
                                Dim py1 As Double = MultipleFormsAccess.childform.MyDataset.Extreme_Points.Item(enum1 - 1).Item(1)
                                Dim py2 As Double = MultipleFormsAccess.childform.MyDataset.Extreme_Points.Item(enum2 - 1).Item(1)
                                Dim py3 As Double = MultipleFormsAccess.childform.MyDataset.Extreme_Points.Item(enum3 - 1).Item(1)
                                Dim py4 As Double = MultipleFormsAccess.childform.MyDataset.Extreme_Points.Item(enum4 - 1).Item(1)

                                ' Side lengths taken in point order 1-2, 2-3, 3-4, 4-1.
                                Dim d1 = Math.Sqrt(((py2 - py1) ^ 2) + ((px2 - px1) ^ 2))
                                Dim d2 = Math.Sqrt(((py3 - py2) ^ 2) + ((px3 - px2) ^ 2))
                                Dim d3 = Math.Sqrt(((py4 - py3) ^ 2) + ((px4 - px3) ^ 2))
                                Dim d4 = Math.Sqrt(((py1 - py4) ^ 2) + ((px1 - px4) ^ 2))

                                ' Slope product of sides 1-2 and 2-3; for points (0,0), (2,1),
                                ' (1.5,2) the slopes are 0.5 and -2, giving -1.
                                Dim devCos = ((py2 - py1) / (px2 - px1)) * ((py3 - py2) / (px3 - px2))
                                ' Here the perpendicular tolerance is 0.01, tighter than the 0.02
                                ' used for columns. As for columns, a vertical first or second side
                                ' also passes.
                                If Math.Abs(d1 - d3) < 0.01 And Math.Abs(d2 - d4) < 0.01 And (Math.Abs(devCos + 1) < 0.01 Or Math.Abs(px2 - px1) < 0.01 Or Math.Abs(px3 - px2) < 0.01) Then 'RETTANGOLO
                                    mycanCalcProps = True
                                Else
                                    mycanCalcProps = False
                                End If

                            End If
                        Else
                            mycanCalcProps = False

                        End If
                End Select
                ' Returns the value just stored, which calcProps will see on its next call.
                Return mycanCalcProps
            End Get
        End Property

        ''' <summary>
        ''' Does nothing unless mycanCalcProps is True, and only the canCalcProps getter writes that
        ''' flag. On success it sets myA, myB and iscircular, rebuilds both outlines, and copies a
        ''' and b into B1 and B2.
        ''' </summary>
        Public Sub calcProps()
            Dim succed As Boolean = True
            If mycanCalcProps Then
                ' New PointF values start at (0,0). Only the coordinate each scan compares first
                ' gets a large sentinel, so the first real point always beats it.
                Dim MaxXMaxY, MaxXMinY, MinXMaxY, MinXMinY As New PointF
                MinXMinY.Y = 1000000000.0
                MaxXMinY.X = -1000000000.0
                MaxXMaxY.X = 1000000000.0
                MinXMaxY.Y = -1000000000.0
                Select Case myIsSupport
                    Case True 'è un supporto

                        ' canCalcProps has already required a single column, so this test only
                        ' guards the indexing below.
                        If myAsm.Columns.Count = 1 Then
                            Dim l1 As GraphicsObjects.Line = myAsm.Columns(0).Lines(0)
                            Dim l2 As GraphicsObjects.Line = myAsm.Columns(0).Lines(1)

                            ' Only the first line's bulge is tested, because canCalcProps has
                            ' already required both arcs to have positive bulge whenever any line
                            ' is curved.
                            If l1.bulge > 0 Then
                                iscircular = True
                                Exit Select
                            End If
                            ' The first two lines are adjacent sides, so with lengths 0.5 and 0.3
                            ' a becomes 0.3 and b becomes 0.5.
                            myA = Math.Min(l1.Length, l2.Length)
                            myB = Math.Max(l1.Length, l2.Length)


                            ' The four scans below label corners by comparison, not by list order.
                            ' For start points (0,0), (2,0), (2,1), (0,1) they give (0,0) as the
                            ' lowest, (2,0) as the rightmost point not left of it, (0,1) as the
                            ' leftmost point not right of it at another height, and (2,1) as the
                            ' highest remaining point. Because the first test is strict, a tie
                            ' keeps the earlier point.
                            For Each l As GraphicsObjects.Line In myAsm.Columns(0).Lines 'find MinXMinY
                                If l.StartPointF.Y < MinXMinY.Y Then MinXMinY = l.StartPointF
                            Next

                            For Each l As GraphicsObjects.Line In myAsm.Columns(0).Lines 'find MaxXMinY
                                ' Only points not to the left of the lowest corner qualify, so the
                                ' rightmost of those is chosen.
                                If l.StartPointF.X > MaxXMinY.X And l.StartPointF.X >= MinXMinY.X Then MaxXMinY = l.StartPointF

                            Next
                            For Each l As GraphicsObjects.Line In myAsm.Columns(0).Lines 'find MaxXMaxY
                                ' Points at the same height as the lowest corner are excluded, so
                                ' the corner found here sits above it.
                                If l.StartPointF.X < MaxXMaxY.X And l.StartPointF.X <= MinXMinY.X And l.StartPointF.Y <> MinXMinY.Y Then MaxXMaxY = l.StartPointF

                            Next

                            For Each l As GraphicsObjects.Line In myAsm.Columns(0).Lines
                                ' The highest start point not already chosen by the two previous
                                ' scans is taken as the fourth corner.
                                If l.StartPointF.Y >= MinXMaxY.Y And l.StartPointF.Y >= MaxXMaxY.Y And l.StartPointF.Y >= MaxXMinY.Y And l.StartPointF <> MaxXMinY And l.StartPointF <> MaxXMaxY Then MinXMaxY = l.StartPointF

                            Next

                        End If

                    ' Cell footprints follow the same corner scans, using the four dataset points
                    ' in place of line start points.
                    Case False 'non è un supporto
                        If myLasm.Cells.Count = 1 Then
                            ' The cell number is parsed exactly as in canCalcProps, so both must
                            ' read the same AssemblyCells text.
                            Dim nCell As Integer = Val(myLasm.AssemblyCells.Replace(",", ""))
                            ' A circular cell skips the corner search; the circle is built later
                            ' inside the two-pass loop.
                            If MultipleFormsAccess.childform.MyDataset.Cells.Item(nCell).Item(0) = -1 And MultipleFormsAccess.childform.MyDataset.Cells.Item(nCell).Item(1) = -1 Then
                                iscircular = True
                                Exit Select
                            End If
                            Dim enum1 As Integer = MultipleFormsAccess.childform.MyDataset.Cells.Item(nCell).Item(0)
                            Dim enum2 As Integer = MultipleFormsAccess.childform.MyDataset.Cells.Item(nCell).Item(1)
                            Dim enum3 As Integer = MultipleFormsAccess.childform.MyDataset.Cells.Item(nCell).Item(2)
                            Dim enum4 As Integer = MultipleFormsAccess.childform.MyDataset.Cells.Item(nCell).Item(3)

                            Dim px1 As Double = MultipleFormsAccess.childform.MyDataset.Extreme_Points.Item(enum1 - 1).Item(0)
                            Dim px2 As Double = MultipleFormsAccess.childform.MyDataset.Extreme_Points.Item(enum2 - 1).Item(0)
                            Dim px3 As Double = MultipleFormsAccess.childform.MyDataset.Extreme_Points.Item(enum3 - 1).Item(0)
                            Dim px4 As Double = MultipleFormsAccess.childform.MyDataset.Extreme_Points.Item(enum4 - 1).Item(0)
                            Dim py1 As Double = MultipleFormsAccess.childform.MyDataset.Extreme_Points.Item(enum1 - 1).Item(1)
                            Dim py2 As Double = MultipleFormsAccess.childform.MyDataset.Extreme_Points.Item(enum2 - 1).Item(1)
                            Dim py3 As Double = MultipleFormsAccess.childform.MyDataset.Extreme_Points.Item(enum3 - 1).Item(1)
                            Dim py4 As Double = MultipleFormsAccess.childform.MyDataset.Extreme_Points.Item(enum4 - 1).Item(1)

                            ' Only two sides are measured, because canCalcProps has already
                            ' required opposite sides to be equal.
                            Dim d1 = Math.Sqrt(((py2 - py1) ^ 2) + ((px2 - px1) ^ 2))
                            Dim d2 = Math.Sqrt(((py3 - py2) ^ 2) + ((px3 - px2) ^ 2))

                            myA = Math.Min(d1, d2)
                            myB = Math.Max(d1, d2)

                            ' PointF holds Single values, so the Double coordinates are narrowed
                            ' here.
                            Dim pt1 As New PointF(px1, py1)
                            Dim pt2 As New PointF(px2, py2)
                            Dim pt3 As New PointF(px3, py3)
                            Dim pt4 As New PointF(px4, py4)

                            Dim ptList As New List(Of PointF)
                            ptList.Add(pt1)
                            ptList.Add(pt2)
                            ptList.Add(pt3)
                            ptList.Add(pt4)

                            For Each p As PointF In ptList
                                If p.Y < MinXMinY.Y Then MinXMinY = p
                            Next

                            For Each p As PointF In ptList
                                If p.X > MaxXMinY.X And p.X >= MinXMinY.X Then MaxXMinY = p
                            Next

                            For Each p As PointF In ptList
                                ' Unlike the column branch, this scan excludes only the lowest
                                ' point itself rather than every point at its height.
                                If p.X < MaxXMaxY.X And p.X <= MinXMinY.X And p <> MinXMinY Then MaxXMaxY = p
                            Next

                            For Each p As PointF In ptList
                                If p.Y >= MinXMaxY.Y And p.Y >= MaxXMaxY.Y And p.Y >= MaxXMinY.Y And p <> MaxXMinY And p <> MaxXMaxY Then MinXMaxY = p

                            Next

                        End If
                End Select
                ' The edge from the lowest corner to its right-hand neighbour sets the frame
                ' angle. Atan of its slope lies between -π/2 and π/2, and an axis-aligned
                ' rectangle gives 0. For circles the corners keep their sentinel values and the
                ' angle is not used.
                Dim ln As New GraphicsObjects.Line(MinXMinY, MaxXMinY, 0)
                Dim angle As Double = Math.Atan(ln.Slope)

                Dim distF, e As Double
                Dim myfilelines As New List(Of String)
                ' The first six lines of the file named $CRSF$ in the application folder hold one
                ' pair per design code: the pass-1 offset factor, then the corner style.
                Dim RigidRead As StreamReader = New StreamReader(My.Application.Info.DirectoryPath & "\$CRSF$")
                For ik = 1 To 6
                    myfilelines.Add(RigidRead.ReadLine())
                Next
                RigidRead.Close()
                ' A code name other than the three listed leaves distF and e at 0, so pass 1
                ' builds a square-cornered outline with no offset.
                Select Case MultipleFormsAccess.childform.childCode.Name
                    Case "ACI"
                        distF = Val(myfilelines(0))
                        e = Val(myfilelines(1))
                    Case "EC2"
                        distF = Val(myfilelines(2))
                        e = Val(myfilelines(3))
                    Case "ECP"
                        distF = Val(myfilelines(4))
                        e = Val(myfilelines(5))
                End Select
                ' Pass 1 uses the factor from the file and writes PrimaryCriticalSection. Pass 2
                ' replaces the factor with DistFactor and writes SecondaryCriticalSection; the
                ' file factor is not used again.
                For c As Integer = 1 To 2
                    If c = 1 Then
                        distF = distF
                    Else
                        distF = DistFactor
                    End If

                    If iscircular Then
                        Select Case myIsSupport
                            Case False
                                ' In a circular cell, items 2 and 3 of the cell give the centre
                                ' and a point on the rim. The circle grows by D times the factor.
                                Dim nCell As Integer = Val(myLasm.AssemblyCells.Replace(",", ""))
                                Dim enum1 As Integer = MultipleFormsAccess.childform.MyDataset.Cells.Item(nCell).Item(2)
                                Dim enum2 As Integer = MultipleFormsAccess.childform.MyDataset.Cells.Item(nCell).Item(3)
                                Dim centerX As Double = MultipleFormsAccess.childform.MyDataset.Extreme_Points.Item(enum1 - 1).Item(0)
                                Dim centerY As Double = MultipleFormsAccess.childform.MyDataset.Extreme_Points.Item(enum1 - 1).Item(1)
                                ' With a rim distance of 0.3, D = 0.2 and a factor of 2, the
                                ' radius becomes 0.3 + 0.4 = 0.7.
                                Dim radius = Math.Sqrt(((MultipleFormsAccess.childform.MyDataset.Extreme_Points.Item(enum1 - 1).Item(0) - MultipleFormsAccess.childform.MyDataset.Extreme_Points.Item(enum2 - 1).Item(0)) ^ 2) + ((MultipleFormsAccess.childform.MyDataset.Extreme_Points.Item(enum1 - 1).Item(1) - MultipleFormsAccess.childform.MyDataset.Extreme_Points.Item(enum2 - 1).Item(1)) ^ 2)) + D * distF
                                ' Two points on a horizontal diameter joined by two bulge-1 arcs,
                                ' one in each direction, close the full circle.
                                Dim ptt1 As New PointF(centerX + radius, centerY)
                                Dim ptt2 As New PointF(centerX - radius, centerY)
                                Dim ll1 As New GraphicsObjects.Line(ptt1, ptt2, 1)

                                Dim ll2 As New GraphicsObjects.Line(ptt2, ptt1, 1)

                                If c = 1 Then
                                    PrimaryCriticalSection.Lines.Add(ll1)
                                    PrimaryCriticalSection.Lines.Add(ll2)
                                    Dim dline As New GraphicsObjects.Line(ptt1, ptt2, 0)
                                    ' myA and myB both take the pass-1 diameter, 1.4 for a radius
                                    ' of 0.7, so B1 and B2 match it and Beta comes out as 1.
                                    myA = dline.Length
                                    myB = myA
                                Else
                                    SecondaryCriticalSection.Lines.Add(ll1)
                                    SecondaryCriticalSection.Lines.Add(ll2)
                                End If
                            Case True
                                Dim l1 As GraphicsObjects.Line = myAsm.Columns(0).Lines(0)
                                Dim l2 As GraphicsObjects.Line = myAsm.Columns(0).Lines(1)
                                ' The centre is the midpoint of the first arc's chord. The radius
                                ' is the arc's Radius plus the offset, and the new arcs copy its
                                ' bulge.
                                Dim centerX As Double = (l1.StartPointF.X + l1.EndPointF.X) / 2
                                Dim centerY As Double = (l1.StartPointF.Y + l1.EndPointF.Y) / 2
                                Dim radius = l1.Radius + D * distF
                                Dim ptt1 As New PointF(centerX + radius, centerY)
                                Dim ptt2 As New PointF(centerX - radius, centerY)
                                Dim ll1 As New GraphicsObjects.Line(ptt1, ptt2, l1.bulge)
                                Dim ll2 As New GraphicsObjects.Line(ptt2, ptt1, l1.bulge)
                                If c = 1 Then
                                    PrimaryCriticalSection.Lines.Add(ll1)
                                    PrimaryCriticalSection.Lines.Add(ll2)
                                    Dim dline As New GraphicsObjects.Line(ptt1, ptt2, 0)
                                    myA = dline.Length
                                    myB = myA
                                Else
                                    SecondaryCriticalSection.Lines.Add(ll1)
                                    SecondaryCriticalSection.Lines.Add(ll2)
                                End If
                        End Select
                    Else
                        ' UVPointF and XYPointF are used as a forward and back pair with the same
                        ' angle: corners are moved into the rotated frame, offset there, and the
                        ' results are moved back.
                        Dim U_MinXMinY As PointF = MultipleFormsAccess.childform.UVPointF(MinXMinY, angle)
                        Dim U_MinXMaxY As PointF = MultipleFormsAccess.childform.UVPointF(MinXMaxY, angle)
                        Dim U_MaxXMinY As PointF = MultipleFormsAccess.childform.UVPointF(MaxXMinY, angle)
                        Dim U_MaxXMaxY As PointF = MultipleFormsAccess.childform.UVPointF(MaxXMaxY, angle)


                        ' Each corner is pushed outward by distF * D along each local axis. With D
                        ' = 0.2 and a factor of 2, a corner at local (0,1) gives (0,1.4) and
                        ' (-0.4,1).
                        Dim Vpt11 As New PointF(U_MaxXMaxY.X, U_MaxXMaxY.Y + distF * D)
                        Dim Vpt12 As New PointF(U_MaxXMaxY.X - distF * D, U_MaxXMaxY.Y)
                        Dim pt11 As PointF = MultipleFormsAccess.childform.XYPointF(Vpt11, angle)
                        Dim pt12 As PointF = MultipleFormsAccess.childform.XYPointF(Vpt12, angle)

                        Dim Vpt21 As New PointF(U_MinXMaxY.X + distF * D, U_MinXMaxY.Y)
                        Dim Vpt22 As New PointF(U_MinXMaxY.X, U_MinXMaxY.Y + distF * D)
                        Dim pt21 As PointF = MultipleFormsAccess.childform.XYPointF(Vpt21, angle)
                        Dim pt22 As PointF = MultipleFormsAccess.childform.XYPointF(Vpt22, angle)

                        Dim Vpt31 As New PointF(U_MaxXMinY.X, U_MaxXMinY.Y - distF * D)
                        Dim Vpt32 As New PointF(U_MaxXMinY.X + distF * D, U_MaxXMinY.Y)
                        Dim pt31 As PointF = MultipleFormsAccess.childform.XYPointF(Vpt31, angle)
                        Dim pt32 As PointF = MultipleFormsAccess.childform.XYPointF(Vpt32, angle)

                        Dim Vpt41 As New PointF(U_MinXMinY.X, U_MinXMinY.Y - distF * D)
                        Dim Vpt42 As New PointF(U_MinXMinY.X - distF * D, U_MinXMinY.Y)
                        Dim pt41 As PointF = MultipleFormsAccess.childform.XYPointF(Vpt41, angle)
                        Dim pt42 As PointF = MultipleFormsAccess.childform.XYPointF(Vpt42, angle)


                        ' v1 to v4 combine the two pushed copies of each corner into the corner of
                        ' the grown box, (-0.4,1.4) in the example above.
                        Dim v1 As New PointF(Vpt12.X, Vpt11.Y)
                        Dim p1 As PointF = MultipleFormsAccess.childform.XYPointF(v1, angle)


                        Dim v2 As New PointF(Vpt21.X, Vpt22.Y)
                        Dim p2 As PointF = MultipleFormsAccess.childform.XYPointF(v2, angle)

                        Dim v3 As New PointF(Vpt32.X, Vpt31.Y)
                        Dim p3 As PointF = MultipleFormsAccess.childform.XYPointF(v3, angle)

                        Dim v4 As New PointF(Vpt42.X, Vpt41.Y)
                        Dim p4 As PointF = MultipleFormsAccess.childform.XYPointF(v4, angle)

                        ' e selects the corner style: 0 gives the grown box with square corners,
                        ' and 1 gives an eight-sided outline that cuts each corner with a straight
                        ' line between its two pushed points. Any other value leaves the outline
                        ' as it was. Each branch clears the section first, so repeated calls
                        ' replace it rather than add to it.
                        If c = 1 Then
                            'Updating Primary Polyline
                            Select Case e
                                Case 0
                                    Dim Dline2 As New GraphicsObjects.Line(p1, p2, 0)
                                    Dim Dline3 As New GraphicsObjects.Line(p2, p3, 0)
                                    Dim Dline4 As New GraphicsObjects.Line(p3, p4, 0)
                                    Dim Dline1 As New GraphicsObjects.Line(p4, p1, 0)


                                    PrimaryCriticalSection.Lines.Clear()
                                    PrimaryCriticalSection.Lines.Add(Dline2)
                                    PrimaryCriticalSection.Lines.Add(Dline3)
                                    PrimaryCriticalSection.Lines.Add(Dline4)
                                    PrimaryCriticalSection.Lines.Add(Dline1)

                                Case 1
                                    ' For a 2 by 1 footprint with a 0.4 offset, style 0 has
                                    ' perimeter 2 × (2.8 + 1.8) = 9.2. Style 1 has the original 6
                                    ' plus four cuts of 0.4√2 ≈ 0.566, about 8.26.
                                    Dim Dline1 As New GraphicsObjects.Line(pt11, pt22, 0)
                                    Dim Dline2 As New GraphicsObjects.Line(pt22, pt21, 0)
                                    Dim Dline3 As New GraphicsObjects.Line(pt21, pt32, 0)
                                    Dim Dline4 As New GraphicsObjects.Line(pt32, pt31, 0)
                                    Dim Dline5 As New GraphicsObjects.Line(pt31, pt41, 0)
                                    Dim Dline6 As New GraphicsObjects.Line(pt41, pt42, 0)
                                    Dim Dline7 As New GraphicsObjects.Line(pt42, pt12, 0)
                                    Dim Dline8 As New GraphicsObjects.Line(pt12, pt11, 0)

                                    PrimaryCriticalSection.Lines.Clear()
                                    PrimaryCriticalSection.Lines.Add(Dline1)
                                    PrimaryCriticalSection.Lines.Add(Dline2)
                                    PrimaryCriticalSection.Lines.Add(Dline3)
                                    PrimaryCriticalSection.Lines.Add(Dline4)
                                    PrimaryCriticalSection.Lines.Add(Dline5)
                                    PrimaryCriticalSection.Lines.Add(Dline6)
                                    PrimaryCriticalSection.Lines.Add(Dline7)
                                    PrimaryCriticalSection.Lines.Add(Dline8)
                            End Select
                        Else
                            'Updating Secondary Polyline
                            Select Case e
                                ' Pass 2 builds the same two styles, using the DistFactor offset.
                                Case 0
                                    Dim Dline2 As New GraphicsObjects.Line(p1, p2, 0)
                                    Dim Dline3 As New GraphicsObjects.Line(p2, p3, 0)
                                    Dim Dline4 As New GraphicsObjects.Line(p3, p4, 0)
                                    Dim Dline1 As New GraphicsObjects.Line(p4, p1, 0)

                                    SecondaryCriticalSection.Lines.Clear()
                                    SecondaryCriticalSection.Lines.Add(Dline2)
                                    SecondaryCriticalSection.Lines.Add(Dline3)
                                    SecondaryCriticalSection.Lines.Add(Dline4)
                                    SecondaryCriticalSection.Lines.Add(Dline1)

                                Case 1
                                    Dim Dline1 As New GraphicsObjects.Line(pt11, pt22, 0)
                                    Dim Dline2 As New GraphicsObjects.Line(pt22, pt21, 0)
                                    Dim Dline3 As New GraphicsObjects.Line(pt21, pt32, 0)
                                    Dim Dline4 As New GraphicsObjects.Line(pt32, pt31, 0)
                                    Dim Dline5 As New GraphicsObjects.Line(pt31, pt41, 0)
                                    Dim Dline6 As New GraphicsObjects.Line(pt41, pt42, 0)
                                    Dim Dline7 As New GraphicsObjects.Line(pt42, pt12, 0)
                                    Dim Dline8 As New GraphicsObjects.Line(pt12, pt11, 0)

                                    SecondaryCriticalSection.Lines.Clear()
                                    SecondaryCriticalSection.Lines.Add(Dline1)
                                    SecondaryCriticalSection.Lines.Add(Dline2)
                                    SecondaryCriticalSection.Lines.Add(Dline3)
                                    SecondaryCriticalSection.Lines.Add(Dline4)
                                    SecondaryCriticalSection.Lines.Add(Dline5)
                                    SecondaryCriticalSection.Lines.Add(Dline6)
                                    SecondaryCriticalSection.Lines.Add(Dline7)
                                    SecondaryCriticalSection.Lines.Add(Dline8)
                            End Select
                        End If
                    End If
                Next
                ' B1 takes the smaller side and B2 the larger; for a circle both take the pass-1
                ' diameter.
                B1 = a
                B2 = b
            End If

        End Sub

        ''' <summary>
        ''' PopulatePoints empties this list; no method shown here fills it.
        ''' </summary>
        Public Property Points() As List(Of SmartPoint)
            Get
                Return myPoints
            End Get
            Set(ByVal Value As List(Of SmartPoint))
                myPoints = Value
            End Set
        End Property

        ''' <summary>
        ''' Needs calcProps to have filled both outlines, because it takes their larger and smaller
        ''' areas as outer and inner bounds. A circle gives radial strips and returns early; any
        ''' other footprint gives a triangulated Contour.
        ''' </summary>
        Public Sub PopulatePoints() 'Generates a High Density Grid

            If iscircular Then
                Dim refinement As Integer = 0
                ' Only the first line of each outline is read; for circles built by calcProps it
                ' is a half-circle arc whose chord midpoint is the centre.
                Dim outerline As GraphicsObjects.Line = OuterCriticalSection.Lines(0)
                Dim inLine As GraphicsObjects.Line = InnerCriticalSection.Lines(0)
                Dim centerp As New PointF(((outerline.StartPointF.X + outerline.EndPointF.X) / 2), (outerline.StartPointF.Y + outerline.EndPointF.Y) / 2)
                Dim r1 As Double = GraphicsObjects.Geometry.Distancebet(centerp, outerline.StartPointF)
                Dim r2 As Double = GraphicsObjects.Geometry.Distancebet(centerp, inLine.StartPointF)
                Dim myradius As Double = (r1 + r2) / 2
                ' Assigning to an Integer rounds the value: radii 0.6 and 0.4 give a mean of 0.5,
                ' a circumference of about 3.14 and, at 0.1 spacing, 31 strips around.
                refinement = (2 * Math.PI * myradius) / Spacing

                Dim startpoint, endpoint As PointF
                Dim i As Integer = 0
                Strips.Clear()
                ' i runs from 0 to refinement inclusive, so refinement + 1 strips are made, and
                ' the last one at 2π lies on top of the first.
                While i <= refinement
                    Dim angle As Double = i * Math.PI * 2 / refinement
                    startpoint = New PointF(centerp.X + r2 * Math.Cos(angle), centerp.Y + r2 * Math.Sin(angle))
                    endpoint = New PointF(centerp.X + r1 * Math.Cos(angle), centerp.Y + r1 * Math.Sin(angle))
                    ' Each strip runs along a ray from the inner radius to the outer one; the last
                    ' argument is its length over Spacing, 0.2 / 0.1 = 2 in the example.
                    Strips.Add(New Strip(startpoint, endpoint, "Dummy", MultipleFormsAccess.childform.Cases, GraphicsObjects.Geometry.Distancebet(endpoint, startpoint) / Spacing))
                    i += 1
                End While

                Exit Sub
            End If


            Dim CasesList As LoadCasesList = MultipleFormsAccess.childform.Cases
            Dim MaxX, MaxY, MinX, MinY As Single
            For Each l As GraphicsObjects.Line In OuterCriticalSection.Lines
                MaxX = Math.Max(MaxX, l.StartPointF.X)
                MinX = Math.Min(MinX, l.StartPointF.X)
                MaxY = Math.Max(MaxY, l.StartPointF.Y)
                MinY = Math.Min(MinY, l.StartPointF.Y)
            Next
            Dim Gx As Single = MaxX - MinX
            Dim Gy As Single = MaxY - MinY

            Dim xdiv As Integer = Math.Ceiling(Gx / mySpacing)
            Dim ydiv As Integer = Math.Ceiling(Gy / mySpacing)

            Dim dx As Single = Gx / xdiv
            Dim dy As Single = Gy / ydiv
            ' Points is left empty; the mesh for rectangular outlines is produced by
            ' Contour.CreateTriangles.
            myPoints.Clear()

            ' The inner outline is passed as the single hole inside the outer boundary, and
            ' Spacing is set before the triangles are created for all load cases.
            Dim myl As New List(Of GraphicsObjects.Polyline)
            myl.Add(InnerCriticalSection)
            Dim tmpcont As New Contour(OuterCriticalSection, myl, "Dummy", False, 1, -1, 8)
            tmpcont.Spacing = Spacing
            tmpcont.CreateTriangles(MultipleFormsAccess.childform.Cases)
            Contour = tmpcont
        End Sub

        Public Sub updateAlpha()
            Dim myfilelines As New List(Of String)
            ' Nine lines of the file named $ALPHA$ in the application folder, three per design
            ' code, in the order Interior, Exterior, Corner; "Exterior - X" and "Exterior - Y"
            ' read the same line.
            Dim AlphaRead As StreamReader = New StreamReader(My.Application.Info.DirectoryPath & "\$ALPHA$")
            For ik = 1 To 9
                myfilelines.Add(AlphaRead.ReadLine())
            Next
            AlphaRead.Close()
            ' Only the selection is inside Try, so an error opening or reading the file reaches
            ' the caller. An error here is ignored and keeps the previous myAlpha, as does an
            ' unknown code name or Type.
            Try
                Select Case MultipleFormsAccess.childform.childCode.Name
                    Case "ACI"
                        Select Case myType
                            Case "Interior"
                                ' Val returns a Double, which is rounded when stored in the
                                ' Integer field.
                                myAlpha = Val(myfilelines(0))
                            Case "Exterior - X"
                                myAlpha = Val(myfilelines(1))
                            Case "Exterior - Y"
                                myAlpha = Val(myfilelines(1))
                            Case "Corner"
                                myAlpha = Val(myfilelines(2))
                        End Select

                    Case "EC2"
                        Select Case myType
                            Case "Interior"
                                myAlpha = Val(myfilelines(3))
                            Case "Exterior - X"
                                myAlpha = Val(myfilelines(4))
                            Case "Exterior - Y"
                                myAlpha = Val(myfilelines(4))
                            Case "Corner"
                                myAlpha = Val(myfilelines(5))
                        End Select
                    Case "ECP"
                        Select Case myType
                            Case "Interior"
                                myAlpha = Val(myfilelines(6))
                            Case "Exterior - X"
                                myAlpha = Val(myfilelines(7))
                            Case "Exterior - Y"
                                myAlpha = Val(myfilelines(7))
                            Case "Corner"
                                myAlpha = Val(myfilelines(8))
                        End Select
                End Select
            Catch ex As Exception

            End Try
        End Sub


        Public Property Strips() As StripsList
            Get
                Return myStrips
            End Get
            Set(ByVal Value As StripsList)
                myStrips = Value
            End Set
        End Property


        Public Property Spacing() As Double
            Get
                Return mySpacing
            End Get
            Set(ByVal Value As Double)
                mySpacing = Value
            End Set
        End Property

        Public Property PrimaryCriticalSection() As SYTALIX.GraphicsObjects.Polyline
            Get
                Return myPrimaryCriticalSection
            End Get
            Set(ByVal Value As SYTALIX.GraphicsObjects.Polyline)
                myPrimaryCriticalSection = Value
            End Set
        End Property


        Public Property SecondaryCriticalSection() As SYTALIX.GraphicsObjects.Polyline
            Get
                Return mySecondaryCriticalSection
            End Get
            Set(ByVal Value As SYTALIX.GraphicsObjects.Polyline)
                mySecondaryCriticalSection = Value
            End Set
        End Property


        ''' <summary>
        ''' Picks the outline with the smaller area; when the areas are equal, both this and
        ''' OuterCriticalSection return PrimaryCriticalSection.
        ''' </summary>
        Public ReadOnly Property InnerCriticalSection() As SYTALIX.GraphicsObjects.Polyline
            Get
                If PrimaryCriticalSection.Area > SecondaryCriticalSection.Area Then
                    Return SecondaryCriticalSection
                Else
                    Return PrimaryCriticalSection
                End If
            End Get
        End Property

        ''' <summary>
        ''' Picks the outline with the larger area; PopulatePoints uses it as the outer boundary.
        ''' </summary>
        Public ReadOnly Property OuterCriticalSection() As SYTALIX.GraphicsObjects.Polyline
            Get
                If PrimaryCriticalSection.Area < SecondaryCriticalSection.Area Then
                    Return SecondaryCriticalSection
                Else
                    Return PrimaryCriticalSection
                End If
            End Get

        End Property


        Public Property IsBetaUser() As Boolean
            Get
                Return myIsBetaUser
            End Get
            Set(ByVal Value As Boolean)
                myIsBetaUser = Value
            End Set
        End Property

        Public Property IsBoUser() As Boolean
            Get
                Return myIsBoUser
            End Get
            Set(ByVal Value As Boolean)
                myIsBoUser = Value
            End Set
        End Property

        Public Property Type() As String
            Get
                Return myType
            End Get
            Set(ByVal Value As String)
                myType = Value
            End Set
        End Property


        ''' <summary>
        ''' Recomputed on every read unless IsBoUser is True. Reading it also re-runs canCalcProps,
        ''' which refreshes the flag calcProps depends on.
        ''' </summary>
        Public Property Bo() As Double
            Get
                If Not IsBoUser Then
                    If canCalcProps And Not iscircular Then
                        Select Case myType
                            Case "Interior"
                                ' Four full sides of the box grown by D/2 all round; a = 0.3, b =
                                ' 0.5 and D = 0.2 give 2 × (0.5 + 0.7) = 2.4.
                                myBo = 2 * (myA + D + myB + D)
                            Case "Exterior - X"
                                ' For example, 0.6 + 0.25 + 2 * 0.525 = 1.9.
                                myBo = (myB + D) + 2 * (myA + D / 2)
                            Case "Exterior - Y"
                                ' Uses the same formula as "Exterior - X", since a and b are the
                                ' smaller and larger sides and are not tied to an axis.
                                myBo = (myB + D) + 2 * (myA + D / 2)
                            Case "Corner"
                                ' Two sides only; a = 0.3, b = 0.5 and D = 0.2 give 0.6 + 0.4 =
                                ' 1.0.
                                myBo = (myB + D / 2) + (myA + D / 2)
                        End Select
                    Else
                        ' Used when canCalcProps is False, and for a circle. Arc lengths are
                        ' summed for a circle and chord lengths otherwise.
                        myBo = 0
                        ' For a circle of radius 0.7, the two half arcs add up to 2π × 0.7 ≈ 4.40.
                        For Each l As GraphicsObjects.Line In PrimaryCriticalSection.Lines
                            If iscircular Then
                                myBo += l.ArcLength
                            Else
                                myBo += l.Length
                            End If
                        Next
                    End If
                End If
                Return myBo
            End Get
            Set(ByVal Value As Double)
                ' The stored value survives the next read only while IsBoUser is True.
                myBo = Value
            End Set
        End Property

        Public Property D() As Double
            Get
                Return myD
            End Get
            Set(ByVal Value As Double)
                myD = Value
            End Set
        End Property

        Public Property Alpha() As Double
            Get
                Return myAlpha
            End Get
            Set(ByVal Value As Double)
                myAlpha = Value
            End Set
        End Property

        Public Property Beta() As Double
            Get
                If Not IsBetaUser Then    'then beta depends only on geometry
                    ' b = 0.5 and a = 0.3 give about 1.667. An a of zero gives Infinity, or NaN
                    ' when b is also zero.
                    myBeta = myB / myA
                End If
                Return myBeta
            End Get
            Set(ByVal Value As Double)
                myBeta = Value
            End Set
        End Property

        ''' <summary>
        ''' Set by calcProps as the larger side or the circle diameter; B2 holds a copy taken at the
        ''' end of calcProps.
        ''' </summary>
        Public Property b() As Double
            Get
                Return myB
            End Get
            Set(ByVal Value As Double)
                myB = Value
            End Set
        End Property

        ''' <summary>
        ''' Set by calcProps as the smaller side or the circle diameter; B1 holds a copy taken at
        ''' the end of calcProps.
        ''' </summary>
        Public Property a() As Double
            Get
                Return myA
            End Get
            Set(ByVal Value As Double)
                myA = Value
            End Set
        End Property

        Public Property Name() As String
            Get
                Return myName
            End Get
            Set(ByVal Value As String)
                myName = Value
            End Set
        End Property


        ''' <summary>
        ''' Switches canCalcProps and calcProps between the Asm column outline and the LAsm dataset
        ''' cell.
        ''' </summary>
        Public Property IsSupport() As Boolean
            Get
                Return myIsSupport
            End Get
            Set(ByVal Value As Boolean)
                myIsSupport = Value
            End Set
        End Property

        ''' <summary>
        ''' Only its first column is read, and only when IsSupport is True.
        ''' </summary>
        Public Property Asm() As ResultsAssembly
            Get
                Return myAsm
            End Get
            Set(ByVal Value As ResultsAssembly)
                myAsm = Value
            End Set
        End Property


        ''' <summary>
        ''' Only its single cell is read, and only when IsSupport is False.
        ''' </summary>
        Public Property LAsm() As ResultsLoadAssembly
            Get
                Return myLasm
            End Get
            Set(ByVal Value As ResultsLoadAssembly)
                myLasm = Value
            End Set
        End Property

#End Region

    End Class
End Namespace
