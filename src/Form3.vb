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
	''' The bitmap is created once at the current client size and is not resized later. Each call
	''' returns a new Graphics object.
	''' </summary>
	Private Function AutoRepaint(ByVal picBox As System.Windows.Forms.PictureBox) As System.Drawing.Graphics 'Graphicsオブジェクト取得
		If picBox.Image Is Nothing Then
			picBox.Image = New System.Drawing.Bitmap(picBox.ClientRectangle.Width, picBox.ClientRectangle.Height)
		End If
		AutoRepaint = System.Drawing.Graphics.FromImage(picBox.Image)
	End Function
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
    Public Sub Hyouji_Ey(ByVal obj As Object, ByVal mypen As System.Drawing.Pen, ByVal myBrush As System.Drawing.SolidBrush, ByVal myFont1 As Font, ByRef bai As Single)
        Dim WX1 As Double, WX2 As Double, EQN As Double, EY4 As Double
        Dim fiy() As Double, VV1() As Double, BB4() As Double, hh0() As Double
        Dim KAx(,) As Double, KX2() As Double, KZ As Double
        Dim B1(,,) As Double, ETA1(,) As Double
        Dim NODE As Short
        Dim ey() As Double, eta() As Double
        Dim k16 As Short, ZTITLE2 As String, kdy(,) As Double
        Dim EZ As Double, BZ As Double, BDY As Double, W2 As Double, Y2 As Double, Y1 As Double
        Dim AOSS As String, ZTITLE As String
        Dim NZ As Double, EZF As Double, EYF As Double, FIZ4 As Double, EZ4 As Double
        Dim ty As Double, k As Double, Y4MAX As Double, l18 As Double, j1 As Double
        Dim iyn As Short, ii As Short, iz1 As Short, g8() As Short
        Dim KKD As Double, nf As Short, c1 As Short, shita As Double
        Dim KX41() As Double, KD2() As Double, EF As Double
        Dim i16 As Short, j16 As Short, i17 As Short, K0 As Short, iz2 As Short, i4 As Short, nn As Short
        Dim EYMAX As Double, sg As Short, c6 As Short
        Dim MODENAME As String = ""
        Dim bu As Double, Y4 As Double, EYMAX1 As Double, Y3 As Double, GFZ As Double, Y0 As Double
        Dim l_tx As Single, L_ty1 As Single
        Dim KEI As Double, KT As Double, y9 As Double
        Dim J2 As Single, tx As Single, U As Single
        Dim KOZAI As Double, DR As Double, EYS As Double, X1 As Double
        Dim J As Single, U1 As Single, V As Single
        Dim kq(,) As Double


        ReDim hh0(40)
        ReDim BB4(40)
        Dim NL As Short, itta As Short, kh As Short
        ReDim kq(40, 1)
        ReDim eta(40)
        Dim FN As String = "" '####90.01.05 追加

        ZTITLE = ""
        ZTITLE2 = ""
        AOSS = ""


        ' get_kekka runs while file number 1 is open. The file is closed before any other FileOpen
        ' can reuse that number.
        AOSS = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education\NL5.tmp"
        FileOpen(1, AOSS, OpenMode.Input)
        Call get_kekka(FN, nn, i16, j16, i17, K0, iz2, i4, NL, iz1, itta, kh, KT, KOZAI, NZ, KKD, MODENAME, hh0, BB4, kq, eta, g8, ETA1, EF, KZ, sg, k16, ZTITLE2, ZTITLE, EYMAX1)
        FileClose(1)

        ' These arrays are sized to NL only after get_kekka has read it.
        ReDim KX2(NL)
        ReDim KD2(NL)
        ReDim fiy(NL)
        ReDim KX41(NL)
        ReDim ey(NL)
        ReDim KAx(NL, 1)
        ReDim VV1(NL)
        ReDim kdy(NL, 1)
        ' The typed values replace those read from the file. They must be set before data_conv
        ' uses them. Val gives 0 for non-numeric text.
        KOZAI = Val(Text10.Text)
        DR = 0
        If DR < 0 Or Math.Abs(KOZAI) - DR <= 0 Then DR = 0
        NZ = Val(Text11.Text)
        KKD = Val(Text12.Text)
        K0 = Val(Text13.Text)
        iz1 = Val(Text14.Text)
        j16 = Val(Text15.Text)
        iz2 = Val(Text16.Text)
        Call data_conv(nn, i16, K0, NL, KEI, KT, KOZAI, MODENAME, VV1, hh0, BB4, KAx, kq, ey, eta, kdy, BZ, BDY, EZ)

        shita = 2 * System.Math.PI / KEI
        Call Kari_keisuu(NL, KAx, shita, KX2, KD2, KZ, EF)
        Call AX_KX2AD_KD(NL, KX2, KD2, fiy, KX41, ey)

        ReDim B1(NL, 2, 1)
        Call FY_keisu(NL, B1, KX2, KD2, fiy, KX41, kdy)

        J2 = 250
        ' This gives 400 pixels across |KOZAI| - DR. DR is zero here, so KOZAI = 8 gives 50 pixels
        ' per unit.
        EYS = 400 / (Math.Abs(KOZAI) - DR)

        J = 265
        Call WAKU_NFP_moji(obj, myBrush, myFont1, bai, KOZAI, DR)

        Call WAKU_Ey(obj, mypen, bai, iz2, KOZAI, DR, J2, J, NL, ey)

        ' This is the sampling step in c1 and is never below 1. Int acts before the division by
        ' bai. With bai = 1: iz1 = 0 gives 100, iz1 = 5 gives 1 + Int(9.9) = 10, and iz1 = 10
        ' gives 1.
        nf = CShort(1 + Int(99 * 10 ^ (-iz1 / 5)) / bai)
        sg = Val(Text3.Text)


        k = Val(Text4.Text)
        l18 = Val(Text5.Text)
        ty = Val(Text6.Text)
        j1 = k
        U = 0
        V = 0
        l_tx = 0
        L_ty1 = 0
        NODE = 9
        WX1 = 0 : WX2 = 0
        ii = 0
        iyn = 1
        c6 = 0
        For c1 = -800 To 1600 Step nf
            ' c1 runs from -800 to 1600, so y9 spans -0.5 to 1 times |KOZAI| above DR. For KOZAI =
            ' 8 and DR = 0, y9 goes from -4 to 8.
            y9 = CDbl(c1) * (Math.Abs(KOZAI) - DR) / (1600) + DR
            Call FUNC_FY_FZ(NL, y9, ey, B1, kdy, KAx, KZ, EF, KX2, KD2, EYF, EZF, EQN, GFZ, EZ4, FIZ4, EY4, Y0, Y1, Y2, W2, Y3, Y4, MODENAME)
            ' When NZ is zero neither branch runs, so X1 keeps its last value (initially 0).
            If NZ < 0 Then
                X1 = EYF / Math.Abs(j1)
            End If
            ' These maxima are seeded from the text boxes and written back afterwards, so they
            ' only grow across runs.
            If EQN > k Then
                k = EQN
            End If
            If EY4 > l18 Then
                l18 = EY4
            End If
            If W2 > ty Then
                ty = W2
            End If
            If Y4 > Y4MAX Then
                Y4MAX = Y4
            End If
            If EYF < EYMAX Then
                EYMAX = EYF
            End If
            '##90.01.01 追加S
            If Math.Abs(iyn + System.Math.Sign(EYF)) < 0.001 Then
                c6 = c6 + 1
                iyn = iyn * -1
            End If
            '##S
            If NZ > 0 Then
                X1 = EQN * NZ
            End If
            ' The vertical pixel uses a baseline of 265 and 250 pixels per unit, and positive
            ' values go up. X1 = 1 gives 15.
            U1 = J - Int(X1 * 250)
            tx = Int((y9 - DR) * EYS) + J2
            ' With DR at zero every sample is plotted. U and V carry the previous pixel into the
            ' next PLOT1 call and start at 0.
            If DR = 0 Or y9 >= DR Then
                PLOT1(obj, mypen, bai, j16, U, V, tx, U1, NODE)
                Picture1.Refresh()
                U = tx
                V = U1
            End If

        Next c1
        If sg < c6 Then sg = c6
        Text3.Text = Str(sg)
        Text4.Text = Str(k)
        Text5.Text = Str(l18)
        Text6.Text = Str(ty)
        ' When EYMAX1 is zero the photon line is skipped, which avoids a division by zero.
        If EYMAX1 = 0 Then Exit Sub
        bu = Y4MAX / EYMAX1
        ' bu is multiplied by 1000 for the mJ/m3 label.
        obj.DrawString("光子max=" & VB6.Format(bu * 1000, "##0.0") & "[mJ/m3]", myFont1, myBrush, 460 * bai, 20 * bai)
        Picture1.Refresh()
    End Sub
	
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
		
		' VEC is the speed of light in m/s and MYU is 4π×10^-7. Their product ZINF is the
		' free-space impedance, about 376.73 ohms.
		Dim VEC As Double = 2.99792458E+08
		Dim MYU As Double = 4 * System.Math.PI * 0.0000001
		Dim ZINF As Double = MYU * VEC

		sumX = 0
		sumY = 0
		SRX = 0
		SRY = 0

		r = K0 * System.Math.Sin(shita)

		' Only the inner layers are summed here. Layers 1 and N are added after the loop.
		For m = 2 To N - 1
			FAI = 0
			' FAI is the summed thickness of layers 2 to m-1, which is where layer m starts. With
			' D(2) = 0.5 and D(3) = 0.3, m = 4 gives 0.8.
			For j1 = 2 To m - 1
				FAI = D(j1) + FAI
			Next 

			k1X = K0 * System.Math.Sin(shita) * D(m)
			k1Y = K0 * System.Math.Sin(shita) * FAI

			'#########First term in equation (3.9)
			ZNX = System.Math.Exp(-AD(m)) * System.Math.Cos(k1X - KD(m)) - 1
			ZNY = System.Math.Exp(-AD(m)) * System.Math.Sin(k1X - KD(m))
			DX = -AX(m)
			DY = r - KX(m)

			EQT = FNF21X(B(m, 1, 0), B(m, 1, 1), ZNX, ZNY, DX, DY)

			'#########Second term in equation (3.9)
			ZNX = System.Math.Exp(AD(m)) * System.Math.Cos(k1X + KD(m)) - 1
			ZNY = System.Math.Exp(AD(m)) * System.Math.Sin(k1X + KD(m))
			DY = r + KX(m)

			EQR = EQT + FNF21X(B(m, 2, 0), B(m, 2, 1), ZNX, ZNY, AX(m), DY)

			'#########Equation (3.13)
			ZNX = System.Math.Exp(-AD(m)) * System.Math.Cos(k1X - KD(m)) - 1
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
			W1 = FNY(System.Math.Cos(k1Y), System.Math.Sin(k1Y), EQR, EQT)
			sumX = CSR6 * ZINF + sumX
			sumY = W1 * ZINF + sumY
			SRX = FNX(CSR6, W1, ETA(m, 0), ETA(m, 1)) + SRX
			SRY = FNY(CSR6, W1, ETA(m, 0), ETA(m, 1)) + SRY


		Next

		' This uses FAI from the last pass (m = N-1) plus D(N-1), which is the far edge of the
		' last inner layer. When N < 3 the loop does not run and FAI stays 0.
		k1Y = K0 * System.Math.Sin(shita) * (FAI + D(N - 1))


		'===== E''s ===>================
		G1X = FNF11X(B(1, 1, 0), B(1, 1, 1), AX(1), r + KX(1))

		G1Y = FNF11Y(B(1, 1, 0), B(1, 1, 1), AX(1), r + KX(1))

		GNX = FNF21X(B(N, 1, 0), B(N, 1, 1), System.Math.Cos(k1Y), System.Math.Sin(k1Y), AX(N), -r + KX(N))

		GNY = FNF21Y(B(N, 1, 0), B(N, 1, 1), System.Math.Cos(k1Y), System.Math.Sin(k1Y), AX(N), -r + KX(N))

		sumX = ZINF * G1X + ZINF * GNX + sumX
		sumY = ZINF * G1Y + ZINF * GNY + sumY
		SRX = FNX(ETA(1, 0), ETA(1, 1), G1X, G1Y) + FNX(ETA(N, 0), ETA(N, 1), GNX, GNY) + SRX
		SRY = FNY(ETA(1, 0), ETA(1, 1), G1X, G1Y) + FNY(ETA(N, 0), ETA(N, 1), GNX, GNY) + SRY

		'===== Ground plane


		If System.Math.Abs(shita) = System.Math.PI / 2.0# Then
			TERM = 0
			GoTo 99999
		End If

		' A negative angle uses EQNL and any other angle uses EQNR.
		If shita < 0 Then
			jj = EQNL
		End If

		If shita >= 0 Then
			jj = EQNR
		End If

		' These are the Fresnel reflection coefficients for relative index jj. A MODENAME other
		' than "TE" or "TM" leaves TERM at 0.
		If MODENAME = "TE" Then
			TERM = (System.Math.Cos(shita) - System.Math.Sqrt(jj ^ 2 - System.Math.Sin(shita) ^ 2)) / (System.Math.Cos(shita) + System.Math.Sqrt(jj ^ 2 - System.Math.Sin(shita) ^ 2))
		End If

		If MODENAME = "TM" Then
			TERM = (System.Math.Sqrt(jj ^ 2 - System.Math.Sin(shita) ^ 2) - jj ^ 2 * System.Math.Cos(shita)) / (System.Math.Sqrt(jj ^ 2 - System.Math.Sin(shita) ^ 2) + jj ^ 2 * System.Math.Cos(shita))
		End If

99999:
		' This is the direct part plus TERM times the reflected part, with the X and Y parts each
		' squared and added.
		SAD = (sumX + SRX * System.Math.Cos(shita) + TERM * (sumX - SRX * System.Math.Cos(shita))) ^ 2 + (sumY + SRY * System.Math.Cos(shita) + TERM * (sumY - SRY * System.Math.Cos(shita))) ^ 2

		' When shiko0 is zero, EF is left unnormalised.
		If shiko0 = 0 Then
			EF = SAD
		Else
			EF = SAD / shiko0
		End If

	End Sub
End Class
