' Models structural columns and column load sets as polylines that carry a cross-section outline.
' Column derives its stiffnesses Kx, Ky and K3 from the Material's E, the section inertia or area
' computed by Polyline, the height and the support condition. When the user-defined flag is set,
' those stiffnesses are stored values instead. ColumnLoad keeps one load record per load case
' name, created with zeros by its constructor, and reads or writes the three values as force F and
' moments Mx and My by case name. Both classes take their outline from an existing polyline's line
' list.
Namespace GraphicsObjects
<Serializable()> Public Class Column
    Inherits Polyline

#Region "Fields"
    ''' <summary>
    ''' These hold the last calculated stiffnesses, or the user's values when UserDefinedstiffness
    ''' is set. In calculated mode the getters overwrite them on each read.
    ''' </summary>
    Private myKx, myKy, myK3 As Single
    Private myHeight As Single = 3
    Private myMaterial As Material
    Private mycondition As ColumnCondition = ColumnCondition.Above_and_Below
    Private UserDefinedstiffness As Boolean = False
#End Region

#Region "Constructors"
    Public Sub New()
        MyBase.New()
    End Sub
    Public Sub New(ByVal aSurface As Polyline, ByVal aMaterial As Material)
        MyBase.New()
        ' The other polyline's ArrayList itself is assigned, so both objects share one list and
        ' line edits in either show in the other.
        Me.Lines = aSurface.Lines
        myMaterial = aMaterial
        calculatearea()
        calculateCG()
    End Sub
#End Region

#Region "Properties"
    Public ReadOnly Property Clone() As Column
        Get
            ' Makes a deep copy by round-tripping the whole object graph through BinaryFormatter,
            ' so every referenced type must be serializable or Serialize throws. The Material is
            ' then set back to this column's instance, so the copy shares it rather than holding a
            ' deserialized duplicate.
            Dim abf As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
            Dim ams As New System.IO.MemoryStream
            abf.Serialize(ams, Me)
            ams.Position = 0
            Clone = abf.Deserialize(ams)
            Clone.Material = Me.Material
        End Get
    End Property
    Public Property Height() As Single
        Get
            Return myHeight
        End Get
        Set(ByVal value As Single)
            myHeight = value
        End Set
    End Property
    Public Property Material() As Material
        Get
            Return myMaterial
        End Get
        Set(ByVal value As Material)
            myMaterial = value
        End Set
    End Property
    Public Property StiffnessIsUserDefined() As Boolean
        Get
            Return UserDefinedstiffness
        End Get
        Set(ByVal value As Boolean)
            UserDefinedstiffness = value
        End Set
    End Property
    Public Property StiffnessIsCalculated() As Boolean
        Get
            Return Not UserDefinedstiffness
        End Get
        Set(ByVal value As Boolean)
            UserDefinedstiffness = Not value
        End Set
    End Property
    Public Property Kx() As Single
        Get
            ' In user-defined mode the stored value is returned untouched. Otherwise a value
            ' written through the setter is replaced on the next read. A read in calculated mode
            ' leaves its result in myKx, so turning StiffnessIsUserDefined on afterwards keeps
            ' that number as the starting value.
            If UserDefinedstiffness Then Return myKx
            If mycondition = ColumnCondition.Above_and_Below Then
                ' Requires Material to be set. Above_and_Below doubles the coefficient: with E =
                ' 2000000, InertiaX = 0.001 and height 3, Kx is 8*2000000*0.001/3 = 5333.3,
                ' against 2666.7 for Below_Only.
                myKx = 8 * myMaterial.E * Me.InertiaX / myHeight
                Return myKx
            Else
                myKx = 4 * myMaterial.E * Me.InertiaX / myHeight
                Return myKx
            End If
        End Get
        Set(ByVal value As Single)
            myKx = value
        End Set
    End Property

    Public Property Ky() As Single
        Get
            If UserDefinedstiffness Then Return myKy
            If mycondition = ColumnCondition.Above_and_Below Then
                ' Same rule as Kx, using the inertia about the other axis.
                myKy = 8 * myMaterial.E * Me.InertiaY / myHeight
                Return myKy
            Else
                myKy = 4 * myMaterial.E * Me.InertiaY / myHeight
                Return myKy
            End If
        End Get
        Set(ByVal value As Single)
            myKy = value
        End Set
    End Property

    Public Property K3() As Single
        Get
            If UserDefinedstiffness Then Return myK3
            If mycondition = ColumnCondition.Above_and_Below Then
                ' Axial stiffness E*Area/height, doubled for Above_and_Below. Area is recomputed
                ' from the lines here, not taken from the cached CalculatedArea.
                myK3 = 2 * myMaterial.E * Me.Area / myHeight
                Return myK3
            Else
                myK3 = myMaterial.E * Me.Area / myHeight
                Return myK3
            End If
        End Get
        Set(ByVal value As Single)
            myK3 = value
        End Set
    End Property

    Public Property Ibeta() As Int32
        Get
            ' Encodes the condition as 1 or 0. The setter also accepts -1 and -2, and any other
            ' value leaves the condition unchanged.
            If mycondition = ColumnCondition.Above_and_Below Then Return 1
            Return 0
        End Get
        Set(ByVal value As Int32)
            If value = 1 Or value = -1 Then mycondition = ColumnCondition.Above_and_Below
            If value = 0 Or value = -2 Then mycondition = ColumnCondition.Below_Only
        End Set
    End Property
    Public Property Condition() As ColumnCondition
        Get
            Return mycondition
        End Get
        Set(ByVal value As ColumnCondition)
            mycondition = value
        End Set
    End Property


    Public Overrides ReadOnly Property Summary() As String
        Get
            Summary = ""
            Summary += "Area: " & Math.Round(CalculatedArea, 3) & " m2" & vbNewLine
            ' Multiplying by 100000000 converts m4 to cm4 (100 cm per m, to the fourth power), so
            ' 0.0001 is shown as 10000.
            Summary += "Inertia @ X: " & Math.Round(InertiaX * 100000000.0, 2) & " cm4" & vbNewLine
            Summary += "Inertia @ Y: " & Math.Round(InertiaY * 100000000.0, 2) & " cm4" & vbNewLine
            Summary += "Height: " & Height & " m2" & vbNewLine
            ' Throws if Material was never set.
            Summary += "Material: " & Material.Name & vbNewLine
            Summary += "Condition: " & Condition.ToString
        End Get
    End Property
