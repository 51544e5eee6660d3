' PLBD: $CDF$ + path.txt + $BDD$ -> $BDDR$, and calculation notes when asked.
Public Class PlbdTests

    ' One beam 250 x 500 (depth to the steel), two singly reinforced sections: S1 positive moment,
    ' no torsion; S2 negative moment with torsion. N and mm; fy 400, stirrups 240, fcu 25.
    Private Shared ReadOnly Beam As Object() = {1, "B1", 250, 500, 2,
        "S1", 50, 40, 1, "NF", 25000, 200000, 400, 240, 25, 100000000.0, 100000.0, 0,
        "S2", 50, 40, 1, "NF", 25000, 200000, 400, 240, 25, -150000000.0, 150000.0, 20000000.0}

    Private Shared Function Design(ByVal cdf() As Object, ByVal bdd() As Object, ByVal ParamArray pathLines() As Object) As String()
        Dim folder = NewRunFolder()
        WriteLines(folder, "$CDF$", cdf)
        WriteLines(folder, "path.txt", If(pathLines.Length = 0, New Object() {0}, pathLines))
        WriteLines(folder, "$BDD$", bdd)
        Run(folder, "plbd.exe")
        Return ReadLines(folder, "$BDDR$")
    End Function

    ' Text entries must match the line; numbers must match Val of it.
    Private Shared Sub Expect(ByVal r() As String, ByVal ParamArray expected() As Object)
        Assert.Equal(expected.Length, r.Length)
        For i = 0 To expected.Length - 1
            If TypeOf expected(i) Is String Then
                Assert.Equal(CStr(expected(i)), r(i))
            Else
                Assert.Equal(CDbl(expected(i)), Val(r(i)), 6)
            End If
        Next
    End Sub

    ' ECP singly: block depth x from 0.67 fcu b x (D - x/2) = GamC M, steel 0.67 fcu b x GamS / (GamC fy).
    Private Shared Function EcpAst(ByVal m As Double) As Double
        Dim x = 500 - Math.Sqrt(500 ^ 2 - 2 * 1.5 * m / (0.67 * 25 * 250))
        Return 0.67 * 25 * 250 * x * 1.15 / (1.5 * 400)
    End Function

    <Fact>
    Public Sub EcpDesignsFlexureShearAndTorsion()
        Dim r = Design({1, 1.5, 1.15, 0.003}, Beam)
        Dim shear = Function(v As Double) (v / (250 * 500) - 0.12 * Math.Sqrt(25 / 1.5)) * 250 * 1000 / (240 / 1.15)
        ' S1 without torsion: minimum stirrups, longitudinal from 0.4 sqrt(fcu/GamC) b h less the stirrup force
        Dim stir = 0.35 / (240 / 1.15) * 250 * 1000
        Dim ftor = stir * 2 * (150 + 450) / 1000 * 240 / 400
        Dim lng = 0.4 * Math.Sqrt(25 / 1.5) * 250 * 550 / (400 / 1.15) - ftor
        ' S1: the minimum 0.4/fy b stirrups govern; S2: torsion stress above 0.7 sqrt(fcu/GamC) gives -11
        Expect(r, "1", "B1", "2",
               "S1", "0", 0, EcpAst(100000000.0), "0", 0.4 / 240 * 250 * 1000, "0", stir, lng,
               "S2", "0", EcpAst(150000000.0), 0, "0", shear(150000.0), "-11")
    End Sub

    <Fact>
    Public Sub AciDesignsInInchPoundAndRejectsSmallTorsion()
        Dim r = Design({2, 0.9, 0.75, 0.003, 0.005}, Beam)
        Dim bw = 250 / 25.4, d = 500 / 25.4, fc = 25 / 0.00689476, fy = 400 / 0.00689476
        Dim steel = Function(m As Double)
                        Dim mud = m * 0.00885074579349056 * 0.9
                        Dim da = d - Math.Sqrt(d ^ 2 - 2 * mud / (0.85 * fc * 0.9 * bw))
                        Dim need = mud / (0.9 * fy * (d - da / 2))
                        Return Math.Max(need, Math.Max(200 / fy * bw * d, 3 * Math.Sqrt(fc) / fy * bw * d)) * 25.4 ^ 2
                    End Function
        Dim vc = 0.17 * 0.85 * 5 * 250 * 500
        Dim shear = Function(v As Double) (v - 0.75 * vc) / (0.75 * 240 * 500) * 1000
        ' S2 torsion: Tu / (2 x 0.85 core area x fyv) per metre; longitudinal over the core perimeter
        Dim stir = 20000000.0 * 1000 / (2 * 0.85 * 150 * 450 * 240)
        ' S1 torsion 0 is below the cracking torsion: -12. Its shear needs less than the larger
        ' minimum, 0.35 b / fys, which governs.
        Expect(r, "1", "B1", "2",
               "S1", "0", 0, steel(100000000.0), "0", 0.35 * 250 / 240 * 1000, "-12",
               "S2", "0", steel(150000000.0), 0, "0", shear(150000.0), "0", stir, stir / 1000 * 2 * (150 + 450) * 240 / 400)
    End Sub

    ' S1 forced doubly (alpha 0.5) below the block limit: the tension area and alpha times it, both
    ' in mm2. S2 singly with a moment beyond the section (no real block depth): over reinforced, -2;
    ' its shear needs more steel than Vmax allows: -8.
    <Fact>
    Public Sub AciDoublySectionAreasAreInMm2AndAMomentBeyondTheSectionIsFlagged()
        Dim r = Design({2, 0.9, 0.75, 0.003, 0.005}, {1, "B1", 250, 500, 2,
            "S1", 50, 40, 0, "F", 0.5, 25000, 200000, 400, 240, 25, 100000000.0, 100000.0, 0,
            "S2", 50, 40, 1, "NF", 25000, 200000, 400, 240, 25, 1000000000.0, 1000000.0, 0})
        Dim bw = 250 / 25.4, d = 500 / 25.4, fc = 25 / 0.00689476, fy = 400 / 0.00689476
        Dim mud = 100000000.0 * 0.00885074579349056 * 0.9
        Dim need = mud / (0.9 * fy * (d - (d - Math.Sqrt(d ^ 2 - 2 * mud / (0.85 * fc * 0.9 * bw))) / 2))
        Assert.Equal({"S1", "0"}, r.Skip(3).Take(2))
        Assert.Equal(need * 0.5 * 25.4 ^ 2, Val(r(5)), 6)
        Assert.Equal(Math.Max(need, Math.Max(200 / fy * bw * d, 3 * Math.Sqrt(fc) / fy * bw * d)) * 25.4 ^ 2, Val(r(6)), 6)
        Assert.Equal({"S2", "-2", "-8"}, r.SkipWhile(Function(l) l <> "S2").Take(3))
    End Sub

    ' ECP doubly, not forced, above the balanced moment (about 1.96e8): tension steel on the
    ' moment's face and the couple's steel on the other, for a positive and a negative moment.
    <Fact>
    Public Sub EcpDoublySectionAboveTheBalancedMomentGetsBothFaces()
        Dim r = Design({1, 1.5, 1.15, 0.003}, {1, "B1", 250, 500, 2,
            "S1", 50, 40, 0, "NF", 25000, 200000, 400, 240, 25, 250000000.0, 100000.0, 0,
            "S2", 50, 40, 0, "NF", 25000, 200000, 400, 240, 25, -250000000.0, 100000.0, 0})
        Assert.Equal({"S1", "0"}, r.Skip(3).Take(2))
        Assert.True(Val(r(6)) > Val(r(5)) AndAlso Val(r(5)) > 0, r(5) & " / " & r(6))
        Dim s2 = Array.IndexOf(r, "S2")
        Assert.Equal("0", r(s2 + 1))
        Assert.True(Val(r(s2 + 2)) > Val(r(s2 + 3)) AndAlso Val(r(s2 + 3)) > 0, r(s2 + 2) & " / " & r(s2 + 3))
    End Sub

    ' A doubly section not forced, with kbal (400 kN.m: 0.384) above kz (0.294): the tension and
    ' compression areas are stored, tension on the top face as the EC2 routine does (Istopp False).
    <Fact>
    Public Sub Ec2DoublySectionBeyondTheSinglyLimitGetsBothFaces()
        Dim r = Design({3, 1.5, 1.15, 0.0035}, {1, "B1", 250, 500, 1,
            "S1", 50, 40, 0, "NF", 25000, 200000, 400, 240, 25, 400000000.0, 100000.0, 0})
        Assert.Equal({"S1", "0"}, r.Skip(3).Take(2))
        Assert.True(Val(r(5)) > Val(r(6)) AndAlso Val(r(6)) > 0, r(5) & " / " & r(6))
    End Sub

    <Fact>
    Public Sub Ec2DesignsAndFlagsTorsionWithinCapacity()
        Dim r = Design({3, 1.5, 1.15, 0.0035}, Beam)
        Dim steel = Function(m As Double) (1 - Math.Sqrt(1 - 2 * m / (250 * 500 ^ 2 * 25 / 1.5))) * 25 / 1.5 * 250 * 500 / (400 / 1.15)
        Dim shear = Function(v As Double) v / (0.78 * 500 * 240 * 2.5) * 1000
        ' The EC2 routine stores the positive-moment steel on the top face (Istopp False), as written;
        ' torsion below the section's resistance gives -13 and no areas.
        Expect(r, "1", "B1", "2",
               "S1", "0", steel(100000000.0), 0, "0", shear(100000.0), "-13",
               "S2", "0", 0, steel(150000000.0), "0", shear(150000.0), "-13")
    End Sub

    ' Shear between the 45 degree and the shallow-strut capacities: the strut angle from
    ' sin 2 theta = V / VRd,max(45), and the stirrups over its cotangent.
    <Fact>
    Public Sub Ec2ShearAboveTheShallowStrutCapacityUsesTheStrutAngle()
        Dim r = Design({3, 1.5, 1.15, 0.0035}, {1, "B1", 250, 500, 2,
            "S1", 50, 40, 1, "NF", 25000, 200000, 400, 240, 25, 100000000.0, 400000.0, 0,
            "S2", 50, 40, 1, "NF", 25000, 200000, 400, 240, 25, 100000000.0, 600000.0, 0})
        Dim theta = 0.5 * Math.Asin(400000.0 / (0.18 * 250 * 500 * (1 - 25 / 250) * 25))
        Assert.Equal({"S1", "0"}, r.Skip(3).Take(2))
        Assert.Equal("0", r(7))
        Assert.Equal(400000.0 / (0.78 * 500 * 240 / Math.Tan(theta)) * 1000, Val(r(8)), 6)
        ' Beyond the steepest strut's 506250: the section is too small.
        Dim s2 = Array.IndexOf(r, "S2")
        Assert.Equal({"0", "-6"}, {r(s2 + 1), r(s2 + 4)})
    End Sub

    <Fact>
    Public Sub ReadsTheEnvelopeRecord()
        ' "Envelope" then the largest positive and the largest negative moment.
        Dim r = Design({1, 1.5, 1.15, 0.003}, {1, "B1", 250, 500, 1,
            "S1", 50, 40, 1, "NF", 25000, 200000, 400, 240, 25, "Envelope", 100000000.0, -150000000.0, 100000.0, 0})
        Dim stir = 0.35 / (240 / 1.15) * 250 * 1000
        Dim lng = 0.4 * Math.Sqrt(25 / 1.5) * 250 * 550 / (400 / 1.15) - stir * 1.2 * 240 / 400
        Expect(r, "1", "B1", "1",
               "S1", "0", EcpAst(100000000.0), EcpAst(150000000.0), "0", 0.4 / 240 * 250 * 1000, "0", stir, lng)
    End Sub

    ' An ECP design with calculation notes asked for; returns the notes folder.
    Private Shared Function NotesOfEcpDesign(ByVal bdd() As Object) As String
        Dim folder = NewRunFolder()
        Dim notes = Path.Combine(folder, "notes")
        Directory.CreateDirectory(notes)
        WriteLines(folder, "$CDF$", 1, 1.5, 1.15, 0.003)
        WriteLines(folder, "path.txt", 1, notes)
        WriteLines(folder, "$BDD$", bdd)
        Run(folder, "plbd.exe")
        Return notes
    End Function

    <Fact>
    Public Sub WritesCalculationNotesWhenAsked()
        Dim notes = NotesOfEcpDesign(Beam)
        Assert.Equal(2, Directory.GetFiles(notes, "*-Shear.xlsx").Length)
        Using book As New ClosedXML.Excel.XLWorkbook(Path.Combine(notes, "Single-Flexure-B1S1.xlsx"))
            Dim sheet = book.Worksheet("sheet1")
            Assert.Equal("B1", sheet.Cell(6, 8).GetString())
            Assert.Equal(EcpAst(100000000.0), sheet.Cell(46, 3).GetDouble(), 6)
        End Using
    End Sub

    ' An envelope section's second pass (the negative moment) has its own notes beside the first's.
    <Fact>
    Public Sub EnvelopeNotesKeepBothPasses()
        Dim notes = NotesOfEcpDesign({1, "B1", 250, 500, 1,
            "S1", 50, 40, 1, "NF", 25000, 200000, 400, 240, 25, "Envelope", 100000000.0, -150000000.0, 100000.0, 0})
        Using first As New ClosedXML.Excel.XLWorkbook(Path.Combine(notes, "Single-Flexure-B1S1.xlsx")),
              second As New ClosedXML.Excel.XLWorkbook(Path.Combine(notes, "Single-Flexure-B1S12.xlsx"))
            Assert.Equal(EcpAst(100000000.0), first.Worksheet("sheet1").Cell(46, 3).GetDouble(), 6)
            Assert.Equal(EcpAst(150000000.0), second.Worksheet("sheet1").Cell(46, 3).GetDouble(), 6)
        End Using
    End Sub

End Class
