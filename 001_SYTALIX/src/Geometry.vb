' Holds the state of a form that draws a slab model and its analysis and design results. The state
' covers model counts and constants, shared collections of points, triangles, strips, columns,
' beams, design regions and load cases, the visible coordinate window, display toggles,
' mouse-interaction flags, drawing pens and fonts, and a buffered-graphics context. Field
' initializers run in declaration order, before the constructor body, so every object created here
' exists when InitializeComponent runs. Dispose releases the components container and then
' disposes the base form.
Imports System.Windows.Forms
Imports System.Drawing.Drawing2D
Imports System.ComponentModel
Imports Microsoft.Office.Interop
Imports SYTALIX.Results

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Geometry

    Inherits System.Windows.Forms.Form

#Region "Member data delcarations"
    Friend N As Integer
    Friend NEX As Integer
    Friend NE As Integer
    Friend L As Integer
    Friend NGAUSS As Integer
    Friend NCELLS As Integer
    Friend NCOLS As Integer ' No of column heads
    Friend T, XNU, Ee, Q As Single
    Friend TITLE1 As String
    Friend TITLE2 As String
    Friend ISOLVER As Integer

    Friend SmartPoints As New List(Of SmartPoint)
    Friend SmartTriangles As New List(Of SmartTriangle)
    Friend SmartStrips As New StripsList
    Friend SmartContours As New ContoursList
    Friend SmartColumns As New List(Of SmartColumn)
    ''' <summary>
    ''' Receives the SmartColumns list declared on the line above. This only works because
    ''' initializers run top to bottom, so the list already exists when the plot is built.
    ''' </summary>
    Friend myColumnPlot As New ColumnPlot(SmartColumns, 1.0, -1.0, SYTALIX.EnumColumnPlotType.SLABANDREINF)
    Friend myBeamsPlot As New BeamsPlot
    Friend SmartCodes As New DesignCodeList
    Friend SmartUnits As New UnitSystemList
    Friend childForce As New ForceUnit
    Friend childLength As New LengthUnit
    ''' <summary>
    ''' Has no initializer, so it stays Nothing until it is assigned.
    ''' </summary>
    Friend childCode As DesignCode
    Friend SmartMaterials As New DesignMaterialList
    Friend SmartSlabRegions As New DesignSlabRegionList
    Friend MainModelSlabRegion As New DesignSlabRegion("Main model")

    Public EditSlabWindows As New List(Of Edit_Design_Slab)
    ''' <summary>
    ''' Builds an edit window around MainModelSlabRegion when this form is created. It depends on
    ''' that region's initializer appearing earlier in the class.
    ''' </summary>
    Public MainModelSlabRegionEditWindow As New Edit_Design_Slab(MainModelSlabRegion)

    Friend SmartBeams As New Results.DesignBeamList
    ''' <summary>
    ''' Two-dimensional array that is declared but not sized, so it is Nothing until it is
    ''' allocated.
    ''' </summary>
    Friend BeamCell2Element(,) As Integer
    Friend SmartDefinitionCheckStrips As New DefinitionCheckStripList
    Friend SmartEnvelopeList As New EnvelopeList

    Friend IRUNFLAG As Integer

    ' Window limits
    Friend EXmin As Single = -5
    Friend EXmax As Single = 5
    Friend EYmin As Single = -5
    Friend EYmax As Single = 5
    ' Scaling variables
    Friend scalefactor As Single = 1
    Private scaledelta As Single = 0
    Private offsetX As Single
    Private offsetY As Single

    'Drawing booleans declarations
    Friend nodesbool As Boolean = False
    Friend Pointsbool As Boolean = False
    Friend Elementsbool As Boolean = True
    Friend Columnsbool As Boolean = True
    Friend Cellsbool As Boolean = True
    Friend IntPointsbool As Boolean = False
    Friend IntPointsNosbool As Boolean = False
    Friend AddIntPointsbool As Boolean = False
    Friend AddIntPointsNosbool As Boolean = False
    Friend ElementsDirbool As Boolean = False
    Friend ElementsNormalsbool As Boolean = False
    Friend NodesNosbool As Boolean = False
    Friend PointsNosbool As Boolean = False
    Friend ElementsNosbool As Boolean = False
    Friend Axesbool As Boolean = True
    Friend Gridbool As Boolean = False
    Friend DrawBCbool As Boolean = False
    Friend DrawBCLegendbool As Boolean = False
    Friend ColumnsInfobool As Boolean = False
    Friend AsmInfobool As Boolean = False
    Friend CellsInfobool As Boolean = False
    Friend DoubleBuffering As Boolean = True
    Friend FillColumns As Boolean = True
    Friend FillBeams As Boolean = True
    Friend FillCells As Boolean = True
    ''' <summary>
    ''' Alpha value for the column, beam and cell fill colors, on the 0 to 255 scale. For example,
    ''' 128 gives roughly half-transparent fills over the white panel.
    ''' </summary>
    Friend FillAlpha As Integer = 128
    Friend Reactionsbool As Boolean = False
    Friend Showlegend As Boolean = False
    Friend nowQuery As Boolean = False
    Friend SlabShowbool As Boolean = False
    Friend BeamShowbool As Boolean = False
    Friend SlabRFTShowbool As Boolean = False
    Friend BeamRFTShowbool As Boolean = False
    Friend ZeroMomentShowbool As Boolean = False
    Friend PunchCRSShowBool As Boolean = False

    ' Rubber band booleans
    Friend zoomingwindow As Boolean = False
    Friend rubberband As Boolean = False
    Friend panning As Boolean = False
    Friend panningline As Boolean = False
    Friend firstpoint As Boolean = False
    ''' <summary>
    ''' Grid spacing and beam notation size both start at 1.
    ''' </summary>
    Friend gridspacing As Single = 1F
    Friend BeamNotationSize As Single = 1.0F
    ' Nodes radius
    Private NodesSize As Integer = 6
    Private PointsSize As Integer = 8
    'strip drawing
    Friend DrawingStrip As Boolean = False
    'contoured results drawing
    Friend DrawingRecContour As Boolean = False
    Friend DrawingQuadContour As Boolean = False
    Friend DrawingDesRegion As Boolean = False
    Friend DrawingDesRegion2 As Boolean = False
    'Punching drawing and dialog variables
    Friend DrawingPunchSection As Boolean = False
    Friend DrawingPunchSection2 As Boolean = False
    Friend DrawingPunchB1 As Boolean = False
    Friend DrawingPunchB2 As Boolean = False
    Private tempPunchB1 As New List(Of System.Drawing.PointF)
    Private tempPunchB2 As New List(Of System.Drawing.PointF)
    ''' <summary>
    ''' These start as Nothing and hold a dialog or contour only while one is in use.
    ''' </summary>
    Private currAddW As Create_additional_reinforcement_areas
    Private TempContour As Results.Contour
    Private TempDesRegionPoints As New List(Of System.Drawing.PointF)
    Private StartPoint As System.Drawing.PointF
    Private EndPoint As System.Drawing.PointF
    ' Declarations for rubber banding and panning
    Private rubberbandrect As New System.Drawing.Rectangle
    Private originalPoint As New System.Drawing.Point
    Private lastPoint As New System.Drawing.Point
    Private mouseIsDown As Boolean
    Private shift As Boolean = False
    Private mywidth As Single
    Private myheight As Single
    ' Declarations for second Form (input Form)
    Private myoriginalPoint As New System.Drawing.Point
    Private mylastPoint As New System.Drawing.Point
    'Tooltip declaration
    Private myToolTip As New ToolTip
    ' Main drawing pen and brush
    Friend PanelBackColor As Color = Color.White
    ''' <summary>
    ''' Pens, brushes and fonts are created once with the form and reused for every redraw instead
    ''' of being rebuilt per paint.
    ''' </summary>
    Friend ElementsPen As New Pen(Color.Blue, 2.0)
    Friend PointsPen As New Pen(Color.DarkBlue, 1.0)
    Friend NodesBrush As SolidBrush = New SolidBrush(Color.Red)
    Friend ColumnsFill As System.Drawing.Color = System.Drawing.Color.Blue
    Friend BeamsFill As System.Drawing.Color = System.Drawing.Color.Cyan
    Friend CellsFill As System.Drawing.Color = System.Drawing.Color.Gray

    Friend myFont As New System.Drawing.Font("Arial", 10)
    Friend myFontL As New System.Drawing.Font("Arial", 14)

    Friend SymmetryPen As New System.Drawing.Pen(Color.Red, 2)

    ' Slab polygon
    Public SlabPolygon As New SYTALIX.GraphicsObjects.Polyline
    Friend Openings As New List(Of SYTALIX.GraphicsObjects.Polyline)

    ''' <summary>
    ''' Starts as an empty GraphicsPath.
    ''' </summary>
    Private SlabPath As New GraphicsPath

    ' Assemblies
    Public Assemblies As New ResultsAssemblies
    Public LAssemblies As New ResultsLoadAssemblies
    Public PunchAsms As New PunchingAssemblies
    ''' <summary>
    ''' No instance is created here, so there is no active punching assembly until one is assigned.
    ''' </summary>
    Public ActivePAsm As PunchingAssembly

    ' Results
    Friend drawinginternalpoints As Boolean = False
    Private myResultIndex As Integer
    Friend Cases As New LoadCasesList
    ''' <summary>
    ''' Gets the Cases list declared on the line before, which must be initialized first.
    ''' </summary>
    Private casedialog As New CasesDialog(Cases)
    ''' <summary>
    ''' Declared but not sized, so it is Nothing until it is allocated.
    ''' </summary>
    Friend cellnoARRAY(,) As Integer
    Private isResultsLoaded As Boolean = False
    Friend ShowEnvelopeBool As Boolean = False
    ''' <summary>
    ''' Stays Nothing until an envelope is chosen.
    ''' </summary>
    Friend currentEnvelope As Envelope
    Friend ShadeEnvelopeBool As Boolean = False

    'Default Settings 
    Public DefaultMaterial As DesignMaterial

#End Region
#Region "Windows Form Designer generated code"
    ' Components
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The Graphics and the buffer are not created here and are Nothing until assigned.
    ''' </summary>
    Friend mygraphics As Graphics
    Friend myBuffer As BufferedGraphics
    ''' <summary>
    ''' The form owns its own BufferedGraphicsContext rather than using the shared application
    ''' context.
    ''' </summary>
    Friend myBufferContext As BufferedGraphicsContext = New BufferedGraphicsContext

    ''' <summary>
    ''' InitializeComponent runs after all the field initializers above.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form is still disposed even if disposing the components
        ' container throws.
        Try
            ' The container is disposed only on an explicit Dispose call (disposing True) and only
            ' when it was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

#End Region

End Class
