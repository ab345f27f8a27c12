Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class Form3
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Shows the next mode backwards. The handler reloads the saved settings, tries each candidate
	''' in turn from i-1 down to 1, and ends at the first one that gives a solution. If no candidate
	''' gives one, the form closes and Form1 is shown again.
	''' </summary>
	Private Sub Command8_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command8.Click
		
		Dim PLM0, PLM1, direction As Short
		Dim l, NL, G, Im_kc As Double
		Dim dx, omega_cut, c0 As Double
		Dim lamdax, lamda2, lamda, Hx_Lz1, Bx_L1, rL3, Hy_Lz1, A1, L1, L3, lamda4, By_L1 As Double
		Dim kr, ki, delta_kr As Double
		Dim YxSpecificImpedance As Double
		Dim c_light, omega, myu0, tan_A, PaPb As Double
		Dim system_name, ID3, index2, Show_s, Polarity, index7, jj, Pole, index, x3, sumG_p0 As Short
		Dim existence_status, G_p0 As Short
		Dim Nr_junban1, SumAki0, max_array As Short
		Dim i, j, zzz, tsuka, Pole_Zero As Short
		Dim m_junban() As Short
		Dim TMP_mmy() As Short
		Dim m_Even_Odd() As Short
		Dim digit() As Short
		Dim Linear1() As Double
		Dim Im_kc2() As Double
		Dim Re0() As Double
		Dim mzp() As Double
		Dim H() As Double
		Dim Im0() As Double
		Dim Transform_E2H_E() As Double
		Dim mP_junban() As Double
		Dim m_mode() As Double
		Dim mlambda() As Double
		Dim m_map(,) As Double
		Dim Linear(,) As Double
		Dim So(,) As Double
		Dim my_Beta_mode(,) As Double
		Dim mrho(,) As Double
		Dim Im_kc_TE_TM(,) As Double
		Dim m_ori(,) As Double
		Dim A_mode(,,) As Double
		Dim PLM As String = ""
		Dim mode_str As String = ""
		Dim mode As String
		Dim Calc_junban_s, Calc_junban_f As String
		Dim pen_file, My_File, FNum As String
		ReDim Linear1(40)
		ReDim Im_kc2(40)
		Dim my_new As System.Drawing.SolidBrush
		Dim pn As System.Drawing.Pen
		Dim ma_str(40, 1) As Double
		ReDim Re0(40)
		Calc_junban_s = ""
		Calc_junban_f = ""
		' The same settings file is read at load time and written back by put2_kekka. Each click
		' therefore starts from the last saved state.
		pen_file = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education\NL5.tmp"
		' get_kekka is given no path or file number. The file has to be open as number 1 for the
		' whole call.
		FileOpen(1, pen_file, OpenMode.Input)
		
		
		' Module1.vb により一度に変数を読み込む
		Call get_kekka(PLM, system_name, ID3, index2, Show_s, Polarity, index7, jj, Pole, index, x3, sumG_p0, dx, omega_cut, l, NL, mode_str, Linear1, Im_kc2, ma_str, Re0, m_Even_Odd, m_ori, G, Im_kc, existence_status, G_p0, Calc_junban_f, Calc_junban_s, YxSpecificImpedance)
		FileClose(1)
		
		' Arrays can only be sized once get_kekka has supplied Pole and G_p0. m_map ends up sized
		' by G_p0, because the later ReDim wins.
		ReDim H(Pole)
		ReDim Im0(Pole)
		ReDim Transform_E2H_E(Pole)
		ReDim m_map(Pole, 1)
		ReDim mzp(Pole)
		ReDim Linear(Pole, 1)
		ReDim m_map(G_p0, 1)
		ReDim mzp(Pole)
		ReDim Transform_E2H_E(Pole)
		ReDim Im0(Pole)
		ReDim H(Pole)
		ReDim So(G_p0, 1)
		ReDim my_Beta_mode(x3, 1)
		ReDim mrho(Pole * 2, 1)
		ReDim A_mode(Pole, 2, 1)
		ReDim m_mode(Pole - 1)
		ReDim mP_junban(Pole - 1)
		ReDim m_junban(G_p0)
		ReDim TMP_mmy(G_p0)
		ReDim mlambda(G_p0)
		' ReDim without Preserve throws away the m_Even_Odd and m_ori values that get_kekka read.
		ReDim m_Even_Odd(Pole)
		ReDim m_ori(Pole, 1)
		ReDim Linear(Pole, 1)
		ReDim Im_kc_TE_TM(Pole, 1)
		pn = New System.Drawing.Pen(System.Drawing.Color.Black, 1)
		my_new = New System.Drawing.SolidBrush(System.Drawing.Color.Black)
		
		
		Call data_conv(system_name, ID3, Polarity, Pole, c0, dx, omega_cut, mode_str, mzp, Linear1, Im_kc2, m_map, ma_str, Transform_E2H_E, Re0, Linear, kr, ki, delta_kr)
		c_light = 2.99792458 * 10 ^ 8 'm/s
		' omega is 2π divided by c0. For example, c0 = 1.55 gives omega ≈ 4.054.
		omega = 6.28318530717958 / c0
		myu0 = 1.256637061435916E-06
		PaPb = G
		Pole_Zero = 2 * Pole - 2
		Call NR_junban(system_name, Pole, m_map, G_p0, m_junban, omega, Transform_E2H_E, Nr_junban1)
		' Finds where layer 1 and layer Pole fall in the m_junban order. If neither is found, both
		' stay 0, i becomes 0, and the scan below runs no steps.
		For i = 1 To Nr_junban1
			If m_junban(i) = 1 Then
				SumAki0 = i
			End If
			If m_junban(i) = Pole Then
				max_array = i
			End If
		Next i
		' i is the later of the two positions. The scan stops at i-1 because each step also reads
		' entry zzz+1.
		If SumAki0 >= max_array Then
			i = SumAki0
		Else
			i = max_array
		End If
		
		' Fixes the direction to backwards. The Show_s value loaded from the file is overwritten
		' here.
		Show_s = -1
		' x3 is read back from the box, not from the file. Str puts a space before positive
		' numbers, so four characters hold at most three digits: " 250" reads as 250. Text that is
		' not a number gives 0.
		x3 = Val(Strings.Left(Text18.Text, 4))
		ReDim my_Beta_mode(x3, 1)
		stopflag = False
		tan_A = m_map(m_junban(1), 0) * omega * 2
		'1個ずつの固有値の計算を行う
		If Show_s > 0 Then
			PLM0 = 1
			PLM1 = i - 1
			direction = 1
		Else
			PLM0 = i - 1
			PLM1 = 1
			direction = -1
		End If
		ReDim digit(12)
		' Every pass that finds a mode leaves through Exit Sub. Finishing the loop therefore means
		' no mode was found in this direction.
		For zzz = PLM0 To PLM1 Step direction
			existence_status = 0
			For j = 1 To Pole
				' Layers whose m_map value lies above the midpoint of two neighbouring candidates
				' get -1, and the rest get 1. With candidates 1.50 and 1.60 the midpoint is 1.55,
				' so a layer at 1.58 gets -1.
				If (m_map(m_junban(zzz), 0) + m_map(m_junban(zzz + 1), 0)) / 2 < m_map(j, 0) Then
					m_Even_Odd(j) = -1
				Else
					m_Even_Odd(j) = 1
				End If
			Next j
			' A candidate is skipped when either outer layer is marked -1.
			If m_Even_Odd(1) < 0 Or m_Even_Odd(Pole) < 0 Then Continue For
			tsuka = 0
			' tsuka counts the inner layers marked 1. The outer layers are left out of the count.
			For j = 2 To Pole - 1
				If m_Even_Odd(j) > 0 Then
					tsuka = tsuka + m_Even_Odd(j)
				End If
			Next j
			Call KZ_shoki1(zzz, So, m_map, omega, m_junban)
			If So(zzz, 0) < So(zzz, 1) Then Continue For
			Call KZ_shoki2(system_name, tsuka, zzz, So, my_Beta_mode, x3)
			' "解なし" is the no-solution marker. If mode still holds it after Loss_NASHI2, the
			' candidate is skipped.
			mode = "解なし"
			Call Loss_NASHI2(mode, Pole, G_p0, m_map, m_Even_Odd, tsuka, PaPb, existence_status, omega, Im_kc, G, H, Im0, mP_junban, m_mode, Linear, delta_kr, Show_s, x3, my_Beta_mode, A_mode, Calc_junban_f, Transform_E2H_E)
			' Lets the form handle a stop request during the search. A stop leaves before anything
			' is saved or redrawn.
			Application.DoEvents()
			If stopflag = True Then Exit Sub
			If mode = "解なし" Then Continue For
			Call FY_keisu(Pole, A_mode, H, Im0, mP_junban, m_mode, Linear)
			Call CONFINEMENT_factor(Pole, Im_kc, G, A_mode, H, Im0, mP_junban, m_mode, Transform_E2H_E, m_Even_Odd, Linear, m_ori, YxSpecificImpedance)
			My_File = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education\NL5.tmp"
			' The result is saved before the display is rebuilt, so the next click continues from
			' this mode.
			Call put2_kekka(My_File, PLM, system_name, ID3, index2, Show_s, Polarity, index7, Pole, index, x3, sumG_p0, dx, omega_cut, l, NL, mode_str, Linear1, Im_kc2, ma_str, Re0, m_Even_Odd, G, Im_kc, existence_status, G_p0, Calc_junban_f, Calc_junban_s, m_ori, YxSpecificImpedance)
			' The boxes are cleared before the field data is recalculated.
			Text3.Text = "0"
			Text4.Text = "0"
			Text5.Text = "0"
			Text6.Text = "0"
			Text7.Text = "0"
			' These three calls run in the same order as in Form3_Load.
			Call AX_KX2AD_KD(Pole, H, Im0, mP_junban, m_mode, Transform_E2H_E)
			Call FY_keisu(Pole, A_mode, H, Im0, mP_junban, m_mode, Linear)
			Call HMAX_FY_FZ(Pole, Transform_E2H_E, A_mode, Linear, m_map, Im_kc, G, H, Im0, lamdax, lamda2, lamda, Hx_Lz1, Bx_L1, rL3, Hy_Lz1, A1, L1, L3, lamda4, By_L1, YxSpecificImpedance, mode_str)
			
			
			' 画面のlayerに対するteisuuの書き上げ
			FNum = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education\digit.tmp"
			' There is no error handler here. Form3_Load writes default digits when this file
			' cannot be read.
			FileOpen(1, FNum, OpenMode.Input)
			For j = 1 To 12
				Input(1, digit(j))
			Next j
			FileClose(1)
			Call teisuu_hyouji(ID3, Pole, mode_str, mzp, m_map, H, Im0, Transform_E2H_E, m_ori, c0, G, omega, digit)
			my_new.Color = System.Drawing.ColorTranslator.FromOle(-2147483633)
			Exit Sub
		Next zzz
		' Clearing endflag first stops FormClosed from ending the whole application. Control goes
		' back to Form1.
		endflag = False
		Me.Close()
		Form1.Visible = True
		
	End Sub
	''' <summary>
	''' Same steps as Command8_Click, except that Show_s = 1 scans forwards from 1 up to i-1.
	''' </summary>
	Private Sub Command9_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command9.Click
		
		Dim PLM0, PLM1, direction As Short
		Dim l, NL, G, Im_kc As Double
		Dim dx, omega_cut, c0 As Double
		Dim lamdax, lamda2, lamda, Hx_Lz1, Bx_L1, rL3, Hy_Lz1, A1, L1, L3, lamda4, By_L1 As Double
		Dim kr, ki, delta_kr As Double
		Dim YxSpecificImpedance As Double
		Dim c_light, omega, myu0, tan_A, PaPb As Double
		Dim system_name, ID3, index2, Show_s, Polarity, index7, jj, Pole, index, x3, sumG_p0 As Short
		Dim existence_status, G_p0 As Short
		Dim Nr_junban1, SumAki0, max_array As Short
		Dim i, j, zzz, tsuka, Pole_Zero As Short
		Dim m_junban() As Short
		Dim TMP_mmy() As Short
		Dim m_Even_Odd() As Short
		Dim digit() As Short
		Dim Linear1() As Double
		Dim Im_kc2() As Double
		Dim Re0() As Double
		Dim mzp() As Double
		Dim H() As Double
		Dim Im0() As Double
		Dim Transform_E2H_E() As Double
		Dim mP_junban() As Double
		Dim m_mode() As Double
		Dim mlambda() As Double
		Dim m_map(,) As Double
		Dim Linear(,) As Double
		Dim So(,) As Double
		Dim my_Beta_mode(,) As Double
		Dim mrho(,) As Double
		Dim Im_kc_TE_TM(,) As Double
		Dim m_ori(,) As Double
		Dim A_mode(,,) As Double
		Dim PLM As String = ""
		Dim mode_str As String = ""
		Dim mode As String
		Dim Calc_junban_s, Calc_junban_f As String
		Dim pen_file, My_File, FNum As String
		ReDim Linear1(40)
		ReDim Im_kc2(40)
		Dim my_new As System.Drawing.Pen
		Dim ma_str(40, 1) As Double
		ReDim Re0(40)
		Calc_junban_s = ""
		Calc_junban_f = ""
		pen_file = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education\NL5.tmp"
		FileOpen(1, pen_file, OpenMode.Input)
		
		
		' Module1.vb により一度に変数を読み込む
		Call get_kekka(PLM, system_name, ID3, index2, Show_s, Polarity, index7, jj, Pole, index, x3, sumG_p0, dx, omega_cut, l, NL, mode_str, Linear1, Im_kc2, ma_str, Re0, m_Even_Odd, m_ori, G, Im_kc, existence_status, G_p0, Calc_junban_f, Calc_junban_s, YxSpecificImpedance)
		FileClose(1)
		
		ReDim H(Pole)
		ReDim Im0(Pole)
		ReDim Transform_E2H_E(Pole)
		ReDim m_map(Pole, 1)
		ReDim mzp(Pole)
		ReDim Linear(Pole, 1)
		ReDim m_map(G_p0, 1)
		ReDim mzp(Pole)
		ReDim Transform_E2H_E(Pole)
		ReDim Im0(Pole)
		ReDim H(Pole)
		ReDim So(G_p0, 1)
		ReDim my_Beta_mode(x3, 1)
		ReDim mrho(Pole * 2, 1)
		ReDim A_mode(Pole, 2, 1)
		ReDim m_mode(Pole - 1)
		ReDim mP_junban(Pole - 1)
		ReDim m_junban(G_p0)
		ReDim TMP_mmy(G_p0)
		ReDim mlambda(G_p0)
		ReDim m_Even_Odd(Pole)
		ReDim m_ori(Pole, 1)
		ReDim Linear(Pole, 1)
		ReDim Im_kc_TE_TM(Pole, 1)
		my_new = New System.Drawing.Pen(System.Drawing.Color.Black, 1)
		
		
		Call data_conv(system_name, ID3, Polarity, Pole, c0, dx, omega_cut, mode_str, mzp, Linear1, Im_kc2, m_map, ma_str, Transform_E2H_E, Re0, Linear, kr, ki, delta_kr)
		
		c_light = 2.99792458 * 10 ^ 8 'm/s
		omega = 6.28318530717958 / c0
		myu0 = 1.256637061435916E-06
		PaPb = G
		Pole_Zero = 2 * Pole - 2
		Call NR_junban(system_name, Pole, m_map, G_p0, m_junban, omega, Transform_E2H_E, Nr_junban1)
		For i = 1 To Nr_junban1
			If m_junban(i) = 1 Then
				SumAki0 = i
			End If
			If m_junban(i) = Pole Then
				max_array = i
			End If
		Next i
		If SumAki0 >= max_array Then
			i = SumAki0
		Else
			i = max_array
		End If
		
		' Fixes the direction to forwards, whatever value was saved.
		Show_s = 1
		x3 = Val(Strings.Left(Text18.Text, 4))
		ReDim my_Beta_mode(x3, 1)
		stopflag = False
		tan_A = m_map(m_junban(1), 0) * omega * 2
		'1個ずつの固有値の計算を行う
		If Show_s > 0 Then
			PLM0 = 1
			PLM1 = i - 1
			direction = 1
		Else
			PLM0 = i - 1
			PLM1 = 1
			direction = -1
		End If
		ReDim digit(12)
		For zzz = PLM0 To PLM1 Step direction
			existence_status = 0
			For j = 1 To Pole
				If (m_map(m_junban(zzz), 0) + m_map(m_junban(zzz + 1), 0)) / 2 < m_map(j, 0) Then
					m_Even_Odd(j) = -1
				Else
					m_Even_Odd(j) = 1
				End If
			Next j
			If m_Even_Odd(1) < 0 Or m_Even_Odd(Pole) < 0 Then Continue For
			tsuka = 0
			For j = 2 To Pole - 1
				If m_Even_Odd(j) > 0 Then
					tsuka = tsuka + m_Even_Odd(j)
				End If
			Next j
			Call KZ_shoki1(zzz, So, m_map, omega, m_junban)
			If So(zzz, 0) < So(zzz, 1) Then Continue For
			Call KZ_shoki2(system_name, tsuka, zzz, So, my_Beta_mode, x3)
			mode = "解なし"
			Call Loss_NASHI2(mode, Pole, G_p0, m_map, m_Even_Odd, tsuka, PaPb, existence_status, omega, Im_kc, G, H, Im0, mP_junban, m_mode, Linear, delta_kr, Show_s, x3, my_Beta_mode, A_mode, Calc_junban_f, Transform_E2H_E)
			Application.DoEvents()
			If stopflag = True Then Exit Sub
			If mode = "解なし" Then Continue For
			Call FY_keisu(Pole, A_mode, H, Im0, mP_junban, m_mode, Linear)
			Call CONFINEMENT_factor(Pole, Im_kc, G, A_mode, H, Im0, mP_junban, m_mode, Transform_E2H_E, m_Even_Odd, Linear, m_ori, YxSpecificImpedance)
			My_File = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education\NL5.tmp"
			
			Call put2_kekka(My_File, PLM, system_name, ID3, index2, Show_s, Polarity, index7, Pole, index, x3, sumG_p0, dx, omega_cut, l, NL, mode_str, Linear1, Im_kc2, ma_str, Re0, m_Even_Odd, G, Im_kc, existence_status, G_p0, Calc_junban_f, Calc_junban_s, m_ori, YxSpecificImpedance)
			Text3.Text = "0"
			Text4.Text = "0"
			Text5.Text = "0"
			Text6.Text = "0"
			Text7.Text = "0"
			Call AX_KX2AD_KD(Pole, H, Im0, mP_junban, m_mode, Transform_E2H_E)
			
			Call FY_keisu(Pole, A_mode, H, Im0, mP_junban, m_mode, Linear)
			
			Call HMAX_FY_FZ(Pole, Transform_E2H_E, A_mode, Linear, m_map, Im_kc, G, H, Im0, lamdax, lamda2, lamda, Hx_Lz1, Bx_L1, rL3, Hy_Lz1, A1, L1, L3, lamda4, By_L1, YxSpecificImpedance, mode_str)
			
			
			' 画面のlayerに対するteisuuの書き上げ
			FNum = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education\digit.tmp"
			FileOpen(1, FNum, OpenMode.Input)
			For j = 1 To 12
				Input(1, digit(j))
			Next j
			FileClose(1)
			Call teisuu_hyouji(ID3, Pole, mode_str, mzp, m_map, H, Im0, Transform_E2H_E, m_ori, c0, G, omega, digit)
			my_new.Color = System.Drawing.ColorTranslator.FromOle(-2147483633)
			Exit Sub
		Next zzz
		endflag = False
		Me.Close()
		Form1.Visible = True
		
	End Sub
	''' <summary>
	''' Reads the saved settings, shows them with their meaning, and draws the current mode.
	''' </summary>
	Private Sub Form3_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		Dim lamdax, lamda2, lamda, Hx_Lz1, Bx_L1, rL3, Hy_Lz1, A1, L1, L3, lamda4, By_L1 As Double
		Dim kr, ki, delta_kr As Double
		Dim l, NL, G, Im_kc As Double
		Dim c0, dx, omega_cut As Double
		Dim YxSpecificImpedance As Double
		Dim system_name, ID3, index2, Show_s, Polarity, index7, jj, Pole, index, x3, sumG_p0 As Short
		Dim existence_status, G_p0 As Short
		Dim m_Even_Odd() As Short
		Dim m_ori(,) As Double
		' While this is True, closing the form ends the program.
		endflag = True
		Dim ret1 As Integer
		Dim ret2 As Integer
		Dim mP_junban() As Double
		Dim mzp() As Double
		Dim Im_kc2() As Double
		Dim Linear1() As Double
		Dim m_map(,) As Double
		Dim H() As Double
		Dim A_mode(,,) As Double
		Dim PLM As String
		Dim Transform_E2H_E() As Double
		Dim Re0() As Double
		Dim digit() As Short
		Dim Calc_junban_f As String
		Dim Linear(,) As Double
		Dim pen_file, Calc_junban_s, FNum As String
		Dim i As Short
		Dim omega As Double
		Dim m_mode() As Double
		Dim Im0() As Double
		Dim sample As Short
		Dim mode_str As String
		Dim my_new As System.Drawing.Pen
		Dim ma_str(,) As Double
		Dim gr As System.Drawing.Graphics
		' Centers the form on the primary screen and changes only its position. For example, a
		' screen 1920 wide and a form 800 wide give x = 560.
		Me.SetBounds(VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width) - VB6.PixelsToTwipsX(Me.Width)) / 2), VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) - VB6.PixelsToTwipsY(Me.Height)) / 2), 0, 0, Windows.Forms.BoundsSpecified.X Or Windows.Forms.BoundsSpecified.Y)
		
		
		Call VBRemoveMenu(Me, RemoveMenuEnum.rmMaximize)
		
		
		ret1 = -2147483633
		ret2 = -2147483633
		color_change(ret1, ret2)
		
		PLM = ""
		mode_str = ""
		ReDim Linear1(40)
		ReDim Im_kc2(40)
		ReDim ma_str(40, 1)
		ReDim Re0(40)
		Calc_junban_s = ""
		Calc_junban_f = ""
		gr = AutoRepaint(Picture1)
		my_new = New System.Drawing.Pen(System.Drawing.Color.Black, 1)
		sample = 1
		my_new.Width = sample
		
		pen_file = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education\NL5.tmp"
		FileOpen(1, pen_file, OpenMode.Input)
		' Module1.vb により一度に変数を読み込む
		Call get_kekka(PLM, system_name, ID3, index2, Show_s, Polarity, index7, jj, Pole, index, x3, sumG_p0, dx, omega_cut, l, NL, mode_str, Linear1, Im_kc2, ma_str, Re0, m_Even_Odd, m_ori, G, Im_kc, existence_status, G_p0, Calc_junban_f, Calc_junban_s, YxSpecificImpedance)
		FileClose(1)
		
		' For any mode other than TE or TM, the buttons keep their designer captions.
		If mode_str = "TE" Then
			Command2.Text = "Ｅy or Ｈx"
			Command3.Text = "Ｈz"
		End If
		If mode_str = "TM" Then
			Command2.Text = "Hy or Ex･n"
			Command3.Text = "Ｅz"
		End If
		ReDim H(Pole)
		ReDim Im0(Pole)
		ReDim mP_junban(Pole)
		ReDim m_mode(Pole)
		ReDim Transform_E2H_E(Pole)
		ReDim m_map(Pole, 1)
		ReDim mzp(Pole)
		ReDim Linear(Pole, 1)
		
		
		Call data_conv(system_name, ID3, Polarity, Pole, c0, dx, omega_cut, mode_str, mzp, Linear1, Im_kc2, m_map, ma_str, Transform_E2H_E, Re0, Linear, kr, ki, delta_kr)
		omega = 6.28318530717958 / c0
		
		Call Kari_keisuu(Pole, m_map, omega, H, Im0, Im_kc, G)
		Text2.Text = "0"
		Text3.Text = "0"
		Text4.Text = "0"
		Text5.Text = "0"
		Text6.Text = "0"
		Text7.Text = "0"
		Text10.Text = Str(omega_cut)
		' A negative setting means the value is chosen automatically. The label click handlers
		' switch this by changing the sign, and 0 is never shown as automatic.
		If omega_cut < 0# Then
			Text20.Text = "(自動) "
		Else
			' Shown scaled by 10^6, so 1.55E-06 is shown as 1.55.
			Text20.Text = Str(Math.Abs(omega_cut) * (10 ^ 6))
		End If
		Text11.Text = Str(l)
		If l < 0# Then
			Text21.Text = "(自動) "
		Else
			Text21.Text = Str(Math.Abs(l))
		End If
		Text12.Text = Str(NL)
		If NL < 0# Then
			Text22.Text = "(自動) "
		Else
			Text22.Text = Str(Math.Abs(NL))
		End If
		Text13.Text = Str(Polarity)
		' Only a positive value means no reflection handling. Zero counts as non-reflecting.
		If Polarity > 0 Then
			Label23.Text = " 無し  "
		Else
			Label23.Text = "無反射 "
		End If
		Text14.Text = Str(index)
		Text15.Text = Str(index2)
		If index2 > 0 Then
			Label25.Text = "点で表示"
		Else
			Label25.Text = "線で結ぶ"
		End If
		Text16.Text = Str(index7)
		If index7 > 0 Then
			Label26.Text = "両端のみ"
		Else
			Label26.Text = "全層境界"
		End If
		Text18.Text = Str(x3)
		Text24.Text = "1"
		Label27.Text = "細い"
		Call AX_KX2AD_KD(Pole, H, Im0, mP_junban, m_mode, Transform_E2H_E)
		ReDim A_mode(Pole, 2, 1)
		
		Call FY_keisu(Pole, A_mode, H, Im0, mP_junban, m_mode, Linear)
		Call HMAX_FY_FZ(Pole, Transform_E2H_E, A_mode, Linear, m_map, Im_kc, G, H, Im0, lamdax, lamda2, lamda, Hx_Lz1, Bx_L1, rL3, Hy_Lz1, A1, L1, L3, lamda4, By_L1, YxSpecificImpedance, mode_str)
		
		
		ReDim digit(12)
		' Any failure while reading the digit settings (missing file, too few values) jumps to
		' 1000, which closes the file and writes the defaults back.
		On Error GoTo 1000
		' 画面のlayerに対するteisuuの書き上げ
		FNum = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education\digit.tmp"
		FileOpen(1, FNum, OpenMode.Input)
		For i = 1 To 12
			Input(1, digit(i))
		Next i
		FileClose(1)
		GoTo 2000
1000: 
		digit(1) = 3
		digit(2) = 0
		digit(3) = 0
		digit(4) = 3
		digit(5) = 3
		digit(6) = 3
		digit(7) = 2
		digit(8) = 4
		digit(9) = 4
		digit(10) = 0
		digit(11) = 0
		digit(12) = 3
		FileClose(1)
		FileOpen(1, FNum, OpenMode.Output)
		For i = 1 To 12
			Write(1, digit(i))
		Next i
		FileClose(1)
2000: 
		Text30.Text = PLM
		Call teisuu_hyouji(ID3, Pole, mode_str, mzp, m_map, H, Im0, Transform_E2H_E, m_ori, c0, G, omega, digit)
	End Sub
	Private Sub Form3_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		' End stops the whole application, not just this form.
		If endflag Then End
	End Sub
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
	Private Sub Label18_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label18.Click
		
		Dim k As Short
		k = Val(Text24.Text)
		' Values other than 1 or 2 are treated as 1 before the switch.
		If k < 1 Or k > 2 Then
			k = 1
		End If
		' Alternates the line width: 1 becomes 2, and 2 becomes 1.
		k = k Mod 2 + 1
		Text24.Text = Str(k)
		If k = 1 Then
			Label27.Text = "細い"
		End If
		If k = 2 Then
			Label27.Text = "太い"
		End If
		
	End Sub
	Private Sub Label2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label2.Click
		
		Dim l As Double
		l = Val(Text11.Text)
		' Multiplying by -1 switches between automatic and fixed while keeping the size of the
		' value. A value of 0 cannot be switched.
		l = l * -1
		Text11.Text = Str(l)
		If l < 0 Then
			Text21.Text = "(自動) "
		Else
			Text21.Text = Str(Math.Abs(l))
		End If
		
	End Sub
	Private Sub Label23_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label23.Click
		Dim polarity As Short
		
		polarity = Val(Text13.Text)
		' Changing the sign switches the reflection setting. A value of 0 stays non-reflecting.
		polarity = polarity * -1
		Text13.Text = Str(polarity)
		If polarity > 0 Then
			Label23.Text = " 無し  "
		Else
			Label23.Text = "無反射 "
		End If
		
	End Sub
	Private Sub Label25_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label25.Click
		
		Dim index2 As Short
		
		index2 = Val(Text15.Text)
		' Positive means dots and anything else means lines. Changing the sign switches between
		' them.
		index2 = index2 * -1
		Text15.Text = Str(index2)
		If index2 > 0 Then
			Label25.Text = "点で表示"
		Else
			Label25.Text = "線で結ぶ"
		End If
		
	End Sub
	Private Sub Label26_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label26.Click
		Dim slayer As Short
		
		slayer = Val(Text16.Text)
		' Positive shows only the two outer boundaries, and anything else shows all layer
		' boundaries.
		slayer = slayer * -1
		Text16.Text = Str(slayer)
		If slayer > 0 Then
			Label26.Text = "両端のみ"
		Else
			Label26.Text = "全層境界"
		End If
		
	End Sub
End Class
