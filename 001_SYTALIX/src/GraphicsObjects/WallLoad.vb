Imports System
Imports SYTALIX.GraphicsObjects

Namespace GraphicsObjects
<Serializable()> _
Public Class WallLoad
    Inherits Wall
    Implements ILoadable

    Private myloads As LoadsList = New LoadsList

    ''' <summary>
    ''' Copies only the outline. One zero load per load case is created so that F, Mx and My find
    ''' every case.
    ''' </summary>
    Public Sub New(ByVal apolyline As Polyline, ByVal loadcases As LoadCasesList)
        Lines = apolyline.Lines
        For Each aloadcase In loadcases
            Loads.Add(New load(aloadcase))
        Next
    End Sub

    ''' <summary>
    ''' It is the list of the appied loads for each loadcase 
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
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
            ' This is a linear search where the first matching case wins. An unknown case returns
            ' 0, and Mx and My behave alike on value2 and value3.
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
            ' CG is subtracted, so apoint is an absolute position. Example: F=6, Area=3, Mx=0,
            ' My=2, x-CGx=1, InertiaY=0.5 gives 2 + 4 = 6. A zero area or inertia yields Infinity
            ' or NaN rather than throwing.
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
    ''' The stress at the part's centroid stands for the whole part.
    ''' </summary>
    Public ReadOnly Property Wof(ByVal apart As Polyline, ByVal aloadcase As String) As Single
        Get
            Return StressAt(apart.CG, aloadcase)
        End Get
    End Property

    Public Overloads ReadOnly Property Summary(aloadcase As String) As String
        Get
            Dim atext As String = ""
            ' Area is rounded to 3 decimals for display only.
            atext &= "Area: " & Math.Round(CalculatedArea, 3) & " m2" & vbCrLf
            atext &= "F: " & Me.F(aloadcase) & " t" & vbCrLf
            atext &= "Mx: " & Me.Mx(aloadcase) & " mt" & vbCrLf
            atext &= "My : " & Me.My(aloadcase) & " mt"

            Return atext
        End Get
    End Property
End Class
End Namespace
