Imports System.ComponentModel

Namespace Results

    ''' <summary>
    ''' This class represents a force unit.
    ''' </summary>
    ''' <remarks></remarks>
    <Serializable()> _
    Public Class ForceUnit
        ''' <summary>
        ''' The Integer 1 converts to True, so a new unit is metric unless set otherwise.
        ''' </summary>
        Private IsMetricBool As Boolean = 1
        Private UnitID As String
        ''' <summary>
        ''' Stays 0 until set. If the factor maps this unit to SI as the summary says, a kN unit
        ''' holds 1000, so 2.5 kN maps to 2500 N.
        ''' </summary>
        Private UnitConversionFactor As Double

        ''' <summary>
        ''' If true force is measured in N, kN/m (if false force is measured in lb...)
        ''' </summary>
        ''' <remarks></remarks>
        Public Property IsMetric() As Boolean
            Get
                Return Me.IsMetricBool
            End Get

            Set(ByVal value As Boolean)
                Me.IsMetricBool = value
            End Set
        End Property
        ''' <summary>
        ''' Unit name
        ''' </summary>
        ''' <remarks></remarks>
        Public Property UnitName() As String
            Get
                Return Me.UnitID
            End Get

            Set(ByVal value As String)
                Me.UnitID = value
            End Set
        End Property
        ''' <summary>
        ''' To SI (e.g tons to Kg)
        ''' </summary>
        ''' <remarks></remarks>
        Public Property ConvFactor() As Double
            Get
                Return Me.UnitConversionFactor
            End Get

            Set(ByVal value As Double)
                Me.UnitConversionFactor = value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' This class represents a length unit.
    ''' </summary>
    ''' <remarks></remarks>
    <Serializable()> _
    Public Class LengthUnit
        ''' <summary>
        ''' Defaults to metric in the same way as ForceUnit.
        ''' </summary>
        Private IsMetricBool As Boolean = 1
        Private UnitID As String
        ''' <summary>
        ''' Stays 0 until set. Following the summary, a millimetre unit would hold 0.001, so 250 mm
        ''' maps to 0.25 m.
        ''' </summary>
        Private UnitConversionFactor As Double

        ''' <summary>
        ''' If true length is measured in N, kN/m (if false length is measured in lb, t and feet)
        ''' </summary>
        ''' <remarks></remarks>
        Public Property IsMetric() As Boolean
            Get
                Return Me.IsMetricBool
            End Get

            Set(ByVal value As Boolean)
                Me.IsMetricBool = value
            End Set
        End Property

        ''' <summary>
        ''' Unit name
        ''' </summary>
        ''' <remarks></remarks>
        Public Property UnitName() As String
            Get
                Return Me.UnitID
            End Get

            Set(ByVal value As String)
                Me.UnitID = value
            End Set
        End Property
        ''' <summary>
        ''' To Si (e.g inches to meters)
        ''' </summary>
        ''' <remarks></remarks>
        Public Property ConvFactor() As Double
            Get
                Return Me.UnitConversionFactor
            End Get

            Set(ByVal value As Double)
                Me.UnitConversionFactor = value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' This class describes a unit system, which contains length and force units.
    ''' </summary>
    ''' <remarks></remarks>
    <Serializable()> _
    Public Class UnitSystem
        Private UnitSystemName As String
        Private currforce As ForceUnit
        ''' <summary>
        ''' Both current units start as Nothing and change only through CurrentForce and
        ''' CurrentLength. They need not be members of the force or length lists.
        ''' </summary>
        Private currlength As LengthUnit
        Private myForces As New List(Of ForceUnit)
        Private myLengths As New List(Of LengthUnit)

        ''' <summary>
        ''' Create a new system e.g "SI", "English FPS" etc
        ''' </summary>
        ''' <param name="UnitSystemName"></param>
        ''' <remarks></remarks>
        Public Sub New(ByVal UnitSystemName As String)
            Me.UnitSystemName = UnitSystemName
        End Sub
        ''' <summary>
        ''' Add a force unit.
        ''' </summary>
        ''' <param name="UnitName"></param>
        ''' <param name="ConvFactor"></param>
        ''' <param name="IsMetric"></param>
        ''' <remarks></remarks>
        Public Sub AddForceUnit(ByVal UnitName As String, ByVal ConvFactor As Double, ByVal IsMetric As Boolean)
            ' Appends a new unit. A repeated name is kept as a second entry, and the current force
            ' unit is left unchanged.
            Dim nunit As New ForceUnit
            nunit.UnitName = UnitName
            nunit.ConvFactor = ConvFactor
            nunit.IsMetric = IsMetric
            myForces.Add(nunit)
        End Sub
        ''' <summary>
        ''' Add a length unit
        ''' </summary>
        ''' <param name="UnitName"></param>
        ''' <param name="ConvFactor"></param>
        ''' <param name="IsMetric"></param>
        ''' <remarks></remarks>
        Public Sub AddLengthUnit(ByVal UnitName As String, ByVal ConvFactor As Double, ByVal IsMetric As Boolean)
            ' Same rules as AddForceUnit, for length units.
            Dim nunit As New LengthUnit
            nunit.UnitName = UnitName
            nunit.ConvFactor = ConvFactor
            nunit.IsMetric = IsMetric
            myLengths.Add(nunit)
        End Sub
        ''' <summary>
        ''' Current force unit
        ''' </summary>
        ''' <remarks></remarks>
        Public Property CurrentForce() As ForceUnit
            Get
                Return Me.currforce
            End Get

            Set(ByVal value As ForceUnit)
                Me.currforce = value
            End Set
        End Property
        ''' <summary>
        ''' Current length unit
        ''' </summary>
        ''' <remarks></remarks>
        Public Property CurrentLength() As LengthUnit
            Get
                Return Me.currlength
            End Get

            Set(ByVal value As LengthUnit)
                Me.currlength = value
            End Set
        End Property
        ''' <summary>
        ''' Unit system Name.
        ''' </summary>
        ''' <remarks></remarks>
        Public Property Name() As String
            Get
                Return Me.UnitSystemName
            End Get

            Set(ByVal value As String)
                Me.UnitSystemName = value
            End Set
        End Property
        ''' <summary>
        ''' List of force units.
        ''' </summary>
        ''' <remarks></remarks>
        Public Property myForceList() As List(Of ForceUnit)
            Get
                ' Returns the live list; replacing it through the setter does not touch the
                ' current units.
                Return myForces
            End Get

            Set(ByVal value As List(Of ForceUnit))
                Me.myForces = value
            End Set
        End Property
        ''' <summary>
        ''' List of length units.
        ''' </summary>
        ''' <remarks></remarks>
        Public Property myLengthList() As List(Of LengthUnit)
            Get
                Return myLengths
            End Get

            Set(ByVal value As List(Of LengthUnit))
                Me.myLengths = value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' This class is used to store unit system lists.
    ''' </summary>
    ''' <remarks></remarks>
    <Serializable()> _
    Public Class UnitSystemList
        Inherits BindingList(Of UnitSystem)
    End Class
End Namespace
