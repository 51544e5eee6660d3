' Represents one beam of a design result as an ordered list of cell numbers and works out its
' geometry from the cells in childform.MyDataset each time it is asked. The start and end points
' come from the two cells at each end of the list: the corners of the end cell that its neighbour
' does not share are kept, and two of them are averaged. Each point getter also stores its result
' in a field that Length reads later. Breaks measures every break from the start point and scales
' it by the beam length. ReqCellsNumbers finds the cell holding each design region's section point
' and records it on the region.
Namespace Results
''' <summary>
''' The Serializable attribute lets serializers that honour it write every field of an instance, so
''' any new field must also have a type those serializers can handle.
''' </summary>
<Serializable()>
Public Class DesignBeam
#Region "Variables"
    'Private Classvariables
    Private myName As String
    ''' <summary>
    ''' Cached length. The Length getter overwrites it from the four endpoint fields on every read.
    ''' </summary>
    Private BeamLength As Double
    ''' <summary>
    ''' Stored and returned as given through Depth; nothing in the class checks the value or derives
    ''' it.
    ''' </summary>
    Private BeamDepth As Double
    ''' <summary>
    ''' Stored and returned as given through Widgth; like the depth, it takes no part in any
    ''' calculation here.
    ''' </summary>
    Private BeamWidth As Double
    ''' <summary>
    ''' Rows matching BeamCellListNO. It stays Nothing until the Cells setter assigns a list, and
    ''' the Cells getter appends to whatever list is held.
    ''' </summary>
    Private BeamCellList As List(Of SYTALIXDataSet.ColumnsRow)
    ''' <summary>
    ''' One-based cell numbers into childform.MyDataset.Columns, in order along the beam. The order
    ''' matters: the start point uses the first two entries and the end point the last two.
    ''' </summary>
    Private BeamCellListNO As List(Of Integer)
    ''' <summary>
    ''' Required rows. They are only stored and returned through ReqCells; nothing in the class
    ''' fills this list.
    ''' </summary>
    Private ReqBeamCellList As List(Of SYTALIXDataSet.ColumnsRow)
    ''' <summary>
    ''' Cell numbers that hold the design regions' section points. ReqCellsNumbers resets it to
    ''' Nothing and rebuilds it on every read.
    ''' </summary>
    Private ReqBeamCellListNO As List(Of Integer)
    ''' <summary>
    ''' Starts at ToBeSolved for every new beam. Only the Status property changes it.
    ''' </summary>
    Private myStatus As SolStatus = SolStatus.ToBeSolved
    ''' <summary>
    ''' New beams start enabled; the flag is only read and written through Enabled.
    ''' </summary>
    Private IsEnabled As Boolean = True
    ''' <summary>
    ''' New beams start with their result hidden; ShowResult switches it.
    ''' </summary>
    Private ResultEnabled As Boolean = False
    ''' <summary>
    ''' This and the next three fields cache the endpoints. The four point getters write them and
    ''' Length reads them, so they stay 0 until those getters have run.
    ''' </summary>
    Private BeamStartPointX As Double
    Private BeamStartPointY As Double
    Private BeamEndPointX As Double
    Private BeamEndPointY As Double
    ''' <summary>
    ''' Break objects kept for the two beam ends. They are set and read only through StratBreak and
    ''' EndBreak, and Breaks does not touch them.
    ''' </summary>
    Private BeamStartBreak As BeamBreak
    Private BeamEndBreak As BeamBreak
    ''' <summary>
    ''' Breaks along the beam. The Breaks getter writes AbsDistance and RelDistance into each
    ''' element of this list.
    ''' </summary>
    Private BeamBreakList As List(Of BeamBreak)
    ''' <summary>
    ''' Design regions whose section points ReqCellsNumbers looks up. Each region also receives the
    ''' number of the cell it is found in.
    ''' </summary>
    Private BeamDesignRegionsList As List(Of BeamDesignRegion)
    ''' <summary>
    ''' Held for IsEnvelopeDesign use elsewhere; the class only stores and returns it.
    ''' </summary>
    Private myEnvelope As Envelope
    ''' <summary>
    ''' False by default, so a new beam is not an envelope design until the flag is set.
    ''' </summary>
    Private EnvDesign As Boolean = False
