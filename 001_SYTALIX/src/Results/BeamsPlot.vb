' Holds the display settings and data for one beam results plot: which overlays to draw (nodes,
' node numbers, elements, element numbers, directions, the result and its values), which result to
' show, the elements and nodes to draw, and a pixel limit for plot ordinates. Max scans the
' element list on every read and gives the largest absolute end value of one result for one load
' case. Value returns the same number.
Imports SYTALIX.GraphicsObjects
Namespace Results
''' <summary>
''' This class is used to store beam plot information.
''' </summary>
''' <remarks></remarks>
<Serializable()> _
Public Class BeamsPlot

    ''' <summary>
    ''' Every display switch starts off, so a new plot draws no overlay until the caller turns it
    ''' on.
    ''' </summary>
    Private myShow_Nodes As Boolean = False
    Private myShow_NodesNos As Boolean = False
    Private myShow_Elements As Boolean = False
    Private myShow_ElementsNos As Boolean = False
    Private myShow_Directions As Boolean = False
    Private myShow_Result As Boolean = False
    Private myShow_ResultValue As Boolean = False
    ''' <summary>
    ''' The plot shows BeamResult.UzL until result is set.
    ''' </summary>
    Private myResult As BeamResult = BeamResult.UzL
    ''' <summary>
    ''' Elements and Nodes start as empty lists. Their setters swap in the caller's list object
    ''' rather than copying its items.
    ''' </summary>
    Private myElements As New List(Of Element)
    Private myNodes As New List(Of Pointd)
    ''' <summary>
    ''' The ordinate limit defaults to 150 pixels.
    ''' </summary>
    Private mymaxordpixels As Integer = 150
    Property result() As BeamResult

        Get
            Return myresult

        End Get
        Set(ByVal value As BeamResult)
            myResult = value
        End Set

    End Property
    Property Elements() As List(Of Element)

        Get
            Return myElements

        End Get
        Set(ByVal value As List(Of Element))
            myElements = value
        End Set

    End Property
    Property Nodes() As List(Of Pointd)

        Get
            Return myNodes

        End Get
        Set(ByVal value As List(Of Pointd))
            myNodes = value
        End Set

    End Property
    Property Show_Nodes() As Boolean

        Get
            Return myShow_Nodes

        End Get
        Set(ByVal value As Boolean)
            myShow_Nodes = value
        End Set

    End Property
    Property Show_NodesNos() As Boolean

        Get
            Return myShow_NodesNos

        End Get
        Set(ByVal value As Boolean)
            myShow_NodesNos = value
        End Set

    End Property
    Property Show_Elements() As Boolean

        Get
            Return myShow_Elements

        End Get
        Set(ByVal value As Boolean)
            myShow_Elements = value
        End Set

    End Property
    Property Show_ElementsNos() As Boolean

        Get
            Return myShow_ElementsNos

        End Get
        Set(ByVal value As Boolean)
            myShow_ElementsNos = value
        End Set

    End Property
    Property Show_Directions() As Boolean

        Get
            Return myShow_Directions

        End Get
        Set(ByVal value As Boolean)
            myShow_Directions = value
        End Set

    End Property
    Property Show_Result() As Boolean
        Get
            Return myShow_Result

        End Get
        Set(ByVal value As Boolean)
            myShow_Result = value
        End Set
    End Property
    Property Show_ResultValue() As Boolean

        Get
            Return myShow_ResultValue

        End Get
        Set(ByVal value As Boolean)
            myShow_ResultValue = value
        End Set

    End Property
    ''' <summary>
    ''' Computed on every read and not cached. It starts at 0 and keeps the larger of itself and the
    ''' absolute value at each element's start and end, so the sign is dropped. For example, end
    ''' values 3 and -7 on one element and 5 and 2 on another give 7. With no elements the result is
    ''' 0. Because it reads through FromResult and ToResult, a combination case index gives the
    ''' maximum of the combined values.
    ''' </summary>
    Default ReadOnly Property Max(ByVal result As Integer, ByVal caseindex As Integer) As Single
        Get
            Dim Mymax As Single = 0
            For Each el As Element In Elements

                Mymax = Math.Max(Mymax, Math.Abs(el.FromResult(result, caseindex)))
                Mymax = Math.Max(Mymax, Math.Abs(el.ToResult(result, caseindex)))

            Next
            ' Assigning to the property name sets the value the getter returns.
            Max = Mymax

        End Get
    End Property
    ''' <summary>
    ''' Another name for the default property Max, taking the same arguments.
    ''' </summary>
    ReadOnly Property Value(ByVal result As Integer, ByVal caseindex As Integer) As Single
        Get
            Return Max(result, caseindex)
        End Get
    End Property
    ''' <summary>
    ''' This is the maximum ordinate pixels for plots
    ''' </summary>
    ''' <remarks>if the limit is reached an error message is shown and plotting terminates</remarks>
    Property maxordpixels() As Integer

        Get
            Return mymaxordpixels

        End Get
        Set(ByVal value As Integer)
            mymaxordpixels = value
        End Set

    End Property
End Class
End Namespace
