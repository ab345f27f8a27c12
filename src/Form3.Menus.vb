' Manages a results window: palette labels flip the sign of parameters kept in text boxes, and
' menu items copy, print, save, open help or switch to other forms. A plot button stores its
' number in Text2 and draws on Picture1; printing reads Text2 back and redraws that plot on the
' page. Saving and printing both reopen NL5.tmp on file number 1 through get_kekka, so each open
' is closed before the next. Saving overwrites some values read from that file with the current
' palette text boxes before writing them out through put2_kekka. stopflag is set by the interrupt
' item and cleared by every plot button.
Option Strict Off
Option Explicit On

Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports System.Math
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Friend Class Form3
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Shows Text12 as a positive number, or the automatic caption while Text12 is negative.
	''' </summary>
	Public WithEvents Text22 As System.Windows.Forms.TextBox
	Public WithEvents Text20 As System.Windows.Forms.TextBox
	Public WithEvents Text18 As System.Windows.Forms.TextBox
	''' <summary>
	''' Label26, Label25 and Label23 show the states of Text16, Text15 and Text13, which Label7,
	''' Label6 and Label4 flip.
	''' </summary>
	Public WithEvents Label26 As System.Windows.Forms.Label
	Public WithEvents Label25 As System.Windows.Forms.Label
	Public WithEvents Label23 As System.Windows.Forms.Label
	Public WithEvents Label27 As System.Windows.Forms.Label
    
	Private Sub Label27_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label27.Click
        'パレット下の“太い細い切換”のクリック・イベント
        Dim line_haba As Short 'シャドウ・キューブの枠幅の格納変数
        line_haba = Val(Text24.Text) '枠幅を取り出す
        ' Val gives 0 for empty or non-numeric text, which is reset to 1 here and so becomes 2
        ' below.
        If (line_haba < 1 Or line_haba > 2) Then line_haba = 1 '範囲を越えれば
        ' Toggles between the two widths: 1 Mod 2 + 1 = 2, and 2 Mod 2 + 1 = 1.
        line_haba = line_haba Mod 2 + 1 '変更する
        ' Str puts a leading space before positive numbers, such as " 2", and Val reads it back
        ' unchanged.
        Text24.Text = Str(line_haba) '画面にセットする
        If (line_haba = 1) Then Label27.Text = "細い" 'パレットに表示する
        If (line_haba = 2) Then Label27.Text = "太い" 'パレットに表示する
    End Sub
	
	Private Sub Label3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label3.Click
        'パレット下の“負正数値変更”のクリック・イベント
        Dim pcha As Double 'パラメーター文字列を数値に直して入れる
        pcha = Val(Text12.Text) '文字列中の数字部分だけを取り出して代入
        ' Zero stays zero, so a value of 0 shows " 0" in Text22 rather than the automatic caption.
        pcha = pcha * -1 '数値を-1倍する
        Text12.Text = Str(pcha) '新しいパラメーターに書き換える
        If (pcha < 0) Then
            Text22.Text = "(自動) "
        Else
            Text22.Text = Str(Abs(pcha))
        End If
    End Sub
	
	Private Sub Label4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label4.Click
        'パレット下の“無反射切換”のクリック・イベント
        Dim pcha As Short 'パラメーター文字列を数値に直して入れる
        pcha = Val(Text13.Text) '文字列中の数字部分だけを取り出して代入
        ' The value is converted to Short, so a fraction is rounded first. Zero stays zero and
        ' takes the Else caption.
        pcha = pcha * -1 '数値を-1倍する
        Text13.Text = Str(pcha) '新しいパラメーターに書き換える
        If (pcha > 0) Then
            Label23.Text = " 無し  "
        Else
            Label23.Text = "無反射 "
        End If
    End Sub
	
	Private Sub Label6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label6.Click
        'パレット下の“viewモード切換”のクリック・イベント
        Dim pcha As Short 'パラメーター文字列を数値に直して入れる
        pcha = Val(Text15.Text) '文字列中の数字部分だけを取り出して代入
        ' Same sign toggle as Label4; zero shows the joined-line caption.
        pcha = pcha * -1 '数値を-1倍する
        Text15.Text = Str(pcha) '新しいパラメーターに書き換える
        If (pcha > 0) Then
            Label25.Text = "点で表示"
        Else
            Label25.Text = "線で結ぶ"
        End If
    End Sub
	Private Sub Label7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label7.Click
        'パレット下の“F-Rmodeモード切換”のクリック・イベント
        Dim pcha As Short 'パラメーター文字列を数値に直して入れる
        pcha = Val(Text16.Text) '文字列中の数字部分だけを取り出して代入
        ' Same sign toggle; zero shows the all-boundaries caption.
        pcha = pcha * -1 '数値を-1倍する
        Text16.Text = Str(pcha) '新しいパラメーターに書き換える
        If (pcha > 0) Then
            Label26.Text = "両端のみ"
        Else
            Label26.Text = "全層境界"
        End If
    End Sub
	
	Sub NlayCopyPicture_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NlayCopyPicture.Click
        ' Clearing first replaces anything already on the clipboard with the current image of
        ' Picture1.
        My.Computer.Clipboard.Clear()
        My.Computer.Clipboard.SetImage(Picture1.Image)
    End Sub
	
	Sub NlayCopyText_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NlayCopyText.Click
        My.Computer.Clipboard.Clear()
        My.Computer.Clipboard.SetText(Text1.Text)
    End Sub
	''' <summary>
	''' End stops the whole application at once, without returning to Form1 or Form2.
	''' </summary>
	Sub NlayEnd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NlayEnd.Click
        End
    End Sub
	Sub NlayInput_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NlayInput.Click
        endflag = False
        Me.Close()
        Form2.Visible = True
    End Sub
	
	''' <summary>
	''' stopflag stays set until the next plot button clears it before drawing.
	''' </summary>
	Sub NlayInt_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NlayInt.Click
        '中断ボタンです
        stopflag = True
        Dim mypen As New System.Drawing.Pen(Color.Black, 1)
        Dim mybrush As New System.Drawing.SolidBrush(Color.Black)
        mybrush.Color = System.Drawing.ColorTranslator.FromOle(&H8000000F)
        Label1.Text = ""
    End Sub
	
	Sub NlayMenu_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NlayMenu.Click
        endflag = False
        Me.Close()
        Form1.Visible = True
    End Sub
	
	Sub NlayRead_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NlayRead.Click
        Form8.Visible = True
    End Sub
	Sub NlayVer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NlayVer.Click
        Form5.ShowDialog()
    End Sub
	
	Sub NlayWay_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NlayWay.Click
        Dim hwnt As Integer
        Dim Result As Integer
        ' Passed to ShellExecute as the owner window of the help page.
        hwnt = Me.Handle.ToInt32

        ' The help path is built from the current working directory, not from the program's own
        ' folder.
        Result = ShellExecute(hwnt, Nothing, CurDir() & "\NLhlp\gamen3.htm", Nothing, "\", SW_SHOWNORMAL)
    End Sub
	
	Sub NlayWrite_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NlayWrite.Click
        ' Any error in this handler, such as a missing NL5.tmp, jumps to hairimasen.
        On Error GoTo hairimasen 'ファイルがない時にジャンプ
        Dim ALH(40) As Double
        Dim ALF(40) As Double
        Dim Comment As String = ""
        Dim MODENAME As String = ""
        Dim NH(40, 1) As Double
        Dim DH(40) As Double
        Dim NL_file, hozon_file As String
        Dim loss, L1, L2, L3, L4, L5, L6, N, IDV, NB1, NB2, MODE, DMD As Short
        Dim WLH, XMAX, FX0, iMax, KZ, AZ, PP2 As Double
        Dim iK() As Short
        Dim CF(,) As Double
        Dim DT, FILE0 As String
        NL_file = My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\Education\NL5.tmp"
        FileOpen(1, NL_file, OpenMode.Input) 'ファイルを開く
        ' get_kekka reads every result value from the open file number 1, so the file must be
        ' opened just before and closed just after.
        Call get_kekka(Comment, loss, L1, L2, L3, L4, L5, L6, N, IDV, NB1, NB2, WLH, XMAX, FX0, iMax, MODENAME, ALH, ALF, NH, DH, iK, CF, KZ, AZ, MODE, DMD, DT, FILE0, PP2)
        FileClose(1) 'ファイルを閉じる
        Dim hozon_shori As System.Windows.Forms.DialogResult
        hozon_file = ""
        SaveFileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\Education"
        SaveFileDialog1.Filter = "NL Guide File(*.NL5)|*.NL5"
        SaveFileDialog1.CreatePrompt = False
        hozon_shori = SaveFileDialog1.ShowDialog() '上の規定でダイアログを開く
        hozon_file = SaveFileDialog1.FileName '探したファイル名を代入
        ' A blank name or a cancelled dialog skips writing and leaves the handler through label 19.
        If hozon_file = "" Or hozon_shori <> DialogResult.OK Then GoTo 19 'ファイル名が与えられていない時終了
        '結果ファイルに書き込むデータも変わるテキストボックスの中から取り出す
        MODE = Val(Text3.Text)
        XMAX = Val(Text10.Text)
        FX0 = Val(Text11.Text)
        iMax = Val(Text12.Text)
        L4 = Val(Text13.Text)
        IDV = Val(Text14.Text)
        L2 = Val(Text15.Text)
        L5 = Val(Text16.Text)
        ' put2_kekka receives the chosen file name and writes the combined values to it. L6 is
        ' read above but is not passed on here.
        Call put2_kekka(hozon_file, Comment, loss, L1, L2, L3, L4, L5, N, IDV, NB1, NB2, WLH, XMAX, FX0, iMax, MODENAME, ALH, ALF, NH, DH, iK, KZ, AZ, MODE, DMD, DT, FILE0, CF, PP2)
        ' Leaves before the error handler so that a successful save shows no message.
        Exit Sub
' Closes file number 1 in case the error struck while it was open, then reports Err's number,
' source and description.
hairimasen: 
        '開いていなかったらここに飛ぶ
        FileClose(1) 'ファイルを閉じる
        MsgBox(Prompt:="エラー番号 " & Str(Err.Number) & Err.Source & " でエラーが発生しました。 " & vbCr & Err.Description, Title:="エラー")
19:
    End Sub
	Sub PrinterShow_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrinterShow.Click
        Dim pd As New System.Drawing.Printing.PrintDocument
        ' pd_PrintPage draws the page. It never sets HasMorePages, so one page is printed.
        AddHandler pd.PrintPage, AddressOf pd_PrintPage
        Dim dlg As New PrintDialog
        dlg.Document = pd

        If dlg.ShowDialog() = DialogResult.OK Then

            pd.Print()

        End If
    End Sub
	
	''' <summary>
	''' The plot buttons: Command2 Ey (Hx), Command3 Hz (Ez), Command4 NFP, Command5 FFP and Command6
	''' ALL. The button's number goes to Text2, which pd_PrintPage reads to print the same plot.
	''' </summary>
	Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click, Command3.Click, Command4.Click, Command5.Click, Command6.Click
        ' gs draws into Picture1's image; it is disposed and Picture1 refreshed after drawing so
        ' the result appears.
        Dim gs As System.Drawing.Graphics = AutoRepaint(Picture1)
        Dim mypen As New System.Drawing.Pen(Color.Black, 1)
        Dim mybrush As New System.Drawing.SolidBrush(Color.Black)
        Dim Myfont As New Font("MS UI Gothic", 10.5, FontStyle.Regular)
        Dim moji As Single = 1
        stopflag = False
        ' "Command" is seven characters long, so the name "Command5" gives "5". Text2 keeps this
        ' number for pd_PrintPage.
        Text2.Text = Mid(eventSender.Name, 8)
        Select Case Val(Text2.Text)
            Case 2
                Hyouji_Ey(gs, mypen, mybrush, Myfont, moji)
            Case 3
                Hyouji_Hz(gs, mypen, mybrush, Myfont, moji)
            Case 4
                Hyouji_NFP(gs, mypen, mybrush, Myfont, moji)
            Case 5
                Hyouji_FFP(gs, mypen, mybrush, Myfont, moji)
            Case 6
                ' ALL is laid out 1350 wide, so it is drawn at the half scale of the print.
                moji = 1 / 2
                Hyouji_ALL(gs, mypen, mybrush, Myfont, moji)
        End Select
        gs.Dispose()
        Picture1.Refresh()
    End Sub
	
	''' <summary>
	''' Redraws the last plot chosen with a button and adds a table of the layers below it, using
	''' the same drawing routines as the screen.
	''' </summary>
	Private Sub pd_PrintPage(ByVal [sender] As Object, ByVal e As PrintPageEventArgs)
        Dim loss, L1, L2, L3, L4, L5, L6, N, IDV, NB1, NB2, MODE, DMD As Short
        Dim WLH, XMAX, FX0, iMax, KZ, AZ, PP2 As Double
        Dim iK() As Short
        Dim CF(,) As Double
        Dim WL, EQNL, EQNR, EB As Double
        Dim K0 As Double
        Dim AX(), KX(), D(), AL() As Double
        Dim AN(,), nL_saikeisan(,) As Double
        Dim moji As Single
        Dim ixn As Short
        Dim k As Short

        Dim gs As Object = e.Graphics 'グラフィックオブジェクトを取得
        Dim mypen As New System.Drawing.Pen(Color.Black, 1) '枠を描く時の色
        Dim mybrush As New System.Drawing.SolidBrush(Color.Black) '文字の色
        Dim Myfont As New Font("MS UI Gothic", 10.5, FontStyle.Regular)
        Dim Comment As String = ""
        Dim MODENAME As String = ""
        Dim ALH(40), ALF(40) As Double
        Dim NH(40, 1) As Double
        Dim DH(40) As Double
        Dim FILE0 As String = ""
        Dim DT As String = ""
        Dim siyou_keta(12) As Short

        Dim NL_file, Print_file As String

        ' digit.tmp holds twelve whole numbers, each the count of decimal places for one printed
        ' quantity.
        Print_file = My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\Education\digit.tmp"
        FileOpen(1, Print_file, OpenMode.Input) 'ファイルを開く
        For ixn = 1 To 12
            Input(1, siyou_keta(ixn))
        Next
        FileClose(1)

        Dim NLyouki As Short
        ' If no plot button has been used, Text2 gives 0 and Case Else leaves without printing
        ' anything.
        NLyouki = Val(Text2.Text) '何を印刷するか
        ' The copy count comes from PrintDialog1's settings, and every pass draws onto this one
        ' page's Graphics.
        For k = 1 To (PrintDialog1.PrinterSettings.Copies)
            Select Case NLyouki 'NLyoukiはArea1のフレームのオプションボタンに対応している
                Case 2 'Area1からEyだったら
                    moji = 1
                    Hyouji_Ey(gs, mypen, mybrush, Myfont, moji)
                Case 3 'Area1からHzだったら
                    moji = 1
                    Hyouji_Hz(gs, mypen, mybrush, Myfont, moji)
                Case 4 'Area1からNFFだったら
                    moji = 1
                    Hyouji_NFP(gs, mypen, mybrush, Myfont, moji)  'NFパターンを表示 
                Case 5 'Area1からFFPだったら
                    moji = 1
                    Hyouji_FFP(gs, mypen, mybrush, Myfont, moji) 'FFパターンを表示
                Case 6 'Area1からALLだったら
                    moji = 1 / 2
                    Hyouji_ALL(gs, mypen, mybrush, Myfont, moji)
                Case Else
                    Exit Sub
            End Select

            ' The file is reread on each pass, and get_kekka fills N, L1, CF and the other values
            ' used below.
            NL_file = My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\Education\NL5.tmp"
            FileOpen(1, NL_file, OpenMode.Input) 'ファイルを開く
            Call get_kekka(Comment, loss, L1, L2, L3, L4, L5, L6, N, _
IDV, NB1, NB2, WLH, XMAX, FX0, _
iMax, MODENAME, ALH, ALF, NH, DH, iK, CF, _
KZ, AZ, MODE, DMD, DT, FILE0, PP2)
            FileClose(1)
            ' The arrays are sized from the layer count N just read, and the rows use indexes 1
            ' to N.
            ReDim AX(N), KX(N), D(N), AN(N, 1), AL(N), nL_saikeisan(N, 1)
            ' data_conv derives the wavelength WL, the thicknesses D, the indexes AN and AL from
            ' the values read.
            Call data_conv(loss, L1, L4, N, _
WL, WLH, XMAX, _
MODENAME, AL, ALH, ALF, AN, NH, _
D, DH, nL_saikeisan, EQNL, EQNR, EB)

            ' WL is printed ×1,000,000 as μm, so it is in metres. For example, 1.55e-6 gives
            ' K0 ≈ 4.05e6 per metre, and the printed effective index is KZ / K0.
            K0 = 2 * PI / WL
            ' Kari_keisuu fills AX and KX for each layer from AN, K0 and the propagation constant
            ' KZ.
            Call Kari_keisuu(N, AN, K0, AX, KX, AZ, KZ)

            Dim shotai(12) As String
            ' Each count from 0 to 7 becomes a pattern with that many decimals. For example, 3
            ' gives "0.000" and prints 1.23456 as 1.235. Any other count leaves that entry unset;
            ' entries 2, 5 and 9 are not used on this page.
            For ixn = 1 To 12
                If siyou_keta(ixn) = 0 Then shotai(ixn) = "0"
                If siyou_keta(ixn) = 1 Then shotai(ixn) = "0.0"
                If siyou_keta(ixn) = 2 Then shotai(ixn) = "0.00"
                If siyou_keta(ixn) = 3 Then shotai(ixn) = "0.000"
                If siyou_keta(ixn) = 4 Then shotai(ixn) = "0.0000"
                If siyou_keta(ixn) = 5 Then shotai(ixn) = "0.00000"
                If siyou_keta(ixn) = 6 Then shotai(ixn) = "0.000000"
                If siyou_keta(ixn) = 7 Then shotai(ixn) = "0.0000000"
            Next

            ' The header sits at y = 1000 × moji, so it is at 500 for ALL, below a plot drawn at
            ' half scale.
            gs.DrawString(MODENAME + Text3.Text + "モード" + "   " + "波長" + VB6.Format(WL * 1000000, shotai(1)) + "μm" + "   " + "κz=" + VB6.Format(KZ, shotai(3)) + "（等価屈折率=" + VB6.Format(KZ / K0, shotai(4)) + "）", Myfont, mybrush, 10 * moji, 1000 * moji)
            ' Odd L1 prints only the rows below. Even L1 prints rows with an AL column and
            ' leaves the copies loop after one pass.
            If L1 Mod 2 = 1 Then
            Else
                ' Row i is placed at (1000 + 30 × i) × moji; layer 3 is at 1090, or 545 for ALL.
                ' The outer layers 1 and N print no thickness.
                For ixn = 1 To N
                    If ixn = 1 Or ixn = N Then
                        gs.DrawString("第" + VB6.Format(ixn, "00") + " 層             ", Myfont, mybrush, 10 * moji, (1000 + ixn * 30) * moji)
                    Else
                        gs.DrawString("第" + VB6.Format(ixn, "00") + " 層  D=" + VB6.Format(D(ixn) * 1000000, shotai(6)) + "μm", Myfont, mybrush, 10 * moji, (1000 + ixn * 30) * moji)
                    End If
                    ' γx prints as a complex number: FNsgn supplies the sign of KX and its
                    ' magnitude follows "j".
                    gs.DrawString(" AL=" + VB6.Format(AL(ixn), shotai(7)) + " n=" + VB6.Format(AN(ixn, 0), shotai(8)) + " γx=" + VB6.Format(AX(ixn), shotai(10)) + FNsgn(KX(ixn)) + "j" + VB6.Format(Abs(KX(ixn)), shotai(11)) + " 閉込=" + VB6.Format(CF(ixn, 0), shotai(12)), Myfont, mybrush, 300 * moji, (1000 + ixn * 30) * moji)
                Next
                Exit For
            End If

            ' Same rows without the AL column; this branch is reached only for odd L1 and repeats
            ' once per copy.
            For ixn = 1 To N
                If ixn = 1 Or ixn = N Then
                    gs.DrawString("第" + VB6.Format(ixn, "00") + " 層             ", Myfont, mybrush, 10 * moji, (1000 + ixn * 30) * moji)
                Else
                    gs.DrawString("第" + VB6.Format(ixn, "00") + " 層  D=" + VB6.Format(D(ixn) * 1000000, shotai(6)) + "μm", Myfont, mybrush, 10 * moji, (1000 + ixn * 30) * moji)
                End If
                gs.DrawString(" n=" + VB6.Format(AN(ixn, 0), shotai(8)) + "  γx=" + VB6.Format(AX(ixn), shotai(10)) + FNsgn(KX(ixn)) + "j" + VB6.Format(Abs(KX(ixn)), shotai(11)) + "  閉込=" + VB6.Format(CF(ixn, 0), shotai(12)), Myfont, mybrush, 300 * moji, (1000 + ixn * 30) * moji)
            Next
        Next
        mypen.Dispose() : mybrush.Dispose() : Myfont.Dispose()
    End Sub
	''' <summary>
	''' Double-clicking the text area opens Form7.
	''' </summary>
	Private Sub Text1_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.DoubleClick
        Form7.Visible = True
    End Sub
	
	Private Sub Text14_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Text14.MouseDown
        ' Selecting everything on a click lets typing replace the whole value.
        Text14.SelectAll()
    End Sub
	
	Private Sub Text14_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text14.TextChanged
        'パレットの入力ボックスに入った数値チェック機能
        If (Val(Text14.Text) > 10 Or Val(Text14.Text) < 1) Then Text14.Text = "7" '範囲を越えれば
    End Sub
	
	Private Sub Text18_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Text18.MouseDown
        Text18.SelectAll()
    End Sub
	
	Private Sub Text18_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text18.TextChanged
        'パレットの入力ボックスに入った数値チェック機能
        If (Val(Text18.Text) > 10000 Or Val(Text18.Text) < 1) Then Text18.Text = "10" '範囲を越えれば
    End Sub
	
	Private Sub Text20_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Text20.MouseDown
        Text20.SelectAll()
    End Sub
	
	Private Sub Text20_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text20.TextChanged
        ' Text20 holds micrometres and Text10 holds metres, the XMAX that NlayWrite saves. For
        ' example, 1.55 puts " 1.55E-06" in Text10. Zero leaves Text10 unchanged, and a negative
        ' value becomes 1, which then sets Text10 to 1E-06.
        If (Val(Text20.Text) < 0) Then Text20.Text = "1"
        If (Val(Text20.Text) > 0) Then Text10.Text = Str(Val(Text20.Text) / 1000000)
    End Sub
End Class
