Imports System.ComponentModel
Imports System.Math
Namespace Results
    ''' <summary>
    ''' This class is used to create a project slab and assign desing prameters.
    ''' </summary>
    ''' <remarks></remarks>
    <Serializable()> _
    Public Class DesignSlab
        Private myName As String

        Private Pt1 As PointF
        Private Pt2 As PointF
        Private Pt3 As PointF
        Private Pt4 As PointF
        ''' <summary>
        ''' Read from the form once, when the slab is created, because field initializers run before
        ''' the constructor body. Later changes on the form do not reach existing slabs.
        ''' </summary>
        Private Thick As Double = MultipleFormsAccess.childform.T
        Private myCover As Double = 0
        Private IsSinglyRFd As Boolean
        Private BasicBMMajor As Double
        Private BasicBMMinor As Double
        Private AsTopMajor As Double
        Private AsTopMinor As Double
        Private AsBotMajor As Double
        Private AsBotMinor As Double
        ''' <summary>
        ''' A nonzero default diameter keeps the required-count divisions finite before any diameter
        ''' is set.
        ''' </summary>
        Private PhiTopMajor As Double = 0.01
        Private PhiTopMinor As Double = 0.01
        Private PhiBotMajor As Double = 0.01
        Private PhiBotMinor As Double = 0.01
        Private NReqTopMajor As Double
        Private NReqTopMinor As Double
        Private NReqBotMajor As Double
        Private NReqBotMinor As Double
        ''' <summary>
        ''' Field initializers run in declaration order while the NReq fields are still 0. Every
        ''' user count therefore starts at 0, not at a computed requirement.
        ''' </summary>
        Private NUserTopMajor As Double = NReqTopMajor
        Private NUserTopMinor As Double = NReqTopMinor
        Private NUserBotMajor As Double = NReqBotMajor
        Private NUserBotMinor As Double = NReqBotMinor
        Private AddAsTopMajor As Double
        Private AddAsTopMinor As Double
        Private AddAsBotMajor As Double
        Private AddAsBotMinor As Double
        ''' <summary>
        ''' New slabs start as ToBeSolved.
        ''' </summary>
        Private myStatus As SolStatus = SolStatus.ToBeSolved
        Private ForceDouble As Boolean = False
        ''' <summary>
        ''' Alpha defaults to 0.2 in both directions, below the 0.4 value that triggers a warning.
        ''' </summary>
        Private Alpha1 As Double = 0.2
        Private Alpha2 As Double = 0.2
        Private DoubleCover As Double
        ''' <summary>
        ''' Both error flags start True, so a new slab reports errors on both axes until they are
        ''' cleared.
        ''' </summary>
        Private IsErrorMajor As Boolean = True
        Private ErrorMessageMajor As String
        Private IsErrorMinor As Boolean = True
        Private ErrorMessageMinor As String


        ''' <summary>
        ''' Has errors along minor axis?
        ''' </summary>
        ''' <remarks></remarks>
        Public Property HasErrorMinor() As Boolean
            Get
                Return Me.IsErrorMinor
            End Get

            Set(ByVal value As Boolean)
                Me.IsErrorMinor = value
            End Set
        End Property

        ''' <summary>
        ''' Error message minor axis
        ''' </summary>
        ''' <remarks></remarks>
        Public Property ErrMsgMinor() As String
            Get
                Return ErrorMessageMinor
            End Get
            Set(ByVal value As String)
                ErrorMessageMinor = value
            End Set
        End Property
        ''' <summary>
        ''' Has errors along major axis?
        ''' </summary>
        ''' <remarks></remarks>
        Public Property HasErrorMajor() As Boolean
            Get
                Return Me.IsErrorMajor
            End Get

            Set(ByVal value As Boolean)
                Me.IsErrorMajor = value
            End Set
        End Property

        ''' <summary>
        ''' Error message along major axis
        ''' </summary>
        ''' <remarks></remarks>
        Public Property ErrMsgMajor() As String
            Get
                Return Me.ErrorMessageMajor
            End Get
            Set(ByVal value As String)


                ErrorMessageMajor = value

            End Set
        End Property
        ''' <summary>
        ''' Number of rebars (main tension/major axis) - top steel - must always be grater than number of required rebars (you better use the required values)
        ''' </summary>
        ''' <remarks></remarks>
        Public Property NoUserTopMajor() As Double
            Get
                Return Me.NUserTopMajor
            End Get
            Set(ByVal value As Double)

                ' The required count is recomputed from the current area and diameter on every
                ' set. A smaller value is raised to it after a modal message box, so 6 becomes
                ' 6.37 in the example above. Equal or larger values pass unchanged. Later changes
                ' to area or diameter do not recheck a count already stored.
                If value < NoReqTopSteelMajor Then

                    value = NoReqTopSteelMajor
                    MsgBox("Number of rebars can not be less than required")
                End If
                NUserTopMajor = value
            End Set
        End Property
        ''' <summary>
        ''' Number of rebars (minor axis) - top steel - must always be grater than number of required rebars (you better use the required values)
        ''' </summary>
        ''' <remarks></remarks>
        Public Property NoUserTopMinor() As Double
            Get
                Return Me.NUserTopMinor
            End Get
            Set(ByVal value As Double)

                ' Same rule as NoUserTopMajor, checked against the minor-axis top requirement.
                If value < NoReqTopSteelMinor Then
                    value = NoReqTopSteelMinor
                    MsgBox("Number of rebars can not be less than required")
                End If
                NUserTopMinor = value
            End Set
        End Property
        ''' <summary>
        ''' Number of rebars (major axis) - bottom steel - must always be grater than number of required rebars (you better use the required values)
        ''' </summary>
        ''' <remarks></remarks>
        Public Property NoUserBotMajor() As Double
            Get
                Return Me.NUserBotMajor
            End Get
            Set(ByVal value As Double)

                ' Same rule, checked against the major-axis bottom requirement.
                If value < NoReqBotSteelMajor Then

                    value = NoReqBotSteelMajor
                    MsgBox("Number of rebars can not be less than required")

                End If
                NUserBotMajor = value

            End Set
        End Property
        ''' <summary>
        ''' Number of rebars (minor axis) - bottom steel - must always be grater than number of required rebars (you better use the required values)
        ''' </summary>
        ''' <remarks></remarks>
        Public Property NoUserBotMinor() As Double
            Get
                Return Me.NUserBotMinor
            End Get
            Set(ByVal value As Double)

                ' Same rule, checked against the minor-axis bottom requirement.
                If value < NoReqBotSteelMinor Then

                    value = NoReqBotSteelMinor
                    MsgBox("Number of rebars can not be less than required")

                End If
                NUserBotMinor = value

            End Set
        End Property
        ''' <summary>
        '''Number of required rebars (along major axis): the program automatically updates it, depending on the defined: top steel area and diameter of rebars. 
        ''' </summary>
        ''' <remarks></remarks>
        Public ReadOnly Property NoReqTopSteelMajor() As Double
            Get
                ' The required count is the area divided by one bar's area, pi·phi²/4, and every
                ' read caches it in the field. Example: area 0.0005 with phi 0.01 gives 0.0005 /
                ' 0.00007854 ≈ 6.37 bars. The result is not rounded, and the additional steel
                ' areas do not enter it. A zero diameter gives Infinity, or NaN when the area is
                ' also 0.
                NReqTopMajor = AsTopMajor / (PI * PhiSteelTopMajor ^ 2 / 4)
                Return Me.NReqTopMajor
            End Get
        End Property
        ''' <summary>
        '''Number of required rebars (along minor axis): the program automatically updates it, depending on the defined: top steel area and diameter of rebars. 
        ''' </summary>
        ''' <remarks></remarks>
        Public ReadOnly Property NoReqTopSteelMinor() As Double
            Get
                ' Same formula as the major-axis top count, using the minor-axis top area and
                ' diameter.
                NReqTopMinor = AsTopMinor / (PI * PhiTopSteelMinor ^ 2 / 4)
                Return Me.NReqTopMinor
            End Get
        End Property
        ''' <summary>
        '''Number of required rebars (along major axis): the program automatically updates it, depending on the defined: bottom steel area and diameter of rebars. 
        ''' </summary>
        ''' <remarks></remarks>
        Public ReadOnly Property NoReqBotSteelMajor() As Double
            Get
                ' Reads the area through BotSteelAreaMajor, which returns AsBotMajor unchanged.
                NReqBotMajor = BotSteelAreaMajor / (PI * PhiBotSteelMajor ^ 2 / 4)
                Return Me.NReqBotMajor
            End Get
        End Property
        ''' <summary>
        '''Number of required rebars (along minor axis): the program automatically updates it, depending on the defined: bottom steel area and diameter of rebars. 
        ''' </summary>
        ''' <remarks></remarks>
        Public ReadOnly Property NoReqBotSteelMinor() As Double
            Get
                ' Same formula, using the minor-axis bottom area and diameter.
                NReqBotMinor = BotSteelAreaMinor / (PI * PhiBotSteelMinor ^ 2 / 4)
                Return Me.NReqBotMinor
            End Get
        End Property
        ''' <summary>
        ''' Steel diameter must be defined based on the main tension direction (major axis)
        ''' </summary>
        ''' <remarks></remarks>
        Public Property PhiSteelTopMajor() As Double
            Get
                Return PhiTopMajor
            End Get
            Set(ByVal value As Double)
                PhiTopMajor = value
            End Set
        End Property
        ''' <summary>
        ''' Steel diameter must be defined based on the main tension direction (minor axis)
        ''' </summary>
        ''' <remarks></remarks>
        Public Property PhiTopSteelMinor() As Double
            Get
                Return PhiTopMinor
            End Get
            Set(ByVal value As Double)
                PhiTopMinor = value
            End Set
        End Property
        ''' <summary>
        ''' Steel diameter must be defined based on the main tension direction (major axis)
        ''' </summary>
        ''' <remarks></remarks>
        Public Property PhiBotSteelMajor() As Double
            Get
                Return PhiBotMajor
            End Get
            Set(ByVal value As Double)
                PhiBotMajor = value
            End Set
        End Property
        ''' <summary>
        ''' Steel diameter must be defined based on the main tension direction (minor axis)
        ''' </summary>
        ''' <remarks></remarks>
        Public Property PhiBotSteelMinor() As Double
            Get
                Return PhiBotMinor
            End Get
            Set(ByVal value As Double)
                PhiBotMinor = value
            End Set
        End Property
        ''' <summary>
        ''' Concrete cover for double reinforced design (e.g 10cm). The distance is measured from the center of the rebar and from the top/bottom of the section.
        ''' </summary>
        ''' <remarks></remarks>
        Public Property CoverD() As Double
            Get
                Return DoubleCover
            End Get
            Set(ByVal value As Double)
                DoubleCover = value
            End Set
        End Property
        ''' <summary>
        ''' Section is singly reinforced - Can you force it to become doubly reinforced
        ''' </summary>
        ''' <remarks></remarks>
        Public ReadOnly Property CanForceDouble() As Boolean
            Get
                ' True exactly when SinglyRFdBool is False. A new slab has SinglyRFdBool False, so
                ' this starts True.
                Return Not IsSinglyRFd
            End Get
        End Property
        ''' <summary>
        ''' You can force a singly reinforced section to become doubly reinforced
        ''' </summary>
        ''' <remarks></remarks>
        Public Property IsForcedDouble() As Boolean
            Get
                ' Stored as given; nothing here compares it with CanForceDouble.
                Return ForceDouble
            End Get
            Set(ByVal value As Boolean)
                ForceDouble = value
            End Set
        End Property
        ''' <summary>
        ''' Coefficient alpha - Main tension direction
        ''' </summary>
        ''' <remarks></remarks>
        Public Property AlphaMajor() As Double
            Get
                Return Alpha1
            End Get
            Set(ByVal value As Double)
                ' Above 0.4 a message box is shown, but the value is still stored. Values at or
                ' below 0 pass without any message.
                If value > 0.4 Then MsgBox("The maximum value of alpha is 0.4")
                Alpha1 = value
            End Set
        End Property
        ''' <summary>
        ''' Coefficient alpha - Main transverse direction
        ''' </summary>
        ''' <remarks></remarks>
        Public Property AlphaMinor() As Double
            Get
                Return Alpha2
            End Get
            Set(ByVal value As Double)
                ' Same rule as AlphaMajor.
                If value > 0.4 Then MsgBox("The maximum value of alpha is 0.4")
                Alpha2 = value
            End Set
        End Property

        ''' <summary>
        ''' Create a new slab, by defining its name and 4 points.
        ''' </summary>
        ''' <param name="Name"></param>
        ''' <param name="Point1"></param>
        ''' <param name="Point2"></param>
        ''' <param name="Point3"></param>
        ''' <param name="Point4"></param>
        ''' <remarks></remarks>
        Public Sub New(ByVal Name As String, ByVal Point1 As PointF, ByVal Point2 As PointF, ByVal Point3 As PointF, ByVal Point4 As PointF)
            ' Assigns through the public properties. Thickness, cover and all reinforcement fields
            ' keep their initializer values.
            Me.Name = Name
            Me.Point1 = Point1
            Me.Point2 = Point2
            Me.Point3 = Point3
            Me.Point4 = Point4
        End Sub
        ''' <summary>
        ''' Solution status: Solved, To Be Solved, Minor reinforcement not satisfied, etc
        ''' </summary>
        ''' <remarks></remarks>
        Public Property Status() As SolStatus
            Get
                Return myStatus
            End Get
            Set(ByVal value As SolStatus)
                myStatus = value
            End Set
        End Property
        ''' <summary>
        ''' Slab name.
        ''' </summary>
        ''' <remarks></remarks>
        Public Property Name() As String
            Get
                Return Me.myName
            End Get

            Set(ByVal value As String)
                Me.myName = value
            End Set
        End Property
        ''' <summary>
        ''' Slab Point1 (nodes must be added separately)
        ''' </summary>
        ''' <remarks></remarks>
        Public Property Point1() As PointF
            Get
                Return Me.Pt1
            End Get

            Set(ByVal value As PointF)
                Me.Pt1 = value
            End Set
        End Property
        ''' <summary>
        ''' Slab Point2 (nodes must be added separately).
        ''' </summary>
        ''' <remarks></remarks>
        Public Property Point2() As PointF
            Get
                Return Me.Pt2
            End Get

            Set(ByVal value As PointF)
                Me.Pt2 = value
            End Set
        End Property
        ''' <summary>
        ''' Slab Point3 (nodes must be added separately)
        ''' </summary>
        ''' <remarks></remarks>
        Public Property Point3() As PointF
            Get
                Return Me.Pt3
            End Get

            Set(ByVal value As PointF)
                Me.Pt3 = value
            End Set
        End Property
        ''' <summary>
        ''' Slab Point4 (nodes must be added separately)
        ''' </summary>
        ''' <remarks></remarks>
        Public Property Point4() As PointF
            Get
                Return Me.Pt4
            End Get

            Set(ByVal value As PointF)
                Me.Pt4 = value
            End Set
        End Property
        ''' <summary>
        ''' Slab thickness 
        ''' </summary>
        ''' <remarks></remarks>
        Public Property Thickness() As Double
            Get
                Return Me.Thick
            End Get

            Set(ByVal value As Double)
                Me.Thick = value
            End Set
        End Property
        ''' <summary>
        ''' Slab cover (measured from the top-slab/center of rebar surface) - Used only for singly reinforced sections
        ''' </summary>
        ''' <remarks></remarks>
        Public Property Cover() As Double
            Get
                Return Me.myCover
            End Get

            Set(ByVal value As Double)
                ' Starts at 0 until set, as does CoverD.
                Me.myCover = value
            End Set
        End Property
        ''' <summary>
        ''' Slab is singly reinforced
        ''' </summary>
        ''' <remarks></remarks>
        Public Property SinglyRFdBool() As Boolean
            Get
                Return Me.IsSinglyRFd
            End Get
            Set(ByVal value As Boolean)
                ' CanForceDouble has no field of its own, so changing this flips it at once.
                Me.IsSinglyRFd = value
            End Set
        End Property
        ''' <summary>
        ''' Slab additional steel area along the main tension direction (major axis). Use for slabs wirh predefined reinforcement
        ''' </summary>
        ''' <remarks></remarks>
        Public Property AddtionalTopSteelAreaMajor() As Double
            Get
                Return Me.AddAsTopMajor
            End Get
            Set(ByVal value As Double)
                Me.AddAsTopMajor = value
            End Set
        End Property
        ''' <summary>
        ''' Slab additional steel area along the main transverse direction (minor axis). Use for slabs wirh predefined reinforcement
        ''' </summary>
        ''' <remarks></remarks>
        Public Property AddtionalTopSteelAreaMinor() As Double
            Get
                Return Me.AddAsTopMinor
            End Get
            Set(ByVal value As Double)
                Me.AddAsTopMinor = value
            End Set
        End Property
        ''' <summary>
        ''' Slab additional steel area along the main tension direction (major axis). Use for slabs wirh predefined reinforcement
        ''' </summary>
        ''' <remarks></remarks>
        Public Property AddtionalBotSteelAreaMajor() As Double
            Get
                Return Me.AddAsBotMajor
            End Get
            Set(ByVal value As Double)
                Me.AddAsBotMajor = value
            End Set
        End Property
        ''' <summary>
        ''' Slab additional steel area along the main transverse direction (minor axis). Use for slabs wirh predefined reinforcement
        ''' </summary>
        ''' <remarks></remarks>
        Public Property AddtionalBotSteelAreaMinor() As Double
            Get
                Return Me.AddAsBotMinor
            End Get
            Set(ByVal value As Double)
                Me.AddAsBotMinor = value
            End Set
        End Property
        ''' <summary>
        ''' Slab top steel area (main tension direction). Use directly the required steel area, or add an additional one. 
        ''' </summary>
        ''' <remarks></remarks>
        Public Property TopSteelAreaMajor() As Double
            Get
                Return Me.AsTopMajor
            End Get
            Set(ByVal value As Double)
                Me.AsTopMajor = value
            End Set
        End Property
        ''' <summary>
        ''' Slab top steel area (main transverse direction). Use directly the required steel area, or add an additional one. 
        ''' </summary>
        ''' <remarks></remarks>
        Public Property TopSteelAreaMinor() As Double
            Get
                Return Me.AsTopMinor
            End Get
            Set(ByVal value As Double)
                Me.AsTopMinor = value
            End Set
        End Property
        ''' <summary>
        ''' Slab bottom steel area (main tension direction). Use directly the required steel area, or add an additional one. 
        ''' </summary>
        ''' <remarks></remarks>
        Public Property BotSteelAreaMajor() As Double
            Get
                Return Me.AsBotMajor
            End Get
            Set(ByVal value As Double)
                Me.AsBotMajor = value
            End Set
        End Property
        ''' <summary>
        ''' Slab bottom steel area (main transverse direction). Use directly the required steel area, or add an additional one. 
        ''' </summary>
        ''' <remarks></remarks>
        Public Property BotSteelAreaMinor() As Double
            Get
                Return Me.AsBotMinor
            End Get
            Set(ByVal value As Double)
                Me.AsBotMinor = value
            End Set
        End Property
        ''' <summary>
        ''' Basic moment along main tension direction (for singly reinforced section). The upper limit should be given by the user
        ''' </summary>
        ''' <remarks></remarks>
        Public Property BasicBmomentMajor() As Double
            Get
                Return Me.BasicBMMajor
            End Get
            Set(ByVal value As Double)
                Me.BasicBMMajor = value
            End Set
        End Property
        ''' <summary>
        ''' Basic moment along main transverse direction (for singly reinforced section). The upper limit should be given by the user
        ''' </summary>
        ''' <remarks></remarks>
        Public Property BasicBmomentMinor() As Double
            Get
                Return Me.BasicBMMinor
            End Get
            Set(ByVal value As Double)
                Me.BasicBMMinor = value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' This class is used to store project slabs.
    ''' </summary>
    ''' <remarks></remarks>
    <Serializable()> _
    Public Class DesignSlabList
        Inherits BindingList(Of DesignSlab)
    End Class
End Namespace
