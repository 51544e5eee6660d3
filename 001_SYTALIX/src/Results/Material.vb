Imports System.ComponentModel

Namespace Results
    ''' <summary>
    ''' This class represents a general project material.
    ''' </summary>
    ''' <remarks></remarks>
    <Serializable()> _
    Public Class DesignMaterial

        Private MatID As String
        Private fys As Double
        ''' <summary>
        ''' The constructor does not set this, so stirrup yield stress is 0 until fyStStirrups is
        ''' assigned.
        ''' </summary>
        Private fystirrups As Double
        Private fcus As Double
        Private Es As Double
        Private Ec As Double
        ''' <summary>
        ''' Its force and length lists stay empty; only the current units are ever filled in.
        ''' </summary>
        Private MatUnit As New UnitSystem("MatUnit")

        ''' <summary>
        ''' Create a new material, and define following properties:
        ''' </summary>
        ''' <param name="MatID"></param>
        ''' <param name="Ec">Modulus of elasticity of concrete (e.g. 3.1E+9 Pa)</param>
        ''' <param name="fcus">Ultimate compressive stress for concrete (e.g 23E6 Pa)</param>
        ''' <param name="Es">Modulus of elasticity of steel (e.g 2.1E+9 Pa)</param>
        ''' <param name="fys">Yield stress for steel(e.g 410E6 Pa)</param>
        ''' <remarks></remarks>
        Public Sub New(ByVal MatID As String, ByVal Ec As Double, ByVal fcus As Double, ByVal Es As Double, ByVal fys As Double)
            ' The parameter order is Ec, fcus, Es, fys, which differs from the field order, so
            ' callers must pass the moduli and stresses in that sequence.
            Me.MatID = MatID
            Me.fys = fys
            Me.fcus = fcus
            Me.Es = Es
            Me.Ec = Ec
        End Sub
        ''' <summary>
        ''' Material ID.
        ''' </summary>
        ''' <remarks></remarks>
        Public Property MatName() As String
            Get
                Return Me.MatID
            End Get

            Set(ByVal value As String)
                Me.MatID = value
            End Set
        End Property
        Public Property fyStStirrups() As Double
            Get
                Return fystirrups
            End Get
            Set(ByVal value As Double)
                fystirrups = value
            End Set
        End Property
        ''' <summary>
        ''' Steel yield stress.
        ''' </summary>
        ''' <remarks></remarks>
        Public Property fySteel() As Double
            Get
                Return Me.fys
            End Get

            Set(ByVal value As Double)
                Me.fys = value
            End Set
        End Property
        ''' <summary>
        ''' Concrete ultimate compressive stress.
        ''' </summary>
        ''' <remarks></remarks>
        Public Property fcuConcrete() As Double
            Get
                Return Me.fcus
            End Get

            Set(ByVal value As Double)
                Me.fcus = value
            End Set
        End Property
        ''' <summary>
        ''' Modulus of elasticity of concrete.
        ''' </summary>
        ''' <remarks></remarks>
        Public Property EConcrete() As Double
            Get
                Return Me.Ec
            End Get

            Set(ByVal value As Double)
                Me.Ec = value
            End Set
        End Property
        ''' <summary>
        ''' Modulus of elasticity of steel.
        ''' </summary>
        ''' <remarks></remarks>
        Public Property ESteel() As Double
            Get
                Return Me.Es
            End Get

            Set(ByVal value As Double)
                Me.Es = value
            End Set
        End Property
        ''' <summary>
        ''' Material unit system.
        ''' </summary>
        ''' <remarks></remarks>
        ReadOnly Property MaterialUnit() As UnitSystem

            Get
                ' Each read overwrites the current units with the Geometry form's childForce and
                ' childLength. The material therefore reports whatever units that form holds at
                ' read time, and a serialized material keeps the units of its last read. My.Forms
                ' creates the form's default instance if none exists yet.
                Me.MatUnit.CurrentForce = My.Forms.Geometry.childForce
                Me.MatUnit.CurrentLength = My.Forms.Geometry.childLength
                Return Me.MatUnit

            End Get

        End Property

    End Class
    ''' <summary>
    ''' This class is used to store the available materials list.
    ''' </summary>
    ''' <remarks></remarks>
    <Serializable()> _
    Public Class DesignMaterialList
        Inherits BindingList(Of DesignMaterial)

    End Class
End Namespace
