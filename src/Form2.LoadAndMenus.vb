' Loads a slab data file into the form at startup and lets the user flip, clamp and save its
' settings. On load it reads Documents\Education\NL5-0.DNL on file number 1 through get_data and
' shows the values with hyouji_moji; NlayRead_Click does the same for a file the user picks, and
' NlayWrite_Click hands a chosen path to put_data. Most label clicks toggle a setting by negating
' the signed number held in a paired text box and then relabelling. TextChanged handlers clamp
' typed values and copy some of them back into those signed boxes. The shared endflag decides
' whether closing the form ends the program or returns to Form1.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class Form2
	Inherits System.Windows.Forms.Form

	'--要素 : 誘電体スラブ１
	'
	'(1) フォームのロード
	'------------------------------------------------------------------------------
	Private Sub Form2_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' endflag starts True so that closing this window ends the whole application; only
		' NlayMenu_Click clears it before closing.
		endflag = True
		' フォームの表示位置を指定する
		Me.SetBounds(VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width) - VB6.PixelsToTwipsX(Me.Width)) / 2), VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) - VB6.PixelsToTwipsY(Me.Height)) / 2), 0, 0, Windows.Forms.BoundsSpecified.X Or Windows.Forms.BoundsSpecified.Y)
		' From here on a failure does not stop the load, so the form still opens and later
		' statements still run if NL5-0.DNL is missing or unreadable.
		On Error Resume Next
		Err.Clear()

		Dim red, blue As Integer
		Dim FX0, imax As Double
		Dim WLH, XMAX As Double
		Dim ALH(40) As Double
		Dim err_message As String
		Dim Comment, path As String
		Dim ALF(40) As Double
		Dim MODENAME As String
		Dim loss, L1, L2, L3, L4, L5, L6, n, IDV, NB1, NB2 As Short
		Dim NH(40, 1) As Double
		Dim DH(40) As Double

		If Err.Number <> 0 Then
			err_message = "エラー番号 " & Str(Err.Number) & Err.Source & " でエラーが発生しました。 " & Chr(13) & Err.Description
			MsgBox(err_message, MsgBoxStyle.OKOnly, "エラー")
		End If
		'======色の設定=====
		'赤
		red = &H8000000F
		'青
		blue = &H8000000F
		'背景色
		color_change(red, blue)
		'==========
		'--ファイル読み込み
		Comment = ""
		' Both strings start empty so that get_data and hyouji_moji receive initialised strings,
		' not Nothing.
		MODENAME = ""
		'私の文書の位置
		path = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education\" & "NL5-0.DNL"
		' File number 1 stays open through get_data and hyouji_moji and is closed only after
		' display; NlayRead_Click and NlayWrite_Click use the same number.
		FileOpen(1, path, OpenMode.Input)
		' The same twenty-one locals are then passed in the same order to hyouji_moji, so the two
		' calls must stay in step if a field is added.
		get_data(Comment, loss, L1, L2, L3, L4, L5, L6, n, IDV, NB1, NB2, WLH, XMAX, FX0, imax, MODENAME, ALH, ALF, NH, DH)
		'代表モード設定
		If (L2 = 0 And L3 = 0 And L4 = 0 And L5 = 0) Then
			' With no mode flag set, L1 is forced to 1 before display.
			L1 = 1
		End If
		'--文字の表示
		hyouji_moji(Comment, loss, L1, L2, L3, L4, L5, L6, n, WLH, MODENAME, XMAX, FX0, imax, IDV, NB1, NB2, ALH, ALF, NH, DH)
		FileClose(1)
	End Sub
	'(2) クローズ
	'------------------------------------------------------------------------------
	Private Sub Form2_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		' End stops the whole process, not just this form; NlayMenu_Click sets endflag to False
		' first so that closing returns to Form1 instead.
		If (endflag = True) Then
			End
		End If
	End Sub
	'(2) ラベルクリック:基本高次変更
	'------------------------------------------------------------------------------
	Private Sub Label10_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label10.Click
		Dim GK As Short
		'-
		GK = CShort(Val(Text7.Text))
		GK = GK * (-1)
		Text7.Text = Str(GK)
		If GK > 0 Then
			Label28.BackColor = System.Drawing.ColorTranslator.FromOle(&H808000)
			Label28.Text = "基本ﾓｰド"
		Else
			Label28.BackColor = System.Drawing.ColorTranslator.FromOle(&H80)
			Label28.Text = "高次ﾓｰド"
		End If
	End Sub
	'-------------------------------------------------------------------------
	Private Sub Label12_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label12.Click
		Dim GI As Double
		'-
		GI = Val(Text10.Text)
		GI = GI * (-1)
		Text10.Text = Str(GI)
		If GI < 0 Then
			Text30.Text = "(自動) "
		Else
			Text30.Text = Str(Math.Abs(GI) * 1000000.0#)
		End If
	End Sub
	Private Sub Label13_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label13.Click
		Dim GR As Double
		'-
		GR = Val(Text11.Text)
		GR = GR * (-1)
		Text11.Text = Str(GR)
		If GR < 0 Then
			Text31.Text = "(自動) "
		Else
			Text31.Text = Str(Math.Abs(GR))
		End If
	End Sub
	Private Sub Label14_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label14.Click
		Dim GZ As Double
		'-
		GZ = Val(Text12.Text)
		GZ = GZ * (-1)
		Text12.Text = Str(GZ)
		If GZ < 0 Then
			Text32.Text = "(自動) "
		Else
			Text32.Text = Str(Math.Abs(GZ))
		End If
	End Sub
	Private Sub Label15_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label15.Click
		Dim GK As Short
		'-
		GK = CShort(Val(Text13.Text))
		GK = GK * (-1)
		Text13.Text = Str(GK)
		If GK > 0 Then
			Label33.Text = " 無し  "
		Else
			Label33.Text = "無反射 "
		End If
	End Sub
	Private Sub Label17_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label17.Click
		Dim GH As Short
		'-
		GH = CShort(Val(Text15.Text))
		GH = GH * (-1)
		Text15.Text = Str(GH)
		If GH > 0 Then
			Label35.Text = "点で表示"
		Else
			Label35.Text = "線で結ぶ"
		End If
	End Sub
	Private Sub Label19_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Dim GH As Short
		'-
		GH = CShort(Val(Text15.Text))
		GH = GH * (-1)
		Text15.Text = Str(GH)
		If GH > 0 Then
			Label35.Text = "点で表示"
		Else
			Label35.Text = "線で結ぶ"
		End If
	End Sub
	Private Sub Label20_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label20.Click
		Dim GZ As Short
		'-
		GZ = CShort(Val(Text16.Text))
		GZ = GZ * (-1)
		Text16.Text = Str(GZ)
		If GZ > 0 Then
			Label36.Text = "両端のみ"
		Else
			Label36.Text = "全層境界"
		End If
	End Sub
	'(3) 屈折率の表示・パラメータ変更
	'-------------------------------------------------------------------------------
	Private Sub Label24_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label24.Click
		Dim KC As Short
		'--
		KC = CShort(Val(Text3.Text))
		' Adding 3 mod 4 steps KC downward, 0→3→2→1→0; a negative entry such as -1 gives 2 Mod 4 =
		' 2, and 5 gives 0. Even values show the Al composition label on red (&HFF) and odd values
		' show the real refractive index on blue (&HFF0000).
		KC = (KC + 3) Mod 4
		Text3.Text = Str(KC)
		If KC = 0 Then
			Label3.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
			Label3.Text = "Ａｌの組成比"
		End If
		If KC = 1 Then
			Label3.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF0000)
			Label3.Text = "屈折率(実部)"
		End If
		If KC = 2 Then
			Label3.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
			Label3.Text = "Ａｌの組成比"
		End If
		If KC = 3 Then
			Label3.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF0000)
			Label3.Text = "屈折率(実部)"
		End If
	End Sub
	Private Sub Label28_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label28.Click
		Dim GK As Short
		'-
		GK = CShort(Val(Text7.Text))
		GK = GK * (-1)
		Text7.Text = Str(GK)
		If GK > 0 Then
			Label28.BackColor = System.Drawing.ColorTranslator.FromOle(&H808000)
			Label28.Text = "基本ﾓｰド"
		Else
			Label28.BackColor = System.Drawing.ColorTranslator.FromOle(&H80)
			Label28.Text = "高次ﾓｰド"
		End If
	End Sub
	Private Sub Label33_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label33.Click
		Dim GK As Short
		'-
		GK = CShort(Val(Text13.Text))
		GK = GK * (-1)
		Text13.Text = Str(GK)
		If GK > 0 Then
			Label33.Text = " 無し  "
		Else
			Label33.Text = "無反射 "
		End If
	End Sub
	Private Sub Label35_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label35.Click
		Dim GH As Short
		'-
		GH = CShort(Val(Text15.Text))
		GH = GH * (-1)
		Text15.Text = Str(GH)
		If GH > 0 Then
			Label35.Text = "点で表示"
		Else
			Label35.Text = "線で結ぶ"
		End If
	End Sub
	Private Sub Label36_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label36.Click
		Dim GZ As Short
		'-
		GZ = CShort(Val(Text16.Text))
		GZ = GZ * (-1)
		Text16.Text = Str(GZ)
		If GZ > 0 Then
			Label36.Text = "両端のみ"
		Else
			Label36.Text = "全層境界"
		End If
	End Sub
	'(5) モード表示変更
	'-------------------------------------------------------------------------------
	Private Sub Label6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label6.Click
		' Any text other than "TM", including empty, becomes "TM", so Text6 always ends as TE or
		' TM, and Label6 shows its full-width form; Label9_Click does the same.
		If Text6.Text = "TM" Then
			Text6.Text = "TE"
		Else
			Text6.Text = "TM"
		End If
		If Text6.Text = "TE" Then
			Label6.Text = "ＴＥ"
		Else
			Label6.Text = "ＴＭ"
		End If
	End Sub
	Private Sub Label9_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label9.Click
		If Text6.Text = "TM" Then
			Text6.Text = "TE"
		Else
			Text6.Text = "TM"
		End If
		If Text6.Text = "TE" Then
			Label6.Text = "ＴＥ"
		Else
			Label6.Text = "ＴＭ"
		End If
	End Sub
	'(6) メニュー処理
	'--------------------------------------------------------------------------------
	Public Sub NlayEnd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NlayEnd.Click
		End
	End Sub
	Public Sub NlayInt_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NlayInt.Click
		stopflag = True
		Dim Brush As System.Drawing.SolidBrush
		Dim Pen As System.Drawing.Pen
		Dim CID As System.Drawing.Graphics
		'--
		CID = Picture2.CreateGraphics()
		Pen = New System.Drawing.Pen(System.Drawing.Color.Black, 1)
		Brush = New System.Drawing.SolidBrush(System.Drawing.Color.Black)
		' &H8000000F is the same value given to color_change during load. The 10000×100 rectangle
		' covers the top band of Picture2 across any width, and Label1 is cleared with it.
		Brush.Color = System.Drawing.ColorTranslator.FromOle(&H8000000F)
		CID.FillRectangle(Brush, 0, 0, 10000, 100)
		Label1.Text = ""
		' The Graphics, pen and brush are GDI resources and are released on each click.
		CID.Dispose() : Pen.Dispose() : Brush.Dispose()
	End Sub
	Public Sub NlayMenu_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NlayMenu.Click
		' endflag must be False before Close, or FormClosed would call End and Form1 could never
		' be shown.
		endflag = False
		Me.Close()
		Form1.Visible = True
	End Sub
	Public Sub NlayRead_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NlayRead.Click
		' Errors from the dialog, FileOpen or get_data do not stop the routine; they are caught by
		' the Err check after get_data.
		On Error Resume Next
		Err.Clear()

		Dim Comment, MODENAME As String
		Dim err_message As String
		Dim ALH(40) As Double
		Dim ALF(40) As Double
		Dim path As String
		Dim ansOK As DialogResult
		Dim FX0, imax, WLH, XMAX As Double
		Dim loss, L1, L2, L3, L4, L5, L6, n, IDV, NB1, NB2 As Short
		Dim NH(40, 2) As Double
		Dim DH(40) As Double
		Comment = ""
		MODENAME = ""
		'--ファイル読込み
		OpenFileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education"
		' FileName is cleared first so that a cancelled dialog leaves path empty and the routine
		' exits without touching the file.
		OpenFileDialog1.FileName = ""
		OpenFileDialog1.Filter = "NL Guide File(*.DNL)|*.DNL"
		ansOK = OpenFileDialog1.ShowDialog
		path = OpenFileDialog1.FileName
		If path = "" Then
			Exit Sub
		End If
		FileOpen(1, path, OpenMode.Input)
		get_data(Comment, loss, L1, L2, L3, L4, L5, L6, n, IDV, NB1, NB2, WLH, XMAX, FX0, imax, MODENAME, ALH, ALF, NH, DH)
		' A file that fails to open or read is reported, and the screen keeps its values.
		If Err.Number <> 0 Then
			FileClose(1)
			err_message = "エラー番号 " & Str(Err.Number) & Err.Source & " でエラーが発生しました。 " & Chr(13) & Err.Description
			MsgBox(err_message, MsgBoxStyle.OKOnly, "エラー")
			Exit Sub
		End If
		'--文字の表示
		hyouji_moji(Comment, loss, L1, L2, L3, L4, L5, L6, n, WLH, MODENAME, XMAX, FX0, imax, IDV, NB1, NB2, ALH, ALF, NH, DH)
		' File 1 is closed only after display, matching the order used in Form2_Load.
		FileClose(1)
		' ファイル名をタイトルとする
		Dim filename1 As String
		filename1 = System.IO.Path.GetFileName(path)
		' The title is the file name without its last four characters, so "slab.DNL" becomes
		' "slab".
		Label100.Text = VB.Left(filename1, Len(filename1) - 4)
	End Sub
	Public Sub NlayVer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NlayVer.Click
		Form5.ShowDialog()
	End Sub
	Public Sub NlayWay_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NlayWay.Click
		Dim ret As Integer
		' The help page is found relative to the current directory, CurDir, not the program's
		' folder, so it depends on where the process was started.
		ret = ShellExecute(Me.Handle.ToInt32, vbNullString, CurDir() & "\NLhlp\gamen2.htm", vbNullString, "\", SW_SHOWNORMAL)
	End Sub
	Public Sub NlayWrite_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NlayWrite.Click
		' Any error in this routine jumps to FileError, which sits mid-routine.
		On Error GoTo FileError
		'--
		Dim path As String
		Dim ansOK As DialogResult
		path = ""
		SaveFileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education"
		SaveFileDialog1.Filter = "NL Guide File(*.DNL)|*.DNL"
		SaveFileDialog1.CreatePrompt = False
		ansOK = SaveFileDialog1.ShowDialog
		path = SaveFileDialog1.FileName
		' Cancelling returns something other than OK, and no file is written.
		If path = "" Or ansOK <> DialogResult.OK Then
			Exit Sub
		End If
		' This jump skips over the FileError block, which is reached only through On Error.
		GoTo Write_go
FileError:
		FileClose(1)
		' Any error in this routine, including one raised inside put_data, closes file number 1
		' and is reported; the title is left as it was.
		MsgBox("エラー番号 " & Str(Err.Number) & Err.Source & " でエラーが発生しました。 " & Chr(13) & Err.Description, MsgBoxStyle.OKOnly, "エラー")
		Exit Sub
Write_go:
		put_data(path)
		' ファイル名をタイトルとする
		Dim filename1 As String
		filename1 = System.IO.Path.GetFileName(path)
		Label100.Text = VB.Left(filename1, Len(filename1) - 4)
	End Sub
	'(7) テキストボックスチェンジ
	'------------------------------------------------------------------------------
	Private Sub Text14_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text14.TextChanged
		' Only 1 to 10 is kept; anything else, including empty text (Val gives 0), becomes "7".
		' Setting Text here raises TextChanged again, but "7" passes the check, so the handler
		' does not loop.
		If ((Val(Text14.Text) > 10) Or (Val(Text14.Text) < 1)) Then
			Text14.Text = "7"
		End If
	End Sub
	Private Sub Text14_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Text14.MouseDown
		Text14.SelectAll()
	End Sub
	Private Sub Text18_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text18.TextChanged
		' Only 1 to 10000 is kept; anything else, including empty text, becomes "10".
		If ((Val(Text18.Text) > 10000) Or (Val(Text18.Text) < 1)) Then
			Text18.Text = "10"
		End If
	End Sub
	Private Sub Text18_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Text18.MouseDown
		Text18.SelectAll()
	End Sub

	Private Sub Text30_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text30.TextChanged
		' Negatives become "1". A positive value is stored in Text10 divided by 1e6, so 5 gives
		' 0.000005; zero or "(自動) " leaves Text10 alone, which keeps its negative automatic flag.
		If Val(Text30.Text) < 0 Then
			Text30.Text = "1"
		End If
		If Val(Text30.Text) > 0 Then
			Text10.Text = Str(Val(Text30.Text) / 1000000.0#)
		End If
	End Sub
	Private Sub Text30_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Text30.MouseDown
		Text30.SelectAll()
	End Sub

	Private Sub Text31_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text31.TextChanged
		' Values outside 0–1 become "0.1"; a positive value is copied to Text11 as typed, and zero
		' or "(自動) " leaves Text11's automatic flag alone.
		If (Val(Text31.Text) < 0) Or (Val(Text31.Text) > 1) Then
			Text31.Text = "0.1"
		End If
		If Val(Text31.Text) > 0 Then
			Text11.Text = Text31.Text
		End If
	End Sub
	Private Sub Text31_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Text31.MouseDown
		Text31.SelectAll()
	End Sub
	Private Sub Text32_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text32.TextChanged
		' Values outside 0–90 become "90"; a positive value is copied to Text12 as typed.
		If (Val(Text32.Text) > 90) Or (Val(Text32.Text) < 0) Then
			Text32.Text = "90"
		End If
		If Val(Text32.Text) > 0 Then
			Text12.Text = Text32.Text
		End If
	End Sub
	Private Sub Text32_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Text32.MouseDown
		Text32.SelectAll()
	End Sub
	Private Sub Text4_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text4.TextChanged
		' Only 1 to 40 is kept; anything else, including empty text, falls back to "3".
		If Val(Text4.Text) < 1 Or Val(Text4.Text) > 40 Then
			Text4.Text = "3"
		End If
	End Sub
	Private Sub Text4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Text4.MouseDown
		Text4.SelectAll()
	End Sub
	Private Sub Text41_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Text41.MouseDown
		' Text41 is a control array indexed 0 to 39; a click on any element selects the text in
		' all 40.
		Dim I As Short
		For I = 1 To 40
			Text41(I - 1).SelectAll()
		Next I
	End Sub
	Private Sub Text43_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Text43.MouseDown
		Dim I As Short
		For I = 1 To 40
			Text43(I - 1).SelectAll()
		Next I
	End Sub
	Private Sub Text5_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Text5.MouseDown
		Text5.SelectAll()
	End Sub
End Class
