Imports System.ComponentModel

Namespace Results

    ''' <summary>
    ''' This class is used to create a design code with parameters.<p></p>
    ''' </summary>
    ''' <remarks></remarks>
    <Serializable()> _
    Public Class DesignCode
        Inherits CodeParameter

        ''' <summary>
        ''' Inherits CodeParameter, so a design code also carries its own PARAMName, PARAMDesc and
        ''' paramVAL apart from its parameter list. It has no parameterless constructor, so
        ''' DesignCodeList cannot create items through BindingList.AddNew.
        ''' </summary>
        Private DesignCodeID As String
        Private DesignCodeName As String
        ''' <summary>
        ''' Counts only calls to AddParameter. NParams reads myParameters.Count instead, so that
        ''' count stays right when the list is edited or replaced through myParams.
        ''' </summary>
        Private NoOfParams As Integer = 0
        Private myParameters As New List(Of CodeParameter)
        ''' <summary>
        ''' A parameter is created with its value, name and description. The parameter is added to the design code collection of parameters.
        ''' </summary>
        ''' <param name="CodeParameterName"></param>
        ''' <param name="CodeParameterDescription"></param>
        ''' <param name="CodeParameterValue"></param>
        ''' <remarks></remarks>
        Public Sub AddParameter(ByVal CodeParameterName As String, ByVal CodeParameterDescription As String, ByVal CodeParameterValue As Double)
            ' Every call appends a new parameter; an existing name is not replaced.
            Dim mycodeparam As New CodeParameter
            mycodeparam.PARAMName = CodeParameterName
            mycodeparam.PARAMDesc = CodeParameterDescription
            mycodeparam.paramVAL = CodeParameterValue

            myParameters.Add(mycodeparam)
            NoOfParams += 1
        End Sub
        ''' <summary>
        ''' A design code ID is provided with its corresponding name. Other properties such as code parameters can be later modified.
        ''' </summary>
        ''' <param name="DesignCodeName"></param>
        ''' <param name="DesignCodeID"></param>
        ''' <remarks></remarks>
        Public Sub New(ByVal DesignCodeName As String, ByVal DesignCodeID As String)

            Me.DesignCodeName = DesignCodeName
            Me.DesignCodeID = DesignCodeID
        End Sub
        ''' <summary>
        ''' Design Code ID
        ''' </summary>
        ''' <remarks></remarks>
        Public Property ID() As String
            Get
                Return DesignCodeID
            End Get

            Set(ByVal value As String)
                Me.DesignCodeID = value
            End Set
        End Property
        ReadOnly Property NParams As Integer
            Get
                Return myParameters.Count
            End Get
        End Property
        ''' <summary>
        ''' Name of the design code, for instance: Greek National Annex 2010
        ''' </summary>
        ''' <remarks></remarks>
        Public Property Name() As String
            Get
                Return DesignCodeName
            End Get

            Set(ByVal value As String)
                Me.DesignCodeName = value
            End Set
        End Property


        ''' <summary>
        ''' Returns the live list; the setter swaps in another list without copying.
        ''' </summary>
        Property myParams() As List(Of CodeParameter)

            Get
                Return myParameters

            End Get
            Set(ByVal value As List(Of CodeParameter))
                myParameters = value
            End Set

        End Property
    End Class


    ''' <summary>
    ''' This class is used to store design codes.
    ''' </summary>
    ''' <remarks></remarks>
    <Serializable()> _
    Public Class DesignCodeList
        Inherits BindingList(Of DesignCode)
    End Class
End Namespace
