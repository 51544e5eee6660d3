' PUNCHK: $CDF$ + $PUN$ -> $PUNR$, the least of three capacities.
Public Class PunchkTests

    ' name, Beta, Bo, D, Alpha, fcu, Ro1, Ro2, SAxial
    Private Shared ReadOnly Connection As Object() = {"C1", 0.5, 1.0, 2000, 4, 30, 0.01, 0.004, 0.5}

    Private Shared Function Check(ByVal ParamArray cdf() As Object) As String()
        Dim folder = NewRunFolder()
        WriteLines(folder, "$CDF$", cdf)
        WriteLines(folder, "$PUN$", New Object() {1}.Concat(Connection).ToArray())
        Run(folder, "punchk.exe")
        Return ReadLines(folder, "$PUNR$")
    End Function

    <Fact>
    Public Sub EcpTakesTheLeastOfFlexuralShearAndRotation()
        Dim r = Check(1, 1.5, 1.15, 0.003)
        Assert.Equal({"1", "C1"}, r.Take(2))
        ' flexural 0.316 (0.5 + 0.5) sqrt(30 / 1.5) governs; shear 0.8 (0.2 + 4 x 2000 / 1) sqrt(20) is far larger
        Assert.Equal(0.316 * Math.Sqrt(20), Val(r(2)), 9)
    End Sub

    <Fact>
    Public Sub AciWorksInPsiAndCapsNothingBelow10000Psi()
        Dim r = Check(2, 0.9, 0.75, 0.003, 0.005)
        Dim v1 = Math.Sqrt(30 / 0.0069)
        ' Beta1 0.5 gives 2 + 4 / 0.5 = 10; the rotation term 4 v1 governs
        Assert.Equal(0.75 * 4 * v1 * 0.0069, Val(r(2)), 9)
    End Sub

    ' Beta1 is the column's side ratio, not a length: 4 gives 2 + 4 / 4 = 3, below the rotation term's 4.
    <Fact>
    Public Sub AciSideRatioAboveTwoGoverns()
        Dim folder = NewRunFolder()
        WriteLines(folder, "$CDF$", 2, 0.9, 0.75, 0.003, 0.005)
        WriteLines(folder, "$PUN$", 1, "C1", 4, 1.0, 2000, 4, 30, 0.01, 0.004, 0.5)
        Run(folder, "punchk.exe")
        Assert.Equal(0.75 * 3 * Math.Sqrt(30 / 0.0069) * 0.0069, Val(ReadLines(folder, "$PUNR$")(2)), 9)
    End Sub

    <Fact>
    Public Sub Ec2UsesTheFlexuralValueWithItsMinimum()
        Dim r = Check(3, 1.5, 1.15, 0.0035)
        Dim k = 1 + Math.Sqrt(200 / 2000)
        Dim rol = Math.Sqrt(0.01 * 0.004)
        Dim flex = 0.18 / 1.5 * (k * (100 * rol * 30) ^ (1 / 3) + 0.15 * 0.5)
        Dim vmin = 0.035 * k ^ 1.5 * Math.Sqrt(30)
        Assert.Equal(Math.Max(flex, vmin), Val(r(2)), 9)
    End Sub

    <Fact>
    Public Sub AnUnknownCodeGivesZero()
        Dim r = Check(7)
        Assert.Equal(0.0, Val(r(2)))
    End Sub

End Class
