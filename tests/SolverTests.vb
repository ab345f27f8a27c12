Imports System.IO

Public Class SolverTests

    <Fact>
    Public Sub ComplexHelpersFollowTheirRules()
        ' The square root of 3 + 4j is 2 + j. For -4 + 0j the result is 0 + 2j, so the root is
        ' taken with a non-negative real part.
        Assert.Equal(2.0, FNsqrX(3, 4), 12)
        Assert.Equal(1.0, FNsqrY(3, 4), 12)
        Assert.Equal(0.0, FNsqrX(-4, 0))
        Assert.Equal(2.0, FNsqrY(-4, 0), 12)
        Assert.Equal(3 * Math.PI / 4, FNSHITA(-1, 1), 12)
        ' For (-1, 0) the angle is expected to be -π, not +π, which fixes the branch cut on the
        ' negative real axis.
        Assert.Equal(-Math.PI, FNSHITA(-1, 0), 12)
        Assert.Equal(5.0, Pythag(3, 4), 12)
        ' (1 + j) / (1 - j) = j
        Assert.Equal(0.0, FNF11X(1, 1, 1, -1), 12)
        Assert.Equal(1.0, FNF11Y(1, 1, 1, -1), 12)
        Assert.Equal("-", FNsgn(-0.1))
        ' FNsgn is expected to give "+" for zero, so only strictly negative values are marked "-".
        Assert.Equal("+", FNsgn(0))
    End Sub

    <Fact>
    Public Sub CandidatesAreRankedDescendingAndEqualOnesMerged()
        ' Three candidates 3.17, 3.5 and 3.17 are ranked. The largest index, candidate 2, must
        ' come first, the order must be strictly descending, and the two equal 3.17 entries must
        ' merge, so i3 counts distinct values.
        Dim N As Short = 3, DMD As Short = 10, loss As Short = -1, i3 As Short
        Dim AN(DMD, 1) As Double
        AN(1, 0) = 3.17 : AN(2, 0) = 3.5 : AN(3, 0) = 3.17
        Dim D() As Double = {0, 0, 0.0000002, 0}
        Dim H1(DMD) As Short
        ' K0 is 2π over a 0.78 µm wavelength, given in metres.
        Dim K0 As Double = 2 * Math.PI / 0.00000078
        NR_junban(loss, N, AN, DMD, H1, K0, D, i3)
        Assert.Equal(2, H1(1))
        For j As Integer = 2 To i3
            Assert.True(AN(H1(j - 1), 0) > AN(H1(j), 0))
        Next
        Assert.Equal(3.17, AN(H1(i3), 0))
    End Sub

    <Fact>
    Public Sub AutomaticAngleRangeFollowsTheHalfWidth()
        Dim iMax As Double = -60
        ' A negative range with a half width of 20 is expected to become -30 and, with a zero
        ' width, 90, while a positive range of 45 is expected to stay as it is.
        iMAX_conv(iMax, 20, 0)
        Assert.Equal(-30, iMax)
        iMax = -60
        iMAX_conv(iMax, 0, 0)
        Assert.Equal(90, iMax)
        iMax = 45
        iMAX_conv(iMax, 20, 0)
        Assert.Equal(45, iMax)
    End Sub

    <Fact>
    Public Sub ConfinementFactorsOfTheModeAddUpToOne()
        Calculate()
        Dim f = Fields("NL5.tmp")(4)
        ' After iK(1..3) come κz, αz, MODE, DMD, DT, FILE0, PP2 and then CF(1..3, 0).
        Dim cf() As Double = {Val(f(10)), Val(f(11)), Val(f(12))}
        ' The three factors must sum to 1. The two outer layers of the symmetric slab must match,
        ' and the middle layer must hold more than either.
        Assert.Equal(1.0, cf.Sum(), 6)
        Assert.Equal(cf(0), cf(2), 6)
        Assert.True(cf(1) > cf(0))
        CloseAll()
    End Sub

    <Fact>
    Public Sub TmModeLiesBelowTheTeModeOfTheSameSlab()
        Calculate()
        Dim te As Double = Neff("NL5.tmp")
        Dim f As Form2 = InputScreen()
        ' After Label6 and Command31 run, the header's sixth field must read TM, with an index
        ' above 3.17 but below that of the TE mode.
        Raise(f, "Label6_Click")
        Raise(f, "Command31_Click")
        Assert.Equal("TM", Fields("NL5.tmp")(0)(5))
        Assert.InRange(Neff("NL5.tmp"), 3.17, te - 0.0001)
        CloseAll()
    End Sub

    <Fact>
    Public Sub InputWithInvalidFieldsFallsBackToDefaults()
        FreshFolder()
        Dim lines() As String = File.ReadAllLines(Path.Combine(Education, "NL5-0.DNL"))
        Dim head() As String = lines(0).Split(","c)
        ' Fields 3, 4, 5 and 13 of the header are replaced with unusable values ("0", "-1", "XX",
        ' "99"). They are expected to come back as 2, 0.78, TE and 4.
        head(3) = """0""" : head(4) = """-1""" : head(5) = """XX""" : head(13) = """99"""
        lines(0) = String.Join(",", head)
        File.WriteAllLines(Path.Combine(Education, "NL5-1.DNL"), lines)
        Dim f As Form2 = InputScreen(False)
        Raise(f, "Command1_Click")
        Assert.Equal(2, Val(f.Text4.Text))
        Assert.Equal(0.78, Val(f.Text5.Text))
        Assert.Equal("TE", f.Text6.Text)
        Assert.Equal(4, Val(f.Text14.Text))
        CloseAll()
    End Sub

    <Fact>
    Public Sub FiniteDifferenceRootsAreSortedAndZeroPivotsSwapWithLowerRows()
        ' Lossless roots 2, 3, 4 come back in descending order with their original indices.
        Dim L As Short = 3
        Dim B(L, 2) As Double
        B(1, 0) = 4 : B(2, 0) = 9 : B(3, 0) = 16
        ' Squared roots 4, 9, 16 must end in descending order, with column 2 holding each one's
        ' original row index.
        junbanB(B, L, 10, 0, 0, 0)
        Assert.Equal({16.0, 9.0, 4.0}, {B(1, 0), B(2, 0), B(3, 0)})
        Assert.Equal({3.0, 2.0, 1.0}, {B(1, 2), B(2, 2), B(3, 2)})
        ' x1 = 1, x3 = 2, x2 = 3: the second pivot is zero.
        Dim N As Short = 3
        ' A, bb and xx carry the real part in index 0 and the imaginary part in index 1. The solve
        ' must succeed without any dialog, even though the second pivot is zero.
        Dim A(N, N, 1), bb(N, 1), xx(N, 1) As Double
        A(1, 1, 0) = 1 : A(2, 3, 0) = 1 : A(3, 2, 0) = 1
        bb(1, 0) = 1 : bb(2, 0) = 2 : bb(3, 0) = 3
        Assert.Empty(WithDialogs(Sub() cleq(A, bb, xx, N)))
        Assert.Equal({1.0, 3.0, 2.0}, {xx(1, 0), xx(2, 0), xx(3, 0)})
    End Sub

    <Fact>
    Public Sub BisectionWithAZeroEndRunsToItsEnd()
        Dim f As Form2 = InputScreen()
        Dim n As Short = 3, L3 As Short = -1, LL2 As Short = 1, iiK As Short = 0
        Dim K0 As Double = 2 * Math.PI / 0.00000078, KZ As Double, EB As Double = 3162277660.1683793
        Dim AN(n, 1), E(n, 1), KZ1(1, 1) As Double
        Dim AX(n), KX(n), AD(n), KD(n) As Double
        Dim D() As Double = {0, 0, 0.0000002, 0}
        Dim KAi As String = ""
        AN(1, 0) = 3.17 : AN(2, 0) = 3.5 : AN(3, 0) = 3.17
        For i As Integer = 1 To n
            ' Each layer gets the same E, built from K0, the vacuum permeability μ0 and the speed
            ' of light c.
            E(i, 0) = 1 / (K0 * 1.256637061435916E-06 * 299792458.0)
        Next
        ' The upper end is set just under 3.5 × K0, which is the largest index times K0.
        KZ1(1, 0) = 3.5 * K0 * 0.9999999999
        f.Hasamiuchi(n, AN, KAi, K0, KZ, L3, LL2, KZ1, iiK, E, EB, AX, KX, AD, KD, D)
        ' The time estimate has no halving count to go on from a zero end and is left out.
        Assert.InRange(KZ, 0, KZ1(1, 0))
        CloseAll()
    End Sub

End Class
