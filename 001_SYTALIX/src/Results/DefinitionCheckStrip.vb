' Evaluates result checks along a strip for one load case. DefinitionCheckStrip stores the strip,
' the load case, the chosen major result and a moment-based flag. CRDeflection and EffectiveLength
' read point results from the strip's SmartPoints, using the load case's index in childform.Cases.
' DefinitionCheckStripList is a bindable collection of these checks.
Namespace Results

<Serializable()>
Public Class DefinitionCheckStripList
    Inherits System.ComponentModel.BindingList(Of DefinitionCheckStrip)
End Class

<Serializable()>
Public Class DefinitionCheckStrip
    Dim myName As String
    ''' <summary>
    ''' Chooses which counting rule EffectiveLength uses; it starts as moment-based.
    ''' </summary>
    Dim MomentBased As Boolean = True
    Dim myStrip As Strip
    Dim maxDeflection As Double = 0
    Dim EffLength As Double = 0
    ''' <summary>
    ''' Set when the object is created, so the form's case list must already have a first entry by
    ''' then.
    ''' </summary>
    Dim myLoadcase As LoadCase = MultipleFormsAccess.childform.Cases(0)
    Dim DesParamIDMajor As SmartPoint.AResult = SmartPoint.AResult.Mxx
    ReadOnly Property Name() As String
        Get
            ' Reads the ID from the strip on each call, so Strip must be set before Name is read.
            myName = myStrip.ID
            Return myName
        End Get
    End Property
    Dim DesParamMajor As Integer

    Public Property MajorDesignParameterID() As Integer
        Get
            ' The getter rebuilds the index from ResultMajor on every read, so a value written by
            ' the setter is only returned when ResultMajor is not one of the listed members.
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
            DesParamMajor = value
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

    Public Property LC() As LoadCase
        Get
            Return myLoadcase
        End Get
        Set(value As LoadCase)
            myLoadcase = value
        End Set
    End Property

    Public Property IsMomentBased() As Boolean
        Get
            Return MomentBased
        End Get
        Set(value As Boolean)
            MomentBased = value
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

    ''' <summary>
    ''' Smallest Uz over the strip points for LC. An empty strip returns the 99999999 start value.
    ''' </summary>
    ReadOnly Property CRDeflection() As Double
        Get
            Dim MaxZ As Double = 99999999.0
            For Each sp As SmartPoint In myStrip.Points
                Dim defl = sp.Result(SmartPoint.AResult.Uz, childform.Cases.IndexOf(LC))
                If defl < MaxZ Then MaxZ = defl
            Next
            Return MaxZ
        End Get
    End Property

    Public ReadOnly Property EffectiveLength() As Double
        Get
            Dim LEff As Double = 0
            ' Column 0 holds Uz for each point, column 1 the difference from the previous point,
            ' and column 2 the second difference; any cell that is not filled stays 0.
            Dim ResultDeri(Strip.Npoints(), 3) As Double
            Dim NumOfPoints As Integer = Strip.Npoints
            Dim i = 0
            Dim LoadCasa As Results.LoadCase = LC()
            For Each sp As SmartPoint In myStrip.Points
                ResultDeri(i, 0) = sp.Result(SmartPoint.AResult.Uz, childform.Cases.IndexOf(LoadCasa))
                i += 1
            Next
            For i = 1 To NumOfPoints - 1
                ResultDeri(i, 1) = ResultDeri(i, 0) - ResultDeri(i - 1, 0)
            Next
            ' Second differences are filled only from index 2 to Npoints-2, so the first two
            ' points and the last one keep 0 and are never counted in the deflection branch.
            For i = 2 To NumOfPoints - 2
                ResultDeri(i, 2) = ResultDeri(i, 1) - ResultDeri(i - 1, 1)
            Next


            For Each sp As SmartPoint In myStrip.Points
                If IsMomentBased Then
                    Dim CF = sp.Result(MajorDesignParameterID, childform.Cases.IndexOf(LC))
                    ' The moment branch counts points whose selected result is negative.
                    If CF < 0 Then LEff += 1
                Else
                    Dim CF = sp.Result(SmartPoint.AResult.Uz, childform.Cases.IndexOf(LC))
                    ' The deflection branch counts points where the second difference of Uz is
                    ' positive.
                    If ResultDeri(Strip.Points.IndexOf(sp), 2) > 0 Then
                        LEff += 1
                    End If
                End If
            Next
            ' Scales the count by the strip length per interval, e.g. 4 counted points on an
            ' 11-point strip of length 5 give 4 × 5 / 10 = 2.
            EffLength = LEff * Strip.Length / (Strip.Npoints - 1)
            Return EffLength
        End Get
    End Property

End Class

End Namespace
