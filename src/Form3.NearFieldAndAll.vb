Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class Form3
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Reads the stored results, takes settings from the form, and draws the near-field curve over
	''' X offset by Xmin, updating Text3 to Text6.
	''' </summary>
	Public Sub Hyouji_NFP(ByVal obj As Object, ByVal mypen As Pen, ByVal myBrush As SolidBrush, ByVal myFont1 As Font, ByRef bai As Single)

        Dim sbs, ssb, ABSFY, ABSFZ As Double
        Dim AD(), AL() As Double
        Dim AN(,) As Double
        Dim AX() As Double
        Dim AZ As Double
        Dim B(,,) As Double
        Dim CF(,) As Double
        Dim col As Short
        Dim Comment As String = ""
        Dim D() As Double
        Dim DMD As Short
        Dim E(,) As Double
        Dim EB, EQNL, EQNR, EXH, EXHI, EXHR As Double
        Dim fname As String
        Dim FX0, FYI, FYR, FZI, FZR, HEH, HFY, HFYZ, HFZ, HEH0 As Double
        Dim SSG, ant2, IDV As Short
        Dim iK() As Short
        Dim iMax As Double
        Dim KSTEP, K As Short
        Dim K0 As Double
        Dim KD(), KX() As Double
        Dim KZ As Double
        Dim L1, L2, L3, L4, L5, L6, loss, MODE, KOSUU As Short
        Dim MODENAME As String = ""
        Dim ALH(40), ALF(40) As Double
        Dim N, NB1, NB2 As Short
        Dim NH(40, 1) As Double
        Dim DH(40) As Double
        Dim FILE0 As String = ""
        Dim DT As String = ""
        Dim PHOTON, PP2, SHEXH, SHFY, SHFZ As Double
        Dim kekanx, kekany As Single
        Dim wl, WLH, X As Double
        Dim X0, XC, XC0 As Single
        Dim XMAX As Double
        Dim Xmin, GENKAX, EFh As Double
        Dim Y0, YC, YC0 As Single

        fname = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education\NL5.tmp"

        'ファイルオープン
        FileOpen(1, fname, OpenMode.Input)

        'データの呼込み
        get_kekka(Comment, loss, L1, L2, L3, L4, L5, L6, N, IDV, NB1, NB2, WLH, XMAX, FX0, iMax, MODENAME, ALH, ALF, NH, DH, iK, CF, KZ, AZ, MODE, DMD, DT, FILE0, PP2)

        FileClose(1) 'ファイルクローズ

        ' Sizes come from N, which is read from the file, so these must follow get_kekka.
        ' Indices run 0 to N.
        ReDim AX(N)
        ReDim KX(N)
        ReDim AD(N)
        ReDim KD(N)
        ReDim D(N)
        ReDim AN(N, 1)
        ReDim AL(N)
        ReDim E(N, 1)

        ' The form's values replace whatever get_kekka left in these variables.
        XMAX = Val(Text10.Text)

        Xmin = 0

        If Xmin < 0 Or System.Math.Abs(XMAX) - Xmin <= 0 Then
            Xmin = 0
        End If

        FX0 = Val(Text11.Text)

        iMax = Val(Text12.Text)

        L4 = Val(Text13.Text)

        IDV = Val(Text14.Text)

        L2 = Val(Text15.Text)
        L5 = Val(Text16.Text)

        data_conv(loss, L1, L4, N, wl, WLH, XMAX, MODENAME, AL, ALH, ALF, AN, NH, D, DH, E, EQNL, EQNR, EB)

        ' K0 = 2π / wl. For example, wl = 0.5 gives about 12.566.
        K0 = 6.28318530717958 / wl

        Kari_keisuu(N, AN, K0, AX, KX, AZ, KZ)  ' 係数計算

        AX_KX2AD_KD(N, AX, KX, AD, KD, D)

        ReDim B(N, 2, 1)

        FY_keisu(N, B, AX, KX, AD, KD, E)

        'フィールドパターン描画
        '**********************************************
        X0 = 250

        ' Maps X onto 400 pixels. K from -800 to 1600 gives X from -|XMAX|/2 to |XMAX| when Xmin
        ' = 0, so with X0 = 250 the curve spans x = 50 to 650 for any nonzero XMAX.
        GENKAX = 400 / (System.Math.Abs(XMAX) - Xmin)

        Y0 = 265

        WAKU_NFP_moji(obj, myBrush, myFont1, bai, XMAX, Xmin)

        WAKU_NFP(obj, mypen, bai, L5, XMAX, Xmin, X0, Y0, N, D)

        'データ間隔を計算
        KSTEP = 1 + Int(99 * 10 ^ ((-IDV) / 5)) / bai

        MODE = Val(Text3.Text)
        HFY = Val(Text4.Text)
        HFZ = Val(Text5.Text)
        HEH = Val(Text6.Text)
        HEH0 = HEH

        XC0 = 0
        YC0 = 0
        kekanx = 0
        kekany = 0

        col = 13
        sbs = 0
        ssb = 0

        ant2 = 0
        SSG = 1
        KOSUU = 0   'サイドローブ数

        For K = -800 To 1600 Step KSTEP

            X = K * (System.Math.Abs(XMAX) - Xmin) / 1600 + Xmin
            FUNC_FY_FZ(N, X, D, B, E, AN, AZ, KZ, AX, KX, FYR, FYI, ABSFY, SHFY, FZR, FZI, ABSFZ, SHFZ, EXHR, EXHI, EXH, SHEXH, PHOTON, MODENAME)

            ' Divides by HEH before this sample can raise it, so the scale is the largest EXH seen
            ' so far, seeded from Text6. With FX0 = 0, EFh is never set and stays at its
            ' previous value.
            If FX0 < 0 Then
                EFh = EXH / HEH
            End If

            If ABSFY > HFY Then
                HFY = ABSFY
            End If

            If ABSFZ > HFZ Then
                HFZ = ABSFZ
            End If

            If EXH > HEH Then
                HEH = EXH
            End If

            If PHOTON > HFYZ Then
                HFYZ = PHOTON
            End If

            'サイドローブ数
            If System.Math.Abs(SSG + System.Math.Sign(FYR)) < 0.001 Then
                KOSUU = KOSUU + 1
                SSG = SSG * (-1)
            End If

            If FX0 > 0 Then
                EFh = EXH / System.Math.Sqrt(FNX(-KZ, AZ, E(1, 0), E(1, 1)) ^ 2 + FNY(-KZ, AZ, E(1, 0), E(1, 1)) ^ 2) * FX0
            End If

            ' EFh = 1 plots 250 pixels above the baseline. With Y0 = 265 that is y = 15.
            YC = Y0 - Int(EFh * 250)
            XC = Int((X - Xmin) * GENKAX) + X0

            If Xmin = 0 Or X >= Xmin Then
                ' XC0 and YC0 hold the previous point. They start at 0, so the first PLOT1
                ' call gets (0, 0) as its previous point.
                PLOT1(obj, mypen, bai, L2, XC0, YC0, XC, YC, col)

                Me.Picture1.Refresh()

                XC0 = XC
                YC0 = YC
            End If
        Next K

        ' Keeps the larger of the stored and the new side-lobe count.
        If MODE < KOSUU Then MODE = KOSUU
        Text3.Text = Str(MODE)

        Text4.Text = Str(HFY)

        Text5.Text = Str(HFZ)

        Text6.Text = Str(HEH)

    End Sub
    ''' <summary>
    ''' Draws three field curves, then the far-field pattern. It updates Text3 to Text7 and labels
    ''' the peak energy density.
    ''' </summary>
    Public Sub Hyouji_ALL(ByVal obj As Object, ByVal mypen As Pen, ByVal myBrush As SolidBrush, ByVal myFont1 As Font, ByRef bai As Single)

        Dim ABSFY, ABSFZ, AZ As Double
        Dim CF(,) As Double
        Dim DMD As Short
        Dim EB, EF, EQNL, EQNR, EXH, EXHI, EXHR, FWHM, FX0, FYI, FYR, FZI, FZR, HFYZ As Double
        Dim IDV As Short
        Dim iK() As Short
        Dim iMax, KZ As Double
        Dim L1, L2, L3, L4, L5, L6, loss As Short
        Dim FYRMIN, ysbmin As Double
        Dim MODE, N, NB1, NB2 As Short
        Dim PHOTON, PP2, SAD, ffpmax, SHEXH, SHFY, SHFZ, shiko0, shita, WFMAX, wl, WLH As Double
        Dim XC As Single
        Dim XMAX, EFh As Double
        Dim YC As Single
        Dim sbs, ssb As Double
        Dim AD(), AL() As Double
        Dim AN(,) As Double
        Dim AX() As Double
        Dim B(,,) As Double
        Dim col As Short
        Dim Comment As String = ""
        Dim D() As Double
        Dim FZ(,) As Double
        Dim wakunnn As Short
        Dim nn() As Short
        Dim E(,), ETA(,) As Double
        Dim ms() As String
        Dim fname As String
        Dim ysb, HEH, HFY, HFZ, HEH0, HFY0, HFZ0 As Double
        Dim SSG, ant2, KSTEP, K, ith As Short
        Dim K0 As Double
        Dim KD(), KX() As Double
        Dim KOSUU As Short
        Dim MODENAME As String = ""
        Dim ALH(40), ALF(40) As Double
        Dim NH(40, 1) As Double
        Dim DH(40) As Double
        Dim FILE0 As String = ""
        Dim DT As String = ""
        Dim jj0 As Double
        Dim kekanx, kekany As Single
        Dim X As Double
        Dim X0, XC0 As Single
        Dim GENKAX As Double
        Dim Y0, YC0 As Single

        fname = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education\NL5.tmp"

        'ファイルオープン
        FileOpen(1, fname, OpenMode.Input)

        '****************************************
        'データの呼込み
        get_kekka(Comment, loss, L1, L2, L3, L4, L5, L6, N, IDV, NB1, NB2, WLH, XMAX, FX0, iMax, MODENAME, ALH, ALF, NH, DH, iK, CF, KZ, AZ, MODE, DMD, DT, FILE0, PP2)

        FileClose(1) 'ファイルクローズ

        ReDim AX(N)
        ReDim KX(N)
        ReDim AD(N)
        ReDim KD(N)
        ReDim D(N)
        ReDim AN(N, 1)
        ReDim AL(N)
        ReDim E(N, 1)

        XMAX = Val(Text10.Text)

        FX0 = Val(Text11.Text)

        iMax = Val(Text12.Text)

        L4 = Val(Text13.Text)

        IDV = Val(Text14.Text)

        L2 = Val(Text15.Text)
        L5 = Val(Text16.Text)

        data_conv(loss, L1, L4, N, wl, WLH, XMAX, MODENAME, AL, ALH, ALF, AN, NH, D, DH, E, EQNL, EQNR, EB)

        K0 = 6.28318530717958 / wl

        Kari_keisuu(N, AN, K0, AX, KX, AZ, KZ)  ' 係数計算

        AX_KX2AD_KD(N, AX, KX, AD, KD, D)

        ReDim FZ(2400, 6)
        ReDim nn(12)
        ReDim ms(12)

        ReDim B(N, 2, 1)

        FY_keisu(N, B, AX, KX, AD, KD, E)

        X0 = 250

        GENKAX = 400 / System.Math.Abs(XMAX)

        Y0 = 290

        ReDim ETA(N, 1)

        MODE = Val(Text3.Text)

        shiko_center(N, MODENAME, AZ, KZ, AX, KX, AD, KD, B, E, ETA, EQNL, EQNR, shiko0)

        HMAX_FFP(N, MODENAME, MODE, AZ, KZ, AX, KX, AD, KD, B, E, ETA, EQNL, EQNR, shita, K0, D, SAD, EF, iMax, shiko0, WFMAX, FWHM)

        ' When MODE > 0, the peak stored in Text7 by an earlier call raises shiko0 if it is
        ' larger.
        If MODE > 0 AndAlso shiko0 < Val(Text7.Text) Then shiko0 = Val(Text7.Text)

        ' If either end of AX is zero, the method jumps to the end. Nothing is drawn and no text
        ' box changes.
        If AX(1) = 0 Or AX(N) = 0 Then
            GoTo 100
        End If

        If MODE = 0 Then
            FUNC_FWHM(N, MODENAME, AZ, KZ, AX, KX, AD, KD, B, E, ETA, EQNL, EQNR, shita, K0, D, shiko0, SAD, EF, WFMAX, FWHM)
        End If
        iMAX_conv(iMax, FWHM, WFMAX)

        ' Cleared after iMAX_conv, so WAKU4_moji receives 0 whenever MODE > 0.
        If MODE > 0 Then

            FWHM = 0
        End If

        WAKU4_moji(obj, myBrush, myFont1, bai, MODENAME, XMAX, iMax, FWHM)
        WAKU_Ey(obj, mypen, bai, L5, XMAX, 0, X0, Y0, N, D)

        Me.Picture1.Refresh()

        'データ間隔を計算
        KSTEP = 1 + Int(99 * 10 ^ ((-IDV) / 5)) / bai

        ' Lets pending UI events run so stopflag can be set. Stopping here or at the later checks
        ' leaves partial plots and Text3 to Text6 unchanged, because they are written only after
        ' the third field loop.
        System.Windows.Forms.Application.DoEvents()
        '*****************************************
        If stopflag = True Then Exit Sub

        HFY = Val(Text4.Text)
        HFZ = Val(Text5.Text)
        HEH = Val(Text6.Text)
        ' HFY0 is fixed before the loop. The FYR curve is scaled by the starting |HFY| rather than
        ' the running maximum, so a zero Text4 divides by zero.
        HFY0 = HFY

        XC0 = 0
        YC0 = 0
        kekanx = 0
        kekany = 0
        col = 9
        sbs = 0
        ssb = 0

        ant2 = 0
        SSG = 1
        KOSUU = 0   'サイドローブ数

        wakunnn = 0

        For K = -800 To 1600 Step KSTEP

            X = K * System.Math.Abs(XMAX) / 1600
            FUNC_FY_FZ(N, X, D, B, E, AN, AZ, KZ, AX, KX, FYR, FYI, ABSFY, SHFY, FZR, FZI, ABSFZ, SHFZ, EXHR, EXHI, EXH, SHEXH, PHOTON, MODENAME)

            If FX0 < 0 Then
                EFh = FYR / System.Math.Abs(HFY0)
            End If

            If ABSFY > HFY Then
                HFY = ABSFY
            End If

            If ABSFZ > HFZ Then
                HFZ = ABSFZ
            End If

            If EXH > HEH Then
                HEH = EXH
            End If

            If PHOTON > HFYZ Then
                HFYZ = PHOTON
            End If

            If FYR < FYRMIN Then
                FYRMIN = FYR
            End If

            'サイドローブ数
            If System.Math.Abs(SSG + System.Math.Sign(FYR)) < 0.001 Then
                KOSUU = KOSUU + 1
                SSG = SSG * (-1)
            End If

            If FX0 > 0 Then
                EFh = ABSFY * FX0
            End If

            YC = Y0 - Int(EFh * 250)
            XC = Int(X * GENKAX) + X0

            PLOT1(obj, mypen, bai, L2, XC0, YC0, XC, YC, col)

            Me.Picture1.Refresh()

            XC0 = XC
            YC0 = YC

        Next K

        ' MODE ends as the largest count from the three field loops and the stored value.
        If MODE < KOSUU Then MODE = KOSUU

        ' Moves the second plot 700 pixels right, to x = 750 to 1350, on the same baseline.
        X0 = 950
        Y0 = 290

        mypen.Color = Color.Black
        WAKU_Ey(obj, mypen, bai, L5, XMAX, 0, X0, Y0, N, D)

        System.Windows.Forms.Application.DoEvents()
        '*****************************************
        If stopflag = True Then Exit Sub

        HFZ0 = HFZ

        XC0 = 0
        YC0 = 0
        kekanx = 0
        kekany = 0
        col = 10
        sbs = 0
        ssb = 0

        ant2 = 0
        SSG = 1
        KOSUU = 0   'サイドローブ数

        ysb = 0
        wakunnn = 0

        For K = -800 To 1600 Step KSTEP

            X = K * System.Math.Abs(XMAX) / 1600

            FUNC_FY_FZ(N, X, D, B, E, AN, AZ, KZ, AX, KX, FYR, FYI, ABSFY, SHFY, FZR, FZI, ABSFZ, SHFZ, EXHR, EXHI, EXH, SHEXH, PHOTON, MODENAME)

            If FX0 < 0 Then
                EFh = FZI / System.Math.Abs(HFZ0)
            End If

            If ABSFY > HFY Then
                HFY = ABSFY
            End If

            If ABSFZ > HFZ Then
                HFZ = ABSFZ
            End If

            If EXH > HEH Then
                HEH = EXH
            End If

            If PHOTON > HFYZ Then
                HFYZ = PHOTON
            End If

            If FZI < ysbmin Then
                ysbmin = FZI
            End If

            If System.Math.Abs(SSG + System.Math.Sign(FYR)) < 0.001 Then
                KOSUU = KOSUU + 1
                SSG = SSG * (-1)
            End If

            If FX0 > 0 Then
                EFh = FZI / AX(1) / E(1, 0) * FX0
            End If

            YC = Y0 - Int(EFh * 250)
            XC = Int(X * GENKAX) + X0

            PLOT1(obj, mypen, bai, L2, XC0, YC0, XC, YC, col)

            Me.Picture1.Refresh()

            XC0 = XC
            YC0 = YC

        Next K

        If MODE < KOSUU Then MODE = KOSUU

        ' The third plot returns to x = 50 to 650 with a lower baseline at 850.
        X0 = 250
        Y0 = 850

        System.Windows.Forms.Application.DoEvents()
        '*****************************************
        If stopflag = True Then Exit Sub

        mypen.Color = Color.Black
        WAKU_NFP(obj, mypen, bai, L5, XMAX, 0, X0, Y0, N, D)

        HEH0 = HEH

        XC0 = 0
        YC0 = 0
        kekanx = 0
        kekany = 0
        col = 13
        sbs = 0
        ssb = 0

        ant2 = 0
        SSG = 1
        KOSUU = 0   'サイドローブ数

        wakunnn = 0

        For K = -800 To 1600 Step KSTEP

            X = K * System.Math.Abs(XMAX) / 1600
            FUNC_FY_FZ(N, X, D, B, E, AN, AZ, KZ, AX, KX, FYR, FYI, ABSFY, SHFY, FZR, FZI, ABSFZ, SHFZ, EXHR, EXHI, EXH, SHEXH, PHOTON, MODENAME)

            If FX0 < 0 Then
                ' HEH already includes the maxima from the two earlier loops, since every loop
                ' updates it.
                EFh = EXH / HEH
            End If

            If ABSFY > HFY Then
                HFY = ABSFY
            End If

            If ABSFZ > HFZ Then
                HFZ = ABSFZ
            End If

            If EXH > HEH Then
                HEH = EXH
            End If

            If PHOTON > HFYZ Then
                HFYZ = PHOTON
            End If

            If System.Math.Abs(SSG + System.Math.Sign(FYR)) < 0.001 Then
                KOSUU = KOSUU + 1
                SSG = SSG * (-1)
            End If

            If FX0 > 0 Then
                EFh = EXH / System.Math.Sqrt(FNX(-KZ, AZ, E(1, 0), E(1, 1)) ^ 2 + FNY(-KZ, AZ, E(1, 0), E(1, 1)) ^ 2) * FX0
            End If

            YC = Y0 - Int(EFh * 250)
            XC = Int(X * GENKAX) + X0

            PLOT1(obj, mypen, bai, L2, XC0, YC0, XC, YC, col)

            Me.Picture1.Refresh()

            XC0 = XC
            YC0 = YC

        Next K

        If MODE < KOSUU Then MODE = KOSUU

        Text3.Text = Str(MODE)

        Text4.Text = Str(HFY)
        Text5.Text = Str(HFZ)
        Text6.Text = Str(HEH)

        System.Windows.Forms.Application.DoEvents()
        '*****************************************
        If stopflag = True Then Exit Sub

        'FFPの中心指向性パターンの描画
        '*************************************
        X0 = 1050
        Y0 = 870

        XC0 = 0
        YC0 = 0

        col = 12

        ' Pixels per degree. f = 30 gives 10, so angles -30 to 30 span x = 750 to 1350. When |f| >
        ' 300, Int gives 0 and every point lands at x = 1050.
        GENKAX = Int(300 / System.Math.Abs(iMax))

        mypen.Color = Color.Black
        WAKU_FFP(obj, mypen, bai, iMax, X0, Y0)

        wakunnn = 0
        For ith = -1200 To 1200 Step KSTEP

            X = ith * System.Math.Abs(iMax) / 1200
            ' Degrees to radians.
            shita = X * Pi / 180
            FUNC_FFP(N, MODENAME, AZ, KZ, AX, KX, AD, KD, B, E, ETA, EQNL, EQNR, shita, K0, D, shiko0, SAD, EF)

            ' ffpmax starts at 0. The peak SAD and its angle in degrees are tracked only when
            ' MODE > 0.
            If MODE > 0 AndAlso ffpmax < SAD Then
                ffpmax = SAD
                WFMAX = shita * 180 / Pi
            End If

            EFh = EF

            ' Samples with |EFh| > 10 are not drawn, but XC and YC still hold the last
            ' drawn point, so the next drawn segment starts from that point and bridges the gap.
            If System.Math.Abs(EFh) > 10 Then

            Else

                YC = Y0 - Int(EFh * 250)
                XC = Int(X * GENKAX) + X0

                PLOT1(obj, mypen, bai, L2, XC0, YC0, XC, YC, col)

                Me.Picture1.Refresh()
            End If

            XC0 = XC
            YC0 = YC

        Next ith

        ' Text7 written here is read back at the top of the next call.
        If MODE > 0 Then shiko0 = ffpmax

        If MODE > 0 Then
            Text7.Text = Str(shiko0)
        End If

        ' Stops before dividing by a zero PP2, so the energy label is not drawn.
        If PP2 = 0 Then Exit Sub
        jj0 = HFYZ / PP2

        ' The factor 1000 matches the mJ unit in the label. jj0 = 0.0125 prints "12.5".
        obj.DrawString("光子max=" + VB6.Format(jj0 * 1000, "##0.0") + "[mJ/m3]", myFont1, myBrush, 300 * bai, 0 * bai)

        Me.Picture1.Refresh()

100:
    End Sub
End Class
