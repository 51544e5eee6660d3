''' <summary>
''' One slab record of $SDD$: read by Import, designed by the Solve routines and written back by
''' Export. Areas are per metre run, in mm².
''' </summary>
Public Class DesignSlab
    Public Name As String
    Public Thickness As Double
    Public Cover As Double
    Public CoverTop As Double
    Public CoverBottom As Double
    Public dm As Double
    Public SinglyRFdBool As Boolean
    Public IsForcedDouble As Boolean
    Public AlphaMajor As Double
    Public AlphaMinor As Double
    Public Istopp As Boolean
    Public Econcrete As Double
    Public Esteel As Double
    Public Fyield As Double
    Public fcu As Double
    Public mx As Double
    Public myy As Double
    Public mx2 As Double
    Public myy2 As Double
    Public ErrorMaj As Integer
    Public ErrorMin As Integer
    Public TopSteelAreaMajor As Double
    Public BotSteelAreaMajor As Double
    Public TopSteelAreaMinor As Double
    Public BotSteelAreaMinor As Double
End Class
