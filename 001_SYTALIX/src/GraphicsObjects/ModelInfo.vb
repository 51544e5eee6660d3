' Stores model-wide settings: the NGauss count (default 10), two title strings and the
' linear-equation solver, which defaults to Gauss elimination. The solver can be read and set
' either as the ALESolver enum or as an integer code through SolverasInteger.
Namespace GraphicsObjects
<Serializable()> _
Public Class ModelInfo
    Private myNGauss As Integer = 10
    Private mySolver As ALESolver = ALESolver.GaussElemination
    Private mytitle1 As String = "title1"
    Private mytitle2 As String = "title2"

    Public Property NGauss() As Integer
        Get
            Return myNGauss
        End Get
        Set(ByVal value As Integer)
            myNGauss = value
        End Set
    End Property
    Public Property SolverasInteger() As Integer
        Get
            ' Maps GaussElemination to 1 and LUDecomposition to 2; if neither matches, the
            ' function value keeps its Integer default 0.
            If mySolver = ALESolver.GaussElemination Then SolverasInteger = 1
            If mySolver = ALESolver.LUDecomposition Then SolverasInteger = 2

        End Get
        Set(ByVal value As Integer)

            ' Codes other than 1 or 2 are ignored and leave the current solver unchanged.
            If Value = 1 Then mySolver = ALESolver.GaussElemination
            If Value = 2 Then mySolver = ALESolver.LUDecomposition
        End Set
    End Property

    Public Enum ALESolver
        GaussElemination
        LUDecomposition
    End Enum
    Public Property Solver() As ALESolver
        Get
            Return mySolver
        End Get
        Set(ByVal value As ALESolver)
            mySolver = value
        End Set
    End Property
    Public Property Title1() As String
        Get
            Return mytitle1
        End Get
        Set(ByVal value As String)
            mytitle1 = value
        End Set
    End Property
    Public Property Title2() As String
        Get
            Return mytitle2
        End Get
        Set(ByVal value As String)
            mytitle2 = value
        End Set
    End Property

End Class
End Namespace
