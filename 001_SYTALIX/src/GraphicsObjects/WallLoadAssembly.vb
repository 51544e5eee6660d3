Imports System
Imports SYTALIX.GraphicsObjects

Namespace GraphicsObjects
<Serializable()> _
Public Class WallLoadAssembly
    Inherits WallAssembly
    Implements ILoadable

    ''' <summary>
    ''' Walls are set first because the CG needs their areas. Each wall is pointed back here, which
    ''' marks it assembled, and one zero load per load case is created.
    ''' </summary>
    Public Sub New(ByVal somewalls As ArrayList, ByVal loadcases As LoadCasesList)
        Me.walls = somewalls
        For Each aWall As Wall In walls
            aWall.Assembly = Me
        Next
        For Each aloadcase In loadcases
            Loads.Add(New load(aloadcase))
        Next
        CalculateCG()
    End Sub
    Private myloads As LoadsList = New LoadsList
    ''' <summary>
    ''' It is the list of the appied loads for each loadcase 
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ''' 
    Public Property Loads As LoadsList Implements ILoadable.Loads
        Get
            Return myloads
        End Get
        Set(value As LoadsList)
            myloads = value
        End Set
    End Property

    ''' <summary>
    ''' Returns F for a given loadcase
    ''' </summary>
    ''' <param name="loadcase">the name of the load case</param>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Default Public ReadOnly Property F(ByVal loadcase As String) As Single
        Get
            ' The first load whose case matches wins, and an unknown case gives 0. Mx and My look
            ' up value2 and value3 the same way.
            For Each aload In Loads
                If aload.LoadCase = loadcase Then Return aload.value1
            Next
            Return 0
        End Get

    End Property

    ''' <summary>
    ''' Returns INPLANE Mx for a given loadcase
    ''' </summary>
    ''' <param name="loadcase">the name of the load case</param>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property Mx(ByVal loadcase As String) As Single
        Get
            For Each aload In Loads
                If aload.LoadCase = loadcase Then Return aload.value2
            Next
            Return 0

        End Get

    End Property
    ''' <summary>
    ''' Returns INPLANE My for a given loadcase
    ''' </summary>
    ''' <param name="loadcase">the name of the load case</param>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property [My](ByVal loadcase As String) As Single
        Get
            For Each aload In Loads
                If aload.LoadCase = loadcase Then Return aload.value3
            Next
            Return 0

        End Get

    End Property
    ''' <summary>
    ''' Returns the Stress value at a relative position apoint from the element center and for a given loadcase
    ''' </summary>
    ''' <param name="aloadcase">the name of the load case</param>
    ''' <param name="apoint">a PointF value the position is expressed relative from the center of the element</param>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property StressAt(apoint As PointF, ByVal aloadcase As String) As Single
        Get
            ' The point is in model coordinates, because the assembly CG is subtracted here.
            ' Example: F=10, Area=2, Mx=4, y-CGy=0.5, InertiaX=1, My=0 gives 5 - 2 = 3. A zero
            ' area or inertia gives Infinity or NaN, not an exception.
            Return F(aloadcase) / Area - Mx(aloadcase) * (apoint.Y - CG.y) / InertiaX _
                            + Me.My(aloadcase) * (apoint.X - CG.x) / InertiaY
        End Get

    End Property

    Public ReadOnly Property StressAt(apoint As Pointd, ByVal aloadcase As String) As Single
        Get
            Return F(aloadcase) / Area - Mx(aloadcase) * (apoint.y - CG.y) / InertiaX _
                            + Me.My(aloadcase) * (apoint.x - CG.x) / InertiaY
        End Get

    End Property
    ''' <summary>
    ''' The stress at the part's centroid is taken as the value for the whole part.
    ''' </summary>
    Public ReadOnly Property Wof(ByVal apart As Polyline, ByVal aloadcase As String) As Single
        Get
            Return StressAt(apart.CG, aloadcase)
        End Get
    End Property
    Public ReadOnly Property Summary(aloadcase As String) As String
        Get
            Dim atext As String = ""
            atext &= "Area: " & Math.Round(Area, 3) & " m2" & vbCrLf
            atext &= "F: " & Me.F(aloadcase) & " t" & vbCrLf
            atext &= "Mx: " & Me.Mx(aloadcase) & " mt" & vbCrLf
            atext &= "My : " & Me.My(aloadcase) & " mt"

            Return atext

        End Get

    End Property

    ''' <summary>
    ''' This is a deep copy, but walls is then set back to the original list. The clone therefore
    ''' has its own loads while sharing wall objects, and those walls' Assembly still refers to this
    ''' instance.
    ''' </summary>
    Public ReadOnly Property Clone As WallLoadAssembly
        Get
            Dim bf As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter()
            Dim ms As New System.IO.MemoryStream()
            bf.Serialize(ms, Me)
            ms.Position = 0
            Dim obj = CType(bf.Deserialize(ms), WallLoadAssembly)
            obj.walls = walls
            Return obj
        End Get
    End Property
End Class
End Namespace
