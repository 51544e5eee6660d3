Namespace Results

    ''' <summary>
    ''' Parameters include the following key info:
    '''Any specific parameter important to the design code, for instance:<p></p>
    '''Verfified by ID/Country/Name (name of person who is responsible for the code)/Code Revision (e.g. ID 1.1.12, where first digit is the year, second is the month, and the last one is the number of revisions performed during the month)<p></p>
    '''Partial safety factors<p></p>
    '''Allowable ultimate stresses<p></p>
    '''Allowable deflctions<p></p>
    '''Loadcombination pattern
    ''' </summary>
    ''' <remarks>This object does not include the units specific to the code (most of the code rules are independent to the unit system used)</remarks>
    <Serializable()> _
    Public Class CodeParameter

        ''' <summary>
        ''' One named value of a design code. Nothing here checks names, so two parameters may share
        ''' a name. The value stays 0 until it is set, and it is held as a Double, so counts or
        ''' flags must be stored as numbers too.
        ''' </summary>
        Private CodeParameterName As String
        Private CodeParameterDescription As String
        Private CodeParameterValue As Double

        Public Property PARAMName() As String
            Get
                Return CodeParameterName
            End Get

            Set(ByVal value As String)
                Me.CodeParameterName = value
            End Set
        End Property
        Public Property PARAMDesc() As String
            Get
                Return CodeParameterDescription
            End Get

            Set(ByVal value As String)
                Me.CodeParameterDescription = value
            End Set
        End Property

        Public Property paramVAL() As Double
            Get
                Return CodeParameterValue
            End Get

            Set(ByVal value As Double)
                Me.CodeParameterValue = value
            End Set
        End Property

    End Class

End Namespace
