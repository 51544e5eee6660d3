''' <summary>
''' Holds state shared across forms: the parent and child form references, line-ending and tab
''' constants, two-dimensional data arrays, and point and path counters.
''' </summary>
Module MultipleFormsAccess
    Friend childform As Geometry
    ''' <summary>
    ''' Set to the default Parent form instance when the module is first initialized.
    ''' </summary>
    Friend theparentform As Parent = My.Forms.Parent

    Friend childForms As New ArrayList


    Public Const EndofLine = ControlChars.CrLf
    Public Const TABcharacter = ControlChars.Tab
    ''' <summary>
    ''' These arrays are declared without bounds, so each stays Nothing until a ReDim sizes it.
    ''' </summary>
    Public AllDataArray(,) As Single

    Public InfoArray(,) As String
    Public GuideArray(,) As Integer
    Public ValArray(,) As Single
    Public totalPTno As Integer = 0
    Public totalPathsNo As Integer = 0
    Public CurrentPathNo As Integer = 0
    Public DrawPathsFlag As Boolean

End Module
