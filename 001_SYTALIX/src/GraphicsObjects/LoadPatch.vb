Imports System.ComponentModel.TypeConverter
Imports SYTALIX.GraphicsObjects
Namespace GraphicsObjects
<Serializable()> _
Public Class LoadPatch
    Inherits Polyline
    Implements ILoadable
    Private myDistributedLoads As LoadsList = New LoadsList
    ''' <summary>
    ''' aSurface is late bound, so a value without a Lines member fails only at run time. The area
    ''' is computed once here, and one zero load per case is created so that W finds every case.
    ''' </summary>
    Public Sub New(ByVal aSurface As Object, LoadCases As LoadCasesList)
        Lines = aSurface.Lines
        calculatearea()
        For Each aloadcase In LoadCases
            Loads.Add(New load(aloadcase))
        Next
    End Sub
    ''' <summary>
    ''' It is the list of the appied loads for each loadcase 
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Loads As LoadsList Implements ILoadable.Loads
        Get
            Return myDistributedLoads
        End Get
        Set(value As LoadsList)
            myDistributedLoads = value
        End Set
    End Property
    ''' <summary>
    ''' Returns the Pressure value for a given loadcase
    ''' </summary>
    ''' <param name="loadcase">the name of the load case</param>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Default Public ReadOnly Property W(ByVal loadcase As String) As Single

        Get
            ' This is a linear search by case name: the first match wins, and an unknown case
            ' yields 0 rather than an error.
            For Each aload In Loads
                If aload.LoadCase = loadcase Then Return aload.value1
            Next
            Return 0

        End Get
       
    End Property
    Public Overloads ReadOnly Property Summary(aloadcase As String) As String
        Get
            Dim atext As String = ""
            ' Only the area is rounded, to 3 decimals, and only for display. The pressure is
            ' printed as stored.
            atext &= "Area: " & Math.Round(CalculatedArea, 3) & " m2" & vbCrLf
            atext &= "w: " & Me.W(aloadcase) & " t/m`"

            Return atext

        End Get

    End Property
End Class
End Namespace
