Namespace designobjects

    ''' <summary>
    ''' One beam record of $BDD$: read by Import, its sections designed by the Solve routines and
    ''' written back to $BDDR$ by Export. Lengths in mm, stresses in N/mm².
    ''' </summary>
    Public Class DesignBeam
        Public BeamName As String
        Public Breadth As Double
        Public Depth As Double
        Public Sections As New List(Of designsection)
    End Class

    ''' <summary>
    ''' One design region of a beam: its input from $BDD$ and the areas and error codes the Solve
    ''' routines leave in it.
    ''' </summary>
    Public Class designsection
        Public SectionName As String
        Public CoverBot As Double
        Public CoverTop As Double
        Public SinglyRFdBool As Boolean
        Public IsForcedDouble As Boolean
        Public IsEnvelope As Boolean
        Public Istopp As Boolean
        Public Alpha As Double
        Public Econcrete As Double
        Public Esteel As Double
        Public Fyield As Double
        Public Fyieldstirrups As Double
        Public fcu As Double
        Public Moment As Double
        Public Moment1 As Double
        Public Shear As Double
        Public Torsion As Double
        Public ErrorFlexure As Integer
        Public ErrorShear As Integer
        Public ErrorTorsion As Integer
        Public TopSteelAreaMajor As Double
        Public BotSteelAreaMajor As Double
        Public ShearReinf As Double
        Public TorsionStirReinf As Double
        Public TorsionLongReinf As Double
    End Class

End Namespace
