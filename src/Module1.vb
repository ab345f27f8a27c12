Option Explicit On
Imports System.Runtime.InteropServices
Module Module1

    ''' <summary>
    ''' stopflag is only read here: cg, corth, comqr, Gyouretsu2 and sabunhou check it right after
    ''' Application.DoEvents, so the UI can set it during a long run to make them return with
    ''' partial results.
    ''' </summary>
    Public stopflag As Boolean, endflag As Boolean

    ''' <summary>
    ''' Pi is used by NR_junban for the layer-order terms, by data_conv for the absorption
    ''' conversion and by FNSHITA as the half-turn.
    ''' </summary>
    Public Const Pi As Double = 3.14159265358979

    ''' <summary>
    ''' The ANSI entry point is bound, so each string argument is marshalled as a single-byte LPStr.
    ''' </summary>
    Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" (ByVal hWnd As Integer, <MarshalAs(UnmanagedType.LPStr)> ByVal lpOperation As String, <MarshalAs(UnmanagedType.LPStr)> ByVal lpFile As String, <MarshalAs(UnmanagedType.LPStr)> ByVal lpParameters As String, <MarshalAs(UnmanagedType.LPStr)> ByVal lpDirectory As String, ByVal nShowCmd As Integer) As Integer

    ''' <summary>
    ''' Standard show-window value for ShellExecute's nShowCmd.
    ''' </summary>
    Public Const SW_SHOWNORMAL As Short = 1


    ''' <summary>
    ''' Handles and positions are declared as 32-bit Integers; callers pass form handles through
    ''' Handle.ToInt32().
    ''' </summary>
    Private Declare Function RemoveMenu Lib "user32" (ByVal hMenu As Integer, ByVal nPoSition As Integer, ByVal wFlags As Integer) As Integer
    ''' <summary>
    ''' With bRevert = 0 this returns the window's current system menu handle, which VBRemoveMenu
    ''' then edits in place.
    ''' </summary>
    Private Declare Function GetSystemMenu Lib "user32" (ByVal hWnd As Integer, ByVal bRevert As Integer) As Integer

    ' Options for the RemoveMenu function.
    Private Const MF_BYPOSITION As Integer = &H400
    ' Options for SetWindowLong.
    Private Const MAXIMIZE_BUTTON As Integer = &HFFFEFFFF

    ''' <summary>
    ''' ANDing a style with this mask clears bit &amp;H20000, the standard minimize-box style bit;
    ''' the maximize mask above clears &amp;H10000 in the same way.
    ''' </summary>
    Private Const MINIMIZE_BUTTON As Integer = &HFFFDFFFF
    ''' <summary>
    ''' Index that makes GetWindowLong and SetWindowLong read and write the window style.
    ''' </summary>
    Private Const GWL_STYLE As Short = (-16)
    ''' <summary>
    ''' 32-bit ANSI variant; VBRemoveMenu reads the style through it, masks a bit and writes it
    ''' back.
    ''' </summary>
    Private Declare Function getWindowLong Lib "user32" Alias "GetWindowLongA" (ByVal hWnd As Int32, ByVal lIndex As Int32) As Int32
    ''' <summary>
    ''' Returns the previous style value, which VBRemoveMenu ignores.
    ''' </summary>
    Private Declare Function SetWindowLong Lib "user32" Alias "SetWindowLongA" (ByVal hWnd As Int32, ByVal lIndex As Int32, ByVal dwNewLong As Int32) As Int32
    ''' <summary>
    ''' Values are zero-based item positions in the standard system menu, used with MF_BYPOSITION;
    ''' position 5 is left out because rmClose removes it together with Close.
    ''' </summary>
    Enum RemoveMenuEnum
        rmMove = 1
        rmSize = 2
        rmMinimize = 3
        rmMaximize = 4
        rmClose = 6
    End Enum

    ''' <summary>
    ''' Removes by position, not by command, so each removal shifts later items up: calling rmMove
    ''' (1) and then rmSize (2) removes the original Move and Minimize, because Size has moved into
    ''' position 1.
    ''' </summary>
    Public Sub VBRemoveMenu(ByVal TargetForm As Form, ByVal MenuToRemove As RemoveMenuEnum)
        ' Only used in the minimize and maximize branch to carry the style through the mask.
        Dim windowStyle As Integer
        Dim hMenu As Integer

        ' Get the system menu.
        hMenu = GetSystemMenu(TargetForm.Handle.ToInt32(), 0)

        ' Remove the menu item based on the Form and VBRemoveMenuEnum value passed.
        RemoveMenu(hMenu, MenuToRemove, MF_BYPOSITION)

        ' For minimize and maximize, removing the menu item alone leaves the title-bar button, so
        ' the matching style bit is also cleared.
        Select Case MenuToRemove
            ' Close is removed first at position 6, and then position 5 holds the separator, which
            ' the next call removes.
            Case RemoveMenuEnum.rmClose
                ' The separator bar directly above the Close item is removed as well.
                RemoveMenu(hMenu, MenuToRemove - 1, MF_BYPOSITION)

            ' Both buttons share one read-modify-write of the style; only the mask differs.
            Case RemoveMenuEnum.rmMinimize, RemoveMenuEnum.rmMaximize
                ' Reading the current style first keeps every other style bit when the masked
                ' value is written back.
                windowStyle = getWindowLong(TargetForm.Handle.ToInt32(), GWL_STYLE)
                ' Tell Windows you are removing a button.
                If MenuToRemove = RemoveMenuEnum.rmMaximize Then
                    ' Clears only the maximize-box bit.
                    windowStyle = windowStyle And MAXIMIZE_BUTTON
                Else
                    ' Clears only the minimize-box bit.
                    windowStyle = windowStyle And MINIMIZE_BUTTON
                End If
                ' Writes the masked style back.
                SetWindowLong(TargetForm.Handle.ToInt32(), GWL_STYLE, windowStyle)
        End Select

    End Sub


    ''' <summary>
    ''' Turns per-layer rates into products with thickness: KD(I) = KX(I)·D(I) and AD(I) =
    ''' AX(I)·D(I), for example KX = 1e7 and D = 0.5e-6 give KD = 5. Gyouretsu, FY_keisu and
    ''' CONFINEMENT_factor read AD and KD, so this must run after Kari_keisuu has set AX and KX for
    ''' the current KZ and AZ.
    ''' </summary>
    Sub AX_KX2AD_KD(ByRef N As Short, ByRef AX() As Double, ByRef KX() As Double, ByRef AD() As Double, ByRef KD() As Double, ByRef D() As Double)
        Dim I As Short
        ' Index N is skipped, and so is layer 1, whose D is never filled by data_conv; only
        ' interior values and layer N-1's are used afterwards.
        For I = 1 To N - 1
            KD(I) = KX(I) * D(I)
            AD(I) = AX(I) * D(I)
        Next
    End Sub


    ''' <summary>
    ''' Sets the bounds AZ0(Li,0..1) from the imaginary indices at sorted positions H2(Li) and
    ''' H2(Li+1) times -K0, then cuts that span into NB2 equal parts and returns part LL3 in
    ''' AZ1(LL3,0..1). With bounds -2 and -1, NB2 = 4 and LL3 = 2 the part is -1.75 to -1.5. H2 is
    ''' the descending order that Ni_junban builds.
    ''' </summary>
    Sub AZ_shoki(ByRef N As Short, ByRef LL3 As Short, ByRef NB2 As Short, ByRef AZ0(,) As Double, ByRef AZ1(,) As Double, ByRef KZ1(,) As Double, ByRef AN(,) As Double, ByRef K0 As Double, ByRef H2() As Short, ByRef Li As Short)
        ' The minus sign turns each listed imaginary index into a K0-scaled AZ bound.
        AZ0(Li, 0) = -AN(H2(Li), 1) * K0
        AZ0(Li, 1) = -AN(H2(Li + 1), 1) * K0
        ' Start of part LL3: the lower end of the linear interpolation from AZ0(Li,0) toward
        ' AZ0(Li,1).
        AZ1(LL3, 0) = AZ0(Li, 0) - (AZ0(Li, 0) - AZ0(Li, 1)) * (LL3 - 1) / NB2
        AZ1(LL3, 1) = AZ0(Li, 0) - (AZ0(Li, 0) - AZ0(Li, 1)) * LL3 / NB2
    End Sub


    ''' <summary>
    ''' For a given KZ and AZ, computes each layer's share of the field integral from the FY_keisu
    ''' coefficients B and normalizes so the real parts of CF(1..N,0) add up to 1, with the sum
    ''' before normalizing left in PP2. Every layer is weighted by the real and imaginary parts of
    ''' E(I) times (KZ + jAZ). AD, KD and AX, KX must come from the same KZ and AZ as B.
    ''' </summary>
    Sub CONFINEMENT_factor(ByRef N As Short, ByRef AZ As Double, ByRef KZ As Double, ByRef B(,,) As Double, ByRef AX() As Double, ByRef KX() As Double, ByRef AD() As Double, ByRef KD() As Double, ByRef D() As Double, ByRef iK() As Short, ByRef E(,) As Double, ByRef CF(,) As Double, ByRef PP2 As Double)
        ' If either outer layer has no decay (AX = 0), its integral over a half-infinite range has
        ' no closed form here, so CF and PP2 are left unchanged.
        If AX(1) = 0 Or AX(N) = 0 Then Exit Sub

        Dim BR1, BI1, BR2, BI2, S, CS, SN As Double
        Dim I As Short
        Dim SumR As Double = 0
        Dim SumI As Double = 0

        ' Interior layers: S is the closed-form integral over the layer thickness of the field
        ' built from B(I,1) and B(I,2) with exponents ±(AD + jKD).
        For I = 2 To N - 1
            BR1 = B(I, 1, 0)
            BI1 = B(I, 1, 1)
            BR2 = B(I, 2, 0)
            BI2 = B(I, 2, 1)
            ' Angle terms for the cross term between the two coefficients, which oscillates with
            ' 2·KD.
            CS = Math.Cos(2 * KD(I))
            SN = Math.Sin(2 * KD(I))
            ' KX = 0 branch: the cross term becomes linear in D. This is the limit of the general
            ' term, since with small KD the value CS - 1 is near 0 and SN is near 2·KD, so
            ' FNF3Y(...)/(2·KX) tends to Re(B2·conj(B1))·D.
            If KX(I) = 0 Then
                S = ((BR2 ^ 2 + BI2 ^ 2) * (Math.Exp(2 * AD(I)) - 1) - (BR1 ^ 2 + BI1 ^ 2) * (Math.Exp(-2 * AD(I)) - 1)) / (4 * AX(I)) + FNX(BR2, BI2, BR1, -BI1) * D(I)
            ElseIf AX(I) = 0 Then
                ' AX = 0 branch: (e^{2AD} - 1)/(4·AX) tends to D/2 as AX goes to 0, so both
                ' squared magnitudes get D/2.
                S = (BR2 ^ 2 + BI2 ^ 2 + (BR1 ^ 2 + BI1 ^ 2)) * D(I) / 2 + FNF3Y(BR2, BI2, BR1, -BI1, CS - 1, SN) / (2 * KX(I))
            Else
                ' General case, where both AX and KX are nonzero and the exponential and
                ' oscillating terms are both kept.
                S = ((BR2 ^ 2 + BI2 ^ 2) * (Math.Exp(2 * AD(I)) - 1) - (BR1 ^ 2 + BI1 ^ 2) * (Math.Exp(-2 * AD(I)) - 1)) / (4 * AX(I)) + FNF3Y(BR2, BI2, BR1, -BI1, CS - 1, SN) / (2 * KX(I))
            End If
            ' Complex weight E(I)·(KZ + jAZ) times S, with the real part in column 0 and the
            ' imaginary part in column 1.
            CF(I, 0) = FNX(E(I, 0), E(I, 1), KZ, AZ) * S
            CF(I, 1) = FNY(E(I, 0), E(I, 1), KZ, AZ) * S
            SumR = SumR + CF(I, 0)
            SumI = SumI + CF(I, 1)
        Next
        ' Outer layer 1 decays away from its single interface, so its integral is |B|²/|4·AX(1)|;
        ' only B(1,1,0) is squared because FY_keisu fixes B(1,1) at 1 + 0j.
        CF(1, 0) = FNX(E(1, 0), E(1, 1), KZ, AZ) * B(1, 1, 0) ^ 2 / Math.Abs(4 * AX(1))
        CF(1, 1) = FNY(E(1, 0), E(1, 1), KZ, AZ) * B(1, 1, 0) ^ 2 / Math.Abs(4 * AX(1))
        ' Layer N keeps its full complex coefficient, so both parts are squared.
        CF(N, 0) = FNX(E(N, 0), E(N, 1), KZ, AZ) * (B(N, 1, 0) ^ 2 + B(N, 1, 1) ^ 2) / Math.Abs(4 * AX(N))
        CF(N, 1) = FNY(E(N, 0), E(N, 1), KZ, AZ) * (B(N, 1, 0) ^ 2 + B(N, 1, 1) ^ 2) / Math.Abs(4 * AX(N))
        ' Only real parts make up the normalizer; the imaginary sum is not used.
        PP2 = SumR + CF(1, 0) + CF(N, 0)
        ' Both parts are divided by the same real PP2, so afterwards the real parts sum to 1; for
        ' example raw real parts 2, 6 and 2 give PP2 = 10 and fractions 0.2, 0.6 and 0.2.
        For I = 1 To N
            CF(I, 0) = CF(I, 0) / PP2
            CF(I, 1) = CF(I, 1) / PP2
        Next
    End Sub


    ''' <summary>
    ''' Reads one record from file number 1, which the caller must already have opened for input, in
    ''' the order put2_kekka writes: 40 scalar fields, three 40-value rows (real index source,
    ''' imaginary index source, thicknesses), N values of iK, 7 scalars, then N real and N imaginary
    ''' values of CF. Input reads field by field, so only the counts align the data, not the line
    ''' breaks. Out-of-range values are replaced by defaults.
    ''' </summary>
    Sub get_kekka(ByRef Comment As String, ByRef loss As Short, ByRef L1 As Short, ByRef L2 As Short, ByRef L3 As Short, ByRef L4 As Short, ByRef L5 As Short, ByRef L6 As Short, ByRef N As Short, ByRef IDV As Short, ByRef NB1 As Short, ByRef NB2 As Short, ByRef WLH As Double, ByRef XMAX As Double, ByRef FX0 As Double, ByRef iMax As Double, ByRef MODENAME As String, ByRef ALH() As Double, ByRef ALF() As Double, ByRef NH(,) As Double, ByRef DH() As Double, ByRef iK() As Short, ByRef CF(,) As Double, ByRef KZ As Double, ByRef AZ As Double, ByRef MODE As Short, ByRef DMD As Short, ByRef DT As String, ByRef FILE0 As String, ByRef PP2 As Double)
        ' Index 0 is never used; fields go into item(1..40). Every 40-wide array passed in
        ' therefore needs an upper bound of at least 40.
        Dim item(40) As String
        Dim I1 As Short

        ' The first row of 40 scalar fields; fields 7, 9 and 20 to 40 are read but ignored.
        For I1 = 1 To 40
            Input(1, item(I1))
        Next
        Comment = item(1)
        ' Flags are rounded with Int(x + 0.5): "0.6" gives 1 and is kept, while "0" or an empty
        ' field gives 0, which is outside ±1 and becomes -1.
        loss = CShort(Int(Val(item(2)) + 0.5))
        ' Each ±1 flag falls back to a fixed value, so later code can rely on it being exactly 1
        ' or -1.
        If loss <> 1 And loss <> -1 Then loss = -1
        L1 = CShort(Int(Val(item(3)) + 0.5))
        If L1 < 0 Or L1 > 3 Then L1 = 1
        ' N is not range-checked except for 0, which becomes 3; it sets how many iK and CF values
        ' are read below.
        N = CShort(Val(item(4)))
        If N = 0 Then N = 3
        WLH = Val(item(5))
        If WLH = 0 Then WLH = 0.78
        MODENAME = item(6)
        ' Any text other than exactly "TM" is treated as "TE", so data_conv always sets E and EB
        ' for one of the two.
        If MODENAME <> "TM" Then MODENAME = "TE"
        L3 = CShort(Int(Val(item(8)) + 0.5))
        If L3 <> 1 And L3 <> -1 Then L3 = 1
        XMAX = Val(item(10))
        ' A zero XMAX becomes -1, and data_conv replaces any negative XMAX with its automatic
        ' value.
        If XMAX = 0 Then XMAX = -1
        FX0 = Val(item(11))
        If FX0 = 0 Then FX0 = -0.3
        iMax = Val(item(12))
        If iMax = 0 Then iMax = -60
        L4 = CShort(Int(Val(item(13)) + 0.5))
        If L4 <> -1 And L4 <> 1 Then L4 = -1
        IDV = CShort(Val(item(14)))
        If IDV < 1 Or IDV > 10 Then IDV = 7
        L2 = CShort(Int(Val(item(15)) + 0.5))
        If L2 <> 1 And L2 <> -1 Then L2 = -1
        L5 = CShort(Int(Val(item(16)) + 0.5))
        If L5 <> 1 And L5 <> -1 Then L5 = -1
        L6 = CShort(Int(Val(item(17)) + 0.5))
        If L6 <> 1 And L6 <> -1 Then L6 = -1
        NB1 = CShort(Val(item(18)))
        ' NB1 and NB2 are the subdivision counts used by KZ_shoki2 and AZ_shoki; anything outside
        ' 1 to 10000 falls back to 1 and 3.
        If NB1 < 1 Or NB1 > 10000 Then NB1 = 1
        NB2 = CShort(Val(item(19)))
        If NB2 < 1 Or NB2 > 10000 Then NB2 = 3

        ' Second row: depending on L1 it holds ALH values or the real index NH(,0).
        For I1 = 1 To 40
            Input(1, item(I1))
        Next
        For I1 = 1 To 40
            ' L1 packs two choices: its low bit picks the real part (even gives ALH, odd gives
            ' NH(,0)) and its high bit picks the imaginary part (0 or 1 gives ALF, 2 or 3 gives
            ' NH(,1)); data_conv uses the same split, so L1 = 2 means ALH for the real part and
            ' NH(,1) for the imaginary part.
            If L1 = 0 Or L1 = 2 Then
                ALH(I1) = Val(item(I1))
            Else
                NH(I1, 0) = Val(item(I1))
            End If
        Next

        For I1 = 1 To 40
            Input(1, item(I1))
        Next
        For I1 = 1 To 40
            ' The array not chosen keeps whatever values it had before.
            If L1 = 0 Or L1 = 1 Then
                ALF(I1) = Val(item(I1))
            Else
                NH(I1, 1) = Val(item(I1))
            End If
        Next

        For I1 = 1 To 40
            Input(1, item(I1))
        Next
        ' Thicknesses in the units data_conv divides by 1e6 to get metres.
        For I1 = 1 To 40
            DH(I1) = Val(item(I1))
        Next

        ' ReDim without Preserve discards old contents and sizes iK to N, matching the N fields
        ' read next.
        ReDim iK(N)
        For I1 = 1 To N
            Input(1, item(I1))
        Next
        For I1 = 1 To N
            iK(I1) = CShort(Val(item(I1)))
        Next

        ' Seven scalars in the same order put2_kekka writes them.
        For I1 = 1 To 7
            Input(1, item(I1))
        Next
        KZ = Val(item(1))
        AZ = Val(item(2))
        MODE = CShort(Val(item(3)))
        DMD = CShort(Val(item(4)))
        DT = item(5)
        FILE0 = item(6)
        PP2 = Val(item(7))

        ' CF is resized to N rows; its real column is read first and then its imaginary column,
        ' each as N fields.
        ReDim CF(N, 1)
        For I1 = 1 To N
            Input(1, item(I1))
        Next
        For I1 = 1 To N
            ' Val reads the dot that Str writes, whatever the system's decimal separator.
            CF(I1, 0) = Val(item(I1))
        Next
        For I1 = 1 To N
            Input(1, item(I1))
        Next
        For I1 = 1 To N
            CF(I1, 1) = Val(item(I1))
        Next
    End Sub


    ''' <summary>
    ''' Builds the (2N-2)×(2N-2) complex boundary-condition matrix for the trial KZ and AZ, reduces
    ''' it to triangular form and returns the determinant in S1 + jS2. When loss &gt; 0 the full
    ''' complex value is returned; otherwise FKZ receives S1 or S2 only if the determinant is almost
    ''' purely real or purely imaginary, and S1 and S2 are set to 0 in every other case. EB is
    ''' changed in place, so a rescaled EB carries over into the caller's next call.
    ''' </summary>
    Sub Gyouretsu(ByRef loss As Short, ByRef N As Short, ByRef AN(,) As Double, ByRef EB As Double, ByRef E(,) As Double, ByRef AX() As Double, ByRef KX() As Double, ByRef AD() As Double, ByRef KD() As Double, ByRef D() As Double, ByRef K0 As Double, ByRef AZ As Double, ByRef KZ As Double, ByRef FKZ As Double, ByRef S1 As Double, ByRef S2 As Double)
        Dim A(,,) As Double
        Dim XR, XI, DD, ER, EI, GR, GI As Double
        Dim I, J, K As Short
        ' One amplitude for each outer layer and two for each interior layer: 2(N-2) + 2 = 2N - 2,
        ' so N = 3 gives a 4×4 matrix.
        Dim L As Short = 2 * N - 2
        Dim TMP As Double

        ' AX and KX depend on KZ and AZ, so they and AD, KD are rebuilt on every call before the
        ' matrix uses them.
        Kari_keisuu(N, AN, K0, AX, KX, AZ, KZ)
        AX_KX2AD_KD(N, AX, KX, AD, KD, D)
        ' Last index 0 holds the real part and 1 the imaginary part of each entry.
        ReDim A(L, L, 1)

