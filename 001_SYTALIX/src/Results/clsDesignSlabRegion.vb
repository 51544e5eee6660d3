' Holds a named slab design region made of four corner points, two integer counts, two display
' flags and a list of DesignSlabArea objects. Every property is a plain store with no checks or
' derived values. Nothing here keeps the counts, corners and area list consistent with each other;
' DesignSlabRegionList gathers regions in a BindingList.
Namespace Results
    <Serializable()> Public Class DesignSlabRegion

        Private myName As String
        ''' <summary>
        ''' Stays Nothing until myDesignAreas is assigned, because neither constructor creates it.
        ''' </summary>
        Private DesignAreas As List(Of DesignSlabArea)
        ''' <summary>
        ''' The corners are PointF structures, so a region made with the name-only constructor has
        ''' all four at (0,0) until they are set.
        ''' </summary>
        Dim Pt1, Pt2, Pt3, Pt4 As PointF
        ''' <summary>
        ''' NI and NJ are exposed as n1 and n2 and start at 0; nothing ties them to the number of
        ''' areas.
        ''' </summary>
        Private NI, NJ As Integer

        ''' <summary>
        ''' By default the direction 1 areas are shown and the direction 2 areas are hidden.
        ''' </summary>
        Private ShowI As Boolean = True
        Private ShowJ As Boolean = False
        Public Property ShowDir1Areas() As Boolean
            Get
                Return ShowI
            End Get
            Set(value As Boolean)
                ShowI = value
            End Set
        End Property
        Public Property ShowDir2Areas() As Boolean
            Get
                Return ShowJ
            End Get
            Set(value As Boolean)
                ShowJ = value
            End Set
        End Property
        Public Property n1() As Integer
            Get
                Return NI

            End Get
            Set(value As Integer)
                NI = value
            End Set
        End Property
        Public Property n2() As Integer
            Get
                Return NJ

            End Get
            Set(value As Integer)
                NJ = value
            End Set
        End Property
        ''' <summary>
        ''' Stores the corners in the order given, with no check that they form a closed or convex
        ''' quadrilateral.
        ''' </summary>
        Public Sub New(Name As String, Point1 As PointF, Point2 As PointF, Point3 As PointF, Point4 As PointF)


            Me.Name = Name
            Me.Point1 = Point1
            Me.Point2 = Point2
            Me.Point3 = Point3
            Me.Point4 = Point4

        End Sub
        Public Sub New(Name As String)


            Me.Name = Name

        End Sub
        Public Property Point1() As PointF
            Get
                Return Pt1
            End Get
            Set(value As PointF)
                Pt1 = value
            End Set
        End Property
        Public Property Point2() As PointF
            Get
                Return Pt2
            End Get
            Set(value As PointF)
                Pt2 = value
            End Set
        End Property
        Public Property Point3() As PointF
            Get
                Return Pt3
            End Get
            Set(value As PointF)
                Pt3 = value
            End Set
        End Property
        Public Property Point4() As PointF
            Get
                Return Pt4
            End Get
            Set(value As PointF)
                Pt4 = value
            End Set
        End Property

        Public Property Name() As String
            Get
                Return myName
            End Get
            Set(value As String)
                myName = value
            End Set
        End Property


        Public Property myDesignAreas() As List(Of DesignSlabArea)
            Get
                Return DesignAreas

            End Get
            Set(value As List(Of DesignSlabArea))
                DesignAreas = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Represents the BindingList class for the <see cref="DesignSlabRegion"/> objects.
    '''<remarks>It serves as a callable collection for design slab regions.</remarks>.
    ''' </summary>
    ''' <seealso cref="DesignSlabRegion"/> 
    <Serializable()> Public Class DesignSlabRegionList
        Inherits System.ComponentModel.BindingList(Of DesignSlabRegion)
        Public Sub New()
            MyBase.New()

        End Sub
    End Class
End Namespace