#End Region
    ''' <summary>
    ''' Plain flag backed by EnvDesign; nothing in this class reads it.
    ''' </summary>
    Public Property IsEnvelopeDesign As Boolean
        Set(value As Boolean)
            EnvDesign = value
        End Set
        Get
            Return EnvDesign
        End Get
    End Property
    ''' <summary>
    ''' Returns the same Envelope reference that was assigned, or Nothing until one is set.
    ''' </summary>
    Public Property Envelopee As Envelope
        Set(value As Envelope)
            myEnvelope = value
        End Set
        Get
            Return myEnvelope
        End Get
    End Property
#Region "Getvalues"
    '****************************************************
    ' Getvalues
    ' Start and endpoint of beam, length and widgth of
    ' beam, possible cells and reqeuired cells for design
    '****************************************************
    Public ReadOnly Property BeamStartPtX() As Double
        Get
            ' StartpointX will be calculated
            Dim frstPtX As Double
            Dim scndPtX As Double
            ' Collects the one-based Extreme_Points numbers of those corners of the first cell
            ' that match none of the second cell's corners.
            Dim cnvtdCellList As New List(Of Integer)
            Dim firstCellNo As Integer
            ' Requires at least one entry in CellsNumbers; an empty list makes Item(0) throw
            ' ArgumentOutOfRangeException.
            firstCellNo = Me.CellsNumbers.Item(0)
            Dim secondCellNo As Integer
            ' A second entry is needed as well, so a beam of a single cell cannot give a start
            ' point. If both entries are the same cell, every corner matches and no corner is
            ' kept.
            secondCellNo = Me.CellsNumbers.Item(1)
            ' extremepoints from two first cells
            If (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point1 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point1 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point1 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point1 - 1).ExPtsY) > 0.001) _
                And (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point1 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point2 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point1 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point2 - 1).ExPtsY) > 0.001) _
                And (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point1 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point3 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point1 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point3 - 1).ExPtsY) > 0.001) _
                And (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point1 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point4 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point1 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point4 - 1).ExPtsY) > 0.001) Then
                ' Point1 of the first cell is kept only if, against each of the second cell's four
                ' corners, its X or its Y differs by more than 0.001. Matching any one corner in
                ' both coordinates within that tolerance marks it as shared. For example,
                ' 1000.0005 against 1000 differs by 0.0005, so that corner counts as shared.
                cnvtdCellList.Add(childform.MyDataset.Columns.Item(firstCellNo - 1).Point1)
            End If
            If (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point2 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point1 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point2 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point1 - 1).ExPtsY) > 0.001) _
                And (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point2 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point2 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point2 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point2 - 1).ExPtsY) > 0.001) _
                And (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point2 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point3 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point2 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point3 - 1).ExPtsY) > 0.001) _
                And (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point2 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point4 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point2 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point4 - 1).ExPtsY) > 0.001) Then
                ' Point2 gets the same test. Corners are checked in the order Point1 to Point4,
                ' and that order decides which two kept corners are used below.
                cnvtdCellList.Add(childform.MyDataset.Columns.Item(firstCellNo - 1).Point2)
            End If
            If (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point3 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point1 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point3 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point1 - 1).ExPtsY) > 0.001) _
                And (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point3 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point2 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point3 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point2 - 1).ExPtsY) > 0.001) _
                And (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point3 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point3 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point3 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point3 - 1).ExPtsY) > 0.001) _
                And (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point3 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point4 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point3 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point4 - 1).ExPtsY) > 0.001) Then
                ' Point3 gets the same test against all four corners of the second cell.
                cnvtdCellList.Add(childform.MyDataset.Columns.Item(firstCellNo - 1).Point3)
            End If
            If (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point4 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point1 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point4 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point1 - 1).ExPtsY) > 0.001) _
                And (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point4 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point2 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point4 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point2 - 1).ExPtsY) > 0.001) _
                And (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point4 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point3 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point4 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point3 - 1).ExPtsY) > 0.001) _
                And (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point4 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point4 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point4 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point4 - 1).ExPtsY) > 0.001) Then
                ' Point4 is the last candidate. For two quadrilaterals sharing one whole edge,
                ' exactly two corners of the first cell survive.
                cnvtdCellList.Add(childform.MyDataset.Columns.Item(firstCellNo - 1).Point4)
            End If
            ' Worked example: first cell (0,0), (1000,0), (1000,300), (0,300) and second cell
            ' (1000,0), (2000,0), (2000,300), (1000,300). Point2 matches the second cell's Point1
            ' and Point3 matches its Point4, so the list holds Point1 and Point4.
            frstPtX = childform.MyDataset.Extreme_Points.Item(cnvtdCellList.Item(0) - 1).ExPtsX
            ' If fewer than two corners were kept, Item(1) throws ArgumentOutOfRangeException. If
            ' more were kept, for example when the cells touch at one corner or not at all, only
            ' the first two in corner order are used.
            scndPtX = childform.MyDataset.Extreme_Points.Item(cnvtdCellList.Item(1) - 1).ExPtsX
            ' The midpoint of the two kept corners. In the example (0 + 0) / 2 gives X = 0. The
            ' result is cached for Length as well as returned.
            BeamStartPointX = (frstPtX + scndPtX) / 2
            ' Each read repeats the whole search; nothing stops a later read from recomputing the
            ' value.
            Return BeamStartPointX
        End Get
    End Property
    ''' <summary>
    ''' Runs the same corner search as BeamStartPtX, so it averages the Y values of the same two
    ''' corners and the pair forms one point. In the earlier example it gives (0 + 300) / 2 = 150.
    ''' </summary>
    Public ReadOnly Property BeamStartPtY() As Double

        Get
            ' StartpointY will be calculated
            Dim frstPtY As Double
            Dim scndPtY As Double
            Dim cnvtdCellList As New List(Of Integer)
            Dim firstCellNo As Integer
            ' Uses the same two leading cells as the X getter; the same rules apply for an empty,
            ' single or duplicate list.
            firstCellNo = Me.CellsNumbers.Item(0)
            Dim secondCellNo As Integer
            ' The second cell only serves to tell which of the first cell's corners are shared.
            secondCellNo = Me.CellsNumbers.Item(1)
            ' extremepoints from two first cells
            If (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point1 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point1 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point1 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point1 - 1).ExPtsY) > 0.001) _
                And (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point1 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point2 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point1 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point2 - 1).ExPtsY) > 0.001) _
                And (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point1 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point3 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point1 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point3 - 1).ExPtsY) > 0.001) _
                And (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point1 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point4 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point1 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point4 - 1).ExPtsY) > 0.001) Then
                ' Point1 is kept when it lies more than 0.001 away in X or Y from every corner of
                ' the second cell.
                cnvtdCellList.Add(childform.MyDataset.Columns.Item(firstCellNo - 1).Point1)
            End If
            If (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point2 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point1 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point2 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point1 - 1).ExPtsY) > 0.001) _
                And (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point2 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point2 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point2 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point2 - 1).ExPtsY) > 0.001) _
                And (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point2 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point3 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point2 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point3 - 1).ExPtsY) > 0.001) _
                And (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point2 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point4 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point2 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point4 - 1).ExPtsY) > 0.001) Then
                ' Point2 gets the same tolerance test, in the same order as in BeamStartPtX.
                cnvtdCellList.Add(childform.MyDataset.Columns.Item(firstCellNo - 1).Point2)
            End If
            If (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point3 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point1 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point3 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point1 - 1).ExPtsY) > 0.001) _
                And (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point3 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point2 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point3 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point2 - 1).ExPtsY) > 0.001) _
                And (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point3 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point3 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point3 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point3 - 1).ExPtsY) > 0.001) _
                And (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point3 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point4 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point3 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point4 - 1).ExPtsY) > 0.001) Then
                ' Point3 gets the same test against each corner of the second cell.
                cnvtdCellList.Add(childform.MyDataset.Columns.Item(firstCellNo - 1).Point3)
            End If
            If (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point4 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point1 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point4 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point1 - 1).ExPtsY) > 0.001) _
                And (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point4 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point2 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point4 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point2 - 1).ExPtsY) > 0.001) _
                And (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point4 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point3 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point4 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point3 - 1).ExPtsY) > 0.001) _
                And (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point4 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point4 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point4 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point4 - 1).ExPtsY) > 0.001) Then
                ' Point4 gets the same test. The kept list matches the one in BeamStartPtX because
                ' the conditions are identical.
                cnvtdCellList.Add(childform.MyDataset.Columns.Item(firstCellNo - 1).Point4)
            End If
            ' Takes Y from the first kept corner; at least two corners must have been kept or the
            ' next line throws.
            frstPtY = childform.MyDataset.Extreme_Points.Item(cnvtdCellList.Item(0) - 1).ExPtsY
            ' Extra kept corners beyond the second are ignored here as well.
            scndPtY = childform.MyDataset.Extreme_Points.Item(cnvtdCellList.Item(1) - 1).ExPtsY
            ' Caches the Y of the start midpoint for Length, which reads the field rather than
            ' calling this getter.
            BeamStartPointY = (frstPtY + scndPtY) / 2
            Return BeamStartPointY
        End Get
    End Property
    ''' <summary>
    ''' Mirrors BeamStartPtX at the far end: the last cell's corners are tested against the cell
    ''' before it, so the unshared edge of the last cell gives the end point.
    ''' </summary>
    Public ReadOnly Property BeamEndPtX() As Double
        Get
            ' EndpointX will be calculated
            Dim frstPtX As Double
            Dim scndPtX As Double
            Dim cnvtdCellList As New List(Of Integer)
            Dim firstCellNo As Integer
            ' The last entry of CellsNumbers is the end cell; the variable names are reused from
            ' the start getter.
            firstCellNo = Me.CellsNumbers.Item(CellsNumbers.Count - 1)
            Dim secondCellNo As Integer
            ' Count - 2 needs at least two entries. With one entry the index is -1 and Item throws
            ' ArgumentOutOfRangeException.
            secondCellNo = Me.CellsNumbers.Item(CellsNumbers.Count - 2)
            ' extremepoints from two last cells
            If (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point1 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point1 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point1 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point1 - 1).ExPtsY) > 0.001) _
                And (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point1 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point2 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point1 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point2 - 1).ExPtsY) > 0.001) _
                And (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point1 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point3 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point1 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point3 - 1).ExPtsY) > 0.001) _
                And (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point1 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point4 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point1 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point4 - 1).ExPtsY) > 0.001) Then
                ' Point1 of the last cell is kept only if it differs by more than 0.001 in X or Y
                ' from every corner of the previous cell.
                cnvtdCellList.Add(childform.MyDataset.Columns.Item(firstCellNo - 1).Point1)
            End If
            If (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point2 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point1 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point2 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point1 - 1).ExPtsY) > 0.001) _
                And (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point2 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point2 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point2 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point2 - 1).ExPtsY) > 0.001) _
                And (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point2 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point3 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point2 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point3 - 1).ExPtsY) > 0.001) _
                And (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point2 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point4 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point2 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point4 - 1).ExPtsY) > 0.001) Then
                ' Point2 gets the same test. Example: last cell (4000,0), (5000,0), (5000,300),
                ' (4000,300) after a cell that shares its x = 4000 corners, so Point2 and Point3
                ' are kept.
                cnvtdCellList.Add(childform.MyDataset.Columns.Item(firstCellNo - 1).Point2)
            End If
            If (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point3 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point1 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point3 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point1 - 1).ExPtsY) > 0.001) _
                And (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point3 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point2 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point3 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point2 - 1).ExPtsY) > 0.001) _
                And (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point3 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point3 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point3 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point3 - 1).ExPtsY) > 0.001) _
                And (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point3 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point4 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point3 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point4 - 1).ExPtsY) > 0.001) Then
                ' Point3 gets the same test; in that example it is kept as well.
                cnvtdCellList.Add(childform.MyDataset.Columns.Item(firstCellNo - 1).Point3)
            End If
            If (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point4 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point1 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point4 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point1 - 1).ExPtsY) > 0.001) _
                And (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point4 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point2 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point4 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point2 - 1).ExPtsY) > 0.001) _
                And (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point4 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point3 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point4 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point3 - 1).ExPtsY) > 0.001) _
                And (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point4 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point4 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point4 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point4 - 1).ExPtsY) > 0.001) Then
                ' Point4 gets the same test; in that example it matches the previous cell and is
                ' dropped.
                cnvtdCellList.Add(childform.MyDataset.Columns.Item(firstCellNo - 1).Point4)
            End If
            ' Uses the first two kept corners in corner order; fewer than two makes the next line
            ' throw.
            frstPtX = childform.MyDataset.Extreme_Points.Item(cnvtdCellList.Item(0) - 1).ExPtsX
            ' Any kept corners beyond the second are not used.
            scndPtX = childform.MyDataset.Extreme_Points.Item(cnvtdCellList.Item(1) - 1).ExPtsX
            ' In the example (5000 + 5000) / 2 gives X = 5000. The value is cached for Length.
            BeamEndPointX = (frstPtX + scndPtX) / 2
            ' Returns the freshly computed value. Breaks relies on this getter rather than the
            ' cached field.
            Return BeamEndPointX
        End Get
    End Property
    ''' <summary>
    ''' Same search as BeamEndPtX, averaging Y instead. In the example (0 + 300) / 2 gives 150, so
    ''' the end point is (5000,150).
    ''' </summary>
    Public ReadOnly Property BeamEndPtY() As Double
        Get
            ' EndpointY will be calculated
            Dim frstPtY As Double
            Dim scndPtY As Double
            Dim cnvtdCellList As New List(Of Integer)
            Dim firstCellNo As Integer
            ' The end cell is again the last entry of CellsNumbers.
            firstCellNo = Me.CellsNumbers.Item(CellsNumbers.Count - 1)
            Dim secondCellNo As Integer
            ' Needs at least two entries; the neighbouring cell only decides which corners count
            ' as shared.
            secondCellNo = Me.CellsNumbers.Item(CellsNumbers.Count - 2)
            ' extremepoints from two last cells
            If (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point1 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point1 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point1 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point1 - 1).ExPtsY) > 0.001) _
                And (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point1 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point2 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point1 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point2 - 1).ExPtsY) > 0.001) _
                And (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point1 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point3 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point1 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point3 - 1).ExPtsY) > 0.001) _
                And (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point1 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point4 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point1 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point4 - 1).ExPtsY) > 0.001) Then
                ' Point1 of the last cell gets the same 0.001 tolerance test against all corners
                ' of the previous cell.
                cnvtdCellList.Add(childform.MyDataset.Columns.Item(firstCellNo - 1).Point1)
            End If
            If (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point2 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point1 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point2 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point1 - 1).ExPtsY) > 0.001) _
                And (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point2 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point2 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point2 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point2 - 1).ExPtsY) > 0.001) _
                And (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point2 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point3 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point2 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point3 - 1).ExPtsY) > 0.001) _
                And (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point2 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point4 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point2 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point4 - 1).ExPtsY) > 0.001) Then
                ' Point2 gets the same test. The order of these tests matches BeamEndPtX, so the
                ' same two corners are chosen.
                cnvtdCellList.Add(childform.MyDataset.Columns.Item(firstCellNo - 1).Point2)
            End If
            If (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point3 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point1 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point3 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point1 - 1).ExPtsY) > 0.001) _
                And (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point3 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point2 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point3 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point2 - 1).ExPtsY) > 0.001) _
                And (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point3 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point3 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point3 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point3 - 1).ExPtsY) > 0.001) _
                And (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point3 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point4 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point3 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point4 - 1).ExPtsY) > 0.001) Then
                ' Point3 gets the same test.
                cnvtdCellList.Add(childform.MyDataset.Columns.Item(firstCellNo - 1).Point3)
            End If
            If (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point4 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point1 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point4 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point1 - 1).ExPtsY) > 0.001) _
                And (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point4 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point2 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point4 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point2 - 1).ExPtsY) > 0.001) _
                And (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point4 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point3 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point4 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point3 - 1).ExPtsY) > 0.001) _
                And (Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point4 - 1).ExPtsX - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point4 - 1).ExPtsX) > 0.001 _
                Or Math.Abs(childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(firstCellNo - 1).Point4 - 1).ExPtsY - childform.MyDataset.Extreme_Points.Item(childform.MyDataset.Columns.Item(secondCellNo - 1).Point4 - 1).ExPtsY) > 0.001) Then
                ' Point4 gets the same test.
                cnvtdCellList.Add(childform.MyDataset.Columns.Item(firstCellNo - 1).Point4)
            End If
            ' Y of the first kept corner of the end edge.
            frstPtY = childform.MyDataset.Extreme_Points.Item(cnvtdCellList.Item(0) - 1).ExPtsY
            ' Y of the second kept corner; fewer than two kept corners makes this read throw.
            scndPtY = childform.MyDataset.Extreme_Points.Item(cnvtdCellList.Item(1) - 1).ExPtsY
            ' Caches the Y of the end midpoint, the last of the four fields Length needs.
            BeamEndPointY = (frstPtY + scndPtY) / 2
            ' Returns the freshly computed value; reading it also refreshes the cache.
            Return BeamEndPointY
        End Get
    End Property
    ''' <summary>
    ''' Stores and returns the start-end break object as given; no position is derived for it here.
    ''' </summary>
    Public Property StratBreak() As BeamBreak
        Set(value As BeamBreak)
            BeamStartBreak = value
        End Set
        Get
            Return BeamStartBreak
        End Get
    End Property
    ''' <summary>
    ''' Stores and returns the end break object as given, separate from the list handled by Breaks.
    ''' </summary>
    Public Property EndBreak() As BeamBreak
        Set(value As BeamBreak)
            BeamEndBreak = value
        End Set
        Get
            Return BeamEndBreak
        End Get
    End Property
