Namespace Results
''' <summary>
'''@enumName SolStatus
'''@code non_gui
'''@namespace SYTALIX.Results
'''@desc Solution Status: To be solved or solved.
'''@date August 29th 2013
'''</summary>
Public Enum SolStatus
    ''' <summary>
    ''' Solved is 0, so an unassigned SolStatus variable reads as Solved.
    ''' </summary>
    Solved
    ToBeSolved
End Enum

End Namespace
