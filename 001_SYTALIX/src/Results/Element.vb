' Stores one beam element's end nodes and its per-load-case results at the start and end of the
' element. Each result array has six result rows and one column per load case. FromResult and
' ToResult read a plain case straight from its array column. They build a combination case on
' demand by adding its component cases' values times their factors, finding each component by its
' position in the shared load case list. The same index picks both the list entry and the array
' column, so the list order must match the column order.
Imports SYTALIX.GraphicsObjects

Namespace Results
''' <summary>
''' This class is used to store element results.
''' </summary>
''' <remarks></remarks>
<Serializable()> _
Public Class Element

    Private myFromNode As Pointd
    Private myToNode As Pointd
    ''' <summary>
    ''' The row is the result index, 0 to 5, and the column is the load case index. The constructors
    ''' size these arrays.
    ''' </summary>
    Private myFromResults(,) As Single
    Private myToResults(,) As Single
    ''' <summary>
    ''' The constructors replace this with the caller's list, so the element reads that
    ''' LoadCasesList object, not a copy, to decide which case indices are combinations.
    ''' </summary>
    Private myCases As New LoadCasesList
    ''' <summary>
    ''' element must be initialized with the number of loadcases, as follows:<p></p>
    ''' dim myelement as New element(nloadcases,Cases) 
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New(ByVal nloadcases As Integer, ByVal Cases As LoadCasesList)
        ' nloadcases - 1 is the upper bound, so 3 cases give columns 0, 1 and 2. Every value
        ' starts at 0.
        ReDim myFromResults(5, nloadcases - 1)
        ReDim myToResults(5, nloadcases - 1)
        myCases = Cases
    End Sub
    ''' <summary>
    ''' element must be initialized with the number of loadcases, as follows:<p></p>
    ''' dim myelement as New element(nloadcases,Nodefrom,Nodeto,Cases) 
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New(ByVal nloadcases As Integer, ByVal aFrom As Pointd, ByVal ato As Pointd, ByVal Cases As LoadCasesList)
        ReDim myFromResults(5, nloadcases - 1)
        ReDim myToResults(5, nloadcases - 1)
        myFromNode = aFrom
        myToNode = ato
        myCases = Cases
    End Sub
    ''' <summary>
    ''' Element start node
    ''' </summary>
    ''' <remarks></remarks>
    Public Property FromNode() As Pointd
        Get
            Return Me.myFromNode
        End Get
        Set(ByVal value As Pointd)
            Me.myFromNode = value
        End Set
    End Property
    ''' <summary>
    ''' Element end node
    ''' </summary>
    ''' <remarks></remarks>
    Public Property ToNode() As Pointd
        Get
            Return myToNode
        End Get
        Set(ByVal value As Pointd)
            myToNode = value
        End Set
    End Property
    ''' <summary>
    ''' Returns the array itself, so callers fill the plain-case results by writing into it.
    ''' </summary>
    Public ReadOnly Property FromResults() As Single(,)
        Get
            Return myFromResults
        End Get
    End Property
    ''' <summary>
    ''' For example, a combination of case 0 with factor 1.35 and case 1 with factor 1.5, where the
    ''' start values are 10 and 4, gives 10*1.35 + 4*1.5 = 19.5. The recursive call handles a
    ''' combination that contains another combination. The array column of a combination case is
    ''' never read.
    ''' </summary>
    Default Public ReadOnly Property FromResult(ByVal myResultIndex, ByVal myCaseIndex) As Single
        Get
            Dim ldcase As LoadCase = Me.myCases.Item(myCaseIndex)
            If ldcase.IsaCombo = True Then
                FromResult = 0
                For Each loadcase As ComboEntry In ldcase.ComboEntries
                    FromResult += Me.FromResult(myResultIndex, myCases.IndexOf(loadcase.Loadcase)) * loadcase.Factor
                Next
                Exit Property
            Else
            FromResult = myFromResults(myResultIndex, myCaseIndex)
            End If
            
        End Get
    End Property

    ''' <summary>
    ''' Gives start-of-element values only, the same as FromResult.
    ''' </summary>
    Public ReadOnly Property Forces(ByVal myResultIndex, ByVal myCaseIndex) As Single
        Get
            Return FromResult(myResultIndex, myCaseIndex)
        End Get
    End Property

    Public ReadOnly Property ToResults() As Single(,)
        Get
            Return myToResults
        End Get
    End Property
    ''' <summary>
    ''' Follows the same rule as FromResult, reading from the end-of-element array.
    ''' </summary>
    Public ReadOnly Property ToResult(ByVal myResultIndex, ByVal myCaseIndex) As Single
        Get
            Dim ldcase As LoadCase = Me.myCases.Item(myCaseIndex)
            If ldcase.IsaCombo = True Then
                ToResult = 0
                For Each loadcase As ComboEntry In ldcase.ComboEntries
                    ToResult += Me.ToResult(myResultIndex, myCases.IndexOf(loadcase.Loadcase)) * loadcase.Factor
                Next
                Exit Property
            Else
                ToResult = myToResults(myResultIndex, myCaseIndex)
            End If

        End Get
    End Property

End Class
End Namespace
