Imports ClosedXML.Excel

' PLSD: $CDF$ + path.txt + $SDD$ -> $SDDR$, and the calculation notes.
Public Class PlsdTests

    ' One span as SYTALIX writes it: name, h, cover, top cover, 1 singly, major and minor
    ' columns, NF, Ec, Es, fy, fcu, then the moments.
    Private Shared Function Span(ByVal name As String, ByVal major As Integer, ByVal minor As Integer, ByVal ParamArray moments() As Object) As Object()
        Return New Object() {name, 200, 25, 30, 1, major, minor, "NF", 25000, 200000, 360, 30}.Concat(moments).ToArray()
    End Function

    ' A table row of 18 fields; moments in fields 14 and 15 (Mxxdes, Myydes: columns 15, 16).
    Private Shared Function Row(ByVal mxx As Double, ByVal myy As Double) As String
        Dim fields = Enumerable.Repeat("1".PadRight(50), 18).ToArray()
        fields(0) = "LC1".PadRight(50)
        fields(14) = mxx.ToString(Globalization.CultureInfo.InvariantCulture).PadRight(50)
        fields(15) = myy.ToString(Globalization.CultureInfo.InvariantCulture).PadRight(50)
        Return String.Join(vbTab, fields)
    End Function

    ' Two spans: an envelope (major -40e6 bottom and 25e6 top, minor 15e6 top and -10e6 bottom,
    ' a bottom moment designed after top ones, with the bottom cover) and a
    ' two-row table whose largest magnitudes are -45e6 (major, bottom) and 12e6 (minor, top).
    Private Shared ReadOnly TwoSpans As Object() = New Object() {2}.
        Concat(Span("S1:1", 7, 9, "Envelope", -40000000.0, 15000000.0, 25000000.0, -10000000.0)).
        Concat(Span("S1:2", 15, 16, 2, String.Join(vbTab, Enumerable.Repeat("Loadcase", 18)), Row(30000000.0, -10000000.0), Row(-45000000.0, 12000000.0))).ToArray()

    Private Shared Function Design(ByVal sdd As Object(), ByVal pathTxt As Object(), ByVal ParamArray cdf() As Object) As String()
        Dim folder = NewRunFolder()
        WriteLines(folder, "$CDF$", cdf)
        WriteLines(folder, "path.txt", pathTxt)
        WriteLines(folder, "$SDD$", sdd)
        Run(folder, "plsd.exe")
        Return ReadLines(folder, "$SDDR$")
    End Function

    ' Expected $SDDR$ of TwoSpans: top areas with d = 200 - 30, bottom areas with d = 200 - 25.
    Private Shared Sub CheckTwoSpans(ByVal r As String(), ByVal area As Func(Of Double, Double, Double))
        Dim expected = New Object() {2,
            "S1:1", 0, area(25000000.0, 170), area(40000000.0, 175), 0, area(15000000.0, 170), area(10000000.0, 175),
            "S1:2", 0, 0, area(45000000.0, 175), 0, area(12000000.0, 170), 0}
        Assert.Equal(expected.Length, r.Length)
        For i = 0 To r.Length - 1
            If TypeOf expected(i) Is String Then Assert.Equal(expected(i), r(i)) Else Assert.Equal(CDbl(expected(i)), Val(r(i)), 6)
        Next
    End Sub

    <Fact>
    Public Sub EcpDesignsEnvelopeAndTableSpans()
        Dim r = Design(TwoSpans, {0}, 1, 1.5, 1.15, 0.003)
        CheckTwoSpans(r, Function(m, d)
                             Dim a = 0.67 * 30 * 1000
                             Dim xu = Math.Max((a * d - Math.Sqrt((a * d) ^ 2 - 4 * a * 1.5 * m / 2)) / (1.34 * 30 * 500), 0.1 * d)
                             Dim ase1 = a * xu * 1.15 / (1.5 * 360)
                             Return Math.Max(Math.Min(ase1, 0.0005 * 30 * 1000 * d), 1.5 * d)
                         End Function)
        ' Doubly, fy 240: compression steel 30 deep is within 0.2 d (d = 175).
        Dim doubly = Design({1, "S1:1", 200, 25, 30, 0, 7, 9, "F", 1, 1, 25000, 200000, 240, 30, "Envelope", -40000000.0, 0, 0, 0}, {0}, 1, 1.5, 1.15, 0.003)
        Assert.Equal({"S1:1", "0"}, doubly.Skip(1).Take(2))
    End Sub

    <Fact>
    Public Sub AciDesignsInInchPoundAndReturnsSquareMillimetres()
        Dim r = Design(TwoSpans, {0}, 2, 0.9, 0.75, 0.003, 0.005)
        CheckTwoSpans(r, Function(m, d)
                             Dim din = d / 25.4, fc = 30 / 0.0069, fy = 360 / 0.0069
                             Dim mu = m * 0.00885074579349056 * 0.9
                             Dim x = din - Math.Sqrt(din ^ 2 - 2 * mu / (0.85 * fc * 0.9 * 39.37))
                             Return Math.Max(mu / (0.9 * fy * (din - x / 2)), 0.0018 * 39.37 * din) * 645.16
                         End Function)
    End Sub

    <Fact>
    Public Sub Ec2DesignsWithTheMinimumSteel()
        Dim r = Design(TwoSpans, {0}, 3, 1.5, 1.15, 0.0035)
        CheckTwoSpans(r, Function(m, d)
                             Dim omega = 1 - Math.Sqrt(1 - 2 * m / (1000 * d ^ 2 * 20))
                             Return Math.Max(omega * 20 * 1000 * d / (360 / 1.15), 0.0013 * d * 1000)
                         End Function)
    End Sub

    <Fact>
    Public Sub Ec2MomentOverTheSinglyLimitGivesMinusTwo()
        ' 200e6 / (1000 x 175^2 x 20) = 0.327 exceeds 0.8 x 0.448 x (1 - 0.4 x 0.448) = 0.295
        Dim r = Design(New Object() {1}.Concat(Span("S1:1", 7, 9, "Envelope", -200000000.0, 15000000.0, 0, 0)).ToArray(), {0}, 3, 1.5, 1.15, 0.0035)
        ' no area lines follow the -2; the minor moment is designed
        Assert.Equal({"1", "S1:1", "-2", "0"}, r.Take(4))
        Assert.Equal(6, r.Length)
    End Sub

    <Fact>
    Public Sub NotesAreWrittenPerMomentFromTheTemplate()
        Dim notes = Path.Combine(Path.GetTempPath(), "plsd-notes-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(notes)
        Dim r = Design(New Object() {1}.Concat(Span("S1:1", 7, 9, "Envelope", -40000000.0, 15000000.0, 0, 0)).ToArray(), {1, notes, "Region A"}, 3, 1.5, 1.15, 0.0035)
        Assert.Equal({"Single-mxx-S1 1.xlsx", "Single-myy-S1 1.xlsx"}, Directory.GetFiles(notes).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f))
        Using book As New XLWorkbook(Path.Combine(notes, "Single-mxx-S1 1.xlsx"))
            Dim sheet = book.Worksheet("sheet1")
            Assert.Equal("S1:1", sheet.Cell(6, 8).GetString())
            Assert.Equal("Region A", sheet.Cell(7, 8).GetString())
            Assert.Equal(40000000.0, sheet.Cell(19, 4).GetDouble())
            Assert.Equal(175.0, sheet.Cell(22, 4).GetDouble())
            ' the note's required area is the bottom major area of $SDDR$
            Assert.Equal(Val(r(4)), sheet.Cell(62, 4).GetDouble(), 6)
        End Using
    End Sub

End Class
