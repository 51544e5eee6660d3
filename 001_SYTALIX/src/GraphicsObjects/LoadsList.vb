' A bindable list of load items whose values are read and written by load-case name. Each of
' value1, value2 and value3 scans the list in order. The getter returns the value from the first
' item whose LoadCase matches, or 0 when none does; the setter writes to every matching item. With
' duplicate case names, a read therefore sees only the first item.
Namespace GraphicsObjects
    <Serializable> Public Class LoadsList
        Inherits System.ComponentModel.BindingList(Of load)

        ''' <summary>
        ''' Default property, so list("name") reads or writes value1; an unknown name reads 0, and
        ''' writing to it changes nothing.
        ''' </summary>
        Default Public Overloads Property value1(ByVal loadcase As String) As Single
            Get
                For Each item As load In Me
                    If item.LoadCase = loadcase Then Return item.value1
                Next
                Return 0
            End Get
            Set(ByVal value As Single)
                For Each item As load In Items
                    If item.LoadCase = loadcase Then item.value1 = value
                Next
            End Set
        End Property

        Public Overloads Property value2(ByVal loadcase As String) As Single
            Get
                For Each item As load In Me
                    If item.LoadCase = loadcase Then Return item.value2
                Next
                Return 0
            End Get
            Set(ByVal value As Single)
                For Each item As load In Me
                    If item.LoadCase = loadcase Then item.value2 = value
                Next
            End Set
        End Property

        Public Overloads Property value3(ByVal loadcase As String) As Single
            Get
                For Each item As load In Me
                    If item.LoadCase = loadcase Then Return item.value3
                Next
                Return 0
            End Get
            Set(ByVal value As Single)
                For Each item As load In Me
                    If item.LoadCase = loadcase Then item.value3 = value
                Next
            End Set
        End Property
    End Class
End Namespace
