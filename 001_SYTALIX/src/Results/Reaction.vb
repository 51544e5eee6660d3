Namespace Results
''' <summary>
'''@enumName Reaction
'''@code non_gui
'''@namespace SYTALIX.Results
'''@desc result case definition for foundation
'''@date Januar 2012
'''</summary>
Public Enum Reaction
    ''' <summary>
    ''' Implicit values run 0 to 5; moving one member renumbers every member after it.
    ''' </summary>
    Mxx
    Myy
    FZ
    Mxxt ' ?: = Korrigierte Bodenpressung aus Sekunärspannung

    Myyt 'Engineering issue/bug. Looking at the sign convention in sol103 the order should rather be Myyt, Mxxt
    FZt
End Enum
End Namespace