#End Region
#Region "ShowResult"
    ''' <summary>
    ''' Backed by ResultEnabled, which starts False.
    ''' </summary>
    Public Property ShowResult() As Boolean
        Set(ByVal value As Boolean)
            ResultEnabled = value
        End Set
        Get
            Return ResultEnabled
        End Get
    End Property
    ''' <summary>
    ''' Backed by IsEnabled, which starts True.
    ''' </summary>
    Public Property Enabled() As Boolean
        Set(ByVal value As Boolean)
            IsEnabled = value
        End Set
        Get
            Return IsEnabled
        End Get
    End Property
#End Region
    ''' <summary>
    ''' Only the name and cell numbers are set. The cell row lists, breaks, design regions and
    ''' envelope stay Nothing until their setters are called.
    ''' </summary>
    Public Sub New(ByVal Name As String, ByVal BeamCellListNO As List(Of Integer))
        ' initializes the Selectedbeam
        Me.Name = Name
        ' Stores the caller's List reference rather than a copy, so later changes the caller makes
        ' to that list also move the beam's endpoints.
        Me.CellsNumbers = BeamCellListNO
    End Sub
#Region "Propertys"
    '****************************************************
    ' Status
    ' enables to get and set the Status of the beam.
    ' Paramter is according to the enumeration of types.
    '****************************************************
    Public Property Status() As SolStatus
        Set(ByVal value As SolStatus)
            ' No check on the value; any SolStatus member is accepted.
            Me.myStatus = value
        End Set
        Get
            Return myStatus
        End Get
    End Property
    '****************************************************
    ' Name
    ' enables to get and set the name of the beam in one
    ' string. 
    '****************************************************
    Public Property Name() As String
        Set(ByVal value As String)
            ' Stored unchanged, with no trimming and no check for empty or Nothing.
            myName = value
        End Set
        Get
            Return myName
        End Get
    End Property
    '****************************************************
    ' Beamlength
    ' enables to get and set the length of the beam in
    ' mm
    '****************************************************
    Public Property Length() As Double
        Set(ByVal value As Double)
            ' The stored value is kept only until the next read of Length, which replaces it.
            BeamLength = value
        End Set
        Get
            ' Distance between the cached start and end points. Example: (0,150) to (5000,150)
            ' gives the square root of 0² + 5000² = 5000. If the point getters have not run, the
            ' fields are all 0 and the result is 0.
            BeamLength = Math.Sqrt((Math.Pow((BeamEndPointY - BeamStartPointY), 2) + Math.Pow((BeamEndPointX - BeamStartPointX), 2)))
            Return BeamLength
        End Get
    End Property
    '****************************************************
    ' Beamdepth
    ' enables to get and set the depth of the beam in
    ' mm
    '****************************************************
    Public Property Depth() As Double
        Set(ByVal value As Double)
            ' Stored as given; no unit conversion or range check.
            BeamDepth = value
        End Set
        Get
            Return BeamDepth
        End Get
    End Property
    '****************************************************
    ' Beamwidth
    ' enables to get and set the width of the beam in
    ' mm
    '****************************************************
    Public Property Widgth() As Double
        Set(ByVal value As Double)
            ' Stored as given; no unit conversion or range check.
            BeamWidth = value
        End Set
        Get
            Return BeamWidth
        End Get
    End Property
    '****************************************************
    ' Beamcells
    ' enables to get and set the cellslist in the dataset 
    ' of the beam.
    '****************************************************
    Public Property Cells() As List(Of SYTALIXDataSet.ColumnsRow)
        Set(ByVal value As List(Of SYTALIXDataSet.ColumnsRow))
            ' The list passed here is the one the getter appends rows to.
            BeamCellList = value
        End Set
        Get
            ' Rows come from the active model window's dataset, as in the point getters.
            ' They are added to the list already held, so a list must have been set first or Add
            ' throws.
            For Each cellNo As Integer In BeamCellListNO
                ' Cell number n maps to row n - 1, so cell numbers are one-based, as in the point
                ' getters.
                BeamCellList.Add(childform.MyDataset.Columns.Item(cellNo - 1))
            Next
            ' Returns the held list itself, with the rows added by this read at the end.
            Return BeamCellList
        End Get
    End Property
    '****************************************************
    ' Beammmcellsnumber
    ' enables to get and set the cellsnumberlist in the dataset 
    ' of the beam.
    '****************************************************
    Public Property CellsNumbers() As List(Of Integer)
        Set(ByVal value As List(Of Integer))
            ' Replaces the ordered cell list; the point getters, Cells and ReqCellsNumbers all
            ' read it again on their next call.
            BeamCellListNO = value
        End Set
        Get
            ' Returns the stored reference, so callers that change it change the beam.
            Return BeamCellListNO
        End Get
    End Property
    Public Property ReqCells() As List(Of SYTALIXDataSet.ColumnsRow)
        Set(ByVal value As List(Of SYTALIXDataSet.ColumnsRow))
            ' Stored as given; nothing in the class derives or checks these rows.
            ReqBeamCellList = value
        End Set
        Get
            ' Returns the stored list unchanged, or Nothing if none was set.
            Return (ReqBeamCellList)
        End Get
    End Property
    ''' <summary>
    ''' For each design region in order, finds the first beam cell, in CellsNumbers order, for which
    ''' childform.isInside accepts the region's section point.
    ''' </summary>
    Public ReadOnly Property ReqCellsNumbers() As List(Of Integer)
        Get
            ' Upper-Left is p(0/0)
            ' down for y > 0
            ' right for x > 0
            Dim PtX As Single
            ' The section point is narrowed to Single before being passed on, so very large or
            ' very precise values lose precision at this step.
            Dim PtY As Single
            ' Each read starts the list afresh, so the numbers match the current design regions.
            ReqBeamCellListNO = Nothing
            ' The outer handler swallows any exception. Whatever was collected up to that point is
            ' returned, and Nothing is returned if nothing was found yet.
            Try
                ' If DesignRegions is Nothing, the loop throws at once and the outer handler makes
                ' the getter return Nothing.
                For Each designRegion As BeamDesignRegion In Me.DesignRegions
                    ' Reads the section point of this region; the same X and Y are tested against
                    ' each cell in turn.
                    PtX = designRegion.SectionPoint.X
                    PtY = designRegion.SectionPoint.Y

                    ' Cells are tried in beam order, so when a point lies on a shared edge the
                    ' earlier cell in the list wins.
                    For Each cellNo As Integer In Me.CellsNumbers
                        If childform.isInside(PtX, PtY, cellNo) Then
                            ' Writes the found cell back onto the region object, so reading this
                            ' property also changes the design regions. A region that no cell
                            ' accepts keeps its previous DesignCell.
                            designRegion.DesignCell = cellNo
                            ' add cellno
                            Try
                                ' On the first match the list is still Nothing, so Add throws
                                ' NullReferenceException and the handler below creates the list.
                                ReqBeamCellListNO.Add(cellNo)
                            Catch ex As Exception
                                ' A new list holding just this cell number becomes the result;
                                ' later matches are appended to it normally.
                                Dim temp As New List(Of Integer)
                                temp.Add(cellNo)
                                ' The result has one entry per region that found a cell, in region
                                ' order. Two regions in the same cell add that cell number twice.
                                ReqBeamCellListNO = temp
                            End Try
                            ' stop foreach if cell is found
                            Exit For
                        End If
                    Next
                Next
            Catch ex As Exception

            End Try
            ' Entries are added to the list started by this read.
            Return (ReqBeamCellListNO)
        End Get
    End Property

    Public Property Breaks() As List(Of BeamBreak)
        Get
            ' calulated relative distance for all breaks

            ' root coordinate system
            Dim absStartPtX As Double = Me.BeamStartPtX
            ' Reading both start getters also refreshes their cached fields. Together with the end
            ' getters used next, all four fields are set after a read of Breaks, so Length then
            ' matches.
            Dim absStartPtY As Double = Me.BeamStartPtY
            ' The length is taken from the end point worked out now, not from the cached one.
            Dim beamLength As Double = Math.Sqrt((Me.BeamEndPtX - absStartPtX) ^ 2 + (Me.BeamEndPtY - absStartPtY) ^ 2)

            ' Break coordinates come from each break's own BreakPtX and BreakPtY, in the same
            ' coordinate frame as the cell corners.
            Dim absBreakPtX As Double
            Dim absBreakPtY As Double

            ' Each break object in the list is updated in place. If no list was set, the loop
            ' throws a NullReferenceException to the caller.
            For Each br As BeamBreak In Me.BeamBreakList
                absBreakPtX = br.BreakPtX
                absBreakPtY = br.BreakPtY

                ' Straight-line distance from the start point, not a distance projected onto the
                ' beam axis. Example: start (0,150) and break (1250,150) give 1250.
                br.AbsDistance = Math.Sqrt((Math.Pow((absBreakPtX - absStartPtX), 2) + Math.Pow((absBreakPtY - absStartPtY), 2)))
                ' Fraction of the beam length, rounded to four decimals. Example: 1250 / 5000
                ' gives 0.25. A zero beam length yields Infinity or NaN, because Double division
                ' does not throw.
                br.RelDistance = Math.Round((br.AbsDistance / beamLength), 4)
            Next

            ' Returns the same list that was set, now holding the updated distances.
            Return BeamBreakList

        End Get
        Set(value As List(Of BeamBreak))
            ' Stores the list; distances in it are only filled in by the next read of Breaks.
            BeamBreakList = value
        End Set
    End Property
    ''' <summary>
    ''' The regions ReqCellsNumbers walks through and updates with DesignCell.
    ''' </summary>
    Public Property DesignRegions() As List(Of BeamDesignRegion)
        Get
            ' Returns the stored list, or Nothing until one is set.
            Return BeamDesignRegionsList
        End Get
        Set(value As List(Of BeamDesignRegion))
            ' Replacing the list changes what the next read of ReqCellsNumbers returns.
            BeamDesignRegionsList = value
        End Set
    End Property
#End Region
End Class
End Namespace
