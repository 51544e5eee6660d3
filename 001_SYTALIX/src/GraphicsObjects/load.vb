Imports SYTALIX.GraphicsObjects
Namespace GraphicsObjects
''' <summary>
''' Serializable so that a load is carried along when an owning assembly is cloned through binary
''' serialization.
''' </summary>
<Serializable()>
Public Class load
    Private myvalue1 As Single
    Private myvalue2 As Single
    Private myvalue3 As Single
    Private myLoadCase As String

    ''' <summary>
    ''' Every value defaults to zero, so a load created for a new case adds nothing until the user
    ''' enters values.
    ''' </summary>
    Public Sub New(aloadcase As String, Optional ByVal value1 As Single = 0, Optional ByVal value2 As Single = 0, Optional ByVal value3 As Single = 0)
        myLoadCase = aloadcase
        myvalue1 = value1
        myvalue2 = value2
        myvalue3 = value3
    End Sub

    ''' <summary>
    ''' It represents a Force, Pressure or  Distributed Load
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property value1 As Single
        Set(value As Single)
            myvalue1 = value
        End Set
        Get
            Return myvalue1
        End Get
    End Property
  ''' <summary>
    ''' It represents a Moment about an Horizontal axis: x
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property value2 As Single
        Set(value As Single)
            myvalue2 = value
        End Set
        Get
            Return myvalue2
        End Get
    End Property

    ''' <summary>
    ''' It represents a Moment about the vertical axis: y
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property value3 As Single
        Set(value As Single)
            myvalue3 = value
        End Set
        Get
            Return myvalue3
        End Get
    End Property
     ''' <summary>
     ''' The case name is the key that F, Mx, My and W match against, and the first load with an
     ''' equal name wins.
     ''' </summary>
     Public Property LoadCase As String
        Set(value As String)
            myLoadCase = value
        End Set
        Get
            Return myLoadCase
        End Get
    End Property

  
End Class
End Namespace
