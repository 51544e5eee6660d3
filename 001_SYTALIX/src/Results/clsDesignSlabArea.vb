' Describes a slab design area built from a contour, from a single reference strip, or from a
' strip with a list of strips. It holds the design settings and results attached to that area:
' material, load case or envelope, the result components for the major and minor directions, bar
' diameters and required bar counts. The default material and Cases(0) are read from
' MultipleFormsAccess.childform when each instance is created, so that form and its first case
' must exist beforehand. Setting Width on a strip-based area recomputes the four corners of each
' DesignSlab in myDesignSlabs from the strip geometry and the breaks list. DesignSlabResult
' returns the contour's or the strip's result points, depending on the contour flag.
Namespace Results
    <Serializable()> Public Class DesignSlabArea

        Private myName As String
        Private DesignSlabs As List(Of DesignSlab)
        Private nDesignSlab As Integer
        Private DesSlabRes As Result
        Private myContour As Contour
        Private IsContourBased As Boolean
        Private myStrip As Strip
        Private DefStripList As List(Of Strip)
        Dim DesParamMajor, DesParamMinor As Integer
        Dim DesParamIDMajor As SmartPoint.AResult = SmartPoint.AResult.Mxx, DesParamIDMinor As SmartPoint.AResult = SmartPoint.AResult.Myy
        Dim brklist As List(Of PointF)
        ''' <summary>
        ''' Field initialisers run in every constructor, so each new area captures the current
        ''' default material and first load case. Later reassigning DefaultMaterial does not change
        ''' areas that already exist.
        ''' </summary>
        Dim myMaterial As DesignMaterial = MultipleFormsAccess.childform.DefaultMaterial
        Dim IsEnabled As Boolean = True
        ''' <summary>
        ''' This stored case is only a starting value, because the LC getter replaces it from Cases
        ''' at LCindex on each read.
        ''' </summary>
        Dim myLoadcase As LoadCase = MultipleFormsAccess.childform.Cases(0)
        Dim myEnvelope As Envelope
        Dim EnvDesign As Boolean = False
        ''' <summary>
        ''' Position of the load case in childform.Cases; the LC property reads and writes through
        ''' this index rather than through the stored object.
        ''' </summary>
        Public LCindex As Integer = 0
        Dim areaW As Double = 0
        ''' <summary>
        ''' Bar diameters start at 0.01, and the required bar counts below start at 0 until a design
        ''' writes them.
        ''' </summary>
        Dim PhiTopMajor As Double = 0.01
        Dim PhiTopMinor As Double = 0.01
        Dim PhiBotMajor As Double = 0.01
        Dim PhiBotMinor As Double = 0.01
        Dim NReqTopMajor As Double
        Dim NReqTopMinor As Double
        Dim NReqBotMajor As Double
        Dim NReqBotMinor As Double
        Dim Isbasic As Boolean = False

        Public Property MMajorP() As String
            Get
                Return BM1
            End Get
            Set(value As String)
                BM1 = value
            End Set
        End Property
        Public Property MMinorP() As String
            Get
                Return BM2
            End Get
            Set(value As String)
                BM2 = value
            End Set
        End Property
        Public Property MMajorN() As String
            Get
                Return BM3
            End Get
            Set(value As String)
                BM3 = value
            End Set
        End Property
        Public Property MMinorN() As String
            Get
                Return BM4
            End Get
            Set(value As String)
                BM4 = value
            End Set
        End Property

        ''' <summary>
        ''' Backing fields for the four moment strings; they are initialised from the integer 0,
        ''' which Visual Basic converts to the text "0".
        ''' </summary>
        Private BM1 As String = 0
        Private BM2 As String = 0
        Private BM3 As String = 0
        Private BM4 As String = 0

        Public Property PhiSteelTopMajor() As Double
            Get
                Return PhiTopMajor
            End Get
            Set(value As Double)
                PhiTopMajor = value
            End Set
        End Property
        Public Property PhiTopSteelMinor() As Double
            Get
                Return PhiTopMinor
            End Get
            Set(value As Double)
                PhiTopMinor = value
            End Set
        End Property

        Public Property PhiBotSteelMajor() As Double
            Get
                Return PhiBotMajor
            End Get
            Set(value As Double)
                PhiBotMajor = value
            End Set
        End Property
        Public Property PhiBotSteelMinor() As Double
            Get
                Return PhiBotMinor
            End Get
            Set(value As Double)
                PhiBotMinor = value
            End Set
        End Property

        Public Property NoREQTopMajor() As Double
            Get
                Return NReqTopMajor
            End Get
            Set(value As Double)
                NReqTopMajor = value
            End Set
        End Property
        Public Property NoREQTopMinor() As Double
            Get
                Return NReqTopMinor
            End Get
            Set(value As Double)
                NReqTopMinor = value
            End Set
        End Property

        Public Property NoREQBotMajor() As Double
            Get
                Return NReqBotMajor
            End Get
            Set(value As Double)
                NReqBotMajor = value
            End Set
        End Property
        Public Property NoREQBotMinor() As Double
            Get
                Return NReqBotMinor
            End Get
            Set(value As Double)
                NReqBotMinor = value
            End Set
        End Property

        Public Property IsABasicAra() As Boolean
            Get
                Return Isbasic
            End Get
            Set(value As Boolean)
                Isbasic = value
            End Set
        End Property

        ''' <summary>
        ''' Reading Count on a StripList that was never set raises an exception, and that is the
        ''' only path that returns True. So a width is allowed only for a strip-based area built
        ''' without a strip list. Areas made with the strip-list constructor return False from the
        ''' Try, and contour-based areas without a list return False from the Catch.
        ''' </summary>
        Public ReadOnly Property canhavewidth() As Boolean
            Get
                Try
                    Dim n = Me.StripList.Count
                    Return False
                Catch ex As Exception
                    If Me.ContourBasedBool = True Then
                        Return False
                    End If
                    Return True
                End Try

            End Get
        End Property
        Public Property Width() As Double
            Get
                Return areaW
            End Get
            Set(value As Double)
                ' The width is stored before any geometry is read, so it is kept even when Strip
                ' is Nothing and the lines below throw outside the Try.
                areaW = value
                Dim x1, y1, x2, y2, xm1, ym1, xp1, yp1, xp2, yp2, xm2, ym2 As Double

                x1 = Me.Strip.StartPoint.X
                y1 = Me.Strip.StartPoint.Y
                x2 = Me.Strip.EndPoint.X
                y2 = Me.Strip.EndPoint.Y

                Dim stripWidth = value
                Dim m As Double = Me.Strip.Slope

                ' Slope of the normal to the strip. If Slope returns 0, -1/0 in Double is negative
                ' infinity and Atan gives -π/2, so the offsets run purely along Y, which is the
                ' normal of a horizontal strip.
                Dim MNormal As Double = -1 / m
                Dim LineAngle1 As Double = Math.Atan(MNormal)
                Dim LineAngle2 As Double = Math.Atan(MNormal) + Math.PI / 4
                Dim LineAngle3 As Double = Math.Atan(MNormal) - Math.PI / 4

                ' Offsets both strip ends by half the width along the normal, giving an m edge and
                ' a p edge parallel to the strip. Example: a strip from (0,0) to (10,0) with slope
                ' 0 and width 2 gives an m edge from (0,1) to (10,1) and a p edge from (0,-1) to
                ' (10,-1).
                xm1 = x1 - stripWidth / 2 * Math.Cos(LineAngle1)
                ym1 = y1 - stripWidth / 2 * Math.Sin(LineAngle1)

                xp1 = x1 + stripWidth / 2 * Math.Cos(LineAngle1)
                yp1 = y1 + stripWidth / 2 * Math.Sin(LineAngle1)
                xp2 = x2 + stripWidth / 2 * Math.Cos(LineAngle1)
                yp2 = y2 + stripWidth / 2 * Math.Sin(LineAngle1)
                xm2 = x2 - stripWidth / 2 * Math.Cos(LineAngle1)
                ym2 = y2 - stripWidth / 2 * Math.Sin(LineAngle1)

                ' Any exception here is swallowed, such as a Nothing slab list or break list or
                ' too few break points. Slabs handled before the failure keep their new corners
                ' and the rest keep their old ones.
                Try
                    For Each slb In myDesignSlabs
                        ' d1 and d2 are the fractions along the strip of the breaks before and
                        ' after this slab. Each is the straight-line distance from the strip start
                        ' divided by the strip length, so breaks must run outward from the start
                        ' and hold one more point than there are slabs. breaks and brklist are the
                        ' same list. IndexOf returns the first equal entry, so a slab listed twice
                        ' gets the geometry of its first position.
                        Dim d1 As Double = Math.Sqrt((breaks(myDesignSlabs.IndexOf(slb)).X - Me.Strip.StartPoint.X) ^ 2 + (breaks(myDesignSlabs.IndexOf(slb)).Y - Me.Strip.StartPoint.Y) ^ 2) / Me.Strip.Length
                        Dim d2 As Double = Math.Sqrt((brklist(myDesignSlabs.IndexOf(slb) + 1).X - Me.Strip.StartPoint.X) ^ 2 + (brklist(myDesignSlabs.IndexOf(slb) + 1).Y - Me.Strip.StartPoint.Y) ^ 2) / Me.Strip.Length

                        ' Applies the same fractions to the two offset edges. With the example
                        ' above and breaks (0,0), (4,0), (10,0), the first slab gets d1 0 and d2
                        ' 0.4. Its corners become Point1 (0,1), Point2 (0,-1), Point3 (4,-1) and
                        ' Point4 (4,1).
                        Dim brkold1 = New PointF((xm1 + d1 * (xm2 - xm1)), (ym1 + d1 * (ym2 - ym1)))
                        Dim brkold2 = New PointF((xp1 + d1 * (xp2 - xp1)), (yp1 + d1 * (yp2 - yp1)))
                        Dim brknew1 = New PointF((xm1 + d2 * (xm2 - xm1)), (ym1 + d2 * (ym2 - ym1)))
                        Dim brknew2 = New PointF((xp1 + d2 * (xp2 - xp1)), (yp1 + d2 * (yp2 - yp1)))

                        ' The corners are assigned so that 1→2→3→4 walks round the quadrilateral:
                        ' across the start break, along the p edge, across the end break and back
                        ' along the m edge.
                        slb.Point1 = brkold1
                        slb.Point2 = brkold2
                        slb.Point3 = brknew2
                        slb.Point4 = brknew1
                    Next
                Catch ex As Exception

                End Try

            End Set
        End Property

        ''' <summary>
        ''' The slab list starts as Nothing, so the first call fails on Add and the Catch creates a
        ''' list holding just this slab; later calls append to that list.
        ''' </summary>
        Public Sub addslab(slab As DesignSlab)
            Try
                DesignSlabs.Add(slab)
            Catch ex As Exception
                Dim newList As List(Of DesignSlab) = New List(Of DesignSlab) From {
                   slab
                }
                DesignSlabs = newList

            End Try
        End Sub
        Public Property Material() As DesignMaterial
            Get
                Return myMaterial
            End Get
            Set(value As DesignMaterial)
                myMaterial = value
            End Set
        End Property

        Public Property LC() As LoadCase
            Get
                ' Re-reads the case from childform.Cases at LCindex on every get. If cases are
                ' inserted, removed or reordered, the area follows the position, not the object it
                ' was given.
                myLoadcase = MultipleFormsAccess.childform.Cases(LCindex)
                Return myLoadcase
            End Get
            Set(value As LoadCase)
                ' Only the position matters for later reads, because the getter overwrites
                ' myLoadcase each time.
                LCindex = MultipleFormsAccess.childform.Cases.IndexOf(value)
                myLoadcase = value
            End Set
        End Property
        Public Property Envelopee() As Envelope
            Get
                Return myEnvelope
            End Get
            Set(value As Envelope)
                myEnvelope = value
            End Set
        End Property
        Public Property IsEnvelopeDesign() As Boolean
            Get
                Return EnvDesign
            End Get
            Set(value As Boolean)
                EnvDesign = value
            End Set
        End Property

        Public Property Enabled() As Boolean
            Get
                Return IsEnabled
            End Get
            Set(value As Boolean)
                IsEnabled = value
            End Set
        End Property

        ''' <summary>
        ''' Stores the width directly in areaW instead of going through Width, so no slab corners
        ''' are computed here. StripList stays Nothing, which makes canhavewidth True for a
        ''' non-contour area.
        ''' </summary>
        Public Sub New(iscontourbased As Boolean, name As String, stripR As Strip, areaWidth As Double)

            Me.Name = name
            Me.IsContourBased = iscontourbased
            Strip = stripR
            areaW = areaWidth

        End Sub
        ''' <summary>
        ''' Setting StripList makes canhavewidth return False; areaW stays 0.
        ''' </summary>
        Public Sub New(iscontourbased As Boolean, name As String, stripR As Strip, strlist As List(Of Strip))

            Me.Name = name
            Me.IsContourBased = iscontourbased
            Strip = stripR
            StripList = strlist
        End Sub
        ''' <summary>
        ''' Strip and StripList stay Nothing here, so DesignSlabResult works only while the contour
        ''' flag is True.
        ''' </summary>
        Public Sub New(iscontourbased As Boolean, name As String, cont As Contour)

            Me.Name = name
            Me.IsContourBased = iscontourbased
            Me.Contour = cont

        End Sub
        Public ReadOnly Property noDesignSlab() As Integer
            Get
                Return nDesignSlab

            End Get
        End Property
        Public Property breaks() As List(Of PointF)
            Get
                Return brklist

            End Get
            Set(value As List(Of PointF))
                brklist = value
            End Set
        End Property

        Public Property myDesignSlabs() As List(Of DesignSlab)
            Get
                Return DesignSlabs

            End Get
            Set(value As List(Of DesignSlab))
                DesignSlabs = value
            End Set
        End Property

        Public Property MajorDesignParameterID() As Integer
            Get
                ' Maps the ResultMajor component to a fixed code from 0 to 18 and caches it; with
                ' the default Mxx this returns 3. A component that is not listed leaves
                ' DesParamMajor at its previous value, which is the last code mapped or the last
                ' value set.
                Select Case ResultMajor
                    Case SmartPoint.AResult.Rx
                        DesParamMajor = 0
                    Case SmartPoint.AResult.Ry
                        DesParamMajor = 1
                    Case SmartPoint.AResult.Uz
                        DesParamMajor = 2
                    Case SmartPoint.AResult.Mxx
                        DesParamMajor = 3
                    Case SmartPoint.AResult.Mxy
                        DesParamMajor = 4
                    Case SmartPoint.AResult.Myy
                        DesParamMajor = 5
                    Case SmartPoint.AResult.Qx
                        DesParamMajor = 6
                    Case SmartPoint.AResult.Qy
                        DesParamMajor = 7
                    Case SmartPoint.AResult.Mii
                        DesParamMajor = 8

                    Case SmartPoint.AResult.Mij
                        DesParamMajor = 9
                    Case SmartPoint.AResult.Mjj
                        DesParamMajor = 10

                    Case SmartPoint.AResult.Qi
                        DesParamMajor = 11
                    Case SmartPoint.AResult.Qj
                        DesParamMajor = 12
                    Case SmartPoint.AResult.Mmax
                        DesParamMajor = 13
                    Case SmartPoint.AResult.Mmin
                        DesParamMajor = 14
                    Case SmartPoint.AResult.Mxxdes
                        DesParamMajor = 15

                    Case SmartPoint.AResult.Myydes
                        DesParamMajor = 16

                    Case SmartPoint.AResult.Miides
                        DesParamMajor = 17

                    Case SmartPoint.AResult.Mjjdes
                        DesParamMajor = 18

                End Select
                Return DesParamMajor

            End Get
            Set(value As Integer)
                ' Setting the code does not change ResultMajor, so a later get replaces this value
                ' whenever ResultMajor is one of the mapped components.
                DesParamMajor = value

            End Set
        End Property


        Public Property MinorDesignParameterID() As Integer
            Get
                ' Uses the same mapping as MajorDesignParameterID, applied to ResultMinor; the
                ' default Myy gives 5.
                Select Case ResultMinor
                    Case SmartPoint.AResult.Rx
                        DesParamMinor = 0
                    Case SmartPoint.AResult.Ry
                        DesParamMinor = 1
                    Case SmartPoint.AResult.Uz
                        DesParamMinor = 2
                    Case SmartPoint.AResult.Mxx
                        DesParamMinor = 3
                    Case SmartPoint.AResult.Mxy
                        DesParamMinor = 4
                    Case SmartPoint.AResult.Myy
                        DesParamMinor = 5

                    Case SmartPoint.AResult.Qx
                        DesParamMinor = 6
                    Case SmartPoint.AResult.Qy
                        DesParamMinor = 7
                    Case SmartPoint.AResult.Mii
                        DesParamMinor = 8

                    Case SmartPoint.AResult.Mij
                        DesParamMinor = 9
                    Case SmartPoint.AResult.Mjj
                        DesParamMinor = 10

                    Case SmartPoint.AResult.Qi
                        DesParamMinor = 11
                    Case SmartPoint.AResult.Qj
                        DesParamMinor = 12
                    Case SmartPoint.AResult.Mmax
                        DesParamMinor = 13
                    Case SmartPoint.AResult.Mmin
                        DesParamMinor = 14
                    Case SmartPoint.AResult.Mxxdes
                        DesParamMinor = 15
                    Case SmartPoint.AResult.Myydes
                        DesParamMinor = 16
                    Case SmartPoint.AResult.Miides
                        DesParamMinor = 17

                    Case SmartPoint.AResult.Mjjdes
                        DesParamMinor = 18
                End Select
                Return DesParamMinor


            End Get
            Set(value As Integer)
                ' As with the major code, this value survives only until the next get finds a
                ' mapped ResultMinor.
                DesParamMinor = value

            End Set
        End Property
        Public Property ResultMajor() As SmartPoint.AResult
            Get

                Return DesParamIDMajor
            End Get
            Set(value As SmartPoint.AResult)
                DesParamIDMajor = value

            End Set
        End Property
        Public Property ResultMinor() As SmartPoint.AResult
            Get

                Return DesParamIDMinor
            End Get
            Set(value As SmartPoint.AResult)
                DesParamIDMinor = value

            End Set
        End Property
        Public Property Name() As String
            Get
                Return myName
            End Get
            Set(value As String)
                myName = value
            End Set
        End Property

        Public ReadOnly Property DesSlabResult() As List(Of SmartPoint)
            Get
                ' Chooses the source by the contour flag alone, so the matching Contour or Strip
                ' must be set; the other one is never consulted.
                If IsContourBased Then
                    Return Contour.Points
                Else
                    Return Strip.Points
                End If
            End Get

        End Property

        Public Property Contour() As Contour
            Get
                Return myContour
            End Get
            Set(value As Contour)
                myContour = value
            End Set
        End Property
        Public Property ContourBasedBool() As Boolean
            Get
                Return IsContourBased
            End Get
            Set(value As Boolean)
                ' Switching this flag changes which source DesignSlabResult and canhavewidth use,
                ' without touching Contour or Strip.
                IsContourBased = value
            End Set
        End Property
        Public Property Strip() As Strip
            Get
                Return myStrip
            End Get
            Set(value As Strip)
                myStrip = value
            End Set
        End Property

        Public Property StripList() As List(Of Strip)
            Get
                Return DefStripList
            End Get
            Set(value As List(Of Strip))
                DefStripList = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Represents a class for any generic List of <see cref="DesignSlabArea"/> .
    '''<remarks>It serves as a collection for <see cref="DesignSlabArea"/> , based on the .Net BindingList(of <see cref="DesignSlabArea"/> ) class</remarks>.
    ''' </summary>
    ''' <seealso cref="DesignSlabArea"/> 
    <Serializable()> Public Class DesignSlabAreasList
        Inherits System.ComponentModel.BindingList(Of DesignSlabArea)
        Public Sub New()
            MyBase.New()

        End Sub
    End Class
End Namespace