' Elimination overwrites A and EB may have just changed, so the whole matrix is rebuilt from zero
' after each restart.
Restart:
        For K = 0 To 1
            For I = 1 To L
                For J = 1 To L
                    A(I, J, K) = 0
                Next
            Next
        Next
        ' Layer 1's single amplitude is column 1: row 1 is field continuity at its interface and
        ' row 2 the derivative row, weighted by EB·E·(AX + jKX)/K0.
        A(1, 1, 0) = 1
        A(1, 1, 1) = 0
        A(2, 1, 0) = -EB * FNX(E(1, 0), E(1, 1), AX(1), KX(1)) / K0
        A(2, 1, 1) = -EB * FNY(E(1, 0), E(1, 1), AX(1), KX(1)) / K0
        ' Layer N's single amplitude is column L and enters the last interface's two rows with the
        ' opposite sign.
        A(L - 1, L, 0) = -1
        A(L - 1, L, 1) = 0
        A(L, L, 0) = -EB * FNX(E(N, 0), E(N, 1), AX(N), KX(N)) / K0
        A(L, L, 1) = -EB * FNY(E(N, 0), E(N, 1), AX(N), KX(N)) / K0
        For I = 2 To N - 1
            ' At the left interface both amplitudes enter unpropagated; odd rows match the field
            ' and even rows match EB-weighted derivatives.
            A(2 * I - 3, 2 * I - 2, 0) = -1
            A(2 * I - 3, 2 * I - 2, 1) = 0
            A(2 * I - 3, 2 * I - 1, 0) = -1
            A(2 * I - 3, 2 * I - 1, 1) = 0
            ' Every even row is multiplied by EB, so changing EB scales the determinant by
            ' EB^(N-1) and leaves its zeros where they were: EB × 10 with N = 3 multiplies it by
            ' 100.
            XR = EB * FNX(E(I, 0), E(I, 1), AX(I), KX(I)) / K0
            XI = EB * FNY(E(I, 0), E(I, 1), AX(I), KX(I)) / K0
            ' Each amplitude is propagated across the thickness as exp(-(AD + jKD)) or exp(+(AD +
            ' jKD)) before it reaches the right interface.
            ER = FNEXPX(-AD(I), -KD(I))
            EI = FNEXPY(-AD(I), -KD(I))
            GR = FNEXPX(AD(I), KD(I))
            GI = FNEXPY(AD(I), KD(I))
            ' Derivative row at the left interface: the two terms have opposite signs because the
            ' exponents have opposite signs.
            A(2 * I - 2, 2 * I - 2, 0) = -XR
            A(2 * I - 2, 2 * I - 2, 1) = -XI
            A(2 * I - 2, 2 * I - 1, 0) = XR
            A(2 * I - 2, 2 * I - 1, 1) = XI
            ' Field row at the right interface, using the propagated factors.
            A(2 * I - 1, 2 * I - 2, 0) = ER
            A(2 * I - 1, 2 * I - 2, 1) = EI
            A(2 * I - 1, 2 * I - 1, 0) = GR
            A(2 * I - 1, 2 * I - 1, 1) = GI
            ' Derivative row at the right interface: the derivative weight times each propagated
            ' factor, again with opposite signs.
            A(2 * I, 2 * I - 2, 0) = FNX(XR, XI, ER, EI)
            A(2 * I, 2 * I - 2, 1) = FNY(XR, XI, ER, EI)
            A(2 * I, 2 * I - 1, 0) = -FNX(XR, XI, GR, GI)
            A(2 * I, 2 * I - 1, 1) = -FNY(XR, XI, GR, GI)
        Next

        ' Determinant by elimination
Eliminate:
        ' Forward elimination without pivoting; a zero pivot jumps to Pivot, which changes row K
        ' and starts elimination again from the top.
        For K = 1 To L - 1
            For I = K + 1 To L
                For J = L To K Step -1
                    ' |pivot|² is rechecked on every update, so a zero pivot is caught before any
                    ' division.
                    DD = A(K, K, 0) ^ 2 + A(K, K, 1) ^ 2
                    If DD = 0 Then GoTo Pivot
                    ' A(I,J) -= A(I,K)·A(K,J)/A(K,K), with the division done as multiplication by
                    ' conj(A(K,K)) over |A(K,K)|².
                    A(I, J, 0) = A(I, J, 0) - ((A(I, K, 0) * A(K, J, 0) - A(I, K, 1) * A(K, J, 1)) * A(K, K, 0) + (A(I, K, 1) * A(K, J, 0) + A(I, K, 0) * A(K, J, 1)) * A(K, K, 1)) / DD
                    A(I, J, 1) = A(I, J, 1) - ((A(I, K, 1) * A(K, J, 0) + A(I, K, 0) * A(K, J, 1)) * A(K, K, 0) + (A(I, K, 1) * A(K, J, 1) - A(I, K, 0) * A(K, J, 0)) * A(K, K, 1)) / DD
                Next
            Next
        Next
        ' After elimination A is upper triangular, so the determinant is the complex product of
        ' its diagonal, accumulated here.
        S1 = A(1, 1, 0)
        S2 = A(1, 1, 1)
        For K = 2 To L
            TMP = S1 * A(K, K, 0) - S2 * A(K, K, 1)
            S2 = S1 * A(K, K, 1) + S2 * A(K, K, 0)
            S1 = TMP
            ' If the running product falls below 1e-60 in both parts, EB is raised tenfold, which
            ' scales later products up by 10^(N-1), and the matrix is rebuilt; there is no limit
            ' on how many restarts can happen.
            If Math.Abs(S1) < 1.0E-60 And Math.Abs(S2) < 1.0E-60 Then
                EB = EB * 10
                GoTo Restart
            End If
            ' Too-large products are handled the same way with EB divided by 10.
            If Math.Abs(S1) > 1.0E+60 Or Math.Abs(S2) > 1.0E+60 Then
                EB = EB / 10
                GoTo Restart
            End If
        Next
        ' With loss > 0 the caller uses S1 and S2 directly.
        If loss > 0 Then Exit Sub
        ' The determinant counts as real when |S2/S1| < 1e-8, and FKZ then gets the real part.
        If S1 <> 0 AndAlso Math.Abs(S2 / S1) < 0.00000001 Then
            FKZ = S1
            Exit Sub
        End If
        If S2 <> 0 AndAlso Math.Abs(S1 / S2) < 0.00000001 Then
            FKZ = S2
            Exit Sub
        End If

