' Groups structural columns into named assemblies and derives section and load results for each
' group. The constructor or the Assemblycells setter turns a text list of 1-based column numbers
' into member columns and then asks each member to compute its own area and CG. The group CG,
' inertias and force resultants are recomputed on every read from the members. Rotated values use
' the angle set by Theta or UsePrincipal, and loads come from the member reactions for the current
' load case. ResultsAssemblies holds the assemblies in a list that can be bound to a view.
Imports SYTALIX.GraphicsObjects
Namespace Results
<Serializable()> _
Public Class ResultsAssembly
    Dim myColumns As List(Of SmartColumn) = New List(Of SmartColumn)
    Dim mycg As New Pointd
    Dim myCGIsUserDefined As Boolean = False
    Dim myID As String = "Assembly"
    ''' <summary>
    ''' The full column list that the script numbers refer to; Assemblycells uses it both to resolve
    ''' numbers and to turn members back into numbers.
    ''' </summary>
    Dim theSmartColumns As List(Of SmartColumn)
    Dim theCurrentCase As LoadCase
    ''' <summary>
    ''' Loads are read by the position of theCurrentCase in this list, so the case must be one of
    ''' its entries.
    ''' </summary>
    Dim theLoadcases As LoadCasesList
    ''' <summary>
    ''' Kept in radians; Theta reads and writes it in degrees.
    ''' </summary>
    Dim mytheta As Single = 0.0


#Region "creating specific constructors for far so as to define the script here term ID as simple id"
    Public Sub New(anID As String, script As String, somecolumns As List(Of SmartColumn), Currentcase As LoadCase, loadcases As LoadCasesList)
        MyBase.New()

        myID = anID
        theSmartColumns = somecolumns
        theCurrentCase = Currentcase
        theLoadcases = loadcases
        ' A script such as "1,3-5" selects columns 1, 3, 4 and 5, and "5-3" gives the same range
        ' because of the Min/Max. Numbers are 1-based, non-numeric entries make CInt throw,
        ' out-of-range numbers make the list index throw, and repeated numbers add the same column
        ' again.
        Dim myIDs() As String = script.Split(New Char() {","c}, StringSplitOptions.RemoveEmptyEntries)

        For Each column In myIDs
            If column.Contains("-") Then
                Dim limits() As String = column.Split("-")
                Dim min As Integer = Math.Min(CInt(limits(0)), CInt(limits(1)))
                Dim max As Integer = Math.Max(CInt(limits(0)), CInt(limits(1)))
                For i = min To max
                    myColumns.Add(somecolumns(i - 1))
                Next i
            Else
                myColumns.Add(somecolumns(CInt(column) - 1))

            End If

        Next
        'calculate inertia and CG
        CalculateAreanCG()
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

#Region "calculate area and CG"
    Sub CalculateAreanCG()

        For Each Column As SmartColumn In Columns
            Column.calculatearea()
            Column.calculateCG()

        Next
    End Sub

    Property Currentcase() As LoadCase

        Get
            Return theCurrentCase
        End Get
        Set(value As LoadCase)
            theCurrentCase = value
        End Set
    End Property

    Property Columns() As List(Of SmartColumn)
        Get
            Return myColumns
        End Get
        Set(ByVal value As List(Of SmartColumn))
            myColumns = value
        End Set
    End Property

    ''' <summary>
    ''' Reading returns every member's 1-based position in theSmartColumns, with ranges written out,
    ''' so "3-5" reads back as "3,4,5"; a member not found in that list gives 0.
    ''' </summary>
    Property Assemblycells() As String
        Get
            Dim tempstring As String = ""
            For Each column In myColumns

                tempstring &= (theSmartColumns.IndexOf(column) + 1).ToString & ","
            Next
            tempstring = tempstring.TrimEnd(",")
            Return tempstring

        End Get
        Set(value As String)
            Dim tempID As String = value
            ' The setter replaces the membership rather than adding to it, and it resolves numbers
            ' against the list that was given to the constructor.
            Columns.Clear()
            Dim myIDs() As String = tempID.Split(New Char() {","c}, StringSplitOptions.RemoveEmptyEntries)

            For Each column In myIDs
                If column.Contains("-") Then
                    Dim limits() As String = column.Split("-")
                    Dim min As Integer = Math.Min(CInt(limits(0)), CInt(limits(1)))
                    Dim max As Integer = Math.Max(CInt(limits(0)), CInt(limits(1)))
                    For i = min To max
                        myColumns.Add(theSmartColumns(i - 1))
                    Next i
                Else
                    myColumns.Add(theSmartColumns(CInt(column) - 1))

                End If

            Next
            CalculateAreanCG()

        End Set
    End Property


    'get the total area of the assembly

    ReadOnly Property Area() As Double
        Get
            Dim myarea As Double = 0.0
            For Each column In Columns
                myarea += column.Area
            Next
            Return myarea

        End Get
    End Property


    '******************CG Coordinates**************'
    Property CGIsUserDefined() As Boolean
        Get
            Return myCGIsUserDefined
        End Get
        Set(ByVal value As Boolean)
            myCGIsUserDefined = value
        End Set
    End Property


    Property CGIsCalculated() As Boolean
        Get
            Return Not myCGIsUserDefined
        End Get
        Set(ByVal value As Boolean)
            myCGIsUserDefined = Not value
        End Set
    End Property

    ''' <summary>
    ''' When not user-defined, this is the area-weighted mean of the member CGs. For example, areas
    ''' 2 and 6 at x = 0 and x = 4 give x = 24 / 8 = 3. With no members the sums and Area are all
    ''' zero, so both coordinates come out NaN.
    ''' </summary>
    Property CG() As Pointd

        Get
            If myCGIsUserDefined = True Then
                Return mycg
            Else
                Dim xSum As Double = 0
                Dim ySum As Double = 0
                For Each Column In Columns
                    xSum += Column.CalculatedArea * Column.CG.x
                    ySum += Column.CalculatedArea * Column.CG.y
                Next
                mycg = New Pointd(xSum / Area, ySum / Area)
                Return mycg
            End If
        End Get
        Set(ByVal value As Pointd)
            myCGIsUserDefined = True
            mycg = value
        End Set
    End Property

    Property CGOrderedPair() As String

        Get

            Return CG.OrderedPair

        End Get
        Set(ByVal value As String)
            ' The flag is set first so that CG returns the stored point, and the text is then
            ' applied to that point.
            myCGIsUserDefined = True
            CG.OrderedPair = value

        End Set
    End Property
    ''' <summary>
    ''' Stores the current CG result in mycg; when the CG is user-defined it leaves it unchanged.
    ''' </summary>
    Public Sub CalculateCG()

        mycg = CG
    End Sub

#End Region

    Public ReadOnly Property InertiaX() As Double
        Get
            Dim myx As Double
            For Each Column As SmartColumn In Columns
                ' Parallel-axis sum: each member's own inertia plus its area times the square of
                ' its y offset from the assembly CG.
                myx += Column.InertiaX + Column.CalculatedArea * (Column.CG.y - CG.y) ^ 2
            Next
            Return myx
        End Get

    End Property

    Public ReadOnly Property InertiaY() As Double
        Get
            Dim myY As Double
            For Each Column As SmartColumn In Columns
                myY += Column.InertiaY + Column.CalculatedArea * (Column.CG.x - CG.x) ^ 2
            Next
            Return myY
        End Get

    End Property

    Public ReadOnly Property InertiaXY() As Double
        Get
            Dim myxy As Double
            For Each Column As SmartColumn In Columns
                myxy += Column.InertiaXY + Column.CalculatedArea * (Column.CG.x - CG.x) * (Column.CG.y - CG.y)
            Next
            Return myxy
        End Get

    End Property

    Public ReadOnly Property InertiaXL() As Double
        Get
            ' Rotates the inertias by mytheta. At Theta = 90, cos = 0 and sin = 1, so this returns
            ' InertiaY.
            Return InertiaX * Math.Cos(mytheta) ^ 2 + InertiaY * Math.Sin(mytheta) ^ 2 - 2 * InertiaXY * Math.Sin(mytheta) * Math.Cos(mytheta)

        End Get
    End Property

    Public ReadOnly Property InertiaYL() As Double
        Get
            Return InertiaY * Math.Cos(mytheta) ^ 2 + InertiaX * Math.Sin(mytheta) ^ 2 + 2 * InertiaXY * Math.Sin(mytheta) * Math.Cos(mytheta)

        End Get
    End Property

    Public ReadOnly Property InertiaXYL() As Double
        Get
            Return (InertiaX - InertiaY) * Math.Sin(mytheta) * Math.Cos(mytheta) + InertiaXY * (Math.Cos(mytheta) ^ 2 - Math.Sin(mytheta) ^ 2)

        End Get
    End Property
    Public ReadOnly Property Fz() As Single
        Get
            Dim myfz As Single
            For Each column In Columns
                'get force
                myfz += column.Reaction(ValueName.FZ, theLoadcases.IndexOf(theCurrentCase)) * column.Area

            Next
            Return myfz
        End Get
    End Property

    Public ReadOnly Property Mx() As Single
        Get
            Dim mymx As Single
            For Each column In Columns
                'get force

                mymx += column.Reaction(ValueName.MX, theLoadcases.IndexOf(theCurrentCase)) * column.Area _
                    - column.Reaction(ValueName.FZ, theLoadcases.IndexOf(theCurrentCase)) * column.Area * (column.CG.y - CG.y)


            Next
            Return mymx
        End Get
    End Property
    Public ReadOnly Property My() As Single
        Get
            Dim mymy As Single
            For Each column In Columns
                'get force

                mymy += column.Reaction(ValueName.MY, theLoadcases.IndexOf(theCurrentCase)) * column.Area _
                    - column.Reaction(ValueName.FZ, theLoadcases.IndexOf(theCurrentCase)) * column.Area * (column.CG.x - CG.x)


            Next
            Return mymy
        End Get
    End Property

    Public ReadOnly Property MxL() As Single
        Get
            ' Rotates the moment pair by mytheta into the same axes as InertiaXL and InertiaYL.
            Return Mx * Math.Cos(mytheta) + My * Math.Sin(mytheta)
        End Get
    End Property
    Public ReadOnly Property MyL() As Single
        Get
            Return -Mx * Math.Sin(mytheta) + My * Math.Cos(mytheta)
        End Get
    End Property

    Property Theta() As Single
        Get
            Return mytheta * 180 / Math.PI
        End Get
        Set(ByVal value As Single)
            mytheta = value * Math.PI / 180.0
        End Set
    End Property


    Sub UsePrincipal()

        ' Sets the principal-axis angle. For example, with InertiaX = InertiaY and a positive
        ' InertiaXY, Atan2 gives -π/2, so Theta becomes -45.
        mytheta = 0.5 * Math.Atan2(-2 * InertiaXY, InertiaX - InertiaY)
    End Sub

    ''' <summary>
    ''' Shows each member's 0-based position in the given list, one per line, in a message box.
    ''' </summary>
    Sub test(ByVal columnList As List(Of SmartColumn))
        Dim os As String = ""
        For Each column In myColumns
            os &= columnList.IndexOf(column).ToString & vbCrLf

        Next
        MsgBox(os)
    End Sub

End Class


''' <summary>
''' Serializable bindable collection of assemblies.
''' </summary>
<Serializable()> _
Public Class ResultsAssemblies
    Inherits System.ComponentModel.BindingList(Of ResultsAssembly)

End Class
End Namespace
