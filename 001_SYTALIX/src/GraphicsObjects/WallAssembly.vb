' Groups walls into one section and derives the section's area, centre of gravity and second
' moments from each wall's area, CG and own inertia. The CG is either recomputed area-weighted on
' each read or, once the user sets it, held fixed in mycg. CGIsUserDefined and CGIsCalculated are
' two views of the same flag. AddWall and PointWallstoMe link walls back to this assembly through
' Wall.Assembly.
Imports System
Imports SYTALIX.GraphicsObjects

Namespace GraphicsObjects
<Serializable()> _
Public Class WallAssembly
    ''' <summary>
    ''' Stays Nothing after New, so walls must be assigned before AddWall, Area, CG or the inertia
    ''' properties use it.
    ''' </summary>
    Private myWalls As ArrayList
    Private myNdivisions As Integer = 4
    Private mycg As Pointd = New Pointd
    Private myCGIsUserDefined As Boolean = False


    Public Property walls As ArrayList
        Get
            Return myWalls
        End Get
        Set(ByVal value As ArrayList)
            myWalls = value
        End Set
    End Property
    Public Sub New()

    End Sub
    Public Sub AddWall(ByVal awall As Wall)
        myWalls.Add(awall)
        awall.Assembly = Me
    End Sub
    Public Sub removeWall(ByVal awall As Wall)
        myWalls.Remove(awall)

    End Sub

    Public ReadOnly Property Area() As Double
        Get
            Dim anarea As Double = 0

            For Each awall As Wall In myWalls
                anarea += awall.CalculatedArea
            Next
            Return anarea
        End Get
    End Property
    ''' <summary>
    '''  the User has defined a custom CG position 
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property CGIsUserDefined() As Boolean
        Set(value As Boolean)
            myCGIsUserDefined = value
        End Set
        Get
            Return myCGIsUserDefined
        End Get
    End Property
    ''' <summary>
    ''' it is not denied by the User: It can be updated  <see cref="CalculateCG">CalculateCG</see>command
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property CGIsCalculated() As Boolean
        Get
            Return Not myCGIsUserDefined
        End Get
        Set(value As Boolean)
            myCGIsUserDefined = Not value
        End Set
    End Property
    ''' <summary>
    ''' The <see cref="CGIsUserDefined">CGisUserdefined</see>  property denies the USER from getting the property
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property CG() As Pointd
        Get
            If myCGIsUserDefined Then Return mycg
            ' Area-weighted mean: a wall of area 2 with CG x 0 and a wall of area 1 with CG x 3
            ' give gx 3 and Area 3, so x is 1. With no walls, Area is 0 and both coordinates come
            ' out NaN.
            Dim gx As Double = 0
            Dim gy As Double = 0
            For Each awall As Wall In myWalls
                gx += awall.CalculatedArea * awall.CG.x
                gy += awall.CalculatedArea * awall.CG.y
            Next
            mycg = New Pointd(gx / Area, gy / Area)
            Return mycg
        End Get
        Set(ByVal value As Pointd)
            myCGIsUserDefined = True
            mycg = value
        End Set

    End Property
    Public Property CGOrderedPair() As String
        Get
            Return Me.CG.OrderedPair
        End Get
        Set(ByVal value As String)
            ' The flag is set first so that the following Me.CG returns the stored mycg, and the
            ' string is applied to that point instead of to a freshly computed one.
            myCGIsUserDefined = True
            Me.CG.OrderedPair = value
        End Set
    End Property


    ''' <summary>
    '''  The <see cref="CGIsUserDefined">CG</see> property return  the centre of gravity of the plate
    ''' </summary>

    Public Sub CalculateCG()
        ' With the flag clear, reading CG recomputes it and stores the result in mycg; with a
        ' user-defined CG nothing changes.
        mycg = Me.cg

    End Sub
    Public ReadOnly Property InertiaX() As Double
        Get
            Dim inx As Double
            For Each awall As Wall In myWalls
                ' Parallel-axis sum about the assembly CG: two walls of area 1 and own Ix 0.1, at
                ' y 0 and y 2, have CG y 1 and give 0.1+1+0.1+1 = 2.2. Me.CG is read again, and so
                ' recomputed, for each wall.
                inx += awall.InertiaX + awall.CalculatedArea * ((awall.CG.y - Me.CG.y) ^ 2)
            Next
            Return inx
        End Get
    End Property
    Public ReadOnly Property InertiaY() As Double
        Get
            Dim iny As Double
            For Each awall As Wall In myWalls
                iny += awall.InertiaY + awall.CalculatedArea * ((awall.CG.x - Me.CG.x) ^ 2)
            Next
            Return iny
        End Get
    End Property

    Public Property Ndivisions() As Integer
        Get
            Return myNdivisions
        End Get
        Set(ByVal value As Integer)
            myNdivisions = value
        End Set
    End Property
    ''' <summary>
    ''' pointers from walls to assembly are created 
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub PointWallstoMe()
        For Each awall As Wall In myWalls
            awall.Assembly = Me

        Next
    End Sub

End Class
End Namespace
