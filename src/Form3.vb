' Draws a field-strength curve across a layered structure into a picture box and computes a
' far-field intensity for one angle. Hyouji_Ey reads stored results from a temp file in the
' Documents folder through get_kekka, then replaces some of them with text-box values. It runs
' data_conv, Kari_keisuu, AX_KX2AD_KD and FY_keisu in that order, because each step fills arrays
' the next one reads. It then samples FUNC_FY_FZ, plots each sample with PLOT1 and writes running
' maxima back to the text boxes. FUNC_FFP uses the same kind of coefficient arrays to sum layer
' contributions and a ground-plane reflection term into SAD and EF.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class Form3
	Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "
	Public WithEvents Text17 As System.Windows.Forms.TextBox
	Public WithEvents Text2 As System.Windows.Forms.TextBox
	Public WithEvents Text16 As System.Windows.Forms.TextBox
	Public WithEvents Text15 As System.Windows.Forms.TextBox
	Public WithEvents Text14 As System.Windows.Forms.TextBox
	Public WithEvents Text13 As System.Windows.Forms.TextBox
	Public WithEvents Text12 As System.Windows.Forms.TextBox
	Public WithEvents Text11 As System.Windows.Forms.TextBox
	Public WithEvents Text10 As System.Windows.Forms.TextBox
	Public WithEvents Text7 As System.Windows.Forms.TextBox
	Public WithEvents Text6 As System.Windows.Forms.TextBox
	Public WithEvents Text5 As System.Windows.Forms.TextBox
	Public WithEvents Text4 As System.Windows.Forms.TextBox
	Public WithEvents Text3 As System.Windows.Forms.TextBox
	Public WithEvents Picture1 As System.Windows.Forms.PictureBox
	Friend WithEvents Text24 As System.Windows.Forms.TextBox
	Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
	Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
	Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
	Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
	Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
