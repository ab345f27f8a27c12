' Handles the buttons of a settings form for a layered-structure calculation. Most toggle buttons
' negate the number in one text box, and the sign of the result picks the wording of a companion
' label or text box. The load buttons each open one fixed DNL file from the Education folder under
' My Documents as file number 1, call get_data to fill local arrays and scalars, pass them to
' hyouji_moji for display, then show the file name. Command31 reads NL5-0.DNL the same way, sizes
' the working arrays, and orders refractive-index candidates with NR_junban. It then walks the
' gaps between them with Loss_NASHI or Loss_ARI until one reports a solution, stopflag is set, or
' the gaps run out.
Option Strict Off
Option Explicit On
Partial Friend Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Text30 to Text32 receive the values derived by Command25 to Command27 from Text10 to Text12.
    ''' </summary>
    Public WithEvents Text32 As System.Windows.Forms.TextBox
    Public WithEvents Text31 As System.Windows.Forms.TextBox
    Public WithEvents Text30 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Each label shows in words the state chosen by one toggle: Label6 by Command22, Label28 by
    ''' Command23, Label33 by Command28, Label35 by Command29 and Label36 by Command30.
    ''' </summary>
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label36 As System.Windows.Forms.Label
    Public WithEvents Label35 As System.Windows.Forms.Label
    Public WithEvents Label33 As System.Windows.Forms.Label
    Public WithEvents Label28 As System.Windows.Forms.Label
    Public WithEvents Label22 As System.Windows.Forms.Label

    ''' <summary>
    ''' Any text other than "TM", including an empty box, becomes "TM", so two clicks always return
    ''' to a known pair of states.
    ''' </summary>
    Private Sub Command22_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command22.Click
        If Text6.Text = "TM" Then
            Text6.Text = "TE"
        Else
            Text6.Text = "TM"
        End If
        ' Label6 is rebuilt from the new Text6 value rather than from the old one, so the two
        ' controls cannot drift apart.
        If Text6.Text = "TE" Then
            Label6.Text = "ＴＥ"
        Else
            Label6.Text = "ＴＭ"
        End If
    End Sub
    Private Sub Command23_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command23.Click
        ' Under Option Strict Off the Double from Val is converted to Short, so "2.6" becomes 3,
        ' and a value outside the Short range raises an overflow error.
        Dim Yousosuu, Sign As Short
        Yousosuu = Val(Text7.Text)
        Sign = -1
        ' A zero stays zero and takes the Else branch, so 0 is labelled the same as a negative
        ' number; "1" becomes -1 and shows 高次ﾓｰド.
        Yousosuu = Sign * Yousosuu
        Text7.Text = Str(Yousosuu)
        If Yousosuu > 0 Then
            Label28.BackColor = ColorTranslator.FromOle(&H808000)
            Label28.Text = "基本ﾓｰド"
        Else
            Label28.BackColor = ColorTranslator.FromOle(&H80&)
            Label28.Text = "高次ﾓｰド"
        End If
    End Sub
    ''' <summary>
    ''' Double is used here, so fractions survive the negation, unlike the Short toggles.
    ''' </summary>
    Private Sub Command25_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command25.Click
        Dim Sign, Yousosuu As Double
        Yousosuu = Val(Text10.Text)
        Sign = -1
        Yousosuu = Sign * Yousosuu
        Text10.Text = (Str(Yousosuu))
        ' A negative result means the value is chosen automatically. Otherwise the magnitude is
        ' scaled by 1000000, so Text10 "-0.5" becomes 0.5 and Text30 shows " 500000".
        If Yousosuu < 0 Then
            Text30.Text = "(自動) "
        Else
            Text30.Text = Str(Math.Abs(Yousosuu) * 1000000)
        End If
    End Sub
    ''' <summary>
    ''' Works like Command25 but copies the magnitude into Text31 without scaling; zero shows " 0"
    ''' because only strictly negative values mean automatic.
    ''' </summary>
    Private Sub Command26_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command26.Click
        Dim Sign, Yousosuu As Double
        Yousosuu = Val(Text11.Text)
        Sign = -1
        Yousosuu = Sign * Yousosuu
        Text11.Text = (Str(Yousosuu))
        If Yousosuu < 0 Then
            Text31.Text = "(自動) "
        Else
            Text31.Text = Str(Math.Abs(Yousosuu))
        End If
    End Sub
    ''' <summary>
    ''' Same rule as Command26, reading Text12 and writing Text32.
    ''' </summary>
    Private Sub Command27_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command27.Click
        Dim Sign, Yousosuu As Double
        Yousosuu = Val(Text12.Text)
        Sign = -1
        Yousosuu = Sign * Yousosuu
        Text12.Text = (Str(Yousosuu))
        If Yousosuu < 0 Then
            Text32.Text = "(自動) "
        Else
            Text32.Text = Str(Math.Abs(Yousosuu))
        End If
    End Sub
    ''' <summary>
    ''' Same Short negation as Command23; zero and negative results both give 無反射.
    ''' </summary>
    Private Sub Command28_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command28.Click
        Dim Yousosuu, Sign As Short
        Yousosuu = Val(Text13.Text)
        Sign = -1
        Yousosuu = Sign * Yousosuu
        Text13.Text = Str(Yousosuu)
        If Yousosuu > 0 Then
            Label33.Text = " 無し  "
        Else
            Label33.Text = "無反射 "
        End If
    End Sub
    ''' <summary>
    ''' Same Short negation; a positive result selects point display, and zero or negative selects
    ''' joined lines.
    ''' </summary>
    Private Sub Command29_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command29.Click
        Dim Yousosuu, Sign As Short
        Yousosuu = Val(Text15.Text)
        Sign = -1
        Yousosuu = Sign * Yousosuu
        Text15.Text = Str(Yousosuu)
        If Yousosuu > 0 Then
            Label35.Text = "点で表示"
        Else
            Label35.Text = "線で結ぶ"
        End If
    End Sub
    ''' <summary>
    ''' Loads NL5-3.DNL; Command4 to Command9 repeat these steps for NL5-4 to NL5-9.
    ''' </summary>
    Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
        'Integer型は-2147483648～2147483647です。
        'Long型は-9223372036854775808～9223372036854775807
        On Error Resume Next
        Err.Clear()
        Dim Filename_to_read, Filename_full As String
        Dim Comment As String = "", MODENAME As String = ""
        Dim ALH(40), ALF(40) As Double
        Dim NH(40, 2) As Double
        Dim DH(40) As Double
        Dim L4 As Short
        Dim L6 As Short, L5 As Short
        Dim n As Short, IDV As Short
        Dim loss, L1, L2, L3 As Short
        Dim WLH, FX0 As Double
        Dim XMAX, imax As Double
        Dim NB1, NB2 As Short
        ' Under On Error Resume Next a missing or short file is reported after the read, and the
        ' screen and Label100 keep what they showed.
        Filename_full = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education\NL5-3.DNL"
        ' get_data is called while file number 1 is open, and the same number is closed on both
        ' the error path and the normal path.
        FileOpen(1, Filename_full, OpenMode.Input)
        Call get_data(Comment, loss, L1, L2, L3, L4, L5, L6, n, IDV, NB1, NB2, WLH, XMAX, FX0, imax, MODENAME, ALH, ALF, NH, DH)
        ' Because of Resume Next, this single check also catches a failed FileOpen, since get_data
        ' then runs with no open file. Errors raised after this line are passed over without a
        ' message.
        If Err.Number <> 0 Then FileClose(1) : MsgBox(Prompt:="エラー番号 " & Str(Err.Number) & Err.Source & " でエラーが発生しました。 " & vbCr & Err.Description, Title:="エラー") : Exit Sub
        ' hyouji_moji runs before FileClose, so file number 1 is still open while it runs.
        Call hyouji_moji(Comment, loss, L1, L2, L3, L4, L5, L6, n, WLH, MODENAME, XMAX, FX0, imax, IDV, NB1, NB2, ALH, ALF, NH, DH)
        FileClose(1)
        Filename_to_read = System.IO.Path.GetFileName(Filename_full)
        ' Dropping the last four characters removes the extension, so "NL5-3.DNL" shows as
        ' "NL5-3"; this relies on the fixed name having a three-letter extension.
        Me.Label100.Text = Strings.Left(Filename_to_read, Len(Filename_to_read) - 4)
    End Sub
    Private Sub Command30_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command30.Click
        Dim Yousosuu, Sign As Short
        Yousosuu = Val(Text16.Text)
        Sign = -1
        Yousosuu = Sign * Yousosuu
        Text16.Text = Str(Yousosuu)
        If Yousosuu > 0 Then
            Label36.Text = "両端のみ"
        Else
            Label36.Text = "全層境界"
        End If
    End Sub
    ''' <summary>
    ''' Runs the whole mode search inside the click handler. DoEvents after each gap keeps the
    ''' window responsive and lets stopflag end the search early.
    ''' </summary>
    Private Sub Command31_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command31.Click
        Dim Comment, MODENAME, DT, KAi As String
        Dim card_type_moji() As String
        Dim backcol, forcol As Integer
        Dim i, L6, LL, N, DMD As Short
        Dim i3, loss, Pos1, PosN As Short
        Dim LLmax, L, LL1, LL0, direction As Short
        Dim L3, L1, L2, L4, L5, IDV, NB1, NB2 As Short
        Dim iiK, MODE As Short
        Dim KZ, AZ, WL, imax, FX0, KZREF, C, MU0 As Double
        Dim K0, XMAX, WLH As Double
        Dim EB, KPRE, EQNR, EQNL As Double
        Dim H1(), ko_moji_koshin(), iK(), akiyousu() As Short
        Dim ALH(), ALF(), AX(), KX(), AL(), DH(), D(), AD(), KD(), kairyou_ZL() As Double
        Dim AN(,), Mar_giho_w(,), NH(,), KZ1(,), ato_moji(,), KZ0(,), moji_bitti(,), E(,), bunpu_B_m2(,) As Double
        Dim B(,,) As Double
        Dim file As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education\NL5-0.DNL"
        ' put_data gets the same path that get_data reads below, and the read starts only after
        ' put_data returns.
        Call put_data(file)
        backcol = &H8000000F : forcol = &H8000000F
        Call hyouji_shusei(backcol, forcol)
        ' DoEvents lets the colour change from hyouji_shusei be drawn before the long search
        ' starts.
        System.Windows.Forms.Application.DoEvents()
        '表示設定
        Comment = ""
        MODENAME = ""
        ' These fixed sizes of 40 must be in place before get_data fills the arrays; the other
        ' arrays are sized only after the counts are known.
        ReDim ALH(40), ALF(40), NH(40, 1), DH(40)
        ReDim card_type_moji(40)
        DT = "" : ReDim akiyousu(40)
        KAi = "" : L6 = Val(Text17.Text)
        '以前データ
        FileOpen(1, file, OpenMode.Input)
        Call get_data(Comment, loss, L1, L2, L3, L4, L5, L6, N, IDV, NB1, NB2, WLH, XMAX, FX0, imax, MODENAME, ALH, ALF, NH, DH)
        FileClose(1)
        ' The ReDim statements below size arrays from N, DMD, NB1 and NB2, so
        ' these must hold their final values by then.
        Call get_N_DMD_NB(N, DMD, NB1, NB2)
        ReDim AN(DMD, 1), AL(N), D(N)
        ReDim KX(N), AX(N), KZ0(DMD, 1)
        ' AD and KD get upper bound N - 1. An N of 0 gives them no
        ' elements, and a negative N makes this ReDim fail.
        ReDim KZ1(NB1, 1), Mar_giho_w(N * 2, 1), ato_moji(NB2, 1), B(N, 2, 1), KD(N - 1), AD(N - 1)
        ReDim H1(DMD), ko_moji_koshin(DMD), kairyou_ZL(DMD), iK(N)
        ReDim moji_bitti(N, 1), E(N, 1), bunpu_B_m2(N, 1)
        '入力データを計算用に変換
        Call data_conv(loss, L1, L4, N, WL, WLH, XMAX, MODENAME, AL, ALH, ALF, AN, NH, D, DH, E, EQNL, EQNR, EB)
        C = 2.99792458E+08
        ' Wavenumber 2π/WL; WL = 3.14159 gives 2. A zero WL gives
        ' Infinity rather than an exception, because this is Double division.
        K0 = 6.28318530717958 / WL
        MU0 = 1.256637061435916E-06
        ' KZ has not been assigned yet, so KZREF starts at 0; later calls receive both by
        ' reference.
        KZREF = KZ
        ' For N = 5 this is 8.
        L = 2 * N - 2
        '屈折率の候補を大きい順に並べる
        Call NR_junban(loss, N, AN, DMD, H1, K0, D, i3)
        ' stopflag is shared state and is cleared before the search so that an earlier stop does
        ' not end this run at once.
        stopflag = False
        '探索する区間の数
        If loss > 0 Then
            LLmax = i3
        Else
            For LLmax = 1 To i3
                ' If a layer number appears more than once, the last position wins. If neither is
                ' found, both stay 0, LLmax is 0 and the loop below runs no pass.
                If H1(LLmax) = 1 Then Pos1 = LLmax
                If H1(LLmax) = N Then PosN = LLmax
            Next LLmax
            ' Example: if layer 1 is at position 2 and layer N at position 4 in H1, LLmax is 4, so
            ' gaps 1-2, 2-3 and 3-4 are tried.
            If Pos1 >= PosN Then
                LLmax = Pos1
            Else
                LLmax = PosN
            End If
        End If
        '直前の解（初めはどの区間よりも大きい値）
        KPRE = AN(H1(1), 0) * K0 * 2
        ' Each pass uses LL and LL + 1 as positions in H1, so the range ends at
        ' LLmax - 1. When L3 > 0 the positions run upward from 1; otherwise they
        ' run downward to 1.
        If L3 > 0 Then
            LL0 = 1 : LL1 = LLmax - 1 : direction = 1
        Else
            LL0 = LLmax - 1 : LL1 = 1 : direction = -1
        End If
        '区間ごとに解を探す
        For LL = LL0 To LL1 Step direction
            ' MODE is reset for each gap before it is passed by reference to the solver.
            MODE = 0
            ' A loss of exactly 0 still builds the layer marks here, but it is then solved by
            ' Loss_ARI, because only a negative loss selects Loss_NASHI.
            If loss <= 0 Then
                '区間の中央より屈折率の大きい層に -1 を付ける
                For i = 1 To N
                    ' Example: candidates 1.5 and 1.45 give a midpoint of 1.475, so a layer of
                    ' 1.48 gets -1 and a layer of 1.46 gets 1.
                    If (AN(H1(LL), 0) + AN(H1(LL + 1), 0)) / 2 < AN(i, 0) Then iK(i) = -1 Else iK(i) = 1
                Next
                ' A gap is skipped when either outer layer rises above its midpoint.
                If iK(1) < 0 Or iK(N) < 0 Then Continue For
                ' iiK counts the inner layers marked 1. With N of 2 or less there are none,
                ' and it stays 0.
                iiK = 0
                For i = 2 To N - 1
                    If iK(i) > 0 Then iiK = iiK + iK(i)
                Next i
            End If
            ' KZ_shoki1 fills row LL of KZ0, and the test on the next line depends on that row.
            Call KZ_shoki1(LL, KZ0, AN, K0, H1)
            If KZ0(LL, 0) < KZ0(LL, 1) Then Continue For '上端が下端より小さい区間はスキップ
            ' When loss is above 0, this code leaves iiK unchanged, so it holds whatever value the
            ' previous pass or call left in it, starting at 0.
            Call KZ_shoki2(loss, iiK, LL, KZ0, KZ1, NB1)
            '損失なし
            If loss < 0 Then
                Call Loss_NASHI(N, DMD, AN, iK, iiK, KZREF, MODE, K0, AZ, KZ, AX, KX, AD, KD, E, EB, L3, NB1, KZ1, B, DT, D, KAi)
                ' Pending window messages are handled here, so a handler that sets stopflag during
                ' the search takes effect at the check below.
                System.Windows.Forms.Application.DoEvents()
                '解がある
                If KAi = "解あり" Then
                    Exit Sub
                    '中止
                ElseIf stopflag Then
                    ' Before returning on a stop, the colours are switched away from the value
                    ' used during the search.
                    backcol = &H80000005 : forcol = &H80000008
                    Call hyouji_shusei(backcol, forcol) : Exit Sub
                End If
                '損失あり
            Else
                ' Loss_ARI also gets KPRE and NB2, which the lossless path does not use.
                Call Loss_ARI(N, DMD, L3, AN, iK, KZ1, NB1, NB2, K0, AZ, KZ, MODE, AX, KX, AD, KD, D, B, EB, E, KZREF, KPRE, DT, KAi)
                System.Windows.Forms.Application.DoEvents()
                '解がある
                If KAi = "解あり" Then
                    Exit Sub
                    '中止
                ElseIf stopflag Then
                    backcol = &H80000005 : forcol = &H80000008
                    Call hyouji_shusei(backcol, forcol) : Exit Sub
                End If
            End If
        Next LL
        ' This is reached only when every gap was tried without a solution or a stop; this form
        ' then closes and Form1 is shown again.
        endflag = False
        Me.Close()
        Form1.Visible = True
    End Sub
    Private Sub Command33_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim backcol, forcol As Integer
        Dim loss, Sign As Short
        Sign = -1
        loss = Sign * (-1)
        ' Str(1) gives " 1" with a leading space, because Str keeps a sign position for numbers
        ' that are not negative.
        Text2.Text = Str(loss)
        Label22.Text = " 無し "
        loss = Val(Text3.Text)
        backcol = &H8000000F : forcol = &H8000000F
    End Sub
    ''' <summary>
    ''' Loads NL5-4.DNL using the same steps, error check and name trimming as Command3.
    ''' </summary>
    Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command4.Click
        'Integer型は-2147483648～2147483647です。
        'Long型は-9223372036854775808～9223372036854775807
        On Error Resume Next
        Err.Clear()
        Dim Filename_to_read, Filename_full As String
        Dim Comment As String = "", MODENAME As String = ""
        Dim ALH(40), ALF(40) As Double
        Dim NH(40, 2) As Double
        Dim DH(40) As Double
        Dim L4 As Short
        Dim L6 As Short, L5 As Short
        Dim n As Short, IDV As Short
        Dim loss, L1, L2, L3 As Short
        Dim WLH, FX0 As Double
        Dim XMAX, imax As Double
        Dim NB1, NB2 As Short
        Filename_full = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education\NL5-4.DNL"
        FileOpen(1, Filename_full, OpenMode.Input)
        Call get_data(Comment, loss, L1, L2, L3, L4, L5, L6, n, IDV, NB1, NB2, WLH, XMAX, FX0, imax, MODENAME, ALH, ALF, NH, DH)
        If Err.Number <> 0 Then FileClose(1) : MsgBox(Prompt:="エラー番号 " & Str(Err.Number) & Err.Source & " でエラーが発生しました。 " & vbCr & Err.Description, Title:="エラー") : Exit Sub
        Call hyouji_moji(Comment, loss, L1, L2, L3, L4, L5, L6, n, WLH, MODENAME, XMAX, FX0, imax, IDV, NB1, NB2, ALH, ALF, NH, DH)
        FileClose(1)
        Filename_to_read = System.IO.Path.GetFileName(Filename_full)
        Me.Label100.Text = Strings.Left(Filename_to_read, Len(Filename_to_read) - 4)
    End Sub
    ''' <summary>
    ''' Loads NL5-5.DNL the same way; a missing file leaves the current display and Label100
    ''' unchanged.
    ''' </summary>
    Private Sub Command5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command5.Click
        'Integer型は-2147483648～2147483647です。
        'Long型は-9223372036854775808～9223372036854775807
        On Error Resume Next
        Err.Clear()
        Dim Filename_to_read, Filename_full As String
        Dim Comment As String = "", MODENAME As String = ""
        Dim ALH(40), ALF(40) As Double
        Dim NH(40, 2) As Double
        Dim DH(40) As Double
        Dim L4 As Short
        Dim L6 As Short, L5 As Short
        Dim n As Short, IDV As Short
        Dim loss, L1, L2, L3 As Short
        Dim WLH, FX0 As Double
        Dim XMAX, imax As Double
        Dim NB1, NB2 As Short
        Filename_full = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education\NL5-5.DNL"
        FileOpen(1, Filename_full, OpenMode.Input)
        Call get_data(Comment, loss, L1, L2, L3, L4, L5, L6, n, IDV, NB1, NB2, WLH, XMAX, FX0, imax, MODENAME, ALH, ALF, NH, DH)
        If Err.Number <> 0 Then FileClose(1) : MsgBox(Prompt:="エラー番号 " & Str(Err.Number) & Err.Source & " でエラーが発生しました。 " & vbCr & Err.Description, Title:="エラー") : Exit Sub
        Call hyouji_moji(Comment, loss, L1, L2, L3, L4, L5, L6, n, WLH, MODENAME, XMAX, FX0, imax, IDV, NB1, NB2, ALH, ALF, NH, DH)
        FileClose(1)
        Filename_to_read = System.IO.Path.GetFileName(Filename_full)
        Me.Label100.Text = Strings.Left(Filename_to_read, Len(Filename_to_read) - 4)
    End Sub
    ''' <summary>
    ''' Loads NL5-6.DNL the same way. Only errors from the open and from get_data produce a message
    ''' box.
    ''' </summary>
    Private Sub Command6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command6.Click
        'Integer型は-2147483648～2147483647です。
        'Long型は-9223372036854775808～9223372036854775807
        On Error Resume Next
        Err.Clear()
        Dim Filename_to_read, Filename_full As String
        Dim Comment As String = "", MODENAME As String = ""
        Dim ALH(40), ALF(40) As Double
        Dim NH(40, 2) As Double
        Dim DH(40) As Double
        Dim L4 As Short
        Dim L6 As Short, L5 As Short
        Dim n As Short, IDV As Short
        Dim loss, L1, L2, L3 As Short
        Dim WLH, FX0 As Double
        Dim XMAX, imax As Double
        Dim NB1, NB2 As Short
        Filename_full = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education\NL5-6.DNL"
        FileOpen(1, Filename_full, OpenMode.Input)
        Call get_data(Comment, loss, L1, L2, L3, L4, L5, L6, n, IDV, NB1, NB2, WLH, XMAX, FX0, imax, MODENAME, ALH, ALF, NH, DH)
        If Err.Number <> 0 Then FileClose(1) : MsgBox(Prompt:="エラー番号 " & Str(Err.Number) & Err.Source & " でエラーが発生しました。 " & vbCr & Err.Description, Title:="エラー") : Exit Sub
        Call hyouji_moji(Comment, loss, L1, L2, L3, L4, L5, L6, n, WLH, MODENAME, XMAX, FX0, imax, IDV, NB1, NB2, ALH, ALF, NH, DH)
        FileClose(1)
        Filename_to_read = System.IO.Path.GetFileName(Filename_full)
        Me.Label100.Text = Strings.Left(Filename_to_read, Len(Filename_to_read) - 4)
    End Sub
    ''' <summary>
    ''' Loads NL5-7.DNL the same way, with file number 1 closed on both the error path and the
    ''' normal path.
    ''' </summary>
    Private Sub Command7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command7.Click
        'Integer型は-2147483648～2147483647です。
        'Long型は-9223372036854775808～9223372036854775807
        On Error Resume Next
        Err.Clear()
        Dim Filename_to_read, Filename_full As String
        Dim Comment As String = "", MODENAME As String = ""
        Dim ALH(40), ALF(40) As Double
        Dim NH(40, 2) As Double
        Dim DH(40) As Double
        Dim L4 As Short
        Dim L6 As Short, L5 As Short
        Dim n As Short, IDV As Short
        Dim loss, L1, L2, L3 As Short
        Dim WLH, FX0 As Double
        Dim XMAX, imax As Double
        Dim NB1, NB2 As Short
        Filename_full = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education\NL5-7.DNL"
        FileOpen(1, Filename_full, OpenMode.Input)
        Call get_data(Comment, loss, L1, L2, L3, L4, L5, L6, n, IDV, NB1, NB2, WLH, XMAX, FX0, imax, MODENAME, ALH, ALF, NH, DH)
        If Err.Number <> 0 Then FileClose(1) : MsgBox(Prompt:="エラー番号 " & Str(Err.Number) & Err.Source & " でエラーが発生しました。 " & vbCr & Err.Description, Title:="エラー") : Exit Sub
        Call hyouji_moji(Comment, loss, L1, L2, L3, L4, L5, L6, n, WLH, MODENAME, XMAX, FX0, imax, IDV, NB1, NB2, ALH, ALF, NH, DH)
        FileClose(1)
        Filename_to_read = System.IO.Path.GetFileName(Filename_full)
        Me.Label100.Text = Strings.Left(Filename_to_read, Len(Filename_to_read) - 4)
    End Sub
    ''' <summary>
    ''' Loads NL5-8.DNL the same way, and Label100 then shows "NL5-8".
    ''' </summary>
    Private Sub Command8_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command8.Click
        'Integer型は-2147483648～2147483647です。
        'Long型は-9223372036854775808～9223372036854775807
        On Error Resume Next
        Err.Clear()
        Dim Filename_to_read, Filename_full As String
        Dim Comment As String = "", MODENAME As String = ""
        Dim ALH(40), ALF(40) As Double
        Dim NH(40, 2) As Double
        Dim DH(40) As Double
        Dim L4 As Short
        Dim L6 As Short, L5 As Short
        Dim n As Short, IDV As Short
        Dim loss, L1, L2, L3 As Short
        Dim WLH, FX0 As Double
        Dim XMAX, imax As Double
        Dim NB1, NB2 As Short
        Filename_full = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education\NL5-8.DNL"
        FileOpen(1, Filename_full, OpenMode.Input)
        Call get_data(Comment, loss, L1, L2, L3, L4, L5, L6, n, IDV, NB1, NB2, WLH, XMAX, FX0, imax, MODENAME, ALH, ALF, NH, DH)
        If Err.Number <> 0 Then FileClose(1) : MsgBox(Prompt:="エラー番号 " & Str(Err.Number) & Err.Source & " でエラーが発生しました。 " & vbCr & Err.Description, Title:="エラー") : Exit Sub
        Call hyouji_moji(Comment, loss, L1, L2, L3, L4, L5, L6, n, WLH, MODENAME, XMAX, FX0, imax, IDV, NB1, NB2, ALH, ALF, NH, DH)
        FileClose(1)
        Filename_to_read = System.IO.Path.GetFileName(Filename_full)
        Me.Label100.Text = Strings.Left(Filename_to_read, Len(Filename_to_read) - 4)
    End Sub
    ''' <summary>
    ''' Loads NL5-9.DNL the same way, as the last of the fixed file buttons.
    ''' </summary>
    Private Sub Command9_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command9.Click
        'Integer型は-2147483648～2147483647です。
        'Long型は-9223372036854775808～9223372036854775807
        On Error Resume Next
        Err.Clear()
        Dim Filename_to_read, Filename_full As String
        Dim Comment As String = "", MODENAME As String = ""
        Dim ALH(40), ALF(40) As Double
        Dim NH(40, 2) As Double
        Dim DH(40) As Double
        Dim L4 As Short
        Dim L6 As Short, L5 As Short
        Dim n As Short, IDV As Short
        Dim loss, L1, L2, L3 As Short
        Dim WLH, FX0 As Double
        Dim XMAX, imax As Double
        Dim NB1, NB2 As Short
        Filename_full = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education\NL5-9.DNL"
        FileOpen(1, Filename_full, OpenMode.Input)
        Call get_data(Comment, loss, L1, L2, L3, L4, L5, L6, n, IDV, NB1, NB2, WLH, XMAX, FX0, imax, MODENAME, ALH, ALF, NH, DH)
        ' get_data fills the local arrays by reference, and hyouji_moji below receives them in a
        ' different parameter order.
        If Err.Number <> 0 Then FileClose(1) : MsgBox(Prompt:="エラー番号 " & Str(Err.Number) & Err.Source & " でエラーが発生しました。 " & vbCr & Err.Description, Title:="エラー") : Exit Sub
        Call hyouji_moji(Comment, loss, L1, L2, L3, L4, L5, L6, n, WLH, MODENAME, XMAX, FX0, imax, IDV, NB1, NB2, ALH, ALF, NH, DH)
        FileClose(1)
        Filename_to_read = System.IO.Path.GetFileName(Filename_full)
        Me.Label100.Text = Strings.Left(Filename_to_read, Len(Filename_to_read) - 4)
    End Sub
End Class
