' Holds load combination data. factoredcase and ComboEntry each pair a LoadCase with a multiplier,
' Envelope names a list of factoredcase items, and EnvelopeList holds envelopes for binding.
' SmartColumn resolves a combo case by summing its ComboEntry factors times the basic reactions.
Imports System.ComponentModel
Namespace Results
<Serializable()>
Public Class factoredcase
    Private mycase As LoadCase
    ''' <summary>
    ''' Defaults to 1, so a newly added case counts at full value.
    ''' </summary>
    Private myfactor As Double = 1

    Public Property Lcase As LoadCase
        Set(value As LoadCase)
            mycase = value
        End Set
        Get
            Return mycase
        End Get

    End Property

    ''' <summary>
    ''' Reads through to the wrapped case, so Lcase must be set first.
    ''' </summary>
    Public ReadOnly Property name As String
        Get
            Return mycase.Name
        End Get

    End Property
    Public Property factor As Double
        Set(value As Double)
            myfactor = value
        End Set
        Get
            Return myfactor
        End Get
    End Property

End Class
<Serializable()>
Public Class Envelope
    Private myname As String
    Private casecomb As List(Of factoredcase)
    Public Sub New(ByVal name As String)
        myname = name

    End Sub

    Public Property name As String
        Set(value As String)
            myname = value
        End Set
        Get
            Return myname
        End Get
    End Property
    Public Property Loadcases As List(Of factoredcase)
        Set(value As List(Of factoredcase))
            casecomb = value
        End Set
        Get
            Return casecomb
        End Get
    End Property
End Class
<Serializable()>
Public Class EnvelopeList

    Inherits BindingList(Of Envelope)
End Class


<Serializable()>
Public Class ComboEntry
    Private mycase As New LoadCase
    Private myFactor As Single

    Sub New()
    End Sub
    Sub New(acase As LoadCase, afactor As Single)
        mycase = acase
        myFactor = afactor
    End Sub
    Property Loadcase As LoadCase
        Set(value As LoadCase)
            mycase = value
        End Set
        Get
            Return mycase
        End Get
    End Property
    Property Factor As Single
        Set(value As Single)
            myFactor = value
        End Set
        Get
            Return myFactor
        End Get
    End Property
    ''' <summary>
    ''' Reads and writes the wrapped load case's name, so renaming an entry renames the shared case.
    ''' </summary>
    Property Name As String
        Set(value As String)
            mycase.Name = value
        End Set
        Get
            Return mycase.Name
        End Get
    End Property

End Class
End Namespace
