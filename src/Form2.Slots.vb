' Finds by bisection the value of KZ at which the result of Gyouretsu changes sign, and shows
' progress as a bar on Picture2 and as an estimate of the minutes left in Label1. It also saves
' the form's text boxes to fixed NL5-n.DNL files under the user's Documents\Education folder and
' loads two of them back. Command11 to Command19 each pass one path to put_data, which writes four
' lines of 40 quoted, comma-separated fields. put_kekka writes the same four lines and then
' appends result values. The load handlers open a file as number 1, call get_data and hyouji_moji,
' and then close it. Every read and write here uses file number 1, so it must be closed before the
' next FileOpen. Command21 cycles a mode value from 0 to 3 that is kept in Text3.
Option Strict Off
Option Explicit On
Partial Friend Class Form2
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Text1 to Text18 supply the header fields written by put_data and put_kekka. Label100 shows
	''' the name of the last file loaded or saved, Label1 shows the minutes left, and Label3 shows
	''' the quantity chosen in Command21_Click.
	''' </summary>
	Public WithEvents Text18 As System.Windows.Forms.TextBox
	Public WithEvents Text16 As System.Windows.Forms.TextBox
	Public WithEvents Text15 As System.Windows.Forms.TextBox
	Public WithEvents Text14 As System.Windows.Forms.TextBox
	Public WithEvents Text13 As System.Windows.Forms.TextBox
	Public WithEvents Text12 As System.Windows.Forms.TextBox
	Public WithEvents Text11 As System.Windows.Forms.TextBox
	Public WithEvents Text10 As System.Windows.Forms.TextBox
	Public WithEvents Text7 As System.Windows.Forms.TextBox
	Public WithEvents Text5 As System.Windows.Forms.TextBox
	Public WithEvents Text4 As System.Windows.Forms.TextBox
	Public WithEvents Text3 As System.Windows.Forms.TextBox
	Public WithEvents Text2 As System.Windows.Forms.TextBox
	Public WithEvents Text1 As System.Windows.Forms.TextBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label100 As System.Windows.Forms.Label
	
	''' <summary>
	''' Bisects on KZ between the two ends in row LL2 of KZ1, calling Gyouretsu for the value at
	''' each point, and leaves the last midpoint it evaluated in KZ. A positive L3 makes column 0
	''' the z0 end; otherwise column 1 is z0. The z0 end is the one the stopping test and the
	''' progress figures divide by. KAi is reset to blanks and becomes "解なし" (no solution) when the
	''' two end values share a sign. The loop also ends when stopflag is set.
	''' </summary>
	Public Sub Hasamiuchi(ByRef n As Short, ByRef AN(,) As Double, ByRef KAi As String, ByRef K0 As Double, ByRef KZ As Double, ByRef L3 As Short, ByRef LL2 As Short, ByRef KZ1(,) As Double, ByRef iiK As Short, ByRef E(,) As Double, ByRef EB As Double, ByRef AX() As Double, ByRef KX() As Double, ByRef AD() As Double, ByRef KD() As Double, ByRef D() As Double)
		
		Dim Ret As Double
		Dim Y1 As Double
		Dim Y2 As Double
		Dim Y3 As Double
		Dim Epsilon As Double
		Dim loss As Short
		Dim z0 As Double
		Dim z1 As Double
		Dim Y13 As Double
		Dim checks1 As Double
		Dim checks2 As Double
		Dim checks3 As Double
		Dim zz1 As Short
		Dim zz3 As Short
		Dim AZ As Double
		
		Dim Gr As System.Drawing.Graphics 'PictureBox のオブジェクト 作成
		Gr = Picture2.CreateGraphics 'オブジェクトに Colorプロパティの設定
		
		Dim Pen1 As New System.Drawing.Pen(Color.Black, 1) '太さ1ペン
		Dim Brush1 As New System.Drawing.SolidBrush(Color.Black)
		' Epsilon is the relative width at which bisection stops: the loop ends once |z1 - z0| <=
		' Epsilon*|z0|.
		Epsilon = 0.00000001
		loss = -1
		AZ = 0
		Y1 = 0
		Y3 = 0
		KAi = "      "
		Dim S1, S2, TotalHalvings, DoneHalvings, LeftHalvings As Double
		Dim StartSec As Long
		StartSec = 0
		If L3 > 0 Then
			z0 = KZ1(LL2, 0)
			z1 = KZ1(LL2, 1)
		Else
			z0 = KZ1(LL2, 1)
			z1 = KZ1(LL2, 0)
		End If
		
		' Y1 and Y3 are the values at z0 and z1, found by setting KZ to each end before calling
		' Gyouretsu. KZ stays at z1 until the loop changes it.
		Y13 = (z0 + z1) / 2
		KZ = z0
		Gyouretsu(loss, n, AN, EB, E, AX, KX, AD, KD, D, K0, AZ, KZ, Ret, S1, S2)
		Y1 = Ret
		KZ = z1
		Gyouretsu(loss, n, AN, EB, E, AX, KX, AD, KD, D, K0, AZ, KZ, Ret, S1, S2)
		Y3 = Ret
		If z0 <> 0 Then
			' 0.69315 is about ln 2, so this counts the halvings needed to shrink |z1/z0 - 1| down
			' to Epsilon. With z0 = 1 and z1 = 2 it gives (0 - ln 1e-8)/0.69315 = 26.6, which is
			' stored in the Short as 27, so the red bar is 2700 pixels wide. The step is skipped
			' when z0 is 0, because the ratio would divide by zero.
			zz1 = (Math.Log(System.Math.Abs(z1 / z0 - 1)) - Math.Log(Epsilon)) / 0.69315
			If (zz1 > 0) Then
				Brush1.Color = Color.Red
				Gr.FillRectangle(Brush1, 0, 0, zz1 * 100, 100)
			End If
		End If
		
		Do 
			
			' Only the sign of each value matters below. Dividing positive values above 1e+60
			' keeps their sign while making the factors of the products smaller.
			If (Y1 > 1e+60) Then
				checks1 = Y1 / 1e+60
			Else
				checks1 = Y1
			End If
			If (Y3 > 1e+60) Then
				checks3 = Y3 / 1e+60
			Else
				checks3 = Y3
			End If
			' The updates further down keep Y1 and Y3 of opposite signs, so this test can fire
			' only on the first pass. When it does, KZ is left at z1.
			If (checks1 * checks3 > 0) Then
				KAi = "解なし"
				Exit Do
			End If
			' DoEvents lets the form handle other events between steps, which is how stopflag can
			' change while the loop runs; the bar and the label are also repainted here.
			System.Windows.Forms.Application.DoEvents()
			If stopflag = True Then Exit Do
			If StartSec = 0 Then
				' Seconds since midnight, read from the "HH:mm:ss" TimeString. It is taken once,
				' on the first pass, together with TotalHalvings, the halving count of the
				' starting bracket.
				StartSec = (Val(Mid(TimeString, 1, 2)) * 3600 + Val(Mid(TimeString, 4, 2)) * 60 + Val(Mid(TimeString, 7, 2)))
				TotalHalvings = (Math.Log(System.Math.Abs(z1 / z0 - 1)) - Math.Log(Epsilon)) / 0.69315
			End If
			KZ = Y13
			Gyouretsu(loss, n, AN, EB, E, AX, KX, AD, KD, D, K0, AZ, KZ, Ret, S1, S2)
			Y2 = Ret
			' This test comes after Y2 is computed, so on exit KZ is the midpoint of a bracket no
			' wider than Epsilon*|z0|. For example, with z0 = 1 the loop stops once the ends are
			' at most 1e-8 apart.
			If (System.Math.Abs(z1 - z0) <= Epsilon * System.Math.Abs(z0)) Then Exit Do
			Dim NowSec As Long
			NowSec = (Val(Mid(TimeString, 1, 2)) * 3600 + Val(Mid(TimeString, 4, 2)) * 60 + Val(Mid(TimeString, 7, 2)))
			' LeftHalvings falls by about one on each pass as the bracket halves, so TotalHalvings
			' - LeftHalvings counts the passes done.
			LeftHalvings = (Math.Log(System.Math.Abs(z1 / z0 - 1)) - Math.Log(Epsilon)) / 0.69315
			If z0 <> 0 Then
				' zz3 is the number of halvings still left, so (zz1 - zz3)*100 outlines the part
				' already done inside the full bar width of zz1*100.
				zz3 = (Math.Log(System.Math.Abs(z1 / z0 - 1)) - Math.Log(Epsilon)) / 0.69315
				Brush1.Color = Color.Yellow
				Gr.DrawRectangle(Pen1, 0, 0, zz1 * 100, 100)
				Brush1.Color = Color.Lime
				Gr.DrawRectangle(Pen1, 0, 0, (zz1 - zz3) * 100, 100)
			End If
			Dim ElapsedSec As Long = NowSec - StartSec
			DoneHalvings = TotalHalvings - LeftHalvings
			' On the first pass LeftHalvings equals TotalHalvings, so DoneHalvings is 0. The guard skips the estimate
			' until at least one halving is done, and when a zero z0 end has made the counts
			' infinite or NaN (every comparison with NaN is false).
			If DoneHalvings > 0 And DoneHalvings < TotalHalvings Then
				Dim LeftMinutes As Short
				' The time left scales the elapsed seconds by halvings left over halvings done;
				' adding 0.9 before Fix rounds up unless the fraction is under 0.1. Example: 40 s
				' elapsed, 5 done, 20 left gives 40*20/5 = 160 s = 2.67 min, plus 0.9 = 3.57,
				' shown as 3.
				LeftMinutes = Fix((ElapsedSec * LeftHalvings / DoneHalvings) / 60 + 0.9)
				Dim TotalMinutes As Short
				' The estimate is shown only once the projected total run time reaches one minute;
				' shorter runs leave Label1 as it was.
				TotalMinutes = Fix((ElapsedSec * TotalHalvings / DoneHalvings) / 60)
				If TotalMinutes > 0 Then
					Label1.Text = " あと" & Str(LeftMinutes) & "分"
				End If
			End If
			
			If (Y2 > 1e+60) Then
				checks2 = Y2 / 1e+60
			Else
				checks2 = Y2
			End If
			' If Y2 has the same sign as Y1, the sign change lies between the midpoint and z1, so
			' z0 moves up. If it shares the sign of Y3, z1 moves down instead. Either way Y1 and
			' Y3 keep opposite signs. When neither test holds, Y2 is zero or not a number, and the
			' loop ends with KZ on that midpoint.
			If (checks1 * checks2 > 0) Then
				z0 = Y13
				Y1 = Y2
				Y13 = (z0 + z1) / 2
			ElseIf (checks2 * checks3 > 0) Then 
				z1 = Y13
				Y3 = Y2
				Y13 = (z0 + z1) / 2
			Else
				Exit Do
			End If
		Loop 
		' Every way out of the loop is an Exit Do, so the Graphics object from CreateGraphics, the
		' pen and the brush are always disposed here.
		Gr.Dispose() : Pen1.Dispose() : Brush1.Dispose()
	End Sub
	Sub put_data(ByRef file As String)
		
		'        放射率
		Dim L() As String
		' L has indexes 0 to 40, and every element starts as an empty string, so slots not
		' assigned below are written as "".
		ReDim L(40)
		Dim i As Short
		For i = 0 To 40
			L(i) = ""
		Next 
		FileOpen(1, file, OpenMode.Output)
		L(1) = Text1.Text
		L(2) = Text2.Text
		L(3) = Text3.Text
		L(4) = Text4.Text
		L(5) = Text5.Text
		L(6) = Text6.Text
		L(8) = Text7.Text
		L(10) = Text10.Text
		L(11) = Text11.Text
		L(12) = Text12.Text
		L(13) = Text13.Text
		L(14) = Text14.Text
		L(15) = Text15.Text
		L(16) = Text16.Text
		L(17) = Text17.Text
		L(18) = Text18.Text
		
		WriteLine(1, L(1), L(2), L(3), L(4), L(5), L(6), L(7), L(8), L(9), L(10), L(11), L(12), L(13), L(14), L(15), L(16), L(17), L(18), L(19), L(20), L(21), L(22), L(23), L(24), L(25), L(26), L(27), L(28), L(29), L(30), L(31), L(32), L(33), L(34), L(35), L(36), L(37), L(38), L(39), L(40))
		
		For i = 1 To 40
			L(i) = Text41(i - 1).Text
		Next 
		WriteLine(1, L(1), L(2), L(3), L(4), L(5), L(6), L(7), L(8), L(9), L(10), L(11), L(12), L(13), L(14), L(15), L(16), L(17), L(18), L(19), L(20), L(21), L(22), L(23), L(24), L(25), L(26), L(27), L(28), L(29), L(30), L(31), L(32), L(33), L(34), L(35), L(36), L(37), L(38), L(39), L(40))
		
		For i = 1 To 40
			' Under Option Strict Off the Integer 0 becomes the string "0" when assigned, so the
			' third line holds forty "0" fields.
			L(i) = 0
		Next 
		WriteLine(1, L(1), L(2), L(3), L(4), L(5), L(6), L(7), L(8), L(9), L(10), L(11), L(12), L(13), L(14), L(15), L(16), L(17), L(18), L(19), L(20), L(21), L(22), L(23), L(24), L(25), L(26), L(27), L(28), L(29), L(30), L(31), L(32), L(33), L(34), L(35), L(36), L(37), L(38), L(39), L(40))
		
		For i = 1 To 40
			L(i) = Text43(i - 1).Text
		Next 
		WriteLine(1, L(1), L(2), L(3), L(4), L(5), L(6), L(7), L(8), L(9), L(10), L(11), L(12), L(13), L(14), L(15), L(16), L(17), L(18), L(19), L(20), L(21), L(22), L(23), L(24), L(25), L(26), L(27), L(28), L(29), L(30), L(31), L(32), L(33), L(34), L(35), L(36), L(37), L(38), L(39), L(40))
		
		FileClose(1)
		
	End Sub
	
	
	''' <summary>
	''' Writes the same four lines as put_data, except that slot 17 stays empty. It then appends
	''' with Write, which ends no line: N1 values of iK, then KZ, AZ, MODE, DMD, DT, FILE0 and PP2,
	''' then N1 values each from column 0 and column 1 of CF. N1 comes from Text4, so it must be at
	''' most 40 to fit L, and iK and CF need indexes 1 to N1. With N1 of 0 or less, only the seven
	''' scalars are appended.
	''' </summary>
	Sub put_kekka(ByRef file As String, ByRef iK() As Short, ByRef AZ As Double, ByRef KZ As Double, ByRef MODE As Short, ByRef DMD As Short, ByRef CF(,) As Double, ByRef DT As String, ByRef FILE0 As String, ByRef PP2 As Double)
		
		Dim L() As String
		ReDim L(40)
		Dim i As Short
		For i = 0 To 40
			L(i) = ""
		Next 
		Dim N1 As Short
		N1 = Val(Text4.Text)
		FileOpen(1, file, OpenMode.Output)
		L(1) = Text1.Text
		L(2) = Text2.Text
		L(3) = Text3.Text
		L(4) = Text4.Text
		L(5) = Text5.Text
		L(6) = Text6.Text
		L(8) = Text7.Text
		L(10) = Text10.Text
		L(11) = Text11.Text
		L(12) = Text12.Text
		L(13) = Text13.Text
		L(14) = Text14.Text
		L(15) = Text15.Text
		L(16) = Text16.Text
		L(18) = Text18.Text
		
		WriteLine(1, L(1), L(2), L(3), L(4), L(5), L(6), L(7), L(8), L(9), L(10), L(11), L(12), L(13), L(14), L(15), L(16), L(17), L(18), L(19), L(20), L(21), L(22), L(23), L(24), L(25), L(26), L(27), L(28), L(29), L(30), L(31), L(32), L(33), L(34), L(35), L(36), L(37), L(38), L(39), L(40))
		
		For i = 1 To 40
			L(i) = Text41(i - 1).Text
		Next 
		WriteLine(1, L(1), L(2), L(3), L(4), L(5), L(6), L(7), L(8), L(9), L(10), L(11), L(12), L(13), L(14), L(15), L(16), L(17), L(18), L(19), L(20), L(21), L(22), L(23), L(24), L(25), L(26), L(27), L(28), L(29), L(30), L(31), L(32), L(33), L(34), L(35), L(36), L(37), L(38), L(39), L(40))
		
		For i = 1 To 40
			L(i) = 0
		Next 
		WriteLine(1, L(1), L(2), L(3), L(4), L(5), L(6), L(7), L(8), L(9), L(10), L(11), L(12), L(13), L(14), L(15), L(16), L(17), L(18), L(19), L(20), L(21), L(22), L(23), L(24), L(25), L(26), L(27), L(28), L(29), L(30), L(31), L(32), L(33), L(34), L(35), L(36), L(37), L(38), L(39), L(40))
		
		For i = 1 To 40
			L(i) = Text43(i - 1).Text
		Next 
		WriteLine(1, L(1), L(2), L(3), L(4), L(5), L(6), L(7), L(8), L(9), L(10), L(11), L(12), L(13), L(14), L(15), L(16), L(17), L(18), L(19), L(20), L(21), L(22), L(23), L(24), L(25), L(26), L(27), L(28), L(29), L(30), L(31), L(32), L(33), L(34), L(35), L(36), L(37), L(38), L(39), L(40))
		
		For i = 1 To N1
			L(i) = Str(iK(i))
		Next 
		For i = 1 To N1
			Write(1, L(i))
		Next 
		
		' L is reused: each Write loop reads only indexes that were just refilled, so no text from
		' the earlier lines leaks in. Str gives a value that is not negative a leading space.
		L(1) = Str(KZ)
		L(2) = Str(AZ)
		L(3) = Str(MODE)
		L(4) = Str(DMD)
		L(5) = DT
		L(6) = FILE0
		L(7) = Str(PP2)
		For i = 1 To 7
			Write(1, L(i))
		Next 
		For i = 1 To N1
			L(i) = Str(CF(i, 0))
		Next 
		For i = 1 To N1
			Write(1, L(i))
		Next 
		For i = 1 To N1
			L(i) = Str(CF(i, 1))
		Next 
		For i = 1 To N1
			Write(1, L(i))
		Next 
		
		FileClose(1)
	End Sub
	
	''' <summary>
	''' Loads NL5-1.DNL from the user's Documents\Education folder. It opens the file as number 1,
	''' passes the locals (ALH, ALF and DH sized to 40 entries) to get_data, and calls hyouji_moji
	''' only if no error has been raised by then. The file is closed afterwards.
	''' </summary>
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		
		' Because of On Error Resume Next, a missing or short file does not stop the read; the
		' error is reported after it, and the screen and the label keep what they showed.
		On Error Resume Next
		
		Dim Z As String
		Dim mydocument As String
		Dim File_path As String
		
		'エラーをクリア
		Err.Clear()
		
		Dim m, NB2, IDV, mm, NB1, L3 As Short
		Dim msg As String
		Dim XMAX, WLH As Double
		Dim L4 As Short
		Dim Label1, loss, L1, L2, L5, m2, m0a As Short
		Dim CT As String
		Dim MODENAME, CT2 As String
		Dim ALH(), ALF() As Double
		Dim L6 As Short
		Dim Comment As String
		Dim DH() As Double
		Dim Fl As String
		Dim n As Short
		Dim NH(,) As Double
		Dim AX() As Double
		Dim KX() As Double
		Dim FX0, S4, imax As Double
		Dim AD() As Double
		Dim KD() As Double
		
		Comment = ""
		MODENAME = ""
		' Sized to 40 entries, NH with 40 rows, to match the 40-field lines in the file.
		ReDim ALH(40)
		ReDim ALF(40)
		ReDim NH(40, 2)
		ReDim DH(40)
		
		Fl = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education\NL5-1.DNL"
		FileOpen(1, Fl, OpenMode.Input)
		Call get_data(Comment, loss, L1, L2, L3, L4, L5, L6, n, IDV, NB1, NB2, WLH, XMAX, FX0, imax, MODENAME, ALH, ALF, NH, DH)
		'エラー処理コード
		If Err.Number <> 0 Then
			' Err still holds an error raised by FileOpen or get_data. Closing the file before the
			' message frees number 1 for the next load or save.
			FileClose(1)
			Dim ErrorMSG As String
			ErrorMSG = "エラー番号 " & Str(Err.Number) & Err.Source & " でエラーが発生しました。 " & vbCr & Err.Description
			MsgBox(ErrorMSG, , "エラー")
			Exit Sub
		End If
		'UPGRADE_WARNING: オブジェクト msg, NN の既定プロパティが規定値に解決されました。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
		Call hyouji_moji(Comment, loss, L1, L2, L3, L4, L5, L6, n, WLH, MODENAME, XMAX, FX0, imax, IDV, NB1, NB2, ALH, ALF, NH, DH)
		' Any error raised inside hyouji_moji comes after the Err check, so Resume Next passes
		' over it with no message.
		FileClose(1)
		
		' iefilepath is the bare file name. Label100 then shows it without its last four
		' characters, the ".DNL" extension, so "NL5-1.DNL" becomes "NL5-1".
		Dim iefilepath As String
		
		'保存パスファイル名作成 (ごちゃごちゃする)
		iefilepath = System.IO.Path.GetFileName(Fl)
		
		'ファイル名を抜きだし(ラベルに表示するため)
		Label100.Text = Microsoft.VisualBasic.Left(iefilepath, Len(iefilepath) - 4)
		
	End Sub
	
	''' <summary>
	''' Saves the screen to NL5-1.DNL through put_data, replacing that file, and shows its name in
	''' Label100. Unlike the load handlers, nothing here catches an error raised by put_data.
	''' </summary>
	Private Sub Command11_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command11.Click
		
		
		Dim mydocument As String
		Dim iefilepath As String
		
		mydocument = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education\NL5-1.DNL"
		
		'放射率・屈折率のデータを書き込む
		Call put_data(mydocument)
		
		'保存パスファイル名作成 (ごちゃごちゃする)
		iefilepath = System.IO.Path.GetFileName(mydocument)
		
		'ファイル名を抜きだし(ラベルに表示するため)
		Label100.Text = Microsoft.VisualBasic.Left(iefilepath, Len(iefilepath) - 4)
		
	End Sub
	
	''' <summary>
	''' Same as Command11_Click, but for NL5-2.DNL, the file that Command2_Click loads.
	''' </summary>
	Private Sub Command12_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command12.Click
		
		
		Dim mydocument As String
		Dim iefilepath As String
		
		mydocument = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education\NL5-2.DNL"
		
		'放射率・屈折率のデータを書き込む
		Call put_data(mydocument)
		
		'保存パスファイル名作成 (ごちゃごちゃする)
		iefilepath = System.IO.Path.GetFileName(mydocument)
		
		'ファイル名を抜きだし(ラベルに表示するため)
		Label100.Text = Microsoft.VisualBasic.Left(iefilepath, Len(iefilepath) - 4)
		
	End Sub
	
	''' <summary>
	''' Same as Command11_Click, but for NL5-3.DNL.
	''' </summary>
	Private Sub Command13_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command13.Click
		
		
		Dim mydocument As String
		Dim iefilepath As String
		
		mydocument = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education\NL5-3.DNL"
		
		'放射率・屈折率のデータを書き込む
		Call put_data(mydocument)
		
		'保存パスファイル名作成 (ごちゃごちゃする)
		iefilepath = System.IO.Path.GetFileName(mydocument)
		
		'ファイル名を抜きだし(ラベルに表示するため)
		Label100.Text = Microsoft.VisualBasic.Left(iefilepath, Len(iefilepath) - 4)
		
	End Sub
	
	''' <summary>
	''' Same as Command11_Click, but for NL5-4.DNL.
	''' </summary>
	Private Sub Command14_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command14.Click
		
		
		Dim mydocument As String
		Dim iefilepath As String
		
		mydocument = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education\NL5-4.DNL"
		
		'放射率・屈折率のデータを書き込む
		Call put_data(mydocument)
		
		'保存パスファイル名作成 (ごちゃごちゃする)
		iefilepath = System.IO.Path.GetFileName(mydocument)
		
		'ファイル名を抜きだし(ラベルに表示するため)
		Label100.Text = Microsoft.VisualBasic.Left(iefilepath, Len(iefilepath) - 4)
		
	End Sub
	
	''' <summary>
	''' Same as Command11_Click, but for NL5-5.DNL.
	''' </summary>
	Private Sub Command15_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command15.Click
		
		
		Dim mydocument As String
		Dim iefilepath As String
		
		mydocument = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education\NL5-5.DNL"
		
		'放射率・屈折率のデータを書き込む
		Call put_data(mydocument)
		
		'保存パスファイル名作成 (ごちゃごちゃする)
		iefilepath = System.IO.Path.GetFileName(mydocument)
		
		'ファイル名を抜きだし(ラベルに表示するため)
		Label100.Text = Microsoft.VisualBasic.Left(iefilepath, Len(iefilepath) - 4)
		
	End Sub
	
	''' <summary>
	''' Same as Command11_Click, but for NL5-6.DNL.
	''' </summary>
	Private Sub Command16_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command16.Click
		
		
		Dim mydocument As String
		Dim iefilepath As String
		
		mydocument = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education\NL5-6.DNL"
		
		'放射率・屈折率のデータを書き込む
		Call put_data(mydocument)
		
		'保存パスファイル名作成 (ごちゃごちゃする)
		iefilepath = System.IO.Path.GetFileName(mydocument)
		
		'ファイル名を抜きだし(ラベルに表示するため)
		Label100.Text = Microsoft.VisualBasic.Left(iefilepath, Len(iefilepath) - 4)
		
	End Sub
	
	''' <summary>
	''' Same as Command11_Click, but for NL5-7.DNL.
	''' </summary>
	Private Sub Command17_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command17.Click
		
		
		Dim mydocument As String
		Dim iefilepath As String
		
		mydocument = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education\NL5-7.DNL"
		
		'放射率・屈折率のデータを書き込む
		Call put_data(mydocument)
		
		'保存パスファイル名作成 (ごちゃごちゃする)
		iefilepath = System.IO.Path.GetFileName(mydocument)
		
		'ファイル名を抜きだし(ラベルに表示するため)
		Label100.Text = Microsoft.VisualBasic.Left(iefilepath, Len(iefilepath) - 4)
		
	End Sub
	
	''' <summary>
	''' Same as Command11_Click, but for NL5-8.DNL.
	''' </summary>
	Private Sub Command18_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command18.Click
		
		
		Dim mydocument As String
		Dim iefilepath As String
		mydocument = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education\NL5-8.DNL"
		
		'放射率・屈折率のデータを書き込む
		Call put_data(mydocument)
		
		'保存パスファイル名作成 (ごちゃごちゃする)
		iefilepath = System.IO.Path.GetFileName(mydocument)
		
		'ファイル名を抜きだし(ラベルに表示するため)
		Label100.Text = Microsoft.VisualBasic.Left(iefilepath, Len(iefilepath) - 4)
		
	End Sub
	
	''' <summary>
	''' Same as Command11_Click, but for NL5-9.DNL.
	''' </summary>
	Private Sub Command19_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command19.Click
		
		
		Dim mydocument As String
		Dim iefilepath As String
		
		mydocument = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education\NL5-9.DNL"
		
		'放射率・屈折率のデータを書き込む
		Call put_data(mydocument)
		
		'保存パスファイル名作成 (ごちゃごちゃする)
		iefilepath = System.IO.Path.GetFileName(mydocument)
		
		'ファイル名を抜きだし(ラベルに表示するため)
		Label100.Text = Microsoft.VisualBasic.Left(iefilepath, Len(iefilepath) - 4)
		
	End Sub
	
	''' <summary>
	''' Runs the same load sequence and error handling as Command1_Click, but reads NL5-2.DNL.
	''' </summary>
	Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
		
		On Error Resume Next
		
		Dim Z As String
		Dim mydocument As String
		Dim File_path As String
		
		'エラーをクリア
		Err.Clear()
		
		Dim m, NB2, IDV, mm, NB1, L3 As Short
		Dim msg As String
		Dim XMAX, WLH As Double
		Dim L4 As Short
		Dim Label1, loss, L1, L2, L5, m2, m0a As Short
		Dim CT As String
		Dim MODENAME, CT2 As String
		Dim ALH(), ALF() As Double
		Dim L6 As Short
		Dim Comment As String
		Dim DH() As Double
		Dim Fl As String
		Dim n As Short
		Dim NH(,) As Double
		Dim AX() As Double
		Dim KX() As Double
		Dim FX0 As Double, S4 As Double, imax As Double
		Dim AD() As Double
		Dim KD() As Double
		
		Comment = ""
		MODENAME = ""
		ReDim ALH(40)
		ReDim ALF(40)
		ReDim NH(40, 2)
		ReDim DH(40)
		
		Fl = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education\NL5-2.DNL"
		
		FileOpen(1, Fl, OpenMode.Input)
		Call get_data(Comment, loss, L1, L2, L3, L4, L5, L6, n, IDV, NB1, NB2, WLH, XMAX, FX0, imax, MODENAME, ALH, ALF, NH, DH)
		'エラー処理コード
		If Err.Number <> 0 Then
			FileClose(1)
			Dim ErrorMSG As String
			ErrorMSG = "エラー番号 " & Str(Err.Number) & Err.Source & " でエラーが発生しました。 " & vbCr & Err.Description
			MsgBox(ErrorMSG, , "エラー")
			Exit Sub
		End If
		'UPGRADE_WARNING: オブジェクト msg, NN の既定プロパティが規定値に解決されました。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
		Call hyouji_moji(Comment, loss, L1, L2, L3, L4, L5, L6, n, WLH, MODENAME, XMAX, FX0, imax, IDV, NB1, NB2, ALH, ALF, NH, DH)
		FileClose(1)
		
		Dim iefilepath As String
		
		'保存パスファイル名作成 (ごちゃごちゃする)
		iefilepath = System.IO.Path.GetFileName(Fl)
		
		'ファイル名を抜きだし(ラベルに表示するため)
		Label100.Text = Microsoft.VisualBasic.Left(iefilepath, Len(iefilepath) - 4)
		
	End Sub
	
	''' <summary>
	''' Each click moves the value in Text3 one step through 0, 1, 2, 3 and back to 0, then relabels
	''' Label3. Even values show the Al composition ratio on red, and odd values show the real part
	''' of the refractive index on blue. Text that Val cannot read counts as 0, so the next value is
	''' 1.
	''' </summary>
	Private Sub Command21_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command21.Click
		Dim N1 As Short
		'UPGRADE_WARNING: オブジェクト Text3.Text の既定プロパティが規定値に解決されました。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
		N1 = Val(Text3.Text)
		' For example, " 3" gives (3 + 1) Mod 4 = 0. Str writes the result back with a leading
		' space.
		N1 = (N1 + 1) Mod 4
		'UPGRADE_WARNING: オブジェクト Text3.Text の既定プロパティが規定値に解決されました。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
		Text3.Text = Str(N1)
		If N1 = 0 Then
			' FromOle reads the value as BGR, so 255 is red and &HFF0000 is blue.
			Label3.BackColor = System.Drawing.ColorTranslator.FromOle(255)
			Label3.Text = "Ａｌの組成比"
		End If
		If N1 = 1 Then
			Label3.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF0000)
			Label3.Text = "屈折率(実部)"
		End If
		If N1 = 2 Then
			Label3.BackColor = System.Drawing.ColorTranslator.FromOle(255)
			Label3.Text = "Ａｌの組成比"
		End If
		If N1 = 3 Then
			Label3.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF0000)
			Label3.Text = "屈折率(実部)"
		End If
	End Sub
End Class
