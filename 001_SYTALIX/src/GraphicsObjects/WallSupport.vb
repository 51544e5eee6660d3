' Models a wall acting as a vertical support. It carries a height (default 3), a Material and an
' end Condition, and Supportparts turns each of its parts into a Column whose stiffnesses are
' computed from these. Ibeta exposes the condition as 1 or 0, and Summary formats the section
' data. Clone makes a deep copy through binary serialization that still shares the original
' Material.
Imports System
Imports SYTALIX.GraphicsObjects
Namespace GraphicsObjects
<Serializable()> _
Public Class WallSupport
    Inherits Wall

    Private myHeight As Single = 3
    Private myMaterial As Material
    Private mycondition As Column.ColumnCondition = Column.ColumnCondition.Above_and_Below

    Public Sub New(ByVal aSurface As Polyline, ByVal aMaterial As Material)
        Lines = aSurface.Lines
        myMaterial = aMaterial
    End Sub

    Public Property Height() As Single
        Get
            Return myHeight
        End Get
        Set(ByVal value As Single)
            myHeight = value
        End Set
    End Property
    Public Property Material() As Material
        Get
            Return myMaterial
        End Get
        Set(ByVal value As Material)
            myMaterial = value
        End Set
    End Property
    ''' <summary>
    ''' Reads 1 for Above_and_Below and 0 for any other condition; the setter accepts only 1 or 0
    ''' and ignores other values.
    ''' </summary>
    Public Property Ibeta() As Integer
        Get
            If mycondition = Column.ColumnCondition.Above_and_Below Then
                Return 1
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Integer)
            If value = 1 Then
                mycondition = Column.ColumnCondition.Above_and_Below
            ElseIf value = 0 Then
                mycondition = Column.ColumnCondition.Below_Only
            End If
        End Set
    End Property
    Public Property Condition() As Column.ColumnCondition
        Get
            Return mycondition
        End Get
        Set(ByVal value As Column.ColumnCondition)
            mycondition = value
        End Set
    End Property

    Public Overrides ReadOnly Property Summary() As String
        Get
            Dim atext As String = ""
            atext &= "Area: " & Math.Round(CalculatedArea, 3) & " m2" & vbCrLf
            ' Inertia is multiplied by 10^8 to turn m4 into cm4, since 1 m4 equals 100^4 cm4; for
            ' example, 0.0001 m4 prints as 10000 cm4.
            atext &= "Inertia @ X: " & Math.Round((InertiaX * 10 ^ 8), 2) & " cm4" & vbCrLf
            atext &= "Inertia @ Y: " & Math.Round((InertiaY * 10 ^ 8), 2) & " cm4" & vbCrLf
            atext &= "Height: " & Height & " m2" & vbCrLf
            atext &= "Material: " & Material.Name & vbCrLf
            atext &= "Condition: " & Condition.ToString
            Return atext
        End Get
    End Property

    ''' <summary>
    ''' A rectangular column element is attached to the CG of every part of the wall: It is made of the material define by the user 
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property Supportparts() As ArrayList
        Get
            Dim acoll As ArrayList = New ArrayList
            For Each aquad As Polyline In Me.parts
                Dim acolumn As Column = New Column(aquad, myMaterial)
                acolumn.StiffnessIsUserDefined = True
                acolumn.Condition = mycondition
                acolumn.Material = myMaterial
                acolumn.Height = myHeight
                ' Runs before the stiffness formulas below read the column's Area, inertia and CG.
                acolumn.calculatearea()
                ' Offsets are taken from this wall's own CG. With E 2e6, column Ix 0.001, Area
                ' 0.1, offset 0.5 and height 3, Kx = 8*2e6*(0.001+0.1*0.25)/3 ≈ 138667 and K3 =
                ' 2*2e6*0.1/3 ≈ 133333; the below-only branch halves both.
                If acolumn.Condition = Column.ColumnCondition.Above_and_Below Then
                    acolumn.Kx = 8 * myMaterial.E * (acolumn.InertiaX + acolumn.Area * (acolumn.CG.y - CG.y) ^ 2) / acolumn.Height
                    acolumn.Ky = 8 * myMaterial.E * (acolumn.InertiaY + acolumn.Area * (acolumn.CG.x - CG.x) ^ 2) / acolumn.Height
                    acolumn.K3 = 2 * myMaterial.E * acolumn.Area / myHeight
                Else
                    acolumn.Kx = 4 * myMaterial.E * (acolumn.InertiaX + acolumn.Area * (acolumn.CG.y - CG.y) ^ 2) / acolumn.Height
                    acolumn.Ky = 4 * myMaterial.E * (acolumn.InertiaY + acolumn.Area * (acolumn.CG.x - CG.x) ^ 2) / acolumn.Height
                    acolumn.K3 = myMaterial.E * acolumn.Area / myHeight
                End If
                acoll.Add(acolumn)
            Next

            Return acoll
        End Get
    End Property

    Public ReadOnly Property Clone As WallSupport
        Get
            Dim bf As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter()
            Dim ms As New System.IO.MemoryStream()
            bf.Serialize(ms, Me)
            ms.Position = 0
            Dim obj = CType(bf.Deserialize(ms), WallSupport)
            ' The deserialized copy gets its own Material object, so the original reference is put
            ' back to keep the clone sharing it with this wall.
            obj.Material = Me.Material
            Return obj
        End Get
    End Property

End Class
End Namespace