#End Region
	''' <summary>
	''' If the box has no image, a bitmap the size of its client area is created first. Each call
	''' returns a new Graphics that draws onto that bitmap.
	''' </summary>
	Private Function AutoRepaint(ByVal picBox As System.Windows.Forms.PictureBox) As System.Drawing.Graphics 'Graphicsオブジェクト取得
		If picBox.Image Is Nothing Then
			picBox.Image = New System.Drawing.Bitmap(picBox.ClientRectangle.Width, picBox.ClientRectangle.Height)
		End If
		AutoRepaint = System.Drawing.Graphics.FromImage(picBox.Image)
	End Function
    ''' <summary>
    ''' FromOle turns each OLE colour integer into a Color. a1 sets the background and a2 the text
    ''' colour of the listed boxes; Text14 is not among them and keeps its colours. a2 is only read.
    ''' </summary>
    Public Sub color_change(ByVal a1 As Integer, ByRef a2 As Integer)
        Text10.BackColor = System.Drawing.ColorTranslator.FromOle(a1)
        Text10.ForeColor = System.Drawing.ColorTranslator.FromOle(a2)
        Text11.BackColor = System.Drawing.ColorTranslator.FromOle(a1)
        Text11.ForeColor = System.Drawing.ColorTranslator.FromOle(a2)
        Text12.BackColor = System.Drawing.ColorTranslator.FromOle(a1)
        Text12.ForeColor = System.Drawing.ColorTranslator.FromOle(a2)
        Text13.BackColor = System.Drawing.ColorTranslator.FromOle(a1)
        Text13.ForeColor = System.Drawing.ColorTranslator.FromOle(a2)
        Text15.BackColor = System.Drawing.ColorTranslator.FromOle(a1)
        Text15.ForeColor = System.Drawing.ColorTranslator.FromOle(a2)
        Text16.BackColor = System.Drawing.ColorTranslator.FromOle(a1)
        Text16.ForeColor = System.Drawing.ColorTranslator.FromOle(a2)
        Text17.BackColor = System.Drawing.ColorTranslator.FromOle(a1)
        Text17.ForeColor = System.Drawing.ColorTranslator.FromOle(a2)
        Text24.BackColor = System.Drawing.ColorTranslator.FromOle(a1)
        Text24.ForeColor = System.Drawing.ColorTranslator.FromOle(a2)
        Text2.BackColor = System.Drawing.ColorTranslator.FromOle(a1)
        Text2.ForeColor = System.Drawing.ColorTranslator.FromOle(a2)
        Text3.BackColor = System.Drawing.ColorTranslator.FromOle(a1)
        Text3.ForeColor = System.Drawing.ColorTranslator.FromOle(a2)
        Text4.BackColor = System.Drawing.ColorTranslator.FromOle(a1)
        Text4.ForeColor = System.Drawing.ColorTranslator.FromOle(a2)
        Text5.BackColor = System.Drawing.ColorTranslator.FromOle(a1)
        Text5.ForeColor = System.Drawing.ColorTranslator.FromOle(a2)
        Text6.BackColor = System.Drawing.ColorTranslator.FromOle(a1)
        Text6.ForeColor = System.Drawing.ColorTranslator.FromOle(a2)
        Text7.BackColor = System.Drawing.ColorTranslator.FromOle(a1)
        Text7.ForeColor = System.Drawing.ColorTranslator.FromOle(a2)
    End Sub
    ''' <summary>
    ''' obj is the drawing target and is called late-bound, because Option Strict is Off. bai scales
    ''' the drawing calls and the sampling step.
    ''' </summary>
    Public Sub Hyouji_Ey(ByVal obj As Object, ByVal mypen As System.Drawing.Pen, ByVal myBrush As System.Drawing.SolidBrush, ByVal myFont1 As Font, ByRef bai As Single)
        Dim WX1 As Double, WX2 As Double, ABSFY As Double, ABSFZ As Double
        Dim AD() As Double, AL() As Double, ALF() As Double, ALH() As Double
        Dim AN(,) As Double, AX() As Double, AZ As Double
        Dim B(,,) As Double, CF(,) As Double
        Dim col As Short
        Dim D() As Double, DH() As Double
        Dim DMD As Short, DT As String, E(,) As Double
        Dim EB As Double, EQNL As Double, EQNR As Double, EXH As Double, EXHI As Double, EXHR As Double
        Dim fname As String, FILE0 As String
        Dim FX0 As Double, FYI As Double, FYR As Double, FZI As Double, FZR As Double
        Dim HEH As Double, HFY As Double, HFYZ As Double, HFZ As Double, HFY0 As Double
        Dim SSG As Short, ii As Short, IDV As Short, iK() As Short
        Dim iMax As Double, KSTEP As Short, K As Short, K0 As Double
        Dim KD() As Double, KX() As Double, KZ As Double
        Dim L1 As Short, L2 As Short, L3 As Short, L4 As Short, L5 As Short, L6 As Short, loss As Short
        Dim FYRMIN As Double, MODE As Short, KOSUU As Short
        Dim MODENAME As String = ""
        Dim MaxYRK As Double, PHOTON As Double, PP2 As Double, SHEXH As Double, SHFY As Double, SHFZ As Double
        Dim l_tx As Single, L_ty1 As Single
        Dim WL As Double, WLH As Double, X As Double
        Dim X0 As Single, XC As Single, XC0 As Single
        Dim XMAX As Double, Xmin As Double, GENKAX As Double, EFh As Double
        Dim Y0 As Single, YC As Single, YC0 As Single
        Dim NH(,) As Double


        ' These per-layer arrays have a fixed upper bound of 40 because they are filled before the
        ' layer count N is known.
        ReDim ALH(40)
        ReDim ALF(40)
        Dim N As Short, NB1 As Short, NB2 As Short
        ReDim NH(40, 1)
        ReDim DH(40)
        Dim Comment As String = "" '####90.01.05 追加

        FILE0 = ""
        DT = ""
        fname = ""


        ' get_kekka is called while file number 1 is open on this path. The file is closed
        ' straight afterwards.
        fname = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education\NL5.tmp"
        FileOpen(1, fname, OpenMode.Input)
        Call get_kekka(Comment, loss, L1, L2, L3, L4, L5, L6, N, IDV, NB1, NB2, WLH, XMAX, FX0, iMax, MODENAME, ALH, ALF, NH, DH, iK, CF, KZ, AZ, MODE, DMD, DT, FILE0, PP2)
        FileClose(1)

        ' These arrays are sized to N only after get_kekka has read it.
        ReDim AX(N)
        ReDim KX(N)
        ReDim AD(N)
        ReDim KD(N)
        ReDim D(N)
        ReDim AN(N, 1)
        ReDim AL(N)
        ReDim E(N, 1)
        ' These text-box values replace the ones read from the file. Val gives 0 for text that is
        ' not a number.
        XMAX = Val(Text10.Text)
        Xmin = 0
        If Xmin < 0 Or Math.Abs(XMAX) - Xmin <= 0 Then Xmin = 0
        FX0 = Val(Text11.Text)
        iMax = Val(Text12.Text)
        L4 = Val(Text13.Text)
        IDV = Val(Text14.Text)
        L2 = Val(Text15.Text)
        L5 = Val(Text16.Text)
        ' data_conv fills WL and the AN, D and E arrays. K0 on the next line needs WL.
        Call data_conv(loss, L1, L4, N, WL, WLH, XMAX, MODENAME, AL, ALH, ALF, AN, NH, D, DH, E, EQNL, EQNR, EB)

        ' K0 is the free-space wavenumber 2π/WL.
        K0 = 2 * System.Math.PI / WL
        Call Kari_keisuu(N, AN, K0, AX, KX, AZ, KZ)
        Call AX_KX2AD_KD(N, AX, KX, AD, KD, D)

        ' B has two coefficient slots per layer in its second index. Its third index holds a 0/1
        ' pair that is always read together.
        ReDim B(N, 2, 1)
        Call FY_keisu(N, B, AX, KX, AD, KD, E)

        X0 = 250
        ' This gives 400 pixels across |XMAX| - Xmin. Xmin is zero here, so XMAX = 8 gives 50 pixels
        ' per unit.
        GENKAX = 400 / (Math.Abs(XMAX) - Xmin)

        Y0 = 265
        ' The frame and axis labels are drawn before the curve.
        Call WAKU_NFP_moji(obj, myBrush, myFont1, bai, XMAX, Xmin)

        Call WAKU_Ey(obj, mypen, bai, L5, XMAX, Xmin, X0, Y0, N, D)

        ' This is the sampling step in K and is never below 1. Int acts before the division by
        ' bai. With bai = 1: IDV = 0 gives 100, IDV = 5 gives 1 + Int(9.9) = 10, and IDV = 10
        ' gives 1.
        KSTEP = CShort(1 + Int(99 * 10 ^ (-IDV / 5)) / bai)
        MODE = Val(Text3.Text)


        ' The maxima start from the values already in the boxes, so they grow across repeated
        ' draws. HFY0 keeps the starting HFY, which scales the signed curve.
        HFY = Val(Text4.Text)
        HFZ = Val(Text5.Text)
        HEH = Val(Text6.Text)
        HFY0 = HFY
        XC0 = 0
        YC0 = 0
        l_tx = 0
        L_ty1 = 0
        ' col is passed to PLOT1 as the line colour code.
        col = 9
        WX1 = 0 : WX2 = 0
        ii = 0
        ' SSG holds the sign expected to flip next, and KOSUU counts the flips of FYR. For FYR
        ' signs +,+,−,+: the − gives SSG + (−1) = 0, so the count becomes 1 and SSG becomes −1,
        ' and the next + makes the count 2. A sign of zero never counts.
        SSG = 1
        KOSUU = 0
        For K = -800 To 1600 Step KSTEP
            ' K runs from -800 to 1600, so X spans -0.5 to 1 times |XMAX| above Xmin. For XMAX =
            ' 8 and Xmin = 0, X goes from -4 to 8.
            X = K * (Math.Abs(XMAX) - Xmin) / (1600) + Xmin
            Call FUNC_FY_FZ(N, X, D, B, E, AN, AZ, KZ, AX, KX, FYR, FYI, ABSFY, SHFY, FZR, FZI, ABSFZ, SHFZ, EXHR, EXHI, EXH, SHEXH, PHOTON, MODENAME)
            ' When FX0 is zero neither branch runs, so EFh keeps its last value (initially 0).
            If FX0 < 0 Then
                ' For example, FYR = 0.5 and HFY0 = 2 give EFh = 0.25, so YC = 265 − Int(62.5) =
                ' 203.
                EFh = FYR / Math.Abs(HFY0)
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
            ' HFYZ is never set before the loop, so as a Double it starts at 0.
            If PHOTON > HFYZ Then
                HFYZ = PHOTON
            End If
            If FYR < FYRMIN Then
                FYRMIN = FYR
            End If
            '##90.01.01 追加S
            If Math.Abs(SSG + System.Math.Sign(FYR)) < 0.001 Then
                KOSUU = KOSUU + 1
                SSG = SSG * -1
            End If
            '##S
            If FX0 > 0 Then
                ' A positive FX0 plots the magnitude scaled by FX0 instead of the signed value.
                EFh = ABSFY * FX0
            End If
            ' The vertical pixel uses a baseline of 265 and 250 pixels per unit, and positive
            ' values go up. EFh = 1 gives 15.
            YC = Y0 - Int(EFh * 250)
            ' With XMAX = 8, GENKAX is 50, so X = 4 maps to 4 × 50 + 250 = 450.
            XC = Int((X - Xmin) * GENKAX) + X0
            ' With Xmin at zero every sample is plotted. XC0 and YC0 carry the previous pixel into the
            ' next PLOT1 call and start at 0.
            If Xmin = 0 Or X >= Xmin Then
                PLOT1(obj, mypen, bai, L2, XC0, YC0, XC, YC, col)
                ' The box is refreshed after every sample. With KSTEP = 1 that is 2401 refreshes;
                ' with KSTEP = 10 it is 241.
                Picture1.Refresh()
                XC0 = XC
                YC0 = YC
            End If

        Next K
        ' MODE is raised to at least the number of sign changes found.
        If MODE < KOSUU Then MODE = KOSUU
        ' Str puts a leading space before positive numbers. Val accepts that when the boxes are
        ' read on the next draw.
        Text3.Text = Str(MODE)
        Text4.Text = Str(HFY)
        Text5.Text = Str(HFZ)
        Text6.Text = Str(HEH)
        ' When PP2 is zero the photon line is skipped, which avoids a division by zero.
        If PP2 = 0 Then Exit Sub
        MaxYRK = HFYZ / PP2
        ' MaxYRK is multiplied by 1000 for the mJ/m3 label.
        obj.DrawString("光子max=" & VB6.Format(MaxYRK * 1000, "##0.0") & "[mJ/m3]", myFont1, myBrush, 460 * bai, 20 * bai)
        Picture1.Refresh()
    End Sub
	
	''' <summary>
	''' For angle shita, r = K0·sin(shita) is the transverse wavenumber. Each interior layer adds
	''' two terms per component, phase-shifted by the thickness above it; the outer layers 1 and N
	''' add their own terms; a Fresnel-type factor for the ground plane then mixes direct and
	''' reflected sums. SAD is the squared magnitude, and EF is SAD divided by shiko0 unless shiko0
	''' is zero.
	''' </summary>
	Public Sub FUNC_FFP(ByRef N As Short, ByRef MODENAME As String, ByRef AZ As Double, ByRef KZ As Double, ByRef AX() As Double, ByRef KX() As Double, ByRef AD() As Double, ByRef KD() As Double, ByRef B(,,) As Double, ByRef E(,) As Double, ByRef ETA(,) As Double, ByRef EQNL As Double, ByRef EQNR As Double, ByRef shita As Double, ByRef K0 As Double, ByRef D() As Double, ByRef shiko0 As Double, ByRef SAD As Double, ByRef EF As Double)
		'---------------------------------------------------------------------------------------
		'   Computation of field strength
		'---------------------------------------------------------------------------------------
		Dim m, j1 As Short
		Dim TERM, k1X, DX, k1Y, DY As Double
		Dim r, FAI, sumX, sumY As Double
		Dim ZNX, ZNY, SRX, SRY As Double
		Dim EQT, G1X, G1Y, GNX, GNY As Double
		Dim EQR, jj As Double
		Dim CSR6, W1 As Double
		
		' These are the speed of light in m/s and the vacuum permeability 4π×10⁻⁷. Their product
		' ZINF is the free-space impedance, about 376.7 ohms.
		Dim VEC As Double = 2.99792458E+08
		Dim MYU As Double = 4 * System.Math.PI * 0.0000001
		Dim ZINF As Double = MYU * VEC

		sumX = 0
		sumY = 0
		SRX = 0
		SRY = 0

		r = K0 * System.Math.Sin(shita)

		' When N is below 3 this loop does not run and FAI stays 0.
		For m = 2 To N - 1
			FAI = 0
			' FAI is rebuilt for each m as D(2)+…+D(m−1). For m = 2 it is 0; for m = 4 it is
			' D(2)+D(3).
			For j1 = 2 To m - 1
				FAI = D(j1) + FAI
			Next 

			k1X = K0 * System.Math.Sin(shita) * D(m)
			k1Y = K0 * System.Math.Sin(shita) * FAI

			'#########First term in equation (3.9)
			ZNX = System.Math.Exp(-AD(m)) * System.Math.Cos(k1X - KD(m)) - 1
			' ZNX and ZNY are the real and imaginary parts of exp(−AD)·e^{i(k1X−KD)} − 1.
			ZNY = System.Math.Exp(-AD(m)) * System.Math.Sin(k1X - KD(m))
			DX = -AX(m)
			DY = r - KX(m)

			EQT = FNF21X(B(m, 1, 0), B(m, 1, 1), ZNX, ZNY, DX, DY)

			'#########Second term in equation (3.9)
			ZNX = System.Math.Exp(AD(m)) * System.Math.Cos(k1X + KD(m)) - 1
			' The second wave uses +AD and +KD. DX is not reused here; AX(m) is passed directly.
			ZNY = System.Math.Exp(AD(m)) * System.Math.Sin(k1X + KD(m))
			DY = r + KX(m)

			EQR = EQT + FNF21X(B(m, 2, 0), B(m, 2, 1), ZNX, ZNY, AX(m), DY)

			'#########Equation (3.13)
			ZNX = System.Math.Exp(-AD(m)) * System.Math.Cos(k1X - KD(m)) - 1
			' The second term overwrote ZNX, ZNY and DY, so the first-term values are built again
			' for the Y counterpart.
			ZNY = System.Math.Exp(-AD(m)) * System.Math.Sin(k1X - KD(m))
			DX = -AX(m)
			DY = r - KX(m)

			EQT = FNF21Y(B(m, 1, 0), B(m, 1, 1), ZNX, ZNY, DX, DY)

			'  ##########Second term in equation (3.13)
			ZNX = System.Math.Exp(AD(m)) * System.Math.Cos(k1X + KD(m)) - 1
			ZNY = System.Math.Exp(AD(m)) * System.Math.Sin(k1X + KD(m))
			DY = r + KX(m)

			EQT = EQT + FNF21Y(B(m, 2, 0), B(m, 2, 1), ZNX, ZNY, AX(m), DY)

			'#########Complete terms (3.9) and (3.13)

			'###### EQR,EQT ==> Ex,Ey
			CSR6 = FNX(System.Math.Cos(k1Y), System.Math.Sin(k1Y), EQR, EQT)
			' The pair (EQR, EQT) is combined with the phase k1Y. The result goes into sumX/sumY
			' scaled by ZINF, and into SRX/SRY through the layer's ETA pair.
			W1 = FNY(System.Math.Cos(k1Y), System.Math.Sin(k1Y), EQR, EQT)
			sumX = CSR6 * ZINF + sumX
			sumY = W1 * ZINF + sumY
			SRX = FNX(CSR6, W1, ETA(m, 0), ETA(m, 1)) + SRX
			SRY = FNY(CSR6, W1, ETA(m, 0), ETA(m, 1)) + SRY


		Next

		' After the loop, FAI holds D(2)…D(N−2), so adding D(N−1) gives the whole interior
		' thickness. For N = 5 that is D(2)+D(3)+D(4).
		k1Y = K0 * System.Math.Sin(shita) * (FAI + D(N - 1))


		'===== E''s ===>================
		G1X = FNF11X(B(1, 1, 0), B(1, 1, 1), AX(1), r + KX(1))

		' Layer 1 uses r + KX(1) with no phase term. Layer N uses the full-thickness phase and −r
		' + KX(N).
		G1Y = FNF11Y(B(1, 1, 0), B(1, 1, 1), AX(1), r + KX(1))

		GNX = FNF21X(B(N, 1, 0), B(N, 1, 1), System.Math.Cos(k1Y), System.Math.Sin(k1Y), AX(N), -r + KX(N))

		GNY = FNF21Y(B(N, 1, 0), B(N, 1, 1), System.Math.Cos(k1Y), System.Math.Sin(k1Y), AX(N), -r + KX(N))

		sumX = ZINF * G1X + ZINF * GNX + sumX
		sumY = ZINF * G1Y + ZINF * GNY + sumY
		SRX = FNX(ETA(1, 0), ETA(1, 1), G1X, G1Y) + FNX(ETA(N, 0), ETA(N, 1), GNX, GNY) + SRX
		SRY = FNY(ETA(1, 0), ETA(1, 1), G1X, G1Y) + FNY(ETA(N, 0), ETA(N, 1), GNX, GNY) + SRY

		'===== Ground plane


		If System.Math.Abs(shita) = System.Math.PI / 2.0# Then
			' Only an exact ±π/2 sets TERM to 0 and skips the reflection factor.
			TERM = 0
			GoTo 99999
		End If

		' Negative angles use EQNL; zero and positive angles use EQNR.
		If shita < 0 Then
			jj = EQNL
		End If

		If shita >= 0 Then
			jj = EQNR
		End If

		' When MODENAME is neither "TE" nor "TM", TERM keeps its default of 0.
		If MODENAME = "TE" Then
			' At shita = 0 with jj = 1.5 this gives (1 − 1.5)/(1 + 1.5) = −0.2. The TM form gives
			' (1.5 − 2.25)/(1.5 + 2.25) = −0.2 as well.
			TERM = (System.Math.Cos(shita) - System.Math.Sqrt(jj ^ 2 - System.Math.Sin(shita) ^ 2)) / (System.Math.Cos(shita) + System.Math.Sqrt(jj ^ 2 - System.Math.Sin(shita) ^ 2))
		End If

		If MODENAME = "TM" Then
			TERM = (System.Math.Sqrt(jj ^ 2 - System.Math.Sin(shita) ^ 2) - jj ^ 2 * System.Math.Cos(shita)) / (System.Math.Sqrt(jj ^ 2 - System.Math.Sin(shita) ^ 2) + jj ^ 2 * System.Math.Cos(shita))
		End If

99999:
		' Each component adds the direct sum to the cos-weighted SR term, plus TERM times their
		' difference. SAD is the sum of the squares of the x and y results.
		SAD = (sumX + SRX * System.Math.Cos(shita) + TERM * (sumX - SRX * System.Math.Cos(shita))) ^ 2 + (sumY + SRY * System.Math.Cos(shita) + TERM * (sumY - SRY * System.Math.Cos(shita))) ^ 2

		' When shiko0 is 0, EF is left as the raw SAD, which avoids division by zero.
		If shiko0 = 0 Then
			EF = SAD
		Else
			EF = SAD / shiko0
		End If

	End Sub
End Class
