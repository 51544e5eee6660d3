' Defines an assembly of cells by number, and stores the axial force and two moments that the user
' sets for it. The constructor parses the same comma and range script as ResultsAssembly but keeps
' the numbers themselves instead of looking up column objects. AssemblyCells writes the numbers
' back out as text. ResultsLoadAssemblies holds these items in a list that can be bound to a view.
Imports SYTALIX.GraphicsObjects
Namespace Results
<Serializable()> _
Public Class ResultsLoadAssembly
    Dim myCells As List(Of Integer) = New List(Of Integer)
    Dim mycg As New Pointd
    Dim myCGIsUserDefined As Boolean = False
    Dim myID As String = "Assembly"
    Dim theCurrentCase As LoadCase
    Dim theLoadcases As LoadCasesList
    Dim mytheta As Single = 0.0
    'loading for the assembly
    Dim Fzz As Single = 0.0
    Dim Mxx As Single = 0.0
    Dim Myyy As Single = 0.0
    ''' <summary>
    ''' Holds the script given to the constructor until AssemblyCells rebuilds it.
    ''' </summary>
    Dim myasms As String

#Region "creating specific constructors for far so as to define the script here term ID as simple id"
    Public Sub New(anID As String, script As String, Currentcase As LoadCase, loadcases As LoadCasesList)
        MyBase.New()

        myID = anID
        theCurrentCase = Currentcase
        theLoadcases = loadcases
        myasms = script
        ' "2,7-5" gives cells 2, 5, 6 and 7. The numbers are kept 1-based and are not checked
        ' against any list, and entries that are not numbers make CInt throw.
        Dim myIDs() As String = script.Split(New Char() {","c}, StringSplitOptions.RemoveEmptyEntries)

        For Each column In myIDs
            If column.Contains("-") Then
                Dim limits() As String = column.Split("-")
                Dim min As Integer = Math.Min(CInt(limits(0)), CInt(limits(1)))
                Dim max As Integer = Math.Max(CInt(limits(0)), CInt(limits(1)))
                For i = min To max
                    myCells.Add(i)
                Next i
            Else
                myCells.Add(CInt(column))

            End If

        Next

    End Sub
#End Region

    Property ID() As String
        Get
            Return myID
        End Get
        Set(ByVal value As String)
            myID = value
        End Set
    End Property


    Property Currentcase() As LoadCase

        Get
            Return theCurrentCase
        End Get
        Set(value As LoadCase)
            theCurrentCase = value
        End Set
    End Property

    Property Cells() As List(Of Integer)
        Get
            Return myCells
        End Get
        Set(ByVal value As List(Of Integer))
            myCells = value
        End Set
    End Property
    ReadOnly Property AssemblyCells() As String
        Get
            ' Every read overwrites the stored script with the cell numbers, each followed by a
            ' comma, so [2,5] reads as "2,5,".
            myasms = ""
            For Each column In Cells
                myasms &= column.ToString & ","
            Next
            Return myasms
        End Get
    End Property

#Region "the local loading definition"

    ''' <summary>
    ''' Fz, Mx and Myy are plain stored values set from outside; nothing in this class computes
    ''' them.
    ''' </summary>
    Public Property Fz() As Single
        Get
            Return Fzz
        End Get
        Set(value As Single)
            Fzz = value
        End Set
    End Property

    Public Property Mx() As Single
        Get
            Return Mxx
        End Get
        Set(value As Single)
            Mxx = value
        End Set
    End Property
    Public Property Myy() As Single
        Get
            Return Myyy
        End Get
        Set(value As Single)
            Myyy = value
        End Set
    End Property


#End Region
End Class


''' <summary>
''' Serializable bindable collection of load assemblies.
''' </summary>
<Serializable()> _
Public Class ResultsLoadAssemblies
    Inherits System.ComponentModel.BindingList(Of ResultsLoadAssembly)

End Class
End Namespace
