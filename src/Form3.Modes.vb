' Shows one computed mode of a layered structure and lets the user step to the next solution in
' either direction. Form3_Load and both step buttons reread the shared settings file NL5.tmp
' through get_kekka. They size their arrays from N and DMD and convert the data with data_conv
' before deriving K0 from the wavelength. The step buttons test candidate pairs in H1 order with
' Loss_NASHI2, write the first solution back to NL5.tmp with put2_kekka and redraw. The shared
' endflag decides whether closing the form ends the program: Form3_Load sets it, and a step button
' that finds nothing clears it before returning to Form1.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class Form3
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Searches backwards through the candidates, starting just below the later of layer 1 and
	''' layer N in H1 order. Only the first candidate that gives a solution is used: its results are
	''' saved and shown, and the handler returns. If no candidate gives one, the form closes and
	''' Form1 is shown again.
	''' </summary>
	Private Sub Command8_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command8.Click
		
		Dim LL0, LL1, direction As Short
		Dim FX0, iMax, KZ, AZ As Double
		Dim WLH, XMAX, WL As Double
		Dim FYR, FYI, ABSFY, FZR, FZI, ABSFZ, EXH, PHOTON, HFY, HFZ, HEH, HFYZ As Double
		Dim EQNL, EQNR, EB As Double
		Dim PP2 As Double
		Dim c_light, K0, myu0, KPRE, KZREF As Double
		Dim loss, L1, L2, L3, L4, L5, L6, N, IDV, NB1, NB2 As Short
		Dim MODE, DMD As Short
		Dim i3, Pos1, PosN As Short
		Dim i, j, LL, iiK, Pole_Zero As Short
		Dim H1() As Short
		Dim TMP_mmy() As Short
		Dim iK() As Short
		Dim Dig() As Short
		Dim ALH() As Double
		Dim ALF() As Double
		Dim DH() As Double
		Dim AL() As Double
		Dim AX() As Double
		Dim KX() As Double
		Dim D() As Double
		Dim AD() As Double
		Dim KD() As Double
		Dim mlambda() As Double
		Dim AN(,) As Double
		Dim E(,) As Double
		Dim KZ0(,) As Double
		Dim KZ1(,) As Double
		Dim mrho(,) As Double
		Dim Im_kc_TE_TM(,) As Double
		Dim CF(,) As Double
		Dim B(,,) As Double
		Dim Comment As String = ""
		Dim MODENAME As String = ""
		Dim KAi As String
		Dim FILE0, DT As String
		Dim pen_file, My_File, FNum As String
		' ALH, ALF, NH and DH are sized 0 to 40 before get_kekka fills them.
		ReDim ALH(40)
		ReDim ALF(40)
		Dim my_new As System.Drawing.SolidBrush
		Dim pn As System.Drawing.Pen
		Dim NH(40, 1) As Double
		ReDim DH(40)
		FILE0 = ""
		DT = ""
		' The same NL5.tmp is written by put2_kekka later in the loop, so a solution found here
		' replaces the settings that the next read will see.
		pen_file = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education\NL5.tmp"
		' File number 1 is used for every file in this form, so each open is closed before the
		' next one opens it.
		FileOpen(1, pen_file, OpenMode.Input)
		
		
		' Module1.vb により一度に変数を読み込む
		Call get_kekka(Comment, loss, L1, L2, L3, L4, L5, L6, N, IDV, NB1, NB2, WLH, XMAX, FX0, iMax, MODENAME, ALH, ALF, NH, DH, iK, CF, KZ, AZ, MODE, DMD, DT, FILE0, PP2)
		FileClose(1)
		
		' Arrays can only be sized once get_kekka has supplied N and DMD. AN ends up sized
		' by DMD, because the later ReDim wins.
		ReDim AX(N)
		ReDim KX(N)
		ReDim D(N)
		ReDim AN(N, 1)
		ReDim AL(N)
		ReDim E(N, 1)
		ReDim AN(DMD, 1)
		ReDim AL(N)
		ReDim D(N)
		ReDim KX(N)
		ReDim AX(N)
		ReDim KZ0(DMD, 1)
		ReDim KZ1(NB1, 1)
		ReDim mrho(N * 2, 1)
		ReDim B(N, 2, 1)
		ReDim KD(N - 1)
		ReDim AD(N - 1)
		ReDim H1(DMD)
		ReDim TMP_mmy(DMD)
		ReDim mlambda(DMD)
		' ReDim without Preserve throws away the iK and CF values that get_kekka read.
		ReDim iK(N)
		ReDim CF(N, 1)
		ReDim E(N, 1)
		ReDim Im_kc_TE_TM(N, 1)
		pn = New System.Drawing.Pen(System.Drawing.Color.Black, 1)
		my_new = New System.Drawing.SolidBrush(System.Drawing.Color.Black)
		
		
		' WL is set only by data_conv, so K0 must be computed after this call.
		Call data_conv(loss, L1, L4, N, WL, WLH, XMAX, MODENAME, AL, ALH, ALF, AN, NH, D, DH, E, EQNL, EQNR, EB)
		c_light = 2.99792458 * 10 ^ 8 'm/s
		' K0 is 2π divided by WL. For example, WL = 1.55 gives K0 ≈ 4.054.
		K0 = 6.28318530717958 / WL
		myu0 = 1.256637061435916E-06
		' KZREF keeps the KZ value from the file, and Loss_NASHI2 receives this copy alongside KZ
		' itself.
		KZREF = KZ
		Pole_Zero = 2 * N - 2
		' NR_junban fills H1 with layer indices in its chosen order and returns in i3 how many
		' entries the scan below may use.
		Call NR_junban(loss, N, AN, DMD, H1, K0, D, i3)
		' Finds where layer 1 and layer N fall in the H1 order. If neither is found, both
		' stay 0, i becomes 0, and the scan below runs no steps.
		For i = 1 To i3
			If H1(i) = 1 Then
				Pos1 = i
			End If
			If H1(i) = N Then
				PosN = i
			End If
		Next i
		' i is the later of the two positions. The scan stops at i-1 because each step also reads
		' entry LL+1.
		If Pos1 >= PosN Then
			i = Pos1
		Else
			i = PosN
		End If
		
		' Fixes the direction to backwards. The L3 value loaded from the file is overwritten
		' here.
		L3 = -1
		' NB1 is read back from the box, not from the file. Str puts a space before positive
		' numbers, so four characters hold at most three digits: " 250" reads as 250. Text that is
		' not a number gives 0.
		NB1 = Val(Strings.Left(Text18.Text, 4))
		ReDim KZ1(NB1, 1)
		' stopflag is cleared before the scan and checked after each DoEvents, so a stop handled
		' during DoEvents ends the handler before anything is saved.
		stopflag = False
		KPRE = AN(H1(1), 0) * K0 * 2
		'1個ずつの固有値の計算を行う
		If L3 > 0 Then
			LL0 = 1
			LL1 = i - 1
			direction = 1
		Else
			LL0 = i - 1
			LL1 = 1
			direction = -1
		End If
		' Dig receives 12 display settings from digit.tmp in indices 1 to 12, once a solution is
		' found.
		ReDim Dig(12)
		' Each pass tests the candidate between entries LL and LL+1 of H1. The loop leaves through
		' Exit Sub as soon as one pass succeeds, so reaching Next LL means that candidate failed.
		For LL = LL0 To LL1 Step direction
			MODE = 0
			For j = 1 To N
				' Layers whose AN value lies above the midpoint of two neighbouring candidates
				' get -1, and the rest get 1. With candidates 1.50 and 1.60 the midpoint is 1.55,
				' so a layer at 1.58 gets -1.
				If (AN(H1(LL), 0) + AN(H1(LL + 1), 0)) / 2 < AN(j, 0) Then
					iK(j) = -1
				Else
					iK(j) = 1
				End If
			Next j
			' A candidate is dropped when an outer layer lies above the midpoint. With a midpoint
			' of 1.55, an outer layer at 1.45 gets 1 and the candidate is kept.
			If iK(1) < 0 Or iK(N) < 0 Then Continue For
			iiK = 0
			' iiK counts the inner layers marked 1. The outer layers are left out of the count.
			For j = 2 To N - 1
				If iK(j) > 0 Then
					iiK = iiK + iK(j)
				End If
			Next j
			' KZ_shoki1 fills row LL of KZ0. A candidate whose column 0 is below column 1 is
			' skipped, and otherwise KZ_shoki2 fills KZ1, sized by NB1 above, from that row.
			Call KZ_shoki1(LL, KZ0, AN, K0, H1)
			If KZ0(LL, 0) < KZ0(LL, 1) Then Continue For
			Call KZ_shoki2(loss, iiK, LL, KZ0, KZ1, NB1)
			' KAi starts as the no-solution marker. The check after DoEvents treats any other
			' value left by Loss_NASHI2 as success.
			KAi = "解なし"
			Call Loss_NASHI2(KAi, N, DMD, AN, iK, iiK, KZREF, MODE, K0, AZ, KZ, AX, KX, AD, KD, E, EB, L3, NB1, KZ1, B, DT, D)
			' DoEvents lets the form handle clicks, such as a stop request, between candidates.
			Application.DoEvents()
			If stopflag = True Then Exit Sub
			If KAi = "解なし" Then Continue For
			' FY_keisu fills B before CONFINEMENT_factor uses it to fill CF, which put2_kekka then
			' saves with KZ, AZ, iK and MODE.
			Call FY_keisu(N, B, AX, KX, AD, KD, E)
			Call CONFINEMENT_factor(N, AZ, KZ, B, AX, KX, AD, KD, D, iK, E, CF, PP2)
			My_File = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education\NL5.tmp"
			' Overwrites NL5.tmp, so Form3_Load and the next button press start from this
			' solution. L3 is saved here as -1.
			Call put2_kekka(My_File, Comment, loss, L1, L2, L3, L4, L5, N, IDV, NB1, NB2, WLH, XMAX, FX0, iMax, MODENAME, ALH, ALF, NH, DH, iK, KZ, AZ, MODE, DMD, DT, FILE0, CF, PP2)
			' Text3 to Text7 go back to 0 before redrawing, as Form3_Load also does.
			Text3.Text = "0"
			Text4.Text = "0"
			Text5.Text = "0"
			Text6.Text = "0"
			Text7.Text = "0"
			' AD and KD are derived from AX, KX and D, and FY_keisu runs again on them before
			' HMAX_FY_FZ.
			Call AX_KX2AD_KD(N, AX, KX, AD, KD, D)
			Call FY_keisu(N, B, AX, KX, AD, KD, E)
			Call HMAX_FY_FZ(N, D, B, E, AN, AZ, KZ, AX, KX, FYR, FYI, ABSFY, FZR, FZI, ABSFZ, EXH, PHOTON, HFY, HFZ, HEH, HFYZ, PP2, MODENAME)
			
			
			' 画面のlayerに対するteisuuの書き上げ
			FNum = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education\digit.tmp"
			' Form3_Load writes default values to digit.tmp when reading it fails, so the file
			' normally exists by the time this runs.
			FileOpen(1, FNum, OpenMode.Input)
			For j = 1 To 12
				Input(1, Dig(j))
			Next j
			FileClose(1)
			Call teisuu_hyouji(L1, N, MODENAME, AL, AN, AX, KX, D, CF, WL, KZ, K0, Dig)
			my_new.Color = System.Drawing.ColorTranslator.FromOle(-2147483633)
			' Ends the search after the first solution.
			Exit Sub
		Next LL
		' Reached only when no candidate gave a solution. Clearing endflag first stops
		' Form3_FormClosed from ending the program, so Form1 can be shown.
		endflag = False
		Me.Close()
		Form1.Visible = True
		
	End Sub
	''' <summary>
	''' Same steps as Command8_Click, except that L3 = 1 scans forwards from 1 up to i-1.
	''' </summary>
	Private Sub Command9_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command9.Click
		
		Dim LL0, LL1, direction As Short
		Dim FX0, iMax, KZ, AZ As Double
		Dim WLH, XMAX, WL As Double
		Dim FYR, FYI, ABSFY, FZR, FZI, ABSFZ, EXH, PHOTON, HFY, HFZ, HEH, HFYZ As Double
		Dim EQNL, EQNR, EB As Double
		Dim PP2 As Double
		Dim c_light, K0, myu0, KPRE, KZREF As Double
		Dim loss, L1, L2, L3, L4, L5, L6, N, IDV, NB1, NB2 As Short
		Dim MODE, DMD As Short
		Dim i3, Pos1, PosN As Short
		Dim i, j, LL, iiK, Pole_Zero As Short
		Dim H1() As Short
		Dim TMP_mmy() As Short
		Dim iK() As Short
		Dim Dig() As Short
		Dim ALH() As Double
		Dim ALF() As Double
		Dim DH() As Double
		Dim AL() As Double
		Dim AX() As Double
		Dim KX() As Double
		Dim D() As Double
		Dim AD() As Double
		Dim KD() As Double
		Dim mlambda() As Double
		Dim AN(,) As Double
		Dim E(,) As Double
		Dim KZ0(,) As Double
		Dim KZ1(,) As Double
		Dim mrho(,) As Double
		Dim Im_kc_TE_TM(,) As Double
		Dim CF(,) As Double
		Dim B(,,) As Double
		Dim Comment As String = ""
		Dim MODENAME As String = ""
		Dim KAi As String
		Dim FILE0, DT As String
		Dim pen_file, My_File, FNum As String
		ReDim ALH(40)
		ReDim ALF(40)
		Dim my_new As System.Drawing.Pen
		Dim NH(40, 1) As Double
		ReDim DH(40)
		FILE0 = ""
		DT = ""
		pen_file = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education\NL5.tmp"
		FileOpen(1, pen_file, OpenMode.Input)
		
		
		' Module1.vb により一度に変数を読み込む
		Call get_kekka(Comment, loss, L1, L2, L3, L4, L5, L6, N, IDV, NB1, NB2, WLH, XMAX, FX0, iMax, MODENAME, ALH, ALF, NH, DH, iK, CF, KZ, AZ, MODE, DMD, DT, FILE0, PP2)
		FileClose(1)
		
		ReDim AX(N)
		ReDim KX(N)
		ReDim D(N)
		ReDim AN(N, 1)
		ReDim AL(N)
		ReDim E(N, 1)
		ReDim AN(DMD, 1)
		ReDim AL(N)
		ReDim D(N)
		ReDim KX(N)
		ReDim AX(N)
		ReDim KZ0(DMD, 1)
		ReDim KZ1(NB1, 1)
		ReDim mrho(N * 2, 1)
		ReDim B(N, 2, 1)
		ReDim KD(N - 1)
		ReDim AD(N - 1)
		ReDim H1(DMD)
		ReDim TMP_mmy(DMD)
		ReDim mlambda(DMD)
		ReDim iK(N)
		ReDim CF(N, 1)
		ReDim E(N, 1)
		ReDim Im_kc_TE_TM(N, 1)
		my_new = New System.Drawing.Pen(System.Drawing.Color.Black, 1)
		
		
		Call data_conv(loss, L1, L4, N, WL, WLH, XMAX, MODENAME, AL, ALH, ALF, AN, NH, D, DH, E, EQNL, EQNR, EB)
		
		c_light = 2.99792458 * 10 ^ 8 'm/s
		K0 = 6.28318530717958 / WL
		myu0 = 1.256637061435916E-06
		KZREF = KZ
		Pole_Zero = 2 * N - 2
		Call NR_junban(loss, N, AN, DMD, H1, K0, D, i3)
		For i = 1 To i3
			If H1(i) = 1 Then
				Pos1 = i
			End If
			If H1(i) = N Then
				PosN = i
			End If
		Next i
		If Pos1 >= PosN Then
			i = Pos1
		Else
			i = PosN
		End If
		
		L3 = 1
		NB1 = Val(Strings.Left(Text18.Text, 4))
		ReDim KZ1(NB1, 1)
		stopflag = False
		KPRE = AN(H1(1), 0) * K0 * 2
		'1個ずつの固有値の計算を行う
		If L3 > 0 Then
			LL0 = 1
			LL1 = i - 1
			direction = 1
		Else
			LL0 = i - 1
			LL1 = 1
			direction = -1
		End If
		ReDim Dig(12)
		' LL runs from 1 up to i-1, and the first LL that gives a solution is saved with L3 = 1.
		For LL = LL0 To LL1 Step direction
			MODE = 0
			For j = 1 To N
				If (AN(H1(LL), 0) + AN(H1(LL + 1), 0)) / 2 < AN(j, 0) Then
					iK(j) = -1
				Else
					iK(j) = 1
				End If
			Next j
			If iK(1) < 0 Or iK(N) < 0 Then Continue For
			iiK = 0
			For j = 2 To N - 1
				If iK(j) > 0 Then
					iiK = iiK + iK(j)
				End If
			Next j
			Call KZ_shoki1(LL, KZ0, AN, K0, H1)
			If KZ0(LL, 0) < KZ0(LL, 1) Then Continue For
			Call KZ_shoki2(loss, iiK, LL, KZ0, KZ1, NB1)
			KAi = "解なし"
			Call Loss_NASHI2(KAi, N, DMD, AN, iK, iiK, KZREF, MODE, K0, AZ, KZ, AX, KX, AD, KD, E, EB, L3, NB1, KZ1, B, DT, D)
			Application.DoEvents()
			If stopflag = True Then Exit Sub
			If KAi = "解なし" Then Continue For
			Call FY_keisu(N, B, AX, KX, AD, KD, E)
			Call CONFINEMENT_factor(N, AZ, KZ, B, AX, KX, AD, KD, D, iK, E, CF, PP2)
			My_File = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education\NL5.tmp"
			
			Call put2_kekka(My_File, Comment, loss, L1, L2, L3, L4, L5, N, IDV, NB1, NB2, WLH, XMAX, FX0, iMax, MODENAME, ALH, ALF, NH, DH, iK, KZ, AZ, MODE, DMD, DT, FILE0, CF, PP2)
			Text3.Text = "0"
			Text4.Text = "0"
			Text5.Text = "0"
			Text6.Text = "0"
			Text7.Text = "0"
			Call AX_KX2AD_KD(N, AX, KX, AD, KD, D)
			
			Call FY_keisu(N, B, AX, KX, AD, KD, E)
			
			Call HMAX_FY_FZ(N, D, B, E, AN, AZ, KZ, AX, KX, FYR, FYI, ABSFY, FZR, FZI, ABSFZ, EXH, PHOTON, HFY, HFZ, HEH, HFYZ, PP2, MODENAME)
			
			
			' 画面のlayerに対するteisuuの書き上げ
			FNum = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education\digit.tmp"
			FileOpen(1, FNum, OpenMode.Input)
			For j = 1 To 12
				Input(1, Dig(j))
			Next j
			FileClose(1)
			Call teisuu_hyouji(L1, N, MODENAME, AL, AN, AX, KX, D, CF, WL, KZ, K0, Dig)
			my_new.Color = System.Drawing.ColorTranslator.FromOle(-2147483633)
			Exit Sub
		Next LL
		endflag = False
		Me.Close()
		Form1.Visible = True
		
	End Sub
	''' <summary>
	''' Prepares the form from NL5.tmp. It centres the window and sets captions for TE or TM,
	''' computes a starting field, fills the option boxes, and shows the layer constants using the
	''' digit settings from digit.tmp.
	''' </summary>
	Private Sub Form3_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		Dim FYR, FYI, ABSFY, FZR, FZI, ABSFZ, EXH, PHOTON, HFY, HFZ, HEH, HFYZ As Double
		Dim EQNL, EQNR, EB As Double
		Dim FX0, iMax, KZ, AZ As Double
		Dim WL, WLH, XMAX As Double
		Dim PP2 As Double
		Dim loss, L1, L2, L3, L4, L5, L6, N, IDV, NB1, NB2 As Short
		Dim MODE, DMD As Short
		Dim iK() As Short
		Dim CF(,) As Double
		' While endflag is True, closing this form ends the program. Only a step button that finds
		' nothing clears it.
		endflag = True
		Dim ret1 As Integer
		Dim ret2 As Integer
		Dim AD() As Double
		Dim AL() As Double
		Dim ALF() As Double
		Dim ALH() As Double
		Dim AN(,) As Double
		Dim AX() As Double
		Dim B(,,) As Double
		Dim Comment As String
		Dim D() As Double
		Dim DH() As Double
		Dim Dig() As Short
		Dim DT As String
		Dim E(,) As Double
		Dim pen_file, FILE0, FNum As String
		Dim i As Short
		Dim K0 As Double
		Dim KD() As Double
		Dim KX() As Double
		Dim sample As Short
		Dim MODENAME As String
		Dim my_new As System.Drawing.Pen
		Dim NH(,) As Double
		Dim gr As System.Drawing.Graphics
		' Centres the form on the primary screen and changes only X and Y. A 1920-pixel screen and
		' an 800-pixel form give X = 560.
		Me.SetBounds(VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width) - VB6.PixelsToTwipsX(Me.Width)) / 2), VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) - VB6.PixelsToTwipsY(Me.Height)) / 2), 0, 0, Windows.Forms.BoundsSpecified.X Or Windows.Forms.BoundsSpecified.Y)
		
		
		Call VBRemoveMenu(Me, RemoveMenuEnum.rmMaximize)
		
		
		ret1 = -2147483633
		ret2 = -2147483633
		color_change(ret1, ret2)
		
		Comment = ""
		MODENAME = ""
		ReDim ALH(40)
		ReDim ALF(40)
		ReDim NH(40, 1)
		ReDim DH(40)
		FILE0 = ""
		DT = ""
		gr = AutoRepaint(Picture1)
		my_new = New System.Drawing.Pen(System.Drawing.Color.Black, 1)
		sample = 1
		my_new.Width = sample
		
		pen_file = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education\NL5.tmp"
		FileOpen(1, pen_file, OpenMode.Input)
		' Module1.vb により一度に変数を読み込む
		Call get_kekka(Comment, loss, L1, L2, L3, L4, L5, L6, N, IDV, NB1, NB2, WLH, XMAX, FX0, iMax, MODENAME, ALH, ALF, NH, DH, iK, CF, KZ, AZ, MODE, DMD, DT, FILE0, PP2)
		FileClose(1)
		
		' Any MODENAME other than TE or TM leaves the button captions as designed.
		If MODENAME = "TE" Then
			Command2.Text = "Ｅy or Ｈx"
			Command3.Text = "Ｈz"
		End If
		If MODENAME = "TM" Then
			Command2.Text = "Hy or Ex･n"
			Command3.Text = "Ｅz"
		End If
		' Here AD and KD are sized to N, while the step buttons size them to N-1.
		ReDim AX(N)
		ReDim KX(N)
		ReDim AD(N)
		ReDim KD(N)
		ReDim D(N)
		ReDim AN(N, 1)
		ReDim AL(N)
		ReDim E(N, 1)
		
		
		Call data_conv(loss, L1, L4, N, WL, WLH, XMAX, MODENAME, AL, ALH, ALF, AN, NH, D, DH, E, EQNL, EQNR, EB)
		K0 = 6.28318530717958 / WL
		
		' Kari_keisuu runs on AN and K0 before AX and KX are turned into AD and KD below.
		Call Kari_keisuu(N, AN, K0, AX, KX, AZ, KZ)
		Text2.Text = "0"
		Text3.Text = "0"
		Text4.Text = "0"
		Text5.Text = "0"
		Text6.Text = "0"
		Text7.Text = "0"
		' The sign of XMAX chooses the mode. A negative value shows the automatic marker, and
		' otherwise the value is shown times 10^6, so 2.5E-06 shows as 2.5. Text10 keeps the
		' signed raw value that Label13_Click flips.
		Text10.Text = Str(XMAX)
		If XMAX < 0# Then
			Text20.Text = "(自動) "
		Else
			Text20.Text = Str(Math.Abs(XMAX) * (10 ^ 6))
		End If
		Text11.Text = Str(FX0)
		If FX0 < 0# Then
			Text21.Text = "(自動) "
		Else
			Text21.Text = Str(Math.Abs(FX0))
		End If
		Text12.Text = Str(iMax)
		If iMax < 0# Then
			Text22.Text = "(自動) "
		Else
			Text22.Text = Str(Math.Abs(iMax))
		End If
		Text13.Text = Str(L4)
		' A positive L4 gives one caption, and zero or a negative value gives the other. L2 and L5
		' below follow the same rule.
		If L4 > 0 Then
			Label23.Text = " 無し  "
		Else
			Label23.Text = "無反射 "
		End If
		Text14.Text = Str(IDV)
		Text15.Text = Str(L2)
		If L2 > 0 Then
			Label25.Text = "点で表示"
		Else
			Label25.Text = "線で結ぶ"
		End If
		Text16.Text = Str(L5)
		If L5 > 0 Then
			Label26.Text = "両端のみ"
		Else
			Label26.Text = "全層境界"
		End If
		' Text18 is where the step buttons read NB1 back, so an edit here changes their search.
		Text18.Text = Str(NB1)
		' Text24 starts at 1 with its matching caption, and Label18_Click toggles it between 1 and
		' 2.
		Text24.Text = "1"
		Label27.Text = "細い"
		Call AX_KX2AD_KD(N, AX, KX, AD, KD, D)
		ReDim B(N, 2, 1)
		
		Call FY_keisu(N, B, AX, KX, AD, KD, E)
		Call HMAX_FY_FZ(N, D, B, E, AN, AZ, KZ, AX, KX, FYR, FYI, ABSFY, FZR, FZI, ABSFZ, EXH, PHOTON, HFY, HFZ, HEH, HFYZ, PP2, MODENAME)
		
		
		ReDim Dig(12)
		' Any failure while reading the digit settings (missing file, too few values) jumps to
		' 1000, which closes the file and writes the defaults back.
		On Error GoTo 1000
		' 画面のlayerに対するteisuuの書き上げ
		FNum = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education\digit.tmp"
		FileOpen(1, FNum, OpenMode.Input)
		For i = 1 To 12
			Input(1, Dig(i))
		Next i
		FileClose(1)
		GoTo 2000
