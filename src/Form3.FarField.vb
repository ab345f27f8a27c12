' Reads saved mode results from a temp file, overrides some of them with values typed into the
' form, and plots the mode's field strength against angle in a picture box. Hyouji_FFP runs the
' whole chain: it loads and converts the data, builds per-layer coefficients, gets a reference
' value from shiko_center, then sweeps the angle and draws each point through PLOT1. Loss_NASHI2
' steps through layer intervals, calling Hasamiuchi on each, until one gives a result or the user
' stops it. teisuu_hyouji writes the mode and per-layer constants as text into Text1.
Option Strict Off
Option Explicit On
Imports System.Math
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class Form3
	Inherits System.Windows.Forms.Form

    Public WithEvents Text1 As System.Windows.Forms.TextBox

    Sub Hyouji_FFP(ByVal obj As Object, ByVal mypen As System.Drawing.Pen, ByVal myBrush As System.Drawing.SolidBrush, ByVal myFont1 As System.Drawing.Font, ByRef bai As Single)
		Dim ALH() As Double
		' These arrays and NH have fixed bounds of 40 because get_kekka fills them before the
		' layer count N is known; the N-sized arrays are only ReDim'd once get_kekka returns.
		ReDim ALH(40)
		Dim ALF() As Double
		ReDim ALF(40)
		Dim DH() As Double
		ReDim DH(40)
		Dim AD() As Double
		Dim AN(,) As Double
		Dim CF(,) As Double
		Dim KX() As Double
		Dim KD() As Double
		Dim AX() As Double
		Dim D() As Double
		Dim AL() As Double
		Dim DMD As Short
		Dim EF As Double
		Dim AZ As Double
		Dim KZ As Double
		Dim K0 As Double
		Dim shiko0 As Double
		Dim SAD As Double
		Dim SS As Double
        Dim col As Short
		Dim NH(40, 1) As Double
        Dim XMAX As Double
        Dim DK As Short
		Dim Comment As String
		Comment = ""
        Dim WL As Double
        Dim N As Short
        Dim EQNL As Double, EQNR As Double, EB As Double
		Dim DT As String
        Dim NB2 As Short
        Dim E(,) As Double
        Dim MODENAME As String
        MODENAME = ""

        Dim PP2 As Double

        Dim FILE0 As String
		FILE0 = ""
        DT = ""
		
		'パラメータ読み込み
        Dim L1 As Short
        Dim MODE As Short
        Dim loss As Short
        Dim L3 As Short
        Dim L2 As Short
        Dim L5 As Short
        Dim IDV As Short
        Dim L6 As Short
        Dim WLH As Double
        Dim FX0 As Double
        Dim iMax As Double
        Dim L4 As Short
        Dim NB1 As Short
        Dim iK() As Short
        Dim shita As Double
        Dim WFMAX As Double
        Dim FWHM As Double
        Dim I As Short
        Dim WF As Double
        Dim VL As Double
        Dim ANLE As Double
        Dim X0 As Single, Y0 As Single
        Dim XC0 As Single, YC0 As Single
        Dim YC As Single, XC As Single
		
        Dim PP As String
        PP = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education\NL5.tmp"
        ' File number 1 stays open only while get_kekka runs and is closed right after, so the
        ' number is free again for later file use.
        FileOpen(1, PP, OpenMode.Input)
		
        Call get_kekka(Comment, loss, L1, L2, L3, L4, L5, L6, N, IDV, NB1, NB2, WLH, XMAX, FX0, iMax, MODENAME, ALH, ALF, NH, DH, iK, CF, KZ, AZ, MODE, DMD, DT, FILE0, PP2)
        FileClose(1)

        ' ReDim clears the arrays, and N now comes from the file. All per-layer loops below use
        ' indices 1 to N.
        ReDim AX(N)
        ReDim KX(N)
        ReDim AD(N)
        ReDim KD(N)
        ReDim D(N)
        ReDim AN(N, 1)
        ReDim AL(N)
        ReDim E(N, 1)

        ' These text-box values replace whatever get_kekka read for the same variables. Val gives
        ' 0 for non-numeric text, and CShort fails if the number does not fit a Short.
        MODE = CShort(Val(Text3.Text)) '=0偶関数  ≠0奇関数

        XMAX = Val(Text10.Text)
        FX0 = Val(Text11.Text)
        iMax = Val(Text12.Text)

        L4 = CShort(Val(Text13.Text))
        IDV = CShort(Val(Text14.Text))
        L2 = CShort(Val(Text15.Text))
        L5 = CShort(Val(Text16.Text))
        Call data_conv(loss, L1, L4, N, WL, WLH, XMAX, MODENAME, AL, ALH, ALF, AN, NH, D, DH, E, EQNL, EQNR, EB)
        ' WL comes from data_conv, so K0 cannot be computed before that call.
        K0 = 2 * System.Math.PI / WL
        '初期複素屈折率
        Call Kari_keisuu(N, AN, K0, AX, KX, AZ, KZ)
        ' AD and KD are derived here from the AX and KX arrays just filled, together with the
        ' thicknesses D. That is why the order of these calls cannot change.
        Call AX_KX2AD_KD(N, AX, KX, AD, KD, D)

        '誘導係数
        Dim B(,,) As Double
        ' shiko_center reads B(I,1,·) and B(I,2,·) for each layer. The last index, 0 or 1, is
        ' passed as the first pair to FNX, FNY and FNF11X.
        ReDim B(N, 2, 1)
        Call FY_keisu(N, B, AX, KX, AD, KD, E)
        Dim ETA(,) As Double
        ReDim ETA(N, 1)
        Call shiko_center(N, MODENAME, AZ, KZ, AX, KX, AD, KD, B, E, ETA, EQNL, EQNR, shiko0)
        Call HMAX_FFP(N, MODENAME, MODE, AZ, KZ, AX, KX, AD, KD, B, E, ETA, EQNL, EQNR, shita, K0, D, SAD, EF, iMax, shiko0, WFMAX, FWHM)

        ' For MODE>0, the peak shown in Text7 is kept as a lower bound.
        If MODE > 0 Then
            If shiko0 < Val(Text7.Text) Then shiko0 = Val(Text7.Text)
        End If
		' Int is applied before dividing by bai, then CShort rounds. With bai=1: IDV=0 gives a
		' step of 100, IDV=5 gives 1+Int(9.9)=10, and IDV=10 gives 1. A larger IDV therefore
		' plots more points.
		DK = CShort(1 + Int(99 * (10 ^ (-IDV / 5))) / bai)
		
		' This is the same zero test that makes shiko_center set shiko0 to 0. In that case nothing
		' is drawn and Text7 is left unchanged.
		If AX(1) = 0 Or AX(N) = 0 Then
        Else
	
		If MODE = 0 Then Call FUNC_FWHM(N, MODENAME, AZ, KZ, AX, KX, AD, KD, B, E, ETA, EQNL, EQNR, shita, K0, D, shiko0, SAD, EF, WFMAX, FWHM)
		
		' This call comes before VL and the sweep, because both of them read iMax.
		Call iMAX_conv(iMax, FWHM, WFMAX)
		
		
		' This runs before WAKU_FFP_moji, so for MODE>0 the frame text receives 0.
		If MODE > 0 Then FWHM = 0
		
		XC0 = 0
		YC0 = 0
		' QBColor(12) is light red. PLOT1 applies it to the pen for every point.
		col = 12
		'原点座標
		X0 = 350
		Y0 = 310
		' VL is pixels per degree. iMax=60 gives 5, so ±60° spans 300 px on each side of X0.
		VL = Int(300 / Abs(iMax))
        Call WAKU_FFP_moji(obj, myBrush, myFont1, bai, iMax, FWHM)
        Call WAKU_FFP(obj, mypen, bai, iMax, X0, Y0)
		' 2400 divided by DK, plus one, gives the number of angle samples. DK=10 gives 241 points;
		' DK is at least 1 for a positive bai.
		For I = -1200 To 1200 Step DK
			'角度
			WF = I * Abs(iMax) / 1200
            shita = WF * System.Math.PI / 180
			' shiko0 is passed in on every call, so for MODE>0 the lower bound set above affects
			' the whole sweep.
			Call FUNC_FFP(N, MODENAME, AZ, KZ, AX, KX, AD, KD, B, E, ETA, EQNL, EQNR, shita, K0, D, shiko0, SAD, EF)
			If MODE > 0 Then
				' SS starts at 0 and keeps the peak SAD and its angle across the sweep.
				If SS < SAD Then
					SS = SAD
					WFMAX = shita * 180 / System.Math.PI
				End If
			End If
			
			ANLE = EF
			' Out-of-range points are not drawn, but XC0/YC0 still take the last drawn point. The
			' next segment therefore joins across the gap.
			If Abs(ANLE) > 10 Then GoTo XYYY
			
			' YC is the vertical pixel and XC the horizontal one. With ANLE=1 the point sits 250 px
			' above Y0, at 60.
			YC = Y0 - Int(ANLE * 250)
			XC = Int(WF * VL) + X0
            Call PLOT1(obj, mypen, bai, L2, XC0, YC0, XC, YC, col)
			Picture1.Refresh()
