' Stores column reactions per load case and colours columns by them. LoadCase marks a case as
' basic or as a combination of factored ComboEntry items. SmartColumn keeps a three-row reaction
' table for the basic cases and resolves combination cases on demand by summing factored basic
' reactions. ColumnPlot scans all columns for the current reaction and case to set the bounds,
' then builds ContourLine levels and ContourBand bands as Contour does, and GetBandColor picks a
' colour for each column. Calculate must run before GetBandColor(column), which reads the lines
' and bands that Calculate creates.
Imports System.Math
Imports System.Windows.Forms
Imports SYTALIX.GraphicsObjects
Namespace Results

<Serializable()>
Public Class LoadCase
    Private myName As String
    ''' <summary>
    ''' When true, Reaction on a column ignores the stored values and sums the ComboEntries instead.
    ''' </summary>
    Private myIsaCombo As Boolean = False
    Private myInputPath As String
    Private myComboEntries As New List(Of ComboEntry)

    Public Property Name As String
        Set(value As String)
            myName = value
        End Set
        Get
            Return myName
        End Get
    End Property
    Public Property IsaCombo As Boolean
        Set(value As Boolean)
            myIsaCombo = value
        End Set
        Get
            Return myIsaCombo
        End Get
    End Property
    Public Property InputPath As String
        Set(value As String)
            myInputPath = value
        End Set
        Get
            Return myInputPath
        End Get
    End Property
    Public Property ComboEntries As List(Of ComboEntry)
        Set(value As List(Of ComboEntry))
            myComboEntries = value
        End Set
        Get
            Return myComboEntries
        End Get
    End Property
End Class
<Serializable()>
Public Class LoadCasesList
    Inherits System.ComponentModel.BindingList(Of LoadCase)


End Class
<Serializable()>
Public Class SmartColumn
    Inherits Column
    ''' <summary>
    ''' Rows 0 to 2 follow ValueName, with one column per basic case.
    ''' </summary>
    Private myReactions(,) As Single
    Private cases As LoadCasesList
    Private Nmainloadcases As Integer

    Sub New(loadcases As LoadCasesList)
        Dim Ncases = 0
        For Each acase As LoadCase In loadcases
            If acase.IsaCombo = False Then Ncases += 1
        Next
        ' Storage covers only the basic cases, but rows are indexed by a case's position in the
        ' full list, so basic cases need to sit at the start of the list for their index to fit.
        ReDim myReactions(2, Ncases - 1)
        cases = loadcases
        Nmainloadcases = Ncases
        calculatearea()
        calculateCG()
    End Sub

    Default Public Property Reaction(ReactionIndex As Integer, CaseIndex As Integer) As Single
        '0=mx,1=my,2=fz,3=mxpercarea,4=mypercarea,5=fzpercarea
        Get
            Dim thecase As LoadCase = cases(CaseIndex)
            Dim percarea As Single = 1
            ' Indices 3 to 5 give the same reactions multiplied by Area; for example, index 5
            ' reads row 2 times Area.
            If ReactionIndex > 2 Then
                percarea = Area
                ReactionIndex -= 3
            End If
            ' Combination cases recurse through each entry's case: with entries 1.2 × A and 1.5 ×
            ' B and fz values of 10 and 4, the combined fz is 12 + 6 = 18. A combo that lists
            ' another combo is resolved the same way.
            If thecase.IsaCombo = True Then
                Dim newvalue As Single
                For Each entry As ComboEntry In thecase.ComboEntries
                    newvalue += Reaction(ReactionIndex, cases.IndexOf(entry.Loadcase)) * entry.Factor
                Next
                Return newvalue * percarea
            Else
                Return myReactions(ReactionIndex, CaseIndex) * percarea
            End If

        End Get
        Set(value As Single)
            ' Writes go straight to the stored table, so only basic case indices apply.
            myReactions(ReactionIndex, CaseIndex) = value
        End Set
    End Property

    ''' <summary>
    ''' Reads the raw row and scales it by Area once more.
    ''' </summary>
    Public ReadOnly Property Mx(CaseIndex As Integer) As Single
        Get
            Return Reaction(ValueName.MX, CaseIndex) * Area
        End Get
    End Property
    Public ReadOnly Property My(CaseIndex As Integer) As Single
        Get
            Return Reaction(ValueName.MY, CaseIndex) * Area
        End Get
    End Property
    Public ReadOnly Property Fz(CaseIndex As Integer) As Single
        Get
            Return Reaction(ValueName.FZ, CaseIndex) * Area
        End Get
    End Property

    Public Property mycases As LoadCasesList
        Set(value As LoadCasesList)
            cases = value
        End Set
        Get
            Return cases
        End Get
    End Property
End Class
<Serializable()>
Public Class ColumnPlot

    ''' <summary>
    ''' The reaction and case whose values drive the bounds, the lines and the column colours.
    ''' </summary>
    Private myCurrentReaction As Reaction = Results.Reaction.FZ
    Private myCurrentCase As Integer
    Private LinesCount As Integer
    Private myLines As List(Of ContourLine)
    Private myColumns As New List(Of SmartColumn)
    Private MaxVal As Single
    Private MinVal As Single
    Private IsMaxUserDefined As Boolean = False
    Private IsMinUserDefined As Boolean = False
    Private myPalet As New ColorPalet
    Private myBands As New List(Of ContourBand)
    Private IsEnabled As Boolean = False
    Private myIsCalculated As Boolean = False
    Private myIsRead As Boolean = False
    Private myTotalEnabled As Boolean = False


    Sub New(Columns As List(Of SmartColumn), Optional max As Single = 1, Optional min As Single = -1, Optional Nlines As Integer = 8)
        myColumns = Columns
        MaxVal = max
        MinVal = min
        LinesCount = Nlines
    End Sub

    Public Property Enabled As Boolean
        Get
            Return IsEnabled
        End Get
        Set(value As Boolean)
            IsEnabled = value
        End Set
    End Property

    Public Property TotalEnabled As Boolean
        Get
            Return myTotalEnabled
        End Get
        Set(value As Boolean)
            myTotalEnabled = value
        End Set
    End Property

    Public Property IsCalculated As Boolean
        Get
            Return myIsCalculated
        End Get
        Set(value As Boolean)
            myIsCalculated = value
        End Set
    End Property

    Public Property IsRead As Boolean
        Get
            Return myIsRead
        End Get
        Set(value As Boolean)
            myIsRead = value
        End Set
    End Property

    Property max As Single
        Get
            ' Reading max rescans every column unless the user fixed the value; min works the same
            ' way.
            If IsMaxUserDefined = False Then CalculateMaxMin(CurrentCase)
            Return MaxVal
        End Get
        Set(value As Single)
            IsMaxUserDefined = True
            MaxVal = value
            myIsCalculated = False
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
            myIsCalculated = False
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

    Public Property Lines As List(Of ContourLine)
        Set(value As List(Of ContourLine))
            myLines = value
        End Set
        Get
            Return myLines
        End Get
    End Property

    Property N As Integer
        Get
            Return LinesCount
        End Get
        Set(value As Integer)
            ' Clamps into 2 to 120, which keeps the level step in CreateLines finite.
            Select Case value
                Case 2 To 120
                    LinesCount = value
                Case Is > 120
                    LinesCount = 120
                Case Is < 2
                    LinesCount = 2
            End Select
            myIsCalculated = False
        End Set
    End Property

    Property MaxIsUserdefined As Boolean
        Set(value As Boolean)
            IsMaxUserDefined = value
            myIsCalculated = False
        End Set
        Get
            Return IsMaxUserDefined
        End Get
    End Property

    Property MinIsUserdefined As Boolean
        Set(value As Boolean)
            IsMinUserDefined = value
            myIsCalculated = False
        End Set
        Get
            Return IsMinUserDefined
        End Get
    End Property

    Property CurrentVariable As Reaction
        Get
            Return myCurrentReaction
        End Get
        Set(value As Reaction)
            myCurrentReaction = value
            myIsCalculated = False
        End Set
    End Property

    Property CurrentCase As Integer
        Get
            Return myCurrentCase
        End Get
        Set(value As Integer)
            myCurrentCase = value
            myIsCalculated = False
        End Set
    End Property

    Sub CreateBands(transition As Double)
        myBands = New List(Of ContourBand)
        Dim bande1, bandefin As New ContourBand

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
    ''' Seeds both extremes from the first column so that the range reflects actual values, which
    ''' needs at least one column; only the bounds the user has not fixed are replaced.
    ''' </summary>
    Sub CalculateMaxMin(CaseIndex As Integer)
        Dim atriMax As Single = myColumns(0).Reaction(CurrentVariable, CaseIndex)
        Dim atriMin As Single = myColumns(0).Reaction(CurrentVariable, CaseIndex)

        For Each acolumn In myColumns
            atriMax = Math.Max(atriMax, acolumn.Reaction(CurrentVariable, CaseIndex))
            atriMin = Math.Min(atriMin, acolumn.Reaction(CurrentVariable, CaseIndex))

        Next
        If IsMaxUserDefined = False Then
            MaxVal = atriMax
        End If
        If IsMinUserDefined = False Then
            MinVal = atriMin

        End If
        myIsCalculated = False

    End Sub

    Function GetBandColor(ByVal value As Single) As Color

        ' Unlike in Contour, only values strictly outside the bounds turn gray, so a value equal
        ' to MaxVal or MinVal takes its palette colour.
        If (MaxVal - value) * (value - MinVal) < 0 Then
            If value > MaxVal And value > MinVal Then
                Return Color.DarkGray
            Else
                Return Color.LightGray
            End If
        End If

        Return Color.FromArgb(myPalet.GetColor(value))
    End Function
    Function GetColor(ByVal value As Single) As Color
        Return Color.FromArgb(myPalet.GetColor(value))
    End Function
    ''' <summary>
    ''' Finds the first pair of neighbouring levels whose closed interval holds the column's value
    ''' and uses the colour of the band between them; a value exactly on an inner level matches the
    ''' lower pair first. With levels -1 to 1 in steps of 2/7, a value of 0.1 falls between -0.143
    ''' and 0.143 and takes the colour of band value 0. Values outside every interval get DarkGray
    ''' when above both bounds and LightGray otherwise.
    ''' </summary>
    Function GetBandColor(column As SmartColumn) As Color
        Dim value As Single = column.Reaction(myCurrentReaction, myCurrentCase)
        For i As Integer = 0 To LinesCount - 2
            If (myLines(i + 1).value - value) * (value - myLines(i).value) >= 0 Then
                Return Color.FromArgb(myPalet.GetColor(myBands(i + 1).Value))
            End If
        Next
        If value > MaxVal And value > MinVal Then
            Return Color.DarkGray
        Else
            Return Color.LightGray
        End If
    End Function


    Sub CreateLines(CaseIndex As Integer)
        ' ContourLine is built with a Contour owner, so an empty Contour with no polygon or
        ' openings is created for it.
        Dim BaseContour As New Contour(New Polyline, New List(Of Polyline), "dummy")

        Dim Transition As Double = (MaxVal - MinVal) / (LinesCount - 1)
        myLines = New List(Of ContourLine)
        myPalet.SetBound(MaxVal, MinVal)

        For i As Integer = 0 To LinesCount - 1
            Dim Value As Double = MinVal + i * Transition
            Dim aline As New ContourLine(BaseContour, myPalet.GetColor(Value), Value)
            aline.CreateLine(CaseIndex)
            myLines.Add(aline)
        Next
        CreateBands(Transition)
    End Sub

    ''' <summary>
    ''' Order matters: the bounds come first, then the levels and bands built from them. The palette
    ''' is rebound through max and min, whose getters recompute any bound that is not user-defined.
    ''' The flag is set last because CurrentCase and CalculateMaxMin both clear it.
    ''' </summary>
    Sub Calculate(CaseIndex As Integer)
        CurrentCase = CaseIndex
        CalculateMaxMin(CaseIndex)
        CreateLines(CaseIndex)
        myPalet.SetBound(max, min)
        myIsCalculated = True
    End Sub


End Class
''' <summary>
''' Reaction row of SmartColumn, in the order of Reaction.
''' </summary>
Public Enum ValueName
    ''' <summary>
    ''' The values 0, 1 and 2 match the rows of SmartColumn's reaction table.
    ''' </summary>
    MX
    MY
    FZ
End Enum
End Namespace
''' <summary>
''' Line count a new ColumnPlot starts with.
''' </summary>
Public Enum EnumColumnPlotType
    SLABANDREINF = 8
End Enum
