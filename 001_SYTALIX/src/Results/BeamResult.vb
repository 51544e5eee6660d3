Option Strict On

Namespace Results
''' <summary>
'''@enumName BeamResult
'''@code non_gui
'''@namespace SYTALIX.Results
'''@funcid in Local coordinates
'''@desc result case definition for beam on top node
'''@date August 2013
'''</summary>
Public Enum BeamResult
    ''' <summary>
    ''' Implicit values run 0 to 5, so reordering changes every stored integer.
    ''' </summary>
    RxL
    RyL
    UzL
    MbendingL
    MtorsionL
    FshearL
End Enum
End Namespace
