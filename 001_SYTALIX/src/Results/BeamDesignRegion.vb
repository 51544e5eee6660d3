' A design region is a stretch of beam between two breaks, with a section point placed along the
' straight line joining them. From that point it finds the matching analysis element in the shared
' beam plot. It then reads that element's end results for the chosen moment, shear and torsion
' load cases. It also totals the reinforcement area provided by the assigned layers, stirrups and
' longitudinal bars, and compares each total with a required area set from outside to give "Safe"
' or "UnSafe" tags. All lookups go through MultipleFormsAccess.childform, so that form's case
' list, default material and beam plot must exist before a region is built or queried.
Namespace Results
<Serializable()>
Public Class BeamDesignRegion

#Region "attributes"
    ''' <summary>
    ''' Section point in the same plane as the break coordinates. The constructor, the StartBreak
    ''' and EndBreak setters and the two length setters all move it.
    ''' </summary>
    Dim SecPoint As PointF
    ''' <summary>
    ''' Overwritten by every read of AbsoluteLength, so it only mirrors the last computed value.
    ''' </summary>
    Dim LAbs As Double = 0.0
    Dim LRel As Double = 0.0
    Dim RegStartBreak As BeamBreak
    Dim RegEndBreak As BeamBreak
    Dim RegName As String
    ''' <summary>
    ''' Required areas are stored here by the BendingRFT, ShearRFT and TorsionRFT setters and read
    ''' back by the Safe/UnSafe tags.
    ''' </summary>
    Dim BeamRFTBendingTop As Double = 0.0
    Dim BeamRFTBendingBottom As Double = 0.0
    Dim BeamRFTShear As Double = 0.0
    Dim BeamRFTTorsion As Double = 0.0
    Dim BeamRFTTorsionL As Double = 0.0
    Dim ForceDouble As Boolean = False
    Dim Alpha1 As Double = 0.2 '0.2 tang, 0.4 doppiamente rfd
    Dim DoubleCover As Double = 0.025
    ''' <summary>
    ''' These initializers run when the object is created, so the child form must already have a
    ''' default material and at least one load case.
    ''' </summary>
    Dim myMaterial As DesignMaterial = MultipleFormsAccess.childform.DefaultMaterial
    Dim myCover As Double = 0.025
    Dim CoverR As Double = 0.025
    Dim CoverL As Double = 0.025
    Dim myMLoadcase As LoadCase = MultipleFormsAccess.childform.Cases(0)
    Dim mySLoadcase As LoadCase = MultipleFormsAccess.childform.Cases(0)
    Dim myTLoadcase As LoadCase = MultipleFormsAccess.childform.Cases(0)
    ''' <summary>
    ''' The error flag and message are plain storage exposed through HasError and ErrMsgMajor;
    ''' nothing in this class reads them.
    ''' </summary>
    Dim IsError As Boolean = True
    Dim ErrorMessage As String = "No errors."
    Dim IsSinglyRFd As Boolean
    Dim myCell As Integer = 0
    ''' <summary>
    ''' Holds the last element found by DesignBeamElement; if a later search finds no match, the old
    ''' value is returned again.
    ''' </summary>
    Dim myBeamElement As Integer = 0

#End Region

#Region "Design Region"
    '!!!!! CACHE delle condizioni di carico
    Public LCindexMoment As Integer = 0
    ''' <summary>
    ''' Positions in the child form's case list, written by the LC setters; a case not in the list
    ''' is stored as -1.
    ''' </summary>
    Public LCindexShear As Integer = 0
    Public LCindexTorsion As Integer = 0

    ''' <summary>
    ''' Last values produced by the Moment, Shear and Torsion getters; each read recomputes them.
    ''' </summary>
    Dim DesignMoment As Double
    Dim DesignShear As Double
    Dim DesignTorsion As Double

    ''' <summary>
    ''' Result component 3 is read at both ends of the design element for the moment case. The end
    ''' with the larger absolute value wins and its signed value is returned. For example, From =
    ''' -12 and To = 8 return -12, and a tie returns the To value.
    ''' </summary>
    ReadOnly Property Moment As Double
        Get
            Dim Mi, Mj As Double
            ' LCMoment already maps a bad stored index to the first case; this guard covers
            ' IndexOf returning -1 for a case missing from the list.
            Dim Index As Integer = MultipleFormsAccess.childform.Cases.IndexOf(LCMoment)
            If Index < 0 Then Index = 0
            ' DesignBeamElement is 1-based, hence the -1, and every reference to it repeats the
            ' whole element search.
            Mi = Math.Abs(MultipleFormsAccess.childform.myBeamsPlot.Elements(Me.DesignBeamElement - 1).FromResult(3, Index))
            Mj = Math.Abs(MultipleFormsAccess.childform.myBeamsPlot.Elements(Me.DesignBeamElement - 1).ToResult(3, Index))

            If Mi > Math.Abs(Mj) Then
                DesignMoment = MultipleFormsAccess.childform.myBeamsPlot.Elements(Me.DesignBeamElement - 1).FromResult(3, Index)
            ElseIf Mi <= Math.Abs(Mj) Then
                DesignMoment = MultipleFormsAccess.childform.myBeamsPlot.Elements(Me.DesignBeamElement - 1).ToResult(3, Index)
            End If

            Return DesignMoment
        End Get
    End Property
    ''' <summary>
    ''' Same end selection as Moment, using result component 5 and the shear case.
    ''' </summary>
    ReadOnly Property Shear As Double
        Get
            Dim Vi, Vj As Double
            Dim Index As Integer = MultipleFormsAccess.childform.Cases.IndexOf(LCShear)
            If Index < 0 Then Index = 0
            Vi = Math.Abs(MultipleFormsAccess.childform.myBeamsPlot.Elements(Me.DesignBeamElement - 1).FromResult(5, Index))
            Vj = Math.Abs(MultipleFormsAccess.childform.myBeamsPlot.Elements(Me.DesignBeamElement - 1).ToResult(5, Index))
            If Vi > Math.Abs(Vj) Then
                DesignShear = MultipleFormsAccess.childform.myBeamsPlot.Elements(Me.DesignBeamElement - 1).FromResult(5, Index)
            ElseIf Math.Abs(Vi) <= Math.Abs(Vj) Then
                DesignShear = MultipleFormsAccess.childform.myBeamsPlot.Elements(Me.DesignBeamElement - 1).ToResult(5, Index)
            End If
            Return DesignShear
        End Get
    End Property
    ''' <summary>
    ''' Same end selection as Moment, using result component 4 and the torsion case.
    ''' </summary>
    ReadOnly Property Torsion As Double
        Get
            Dim Ti, Tj As Double
            Dim Index As Integer = MultipleFormsAccess.childform.Cases.IndexOf(LCTorsion)
            If Index < 0 Then Index = 0
            Ti = Math.Abs(MultipleFormsAccess.childform.myBeamsPlot.Elements(Me.DesignBeamElement - 1).FromResult(4, Index))
            Tj = Math.Abs(MultipleFormsAccess.childform.myBeamsPlot.Elements(Me.DesignBeamElement - 1).ToResult(4, Index))
            If Ti > Math.Abs(Tj) Then
                DesignTorsion = MultipleFormsAccess.childform.myBeamsPlot.Elements(Me.DesignBeamElement - 1).FromResult(4, Index)
            ElseIf Math.Abs(Ti) <= Math.Abs(Tj) Then
                DesignTorsion = MultipleFormsAccess.childform.myBeamsPlot.Elements(Me.DesignBeamElement - 1).ToResult(4, Index)
            End If
            Return DesignTorsion
        End Get
    End Property

    Property DesignCell As Integer
        Get
            Return myCell
        End Get
        Set(value As Integer)
            myCell = value
        End Set
    End Property

    ''' <summary>
    ''' Elements are scanned in list order and the first one passing two tests is taken, returned as
    ''' a 1-based index. Both tests use a tolerance of 15% of the region length. The first test
    ''' asks, per axis, whether the section point lies within the element's extent from its
    ''' FromNode, on either side. The second asks whether the cross product of FromNode-to-point and
    ''' FromNode-to-ToNode is within tolerance, meaning the point is near collinear. Example: region
    ''' (0,0)-(10,0), tolerance 1.5, point (3,0), element (0,0)-(5,0). The x test gives 3-5 = -2
    ''' &lt; 1.5, and both products are 0, so it matches.
    ''' </summary>
    ReadOnly Property DesignBeamElement As Integer
        Get
            Dim BeamLen As Double = Math.Sqrt((Me.RegEndBreak.BreakPtX - Me.RegStartBreak.BreakPtX) ^ 2 + (Me.RegEndBreak.BreakPtY - Me.RegStartBreak.BreakPtY) ^ 2)
            For Each bE In MultipleFormsAccess.childform.myBeamsPlot.Elements
                If Math.Abs(bE.FromNode.x - Me.SecPoint.X) - Math.Abs(bE.FromNode.x - bE.ToNode.x) < (0.15 * BeamLen) And Math.Abs(bE.FromNode.y - Me.SecPoint.Y) - Math.Abs(bE.FromNode.y - bE.ToNode.y) < (0.15 * BeamLen) Then
                    Dim EqExp1 As Double = ((bE.FromNode.y - Me.SecPoint.Y) * (bE.FromNode.x - bE.ToNode.x))
                    Dim EqExp2 As Double = ((bE.FromNode.y - bE.ToNode.y) * (bE.FromNode.x - Me.SecPoint.X))
                    If Math.Abs(EqExp1 - EqExp2) < (0.15 * BeamLen) Or EqExp1 = EqExp2 Then
                        myBeamElement = MultipleFormsAccess.childform.myBeamsPlot.Elements.IndexOf(bE) + 1
                        Exit For
                    End If
                End If
            Next
            Return myBeamElement
        End Get
    End Property

    ''' <summary>
    ''' The Actual* getters loop over these lists directly, so each list must be assigned before the
    ''' totals or tags are read.
    ''' </summary>
    Dim layers As List(Of ReinforcementLayer)
    Property ReinforcementLayers As List(Of ReinforcementLayer)
        Get
            Return layers
        End Get
        Set(value As List(Of ReinforcementLayer))
            layers = value
        End Set
    End Property
    Dim stirrupList As List(Of Stirrup)
    Property Stirrups As List(Of Stirrup)
        Get
            Return stirrupList
        End Get
        Set(value As List(Of Stirrup))
            stirrupList = value
        End Set
    End Property
    Dim LongBar As List(Of LongitudinalBar)
    Property LongBars As List(Of LongitudinalBar)
        Get
            Return LongBar
        End Get
        Set(value As List(Of LongitudinalBar))
            LongBar = value
        End Set
    End Property
    Dim bendingBottomSafe As String
    ''' <summary>
    ''' Compares with a strict greater-than, so a provided area exactly equal to the required one
    ''' reads "UnSafe". The result is also cached in bendingBottomSafe.
    ''' </summary>
    ReadOnly Property BendingBottomTag As String
        Get
            Dim Checkresult As String = "UnSafe"
            Dim BottomRftBend = Me.BeamRFTBendingBottom
            Dim BottomAsBend = Me.ActualBendingBottom
            Select Case BottomAsBend
                Case > BottomRftBend
                    Checkresult = "Safe"
            End Select
            bendingBottomSafe = Checkresult
            Return bendingBottomSafe
        End Get
    End Property
    Dim bendingTopSafe As String
    ''' <summary>
    ''' Same strict comparison as the bottom tag, using the top layers against the top requirement.
    ''' </summary>
    ReadOnly Property BendingTopTag As String
        Get
            Dim Checkresult As String = "UnSafe"
            Dim TopRftBend = Me.BeamRFTBendingTop
            Dim TopAsBend = Me.ActualBendingTop
            Select Case TopAsBend
                Case > TopRftBend
                    Checkresult = "Safe"
            End Select
            bendingTopSafe = Checkresult
            Return bendingTopSafe
        End Get
    End Property
    Dim StirrupSafe As String
    ''' <summary>
    ''' Compares stirrup area per unit length with the shear and torsion requirements added
    ''' together, which is the same sum StirrupAreaRequired gives.
    ''' </summary>
    ReadOnly Property StirrupTag As String
        Get
            Dim Checkresult As String = "UnSafe"
            Dim AsRftStirrupTot = Me.BeamRFTShear + Me.BeamRFTTorsion
            Dim AsStirrupTot = Me.ActualStirrup
            Select Case AsStirrupTot
                Case > AsRftStirrupTot
                    Checkresult = "Safe"
            End Select
            StirrupSafe = Checkresult
            Return StirrupSafe
        End Get
    End Property
    Dim LongBarsSafe As String
    ''' <summary>
    ''' Only the torsional longitudinal requirement is checked here.
    ''' </summary>
    ReadOnly Property LongBarsTag As String
        Get
            Dim Checkresult As String = "UnSafe"
            Dim AsRftMostAsce = Me.BeamRFTTorsionL
            Dim ActualTotalAsAsce = Me.ActualLongBars
            Select Case ActualTotalAsAsce
                Case > AsRftMostAsce
                    Checkresult = "Safe"
            End Select
            LongBarsSafe = Checkresult
            Return LongBarsSafe
        End Get
    End Property
    ''' <summary>
    ''' Sums n·π·d²/4 over bottom layers, in the squared units of BarDiameter. Example: 3 bars of
    ''' 0.016 give 3·π·0.000256/4 ≈ 0.000603.
    ''' </summary>
    ReadOnly Property ActualBendingBottom As Double
        Get
            Dim AsBottom As Double = 0.0
            For Each layer In layers
                If layer.IsBottomLayer Then
                    AsBottom += layer.NoOfBars * Math.PI * layer.BarDiameter ^ 2 / 4
                End If
            Next
            Return AsBottom
        End Get
    End Property
    ''' <summary>
    ''' Every layer not flagged as bottom counts as top.
    ''' </summary>
    ReadOnly Property ActualBendingTop As Double
        Get
            Dim AsTop As Double = 0.0
            For Each layer In layers
                If layer.IsBottomLayer = False Then
                    AsTop = AsTop + layer.NoOfBars * Math.PI * layer.BarDiameter ^ 2 / 4
                End If
            Next
            Return AsTop
        End Get
    End Property
    ''' <summary>
    ''' Each stirrup item contributes legs divided by spacing times one bar area, which is area per
    ''' unit length. Example: 2 legs of 0.008 at spacing 0.2 give 10·5.03e-5 ≈ 5.03e-4.
    ''' </summary>
    ReadOnly Property ActualStirrup As Double
        Get
            Dim AsStirrup As Double = 0.0
            For Each stirrupItem In Stirrups
                AsStirrup += (1 / stirrupItem.BarSpacing * stirrupItem.NoOfLegs) * Math.PI * stirrupItem.BarDiameter ^ 2 / 4
            Next
            Return AsStirrup
        End Get
    End Property
    ''' <summary>
    ''' Each list item counts as a single bar of its diameter; no bar count is applied.
    ''' </summary>
    ReadOnly Property ActualLongBars As Double
        Get
            Dim AsLong As Double = 0.0
            For Each longBarItem In LongBars
                AsLong += Math.PI * longBarItem.BarDiameter ^ 2 / 4
            Next
            Return AsLong
        End Get
    End Property
    ''' <summary>
    ''' Simply the negation of IsSinglyRFT; nothing else decides it.
    ''' </summary>
    ReadOnly Property CanForceDouble As Boolean
        Get
            Return Not IsSinglyRFd
        End Get
    End Property
    Property IsForcedDouble As Boolean
        Get
            Return ForceDouble
        End Get
        Set(value As Boolean)
            ForceDouble = value
        End Set
    End Property
    ''' <summary>
    ''' Values above 0.4 raise a message box but are still stored.
    ''' </summary>
    Property Alpha As Double
        Get
            Return Alpha1
        End Get
        Set(value As Double)
            If value > 0.4 Then
                MsgBox("The maximum value of alpha is 0.4")
            End If
            Alpha1 = value
        End Set
    End Property
    Property HasError As Boolean
        Get
            Return IsError
        End Get
        Set(value As Boolean)
            IsError = value
        End Set
    End Property
    Property ErrMsgMajor As String
        Get
            Return ErrorMessage
        End Get
        Set(value As String)
            ErrorMessage = value
        End Set
    End Property
    ' The case at a stored index; an index outside the case list gives the first case.
    Private Function CaseOrFirst(ByVal index As Integer) As LoadCase
        If index < 0 OrElse index >= MultipleFormsAccess.childform.Cases.Count Then index = 0
        Return MultipleFormsAccess.childform.Cases(index)
    End Function

    ''' <summary>
    ''' The getter re-resolves the case from LCindexMoment on each read, so the returned case
    ''' follows the stored index rather than the object last assigned.
    ''' </summary>
    Property LCMoment As LoadCase
        Get
            myMLoadcase = CaseOrFirst(Me.LCindexMoment)
            Return myMLoadcase
        End Get
        Set(value As LoadCase)
            ' A case not in the list stores -1, and CaseOrFirst later turns that into the first
            ' case.
            Me.LCindexMoment = MultipleFormsAccess.childform.Cases.IndexOf(value)
            myMLoadcase = value
        End Set
    End Property
    Property LCShear As LoadCase
        Get
            mySLoadcase = CaseOrFirst(Me.LCindexShear)
            Return mySLoadcase
        End Get
        Set(value As LoadCase)
            Me.LCindexShear = MultipleFormsAccess.childform.Cases.IndexOf(value)
            mySLoadcase = value
        End Set
    End Property
    Property LCTorsion As LoadCase
        Get
            myTLoadcase = CaseOrFirst(Me.LCindexTorsion)
            Return myTLoadcase
        End Get
        Set(value As LoadCase)
            Me.LCindexTorsion = MultipleFormsAccess.childform.Cases.IndexOf(value)
            myTLoadcase = value
        End Set
    End Property

    Property Cover As Double
        Get
            Return myCover
        End Get
        Set(value As Double)
            myCover = value
        End Set
    End Property
    Property CoverLeft As Double
        Get
            Return CoverL
        End Get
        Set(value As Double)
            CoverL = value
        End Set
    End Property

    Property CoverRight As Double
        Get
            Return CoverR
        End Get
        Set(value As Double)
            CoverR = value
        End Set
    End Property

    Property Material As DesignMaterial
        Get
            Return myMaterial
        End Get
        Set(value As DesignMaterial)
            myMaterial = value
        End Set
    End Property
    Property CoverD As Double
        Get
            Return DoubleCover
        End Get
        Set(value As Double)
            DoubleCover = value
        End Set
    End Property
    Property IsSinglyRFT As Boolean
        Get
            Return IsSinglyRFd
        End Get
        Set(value As Boolean)
            IsSinglyRFd = value
        End Set
    End Property
    ''' <summary>
    ''' When abs is True, L is a distance from the start break and is divided by the break-to-break
    ''' length; otherwise L is already a fraction. Example: breaks (0,0) and (4,3) give length 5, so
    ''' L = 2.5 with abs gives fraction 0.5 and point (2, 1.5). The fraction is not clamped, so
    ''' values outside 0..1 place the point beyond the breaks.
    ''' </summary>
    Sub New(ByVal Name As String, ByVal startbreak As BeamBreak, ByVal endbreak As BeamBreak, ByVal L As Double, ByVal abs As Boolean)

        RegName = Name
        RegStartBreak = startbreak
        RegEndBreak = endbreak
        Dim BeamLen As Double = Math.Sqrt((Me.RegEndBreak.BreakPtX - Me.RegStartBreak.BreakPtX) ^ 2 + (Me.RegEndBreak.BreakPtY - Me.RegStartBreak.BreakPtY) ^ 2)
        Select Case abs
            Case True
                Dim relLen As Double = L / BeamLen
                SecPoint.X = RegStartBreak.BreakPtX + relLen * (RegEndBreak.BreakPtX - RegStartBreak.BreakPtX)
                SecPoint.Y = RegStartBreak.BreakPtY + relLen * (RegEndBreak.BreakPtY - RegStartBreak.BreakPtY)
            Case False
                Dim relLen As Double = L
                SecPoint.X = RegStartBreak.BreakPtX + relLen * (RegEndBreak.BreakPtX - RegStartBreak.BreakPtX)
                SecPoint.Y = RegStartBreak.BreakPtY + relLen * (RegEndBreak.BreakPtY - RegStartBreak.BreakPtY)
        End Select
    End Sub
    Property Name As String
        Get
            Return RegName
        End Get
        Set(value As String)
            RegName = value
        End Set
    End Property
    ''' <summary>
    ''' Reads through the StartBreak property, so a start break must be set.
    ''' </summary>
    ReadOnly Property StartName As String
        Get
            Return StartBreak.Name
        End Get
    End Property
    ReadOnly Property EndName As String
        Get
            Return EndBreak.Name
        End Get
    End Property
    ''' <summary>
    ''' Setting a new start break moves the section point onto it, dropping the earlier position.
    ''' </summary>
    Property StartBreak As BeamBreak
        Get
            Return RegStartBreak
        End Get
        Set(value As BeamBreak)
            RegStartBreak = value
            SecPoint.X = StartBreak.BreakPtX
            SecPoint.Y = StartBreak.BreakPtY
        End Set
    End Property
    Property SectionPoint As PointF
        Get
            Return SecPoint
        End Get
        Set(value As PointF)
            SecPoint = value
        End Set
    End Property
    ''' <summary>
    ''' The getter returns the unsigned straight-line distance from the start break to the section
    ''' point. The setter converts its value to a fraction of the break-to-break length and places
    ''' the point along the start-to-end line.
    ''' </summary>
    Property AbsoluteLength As Double
        Get
            LAbs = Math.Sqrt((SecPoint.X - RegStartBreak.BreakPtX) ^ 2 + (SecPoint.Y - RegStartBreak.BreakPtY) ^ 2)
            Return LAbs
        End Get
        Set(value As Double)
            Dim BeamLen As Double = Math.Sqrt((Me.RegEndBreak.BreakPtX - Me.RegStartBreak.BreakPtX) ^ 2 + (Me.RegEndBreak.BreakPtY - Me.RegStartBreak.BreakPtY) ^ 2)
            Dim relLen As Double = value / BeamLen
            Me.SecPoint.X = RegStartBreak.BreakPtX + relLen * (RegEndBreak.BreakPtX - RegStartBreak.BreakPtX)
            Me.SecPoint.Y = RegStartBreak.BreakPtY + relLen * (RegEndBreak.BreakPtY - RegStartBreak.BreakPtY)
            LAbs = value
        End Set
    End Property
    ''' <summary>
    ''' The getter divides the start-to-point distance by the break-to-break length; despite its
    ''' name, the local BeamLen holds the first of these. Because distances are unsigned, a point
    ''' before the start still reads as positive. The setter uses the value directly as the
    ''' fraction.
    ''' </summary>
    Property RelativeLength As Double
        Get
            Dim BeamLen As Double = Math.Sqrt((Me.SecPoint.X - RegStartBreak.BreakPtX) ^ 2 + (Me.SecPoint.Y - RegStartBreak.BreakPtY) ^ 2)
            Dim L As Double = Math.Sqrt((Me.RegEndBreak.BreakPtX - Me.RegStartBreak.BreakPtX) ^ 2 + (Me.RegEndBreak.BreakPtY - Me.RegStartBreak.BreakPtY) ^ 2)
            LRel = BeamLen / L
            Return LRel
        End Get
        Set(value As Double)
            Dim relLen As Double = value
            Me.SecPoint.X = RegStartBreak.BreakPtX + relLen * (RegEndBreak.BreakPtX - RegStartBreak.BreakPtX)
            Me.SecPoint.Y = RegStartBreak.BreakPtY + relLen * (RegEndBreak.BreakPtY - RegStartBreak.BreakPtY)
            LRel = value
        End Set
    End Property
    ''' <summary>
    ''' The section point is reset to the current start break before the end break is replaced.
    ''' </summary>
    Property EndBreak As BeamBreak
        Get
            Return RegEndBreak
        End Get
        Set(value As BeamBreak)
            SecPoint.X = StartBreak.BreakPtX
            SecPoint.Y = StartBreak.BreakPtY
            RegEndBreak = value
        End Set
    End Property
    Property BendingRFTTop As Double
        Get
            Return BeamRFTBendingTop
        End Get
        Set(value As Double)
            BeamRFTBendingTop = value
        End Set
    End Property
    Property BendingRFTBottom As Double
        Get
            Return BeamRFTBendingBottom
        End Get
        Set(value As Double)
            BeamRFTBendingBottom = value
        End Set
    End Property
    Property ShearRFT As Double
        Get
            Return BeamRFTShear
        End Get
        Set(value As Double)
            BeamRFTShear = value
        End Set
    End Property
    Property TorsionRFTStirrup As Double
        Get
            Return BeamRFTTorsion
        End Get
        Set(value As Double)
            BeamRFTTorsion = value
        End Set
    End Property
    ''' <summary>
    ''' The same shear plus torsion sum that StirrupTag tests against.
    ''' </summary>
    ReadOnly Property StirrupAreaRequired As Double
        Get
            Return Me.ShearRFT + Me.TorsionRFTStirrup
        End Get
    End Property
    ''' <summary>
    ''' The requirement LongBarsTag compares with ActualLongBars.
    ''' </summary>
    Property TorsionRFTLong As Double
        Get
            Return BeamRFTTorsionL
        End Get
        Set(value As Double)
            BeamRFTTorsionL = value
        End Set
    End Property
#End Region

End Class
End Namespace