' Reached by falling through from above, with K = L + 1 after the product loop, and then FindRow
' at once sets S1 and S2 to 0. It is also reached from Eliminate when pivot K is zero.
Pivot:
        ' Rows are searched from the bottom up for a nonzero entry in column K.
        I = L + 1
FindRow:
        I = I - 1
        ' No row below K has a nonzero entry in column K, so the matrix is singular and the
        ' determinant is returned as 0.
        If I <= K Then
            S1 = 0
            S2 = 0
            Exit Sub
        End If
        ' Rows with a zero in column K cannot supply a pivot.
        If A(I, K, 0) = 0 And A(I, K, 1) = 0 Then GoTo FindRow
        For J = 1 To L
            A(K, J, 0) = A(K, J, 0) + A(I, J, 0)
            A(K, J, 1) = A(K, J, 1) + A(I, J, 1)
        Next
        ' Elimination restarts from K = 1; already-cleared columns give zero multipliers, so only
        ' the remaining columns change.
        GoTo Eliminate
    End Sub


    ''' <summary>
    ''' Takes the KZ bracket LL from real indices at sorted positions H1(LL) and H1(LL+1) times K0,
    ''' moving both ends inward by a relative 1e-10. Because H1 is in descending order, the upper
    ''' end is lowered and the lower end raised, so neither end equals an index times K0 exactly.
    ''' </summary>
    Sub KZ_shoki1(ByRef LL As Short, ByRef KZ0(,) As Double, ByRef AN(,) As Double, ByRef K0 As Double, ByRef H1() As Short)
        KZ0(LL, 0) = AN(H1(LL), 0) * K0 * 0.9999999999
        KZ0(LL, 1) = AN(H1(LL + 1), 0) * K0 * 1.0000000001
    End Sub

    ''' <summary>
    ''' Cuts the bracket KZ0(LL,·) into NB1 adjacent parts in KZ1(I,0..1), each running from higher
    ''' to lower KZ. With bounds 10 and 9 and NB1 = 2 the parts are 10 to 9.5 and 9.5 to 9. The
    ''' inner boundaries are written only when loss &gt; 0 or iiK &gt; 0.
    ''' </summary>
    Sub KZ_shoki2(ByRef loss As Short, ByRef iiK As Short, ByRef LL As Short, ByRef KZ0(,) As Double, ByRef KZ1(,) As Double, ByRef NB1 As Short)
        ' KZ Initial Values
        Dim I As Short
        ' The first part starts at the top of the bracket; its end is the whole bracket unless the
        ' loop below replaces it.
        KZ1(1, 0) = KZ0(LL, 0)
        KZ1(1, 1) = KZ0(LL, 1)
        ' Set before the loop, which only reaches I = NB1 - 1, so the last part always ends at the
        ' bottom of the bracket; with NB1 = 1 there is one part.
        KZ1(NB1, 1) = KZ0(LL, 1)
        For I = 1 To NB1 - 1
            If loss > 0 Or iiK > 0 Then KZ1(I, 1) = KZ0(LL, 1) + (KZ0(LL, 0) - KZ0(LL, 1)) * (NB1 - I) / NB1
            If loss > 0 Or iiK > 0 Then KZ1(I + 1, 0) = KZ1(I, 1)
        Next
    End Sub

    ''' <summary>
    ''' Makes a descending, duplicate-free ordering of candidate imaginary values in H2 and returns
    ''' their count in I4. Candidates are the N layer values AN(i,1) and, for each layer,
    ''' n'·n''/(KZ/K0) and n''/n'·(KZ/K0), where KZ comes from KZ1(LL2,0). The 2N derived values are
    ''' stored in AN rows N+1 to 3N, so AN, W (sized DMD) and H2 must hold at least 3N rows.
    ''' </summary>
    Sub Ni_junban(ByRef LL2 As Short, ByRef N As Short, ByRef DMD As Short, ByRef AN(,) As Double, ByRef H2() As Short, ByRef K0 As Double, ByRef KZ1(,) As Double, ByRef I4 As Short)
        ' W is a working copy that the sort destroys by marking chosen entries.
        Dim W(DMD) As Double
        Dim I, Cnt, J As Short

        ' The first N candidates are the layers' own imaginary indices.
        For I = 1 To N
            W(I) = AN(I, 1)
        Next
        ' I4 is the next free slot and, after the decrement below, the last used slot.
        I4 = N + 1
        For J = 1 To N
            ' Two derived candidates per layer use the ratio KZ/K0 from the start of part LL2.
            AN(I4, 1) = AN(J, 0) * AN(J, 1) / (KZ1(LL2, 0) / K0)
            W(I4) = AN(I4, 1)
            I4 = I4 + 1
            AN(I4, 1) = AN(J, 1) / AN(J, 0) * (KZ1(LL2, 0) / K0)
            W(I4) = AN(I4, 1)
            I4 = I4 + 1
        Next
        ' Undo the final increment so I4 is the highest filled index, 3N.
        I4 = I4 - 1

        ' Re-ranking descending order, merging equal values
        Cnt = 0
        ' Selection sort: each pass picks the largest value still unmarked and then marks it with
        ' -1e10 so later passes skip it.
        For J = 1 To I4
            H2(J) = 1
            For I = 1 To I4 - 1
                ' A value equal to the current best is marked as used and counted once; later
                ' positions in H2 stop being valid, which is why I4 is reduced afterwards. For
                ' values 1, 1, 3, H2 begins 3, 1 and I4 ends at 2.
                If W(H2(J)) = W(I + 1) And W(I + 1) > -10000000000.0 Then
                    W(I + 1) = -10000000000.0
                    Cnt = Cnt + 1
                End If
                ' Ties do not replace the current best, so the earliest index of equal values is
                ' kept.
                If W(H2(J)) < W(I + 1) Then H2(J) = I + 1
            Next
            ' The chosen entry is marked, and the next pass starts again from index 1.
            W(H2(J)) = -10000000000.0
        Next
        ' Only H2(1..I4) are meaningful after duplicates are removed.
        I4 = I4 - Cnt
    End Sub

    ''' <summary>
    ''' Makes a descending, duplicate-free ordering of candidate real values in H1, with the count
    ''' in i3. Candidates are the N layer real indices and, for each interior layer of positive
    ''' thickness and order M = 1, 2 and up, sqrt(n² - (M/N·π/(K0·D))²). The order loop stops after
    ''' the first M that adds nothing. Derived values are stored in AN rows N+1 and up, capped by
    ''' DMD.
    ''' </summary>
    Sub NR_junban(ByRef loss As Short, ByRef N As Short, ByRef AN(,) As Double, ByRef DMD As Short, ByRef H1() As Short, ByRef K0 As Double, ByRef D() As Double, ByRef i3 As Short)
        Dim NN As Double
        Dim W(DMD) As Double
        Dim I, Cnt, M, Dup, J As Short

        ' Double copy of N so M/NN is floating-point division.
        NN = N
        For I = 1 To N
            W(I) = AN(I, 0)
        Next
        ' i3 is the next free slot in AN and W.
        i3 = N + 1
        M = 1
        Do
            Cnt = 0
            ' Only interior layers take part; the outer layers have no D.
            For J = 2 To N - 1
                If D(J) > 0 Then
                    ' Orders whose term exceeds the layer index would need the square root of a
                    ' negative number and are skipped. With K0·D = π and N = 3 the term is M/3, so
                    ' n = 1 gives about 0.943 for M = 1 and 0.745 for M = 2.
                    If AN(J, 0) < M / NN * Pi / (K0 * D(J)) Then Continue For
                    ' The value is written into slot i3 before the checks below; a rejected value
                    ' is simply overwritten by the next one.
                    AN(i3, 0) = Math.Sqrt(AN(J, 0) ^ 2 - (M / NN * Pi / (K0 * D(J))) ^ 2)
                Else
                    Continue For
                End If
                ' In the lossless case (loss < 0), values not above layer 1's real index are
                ' dropped.
                If loss < 0 And AN(i3, 0) <= AN(1, 0) Then Continue For
                ' Leaves only this order's pass; the next order then adds nothing and the Do loop
                ' ends.
                If i3 >= DMD Then Exit For
                W(i3) = AN(i3, 0)
                Cnt = Cnt + 1
                i3 = i3 + 1
            Next
            ' The Do loop keeps going while the last order added at least one value.
            M = M + 1
        Loop While Cnt > 0
        ' i3 becomes the highest filled index.
        i3 = i3 - 1

        ' Merge or Purge the eigen-values
        Dup = 0
        ' Same selection sort as in Ni_junban, but 0 marks used entries, so zero-valued candidates
        ' count as used.
        For J = 1 To i3
            H1(J) = 1
            For I = 1 To i3 - 1
                ' Equal values are merged into one, so i3 is reduced by the count of duplicates.
                If W(H1(J)) = W(I + 1) And W(I + 1) <> 0 Then
                    W(I + 1) = 0
                    Dup = Dup + 1
                End If
                If W(H1(J)) < W(I + 1) Then H1(J) = I + 1
            Next
            ' The chosen maximum is marked used before the next pass.
            W(H1(J)) = 0
        Next
        ' Only H1(1..i3) are meaningful afterwards.
        i3 = i3 - Dup
    End Sub

    ''' <summary>
    ''' Writes the parameter record to File2, replacing any existing file, in the exact field order
    ''' get_kekka reads: a 40-field scalar row, three 40-field rows, then N values of iK, 7 scalars
    ''' and 2N values of CF. Str formats numbers with a dot decimal and a leading space for
    ''' non-negative values. Fields 7, 9 and 17 to 40 of the first row are written empty, so L6
    ''' reads back as -1.
    ''' </summary>
    Sub put2_kekka(ByRef File2 As String, ByRef Comment As String, ByRef loss As Short, ByRef L1 As Short, ByRef L2 As Short, ByRef L3 As Short, ByRef L4 As Short, ByRef L5 As Short, ByRef N As Short, ByRef IDV As Short, ByRef NB1 As Short, ByRef NB2 As Short, ByRef WLH As Double, ByRef XMAX As Double, ByRef FX0 As Double, ByRef iMax As Double, ByRef MODENAME As String, ByRef ALH() As Double, ByRef ALF() As Double, ByRef NH(,) As Double, ByRef DH() As Double, ByRef iK() As Short, ByRef KZ As Double, ByRef AZ As Double, ByRef MODE As Short, ByRef DMD As Short, ByRef DT As String, ByRef FILE0 As String, ByRef CF(,) As Double, ByRef PP2 As Double)
        Dim item(40) As String
        Dim I1 As Short

        For I1 = 0 To 40 ' Initial
            item(I1) = ""
        Next

        ' Uses file number 1, the same number get_kekka and sabunhou use, so that number must be
        ' free when this is called.
        FileOpen(1, File2, OpenMode.Output)

        item(1) = Comment
        ' The flags are written as text, and get_kekka rounds them back with Int(Val + 0.5).
        item(2) = Str(loss)
        item(3) = Str(L1)
        item(4) = Str(N)
        item(5) = Str(WLH)
        item(6) = MODENAME
        item(8) = Str(L3)
        item(10) = Str(XMAX)
        item(11) = Str(FX0)
        item(12) = Str(iMax)
        item(13) = Str(L4)
        item(14) = Str(IDV)
        item(15) = Str(L2)
        item(16) = Str(L5)
        item(18) = Str(NB1)
        item(19) = Str(NB2)
        ' WriteLine puts the 40 strings on one line, quoted and comma-separated, and Input reads
        ' each back as one field.
        WriteLine(1, item(1), item(2), item(3), item(4), item(5), item(6), item(7), item(8), item(9), item(10),
            item(11), item(12), item(13), item(14), item(15), item(16), item(17), item(18), item(19), item(20),
            item(21), item(22), item(23), item(24), item(25), item(26), item(27), item(28), item(29), item(30),
            item(31), item(32), item(33), item(34), item(35), item(36), item(37), item(38), item(39), item(40))

        ' The same L1 choice as in get_kekka decides whether ALH or NH(,0) fills this row.
        For I1 = 1 To 40
            If L1 = 0 Or L1 = 2 Then
                item(I1) = Str(ALH(I1))
            Else
                item(I1) = Str(NH(I1, 0))
            End If
        Next
        WriteLine(1, item(1), item(2), item(3), item(4), item(5), item(6), item(7), item(8), item(9), item(10),
            item(11), item(12), item(13), item(14), item(15), item(16), item(17), item(18), item(19), item(20),
            item(21), item(22), item(23), item(24), item(25), item(26), item(27), item(28), item(29), item(30),
            item(31), item(32), item(33), item(34), item(35), item(36), item(37), item(38), item(39), item(40))

        For I1 = 1 To 40
            If L1 = 0 Or L1 = 1 Then
                item(I1) = Str(ALF(I1))
            Else
                item(I1) = Str(NH(I1, 1))
            End If
        Next
        WriteLine(1, item(1), item(2), item(3), item(4), item(5), item(6), item(7), item(8), item(9), item(10),
            item(11), item(12), item(13), item(14), item(15), item(16), item(17), item(18), item(19), item(20),
            item(21), item(22), item(23), item(24), item(25), item(26), item(27), item(28), item(29), item(30),
            item(31), item(32), item(33), item(34), item(35), item(36), item(37), item(38), item(39), item(40))

        For I1 = 1 To 40
            item(I1) = Str(DH(I1))
        Next
        WriteLine(1, item(1), item(2), item(3), item(4), item(5), item(6), item(7), item(8), item(9), item(10),
            item(11), item(12), item(13), item(14), item(15), item(16), item(17), item(18), item(19), item(20),
            item(21), item(22), item(23), item(24), item(25), item(26), item(27), item(28), item(29), item(30),
            item(31), item(32), item(33), item(34), item(35), item(36), item(37), item(38), item(39), item(40))

        ' The record's N (field 4) tells the reader how many of these follow, so exactly N values
        ' are written.
        For I1 = 1 To N
            item(I1) = Str(iK(I1))
        Next
        ' Write leaves no line break, so iK, the 7 scalars and both halves of CF run on as fields;
        ' get_kekka counts fields, not lines.
        For I1 = 1 To N
            Write(1, item(I1))
        Next

        ' Same order in which get_kekka assigns KZ, AZ, MODE, DMD, DT, FILE0 and PP2.
        item(1) = Str(KZ)
        item(2) = Str(AZ)
        item(3) = Str(MODE)
        item(4) = Str(DMD)
        item(5) = DT
        item(6) = FILE0
        item(7) = Str(PP2)
        For I1 = 1 To 7
            Write(1, item(I1))
        Next

        For I1 = 1 To N
            item(I1) = Str(CF(I1, 0))
        Next
        For I1 = 1 To N
            Write(1, item(I1))
        Next
        For I1 = 1 To N
            item(I1) = Str(CF(I1, 1))
        Next
        For I1 = 1 To N
            Write(1, item(I1))
        Next

        ' Closing flushes the file and frees file number 1 for the other routines.
        FileClose(1)
    End Sub


    ''' <summary>
    ''' Converts the read parameters to working values: wavelength in metres, per-layer complex
    ''' index AN, interior thicknesses D in metres, an automatic XMAX, the outer indices EQNL and
    ''' EQNR, the per-layer derivative weight E for TE or TM, and the starting scale EB that
    ''' Gyouretsu uses. The imaginary index is written only when loss &gt; 0; otherwise AN(i,1)
    ''' keeps whatever it held.
    ''' </summary>
    Sub data_conv(ByRef loss As Short, ByRef L1 As Short, ByRef L4 As Short, ByRef N As Short, ByRef WL As Double, ByRef WLH As Double, ByRef XMAX As Double, ByRef MODENAME As String, ByRef AL() As Double, ByRef ALH() As Double, ByRef ALF() As Double, ByRef AN(,) As Double, ByRef NH(,) As Double, ByRef D() As Double, ByRef DH() As Double, ByRef E(,) As Double, ByRef EQNL As Double, ByRef EQNR As Double, ByRef EB As Double)
        Dim C0, DTOT As Double
        Dim I As Short
        Dim K0, MU0 As Double

        ' conversion um -> m
        WL = WLH / 1000000.0
        ' EV/WL appears in the composition formula below; at WLH = 0.78 it is about 1.5896.
        Dim EV As Double = 1.239852066E-06

        ' Layers 1 to N are processed; AL receives a copy of ALH for each layer.
        For I = 1 To N
            AL(I) = ALH(I)
            ' Even L1: the real index comes from the closed-form function of AL(I) and EV/WL.
            If L1 Mod 2 = 0 Then
                AN(I, 0) = 3.3 + 0.09 * AL(I) - (0.08 + 0.7 * AL(I)) * EV / WL + (0.19 + 0.16 * AL(I)) * (EV / WL) ^ 2 + 0.00023 / ((EV / WL - (1.42 + 1.25 * AL(I))) ^ 2 + 0.003)
            End If
            ' Odd L1: the real index is taken directly from NH(,0).
            If L1 Mod 2 = 1 Then
                AN(I, 0) = NH(I, 0)
            End If
            ' With L1 = 0 or 1 the imaginary index is -ALF·100·WL/(4π); ALF = 10 at WLH = 1 gives
            ' about -7.96e-5.
            If loss > 0 And L1 <= 1 Then
                ' The two "/ 2" and "/ Pi" divide by 4π in total.
                AN(I, 1) = -ALF(I) * 100 * WL / 2 / 2 / Pi
            End If
            If loss > 0 And L1 >= 2 Then
                AN(I, 1) = NH(I, 1)
            End If
        Next

        ' DTOT adds up only the interior thicknesses; D(1) and D(N) are not set here.
        DTOT = 0
        For I = 2 To N - 1
            D(I) = DH(I) / 1000000.0
            DTOT = DTOT + D(I)
        Next
        ' A two-layer stack has no interior, so the wavelength serves as the length scale.
        If N = 2 Then DTOT = WL
        ' Negative XMAX means automatic: -10^(Int(log10(2·DTOT)) + 1). DTOT = 0.1e-6 gives -1e-6,
        ' which the next line halves to -0.5e-6, while the 2.5 step is skipped because 0.2e-6 is
        ' not strictly below 0.2e-6.
        If XMAX < 0 Then
            XMAX = -10 ^ Int(Math.Log(DTOT * 2) / Math.Log(10) + 1)
        End If
        ' The two narrowing steps keep the range closer to 2·DTOT and keep XMAX negative.
        If XMAX < 0 AndAlso DTOT * 2 < Math.Abs(XMAX) / 2 Then XMAX = XMAX / 2
        If XMAX < 0 AndAlso DTOT * 2 < Math.Abs(XMAX) / 2.5 Then XMAX = XMAX / 2.5

        C0 = 299792458.0
        K0 = 6.28318530717958 / WL
        MU0 = 1.256637061435916E-06
        ' L4 < 0 sets both outer indices to 1; otherwise the real indices of layers 1 and N are
        ' used.
        If L4 < 0 Then
            EQNL = 1
            EQNR = 1
        Else
            EQNL = AN(1, 0)
            EQNR = AN(N, 0)
        End If

        ' For TE every layer gets the same real weight 1/(K0·μ0·c0).
        If MODENAME = "TE" Then
            For I = 1 To N
                E(I, 0) = 1 / (K0 * MU0 * C0)
                E(I, 1) = 0
            Next
        End If
        If MODENAME = "TM" Then
            For I = 1 To N
                ' For TM, E = c0·μ0/(K0·n²) with n = AN(,0) + jAN(,1), computed as conj(n²)/|n²|²
                ' to avoid complex division.
                E(I, 0) = C0 * MU0 * (AN(I, 0) ^ 2 - AN(I, 1) ^ 2) / (AN(I, 0) ^ 2 + AN(I, 1) ^ 2) ^ 2 / K0
                E(I, 1) = -2 * (C0 * MU0) * AN(I, 0) * AN(I, 1) / (AN(I, 0) ^ 2 + AN(I, 1) ^ 2) ^ 2 / K0
            Next
        End If

        ' Starting EB is 10^9.5 for TE and 10^5.5 for TM; Gyouretsu then moves it in factors of
        ' 10. Any other MODENAME leaves EB and E unchanged.
        If MODENAME = "TE" Then
            EB = 3162277660.1683793
        ElseIf MODENAME = "TM" Then
            EB = 316227.7660168379
        End If
    End Sub


    'EXP(X1+j*Y1)の実部
    Public Function FNEXPX(ByRef X1 As Double, ByRef Y1 As Double) As Double
        FNEXPX = Math.Exp(X1) * Math.Cos(Y1)
    End Function

    'EXP(X1+j*Y1)の虚部
    Public Function FNEXPY(ByRef X1 As Double, ByRef Y1 As Double) As Double
        FNEXPY = Math.Exp(X1) * Math.Sin(Y1)
    End Function

    '複素数X1+jY1と複素数X2+jY2の商の実部
    Public Function FNF11X(ByRef X1 As Double, ByRef Y1 As Double, ByRef X2 As Double, ByRef Y2 As Double) As Double
        FNF11X = (X1 * X2 + Y1 * Y2) / (X2 ^ 2 + Y2 ^ 2)
    End Function

    '複素数X1+jY1と複素数X2+jY2の商の虚部
    Public Function FNF11Y(ByRef X1 As Double, ByRef Y1 As Double, ByRef X2 As Double, ByRef Y2 As Double) As Double
        FNF11Y = (Y1 * X2 - X1 * Y2) / (X2 ^ 2 + Y2 ^ 2)
    End Function

    '(X1+jY1)(X2+jY2)/(X3+jY3)の実部
    Public Function FNF21X(ByRef X1 As Double, ByRef Y1 As Double, ByRef X2 As Double, ByRef Y2 As Double, ByRef X3 As Double, ByRef Y3 As Double) As Double
        FNF21X = ((X1 * X2 - Y1 * Y2) * X3 + (Y1 * X2 + X1 * Y2) * Y3) / (X3 ^ 2 + Y3 ^ 2)
    End Function

    '(X1+jY1)(X2+jY2)/(X3+jY3)の虚部
    Public Function FNF21Y(ByRef X1 As Double, ByRef Y1 As Double, ByRef X2 As Double, ByRef Y2 As Double, ByRef X3 As Double, ByRef Y3 As Double) As Double
        FNF21Y = ((Y1 * X2 + X1 * Y2) * X3 - (X1 * X2 - Y1 * Y2) * Y3) / (X3 ^ 2 + Y3 ^ 2)
    End Function

    ''' <summary>
    ''' Real part of the product (X1 + jY1)(X2 + jY2)(X3 + jY3).
    ''' </summary>
    Public Function FNF3X(ByRef X1 As Double, ByRef Y1 As Double, ByRef X2 As Double, ByRef Y2 As Double, ByRef X3 As Double, ByRef Y3 As Double) As Double
        FNF3X = X1 * X2 * X3 - X1 * Y2 * Y3 - Y1 * X2 * Y3 - Y1 * Y2 * X3
    End Function

    ''' <summary>
    ''' Imaginary part of the same triple product; CONFINEMENT_factor uses it with conj(B1) and
    ''' e^{2jKD} - 1.
    ''' </summary>
    Public Function FNF3Y(ByRef X1 As Double, ByRef Y1 As Double, ByRef X2 As Double, ByRef Y2 As Double, ByRef X3 As Double, ByRef Y3 As Double) As Double
        FNF3Y = Y1 * X2 * X3 + X1 * Y2 * X3 + X1 * X2 * Y3 - Y1 * Y2 * Y3
    End Function

    '正しい角度[-３．１４、３．１４]を選択した
    Public Function FNSHITA(ByRef X1 As Double, ByRef Y1 As Double) As Double
        ' On the imaginary axis the angle is ±π/2, or 0 for the origin because Sign(0) is 0.
        If X1 = 0 Then
            FNSHITA = Math.Sign(Y1) * Pi / 2
        ElseIf Y1 = 0 Then
            ' On the real axis this gives 0 for positive X1 and -π for negative X1.
            FNSHITA = -1.570796326794895 * (1 - Math.Sign(X1))
        Else
            ' Atan gives only -π/2 to π/2, so for X1 < 0 a half turn is added with Y1's sign: (-1,
            ' 1) gives -π/4 + π = 3π/4.
            FNSHITA = Math.Atan(Y1 / X1) + 1.570796326794895 * Math.Sign(Y1) * (1 - Math.Sign(X1))
        End If
    End Function

    '(X1+jY1)*(X2+jY2)の実部
    Public Function FNX(ByRef X1 As Double, ByRef Y1 As Double, ByRef X2 As Double, ByRef Y2 As Double) As Double
        FNX = X1 * X2 - Y1 * Y2
    End Function

    '複素数X1+jY1の平方根の実部
    Public Function FNsqrX(ByRef X1 As Double, ByRef Y1 As Double) As Double
        ' Principal square root, real part. A value on or within a relative 1e-11 of the negative
        ' real axis counts as exactly negative real, which has zero real part. (3, 4) gives 2 here
        ' and 1 from FNsqrY, that is 2 + j.
        If X1 <= 0 And Math.Abs(Y1) <= Math.Abs(X1) * 1.0E-11 Then
            FNsqrX = 0
        ElseIf Math.Sqrt(X1 ^ 2 + Y1 ^ 2) + X1 > 0 Then
            FNsqrX = Math.Sqrt((Math.Sqrt(X1 ^ 2 + Y1 ^ 2) + X1) / 2)
        Else
            FNsqrX = 0
        End If
    End Function

    '複素数X1+jY1の平方根の虚部
    Public Function FNsqrY(ByRef X1 As Double, ByRef Y1 As Double) As Double
        ' In the near-negative-real case the root is +j·sqrt(-X1) whatever the sign of Y1, so (-4,
        ' 0) gives 0 + 2j.
        If X1 <= 0 And Math.Abs(Y1) <= Math.Abs(X1) * 1.0E-11 Then
            FNsqrY = Math.Sqrt(-X1)
        ElseIf Math.Sqrt(X1 ^ 2 + Y1 ^ 2) + X1 > 0 Then
            FNsqrY = Y1 / Math.Sqrt((Math.Sqrt(X1 ^ 2 + Y1 ^ 2) + X1) * 2)
        Else
            FNsqrY = Math.Sqrt(-X1)
        End If
    End Function

    '(X1+jY1)*(X2+jY2)の虚部
    Public Function FNY(ByRef X1 As Double, ByRef Y1 As Double, ByRef X2 As Double, ByRef Y2 As Double) As Double
        FNY = Y1 * X2 + X1 * Y2
    End Function

    '符号判定
    Public Function FNsgn(ByRef X As Double) As String
        ' Zero is reported as "+".
        If X < 0 Then
            FNsgn = "-"
        Else
            FNsgn = "+"
        End If
    End Function


    ''' <summary>
    ''' Builds each layer's field coefficients B(I,1..2) outward from layer 1, whose single
    ''' coefficient is fixed at 1. At each interface the ratio q of E·(AX + jKX) on the two sides
    ''' mixes the previous layer's coefficients, after propagating them across its thickness with
    ''' exp(∓(AD + jKD)). Layer N gets a single coefficient from field continuity alone. AD and KD
    ''' must already match the current KZ and AZ.
    ''' </summary>
    Sub FY_keisu(ByRef N As Short, ByRef B(,,) As Double, ByRef AX() As Double, ByRef KX() As Double, ByRef AD() As Double, ByRef KD() As Double, ByRef E(,) As Double)
        B(1, 1, 0) = 1
        B(1, 1, 1) = 0
        Dim T1R, T1I, T2R, T2I, T3R, T3I, T4R, T4I As Double
        ' X1 + jY1 and X2 + jY2 are the derivative weights on either side of the first interface.
        Dim X1 As Double = FNX(E(1, 0), E(1, 1), AX(1), KX(1))
        Dim Y1 As Double = FNY(E(1, 0), E(1, 1), AX(1), KX(1))
        Dim X2 As Double = FNX(E(2, 0), E(2, 1), AX(2), KX(2))
        Dim Y2 As Double = FNY(E(2, 0), E(2, 1), AX(2), KX(2))
        ' If layers 1 and 2 have equal weights, q = 1, so B(2,1) = 0 and B(2,2) = 1: only the term
        ' matching layer 1's single coefficient remains.
        B(2, 1, 0) = 0.5 * (1 - FNF11X(X1, Y1, X2, Y2))
        B(2, 1, 1) = 0.5 * -FNF11Y(X1, Y1, X2, Y2)
        B(2, 2, 0) = 0.5 * (1 + FNF11X(X1, Y1, X2, Y2))
        B(2, 2, 1) = 0.5 * FNF11Y(X1, Y1, X2, Y2)

        Dim XP, YP, XC, YC, QR, QI As Double
        Dim S1R, S1I, S2R, S2I, S3R, S3I, S4R, S4I As Double
        Dim I As Short
        ' Interior interfaces 3 to N-1 use the thickness of the layer before them.
        For I = 3 To N - 1
            XP = FNX(E(I - 1, 0), E(I - 1, 1), AX(I - 1), KX(I - 1))
            YP = FNY(E(I - 1, 0), E(I - 1, 1), AX(I - 1), KX(I - 1))
            XC = FNX(E(I, 0), E(I, 1), AX(I), KX(I))
            YC = FNY(E(I, 0), E(I, 1), AX(I), KX(I))
            ' q = weight of layer I-1 divided by weight of layer I.
            QR = FNF11X(XP, YP, XC, YC)
            QI = FNF11Y(XP, YP, XC, YC)
            ' S1 to S4 are (1 ± q) times the propagation factor exp(∓(AD + jKD)) of layer I-1.
            S1R = FNX(1 + QR, QI, FNEXPX(-AD(I - 1), -KD(I - 1)), FNEXPY(-AD(I - 1), -KD(I - 1)))
            S1I = FNY(1 + QR, QI, FNEXPX(-AD(I - 1), -KD(I - 1)), FNEXPY(-AD(I - 1), -KD(I - 1)))
            S2R = FNX(1 - QR, -QI, FNEXPX(AD(I - 1), KD(I - 1)), FNEXPY(AD(I - 1), KD(I - 1)))
            S2I = FNY(1 - QR, -QI, FNEXPX(AD(I - 1), KD(I - 1)), FNEXPY(AD(I - 1), KD(I - 1)))
            S3R = FNX(1 - QR, -QI, FNEXPX(-AD(I - 1), -KD(I - 1)), FNEXPY(-AD(I - 1), -KD(I - 1)))
            S3I = FNY(1 - QR, -QI, FNEXPX(-AD(I - 1), -KD(I - 1)), FNEXPY(-AD(I - 1), -KD(I - 1)))
            S4R = FNX(1 + QR, QI, FNEXPX(AD(I - 1), KD(I - 1)), FNEXPY(AD(I - 1), KD(I - 1)))
            S4I = FNY(1 + QR, QI, FNEXPX(AD(I - 1), KD(I - 1)), FNEXPY(AD(I - 1), KD(I - 1)))
            ' Each previous coefficient is multiplied by the matching mixed factor.
            T1R = FNX(B(I - 1, 1, 0), B(I - 1, 1, 1), S1R, S1I)
            T1I = FNY(B(I - 1, 1, 0), B(I - 1, 1, 1), S1R, S1I)
            T2R = FNX(B(I - 1, 2, 0), B(I - 1, 2, 1), S2R, S2I)
            T2I = FNY(B(I - 1, 2, 0), B(I - 1, 2, 1), S2R, S2I)
            T3R = FNX(B(I - 1, 1, 0), B(I - 1, 1, 1), S3R, S3I)
            T3I = FNY(B(I - 1, 1, 0), B(I - 1, 1, 1), S3R, S3I)
            T4R = FNX(B(I - 1, 2, 0), B(I - 1, 2, 1), S4R, S4I)
            T4I = FNY(B(I - 1, 2, 0), B(I - 1, 2, 1), S4R, S4I)
            ' Halving the sums completes the interface matching for layer I.
            B(I, 1, 0) = 0.5 * (T1R + T2R)
            B(I, 1, 1) = 0.5 * (T1I + T2I)
            B(I, 2, 0) = 0.5 * (T3R + T4R)
            B(I, 2, 1) = 0.5 * (T3I + T4I)
        Next

        ' Layer N takes only the propagated field of layer N-1, so only B(N,1) is set and B(N,2)
        ' is not touched.
        T1R = FNX(B(N - 1, 1, 0), B(N - 1, 1, 1), FNEXPX(-AD(N - 1), -KD(N - 1)), FNEXPY(-AD(N - 1), -KD(N - 1)))
        T1I = FNY(B(N - 1, 1, 0), B(N - 1, 1, 1), FNEXPX(-AD(N - 1), -KD(N - 1)), FNEXPY(-AD(N - 1), -KD(N - 1)))
        T2R = FNX(B(N - 1, 2, 0), B(N - 1, 2, 1), FNEXPX(AD(N - 1), KD(N - 1)), FNEXPY(AD(N - 1), KD(N - 1)))
        T2I = FNY(B(N - 1, 2, 0), B(N - 1, 2, 1), FNEXPX(AD(N - 1), KD(N - 1)), FNEXPY(AD(N - 1), KD(N - 1)))
        ' No 0.5 factor and no q here, unlike the interior interfaces.
        B(N, 1, 0) = T1R + T2R
        B(N, 1, 1) = T1I + T2I
    End Sub


    ''' <summary>
    ''' Chooses an automatic iMax when it is not positive, from FWHM and WFMAX, in the same style as
    ''' data_conv's XMAX. FWHM = 10 with WFMAX = 0 gives -60, then -30 after halving, then -12 after
    ''' dividing by 2.5.
    ''' </summary>
    Sub iMAX_conv(ByRef iMax As Double, ByRef FWHM As Double, ByRef WFMAX As Double)
        ' A positive iMax is kept as it is.
        If iMax > 0 Then Exit Sub
        ' Without a positive FWHM the fallback is +90, the one automatic result that is positive.
        If FWHM <= 0 Then
            iMax = 90
        Else
            ' FWHM of 60 or more goes straight to -90.
            If Math.Log(FWHM / 6) / Math.Log(10) >= 1 Then
                iMax = -90
            Else
                ' A power of ten times 6 that is just above (FWHM + 4·|WFMAX|)/6.
                iMax = -10 ^ Int(Math.Log((FWHM + Math.Abs(WFMAX * 4)) / 6) / Math.Log(10) + 1) * 6
            End If
            ' The size is capped at 90.
            If Math.Abs(iMax) > 90 Then iMax = -90
            ' The two narrowing steps shrink the range when FWHM is small compared with it.
            If FWHM <= Math.Abs(iMax) / 2 Then iMax = iMax / 2
            If FWHM <= Math.Abs(iMax) / 2.5 Then iMax = iMax / 2.5
        End If
    End Sub


    ''' <summary>
    ''' For each layer, finds the transverse complex constant AX + jKX with (AX + jKX)² = (KZ -
    ''' jAZ)² - (n·K0)², where n = AN(I,0) + jAN(I,1), taking the root whose real part AX is not
    ''' negative. In a lossless case with n·K0 = 10: KZ = 8 gives AX = 0 and KX = 6, and KZ = 12
    ''' gives AX = sqrt(44) ≈ 6.63 and KX = 0.
    ''' </summary>
    Sub Kari_keisuu(ByRef N As Short, ByRef AN(,) As Double, ByRef K0 As Double, ByRef AX() As Double, ByRef KX() As Double, ByRef AZ As Double, ByRef KZ As Double)
        Dim DD As Double
        Dim I As Short
        Dim C As Double
        For I = 1 To N
            ' C and DD are the negated real part and the squared doubled imaginary part of the
            ' right-hand side, so AX² = (-C + sqrt(C² + DD))/2 is the usual real-part formula for
            ' a complex square root.
            C = AZ ^ 2 - KZ ^ 2 + (AN(I, 0) ^ 2 - AN(I, 1) ^ 2) * K0 ^ 2
            DD = 4 * (AZ * KZ + AN(I, 0) * AN(I, 1) * K0 ^ 2) ^ 2
            ' If AX² would be zero, AX is 0 and KX comes from the real parts only; the branch for
            ' values below zero, which only rounding can produce, does the same.
            If -C + Math.Sqrt(C ^ 2 + DD) = 0 Then
                AX(I) = 0
                KX(I) = Math.Sqrt((AN(I, 0) * K0) ^ 2 - KZ ^ 2)
            End If
            If -C + Math.Sqrt(C ^ 2 + DD) < 0 Then
                AX(I) = 0
                KX(I) = Math.Sqrt((AN(I, 0) * K0) ^ 2 - KZ ^ 2)
            End If
            ' With AX positive, KX follows from 2·AX·KX = -2(AZ·KZ + n'·n''·K0²).
            If -C + Math.Sqrt(C ^ 2 + DD) > 0 Then
                AX(I) = Math.Sqrt((-C + Math.Sqrt(C ^ 2 + DD)) / 2)
                ' The sign of KX comes from this division, not from a square root.
                KX(I) = -(AZ * KZ + AN(I, 0) * AN(I, 1) * K0 ^ 2) / AX(I)
            End If
        Next
    End Sub


    ''' <summary>
    ''' On return, fv1(k..l) hold the row and column scale factors and the other fv1 entries hold
    ''' the index each row or column was swapped with, both as Double. low and igh bound the block
    ''' still to be reduced; diagonal entries outside it are already eigenvalues, which comqr copies
    ''' out. nm is not used.
    ''' </summary>
    Sub cbal(ByRef nm As Short, ByRef N As Short, ByRef Aa(,,) As Double, ByRef low As Short, ByRef igh As Short, ByRef fv1() As Double)

        'this subroutine is a translation of the algol procedure balance,
        'num. math. 13, 293-304(1969) by parlett and reinsch.
        'handbook for auto. comp., vol.ii-linear algebra, 315-326(1971).
        'this subroutine balances a complex matrix and isolates
        'eigenvalues whenever possible.

        Dim b2, c, f, g As Double
        Dim i, iexc, j, jj, k, l, m As Short
        Dim noconv As Boolean
        Dim r, s As Double
        ' Scaling by powers of 16 only changes the exponent, so the balanced matrix carries no
        ' rounding error from this step.
        Dim radix As Double = 16

        ' One radix step in f multiplies the column sum by f and divides the row sum by f, so c is
        ' compared against r in units of radix².
        b2 = radix * radix
        k = 1
        l = N
        GoTo RowSearch

' Shared swap step: exchanges column j with m over rows 1 to l and row j with m over columns k to
' N; iexc says which search to go back to.
Exchange:
        ' The swap target is recorded in fv1(m) so the permutation can be read back.
        fv1(m) = j
        If j <> m Then
            For i = 1 To l
                f = Aa(i, j, 0)
                Aa(i, j, 0) = Aa(i, m, 0)
                Aa(i, m, 0) = f
                f = Aa(i, j, 1)
                Aa(i, j, 1) = Aa(i, m, 1)
                Aa(i, m, 1) = f
            Next
            For i = k To N
                f = Aa(j, i, 0)
                Aa(j, i, 0) = Aa(m, i, 0)
                Aa(m, i, 0) = f
                f = Aa(j, i, 1)
                Aa(j, i, 1) = Aa(m, i, 1)
                Aa(m, i, 1) = f
            Next
        End If
        ' A column-search swap pushes the isolated column to the left edge, and that search
        ' continues with k + 1.
        If iexc = 2 Then GoTo NextColumn

        ' search for rows isolating an eigenvalue and push them down
        If l = 1 Then GoTo Finish
        l = l - 1
' A row whose off-diagonal entries in columns 1 to l are all zero isolates its diagonal as an
' eigenvalue; it is swapped to row l and the active block shrinks from the bottom.
RowSearch:
        For jj = 1 To l
            j = l + 1 - jj
            For i = 1 To l
                If i <> j AndAlso (Aa(j, i, 0) <> 0 Or Aa(j, i, 1) <> 0) Then GoTo NextRow
            Next
            ' The row is moved to the last active position.
            m = l
            iexc = 1
            GoTo Exchange
NextRow:
        Next
        GoTo ColumnSearch

        ' search for columns isolating an eigenvalue and push them left
NextColumn:
        k = k + 1
' A column whose off-diagonal entries in rows k to l are all zero is moved to column k and the
' block shrinks from the left.
ColumnSearch:
        For j = k To l
            For i = k To l
                If i <> j AndAlso (Aa(i, j, 0) <> 0 Or Aa(i, j, 1) <> 0) Then GoTo NextCandidate
            Next
            m = k
            iexc = 2
            GoTo Exchange
NextCandidate:
        Next

        ' now balance the submatrix in rows k to l
        For i = k To l
            fv1(i) = 1
        Next
' Each pass scales every row and column of the active block until none changes.
Iterate:
        noconv = False
        For i = k To l
            c = 0
            r = 0
            For j = k To l
                If j <> i Then
                    c = c + Math.Abs(Aa(j, i, 0)) + Math.Abs(Aa(j, i, 1))
                    r = r + Math.Abs(Aa(i, j, 0)) + Math.Abs(Aa(i, j, 1))
                End If
            Next
            ' Rows or columns that are all zero off the diagonal are left unscaled.
            If c <> 0 And r <> 0 Then
                g = r / radix
                f = 1
                s = c + r
                ' f is the power of 16 that brings the column sum c within a factor of 16 of the
                ' row sum r. With c = 1 and r = 1000, f = 16, so the column sum becomes 16 and the
                ' row sum 62.5.
                Do While c < g
                    f = f * radix
                    c = c * b2
                Loop
                g = r * radix
                Do While c >= g
                    f = f / radix
                    c = c / b2
                Loop
                ' The scaling is applied only if it cuts c + r by at least 5%, which guarantees
                ' the iteration stops.
                If (c + r) / f < 0.95 * s Then
                    g = 1 / f
                    fv1(i) = fv1(i) * f
                    noconv = True
                    For j = k To N
                        Aa(i, j, 0) = Aa(i, j, 0) * g
                        Aa(i, j, 1) = Aa(i, j, 1) * g
                    Next
                    For j = 1 To l
                        Aa(j, i, 0) = Aa(j, i, 0) * f
                        Aa(j, i, 1) = Aa(j, i, 1) * f
                    Next
                End If
            End If
        Next
        ' Another pass is needed whenever any row was rescaled.
        If noconv Then GoTo Iterate

' Bounds of the block that corth and comqr work on.
Finish:
        low = k
        igh = l
    End Sub


    ''' <summary>
    ''' Complex division (Ar + jAi)/(BR + jBi). Both operands are first divided by s = |BR| + |Bi|
    ''' so the squared denominator cannot overflow. The result may be written into the same
    ''' variables as the inputs, as comqr does, because all inputs are read before CR and CI are
    ''' assigned.
    ''' </summary>
    Sub cdiv(ByRef Ar As Double, ByRef Ai As Double, ByRef BR As Double, ByRef Bi As Double, ByRef CR As Double, ByRef CI As Double)

        'this subroutine computes the complex quotient of two complex
        'numbers (ar,ai) and (br,bi), to give the complex number (cr,ci).

        Dim ais, ars, bis, brs As Double
        ' s is 0 only for a zero divisor.
        Dim s As Double = Math.Abs(BR) + Math.Abs(Bi)
        ars = Ar / s
        ais = Ai / s
        brs = BR / s
        bis = Bi / s
        s = brs ^ 2 + bis ^ 2
        CR = (ars * brs + ais * bis) / s
        CI = (ais * brs - ars * bis) / s
    End Sub


    ''' <summary>
    ''' Eigenvalues of a complex N×N matrix in three stages: balancing (cbal), reduction to
    ''' Hessenberg form (corth) and shifted QR (comqr). Eigenvalues go to Ww(i,0..1) and Aa is
    ''' overwritten; no eigenvectors are formed. ierr = 10·N means N &gt; nm, and ierr = j from
    ''' comqr means eigenvalues j+1 to N are valid.
    ''' </summary>
    Sub cg(ByRef nm As Short, ByRef N As Short, ByRef Aa(,,) As Double, ByRef Ww(,) As Double, ByRef ierr As Short)
        ' eigenvalues of a complex general matrix
        Dim low, igh As Short
        Dim fv1(N) As Double
        Dim ortr(N) As Double
        Dim orti(N) As Double

        ' nm is the declared size of Aa; a larger N is refused before anything is changed.
        If N > nm Then
            ierr = 10 * N
            Exit Sub
        End If
        ' low and igh from cbal tell the next two stages which block to work on.
        cbal(nm, N, Aa, low, igh, fv1)
        ' If the run is stopped between stages, ierr stays as it was and Ww is incomplete;
        ' sabunhou checks stopflag separately.
        Application.DoEvents()
        If stopflag Then Exit Sub
        corth(nm, N, low, igh, Aa, ortr, orti)
        Application.DoEvents()
        If stopflag Then Exit Sub
        ' fv1, ortr and orti are local and dropped after this call, since only eigenvalues are
        ' needed.
        comqr(nm, N, low, igh, Aa, Ww, ierr)
    End Sub


    ''' <summary>
    ''' QR iteration on the Hessenberg block low..igh. Each step applies a shift, reduces the block
    ''' to triangular form with plane rotations, multiplies back and adds the shift to the running
    ''' totals tr, ti; an eigenvalue is taken when the last subdiagonal becomes negligible. The
    ''' total iteration budget is 30·N; when it runs out, ierr = en and only Ww(en+1..N) hold final
    ''' values.
    ''' </summary>
    Sub comqr(ByRef nm As Short, ByRef N As Short, ByRef low As Short, ByRef igh As Short, ByRef Aa(,,) As Double, ByRef Ww(,) As Double, ByRef ierr As Short)

        'this subroutine is a translation of a unitary analogue of the
        'algol procedure comlr, Num. Math. 12, 369-376(1968) by martin
        'and wilkinson. it finds the eigenvalues of a complex upper
        'hessenberg matrix by the modified qr method.

        Dim en, enm1, i, itn, its, j, l, ll, lp1 As Short
        Dim norm, si, sr, ti, tr, tst1, tst2, xi, xr, yi, yr, zzi, zzr As Double

        ' ierr stays 0 when the run is stopped through stopflag, so callers must check that flag
        ' as well.
        ierr = 0
        If low <> igh Then
            ' create real subdiagonal elements
            l = low + 1
            For i = l To igh
                If i + 1 <= igh Then
                    ll = i + 1
                Else
                    ll = igh
                End If
                ' Makes every subdiagonal entry real by a unitary diagonal scaling, so later steps
                ' only need the real part of the subdiagonal.
                If Aa(i, i - 1, 1) <> 0 Then
                    norm = Pythag(Aa(i, i - 1, 0), Aa(i, i - 1, 1))
                    xr = Aa(i, i - 1, 0) / norm
                    xi = Aa(i, i - 1, 1) / norm
                    Aa(i, i - 1, 0) = norm
                    Aa(i, i - 1, 1) = 0
                    For j = i To igh
                        si = xr * Aa(i, j, 1) - xi * Aa(i, j, 0)
                        Aa(i, j, 0) = xr * Aa(i, j, 0) + xi * Aa(i, j, 1)
                        Aa(i, j, 1) = si
                    Next
                    For j = low To ll
                        si = xr * Aa(j, i, 1) + xi * Aa(j, i, 0)
                        Aa(j, i, 0) = xr * Aa(j, i, 0) - xi * Aa(j, i, 1)
                        Aa(j, i, 1) = si
                    Next
                End If
            Next
        End If

        ' store roots isolated by cbal
        For i = 1 To N
            ' Eigenvalues that cbal isolated are already on the diagonal outside low..igh.
            If i < low Or i > igh Then
                Ww(i, 0) = Aa(i, i, 0)
                Ww(i, 1) = Aa(i, i, 1)
            End If
        Next

        ' en is the bottom row of the part not yet reduced; it moves up by one with each
        ' eigenvalue found.
        en = igh
        tr = 0
        ti = 0
        ' One budget is shared by all eigenvalues.
        itn = 30 * N
        Do
            ' search for next eigenvalue
            If en < low Then Exit Sub
            its = 0
            enm1 = en - 1
            Do
                ' look for single small sub-diagonal element
                For ll = low To en
                    ' Looks upward from en for a subdiagonal entry so small that adding it to the
                    ' nearby diagonal magnitudes changes nothing in floating point; l becomes the
                    ' top of the unreduced block.
                    l = en + low - ll
                    If l = low Then Exit For
                    ' tst1 is the size of the two neighbouring diagonal entries that the
                    ' subdiagonal is compared with.
                    tst1 = Math.Abs(Aa(l - 1, l - 1, 0)) + Math.Abs(Aa(l - 1, l - 1, 1)) + Math.Abs(Aa(l, l, 0)) + Math.Abs(Aa(l, l, 1))
                    tst2 = tst1 + Math.Abs(Aa(l, l - 1, 0))
                    If tst2 = tst1 Then Exit For
                Next
                ' Negligible subdiagonal just above row en: Aa(en,en) plus the total shift is an
                ' eigenvalue.
                If l = en Then Exit Do
                ' Out of budget: ierr = en marks which eigenvalues are still missing.
                If itn = 0 Then
                    ierr = en
                    Exit Sub
                End If
                ' At iterations 10 and 20 on one eigenvalue, a shift built from subdiagonal sizes
                ' replaces the usual shift, to get out of a stall.
                If its = 10 Or its = 20 Then
                    ' form exceptional shift
                    sr = Math.Abs(Aa(en, enm1, 0)) + Math.Abs(Aa(enm1, en - 2, 0))
                    si = 0
                Else
                    ' form shift
                    sr = Aa(en, en, 0)
                    si = Aa(en, en, 1)
                    yr = Aa(enm1, en, 0) * Aa(en, enm1, 0)
                    yi = Aa(enm1, en, 1) * Aa(en, enm1, 0)
                    If Not (yr = 0 And yi = 0) Then
                        xr = (Aa(enm1, enm1, 0) - sr) / 2
                        xi = (Aa(enm1, enm1, 1) - si) / 2
                        ' Root of the trailing 2×2 block's discriminant; with the shift below it
                        ' gives the block's eigenvalue nearer Aa(en,en).
                        csroot(xr ^ 2 - xi ^ 2 + yr, 2 * xr * xi + yi, zzr, zzi)
                        ' The root's sign is chosen so that xr + zzr and xi + zzi add up rather
                        ' than cancel before the division.
                        If xr * zzr + xi * zzi < 0 Then
                            zzr = -zzr
                            zzi = -zzi
                        End If
                        ' cdiv reads yr, yi before writing them, so the quotient can replace its
                        ' own dividend.
                        cdiv(yr, yi, xr + zzr, xi + zzi, yr, yi)
                        sr = sr - yr
                        si = si - yi
                    End If
                End If

                ' The shift is subtracted from the diagonal here and recovered when each
                ' eigenvalue is stored, through tr and ti.
                For i = low To en
                    Aa(i, i, 0) = Aa(i, i, 0) - sr
                    Aa(i, i, 1) = Aa(i, i, 1) - si
                Next
                ' Running total of all shifts applied so far.
                tr = tr + sr
                ti = ti + si
                its = its + 1
                itn = itn - 1

                ' reduce to triangle (rows)
                lp1 = l + 1
                ' Plane rotations reduce the block to triangular form row by row; each rotation's
                ' cosine pair is kept in Ww(i-1), whose final value is written only later, and is
                ' used again in the column pass.
                For i = lp1 To en
                    sr = Aa(i, i - 1, 0)
                    Aa(i, i - 1, 0) = 0
                    norm = Pythag(Pythag(Aa(i - 1, i - 1, 0), Aa(i - 1, i - 1, 1)), sr)
                    yr = Aa(i - 1, i - 1, 0) / norm
                    ' Ww is used as scratch; entries from low to en are replaced by eigenvalues
                    ' once found.
                    Ww(i - 1, 0) = yr
                    yi = Aa(i - 1, i - 1, 1) / norm
                    Ww(i - 1, 1) = yi
                    Aa(i - 1, i - 1, 0) = norm
                    Aa(i - 1, i - 1, 1) = 0
                    Aa(i, i - 1, 1) = sr / norm
                    For j = i To en
                        xr = Aa(i - 1, j, 0)
                        xi = Aa(i - 1, j, 1)
                        zzr = Aa(i, j, 0)
                        zzi = Aa(i, j, 1)
                        Aa(i - 1, j, 0) = yr * xr + yi * xi + Aa(i, i - 1, 1) * zzr
                        Aa(i - 1, j, 1) = yr * xi - yi * xr + Aa(i, i - 1, 1) * zzi
                        Aa(i, j, 0) = yr * zzr - yi * zzi - Aa(i, i - 1, 1) * xr
                        Aa(i, j, 1) = yr * zzi + yi * zzr - Aa(i, i - 1, 1) * xi
                    Next
                Next

                ' Makes the last diagonal entry real and keeps the phase in sr, si for the column
                ' pass.
                si = Aa(en, en, 1)
                If si <> 0 Then
                    norm = Pythag(Aa(en, en, 0), si)
                    sr = Aa(en, en, 0) / norm
                    si = si / norm
                    Aa(en, en, 0) = norm
                    Aa(en, en, 1) = 0
                End If
                ' A stop here leaves Aa and Ww in the middle of a step.
                Application.DoEvents()
                If stopflag Then Exit Sub

                ' inverse operation (columns)
                For j = lp1 To en
                    ' Applies the stored rotations from the right, which completes one similarity
                    ' transformation.
                    yr = Ww(j - 1, 0)
                    yi = Ww(j - 1, 1)
                    For i = l To j
                        xr = Aa(i, j - 1, 0)
                        xi = 0
                        zzr = Aa(i, j, 0)
                        zzi = Aa(i, j, 1)
                        If i <> j Then
                            xi = Aa(i, j - 1, 1)
                            Aa(i, j - 1, 1) = yr * xi + yi * xr + Aa(j, j - 1, 1) * zzi
                        End If
                        Aa(i, j - 1, 0) = yr * xr - yi * xi + Aa(j, j - 1, 1) * zzr
                        Aa(i, j, 0) = yr * zzr + yi * zzi - Aa(j, j - 1, 1) * xr
                        Aa(i, j, 1) = yr * zzi - yi * zzr - Aa(j, j - 1, 1) * xi
                    Next
                Next

                ' Applies the phase removed from Aa(en,en) to column en.
                If si <> 0 Then
                    For i = l To en
                        xr = Aa(i, en, 0)
                        xi = Aa(i, en, 1)
                        Aa(i, en, 0) = sr * xr - si * xi
                        Aa(i, en, 1) = sr * xi + si * xr
                    Next
                End If
            Loop

            ' a root found
            Ww(en, 0) = Aa(en, en, 0) + tr
            ' The eigenvalue is the reduced diagonal entry plus all shifts subtracted so far.
            Ww(en, 1) = Aa(en, en, 1) + ti
            en = enm1
        Loop
    End Sub


    Sub corth(ByRef nm As Short, ByRef N As Short, ByRef low As Short, ByRef igh As Short, ByRef Aa(,,) As Double, ByRef ortr() As Double, ByRef orti() As Double)

        'this subroutine is a translation of a complex analogue of
        'the algol procedure orthes, Num. Math. 12, 349-368(1968)
        'by martin and wilkinson. it reduces a complex general matrix
        'to upper hessenberg form by unitary similarity transformations.

        Dim f, fi, fr, g, h As Double
        Dim i, ii, j, jj, kp1 As Short
        ' The last column that still needs clearing is igh - 2, so m runs up to igh - 1.
        Dim la As Short = igh - 1
        Dim m, mp As Short
        Dim scale As Double

        kp1 = low + 1
        ' Blocks of two or fewer rows need no reduction.
        If la < kp1 Then Exit Sub

        ' A stop between columns leaves Aa only partly reduced.
        For m = kp1 To la
            Application.DoEvents()
            If stopflag Then Exit For
            h = 0
            ortr(m) = 0
            orti(m) = 0
            scale = 0
            ' scale column
            For i = m To igh
                scale = scale + Math.Abs(Aa(i, m - 1, 0)) + Math.Abs(Aa(i, m - 1, 1))
            Next
            ' An all-zero column below the diagonal needs no reflector, and skipping it avoids
            ' dividing by zero.
            If scale <> 0 Then
                mp = m + igh
                ' Scaling by the column's sum of magnitudes keeps h = |u|² from overflowing or
                ' underflowing.
                For ii = m To igh
                    i = mp - ii
                    ortr(i) = Aa(i, m - 1, 0) / scale
                    orti(i) = Aa(i, m - 1, 1) / scale
                    h = h + ortr(i) * ortr(i) + orti(i) * orti(i)
                Next
                g = Math.Sqrt(h)
                ' f is the size of the reflector's first entry; its phase is copied so that entry
                ' is enlarged rather than cancelled.
                f = Pythag(ortr(m), orti(m))
                ' g becomes sqrt(h)/f, and h gains f·sqrt(h), which gives the reflector's
                ' normalizer.
                If f <> 0 Then
                    h = h + f * g
                    g = g / f
                    ortr(m) = (1 + g) * ortr(m)
                    orti(m) = (1 + g) * orti(m)
                Else
                    ' Zero first entry: a real value is used and the subdiagonal is set to scale,
                    ' so the next lines give it magnitude g·scale.
                    ortr(m) = g
                    Aa(m, m - 1, 0) = scale
                End If

                ' form (i-(u*ut)/h) * a
                For j = m To N
                    ' Applies the reflector from the left to columns m to N.
                    fr = 0
                    fi = 0
                    For ii = m To igh
                        i = mp - ii
                        fr = fr + ortr(i) * Aa(i, j, 0) + orti(i) * Aa(i, j, 1)
                        fi = fi + ortr(i) * Aa(i, j, 1) - orti(i) * Aa(i, j, 0)
                    Next
                    fr = fr / h
                    fi = fi / h
                    For i = m To igh
                        Aa(i, j, 0) = Aa(i, j, 0) - fr * ortr(i) + fi * orti(i)
                        Aa(i, j, 1) = Aa(i, j, 1) - fr * orti(i) - fi * ortr(i)
                    Next
                Next

                ' form (i-(u*ut)/h)*a*(i-(u*ut)/h)
                For i = 1 To igh
                    ' Applies it from the right to rows 1 to igh, completing the similarity
                    ' transform.
                    fr = 0
                    fi = 0
                    For jj = m To igh
                        j = mp - jj
                        fr = fr + ortr(j) * Aa(i, j, 0) - orti(j) * Aa(i, j, 1)
                        fi = fi + ortr(j) * Aa(i, j, 1) + orti(j) * Aa(i, j, 0)
                    Next
                    fr = fr / h
                    fi = fi / h
                    For j = m To igh
                        Aa(i, j, 0) = Aa(i, j, 0) - fr * ortr(j) - fi * orti(j)
                        Aa(i, j, 1) = Aa(i, j, 1) + fr * orti(j) - fi * ortr(j)
                    Next
                Next

                ' Undo the scaling on u's first entry.
                ortr(m) = scale * ortr(m)
                orti(m) = scale * orti(m)
                Aa(m, m - 1, 0) = -g * Aa(m, m - 1, 0)
                Aa(m, m - 1, 1) = -g * Aa(m, m - 1, 1)
            End If
        Next
    End Sub


    ''' <summary>
    ''' Principal complex square root (yr, yi) of (xr, xi): yr ≥ 0, with yi taking xi's sign when xr
    ''' ≤ 0. (3, 4) gives 2 + j, (-4, 0) gives 0 + 2j, and (0, 8) gives 2 + 2j.
    ''' </summary>
    Sub csroot(ByRef xr As Double, ByRef xi As Double, ByRef yr As Double, ByRef yi As Double)
        ' (yr,yi) = complex sqrt(xr,xi)
        Dim s, ti As Double
        Dim tr As Double = xr
        ti = xi
        ' s = sqrt((|x| + |xr|)/2) is the larger of the root's two parts in size.
        s = Math.Sqrt(0.5 * (Pythag(tr, ti) + Math.Abs(tr)))
        ' For xr ≥ 0 the real part is s; for xr < 0 the imaginary part is ±s.
        If tr >= 0 Then yr = s
        ' The sign of s follows xi, and only yi receives the signed value.
        If ti < 0 Then s = -s
        If tr <= 0 Then yi = s
        If tr < 0 Then yr = 0.5 * (ti / yi)
        If tr > 0 Then yi = 0.5 * (ti / yr)
    End Sub


    ''' <summary>
    ''' Returns sqrt(a² + B²) without squaring a or B: p starts at the larger magnitude and q at the
    ''' smaller, and each pass moves p toward the result while q shrinks. For 3 and 4 it returns 5,
    ''' and for two zeros it returns 0.
    ''' </summary>
    Public Function Pythag(ByRef a As Double, ByRef B As Double) As Double
        ' finding SQRT(A^2+B^2) Without Overflow or Underflow
        Dim p, q As Double
        If Math.Abs(a) > Math.Abs(B) Then
            p = Math.Abs(a)
            q = Math.Abs(B)
        Else
            p = Math.Abs(B)
            q = Math.Abs(a)
        End If
        ' With q = 0 the answer is already p.
        If q <> 0 Then
            Do
                Dim r As Double = (q / p) ^ 2
                Dim s As Double
                Dim t As Double = 4 + r
                ' Stops once r is too small to change 4 + r, so further passes cannot move p.
                If t = 4 Then Exit Do
                s = r / t
                p = p + 2 * p * s
                q = q * s
            Loop
        End If
        Pythag = p
    End Function


    ''' <summary>
    ''' Filters and sorts eigenvalues held as squares in B(·,0..1). Entries whose square root has
    ''' its real part outside NrMin..NrMax, or its imaginary part outside NiMin..NiMax by more than
    ''' 1e-10, are set to zero. The list is then ordered by the root's imaginary part, highest
    ''' first, then by real part within equal imaginary parts. B's rows are rearranged in place and
    ''' B(·,2) receives each entry's original index, so B needs at least three columns.
    ''' </summary>
    Sub junbanB(ByRef B(,) As Double, ByRef L As Short, ByRef NrMax As Double, ByRef NrMin As Double, ByRef NiMax As Double, ByRef NiMin As Double)
        ' Columns 0 and 1 hold the square root and column 2 the original row index, which moves
        ' with it in every swap.
        Dim W(L, 2) As Double
        Dim I1, I2, I3, J1 As Short

        For I1 = 1 To L
            W(I1, 0) = FNsqrX(B(I1, 0), B(I1, 1))
            W(I1, 1) = FNsqrY(B(I1, 0), B(I1, 1))
            ' Entries set to zero have root 0 + 0j, so they sort together with other zero
            ' imaginary parts.
            If W(I1, 0) < NrMin Or W(I1, 0) > NrMax Or W(I1, 1) < NiMin - 0.0000000001 Or W(I1, 1) > NiMax + 0.0000000001 Then
                W(I1, 1) = 0
                W(I1, 0) = 0
                B(I1, 0) = 0
                B(I1, 1) = 0
            End If
            ' Original position, used below to reorder B.
            W(I1, 2) = I1
        Next

        ' Order by imaginary part, descending
        For I1 = 1 To L - 1
            ' Exchange sort, swapping whenever a later entry has a larger imaginary part: [0, 2,
            ' 1] becomes [2, 1, 0].
            For J1 = I1 + 1 To L
                If W(J1, 1) > W(I1, 1) Then
                    Swap(W(J1, 2), W(I1, 2))
                    Swap(W(J1, 1), W(I1, 1))
                    Swap(W(J1, 0), W(I1, 0))
                End If
            Next
        Next

        ' Within equal imaginary parts, order by real part, descending
        I3 = 0
        ' I3 marks the start of a run of equal imaginary parts and I2 the first entry after it;
        ' each run is sorted by real part.
        I2 = 1
        ' Stops once the last run reaches row L.
        Do While I3 < L - 1 And I2 < L
            I3 = I2
            I2 = I3 + 1
            ' Equality is exact, so imaginary parts that differ by rounding form separate runs.
            Do While I2 <= L AndAlso W(I3, 1) = W(I2, 1)
                I2 = I2 + 1
            Loop
            ' Sorts only inside the run, so the order by imaginary part stays intact.
            For I1 = I3 To I2 - 1
                For J1 = I1 + 1 To I2 - 1
                    If W(J1, 0) > W(I1, 0) Then
                        Swap(W(J1, 2), W(I1, 2))
                        Swap(W(J1, 1), W(I1, 1))
                        Swap(W(J1, 0), W(I1, 0))
                    End If
                Next
            Next
        Loop

        ' W is reused to gather B's rows in the new order, so B is not overwritten while it is
        ' still being read.
        For I1 = 1 To L
            W(I1, 0) = B(CShort(W(I1, 2)), 0)
            W(I1, 1) = B(CShort(W(I1, 2)), 1)
        Next
        For I1 = 1 To L
            B(I1, 0) = W(I1, 0)
            B(I1, 1) = W(I1, 1)
            B(I1, 2) = W(I1, 2)
        Next
    End Sub

    ''' <summary>
    ''' Range of the mesh indices AN(1..L) for junbanB's filter. NiMin and NiMax start at 0, so the
    ''' imaginary range always includes 0; NrMin starts at 1000, so real indices above 1000 are not
    ''' seen as a minimum.
    ''' </summary>
    Sub MaxMinN(ByRef L As Short, ByRef AN(,) As Double, ByRef NrMax As Double, ByRef NrMin As Double, ByRef NiMax As Double, ByRef NiMin As Double)
        Dim I1 As Short
        ' Starting values are fixed limits rather than the first element.
        NrMin = 1000
        NiMin = 0
        NrMax = 0
        NiMax = 0
        For I1 = 1 To L
            If NrMin > AN(I1, 0) Then NrMin = AN(I1, 0)
            If NrMax < AN(I1, 0) Then NrMax = AN(I1, 0)
            If NiMin > AN(I1, 1) Then NiMin = AN(I1, 1)
            If NiMax < AN(I1, 1) Then NiMax = AN(I1, 1)
        Next
        ' The lower real limit is widened by 2%: real indices 3.2 to 3.5 give NrMin = 3.136 and
        ' NrMax = 3.5.
        NrMin = NrMin * 0.98
    End Sub


    ''' <summary>
    ''' Solves Aa·xx = bb for complex N×N Aa; Aa and bb are overwritten with the reduced system, and
    ''' on a zero pivot with no usable row below it a message box is shown and xx is left as it was.
    ''' </summary>
    Sub cleq(ByRef Aa(,,) As Double, ByRef bb(,) As Double, ByRef xx(,) As Double, ByRef N As Short)

        'this subroutine solves a complex system of linear equations
        'aa * xx = bb by gaussian elimination and back substitution.

        Dim i, m, j, jj, k As Short
        Dim den, pvi, pvr, fi, fr, si, sr, tr, ti As Double

        ' No partial pivoting. A zero pivot triggers a swap with a row below it, and each row k is
        ' divided by its pivot, so back substitution treats the diagonal as 1.
        For k = 1 To N - 1
            ' The pivot's |·|² is kept in den and each division is done as multiplication by the
            ' conjugate over den.
            pvr = Aa(k, k, 0)
            pvi = Aa(k, k, 1)
            den = pvr * pvr + pvi * pvi
            m = k
            ' Each try swaps the next lower row into row k; if the pivot is still zero, the search
            ' moves on to the next row.
            Do While den = 0
                m = m + 1
                If m > N Then
                    MsgBox("行列式が０で、かつ、取った行が間違っています。1", MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
                ' m is always greater than k here, so the swap always happens.
                If m <> k Then
                    ' interchange rows
                    For jj = 1 To N
                        tr = Aa(k, jj, 0)
                        ti = Aa(k, jj, 1)
                        Aa(k, jj, 0) = Aa(m, jj, 0)
                        Aa(k, jj, 1) = Aa(m, jj, 1)
                        Aa(m, jj, 0) = tr
                        Aa(m, jj, 1) = ti
                    Next
                    tr = bb(k, 0)
                    ti = bb(k, 1)
                    bb(k, 0) = bb(m, 0)
                    bb(k, 1) = bb(m, 1)
                    bb(m, 0) = tr
                    bb(m, 1) = ti
                    pvr = Aa(k, k, 0)
                    pvi = Aa(k, k, 1)
                    den = pvr * pvr + pvi * pvi
                End If
            Loop

            ' Dividing row k, including bb(k), by the pivot makes the pivot 1, so back
            ' substitution needs no division for rows 1 to N-1.
            For j = k + 1 To N
                tr = Aa(k, j, 0)
                Aa(k, j, 0) = (tr * pvr + Aa(k, j, 1) * pvi) / den
                Aa(k, j, 1) = (Aa(k, j, 1) * pvr - tr * pvi) / den
            Next
            ' The right-hand side must be scaled the same way as row k.
            tr = bb(k, 0)
            bb(k, 0) = (tr * pvr + bb(k, 1) * pvi) / den
            bb(k, 1) = (bb(k, 1) * pvr - tr * pvi) / den

            ' Clears column k below the pivot; with row k already divided, the multiplier is just
            ' Aa(i,k).
            For i = k + 1 To N
                fr = Aa(i, k, 0)
                fi = Aa(i, k, 1)
                For j = k + 1 To N
                    Aa(i, j, 0) = Aa(i, j, 0) - (fr * Aa(k, j, 0) - fi * Aa(k, j, 1))
                    Aa(i, j, 1) = Aa(i, j, 1) - (fi * Aa(k, j, 0) + fr * Aa(k, j, 1))
                Next
                bb(i, 0) = bb(i, 0) - (fr * bb(k, 0) - fi * bb(k, 1))
                bb(i, 1) = bb(i, 1) - (fi * bb(k, 0) + fr * bb(k, 1))
            Next
        Next

        ' The last row was never divided, so xx(N) is found by a full complex division.
        pvr = Aa(N, N, 0)
        pvi = Aa(N, N, 1)
        den = pvr * pvr + pvi * pvi
        ' A zero last pivot means the matrix is singular; xx is not written.
        If den = 0 Then
            MsgBox("行列式が０で、かつ、取った行が間違っています。2", MsgBoxStyle.OkOnly)
        Else
            xx(N, 0) = (bb(N, 0) * pvr + bb(N, 1) * pvi) / den
            xx(N, 1) = (bb(N, 1) * pvr - bb(N, 0) * pvi) / den
            ' back substitution
            For k = N - 1 To 1 Step -1
                sr = 0
                si = 0
                For j = k + 1 To N
                    sr = sr + Aa(k, j, 0) * xx(j, 0) - Aa(k, j, 1) * xx(j, 1)
                    si = si + Aa(k, j, 1) * xx(j, 0) + Aa(k, j, 0) * xx(j, 1)
                Next
                xx(k, 0) = bb(k, 0) - sr
                xx(k, 1) = bb(k, 1) - si
            Next
        End If
    End Sub


    ''' <summary>
    ''' Exchanges two Doubles in place; used by junbanB.
    ''' </summary>
    Sub Swap(ByRef a As Double, ByRef B As Double)
        Dim C As Double
        C = a : a = B : B = C
    End Sub


    ''' <summary>
    ''' Fills the L×L finite-difference matrix: each diagonal entry is n² at the mesh point minus
    ''' the three-point second-difference weight over K0², and the off-diagonals carry the neighbour
    ''' weights from the non-uniform widths DeltaX. For a uniform width Δ, W = 2Δ³, each
    ''' off-diagonal is 1/(Δ²K0²) and the diagonal is n² - 2/(Δ²K0²). Off-diagonal imaginary parts
    ''' are never written, so A must start zeroed, as sabunhou's fresh ReDim provides.
    ''' </summary>
    Sub Gyouretsu2(ByRef L As Short, ByRef a(,,) As Double, ByRef AN(,) As Double, ByRef DeltaX() As Double, ByRef K0 As Double)
        ' finite difference matrix
        Dim W As Double
        Dim ic, I, J As Short

        ' A stop between columns leaves the matrix only partly filled.
        For J = 1 To L
            For I = 1 To L
                a(I, J, 0) = 0
                ' For J in 1..L this is just J.
                ic = (J - 1) Mod L + 1
                ' W combines the widths around point ic into a common denominator; DeltaX(0) and
                ' DeltaX(L+1) are 0 from data_conv2 and act as the ends of the mesh.
                W = (DeltaX(ic) + DeltaX(ic - 1)) * (DeltaX(ic) + DeltaX(ic + 1)) * DeltaX(ic) / 2
                ' The entry above the diagonal in column J, skipped for the first column.
                If I = J - 1 And J Mod L <> 1 Then
                    a(I, J, 0) = (DeltaX(ic) + DeltaX(ic - 1)) / W / K0 ^ 2
                End If
                ' n² is the complex square of AN(I), built with FNX and FNY.
                If I = J Then
                    a(I, J, 0) = FNX(AN(I, 0), AN(I, 1), AN(I, 0), AN(I, 1)) - (2 * DeltaX(ic) + DeltaX(ic + 1) + DeltaX(ic - 1)) / W / K0 ^ 2
                    a(I, J, 1) = FNY(AN(I, 0), AN(I, 1), AN(I, 0), AN(I, 1))
                End If
                If I = J + 1 And J Mod L <> 0 Then
                    a(I, J, 0) = (DeltaX(ic) + DeltaX(ic + 1)) / W / K0 ^ 2
                End If
            Next
            ' Lets the UI react once per column.
            Application.DoEvents()
            If stopflag Then Exit For
        Next
    End Sub


    Sub data_conv2(ByRef N As Short, ByRef Lmax As Short, ByRef L As Short, ByRef DeltaX() As Double, ByRef ANN(,) As Double, ByRef NH(,) As Double, ByRef Dsx As Double, ByRef Dx() As Double, ByRef D() As Double)
        Dim I, J As Short
        Dim Cnt As Short = 0
        Dim M, K As Short
        Dim X As Double

        ' Zeroing both ends, DeltaX(0) and DeltaX(Lmax+1), makes the outer neighbours of the first
        ' and last cells zero-width for Gyouretsu2.
        For I = 0 To Lmax + 1
            DeltaX(I) = 0
        Next
        ' mesh widths of each layer
        For I = 1 To N
            ' The same expression for M appears in all three loops, so the cell counts match.
            M = CShort(Int(D(I) * (Lmax - N) / Dsx) + 1)
            For K = 1 To M
                DeltaX(Cnt + K) = D(I) / M
            Next
            Cnt = Cnt + M
        Next

        ' layer boundaries
        Dx(0) = 0
        ' Dx(I) is the running total of thicknesses, the right boundary of layer I.
        For I = 1 To N
            Dx(I) = Dx(I - 1) + D(I)
        Next

        ' refractive index at each mesh point
        X = DeltaX(1) / 2
        ' X moves from one cell centre to the next by half of each of the two widths.
        Cnt = 0
        For I = 1 To N
            M = CShort(Int(D(I) * (Lmax - N) / Dsx) + 1)
            For J = 1 To M
                ' A centre exactly on a boundary matches neither strict comparison, and that
                ' cell's ANN entry is not set.
                If X < Dx(I) And X > Dx(I - 1) Then
                    ANN(Cnt + J, 0) = NH(I, 0)
                    ANN(Cnt + J, 1) = NH(I, 1)
                End If
                ' Adds half this cell's width and half the next cell's width.
                X = X + (DeltaX(Cnt + J) + DeltaX(Cnt + J + 1)) / 2
            Next
            Cnt = Cnt + M
        Next

        ' L is the total cell count, the size of the matrix built next.
        L = 0
        For I = 1 To N
            M = CShort(Int(D(I) * (Lmax - N) / Dsx) + 1)
            L = L + M
        Next
    End Sub


    ''' <summary>
    ''' Finite-difference route: meshes the layers with at most 200 cells, builds the matrix, finds
    ''' all eigenvalues, keeps those whose square root falls inside the mesh's index range and
    ''' writes each one's original index with its root's real and imaginary parts to eigenvalue.dat
    ''' in the current directory. D must use the same length unit as WL, since K0 = 2π/WL multiplies
    ''' those lengths.
    ''' </summary>
    Sub sabunhou(ByRef N As Short, ByRef NH(,) As Double, ByRef D() As Double, ByRef WL As Double)
        ' finite difference method
        Dim ierr, L As Short
        Dim NiMax, NiMin, NrMax, NrMin As Double
        Dim A(,,) As Double
        Dim ANN(,) As Double
        Dim W(,) As Double
        Dim DeltaX() As Double
        Dim Dsx As Double = 0
        Dim Dx() As Double
        Dim I As Short
        Dim K0 As Double
        Dim Lmax As Short

        ' Dsx is the total thickness, which splits the mesh points among the layers.
        For I = 1 To N
            Dsx = Dsx + D(I)
        Next
        ' Lmax sets the size of every array here; the mesh never has more cells than this.
        Lmax = 200
        ReDim ANN(Lmax + 1, 1)
        ReDim A(Lmax, Lmax, 1)
        ReDim W(Lmax, 2)
        ReDim DeltaX(Lmax + 1)
        ReDim Dx(N)
        ' Fills DeltaX, ANN and Dx and returns the actual size L.
        data_conv2(N, Lmax, L, DeltaX, ANN, NH, Dsx, Dx, D)
        ' Same K0 as in data_conv when WL is in metres.
        K0 = 6.28318530717958 / WL
        ' The freshly ReDim'd A gives the zero imaginary off-diagonals Gyouretsu2 relies on.
        Gyouretsu2(L, A, ANN, DeltaX, K0)
        ' nm = L, so the size check in cg always passes.
        cg(L, L, A, W, ierr)
        ' A nonzero ierr means comqr ran out of iterations; nothing is written.
        If ierr <> 0 Then MsgBox("固有値が収束しません。", MsgBoxStyle.OkOnly) : Exit Sub
        Application.DoEvents()
        If stopflag Then Exit Sub

        ' The filter limits come from the indices actually on the mesh.
        MaxMinN(L, ANN, NrMax, NrMin, NiMax, NiMin)
        ' W is reordered in place and column 2 gets each eigenvalue's original index.
        junbanB(W, L, NrMax, NrMin, NiMax, NiMin)
        Application.DoEvents()
        If stopflag Then Exit Sub

        ' File number 1 is shared with get_kekka and put2_kekka, so no other file may be open on
        ' it now.
        FileOpen(1, "eigenvalue.dat", OpenMode.Output)
        For I = 1 To L
            ' Entries zeroed by junbanB are written as 0, 0.
            WriteLine(1, W(I, 2), FNsqrX(W(I, 0), W(I, 1)), FNsqrY(W(I, 0), W(I, 1)))
        Next
        FileClose(1)
    End Sub

End Module