XYYY: 
			XC0 = XC
			YC0 = YC
		Next I
		If MODE > 0 Then
			shiko0 = SS
		End If
		' Storing the sweep peak in Text7 means the next MODE>0 run starts from it as its lower
		' bound. Str puts a leading space before a positive number.
		If MODE > 0 Then Text7.Text = Str(shiko0)
        End If
    End Sub
    Sub Loss_NASHI2(ByRef KAi As String, ByRef N As Short, ByRef DMD As Short, ByRef AN(,) As Double, ByRef iK() As Short, ByRef iiK As Short, ByRef KZREF As Double, ByRef MODE As Short, ByRef K0 As Double, ByRef AZ As Double, ByRef KZ As Double, ByRef AX() As Double, ByRef KX() As Double, ByRef AD() As Double, ByRef KD() As Double, ByRef E(,) As Double, ByRef EB As Double, ByRef L3 As Short, ByRef NB1 As Short, ByRef KZ1(,) As Double, ByRef B(,,) As Double, ByRef DT As String, ByRef D() As Double)

        Dim I2 As Short
        Dim I As Short
        Dim II As Short
        Dim N2 As Short
        ' L3>0 scans layers 1 up to NB1. Zero or negative L3 scans NB1 down to 1.
        If L3 > 0 Then
            II = 1
            I2 = CShort(NB1)
            I = 1
        Else
            II = CShort(NB1)
            I2 = 1
            I = -1
        End If

        For N2 = II To I2 Step I
            '(1-NB1)層が不連続面であればパス
            If KZ1(N2, 0) <= KZ1(N2, 1) Then
            ElseIf KZREF <> 0 And L3 > 0 And KZREF < KZ1(N2, 0) Then
            ElseIf KZREF <> 0 And L3 < 0 And KZREF > KZ1(N2, 1) Then
            Else
                Call Hasamiuchi(N, AN, KAi, K0, KZ, L3, N2, KZ1, iiK, E, EB, AX, KX, AD, KD, D)
                ' DoEvents lets the form handle user input during a long scan, and that input can
                ' set stopflag, which is tested on the next line.
                System.Windows.Forms.Application.DoEvents()
                If stopflag = True Then Exit For
                ' The scan ends at the first interval where Hasamiuchi leaves iiK at 0 or puts
                ' anything other than "解なし" into KAi.
                If iiK = 0 Or KAi <> "解なし" Then Exit For
            End If
        Next N2
    End Sub
    Sub PLOT1(ByVal obj As Object, ByVal mypen As System.Drawing.Pen, ByRef bai As Single, ByRef L2 As Short, ByRef XC0 As Single, ByRef YC0 As Single, ByRef XC As Single, ByRef YC As Single, ByRef col As Short)
        Dim LPEN As Short
        ' Text24 sets both the pen width and the dot diameter. Unlike the position, the dot size
        ' is not multiplied by bai.
        LPEN = CShort(Val(Text24.Text))
        mypen.Color = System.Drawing.ColorTranslator.FromWin32(QBColor(col))
        mypen.Width = LPEN
        ' Points with negative YC, which lie above the drawing area, are skipped in both plotting
        ' styles.
        If YC < 0 Then
        Else
            If L2 > 0 Then
                ' obj is late-bound, so DrawEllipse and DrawLine are resolved at run time on
                ' whatever object the caller passes in.
                obj.DrawEllipse(mypen, XC * bai, YC * bai, LPEN, LPEN)
            ElseIf XC0 > 0 And YC0 > 0 Then
                obj.DrawLine(mypen, XC0 * bai, YC0 * bai, XC * bai, YC * bai)
            End If
        End If

    End Sub
    Sub shiko_center(ByRef N As Short, ByRef MODENAME As String, ByRef AZ As Double, ByRef KZ As Double, ByRef AX() As Double, ByRef KX() As Double, ByRef AD() As Double, ByRef KD() As Double, ByRef B(,,) As Double, ByRef E(,) As Double, ByRef ETA(,) As Double, ByRef EQNL As Double, ByRef EQNR As Double, ByRef shiko0 As Double)

        Dim MU0 As Double

        Dim CLIGHT As Double
        CLIGHT = 299792458.0#
        Dim MU0C As Double
        Dim I As Short
        Dim DK As Short
        Dim XTEMP3 As Double, YTEMP3 As Double
        Dim SX As Double, SY As Double
        Dim SYX As Double, SYT As Double, SSX As Double, SST As Double
        Dim DXTEMP1 As Double, DXTEMP2 As Double, DXTEMP3 As Double, DXTEMP4 As Double, DRTE As Double
        Dim REQ As Double


        MU0C = 1.256637061435916E-06

        ' If either outer layer has AX of zero, ETA is left unchanged and the result is 0.
        If AX(1) = 0 Or AX(N) = 0 Then
            shiko0 = 0
        Else
            '固有モードのとき
            MU0 = MU0C * CLIGHT

            If MODENAME = "TE" Then

                For I = 1 To N
                    ' TE uses only E(I,0): ETA equals KZ and AZ divided by E(I,0)·(KZ²+AZ²). For
                    ' example, KZ=2, AZ=0 and E=4 give ETA(I,0)=0.125 and ETA(I,1)=0. If MODENAME
                    ' is neither TE nor TM, ETA keeps the zeros it had after ReDim.
                    ETA(I, 0) = KZ / (E(I, 0) * (KZ ^ 2 + AZ ^ 2))
                    ETA(I, 1) = AZ / (E(I, 0) * (KZ ^ 2 + AZ ^ 2))
                Next I
            End If
            If MODENAME = "TM" Then

                For I = 1 To N
                    ETA(I, 0) = FNX(E(I, 0), E(I, 1), KZ, -AZ)
                    ETA(I, 1) = FNY(E(I, 0), E(I, 1), KZ, -AZ)
                Next I
            End If

            '結合損失計算
            If DK > 0 Then

                shiko0 = 0

            Else

                SYX = 0

                SYT = 0
                SSX = 0
                SST = 0
                ' Only the inner layers 2 to N−1 go through this loop, which uses both B terms.
                ' When N<3 the loop is skipped and only the two outer-layer terms below are added.
                For I = 2 To N - 1
                    XTEMP3 = -FNX(B(I, 1, 0), B(I, 1, 1), Exp(-AD(I)) * System.Math.Cos(-KD(I)) - 1, Exp(-AD(I)) * Sin(-KD(I))) + FNX(B(I, 2, 0), B(I, 2, 1), Exp(AD(I)) * System.Math.Cos(KD(I)) - 1, Exp(AD(I)) * Sin(KD(I)))

                    YTEMP3 = -FNY(B(I, 1, 0), B(I, 1, 1), Exp(-AD(I)) * System.Math.Cos(-KD(I)) - 1, Exp(-AD(I)) * Sin(-KD(I))) + FNY(B(I, 2, 0), B(I, 2, 1), Exp(AD(I)) * System.Math.Cos(KD(I)) - 1, Exp(AD(I)) * Sin(KD(I)))
                    SX = FNF11X(XTEMP3, YTEMP3, AX(I), KX(I))
                    SY = FNF11Y(XTEMP3, YTEMP3, AX(I), KX(I))
                    SYX = SX * MU0 + SYX
                    SYT = SY * MU0 + SYT
                    SSX = FNX(SX, SY, ETA(I, 0), ETA(I, 1)) + SSX
                    SST = FNY(SX, SY, ETA(I, 0), ETA(I, 1)) + SST
                Next I
                ' The outer layers 1 and N add only their B(·,1,·) term, combined with their own
                ' AX and KX.
                DXTEMP1 = FNF11X(B(1, 1, 0), B(1, 1, 1), AX(1), KX(1))
                DXTEMP2 = FNF11Y(B(1, 1, 0), B(1, 1, 1), AX(1), KX(1))
                DXTEMP3 = FNF11X(B(N, 1, 0), B(N, 1, 1), AX(N), KX(N))
                DXTEMP4 = FNF11Y(B(N, 1, 0), B(N, 1, 1), AX(N), KX(N))
                SYX = MU0 * DXTEMP1 + MU0 * DXTEMP3 + SYX
                SYT = MU0 * DXTEMP2 + MU0 * DXTEMP4 + SYT
                SSX = FNX(ETA(1, 0), ETA(1, 1), DXTEMP1, DXTEMP2) + FNX(ETA(N, 0), ETA(N, 1), DXTEMP3, DXTEMP4) + SSX
                SST = FNY(ETA(1, 0), ETA(1, 1), DXTEMP1, DXTEMP2) + FNY(ETA(N, 0), ETA(N, 1), DXTEMP3, DXTEMP4) + SST


                '接続損失計算
                If DRTE < 0 Then
                    REQ = (1 - EQNL) / (1 + EQNL)
                End If
                If DRTE >= 0 Then
                    REQ = (1 - EQNR) / (1 + EQNR)
                End If
                ' Each sum is weighted by (1+REQ) or (1−REQ), and the two results are squared and
                ' added. For example, EQNR=1.5 gives REQ=−0.2, so the weights are 0.8 and 1.2.
                shiko0 = (SYX * (1 + REQ) + SSX * (1 - REQ)) ^ 2 + (SYT * (1 + REQ) + SST * (1 - REQ)) ^ 2
            End If

        End If

    End Sub
    Sub teisuu_hyouji(ByRef L1 As Short, ByRef N As Short, ByRef MODENAME As String, ByRef AL() As Double, ByRef AN(,) As Double, ByRef AX() As Double, ByRef KX() As Double, ByRef D() As Double, ByRef CF(,) As Double, ByRef WL As Double, ByRef KZ As Double, ByRef K0 As Double, ByRef Dig() As Short)
        Dim DG(12) As String
        Dim b As Short
        Dim N1 As Short
        ' Dig(b) from 0 to 7 becomes a format pattern with that many decimal places. Any other
        ' value leaves DG(b) empty.
        For b = 1 To 12
            If Dig(b) = 0 Then DG(b) = "0"
            If Dig(b) = 1 Then DG(b) = "0.0"
            If Dig(b) = 2 Then DG(b) = "0.00"
            If Dig(b) = 3 Then DG(b) = "0.000"
            If Dig(b) = 4 Then DG(b) = "0.0000"
            If Dig(b) = 5 Then DG(b) = "0.00000"
            If Dig(b) = 6 Then DG(b) = "0.000000"
            If Dig(b) = 7 Then DG(b) = "0.0000000"
        Next b

        ' Text1 is cleared first because every line below appends to it.
        Text1.Text = ""
        ' WL is multiplied by 10^6 for display in μm. The value in brackets is KZ/K0.
        Text1.Text = Text1.Text + MODENAME + Text3.Text + "モード   波長=" + VB6.Format(WL * 1000000, DG(1)) + "μm   κz=" + VB6.Format(KZ, DG(3)) + "（等価屈折率=" + VB6.Format(KZ / K0, DG(4)) + "）" + vbCrLf
        ' An odd L1 leaves out the AL column. Both branches give the outer layers 1 and N no
        ' thickness entry.
        If L1 Mod 2 = 1 Then
            For N1 = 1 To N
                If N1 = 1 Or N1 = N Then
                    Text1.Text = Text1.Text + "第" + VB6.Format(N1, "00") + " 層            "
                Else
                    Text1.Text = Text1.Text + "第" + VB6.Format(N1, "00") + " 層 D=" + VB6.Format(D(N1) * 1000000, DG(6)) + "μm "
                End If
                ' FNsgn supplies the sign in front of j, and the magnitude after j is always
                ' printed as Abs(KX).
                Text1.Text = Text1.Text + " n=" + VB6.Format(AN(N1, 0), DG(8)) + "  γx=" + VB6.Format(AX(N1), DG(10)) + FNsgn(KX(N1)) + "j" + VB6.Format(Abs(KX(N1)), DG(11)) + "  閉込=" + VB6.Format(CF(N1, 0), DG(12)) + vbCrLf
            Next N1
        Else
            For N1 = 1 To N
                If N1 = 1 Or N1 = N Then
                    Text1.Text = Text1.Text + "第" + VB6.Format(N1, "00") + " 層            "
                Else
                    Text1.Text = Text1.Text + "第" + VB6.Format(N1, "00") + " 層 D=" + VB6.Format(D(N1) * 1000000, DG(6)) + "μm "
                End If
                Text1.Text = Text1.Text + " AL=" + VB6.Format(AL(N1), DG(7)) + " n=" + VB6.Format(AN(N1, 0), DG(8)) + " γx=" + VB6.Format(AX(N1), DG(10)) + FNsgn(KX(N1)) + "j" + VB6.Format(Abs(KX(N1)), DG(11)) + " 閉込=" + VB6.Format(CF(N1, 0), DG(12)) + vbCrLf
            Next N1
        End If

    End Sub
	
End Class
