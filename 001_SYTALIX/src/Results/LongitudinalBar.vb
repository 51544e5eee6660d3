' Plain serializable holders for reinforcement results and beam break positions.
' ReinforcementLayer, Stirrup and LongitudinalBar only store what is set on them and derive
' nothing. BeamBreak is the one type with logic. It keeps a break point in absolute coordinates
' together with a start and an end reference point. Its AbsDistance and RelDistance properties
' convert between that point and a distance from the start reference, either in length units or as
' a fraction of the start-to-end length.
Namespace Results
    <Serializable()> Public Class ReinforcementLayer

        ''' <summary>
        ''' The bar count starts at zero and diameter and depth at 0, and the layer counts as a
        ''' bottom layer until IsBottomLayer is set; no setter checks its value.
        ''' </summary>
        Private n As Integer = 0
        Private phi As Double
        Private d As Double
        Private bottom As Boolean = True

        Public Property NoOfBars() As Integer
            Get
                Return n

            End Get
            Set(value As Integer)
                n = value
            End Set
        End Property
        Public Property BarDiameter() As Double
            Get
                Return phi

            End Get
            Set(value As Double)
                phi = value
            End Set
        End Property

        Public Property depth() As Double
            Get
                Return d
            End Get
            Set(value As Double)
                d = value
            End Set
        End Property
        Public Property IsBottomLayer() As Boolean
            Get
                Return bottom
            End Get
            Set(value As Boolean)
                bottom = value
            End Set
        End Property
        Public Sub New()


        End Sub
    End Class
    <Serializable()> Public Class Stirrup

        ''' <summary>
        ''' The leg count starts at zero and diameter, spacing and width at 0; none of the setters
        ''' validate.
        ''' </summary>
        Private nlegs As Integer = 0
        Private phi As Double
        Private spacing As Double
        Private wideth As Double
        Property Width() As Double

            Get
                Return wideth
            End Get
            Set(value As Double)
                wideth = value
            End Set
        End Property
        Public Sub New()

        End Sub
        Public Property NoOfLegs() As Integer
            Get
                Return nlegs

            End Get
            Set(value As Integer)
                nlegs = value
            End Set
        End Property
        Public Property BarDiameter() As Double
            Get
                Return phi

            End Get
            Set(value As Double)
                phi = value
            End Set
        End Property
        Public Property BarSpacing() As Double
            Get
                Return spacing

            End Get
            Set(value As Double)
                spacing = value
            End Set
        End Property
    End Class
    <Serializable()> Public Class LongitudinalBar

        ''' <summary>
        ''' Y, X and phi are the values behind Ybar, Xbar and BarDiameter, and all start at 0.
        ''' </summary>
        Private Y As Double

        Private phi As Double
        Private X As Double

        Public Property Ybar() As Double
            Get
                Return Y

            End Get
            Set(value As Double)
                Y = value
            End Set
        End Property
        Public Property BarDiameter() As Double
            Get
                Return phi

            End Get
            Set(value As Double)
                phi = value
            End Set
        End Property

        Public Property Xbar() As Double
            Get
                Return X
            End Get
            Set(value As Double)
                X = value
            End Set
        End Property

        Public Sub New()

        End Sub
    End Class
    <Serializable()> Public Class BeamBreak
        ''' <summary>
        ''' StartRef and EndRef define the reference segment that both distance properties measure
        ''' along. They are PointF, so single precision, while the break point is held as Double.
        ''' Dabsolute and Drelative only cache the last value computed or set, because each getter
        ''' recomputes from the points.
        ''' </summary>
        Dim StartRef, EndRef As PointF
        Dim BreakPointX, BreakPointY, Dabsolute, Drelative As Double
        Dim BreakName As String
        Public Property AbsDistance() As Double
            Get
                ' This is the straight-line distance from StartRef to the break point, not a
                ' projection onto the segment, so it is never negative and a point off the line
                ' still gives a positive value.
                Dabsolute = Math.Sqrt((BreakPtX - StartRef.X) ^ 2 + (BreakPtY - StartRef.Y) ^ 2)
                Return Dabsolute
            End Get
            Set(ByVal value As Double)
                ' Places the break point on the line through StartRef and EndRef at value/L of the
                ' way along. Example: StartRef (0,0) and EndRef (4,3) give L = 5, and setting 2.5
                ' gives AlphaV 0.5 and a break point of (2, 1.5). Values below 0 or above L
                ' extrapolate past the ends, and the getter then returns a positive distance, not
                ' the value set. If the two references coincide, L is 0 and the Double arithmetic
                ' makes both break coordinates NaN.
                Dim L As Double = Math.Sqrt((EndRef.X - StartRef.X) ^ 2 + (EndRef.Y - StartRef.Y) ^ 2)
                Dim AlphaV As Double = value / L
                BreakPtX = StartRef.X + AlphaV * (EndRef.X - StartRef.X)
                BreakPtY = StartRef.Y + AlphaV * (EndRef.Y - StartRef.Y)
                Dabsolute = value
            End Set

        End Property
        Public Property RelDistance() As Double
            Get
                ' Divides the break distance by the segment length, so with the example above a
                ' break at (2, 1.5) returns 0.5. The result is never negative, and it becomes NaN
                ' or infinity when the references coincide.
                Drelative = (Math.Sqrt((BreakPtX - StartRef.X) ^ 2 + (BreakPtY - StartRef.Y) ^ 2)) / (Math.Sqrt((EndRef.X - StartRef.X) ^ 2 + (EndRef.Y - StartRef.Y) ^ 2))
                Return Drelative
            End Get
            Set(ByVal value As Double)
                ' Uses the same interpolation as AbsDistance, but the value is already the
                ' fraction: 0 puts the break at StartRef and 1 at EndRef.
                Dim AlphaV As Double = value
                BreakPtX = StartRef.X + AlphaV * (EndRef.X - StartRef.X)
                BreakPtY = StartRef.Y + AlphaV * (EndRef.Y - StartRef.Y)
                Drelative = value
            End Set
        End Property
        ''' <summary>
        ''' Takes the break point directly in absolute coordinates with no check that it lies on the
        ''' S-F segment, so the distance getters still measure straight from S.
        ''' </summary>
        Public Sub New(Name As String, X As Double, Y As Double, S As PointF, F As PointF)

            Me.Name = Name
            Me.BreakPtX = X
            Me.BreakPtY = Y
            Me.StartRef = S
            Me.EndRef = F
        End Sub
        Public Property Name() As String
            Get
                Return BreakName
            End Get
            Set(value As String)
                BreakName = value
            End Set
        End Property
        Public Property BreakPtX() As Double
            Get
                Return BreakPointX
            End Get
            Set(value As Double)
                BreakPointX = value
            End Set
        End Property

        Public Property BreakPtY() As Double
            Get
                Return BreakPointY
            End Get
            Set(value As Double)

                BreakPointY = value
            End Set
        End Property
    End Class

End Namespace
