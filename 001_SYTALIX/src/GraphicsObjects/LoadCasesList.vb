' Holds load-case names for binding; the LoadsList constructor copies each load's LoadCase string
' in order and keeps duplicates.
Imports System.ComponentModel

Namespace GraphicsObjects
<Serializable()> _
Public Class LoadCasesList
    Inherits BindingList(Of String)

    Public Sub New()
        MyBase.New()
    End Sub
    Public Sub New(ByVal Loads As LoadsList)
        MyBase.New()
        For Each aload In Loads
            Add(aload.LoadCase)
        Next

    End Sub

End Class
End Namespace