1000: 
		' Defaults for all 12 settings are written back to digit.tmp, so later reads of the file
		' succeed.
		Dig(1) = 3
		Dig(2) = 0
		Dig(3) = 0
		Dig(4) = 3
		Dig(5) = 3
		Dig(6) = 3
		Dig(7) = 2
		Dig(8) = 4
		Dig(9) = 4
		Dig(10) = 0
		Dig(11) = 0
		Dig(12) = 3
		' The file is closed first because the failure may have happened after it was opened.
		FileClose(1)
		FileOpen(1, FNum, OpenMode.Output)
		For i = 1 To 12
			Write(1, Dig(i))
		Next i
		FileClose(1)
2000: 
		' Shows the comment text read from NL5.tmp.
		Text30.Text = Comment
		Call teisuu_hyouji(L1, N, MODENAME, AL, AN, AX, KX, D, CF, WL, KZ, K0, Dig)
	End Sub
	Private Sub Form3_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		' End stops the whole application, including Form1.
		If endflag Then End
	End Sub
	''' <summary>
	''' Negating Text10 switches XMAX between automatic and fixed without losing its size: 3E-06
	''' becomes -3E-06, which shows the automatic marker, and a second click restores 3 in Text20.
	''' Text that is not a number gives 0, which counts as fixed.
	''' </summary>
	Private Sub Label13_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label13.Click
		
		Dim omega As Double
		omega = Val(Text10.Text)
		
		omega = omega * -1
		Text10.Text = Str(omega)
		If omega < 0# Then
			Text20.Text = "(自動) "
		Else
			Text20.Text = Str(Math.Abs(omega) * (10 ^ 6))
		End If
	End Sub
	''' <summary>
	''' Cycles Text24 between 1 and 2. Any value outside that range is treated as 1 and so becomes
	''' 2, and 2 becomes 1.
	''' </summary>
	Private Sub Label18_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label18.Click
		
		Dim k As Short
		k = Val(Text24.Text)
		If k < 1 Or k > 2 Then
			k = 1
		End If
		k = k Mod 2 + 1
		Text24.Text = Str(k)
		If k = 1 Then
			Label27.Text = "細い"
		End If
		If k = 2 Then
			Label27.Text = "太い"
		End If
		
	End Sub
	''' <summary>
	''' Negates FX0 in Text11. Zero stays zero and is shown as a fixed value, not automatic.
	''' </summary>
	Private Sub Label2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label2.Click
		
		Dim l As Double
		l = Val(Text11.Text)
		l = l * -1
		Text11.Text = Str(l)
		If l < 0 Then
			Text21.Text = "(自動) "
		Else
			Text21.Text = Str(Math.Abs(l))
		End If
		
	End Sub
	''' <summary>
	''' Val's result is rounded to Short on assignment, then negated. Zero stays zero and shows the
	''' non-positive caption.
	''' </summary>
	Private Sub Label23_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label23.Click
		Dim polarity As Short
		
		polarity = Val(Text13.Text)
		polarity = polarity * -1
		Text13.Text = Str(polarity)
		If polarity > 0 Then
			Label23.Text = " 無し  "
		Else
			Label23.Text = "無反射 "
		End If
		
	End Sub
	''' <summary>
	''' Flips the sign of L2 in Text15. Zero counts as non-positive.
	''' </summary>
	Private Sub Label25_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label25.Click
		
		Dim index2 As Short
		
		index2 = Val(Text15.Text)
		index2 = index2 * -1
		Text15.Text = Str(index2)
		If index2 > 0 Then
			Label25.Text = "点で表示"
		Else
			Label25.Text = "線で結ぶ"
		End If
		
	End Sub
	''' <summary>
	''' Flips the sign of L5 in Text16. Zero counts as non-positive.
	''' </summary>
	Private Sub Label26_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label26.Click
		Dim slayer As Short
		
		slayer = Val(Text16.Text)
		slayer = slayer * -1
		Text16.Text = Str(slayer)
		If slayer > 0 Then
			Label26.Text = "両端のみ"
		Else
			Label26.Text = "全層境界"
		End If
		
	End Sub
End Class
