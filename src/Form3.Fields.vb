' Evaluates a complex field FY across a stack of N regions, together with FZ, EXH, their
' magnitudes and phases, and a PHOTON value, and uses it to search for and display mode
' properties. FUNC_FY_FZ is the core evaluator. HMAX_FY_FZ samples it across the stack, and
' Hyouji_Hz sweeps it across the screen; both keep running maxima and count sign changes of FYR,
' writing them back to Text3 through Text6. Hasamiuchi bisects KZ between two bracket ends using
' only the sign of Gyouretsu's Ret. FUNC_FWHM and HMAX_FFP search the angle shita through FUNC_FFP
' for a half-level crossing and a peak.
Partial Friend Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Label1 shows the remaining-minutes estimate while Hasamiuchi bisects.
    ''' </summary>
    Public WithEvents Label1 As System.Windows.Forms.Label

    '*****  FY　FZ 計算                    *****
    Sub FUNC_FY_FZ(ByRef N As Short, ByRef X As Double, ByRef D As Double(), ByRef B As Double(,,), ByRef E As Double(,),
                   ByRef AN As Double(,), ByRef AZ As Double, ByRef KZ As Double, ByRef AX As Double(), ByRef KX As Double(),
                    ByRef FYR As Double, ByRef FYI As Double, ByRef ABSFY As Double, ByRef SHFY As Double,
                    ByRef FZR As Double, ByRef FZI As Double, ByRef ABSFZ As Double, ByRef SHFZ As Double,
                    ByRef EXHR As Double, ByRef EXHI As Double, ByRef EXH As Double, ByRef SHEXH As Double,
                    ByRef PHOTON As Double, ByRef MODENAME As String)
        ' Regions are numbered 1 to N. Region 1 covers X < 0, regions 2 to N−1 have thicknesses
        ' D(2) to D(N−1), and region N lies beyond their sum. Each region's field is built from
        ' B(I,·,·) and exponentials e^{±(AX(I)+iKX(I))·(X−LI)}, where LI is the region's start.
        ' When an outer region's exponent exceeds 300 in magnitude, FY and FZ are zeroed and the
        ' sub returns at once. ABSFY, EXH, PHOTON and the phases then keep the values the caller
        ' passed in.
        Dim LI As Double, I As Short, FYR1 As Double, FYI1 As Double, FYR2 As Double, FYI2 As Double
        Dim C As Double = 2.99792458E+8  '   光の速度
        ' 1/(C²·MYU0) equals the vacuum permittivity, which is the weight used in the PHOTON
        ' terms.
        Dim MYU0 As Double = 1.256637061435916E-06
        Dim YRk As Double
        Dim FYRt As Double

        ' I = 1 and LI = 0 are exactly what the X < 0 path uses, unchanged.
        I = 1 : LI = 0

        '    2.2.1  FY の領域判定

        If X >= 0 Then

            ' For X ≥ 0, thicknesses are added until LI passes X. Example with N = 4, D(2) = 1,
            ' D(3) = 2 and X = 1.5: I = 2 gives LI = 1, then I = 3 gives LI = 3 and the loop
            ' stops. LI is then stepped back to 1, the start of region 3.
            Do

                I = I + 1

                ' Reaching I = N means X lies past every finite layer. D(N) is never added, so LI
                ' holds D(2)+…+D(N−1), the start of region N.
                If I >= N Then GoTo L01 '   3. へ

                LI = LI + D(I)

            Loop While X > LI


            LI = LI - D(I)

            GoTo L02
        End If

        If Math.Abs(AX(1) * X) > 300 Then
            FYR = 0
            FYI = 0
            FZR = 0
            FZI = 0
            GoTo L04

        Else

            ' Region 1 uses a single wave, B(I,1,·) with e^{(AX+iKX)·X}, where the cos and sin
            ' terms carry the imaginary exponent.
            FYR = FNX(B(I, 1, 0), B(I, 1, 1), Math.Exp(AX(I) * X) * Math.Cos(KX(I) * X), Math.Exp(AX(I) * X) * Math.Sin(KX(I) * X))
            FYI = FNY(B(I, 1, 0), B(I, 1, 1), Math.Exp(AX(I) * X) * Math.Cos(KX(I) * X), Math.Exp(AX(I) * X) * Math.Sin(KX(I) * X))

            ' YRk and FYRt are FNF3X and FNF3Y of (−KZ, AZ), E(I,·) and FY. Only their squares are
            ' used, and only in PHOTON.
            YRk = FNF3X(-KZ, AZ, E(I, 0), E(I, 1), FYR, FYI)
            FYRt = FNF3Y(-KZ, AZ, E(I, 0), E(I, 1), FYR, FYI)

            FZR = FNF3X(E(I, 0), E(I, 1), -KX(I), AX(I), FYR, FYI)
            FZI = FNF3Y(E(I, 0), E(I, 1), -KX(I), AX(I), FYR, FYI)
        End If

        GoTo L03
L01:
        If Math.Abs(AX(I) * (X - LI)) > 300 Then
            FYR = 0
            FYI = 0
            FZR = 0
            FZI = 0
            GoTo L04

        Else

            ' Region N uses the opposite exponent, e^{−(AX+iKX)(X−LI)}, measured from its start
            ' LI. The FZ factor below also flips sign, from (−KX, AX) to (KX, −AX).
            FYR = FNX(B(I, 1, 0), B(I, 1, 1), Math.Exp(-AX(I) * (X - LI)) * Math.Cos(-KX(I) * (X - LI)), Math.Exp(-AX(I) * (X - LI)) * Math.Sin(-KX(I) * (X - LI)))
            FYI = FNY(B(I, 1, 0), B(I, 1, 1), Math.Exp(-AX(I) * (X - LI)) * Math.Cos(-KX(I) * (X - LI)), Math.Exp(-AX(I) * (X - LI)) * Math.Sin(-KX(I) * (X - LI)))
            YRk = FNF3X(-KZ, AZ, E(I, 0), E(I, 1), FYR, FYI)
            FYRt = FNF3Y(-KZ, AZ, E(I, 0), E(I, 1), FYR, FYI)
            FZR = FNF3X(E(I, 0), E(I, 1), KX(I), -AX(I), FYR, FYI)
            FZI = FNF3Y(E(I, 0), E(I, 1), KX(I), -AX(I), FYR, FYI)

        End If
        GoTo L03
L02:
        ' Inside a finite layer, two waves are added: B(I,1,·) with e^{−(AX+iKX)(X−LI)} and
        ' B(I,2,·) with e^{+(AX+iKX)(X−LI)}. No 300 cutoff is applied on this path.
        FYR1 = FNX(B(I, 1, 0), B(I, 1, 1), Math.Exp(-AX(I) * (X - LI)) * Math.Cos(-KX(I) * (X - LI)), Math.Exp(-AX(I) * (X - LI)) * Math.Sin(-KX(I) * (X - LI)))
        FYI1 = FNY(B(I, 1, 0), B(I, 1, 1), Math.Exp(-AX(I) * (X - LI)) * Math.Cos(-KX(I) * (X - LI)), Math.Exp(-AX(I) * (X - LI)) * Math.Sin(-KX(I) * (X - LI)))
        FYR2 = FNX(B(I, 2, 0), B(I, 2, 1), Math.Exp(AX(I) * (X - LI)) * Math.Cos(KX(I) * (X - LI)), Math.Exp(AX(I) * (X - LI)) * Math.Sin(KX(I) * (X - LI)))
        FYI2 = FNY(B(I, 2, 0), B(I, 2, 1), Math.Exp(AX(I) * (X - LI)) * Math.Cos(KX(I) * (X - LI)), Math.Exp(AX(I) * (X - LI)) * Math.Sin(KX(I) * (X - LI)))

        FYR = FYR1 + FYR2
        FYI = FYI1 + FYI2

        YRk = FNF3X(-KZ, AZ, E(I, 0), E(I, 1), FYR, FYI)
        FYRt = FNF3Y(-KZ, AZ, E(I, 0), E(I, 1), FYR, FYI)
        ' FZ takes the difference FY1−FY2 rather than the sum, matching the opposite exponents of
        ' the two waves.
        FZR = FNF3X(KX(I), -AX(I), E(I, 0), E(I, 1), FYR1 - FYR2, FYI1 - FYI2)
        FZI = FNF3Y(KX(I), -AX(I), E(I, 0), E(I, 1), FYR1 - FYR2, FYI1 - FYI2)
' (FYR²−FYI², 2·FYR·FYI) is the complex square of FY; for FY = 1+i it is (0, 2). EXH is minus its
' FNF3 product with (−KZ, AZ) and E(I,·).
L03:
        '    2.2.2  TESLA単位に変換

        EXHR = -FNF3X(-KZ, AZ, E(I, 0), E(I, 1), FYR ^ 2 - FYI ^ 2, 2 * FYR * FYI)
        EXHI = -FNF3Y(-KZ, AZ, E(I, 0), E(I, 1), FYR ^ 2 - FYI ^ 2, 2 * FYR * FYI)
        ABSFY = Math.Sqrt(FYR ^ 2 + FYI ^ 2)


        ' The phase tests run in order, so a later test can overwrite an earlier one. FY = 0 ends
        ' with SHFY = π/2, set by the FYI = 0 test. A negative real FY gives π, a positive one
        ' gives 0, a purely imaginary one gives ±π/2, and every other case goes to FNSHITA.
        If FYR = 0 Then SHFY = (Pi / 2) * Math.Sign(FYI)
        If FYI = 0 Then SHFY = (Pi / 2) * (1 - Math.Sign(FYR))

        If FYI <> 0 And FYR <> 0 Then SHFY = FNSHITA(FYR, FYI)
        ABSFZ = Math.Sqrt(FZR ^ 2 + FZI ^ 2)

        If FZR = 0 Then SHFZ = (Pi / 2) * Math.Sign(FZI)

        If FZI = 0 Then SHFZ = (Pi / 2) * (1 - Math.Sign(FZR))

        If FZI <> 0 And FZR <> 0 Then SHFZ = FNSHITA(FZR, FZI)
        ' AN(I,0)²−AN(I,1)² is the real part of (AN(I,0)+i·AN(I,1))². TE weights |FY|² by it over
        ' C²·MYU0 and the other three squares by MYU0; TM swaps the two weights. Any other
        ' MODENAME leaves PHOTON as passed in.
        If MODENAME = "TE" Then PHOTON = (AN(I, 0) ^ 2 - AN(I, 1) ^ 2) / (C ^ 2 * MYU0) * ABSFY ^ 2 / 4 + MYU0 * (YRk ^ 2 + FYRt ^ 2 + ABSFZ ^ 2) / 4

        If MODENAME = "TM" Then PHOTON = MYU0 * ABSFY ^ 2 / 4 + (AN(I, 0) ^ 2 - AN(I, 1) ^ 2) / (C ^ 2 * MYU0) * (YRk ^ 2 + FYRt ^ 2 + ABSFZ ^ 2) / 4

        EXH = Math.Sqrt(EXHR ^ 2 + EXHI ^ 2)


        ' SHEXH follows the same case order as SHFY, so EXH = 0 also gives π/2.
        If EXHR = 0 Then SHEXH = (Pi / 2) * Math.Sign(EXHI)

        If EXHI = 0 Then SHEXH = (Pi / 2) * (1 - Math.Sign(EXHR))

        If EXHR <> 0 And EXHI <> 0 Then SHEXH = FNSHITA(EXHR, EXHI)

L04:

    End Sub

    '*****  Hasamiuchi  複素数計算用   ********

    Sub Hasamiuchi(ByRef N As Short, ByRef AN As Double(,), ByRef KAi As String, ByRef K0 As Double, ByRef KZ As Double,
                  ByRef L3 As Short, ByRef LL2 As Short, ByRef KZ1 As Double(,), ByRef iiK As Short, ByRef E As Double(,),
                   ByRef EB As Double, ByRef AX As Double(), ByRef KX As Double(), ByRef AD As Double(),
                   ByRef KD As Double(), ByRef D As Double())

        ' Bisects KZ between the two ends in row LL2 of KZ1. KAi starts as six spaces and becomes
        ' "解なし" when the ends give the same sign; otherwise KZ is left at the last midpoint
        ' evaluated. Every exit, whether no sign change, a stop, convergence or an exact zero,
        ' falls through to L04, where the pen and brush are disposed.
        Dim zz1 As Short
        Dim zz3 As Short
        Dim z0 As Double
        Dim z1 As Double
        Dim Epsilon As Double
        Dim AZ As Double
        Dim DELE2 As Double
        Dim DELe4 As Double
        Dim loss As Short
        Dim NowSec As Long
        Dim ElapsedSec As Long
        Dim TotalHalvings As Double
        Dim TotalMinutes As Short
        Dim LeftMinutes As Short
        Dim LeftHalvings As Double
        Dim DoneHalvings As Double
        Dim Y13 As Double
        Dim Ret As Double
        Dim Y1 As Double
        Dim Y3 As Double
        Dim checks2 As Double
        Dim checks1 As Double
        Dim checks3 As Double
        Dim Y2 As Double
        Dim gREDPEN As Pen = New Pen(Color.Black, 1) '黒のPenを作成

        Dim gREBrush As SolidBrush = New SolidBrush(Color.Black)

        ' Epsilon is the relative bracket width at which bisection stops.
        Epsilon = 0.00000001

        loss = -1 : AZ = 0 : DELE2 = 0 : DELe4 = 0 : KAi = "      "


        Dim S1 As Double
        Dim S2 As Double
        Dim StartSec As Long = 0


        ' L3 decides which of KZ1(LL2, 0) and KZ1(LL2, 1) is the z0 end and which is the z1
        ' end.
        If L3 > 0 Then z0 = KZ1(LL2, 0) : z1 = KZ1(LL2, 1) Else z0 = KZ1(LL2, 1) : z1 = KZ1(LL2, 0)


        Y13 = (z0 + z1) / 2


        ' Only the sign of Ret is used by the search below.
        KZ = z0 : Call Gyouretsu(loss, N, AN, EB, E, AX, KX, AD, KD, D, K0, AZ, KZ, Ret, S1, S2)

        Y1 = Ret

        KZ = z1 : Call Gyouretsu(loss, N, AN, EB, E, AX, KX, AD, KD, D, K0, AZ, KZ, Ret, S1, S2)

        Y3 = Ret

        If z0 <> 0 Then zz1 = CShort((Math.Log(Math.Abs(z1 / z0 - 1)) - Math.Log(Epsilon)) / 0.69315)

        Do

            ' Positive values above 1E+60 are divided by 1E+60 before multiplying, keeping the
            ' sign-test product from overflowing; only the sign of each product matters.
            If Y1 > 1.0E+60 Then checks1 = Y1 / 1.0E+60 Else checks1 = Y1
            If Y3 > 1.0E+60 Then checks3 = Y3 / 1.0E+60 Else checks3 = Y3


            ' Ends with the same sign hold no guaranteed sign change, so the search gives up.
            If checks1 * checks3 > 0 Then

                KAi = "解なし" : GoTo L04

            Else

                ' DoEvents lets the window process pending messages between Gyouretsu calls.
                Application.DoEvents()
            End If

            ' stopflag ends the search with KZ at the last trial value it held.
            If stopflag = True Then
                GoTo L04
            End If


            ' On the first pass, StartSec records seconds since midnight from TimeString
            ' (hh:mm:ss), and TotalHalvings records the halvings needed from the starting bracket,
            ' for the time estimate.
            If StartSec = 0 Then

                StartSec = (Val(Mid(TimeString, 1, 2)) * 3600 + Val(Mid(TimeString, 4, 2)) * 60 + Val(Mid(TimeString, 7, 2)))
                TotalHalvings = (Math.Log(Math.Abs(z1 / z0 - 1)) - Math.Log(Epsilon)) / 0.69315

            End If

            KZ = Y13 : Call Gyouretsu(loss, N, AN, EB, E, AX, KX, AD, KD, D, K0, AZ, KZ, Ret, S1, S2)
            Y2 = Ret


            ' The loop stops when the bracket is within 1E-8 of z0 relative to it. KZ then
            ' holds the last midpoint evaluated.
            If Math.Abs(z1 - z0) <= Epsilon * Math.Abs(z0) Then

                GoTo lastnext

            End If

            NowSec = (Val(Mid(TimeString, 1, 2)) * 3600 + Val(Mid(TimeString, 4, 2)) * 60 + Val(Mid(TimeString, 7, 2)))


            ' LeftHalvings is the number of halvings still needed, log2(|z1/z0 - 1| / Epsilon), with
            ' 0.69315 standing in for ln 2. For example, a relative width of 1E-2 gives
            ' log2(1E6), about 19.9 halvings.
            LeftHalvings = (Math.Log(Math.Abs(z1 / z0 - 1)) - Math.Log(Epsilon)) / 0.69315


            If z0 <> 0 Then zz3 = CShort((Math.Log(Math.Abs(z1 / z0 - 1)) - Math.Log(Epsilon)) / 0.69315)

            ElapsedSec = NowSec - StartSec

            DoneHalvings = TotalHalvings - LeftHalvings

            ' On the first pass TotalHalvings and LeftHalvings come from the same bracket.
            ' DoneHalvings is therefore 0, which skips the estimate rather than dividing by zero.
            If DoneHalvings <> 0 Then

                ' Adding 0.9 before Fix rounds up unless the fraction is under 0.1. Example: 120 s
                ' elapsed with 5 halvings done and 10 left gives 120·10/5/60 = 4.0, shown as 4; a
                ' result of 4.2 would show as 5.
                LeftMinutes = Fix(ElapsedSec * LeftHalvings / DoneHalvings / 60 + 0.9)

                ' TotalMinutes is the estimated total minutes. The label is only updated once the total
                ' reaches at least one minute, so short searches show nothing.
                TotalMinutes = Fix(ElapsedSec * TotalHalvings / DoneHalvings / 60)

                If TotalMinutes > 0 Then

                    Label1.Text = " あと" + Str(CShort(LeftMinutes)) + "分"

                End If

            End If


            If Y2 > 1.0E+60 Then

                checks2 = Y2 / 1.0E+60


            Else

                checks2 = Y2

            End If

            ' The end whose sign matches the midpoint is moved. Y1 and Y3 keep the
            ' unscaled value, which is rescaled at the top of the loop.
            If checks1 * checks2 > 0 Then

                z0 = Y13

                Y1 = Y2

                Y13 = (z0 + z1) / 2


            ElseIf checks2 * checks3 > 0 Then

                z1 = Y13

                Y3 = Y2

                Y13 = (z0 + z1) / 2


            Else
                ' The midpoint value is zero (neither product is positive), so Y13 is taken as
                ' the root.
                GoTo Lastnext_

            End If

        Loop While True

Lastnext_:
Lastnext:

L04:
        gREDPEN.Dispose() : gREBrush.Dispose()


    End Sub

    '#########################################################################################

    Sub FUNC_FWHM(ByRef N As Short, ByRef MODENAME As String, ByRef AZ As Double, ByRef KZ As Double, ByRef AX As Double(),
       ByRef KX As Double(), ByRef AD As Double(), ByRef KD As Double(),
       ByRef B As Double(,,),
       ByRef E As Double(,), ByRef ETA As Double(,), ByRef EQNL As Double, ByRef EQNR As Double,
        ByRef shita As Double, ByRef K0 As Double, ByRef D As Double(), ByRef shiko0 As Double,
         ByRef SAD As Double, ByRef EF As Double, ByRef WFMAX As Double, ByRef FWHM As Double)
        ' Bisects shita between −90° and WFMAX degrees for the point where FUNC_FFP's EF equals
        ' 0.5 within 0.001, and returns twice that angle's magnitude as FWHM. The update rule
        ' treats EF as rising with shita: an EF below 0.5 raises the lower end, and one above 0.5
        ' lowers the upper end.
        Dim WFMIN As Double, WFMid As Double, WFMAXR As Double, HWHM As Double

        WFMIN = -90 * System.Math.PI / 180 : WFMAXR = WFMAX * Pi / 180

        shita = WFMIN


        Call FUNC_FFP(N, MODENAME, AZ, KZ, AX, KX, AD, KD, B, E, ETA, EQNL, EQNR, shita, K0, D, shiko0, SAD, EF)


        ' If EF already exceeds 0.5 at −90°, there is no crossing to bracket, so FWHM is 0.
        If EF > 0.5 Then FWHM = 0 : GoTo L50

        Do


            WFMid = (WFMIN + WFMAXR) / 2

            shita = WFMid


            Call FUNC_FFP(N, MODENAME, AZ, KZ, AX, KX, AD, KD, B, E, ETA, EQNL, EQNR, shita, K0, D, shiko0, SAD, EF)


            ' An EF outside 0 to 1 likewise ends the search with FWHM = 0.
            If EF > 1 Or EF < 0 Then FWHM = 0 : GoTo L50 '  EF = 1 or 0   μ < 50G より強い場合


            ' Example: convergence at shita = −12° gives HWHM = −12 and FWHM = 24.
            If Math.Abs(EF - 0.5) <= 0.001 Then HWHM = shita * 180 / Pi : Exit Do

            If EF < 0.5 Then
                WFMIN = shita
            ElseIf EF > 0.5 Then
                WFMAXR = shita
            Else
                ' Every number passes one of the tests above, so this branch is reached only for a
                ' NaN EF, leaving HWHM and FWHM at 0.
                Exit Do
            End If

        Loop

        FWHM = Math.Abs(2 * HWHM)


L50:

    End Sub

    '*****  HMAX FY,FZ  計算              *****


    Sub HMAX_FY_FZ(ByRef N As Short, ByRef D As Double(), ByRef B As Double(,,), ByRef E As Double(,),
                   ByRef AN As Double(,), ByRef AZ As Double, ByRef KZ As Double, ByRef AX As Double(), ByRef KX As Double(),
                   ByRef FYR As Double, ByRef FYI As Double, ByRef ABSFY As Double,
                   ByRef FZR As Double, ByRef FZI As Double, ByRef ABSFZ As Double,
                   ByRef EXH As Double, ByRef PHOTON As Double,
                   ByRef HFY As Double, ByRef HFZ As Double, ByRef HEH As Double, ByRef HFYZ As Double,
                   ByRef PP2 As Double, ByRef MODENAME As String)
        ' Samples FUNC_FY_FZ at 23 evenly spaced X and raises the maxima held in Text4 to Text6
        ' and the mode count in Text3, so repeated calls can only increase them.
        Dim I As Short, X As Double, FY1 As Double, FY2 As Double
        Dim SHFY As Double, SHFZ As Double, SHEXH As Double, SSG As Short
        Dim EXHR As Double, EXHI As Double

        HFY = 0
        FY1 = 0
        HFZ = 0
        FY2 = 0
        HEH = 0
        HFYZ = 0
        Dim MaxYRK As Double
        Dim j As Short
        Dim LL As Double
        Dim K As Short

        ' The running maxima start from the text boxes, not from the zeros above; only HFYZ starts
        ' at 0.
        I = Val(Text3.Text)
        HFY = Val(Text4.Text)
        HFZ = Val(Text5.Text)
        HEH = Val(Text6.Text)
        SSG = 1
        j = 0
        LL = 0
        Dim P As Short
        ' LL is the total thickness of the finite layers 2 to N−1.
        For P = 2 To N - 1 Step 1
            LL = LL + D(P)
        Next

        For K = -1 To 21
            ' K = −1 and K = 21 put one sample a twentieth of LL outside each side, in regions 1
            ' and N.
            X = K * LL / 20.0
            '                 2.1      FYIの計算

            Call FUNC_FY_FZ(N, X, D, B, E, AN, AZ, KZ, AX, KX,
                   FYR, FYI, ABSFY, SHFY, FZR, FZI, ABSFZ, SHFZ,
                   EXHR, EXHI, EXH, SHEXH, PHOTON, MODENAME)
            If ABSFY > HFY Then HFY = ABSFY
            If ABSFZ > HFZ Then HFZ = ABSFZ
            If EXH > HEH Then HEH = EXH
            If PHOTON > HFYZ Then HFYZ = PHOTON
            ' Counts FYR sign changes. j rises and SSG flips whenever FYR's sign is opposite to
            ' SSG. Example: signs +, +, −, −, + give j = 2. A zero FYR never counts, and a
            ' negative first sample counts because SSG starts at 1.
            If Math.Abs(SSG + Math.Sign(FYR)) < 0.001 Then j = j + 1 : SSG = SSG * (-1)

        Next K

        ' The box keeps the larger of its own value and j.
        If I < j Then I = j

        Text3.Text = Str(I)
        Text4.Text = Str(HFY)
        Text5.Text = Str(HFZ)
        Text6.Text = Str(HEH)

        If PP2 = 0 Then GoTo L54
        MaxYRK = HFYZ / PP2

L54:

    End Sub

    '*****  HMAX_FFP 精密計算 *****

    Sub HMAX_FFP(ByRef N As Short, ByRef MODENAME As String, ByRef MODE As Short, ByRef AZ As Double, ByRef KZ As Double, ByRef AX As Double(),
                 ByRef KX As Double(), ByRef AD As Double(), ByRef KD As Double(), ByRef B As Double(,,),
                  ByRef E As Double(,), ByRef ETA As Double(,), ByRef EQNL As Double, ByRef EQNR As Double,
                  ByRef shita As Double, ByRef K0 As Double, ByRef D As Double(), ByRef SAD As Double, ByRef EF As Double,
                 ByRef iMax As Double, ByRef shiko0 As Double, ByRef WFMAX As Double, ByRef FWHM As Double)

        ' Finds the angle of the largest SAD from FUNC_FFP in two passes: a coarse scan from 0 to
        ' |iMax| degrees, then a fine scan around the best coarse point. Example with iMax = 30:
        ' the coarse pass steps 3° over 11 points, and the fine pass steps 0.2° over ±2°.
        Dim ISHI As Short
        Dim MSD0 As Double
        Dim IP As Short
        Dim WF As Double


        ' FWHM stays 90 if no coarse sample falls between 40% and 60% of the running maximum.
        MSD0 = 0 : FWHM = 90

        For IP = 0 To 300 Step 30


            WF = IP * Math.Abs(iMax) / 300
            shita = WF * Pi / 180 '   shitaは　　MMAX 度 に設定する

            Call FUNC_FFP(N, MODENAME, AZ, KZ, AX, KX, AD, KD, B, E, ETA, EQNL, EQNR, shita, K0, D, shiko0, SAD, EF)


            If MSD0 < SAD Then
                MSD0 = SAD
                WFMAX = shita * 180 / Pi
            ElseIf SAD < 0.6 * MSD0 And SAD > 0.4 * MSD0 Then
                ' Example: WF = 10 gives 10·1·2/0.7 ≈ 28.6 for MODE 0 and 10·2·2/2.7 ≈ 14.8 for
                ' MODE 1. A later qualifying sample overwrites an earlier one.
                FWHM = WF * (MODE + 1) * 2 / (0.7 + 2 * (MODE Mod 2))
            End If

        Next

        ' ISHI is the coarse peak's scan index, rounded to Short. The fine pass only updates the
        ' maximum and its angle, never FWHM.
        ISHI = WFMAX * 300 / Math.Abs(iMax)

        For IP = ISHI - 20 To ISHI + 20 Step 2

            WF = IP * Math.Abs(iMax) / 300
            shita = WF * Pi / 180 '   shitaは　　MMAX 度 に設定する

            Call FUNC_FFP(N, MODENAME, AZ, KZ, AX, KX, AD, KD, B, E, ETA, EQNL, EQNR, shita, K0, D, shiko0, SAD, EF)

            If MSD0 < SAD Then MSD0 = SAD : WFMAX = shita * 180 / Pi

        Next

        ' shiko0 is also an input to every FUNC_FFP call above. It is replaced by the peak SAD
        ' only after both passes, and only when MODE > 0.
        If MODE > 0 Then shiko0 = MSD0

    End Sub

    ''' <summary>
    ''' Reloads the stored result from NL5.tmp and rebuilds the field coefficients for the values in
    ''' Text10 to Text16. It then draws the scaled FZI across the window while raising the maxima
    ''' and mode count held in Text3 to Text6.
    ''' </summary>
    Public Sub Hyouji_Hz(ByVal obj As Object, ByVal mypen As System.Drawing.Pen, ByVal myBrush As System.Drawing.SolidBrush, ByVal myFont1 As Font, ByRef bai As Single)

        Dim Zmax As Double, TEF As Double, ABSFY As Double, ABSFZ As Double
        Dim AD As Double(), AL As Double()
        Dim AN(,) As Double
        Dim AX As Double()
        Dim AZ As Double
        Dim B(,,) As Double
        Dim CF(,) As Double
        Dim col As Short
        Dim Comment As String = ""
        Dim D As Double()
        Dim DMD As Short
        Dim DT As String
        Dim E(,) As Double
        Dim EB As Double, EQNL As Double, EQNR As Double
        Dim EXH As Double, EXHI As Double, EXHR As Double
        Dim fname As String
        Dim FILE0 As String
        Dim FX0 As Double, FYI As Double, FYR As Double, FZI As Double, EXHMAX As Double, FZR As Double
        Dim HEH As Double, HFY As Double, HFYZ As Double, HFZ As Double, HFZ0 As Double
        Dim SSG As Short, Zmin As Short, IDV As Short
        Dim iK As Short()
        Dim iMax As Double
        Dim KSTEP As Short, K As Short
        Dim K0 As Double
        Dim KD As Double(), KX As Double()
        Dim KZ As Double
        Dim loss As Short, L1 As Short, L2 As Short, L3 As Short, L4 As Short, L5 As Short, L6 As Short
        Dim FZIMIN As Double
        Dim MODE As Short, KOSUU As Short
        Dim MODENAME As String = ""
        Dim ALH(40) As Double
        Dim ALF(40) As Double
        Dim N As Short, NB1 As Short, NB2 As Short
        Dim NH(40, 1) As Double
        Dim DH(40) As Double
        Dim MaxYRK As Double, PHOTON As Double, PP2 As Double, SHEXH As Double, SHFY As Double, SHFZ As Double
        Dim xg As Single, yg As Single
        Dim WL As Double, WLH As Double, X As Double
        Dim X0 As Single, XC As Single, XC0 As Single
        Dim XMAX As Double
        Dim Xmin As Double, GENKAX As Double, EFh As Double
        Dim Y0 As Single, YC As Single, YC0 As Single

        FILE0 = ""
        DT = ""

        fname = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education\NL5.tmp"
        FileOpen(1, fname, OpenMode.Input)

        ' get_kekka runs while file number 1 is open on NL5.tmp in the Education folder of My
        ' Documents; it supplies N before the arrays are sized.
        Call get_kekka(Comment, loss, L1, L2, L3, L4, L5, L6, N, IDV,
                       NB1, NB2, WLH, XMAX, FX0, iMax, MODENAME, ALH, ALF, NH,
                       DH, iK, CF, KZ, AZ, MODE, DMD, DT, FILE0, PP2)

        FileClose(1)


        ReDim AX(N)
        ReDim KX(N)
        ReDim AD(N)
        ReDim KD(N)
        ReDim D(N)
        ReDim AN(N, 1)
        ReDim AL(N)
        ReDim E(N, 1)

        '************    画面描画データ入力　　     *****************

        XMAX = Val(Text10.Text)
        Xmin = 0 : If Xmin < 0 Or Math.Abs(XMAX) - Xmin <= 0 Then Xmin = 0

        FX0 = Val(Text11.Text)
        iMax = Val(Text12.Text)
        L4 = CShort(Val(Text13.Text))
        IDV = CShort(Val(Text14.Text))
        L2 = CShort(Val(Text15.Text))
        L5 = CShort(Val(Text16.Text))

        Call data_conv(loss, L1, L4, N, WL, WLH, XMAX, MODENAME, AL, ALH, ALF, AN, NH, D, DH, E, EQNL, EQNR, EB)

        ' K0 = 2π/WL, so WL = 1 gives about 6.283.
        K0 = 6.28318530717958 / WL

        Call Kari_keisuu(N, AN, K0, AX, KX, AZ, KZ)
        Call AX_KX2AD_KD(N, AX, KX, AD, KD, D)

        ' B is sized (N, 2, 1) to match its use in FUNC_FY_FZ as B(region, wave 1 or 2, real or
        ' imaginary part).
        ReDim B(N, 2, 1)

        Call FY_keisu(N, B, AX, KX, AD, KD, E)

        X0 = 250
        ' Xmin is 0 here, so GENKAX = 400/|XMAX|, and XMAX must be nonzero.
        GENKAX = 400 / (Math.Abs(XMAX) - Xmin)
        Y0 = 265

        WAKU_NFP_moji(obj, myBrush, myFont1, bai, XMAX, Xmin)

        WAKU_Ey(obj, mypen, bai, L5, XMAX, Xmin, X0, Y0, N, D)

        ' For example, IDV = 0 gives a step of 100, IDV = 5 gives 10, and IDV ≥ 10 gives
        ' 1 when bai = 1. A larger bai also refines the step.
        KSTEP = CShort(1 + Int(99 * 10 ^ (-IDV / 5)) / bai)

        ' The maxima and mode count start from Text3 to Text6, so the plot can only raise them.
        ' HFZ0 fixes the FZ scale before the loop changes HFZ.
        MODE = CShort(Val(Text3.Text))
        HFY = Val(Text4.Text)
        HFZ = Val(Text5.Text)
        HEH = Val(Text6.Text)
        HFZ0 = HFZ

        XC0 = 0
        YC0 = 0
        xg = 0
        yg = 0
        col = 10
        Zmax = 0
        TEF = 0
        Zmin = 0
        SSG = 1
        KOSUU = 0
        EXHMAX = 0

        For K = -800 To 1600 Step KSTEP

            ' K from -800 to 1600 maps X from -|XMAX|/2 to |XMAX|.
            X = K * (Math.Abs(XMAX) - Xmin) / 1600 + Xmin

            Call FUNC_FY_FZ(N, X, D, B, E, AN, AZ, KZ, AX, KX,
                   FYR, FYI, ABSFY, SHFY, FZR, FZI, ABSFZ, SHFZ,
                   EXHR, EXHI, EXH, SHEXH, PHOTON, MODENAME)

            ' EFh is scaled by the FZ maximum read before the loop, not the running maximum.
            ' With FX0 = 0 it keeps its previous value.
            If FX0 < 0 Then
                EFh = FZI / Math.Abs(HFZ0)
            End If

            If ABSFY > HFY Then HFY = ABSFY
            If ABSFZ > HFZ Then HFZ = ABSFZ
            If EXH > HEH Then HEH = EXH
            If PHOTON > HFYZ Then HFYZ = PHOTON
            ' FZIMIN is never assigned before this, so it starts at 0 and only negative FZI lower
            ' it.
            If FZI < FZIMIN Then FZIMIN = FZI

            ' FYR sign changes are counted in the same way as in HMAX_FY_FZ.
            If Math.Abs(SSG + Math.Sign(FYR)) < 0.001 Then KOSUU = KOSUU + 1 : SSG = SSG * (-1)

            If FX0 > 0 Then
                EFh = FZI / AX(1) / E(1, 0) * FX0
            End If

            ' EFh = 1 puts the point at y = 15, EFh = −1 at y = 515, and EFh = 0 at Y0 = 265.
            YC = Y0 - Int(EFh * 250)

            ' Screen x runs from 50 at X = -|XMAX|/2 to 650 at X = |XMAX|.
            XC = Int((X - Xmin) * GENKAX) + X0

            If Xmin = 0 Or X >= Xmin Then

                ' PLOT1 receives the previous and current points, so each sample adds one segment,
                ' and Picture1 is refreshed after every point.
                PLOT1(obj, mypen, bai, L2, XC0, YC0, XC, YC, col)

                Picture1.Refresh()

                ' XC0 and YC0 carry the previous screen point (x in XC0, y in YC0). They are 0
                ' before the first point.
                XC0 = XC
                YC0 = YC

            End If

        Next K

        ' As in HMAX_FY_FZ, the box keeps the larger of its own value and the new count.
        If MODE < KOSUU Then MODE = KOSUU

        Text3.Text = Str(MODE)
        Text4.Text = Str(HFY)
        Text5.Text = Str(HFZ)
        Text6.Text = Str(HEH)

        If PP2 = 0 Then GoTo L04
        MaxYRK = HFYZ / PP2

L04:

    End Sub
End Class
