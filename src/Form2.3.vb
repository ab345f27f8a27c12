Option Strict Off
Option Explicit On
Partial Friend Class Form2
    Inherits System.Windows.Forms.Form

    Public WithEvents Text32 As System.Windows.Forms.TextBox
    Public WithEvents Text31 As System.Windows.Forms.TextBox
    Public WithEvents Text30 As System.Windows.Forms.TextBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label36 As System.Windows.Forms.Label
    Public WithEvents Label35 As System.Windows.Forms.Label
    Public WithEvents Label33 As System.Windows.Forms.Label
    Public WithEvents Label28 As System.Windows.Forms.Label
    Public WithEvents Label22 As System.Windows.Forms.Label

    ''' <summary>
    ''' Any value other than "TM" becomes "TM", so a blank or unexpected Text6 settles on TM after
    ''' one click.
    ''' </summary>
    Private Sub Command22_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command22.Click
        If Text6.Text = "TM" Then
            Text6.Text = "TE"
        Else
            Text6.Text = "TM"
        End If
        ' Tests the value just written, so Label6 always matches Text6 after the click. The label
        ' uses full-width letters.
        If Text6.Text = "TE" Then
            Label6.Text = "ＴＥ"
        Else
            Label6.Text = "ＴＭ"
        End If
    End Sub
    ''' <summary>
    ''' Val gives 0 for empty or non-numeric text, and 0 negates to 0, so such a box stays in the
    ''' Else branch on every click. The Short assignment rounds fractions and throws
    ''' OverflowException outside -32768 to 32767. -32768 itself overflows when negated.
    ''' </summary>
    Private Sub Command23_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command23.Click
        Dim Yousosuu, Sign As Short
        Yousosuu = Val(Text7.Text)
        Sign = -1
        Yousosuu = Sign * Yousosuu
        ' Str puts a leading space before non-negative numbers, so 1 becomes " 1". Val reads it
        ' back unchanged on the next click.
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
    ''' Double, so fractions survive the negation. A negative result shows the automatic marker;
    ''' otherwise the value is scaled by 1,000,000. For example, Text10 "-0.25" gives 0.25 and
    ''' Text30 " 250000". Zero counts as non-negative and shows " 0".
    ''' </summary>
    Private Sub Command25_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command25.Click
        Dim Sign, Yousosuu As Double
        Yousosuu = Val(Text10.Text)
        Sign = -1
        Yousosuu = Sign * Yousosuu
        Text10.Text = (Str(Yousosuu))
        If Yousosuu < 0 Then
            Text30.Text = "(自動) "
        Else
            Text30.Text = Str(Math.Abs(Yousosuu) * 1000000)
        End If
    End Sub
    ''' <summary>
    ''' Same rule as Command25_Click without the scaling: Text11 "-3" gives Text31 " 3".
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
    ''' Same rule for Text12 and Text32, without scaling.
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
    ''' Zero and negative results both show "無反射 "; only a positive value shows " 無し  ". The same
    ''' sign rule applies to Text15 and Text16 below.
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
    ''' Loads the fixed sample NL5-3.DNL from Documents\Education and shows its values. The other
    ''' numbered load buttons differ only in the file name.
    ''' </summary>
    Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
        'Integer型は-2147483648～2147483647です。
        'Long型は-9223372036854775808～9223372036854775807
        On Error Resume Next
        Err.Clear()
        Dim Filename_to_read, Filename_full As String
        Dim aoi_moji As String = "", nazo1_moji As String = ""
        Dim Xdata(40), ZL(40) As Double
        Dim Ydata(40, 2) As Double
        Dim DATA_ti_to_data(40) As Double
        Dim N_Yousosuu As Short
        Dim haba_only As Short, moji_size_kaisuu As Short
        Dim hougaku_ability_ari_nasi As Short, moji_hyouji_suu As Short
        Dim freq, Mue, Bunsan_z1, Henn As Short
        Dim X_mae, kaidenritu_mae As Double
        Dim X_ato, kaidenritu_ato As Double
        Dim X_atarasii, tyouhukugo_dori_kaisu As Short
        ' Under On Error Resume Next a missing or short file is reported after the read, and the
        ' screen and Label100 keep what they showed.
        Filename_full = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education\NL5-3.DNL"
        ' File number 1 is shared by every loader here and by Command31_Click. It must be closed
        ' before any of them opens it again, so FileClose(1) stays at the end of each handler.
        FileOpen(1, Filename_full, OpenMode.Input)
        ' The two calls list the same variables in different orders. Each list must follow its own
        ' routine's parameters.
        Call get_data(aoi_moji, freq, Mue, Bunsan_z1, Henn, N_Yousosuu, moji_size_kaisuu, haba_only, hougaku_ability_ari_nasi, moji_hyouji_suu, X_atarasii, tyouhukugo_dori_kaisu, X_mae, X_ato, kaidenritu_mae, kaidenritu_ato, nazo1_moji, Xdata, ZL, Ydata, DATA_ti_to_data)
        If Err.Number <> 0 Then FileClose(1) : MsgBox(Prompt:="エラー番号 " & Str(Err.Number) & Err.Source & " でエラーが発生しました。 " & vbCr & Err.Description, Title:="エラー") : Exit Sub
        Call hyouji_moji(aoi_moji, freq, Mue, Bunsan_z1, Henn, N_Yousosuu, moji_size_kaisuu, haba_only, hougaku_ability_ari_nasi, X_mae, nazo1_moji, X_ato, kaidenritu_mae, kaidenritu_ato, moji_hyouji_suu, X_atarasii, tyouhukugo_dori_kaisu, Xdata, ZL, Ydata, DATA_ti_to_data)
        FileClose(1)
        Filename_to_read = System.IO.Path.GetFileName(Filename_full)
        ' Drops the last four characters, the dot and extension, so "NL5-3.DNL" becomes "NL5-3". A
        ' longer extension would leave part of it in the label.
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
    ''' Runs the layer-ordering passes on the case in NL5-0.DNL. It returns early, leaving the form
    ''' open, when a pass reports "解あり" or a stop is requested. Only when every pass ends without
    ''' either does it close the form and show Form1.
    ''' </summary>
    Private Sub Command31_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command31.Click
        Dim NL_title_file, NL_card_type, get_card_type, owari_gensho As String
        Dim card_type_moji() As String
        Dim Mysyori_ari_nasi, Error_code As Integer
        Dim i, haba_only, haba_a, haba_b, zouhuku_count As Short
        Dim zeropoint_for, zeropoint_back, zeropoint_shita, zeropoint_ue As Short
        Dim zu_niti_open, zu_niti_close, bunpu_for, bunpu_back, Kakudo_keisoku As Short
        Dim jikkuraico, zouhuku_mode, hougaku_ability_ari_nasi, moji_hukugouti_x, moji_hukugouti_y, N_sekisou, N_X1, N_X2 As Short
        Dim west, dense As Short
        Dim bunpu_x, bunpu_y, bunpu_omega, dr, zu_backcolor, az_keisuu, indef_a, jiba_mu0 As Double
        Dim mou_kakudo_keisoku, zanzo_kadenritu_keisan, zanzo_kadenritu_keisan_gawari As Double
        Dim zu_hosoj_mae, zu_hosoj_ato, zu_hosoj_ue, zu_hosoj_shita As Double
        Dim ko_moji(), ko_moji_koshin(), moji_tyuusei(), akiyousu() As Short
        Dim bunpu_A(), bunpu_B(), bunpu_C(), bunpu_D(), C(), ZL_henkan(), ZL_junban(), moji_kesu(), moji_kesu2(), kairyou_ZL() As Double
        Dim Mar_giho(,), Mar_giho_w(,), moji_kesu_mode(,), bunpu_B_m(,), ato_moji(,), k_meski(,), moji_bitti(,), bunpu_A_m2(,), bunpu_B_m2(,) As Double
        Dim kairyou_moji(,,) As Double
        Dim Filename_full As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education\NL5-0.DNL"
        ' put_data is given the same path that get_data reads below, and it runs before that file
        ' is opened.
        Call put_data(Filename_full)
        ' The stop path below passes &H80000005 and &H80000008 to hyouji_shusei instead of this
        ' pair.
        Mysyori_ari_nasi = &H8000000F : Error_code = &H8000000F
        Call hyouji_shusei(Mysyori_ari_nasi, Error_code)
        ' Handles pending window messages so the form can repaint after hyouji_shusei before the
        ' long calculation starts.
        System.Windows.Forms.Application.DoEvents()
        '表示設定
        NL_title_file = ""
        NL_card_type = ""
        ' Bounds 0 to 40, set before get_data receives these arrays.
        ReDim bunpu_A(40), bunpu_B(40), moji_kesu_mode(40, 1), ZL_henkan(40)
        ReDim card_type_moji(40)
        get_card_type = "" : ReDim akiyousu(40)
        owari_gensho = "" : haba_only = Val(Text17.Text)
        '以前データ
        FileOpen(1, Filename_full, OpenMode.Input)
        Call get_data(NL_title_file, zeropoint_back, zouhuku_mode, hougaku_ability_ari_nasi, jikkuraico, moji_hukugouti_x, moji_hukugouti_y, haba_only, haba_b, N_sekisou, N_X1, N_X2, zanzo_kadenritu_keisan_gawari, zanzo_kadenritu_keisan, zu_backcolor, dr, NL_card_type, bunpu_A, bunpu_B, moji_kesu_mode, ZL_henkan)
        FileClose(1)
        ' The ReDim statements below size arrays from haba_b, zouhuku_count, N_X1 and N_X2, so
        ' these must hold their final values by then.
        Call get_N_DMD_NB(haba_b, zouhuku_count, N_X1, N_X2)
        ReDim Mar_giho(zouhuku_count, 1), C(haba_b), ZL_junban(haba_b)
        ReDim bunpu_D(haba_b), bunpu_C(haba_b), k_meski(zouhuku_count, 1)
        ' moji_kesu and moji_kesu2 get upper bound haba_b - 1. A haba_b of 0 gives them no
        ' elements, and a negative haba_b makes this ReDim fail.
        ReDim bunpu_B_m(N_X1, 1), Mar_giho_w(haba_b * 2, 1), ato_moji(N_X2, 1), kairyou_moji(haba_b, 2, 1), moji_kesu2(haba_b - 1), moji_kesu(haba_b - 1)
        ReDim ko_moji(zouhuku_count), ko_moji_koshin(zouhuku_count), kairyou_ZL(zouhuku_count), moji_tyuusei(haba_b)
        ReDim moji_bitti(haba_b, 1), bunpu_A_m2(haba_b, 1), bunpu_B_m2(haba_b, 1)
        '点群の色データ変換
        Call data_conv(zeropoint_back, zouhuku_mode, moji_hukugouti_x, haba_b, bunpu_omega, zanzo_kadenritu_keisan_gawari, zanzo_kadenritu_keisan, NL_card_type, C, bunpu_A, bunpu_B, Mar_giho, moji_kesu_mode, ZL_junban, ZL_henkan, bunpu_A_m2, zu_hosoj_shita, zu_hosoj_ue, zu_hosoj_mae)
        ' Speed of light in m/s.
        indef_a = 2.99792458E+08
        ' Period from angular frequency, 2π/ω; ω = 3.14159 gives 2. A zero bunpu_omega gives
        ' Infinity rather than an exception, because this is Double division.
        mou_kakudo_keisoku = 6.28318530717958 / bunpu_omega
        ' Vacuum permeability, 4π×10^-7 H/m.
        jiba_mu0 = 1.256637061435916E-06
        az_keisuu = bunpu_x
        ' For haba_b = 5 this is 8.
        zu_niti_close = 2 * haba_b - 2
        '地層番号付け
        Call NR_junban(zeropoint_back, haba_b, Mar_giho, zouhuku_count, ko_moji, mou_kakudo_keisoku, ZL_junban, zeropoint_for)
        ' Cleared before the passes. It is read only after each DoEvents below, so a stop takes
        ' effect between passes.
        stopflag = False
        '折れ曲りのシミュレーション開始
        If zeropoint_back > 0 Then
            zu_niti_open = zeropoint_for
        Else
            For zu_niti_open = 1 To zeropoint_for
                ' If a layer number appears more than once, the last position wins. If neither is
                ' found, both stay 0, zu_niti_open is 0 and the loop below runs no pass.
                If ko_moji(zu_niti_open) = 1 Then zeropoint_shita = zu_niti_open
                If ko_moji(zu_niti_open) = haba_b Then zeropoint_ue = zu_niti_open
            Next zu_niti_open
            If zeropoint_shita >= zeropoint_ue Then
                zu_niti_open = zeropoint_shita
            Else
                zu_niti_open = zeropoint_ue
            End If
        End If
        '元の傾斜
        zu_hosoj_ato = Mar_giho(ko_moji(1), 0) * mou_kakudo_keisoku * 2
        ' Each pass uses haba_a and haba_a + 1 as positions in ko_moji, so the range ends at
        ' zu_niti_open - 1. When jikkuraico > 0 the positions run upward from 1; otherwise they
        ' run downward to 1.
        If jikkuraico > 0 Then
            bunpu_back = 1 : bunpu_for = zu_niti_open - 1 : Kakudo_keisoku = 1
        Else
            bunpu_back = zu_niti_open - 1 : bunpu_for = 1 : Kakudo_keisoku = -1
        End If
        '入れ替り開始
        For haba_a = bunpu_back To bunpu_for Step Kakudo_keisoku
            dense = 0
            ' Zero takes this branch here but the Loss_ARI branch below, which tests < 0.
            If zeropoint_back <= 0 Then
                '流向きを決める（流量がプラスの時には東西入れ替って計算する）
                For i = 1 To haba_b
                    ' Marks each layer against the mean of the pair. With values 2 and 4 the mean
                    ' is 3, so a layer at 5 gets -1 and one at 3 gets 1; equal to the mean counts
                    ' as 1.
                    If (Mar_giho(ko_moji(haba_a), 0) + Mar_giho(ko_moji(haba_a + 1), 0)) / 2 < Mar_giho(i, 0) Then moji_tyuusei(i) = -1 Else moji_tyuusei(i) = 1
                Next
                ' Both outer layers must be at or below the mean, otherwise this pair is skipped.
                If moji_tyuusei(1) < 0 Or moji_tyuusei(haba_b) < 0 Then Continue For
                ' west counts the inner layers marked 1. With haba_b of 2 or less there are none,
                ' and it stays 0.
                west = 0
                For i = 2 To haba_b - 1
                    '界面のない地層はスキップ
                    If moji_tyuusei(i) > 0 Then west = west + moji_tyuusei(i)
                Next i
            End If
            Call KZ_shoki1(haba_a, k_meski, Mar_giho, mou_kakudo_keisoku, ko_moji)
            If k_meski(haba_a, 0) < k_meski(haba_a, 1) Then Continue For '記号変換されていない地層はスキップ
            Call KZ_shoki2(zeropoint_back, west, haba_a, k_meski, bunpu_B_m, N_X1)
            '地層数が少ない場合
            If zeropoint_back < 0 Then
                Call Loss_NASHI(haba_b, zouhuku_count, Mar_giho, moji_tyuusei, west, az_keisuu, dense, mou_kakudo_keisoku, bunpu_y, bunpu_x, bunpu_C, bunpu_D, moji_kesu, moji_kesu2, bunpu_A_m2, zu_hosoj_mae, jikkuraico, N_X1, bunpu_B_m, kairyou_moji, get_card_type, ZL_junban, owari_gensho)
                System.Windows.Forms.Application.DoEvents()
                '解がある
                If owari_gensho = "解あり" Then
                    ' Leaves the form open with the result shown. Me.Close below is not reached.
                    Exit Sub
                    '中止
                ElseIf stopflag Then
                    Mysyori_ari_nasi = &H80000005 : Error_code = &H80000008
                    Call hyouji_shusei(Mysyori_ari_nasi, Error_code) : Exit Sub
                End If
                '地層数が多い場合
            Else
                Call Loss_ARI(haba_b, zouhuku_count, jikkuraico, Mar_giho, moji_tyuusei, bunpu_B_m, N_X1, N_X2, mou_kakudo_keisoku, bunpu_y, bunpu_x, dense, bunpu_C, bunpu_D, moji_kesu, moji_kesu2, ZL_junban, kairyou_moji, zu_hosoj_mae, bunpu_A_m2, az_keisuu, zu_hosoj_ato, get_card_type, owari_gensho)
                System.Windows.Forms.Application.DoEvents()
                '解がある
                If owari_gensho = "解あり" Then
                    Exit Sub
                    '中止
                ElseIf stopflag Then
                    Mysyori_ari_nasi = &H80000005 : Error_code = &H80000008
                    Call hyouji_shusei(Mysyori_ari_nasi, Error_code) : Exit Sub
                End If
            End If
        Next haba_a
        ' Reached only after all passes finish without a result or a stop.
        endflag = False
        Me.Close()
        Form1.Visible = True
    End Sub
    Private Sub Command33_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim Mysyori_ari_nasi, Error_code As Integer
        Dim Yousosuu, Sign As Short
        Sign = -1
        ' Sign * (-1) is always 1, so Text2 becomes " 1" whatever it held. This sets the value
        ' rather than negating it as the other handlers do.
        Yousosuu = Sign * (-1)
        Text2.Text = Str(Yousosuu)
        Label22.Text = " 無し "
        Yousosuu = Val(Text3.Text)
        Mysyori_ari_nasi = &H8000000F : Error_code = &H8000000F
    End Sub
    Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command4.Click
        'Integer型は-2147483648～2147483647です。
        'Long型は-9223372036854775808～9223372036854775807
        On Error Resume Next
        Err.Clear()
        Dim Filename_to_read, Filename_full As String
        Dim aoi_moji As String = "", nazo1_moji As String = ""
        Dim Xdata(40), ZL(40) As Double
        Dim Ydata(40, 2) As Double
        Dim DATA_ti_to_data(40) As Double
        Dim N_Yousosuu As Short
        Dim haba_only As Short, moji_size_kaisuu As Short
        Dim hougaku_ability_ari_nasi As Short, moji_hyouji_suu As Short
        Dim freq, Mue, Bunsan_z1, Henn As Short
        Dim X_mae, kaidenritu_mae As Double
        Dim X_ato, kaidenritu_ato As Double
        Dim X_atarasii, tyouhukugo_dori_kaisu As Short
        Filename_full = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education\NL5-4.DNL"
        FileOpen(1, Filename_full, OpenMode.Input)
        Call get_data(aoi_moji, freq, Mue, Bunsan_z1, Henn, N_Yousosuu, moji_size_kaisuu, haba_only, hougaku_ability_ari_nasi, moji_hyouji_suu, X_atarasii, tyouhukugo_dori_kaisu, X_mae, X_ato, kaidenritu_mae, kaidenritu_ato, nazo1_moji, Xdata, ZL, Ydata, DATA_ti_to_data)
        If Err.Number <> 0 Then FileClose(1) : MsgBox(Prompt:="エラー番号 " & Str(Err.Number) & Err.Source & " でエラーが発生しました。 " & vbCr & Err.Description, Title:="エラー") : Exit Sub
        Call hyouji_moji(aoi_moji, freq, Mue, Bunsan_z1, Henn, N_Yousosuu, moji_size_kaisuu, haba_only, hougaku_ability_ari_nasi, X_mae, nazo1_moji, X_ato, kaidenritu_mae, kaidenritu_ato, moji_hyouji_suu, X_atarasii, tyouhukugo_dori_kaisu, Xdata, ZL, Ydata, DATA_ti_to_data)
        FileClose(1)
        Filename_to_read = System.IO.Path.GetFileName(Filename_full)
        Me.Label100.Text = Strings.Left(Filename_to_read, Len(Filename_to_read) - 4)
    End Sub
    Private Sub Command5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command5.Click
        'Integer型は-2147483648～2147483647です。
        'Long型は-9223372036854775808～9223372036854775807
        On Error Resume Next
        Err.Clear()
        Dim Filename_to_read, Filename_full As String
        Dim aoi_moji As String = "", nazo1_moji As String = ""
        Dim Xdata(40), ZL(40) As Double
        Dim Ydata(40, 2) As Double
        Dim DATA_ti_to_data(40) As Double
        Dim N_Yousosuu As Short
        Dim haba_only As Short, moji_size_kaisuu As Short
        Dim hougaku_ability_ari_nasi As Short, moji_hyouji_suu As Short
        Dim freq, Mue, Bunsan_z1, Henn As Short
        Dim X_mae, kaidenritu_mae As Double
        Dim X_ato, kaidenritu_ato As Double
        Dim X_atarasii, tyouhukugo_dori_kaisu As Short
        Filename_full = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education\NL5-5.DNL"
        FileOpen(1, Filename_full, OpenMode.Input)
        Call get_data(aoi_moji, freq, Mue, Bunsan_z1, Henn, N_Yousosuu, moji_size_kaisuu, haba_only, hougaku_ability_ari_nasi, moji_hyouji_suu, X_atarasii, tyouhukugo_dori_kaisu, X_mae, X_ato, kaidenritu_mae, kaidenritu_ato, nazo1_moji, Xdata, ZL, Ydata, DATA_ti_to_data)
        If Err.Number <> 0 Then FileClose(1) : MsgBox(Prompt:="エラー番号 " & Str(Err.Number) & Err.Source & " でエラーが発生しました。 " & vbCr & Err.Description, Title:="エラー") : Exit Sub
        Call hyouji_moji(aoi_moji, freq, Mue, Bunsan_z1, Henn, N_Yousosuu, moji_size_kaisuu, haba_only, hougaku_ability_ari_nasi, X_mae, nazo1_moji, X_ato, kaidenritu_mae, kaidenritu_ato, moji_hyouji_suu, X_atarasii, tyouhukugo_dori_kaisu, Xdata, ZL, Ydata, DATA_ti_to_data)
        FileClose(1)
        Filename_to_read = System.IO.Path.GetFileName(Filename_full)
        Me.Label100.Text = Strings.Left(Filename_to_read, Len(Filename_to_read) - 4)
    End Sub
    Private Sub Command6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command6.Click
        'Integer型は-2147483648～2147483647です。
        'Long型は-9223372036854775808～9223372036854775807
        On Error Resume Next
        Err.Clear()
        Dim Filename_to_read, Filename_full As String
        Dim aoi_moji As String = "", nazo1_moji As String = ""
        Dim Xdata(40), ZL(40) As Double
        Dim Ydata(40, 2) As Double
        Dim DATA_ti_to_data(40) As Double
        Dim N_Yousosuu As Short
        Dim haba_only As Short, moji_size_kaisuu As Short
        Dim hougaku_ability_ari_nasi As Short, moji_hyouji_suu As Short
        Dim freq, Mue, Bunsan_z1, Henn As Short
        Dim X_mae, kaidenritu_mae As Double
        Dim X_ato, kaidenritu_ato As Double
        Dim X_atarasii, tyouhukugo_dori_kaisu As Short
        Filename_full = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education\NL5-6.DNL"
        FileOpen(1, Filename_full, OpenMode.Input)
        Call get_data(aoi_moji, freq, Mue, Bunsan_z1, Henn, N_Yousosuu, moji_size_kaisuu, haba_only, hougaku_ability_ari_nasi, moji_hyouji_suu, X_atarasii, tyouhukugo_dori_kaisu, X_mae, X_ato, kaidenritu_mae, kaidenritu_ato, nazo1_moji, Xdata, ZL, Ydata, DATA_ti_to_data)
        If Err.Number <> 0 Then FileClose(1) : MsgBox(Prompt:="エラー番号 " & Str(Err.Number) & Err.Source & " でエラーが発生しました。 " & vbCr & Err.Description, Title:="エラー") : Exit Sub
        Call hyouji_moji(aoi_moji, freq, Mue, Bunsan_z1, Henn, N_Yousosuu, moji_size_kaisuu, haba_only, hougaku_ability_ari_nasi, X_mae, nazo1_moji, X_ato, kaidenritu_mae, kaidenritu_ato, moji_hyouji_suu, X_atarasii, tyouhukugo_dori_kaisu, Xdata, ZL, Ydata, DATA_ti_to_data)
        FileClose(1)
        Filename_to_read = System.IO.Path.GetFileName(Filename_full)
        Me.Label100.Text = Strings.Left(Filename_to_read, Len(Filename_to_read) - 4)
    End Sub
    Private Sub Command7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command7.Click
        'Integer型は-2147483648～2147483647です。
        'Long型は-9223372036854775808～9223372036854775807
        On Error Resume Next
        Err.Clear()
        Dim Filename_to_read, Filename_full As String
        Dim aoi_moji As String = "", nazo1_moji As String = ""
        Dim Xdata(40), ZL(40) As Double
        Dim Ydata(40, 2) As Double
        Dim DATA_ti_to_data(40) As Double
        Dim N_Yousosuu As Short
        Dim haba_only As Short, moji_size_kaisuu As Short
        Dim hougaku_ability_ari_nasi As Short, moji_hyouji_suu As Short
        Dim freq, Mue, Bunsan_z1, Henn As Short
        Dim X_mae, kaidenritu_mae As Double
        Dim X_ato, kaidenritu_ato As Double
        Dim X_atarasii, tyouhukugo_dori_kaisu As Short
        Filename_full = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education\NL5-7.DNL"
        FileOpen(1, Filename_full, OpenMode.Input)
        Call get_data(aoi_moji, freq, Mue, Bunsan_z1, Henn, N_Yousosuu, moji_size_kaisuu, haba_only, hougaku_ability_ari_nasi, moji_hyouji_suu, X_atarasii, tyouhukugo_dori_kaisu, X_mae, X_ato, kaidenritu_mae, kaidenritu_ato, nazo1_moji, Xdata, ZL, Ydata, DATA_ti_to_data)
        If Err.Number <> 0 Then FileClose(1) : MsgBox(Prompt:="エラー番号 " & Str(Err.Number) & Err.Source & " でエラーが発生しました。 " & vbCr & Err.Description, Title:="エラー") : Exit Sub
        Call hyouji_moji(aoi_moji, freq, Mue, Bunsan_z1, Henn, N_Yousosuu, moji_size_kaisuu, haba_only, hougaku_ability_ari_nasi, X_mae, nazo1_moji, X_ato, kaidenritu_mae, kaidenritu_ato, moji_hyouji_suu, X_atarasii, tyouhukugo_dori_kaisu, Xdata, ZL, Ydata, DATA_ti_to_data)
        FileClose(1)
        Filename_to_read = System.IO.Path.GetFileName(Filename_full)
        Me.Label100.Text = Strings.Left(Filename_to_read, Len(Filename_to_read) - 4)
    End Sub
    Private Sub Command8_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command8.Click
        'Integer型は-2147483648～2147483647です。
        'Long型は-9223372036854775808～9223372036854775807
        On Error Resume Next
        Err.Clear()
        Dim Filename_to_read, Filename_full As String
        Dim aoi_moji As String = "", nazo1_moji As String = ""
        Dim Xdata(40), ZL(40) As Double
        Dim Ydata(40, 2) As Double
        Dim DATA_ti_to_data(40) As Double
        Dim N_Yousosuu As Short
        Dim haba_only As Short, moji_size_kaisuu As Short
        Dim hougaku_ability_ari_nasi As Short, moji_hyouji_suu As Short
        Dim freq, Mue, Bunsan_z1, Henn As Short
        Dim X_mae, kaidenritu_mae As Double
        Dim X_ato, kaidenritu_ato As Double
        Dim X_atarasii, tyouhukugo_dori_kaisu As Short
        Filename_full = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education\NL5-8.DNL"
        FileOpen(1, Filename_full, OpenMode.Input)
        Call get_data(aoi_moji, freq, Mue, Bunsan_z1, Henn, N_Yousosuu, moji_size_kaisuu, haba_only, hougaku_ability_ari_nasi, moji_hyouji_suu, X_atarasii, tyouhukugo_dori_kaisu, X_mae, X_ato, kaidenritu_mae, kaidenritu_ato, nazo1_moji, Xdata, ZL, Ydata, DATA_ti_to_data)
        If Err.Number <> 0 Then FileClose(1) : MsgBox(Prompt:="エラー番号 " & Str(Err.Number) & Err.Source & " でエラーが発生しました。 " & vbCr & Err.Description, Title:="エラー") : Exit Sub
        Call hyouji_moji(aoi_moji, freq, Mue, Bunsan_z1, Henn, N_Yousosuu, moji_size_kaisuu, haba_only, hougaku_ability_ari_nasi, X_mae, nazo1_moji, X_ato, kaidenritu_mae, kaidenritu_ato, moji_hyouji_suu, X_atarasii, tyouhukugo_dori_kaisu, Xdata, ZL, Ydata, DATA_ti_to_data)
        FileClose(1)
        Filename_to_read = System.IO.Path.GetFileName(Filename_full)
        Me.Label100.Text = Strings.Left(Filename_to_read, Len(Filename_to_read) - 4)
    End Sub
    Private Sub Command9_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command9.Click
        'Integer型は-2147483648～2147483647です。
        'Long型は-9223372036854775808～9223372036854775807
        On Error Resume Next
        Err.Clear()
        Dim Filename_to_read, Filename_full As String
        Dim aoi_moji As String = "", nazo1_moji As String = ""
        Dim Xdata(40), ZL(40) As Double
        Dim Ydata(40, 2) As Double
        Dim DATA_ti_to_data(40) As Double
        Dim N_Yousosuu As Short
        Dim haba_only As Short, moji_size_kaisuu As Short
        Dim hougaku_ability_ari_nasi As Short, moji_hyouji_suu As Short
        Dim freq, Mue, Bunsan_z1, Henn As Short
        Dim X_mae, kaidenritu_mae As Double
        Dim X_ato, kaidenritu_ato As Double
        Dim X_atarasii, tyouhukugo_dori_kaisu As Short
        Filename_full = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education\NL5-9.DNL"
        FileOpen(1, Filename_full, OpenMode.Input)
        Call get_data(aoi_moji, freq, Mue, Bunsan_z1, Henn, N_Yousosuu, moji_size_kaisuu, haba_only, hougaku_ability_ari_nasi, moji_hyouji_suu, X_atarasii, tyouhukugo_dori_kaisu, X_mae, X_ato, kaidenritu_mae, kaidenritu_ato, nazo1_moji, Xdata, ZL, Ydata, DATA_ti_to_data)
        If Err.Number <> 0 Then FileClose(1) : MsgBox(Prompt:="エラー番号 " & Str(Err.Number) & Err.Source & " でエラーが発生しました。 " & vbCr & Err.Description, Title:="エラー") : Exit Sub
        Call hyouji_moji(aoi_moji, freq, Mue, Bunsan_z1, Henn, N_Yousosuu, moji_size_kaisuu, haba_only, hougaku_ability_ari_nasi, X_mae, nazo1_moji, X_ato, kaidenritu_mae, kaidenritu_ato, moji_hyouji_suu, X_atarasii, tyouhukugo_dori_kaisu, Xdata, ZL, Ydata, DATA_ti_to_data)
        FileClose(1)
        Filename_to_read = System.IO.Path.GetFileName(Filename_full)
        Me.Label100.Text = Strings.Left(Filename_to_read, Len(Filename_to_read) - 4)
    End Sub
End Class
