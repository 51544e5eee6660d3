Option Strict On

Namespace Results
''' <summary>
'''@interfaceName IRotate
'''@code non_gui
'''@namespace SYTALIX.Results
'''@date September 2013
'''</summary>
Public Interface IRotate
    ''' <summary>
    ''' Theta is an Integer, so angles are whole numbers only.
    ''' </summary>
    Property Theta As Integer
End Interface
End Namespace