#End Region


    ''' <summary>
    ''' The numeric values are the ones Ibeta returns.
    ''' </summary>
    Public Enum ColumnCondition
        Below_Only = 0
        Above_and_Below = 1
    End Enum

End Class


<Serializable()> Public Class ColumnLoad
    Inherits Polyline
    Implements ILoadable

#Region "Fields"
    Private myloads As New LoadsList
#End Region

#Region "Constructors"
    Public Sub New(ByVal aSurface As Polyline, ByVal LoadCases As LoadCasesList)
        MyBase.New()
        Me.Lines = aSurface.Lines
        calculatearea()
        ' One zero load is created per case name, so F, Mx and My read 0 for each known case until
        ' set.
        For Each str As String In LoadCases
            Me.Loads.Add(New load(str, 0, 0, 0))
        Next
    End Sub
#End Region

#Region "Properties"
    Public Property Loads() As LoadsList Implements ILoadable.Loads
        Get
            Return myloads
        End Get
        Set(ByVal value As LoadsList)
            myloads = value
        End Set
    End Property
    Default Public Property F(ByVal loadcase As String) As Single
        Get
            ' Returns value1 of the first load whose case matches, or 0 when none does. The setter
            ' writes every matching load and silently does nothing for an unknown case.
            For Each lood As load In Loads
                If lood.LoadCase = loadcase Then Return lood.value1
            Next
            Return 0
        End Get
        Set(ByVal value As Single)
            For Each lood As load In Loads
                If lood.LoadCase = loadcase Then lood.value1 = value
            Next
        End Set
    End Property
    ''' <summary>
    ''' Same lookup as F, on value2. My below uses value3.
    ''' </summary>
    Public Property Mx(ByVal loadcase As String) As Single
        Get
            For Each lood As load In Loads
                If lood.LoadCase = loadcase Then Return lood.value2
            Next
            Return 0
        End Get
        Set(ByVal value As Single)
            For Each lood As load In Loads
                If lood.LoadCase = loadcase Then lood.value2 = value
            Next
        End Set
    End Property
    Public Property My(ByVal loadcase As String) As Single
        Get
            For Each lood As load In Loads
                If lood.LoadCase = loadcase Then Return lood.value3
            Next
            Return 0
        End Get
        Set(ByVal value As Single)
            For Each lood As load In Loads
                If lood.LoadCase = loadcase Then lood.value3 = value
            Next
        End Set
    End Property
    Public ReadOnly Property Summary(ByVal aloadcase As String) As String
        Get
            Summary = ""
            Summary += "Area: " & Math.Round(CalculatedArea, 3) & " m2" & vbNewLine
            ' F and the moments print unrounded, unlike the area.
            Summary += "F: " & Me.F(aloadcase) & " t" & vbNewLine
            Summary += "Mx: " & Me.Mx(aloadcase) & " mt" & vbNewLine
            Summary += "My : " & Me.My(aloadcase) & " mt"
        End Get
    End Property
#End Region
End Class
End Namespace
