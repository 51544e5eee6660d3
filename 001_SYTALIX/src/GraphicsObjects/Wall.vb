' Represents a wall as a polyline that can be split into parts and linked to one WallAssembly. The
' parts property passes Ndivisions to Quads along one of two directions, and setting Assembly also
' raises IsAssembled.
Imports System.ComponentModel.TypeConverter
Imports SYTALIX.GraphicsObjects
Namespace GraphicsObjects
<Serializable()> _
Public Class Wall
    Inherits Polyline


    Private myNdivisions As Integer = 4
  
    Public Sub New()
        MyBase.new()

    End Sub
    Public Overridable ReadOnly Property parts As ArrayList

        Get
            Dim alist As ArrayList = Lines.Clone
            alist.Sort()
            ' Sorts a copy of Lines and finds where its smallest element sits in the original
            ' order; index 1 or 3 passes Ndivisions as the first Quads argument, and any other
            ' index passes it as the second.
            If Lines.IndexOf(alist(0)) = 1 Or Lines.IndexOf(alist(0)) = 3 Then
                Return Quads(Me.Ndivisions, 1)
            Else
                Return Quads(1, Me.Ndivisions)
            End If


        End Get
    End Property

    Private amIAssembled As Boolean = False
    Public Property IsAssembled As Boolean
        Get
            Return amIAssembled
        End Get
        Set(value As Boolean)
            amIAssembled = value
        End Set
    End Property
    Private myassembly As WallAssembly
    Public Property Assembly() As WallAssembly

        Get
            Return myassembly
        End Get
        Set(ByVal value As WallAssembly)
            ' Any assignment, Nothing included, marks the wall assembled.
            amIAssembled = True
            myassembly = value
        End Set
    End Property

    Public Property Ndivisions As Integer
        Get
            Return myNdivisions
        End Get
        Set(ByVal value As Integer)
            myNdivisions = value
        End Set
    End Property


End Class
End Namespace
