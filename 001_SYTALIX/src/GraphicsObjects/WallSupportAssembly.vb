' Treats a set of wall supports as one assembly with a shared height, material and end condition.
' Changes to Height, Material and Condition are pushed down to every wall. Supportparts builds a
' Column for each part of every wall, with stiffness offsets measured from the assembly's CG. The
' constructor links the walls back to the assembly and caches the CG, and Clone copies the
' assembly but keeps the original wall list and Material.
Imports System
Imports System.Environment
Imports SYTALIX.GraphicsObjects
Namespace GraphicsObjects
<Serializable()> _
Public Class WallSupportAssembly
    Inherits WallAssembly

    Private myHeight As Single = 3
    Private myMaterial As Material
    Private mycondition As Column.ColumnCondition = Column.ColumnCondition.Above_and_Below

    Public Sub New(ByVal somewalls As ArrayList, ByVal aMaterial As Material)
        Me.walls = somewalls
        myMaterial = aMaterial
        For Each aWall As Wall In walls
            aWall.Assembly = Me
        Next
        ' Runs after walls is set, because the CG computation iterates over it.
        CalculateCG()
    End Sub

    ''' <summary>
    '''  Height of walls supported by this assembly is valid only for walls tht have not been assigned tili to a specific height enetring the specific commad Walls: change height
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Height() As Single
        Get
            Return myHeight
        End Get
        Set(ByVal value As Single)
            myHeight = value
            ' Each item is converted to WallSupport, so a plain Wall in the list raises an
            ' InvalidCastException; the Material and Condition setters have the same requirement.
            For Each awallsupport As WallSupport In walls
                awallsupport.Height = value
            Next
        End Set
    End Property
    Public Property Material() As Material
        Get
            Return myMaterial
        End Get
        Set(ByVal value As Material)
            myMaterial = value
            For Each asupport As WallSupport In walls
                asupport.Material = value
            Next
        End Set
    End Property
    Public Property Ibeta() As Integer
        Get
            ' Gives 1 or 0 for the two named conditions and otherwise falls through to Integer's
            ' default 0; unlike Condition, setting it leaves the walls unchanged.
            If mycondition = Column.ColumnCondition.Above_and_Below Then Return 1
            If mycondition = Column.ColumnCondition.Below_Only Then Return 0
        End Get
        Set(ByVal value As Integer)
            If value = 1 Then mycondition = Column.ColumnCondition.Above_and_Below
            If value = 0 Then mycondition = Column.ColumnCondition.Below_Only
        End Set
    End Property
    Public Property Condition() As Column.ColumnCondition
        Get
            Return mycondition
        End Get
        Set(ByVal value As Column.ColumnCondition)
            mycondition = value
            For Each asupport As WallSupport In walls
                asupport.Condition = value
            Next
        End Set
    End Property

    Public ReadOnly Property Summary() As String
        Get
            Dim atext As String = ""
            atext &= "Area: " & Math.Round(Area, 3) & " m2" & vbCrLf
            atext &= "Inertia @ X: " & Math.Round((InertiaX * 10 ^ 8), 2) & " cm4" & vbCrLf
            atext &= "Inertia @ Y: " & Math.Round((InertiaY * 10 ^ 8), 2) & " cm4" & vbCrLf
            atext &= "Height: " & Height & " m2" & vbCrLf
            atext &= "Material: " & Material.Name & vbCrLf
            atext &= "Condition: " & Condition.ToString
            Return atext
        End Get


    End Property


    ''' <summary>
    ''' A rectangular column element is attached to the CG of every wall: It is made of the material define by the user 
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property Supportparts() As ArrayList
        Get

            Dim acoll As ArrayList = New ArrayList
            For Each awall As Wall In walls
                ' Overwrites each wall's own Ndivisions with the assembly's value before parts is
                ' read, so the split follows the assembly setting.
                awall.Ndivisions = Ndivisions
                For Each aquad As Polyline In awall.parts
                    Dim acolumn As Column = New Column(aquad, myMaterial)
                    acolumn.StiffnessIsUserDefined = True
                    acolumn.Condition = mycondition
                    acolumn.Material = myMaterial
                    acolumn.Height = myHeight
                    ' Runs before the formulas read the column's Area, inertia and CG; the CG they
                    ' subtract is the assembly's, recomputed from all walls on each read unless
                    ' user-defined.
                    acolumn.calculatearea()
                    If acolumn.Condition = Column.ColumnCondition.Above_and_Below Then
                        ' Offsets are measured from the assembly CG, not the wall's. Both ends
                        ' fixed gives 8EI/h, and K3 = 2EA/h uses the column's own area.
                        acolumn.Kx = 8 * myMaterial.E * (acolumn.InertiaX + acolumn.Area * (acolumn.CG.y - CG.y) ^ 2) / acolumn.Height
                        acolumn.Ky = 8 * myMaterial.E * (acolumn.InertiaY + acolumn.Area * (acolumn.CG.x - CG.x) ^ 2) / acolumn.Height
                        ' For example, E 2e6, column Area 0.1 and height 3 give K3 = 2*2e6*0.1/3 ≈
                        ' 133333, and the below-only branch gives half of that.
                        acolumn.K3 = 2 * myMaterial.E * acolumn.Area / myHeight

                    Else
                        ' Below only gives 4EI/h and EA/h, with the same offsets and the
                        ' column's own area.
                        acolumn.Kx = 4 * myMaterial.E * (acolumn.InertiaX + acolumn.Area * (acolumn.CG.y - CG.y) ^ 2) / acolumn.Height
                        acolumn.Ky = 4 * myMaterial.E * (acolumn.InertiaY + acolumn.Area * (acolumn.CG.x - CG.x) ^ 2) / acolumn.Height
                        acolumn.K3 = myMaterial.E * acolumn.Area / myHeight

                    End If
                    acoll.Add(acolumn)
                Next
            Next

            ' Columns come out wall by wall in list order, and within each wall in the order parts
            ' returns them.
            Return acoll
        End Get
    End Property

    Public ReadOnly Property Clone As WallSupportAssembly
        Get
            Dim bf As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter()
            Dim ms As New System.IO.MemoryStream()
            bf.Serialize(ms, Me)
            ms.Position = 0
            ' The Material setter pushes the original Material onto the deserialized walls, and
            ' then walls is replaced by the original list, so the clone shares both; those walls
            ' still have their Assembly pointing at this original.
            Dim obj = CType(bf.Deserialize(ms), WallSupportAssembly)
            obj.Material = Me.Material
            obj.walls = walls
            Return obj
        End Get
    End Property

End Class
End Namespace
