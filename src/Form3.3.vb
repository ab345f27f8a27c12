Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class Form3
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Reads the stored results, takes settings from the form, and draws the near-field curve over
	''' rx offset by rx0, updating Text3 to Text6.
	''' </summary>
	Public Sub Hyouji_NFP(ByVal obj As Object, ByVal mypen As Pen, ByVal myBrush As SolidBrush, ByVal myFont1 As Font, ByRef bai As Single)

        Dim sbs, ssb, jd, jm As Double
        Dim dx(), dz() As Double
        Dim kh(,) As Double
        Dim jk0() As Double
        Dim jmax1 As Double
        Dim FY(,,) As Double
        Dim kh0(,) As Double
        Dim opt As Short
        Dim Kekkamoji As String = ""
        Dim jmax0() As Double
        Dim ik As Short
        Dim gn(,) As Double
        Dim rxgap, xgap, ygap, x2, xx2, rxx As Double
        Dim fileno As String
        Dim DIREC, ry2, lr, y2, sr, ad, ax, jmax, ay, ac As Double
        Dim sign1, ant2, opt1 As Short
        Dim mxmin0() As Short
        Dim f As Double
        Dim dg, irx As Short
        Dim jdpa As Double
        Dim dy(), ry1() As Double
        Dim jdmax1 As Double
        Dim flagh, mxmninfor, ps, LPC, ant1, pe, ante, wakunnn, nnn As Short
        Dim Recordmoji As String = ""
        Dim yy(40), xx(40) As Double
        Dim Len1i, Len1, Len2 As Short
        Dim Kh1(40, 1) As Double
        Dim jdmaxmin(40) As Double
        Dim moji3 As String = ""
        Dim moji2 As String = ""
        Dim jmax2, ksb, rxmax, ja, rxi As Double
        Dim kekanx, kekany As Single
        Dim wl, wl0, rx As Double
        Dim ymaxmin, plotx2, plotx1 As Single
        Dim j_I As Double
        Dim rx0, YMIN, eiyl As Double
        Dim YMAX, ploty2, ploty1 As Single

        fileno = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education\NL5.tmp"

        'ファイルオープン
        FileOpen(1, fileno, OpenMode.Input)

        'データの呼込み
        get_kekka(Kekkamoji, ante, flagh, mxmninfor, ps, LPC, ant1, pe, Len1i, opt1, Len1, Len2, wl0, j_I, DIREC, f, Recordmoji, yy, xx, Kh1, jdmaxmin, mxmin0, kh0, jdmax1, jmax1, wakunnn, ik, moji2, moji3, ksb)

        FileClose(1) 'ファイルクローズ

        ' Sizes come from Len1i, which is read from the file, so these must follow get_kekka.
        ' Indices run 0 to Len1i.
        ReDim jk0(Len1i)
        ReDim ry1(Len1i)
        ReDim dx(Len1i)
        ReDim dy(Len1i)
        ReDim jmax0(Len1i)
        ReDim kh(Len1i, 1)
        ReDim dz(Len1i)
        ReDim gn(Len1i, 1)

        ' The form's values replace whatever get_kekka left in these variables.
        j_I = Val(Text10.Text)

        rx0 = 0

        If rx0 < 0 Or System.Math.Abs(j_I) - rx0 <= 0 Then
            rx0 = 0
        End If

        DIREC = Val(Text11.Text)

        f = Val(Text12.Text)

        LPC = Val(Text13.Text)

        opt1 = Val(Text14.Text)

        mxmninfor = Val(Text15.Text)
        ant1 = Val(Text16.Text)

        data_conv(ante, flagh, LPC, Len1i, wl, wl0, j_I, Recordmoji, dz, yy, xx, kh, Kh1, jmax0, jdmaxmin, gn, xgap, ygap, rxgap)

        ' jdpa = 2π / wl. For example, wl = 0.5 gives about 12.566.
        jdpa = 6.28318530717958 / wl

        Kari_keisuu(Len1i, kh, jdpa, jk0, ry1, jmax1, jdmax1)  ' 係数計算

        AX_KX2AD_KD(Len1i, jk0, ry1, dx, dy, jmax0)

        ReDim FY(Len1i, 2, 1)

        FY_keisu(Len1i, FY, jk0, ry1, dx, dy, gn)

        'フィールドパターン描画
        '**********************************************
        ymaxmin = 250

        ' Maps rx onto 400 pixels. irx from -800 to 1600 gives rx from -|j_I|/2 to |j_I| when rx0
        ' = 0, so with ymaxmin = 250 the curve spans x = 50 to 650 for any nonzero j_I.
        YMIN = 400 / (System.Math.Abs(j_I) - rx0)

        YMAX = 265

        WAKU_NFP_moji(obj, myBrush, myFont1, bai, j_I, rx0)

        WAKU_NFP(obj, mypen, bai, ant1, j_I, rx0, ymaxmin, YMAX, Len1i, jmax0)

        'データ間隔を計算
        dg = 1 + Int(99 * 10 ^ ((-opt1) / 5)) / bai

        wakunnn = Val(Text3.Text)
        ax = Val(Text4.Text)
        ay = Val(Text5.Text)
        ad = Val(Text6.Text)
        ac = ad

        plotx1 = 0
        ploty1 = 0
        kekanx = 0
        kekany = 0

        opt = 13
        sbs = 0
        ssb = 0

        ant2 = 0
        sign1 = 1
        nnn = 0   'サイドローブ数

        For irx = -800 To 1600 Step dg

            rx = irx * (System.Math.Abs(j_I) - rx0) / 1600 + rx0
            FUNC_FY_FZ(Len1i, rx, jmax0, FY, gn, kh, jmax1, jdmax1, jk0, ry1, lr, ry2, jd, ja, sr, y2, jm, rxi, rxx, xx2, x2, rxmax, jmax2, Recordmoji)

            ' Divides by ad before this sample can raise it, so the scale is the largest x2 seen
            ' so far, seeded from Text6. With DIREC = 0, eiyl is never set and stays at its
            ' previous value.
            If DIREC < 0 Then
                eiyl = x2 / ad
            End If

            If jd > ax Then
                ax = jd
            End If

            If jm > ay Then
                ay = jm
            End If

            If x2 > ad Then
                ad = x2
            End If

            If jmax2 > jmax Then
                jmax = jmax2
            End If

            'サイドローブ数
            If System.Math.Abs(sign1 + System.Math.Sign(lr)) < 0.001 Then
                nnn = nnn + 1
                sign1 = sign1 * (-1)
            End If

            If DIREC > 0 Then
                eiyl = x2 / System.Math.Sqrt(FNX(-jdmax1, jmax1, gn(1, 0), gn(1, 1)) ^ 2 + FNY(-jdmax1, jmax1, gn(1, 0), gn(1, 1)) ^ 2) * DIREC
            End If

            ' eiyl = 1 plots 250 pixels above the baseline. With YMAX = 265 that is y = 15.
            ploty2 = YMAX - Int(eiyl * 250)
            plotx2 = Int((rx - rx0) * YMIN) + ymaxmin

            If rx0 = 0 Or rx >= rx0 Then
                ' plotx1 and ploty1 hold the previous point. They start at 0, so the first PLOT1
                ' call gets (0, 0) as its previous point.
                PLOT1(obj, mypen, bai, mxmninfor, plotx1, ploty1, plotx2, ploty2, opt)

                Me.Picture1.Refresh()

                plotx1 = plotx2
                ploty1 = ploty2
            End If
        Next irx

        ' Keeps the larger of the stored and the new side-lobe count.
        If wakunnn < nnn Then wakunnn = nnn
        Text3.Text = Str(wakunnn)

        Text4.Text = Str(ax)

        Text5.Text = Str(ay)

        Text6.Text = Str(ad)

    End Sub
    ''' <summary>
    ''' Draws three field curves, then the far-field pattern. It updates Text3 to Text7 and labels
    ''' the peak energy density.
    ''' </summary>
    Public Sub Hyouji_ALL(ByVal obj As Object, ByVal mypen As Pen, ByVal myBrush As SolidBrush, ByVal myFont1 As Font, ByRef bai As Single)

        Dim jd, jm, jmax1 As Double
        Dim kh0(,) As Double
        Dim ik As Short
        Dim rxgap, ffpval, xgap, ygap, x2, xx2, rxx, jmmp, DIREC, ry2, lr, y2, sr, jmaxmaxmax As Double
        Dim opt1 As Short
        Dim mxmin0() As Short
        Dim f, jdmax1 As Double
        Dim flagh, mxmninfor, ps, LPC, ant1, pe, ante As Short
        Dim sbsb, ysbmin As Double
        Dim wakutop1, Len1i, Len1, Len2 As Short
        Dim jmax2, ksb, jmmm, ffpmax, rxmax, ja, rxi, rxmxmin, pjx, thmax, wl, wl0 As Double
        Dim plotx2 As Single
        Dim j_I, eiyl As Double
        Dim ploty2 As Single
        Dim sbs, ssb As Double
        Dim dx(), dz() As Double
        Dim kh(,) As Double
        Dim jk0() As Double
        Dim FY(,,) As Double
        Dim opt As Short
        Dim Kekkamoji As String = ""
        Dim jmax0() As Double
        Dim FZ(,) As Double
        Dim wakunnn As Short
        Dim nn() As Short
        Dim gn(,), LN(,) As Double
        Dim ms() As String
        Dim fileno As String
        Dim ysb, ad, ax, ay, ad0, ax0, ay0 As Double
        Dim sign1, ant2, dg, irx, ith As Short
        Dim jdpa As Double
        Dim dy(), ry1() As Double
        Dim nnn As Short
        Dim Recordmoji As String = ""
        Dim yy(40), xx(40) As Double
        Dim Kh1(40, 1) As Double
        Dim jdmaxmin(40) As Double
        Dim moji3 As String = ""
        Dim moji2 As String = ""
        Dim jj0 As Double
        Dim kekanx, kekany As Single
        Dim rx As Double
        Dim ymaxmin, plotx1 As Single
        Dim YMIN As Double
        Dim YMAX, ploty1 As Single

        fileno = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education\NL5.tmp"

        'ファイルオープン
        FileOpen(1, fileno, OpenMode.Input)

        '****************************************
        'データの呼込み
        get_kekka(Kekkamoji, ante, flagh, mxmninfor, ps, LPC, ant1, pe, Len1i, opt1, Len1, Len2, wl0, j_I, DIREC, f, Recordmoji, yy, xx, Kh1, jdmaxmin, mxmin0, kh0, jdmax1, jmax1, wakutop1, ik, moji2, moji3, ksb)

        FileClose(1) 'ファイルクローズ

        ReDim jk0(Len1i)
        ReDim ry1(Len1i)
        ReDim dx(Len1i)
        ReDim dy(Len1i)
        ReDim jmax0(Len1i)
        ReDim kh(Len1i, 1)
        ReDim dz(Len1i)
        ReDim gn(Len1i, 1)

        j_I = Val(Text10.Text)

        DIREC = Val(Text11.Text)

        f = Val(Text12.Text)

        LPC = Val(Text13.Text)

        opt1 = Val(Text14.Text)

        mxmninfor = Val(Text15.Text)
        ant1 = Val(Text16.Text)

        data_conv(ante, flagh, LPC, Len1i, wl, wl0, j_I, Recordmoji, dz, yy, xx, kh, Kh1, jmax0, jdmaxmin, gn, xgap, ygap, rxgap)

        jdpa = 6.28318530717958 / wl

        Kari_keisuu(Len1i, kh, jdpa, jk0, ry1, jmax1, jdmax1)  ' 係数計算

        AX_KX2AD_KD(Len1i, jk0, ry1, dx, dy, jmax0)

        ReDim FZ(2400, 6)
        ReDim nn(12)
        ReDim ms(12)

        ReDim FY(Len1i, 2, 1)

        FY_keisu(Len1i, FY, jk0, ry1, dx, dy, gn)

        ymaxmin = 250

        YMIN = 400 / System.Math.Abs(j_I)

        YMAX = 290

        ReDim LN(Len1i, 1)

        wakutop1 = Val(Text3.Text)

        shiko_center(Len1i, Recordmoji, jmax1, jdmax1, jk0, ry1, dx, dy, FY, gn, LN, xgap, ygap, rxmxmin)

        HMAX_FFP(Len1i, Recordmoji, wakutop1, jmax1, jdmax1, jk0, ry1, dx, dy, FY, gn, LN, xgap, ygap, pjx, jdpa, jmax0, jmmm, ffpval, f, rxmxmin, thmax, jmmp)

        ' When wakutop1 > 0, the peak stored in Text7 by an earlier call raises rxmxmin if it is
        ' larger.
        If wakutop1 > 0 AndAlso rxmxmin < Val(Text7.Text) Then rxmxmin = Val(Text7.Text)

        ' If either end of jk0 is zero, the method jumps to the end. Nothing is drawn and no text
        ' box changes.
        If jk0(1) = 0 Or jk0(Len1i) = 0 Then
            GoTo 100
        End If

        If wakutop1 = 0 Then
            FUNC_FWHM(Len1i, Recordmoji, jmax1, jdmax1, jk0, ry1, dx, dy, FY, gn, LN, xgap, ygap, pjx, jdpa, jmax0, rxmxmin, jmmm, ffpval, thmax, jmmp)
        End If
        iMAX_conv(f, jmmp, thmax)

        ' Cleared after iMAX_conv, so WAKU4_moji receives 0 whenever wakutop1 > 0.
        If wakutop1 > 0 Then

            jmmp = 0
        End If

        WAKU4_moji(obj, myBrush, myFont1, bai, Recordmoji, j_I, f, jmmp)
        WAKU_Ey(obj, mypen, bai, ant1, j_I, 0, ymaxmin, YMAX, Len1i, jmax0)

        Me.Picture1.Refresh()

        'データ間隔を計算
        dg = 1 + Int(99 * 10 ^ ((-opt1) / 5)) / bai

        ' Lets pending UI events run so stopflag can be set. Stopping here or at the later checks
        ' leaves partial plots and Text3 to Text6 unchanged, because they are written only after
        ' the third field loop.
        System.Windows.Forms.Application.DoEvents()
        '*****************************************
        If stopflag = True Then Exit Sub

        ax = Val(Text4.Text)
        ay = Val(Text5.Text)
        ad = Val(Text6.Text)
        ' ax0 is fixed before the loop. The lr curve is scaled by the starting |ax| rather than
        ' the running maximum, so a zero Text4 divides by zero.
        ax0 = ax

        plotx1 = 0
        ploty1 = 0
        kekanx = 0
        kekany = 0
        opt = 9
        sbs = 0
        ssb = 0

        ant2 = 0
        sign1 = 1
        nnn = 0   'サイドローブ数

        wakunnn = 0

        For irx = -800 To 1600 Step dg

            rx = irx * System.Math.Abs(j_I) / 1600
            FUNC_FY_FZ(Len1i, rx, jmax0, FY, gn, kh, jmax1, jdmax1, jk0, ry1, lr, ry2, jd, ja, sr, y2, jm, rxi, rxx, xx2, x2, rxmax, jmax2, Recordmoji)

            If DIREC < 0 Then
                eiyl = lr / System.Math.Abs(ax0)
            End If

            If jd > ax Then
                ax = jd
            End If

            If jm > ay Then
                ay = jm
            End If

            If x2 > ad Then
                ad = x2
            End If

            If jmax2 > jmaxmaxmax Then
                jmaxmaxmax = jmax2
            End If

            If lr < sbsb Then
                sbsb = lr
            End If

            'サイドローブ数
            If System.Math.Abs(sign1 + System.Math.Sign(lr)) < 0.001 Then
                nnn = nnn + 1
                sign1 = sign1 * (-1)
            End If

            If DIREC > 0 Then
                eiyl = jd * DIREC
            End If

            ploty2 = YMAX - Int(eiyl * 250)
            plotx2 = Int(rx * YMIN) + ymaxmin

            PLOT1(obj, mypen, bai, mxmninfor, plotx1, ploty1, plotx2, ploty2, opt)

            Me.Picture1.Refresh()

            plotx1 = plotx2
            ploty1 = ploty2

        Next irx

        ' wakutop1 ends as the largest count from the three field loops and the stored value.
        If wakutop1 < nnn Then wakutop1 = nnn

        ' Moves the second plot 700 pixels right, to x = 750 to 1350, on the same baseline.
        ymaxmin = 950
        YMAX = 290

        mypen.Color = Color.Black
        WAKU_Ey(obj, mypen, bai, ant1, j_I, 0, ymaxmin, YMAX, Len1i, jmax0)

        System.Windows.Forms.Application.DoEvents()
        '*****************************************
        If stopflag = True Then Exit Sub

        ay0 = ay

        plotx1 = 0
        ploty1 = 0
        kekanx = 0
        kekany = 0
        opt = 10
        sbs = 0
        ssb = 0

        ant2 = 0
        sign1 = 1
        nnn = 0   'サイドローブ数

        ysb = 0
        wakunnn = 0

        For irx = -800 To 1600 Step dg

            rx = irx * System.Math.Abs(j_I) / 1600

            FUNC_FY_FZ(Len1i, rx, jmax0, FY, gn, kh, jmax1, jdmax1, jk0, ry1, lr, ry2, jd, ja, sr, y2, jm, rxi, rxx, xx2, x2, rxmax, jmax2, Recordmoji)

            If DIREC < 0 Then
                eiyl = y2 / System.Math.Abs(ay0)
            End If

            If jd > ax Then
                ax = jd
            End If

            If jm > ay Then
                ay = jm
            End If

            If x2 > ad Then
                ad = x2
            End If

            If jmax2 > jmaxmaxmax Then
                jmaxmaxmax = jmax2
            End If

            If y2 < ysbmin Then
                ysbmin = y2
            End If

            If System.Math.Abs(sign1 + System.Math.Sign(lr)) < 0.001 Then
                nnn = nnn + 1
                sign1 = sign1 * (-1)
            End If

            If DIREC > 0 Then
                eiyl = y2 / jk0(1) / gn(1, 0) * DIREC
            End If

            ploty2 = YMAX - Int(eiyl * 250)
            plotx2 = Int(rx * YMIN) + ymaxmin

            PLOT1(obj, mypen, bai, mxmninfor, plotx1, ploty1, plotx2, ploty2, opt)

            Me.Picture1.Refresh()

            plotx1 = plotx2
            ploty1 = ploty2

        Next irx

        If wakutop1 < nnn Then wakutop1 = nnn

        ' The third plot returns to x = 50 to 650 with a lower baseline at 850.
        ymaxmin = 250
        YMAX = 850

        System.Windows.Forms.Application.DoEvents()
        '*****************************************
        If stopflag = True Then Exit Sub

        mypen.Color = Color.Black
        WAKU_NFP(obj, mypen, bai, ant1, j_I, 0, ymaxmin, YMAX, Len1i, jmax0)

        ad0 = ad

        plotx1 = 0
        ploty1 = 0
        kekanx = 0
        kekany = 0
        opt = 13
        sbs = 0
        ssb = 0

        ant2 = 0
        sign1 = 1
        nnn = 0   'サイドローブ数

        wakunnn = 0

        For irx = -800 To 1600 Step dg

            rx = irx * System.Math.Abs(j_I) / 1600
            FUNC_FY_FZ(Len1i, rx, jmax0, FY, gn, kh, jmax1, jdmax1, jk0, ry1, lr, ry2, jd, ja, sr, y2, jm, rxi, rxx, xx2, x2, rxmax, jmax2, Recordmoji)

            If DIREC < 0 Then
                ' ad already includes the maxima from the two earlier loops, since every loop
                ' updates it.
                eiyl = x2 / ad
            End If

            If jd > ax Then
                ax = jd
            End If

            If jm > ay Then
                ay = jm
            End If

            If x2 > ad Then
                ad = x2
            End If

            If jmax2 > jmaxmaxmax Then
                jmaxmaxmax = jmax2
            End If

            If System.Math.Abs(sign1 + System.Math.Sign(lr)) < 0.001 Then
                nnn = nnn + 1
                sign1 = sign1 * (-1)
            End If

            If DIREC > 0 Then
                eiyl = x2 / System.Math.Sqrt(FNX(-jdmax1, jmax1, gn(1, 0), gn(1, 1)) ^ 2 + FNY(-jdmax1, jmax1, gn(1, 0), gn(1, 1)) ^ 2) * DIREC
            End If

            ploty2 = YMAX - Int(eiyl * 250)
            plotx2 = Int(rx * YMIN) + ymaxmin

            PLOT1(obj, mypen, bai, mxmninfor, plotx1, ploty1, plotx2, ploty2, opt)

            Me.Picture1.Refresh()

            plotx1 = plotx2
            ploty1 = ploty2

        Next irx

        If wakutop1 < nnn Then wakutop1 = nnn

        Text3.Text = Str(wakutop1)

        Text4.Text = Str(ax)
        Text5.Text = Str(ay)
        Text6.Text = Str(ad)

        System.Windows.Forms.Application.DoEvents()
        '*****************************************
        If stopflag = True Then Exit Sub

        'FFPの中心指向性パターンの描画
        '*************************************
        ymaxmin = 1050
        YMAX = 870

        plotx1 = 0
        ploty1 = 0

        opt = 12

        ' Pixels per degree. f = 30 gives 10, so angles -30 to 30 span x = 750 to 1350. When |f| >
        ' 300, Int gives 0 and every point lands at x = 1050.
        YMIN = Int(300 / System.Math.Abs(f))

        mypen.Color = Color.Black
        WAKU_FFP(obj, mypen, bai, f, ymaxmin, YMAX)

        wakunnn = 0
        For ith = -1200 To 1200 Step dg

            rx = ith * System.Math.Abs(f) / 1200
            ' Degrees to radians.
            pjx = rx * 3.14159265358979 / 180
            FUNC_FFP(Len1i, Recordmoji, jmax1, jdmax1, jk0, ry1, dx, dy, FY, gn, LN, xgap, ygap, pjx, jdpa, jmax0, rxmxmin, jmmm, ffpval)

            ' ffpmax starts at 0. The peak jmmm and its angle in degrees are tracked only when
            ' wakutop1 > 0.
            If wakutop1 > 0 AndAlso ffpmax < jmmm Then
                ffpmax = jmmm
                thmax = pjx * 180 / 3.14159265358979
            End If

            eiyl = ffpval

            ' Samples with |eiyl| > 10 are not drawn, but plotx2 and ploty2 still hold the last
            ' drawn point, so the next drawn segment starts from that point and bridges the gap.
            If System.Math.Abs(eiyl) > 10 Then

            Else

                ploty2 = YMAX - Int(eiyl * 250)
                plotx2 = Int(rx * YMIN) + ymaxmin

                PLOT1(obj, mypen, bai, mxmninfor, plotx1, ploty1, plotx2, ploty2, opt)

                Me.Picture1.Refresh()
            End If

            plotx1 = plotx2
            ploty1 = ploty2

        Next ith

        ' Text7 written here is read back at the top of the next call.
        If wakutop1 > 0 Then rxmxmin = ffpmax

        If wakutop1 > 0 Then
            Text7.Text = Str(rxmxmin)
        End If

        ' Stops before dividing by a zero ksb, so the energy label is not drawn.
        If ksb = 0 Then Exit Sub
        jj0 = jmaxmaxmax / ksb

        ' The factor 1000 matches the mJ unit in the label. jj0 = 0.0125 prints "12.5".
        obj.DrawString("光子max=" + VB6.Format(jj0 * 1000, "##0.0") + "[mJ/m3]", myFont1, myBrush, 300 * bai, 0 * bai)

        Me.Picture1.Refresh()

100:
    End Sub
End Class
