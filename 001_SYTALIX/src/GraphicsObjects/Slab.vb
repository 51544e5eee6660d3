' Defines slab and opening outlines as polylines that carry extra data. Slab holds a Material, a
' thickness defaulting to 0.2 and one load record per load case name, created with zeros. The
' first value of each record is read back by case name as the distributed load. Opening only takes
' over another outline's line list and caches its area.
Namespace GraphicsObjects
<Serializable()> Public Class Slab
    Inherits Polyline
    Implements ILoadable

#Region "Fields"
    Private myMainLoads As New LoadsList
    Private myThickness As Single = 0.2
    Private myMaterial As Material
#End Region

#Region "Constructors"
    Public Sub New(ByVal amaterial As Material, ByVal LoadCases As LoadCasesList)
        MyBase.New()
        myMaterial = amaterial
        ' This constructor sets no lines, so the cached area stays 0 until Lines is assigned.
        For Each str As String In LoadCases
            Me.Loads.Add(New load(str, 0, 0, 0))
        Next
    End Sub
    Public Sub New(ByVal aSurface As Polyline, ByVal amaterial As Material, ByVal LoadCases As LoadCasesList)
        MyBase.New()
        ' Shares aSurface's line list; the Lines setter also caches the area.
        Me.Lines = aSurface.Lines
        myMaterial = amaterial
        For Each str As String In LoadCases
            Me.Loads.Add(New load(str, 0, 0, 0))
        Next
    End Sub
#End Region

#Region "Properties"
    Default Public ReadOnly Property Wmain(ByVal loadcase As String) As Single
        Get
            ' Returns value1 of the first matching load, or 0 for an unknown case. There is no
            ' setter, so values change through Loads.
            For Each lood As load In Loads
                If lood.LoadCase = loadcase Then Return lood.value1
            Next
            Return 0
        End Get
    End Property
    Public Property Loads() As LoadsList Implements ILoadable.Loads
        Get
            Return myMainLoads
        End Get
        Set(ByVal value As LoadsList)
            myMainLoads = value
        End Set
    End Property
    Public ReadOnly Property Clone() As Slab
        Get
            Dim abf As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
            Dim ams As New System.IO.MemoryStream
            abf.Serialize(ams, Me)
            ams.Position = 0
            ' Material is reassigned after deserializing, so the copy shares this slab's Material
            ' instance.
            Clone = abf.Deserialize(ams)
            Clone.Material = Me.Material
        End Get
    End Property
    Public Property Thickness() As Single
        Get
            Return myThickness
        End Get
        Set(ByVal value As Single)
            myThickness = value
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

    Public ReadOnly Property Summary(ByVal aloadcase As String) As String
        Get
            Summary = ""
            Summary += "Area: " & Math.Round(CalculatedArea, 3) & " m2" & vbNewLine
            ' Throws if Material was never set.
            Summary += "Material: " & myMaterial.Name & vbNewLine
            Summary += "Distibuted Load: " & Me.Wmain(aloadcase) & " t/m2" & vbNewLine
            Summary += "Thickness : " & Thickness & " m"
        End Get
    End Property
#End Region
End Class

<Serializable()> Public Class Opening
    Inherits Polyline
#Region "Constructors"
    Public Sub New(ByVal aSurface)
        ' aSurface is untyped, so Lines is late bound. The list is shared with the source outline,
        ' and no centroid is computed.
        Me.Lines = aSurface.Lines
        calculatearea()
    End Sub
#End Region
End Class
End Namespace
