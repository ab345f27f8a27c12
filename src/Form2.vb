' Reads a layered-structure parameter file into variables, shows those values in the form's text
' boxes and labels, and searches for a root in the pair (AZ, KZ) band by band. get_N_DMD_NB opens
' the file and calls get_data to size DMD from the layer thicknesses, and hyouji_moji puts the
' values on screen with defaults for zero fields. Loss_ARI, when loss is positive, drives Newton
' over sub-intervals and starting ranges, and Loss_NASHI drives Hasamiuchi once per band. On the
' first accepted root each one computes coefficients and confinement, writes NL5.tmp and closes
' the form. The shared flag stopflag is polled after each DoEvents so the user can abort, and KPRE
' carries the last root so that a repeat of it is rejected.
Partial Friend Class Form2
    Inherits System.Windows.Forms.Form

    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape

    ''' <summary>
    ''' Applies OLE color a1 as background and a2 as foreground to a fixed set of parameter boxes
    ''' and to the first and last entries of the Text43 array.
    ''' </summary>
    Sub color_change(ByVal a1 As Integer, ByVal a2 As Integer)

        Text2.BackColor = System.Drawing.ColorTranslator.FromOle(a1)
        Text2.ForeColor = System.Drawing.ColorTranslator.FromOle(a2)
        Text3.BackColor = System.Drawing.ColorTranslator.FromOle(a1)
        Text3.ForeColor = System.Drawing.ColorTranslator.FromOle(a2)
        Text6.BackColor = System.Drawing.ColorTranslator.FromOle(a1)
        Text6.ForeColor = System.Drawing.ColorTranslator.FromOle(a2)
        Text7.BackColor = System.Drawing.ColorTranslator.FromOle(a1)
        Text7.ForeColor = System.Drawing.ColorTranslator.FromOle(a2)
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
        Text43(0).BackColor = System.Drawing.ColorTranslator.FromOle(a1)
        Text43(0).ForeColor = System.Drawing.ColorTranslator.FromOle(a2)
        Text43(39).BackColor = System.Drawing.ColorTranslator.FromOle(a1)
        Text43(39).ForeColor = System.Drawing.ColorTranslator.FromOle(a2)


    End Sub

    ''' <summary>
    ''' NBG is the layer count shown in Text4, and it must be from 1 to 40. Text43 is recolored from
    ''' index NBG-1, and Text41 only from NBG. For example, with NBG = 3, Text43(2..39) and
    ''' Text41(3..39) are recolored.
    ''' </summary>
    Sub hyouji_shusei(ByVal backcol As Integer, ByVal forcol As Integer)
        Dim NBG As Short
        Dim i As Short
        NBG = Val(Text4.Text)
        i = Val(Text2.Text)
        Text43(NBG - 1).BackColor = System.Drawing.ColorTranslator.FromOle(backcol)
        Text43(NBG - 1).ForeColor = System.Drawing.ColorTranslator.FromOle(forcol)
        For i = NBG To 39
            Text41(i).BackColor = System.Drawing.ColorTranslator.FromOle(backcol)
            Text41(i).ForeColor = System.Drawing.ColorTranslator.FromOle(forcol)
            Text43(i).BackColor = System.Drawing.ColorTranslator.FromOle(backcol)
            Text43(i).ForeColor = System.Drawing.ColorTranslator.FromOle(forcol)
        Next
    End Sub
    ''' <summary>
    ''' All arguments are ByRef, so every default put in place of a zero value here also changes the
    ''' caller's variable. L1 picks the label text and which array fills Text41, either ALH or
    ''' column 0 of NH.
    ''' </summary>
    Sub hyouji_moji(ByRef Comment As String, ByRef loss As Short, ByRef L1 As Short, ByRef L2 As Short, ByRef L3 As Short, ByRef L4 As Short, ByRef L5 As Short, ByRef L6 As Short, ByRef n As Short, ByRef WLH As Double, ByRef MODENAME As String, ByRef XMAX As Double, ByRef FX0 As Double, ByRef imax As Double, ByRef IDV As Short, ByRef NB1 As Short, ByRef NB2 As Short, ByRef ALH() As Double, ByRef ALF() As Double, ByRef NH(,) As Double, ByRef DH() As Double)
        Dim ij1 As Integer
        Dim ij2 As Integer = 0
        ij1 = 0
        Text1.Text = Comment
        ' loss is overwritten with -1 before display, whatever value the caller passed.
        loss = -1
        Text2.Text = Str(loss)
        Text3.Text = Str(L1)
        If L1 = 0 Then
            Label3.BackColor = System.Drawing.ColorTranslator.FromOle(255)
            Label3.Text = "Ａｌの組成比"
        End If
        If L1 = 1 Then
            Label3.BackColor = System.Drawing.ColorTranslator.FromOle(16711680)
            Label3.Text = "屈折率(実部)"
        End If
        If L1 = 2 Then
            Label3.BackColor = System.Drawing.ColorTranslator.FromOle(255)
            Label3.Text = "Ａｌの組成比"
        End If
        If L1 = 3 Then
            Label3.BackColor = System.Drawing.ColorTranslator.FromOle(16711680)
            Label3.Text = "屈折率(実部)"
        End If
        Label22.Text = " 無し "
        ij1 = &H8000000F
        ij2 = &H8000000F
        ' A layer count below 1 is replaced by 2, the same floor that get_data applies.
        If n < 1 Then n = 2
        Text4.Text = Str(n)

        If WLH = 0 Then WLH = 0.78
        Text5.Text = Str(WLH)
        Text6.Text = MODENAME
        If Text6.Text = "TE" Then
            Label6.Text = "ＴＥ"
        Else
            Label6.Text = "ＴＭ"
        End If

        If L3 = 0 Then L3 = 1
        Text7.Text = Str(L3)
        If L3 > 0 Then
            Label28.BackColor = System.Drawing.ColorTranslator.FromOle(8421376)
            Label28.Text = "基本ﾓｰド"
        Else
            Label28.BackColor = System.Drawing.ColorTranslator.FromOle(128)
            Label28.Text = "高次ﾓｰド"
        End If
        ' The value 0 is taken to mean unset, so a small negative default is stored, and a
        ' negative value is then shown as automatic.
        If XMAX = 0 Then XMAX = -0.000001
        Text10.Text = Str(XMAX)
        If XMAX < 0 Then
            Text30.Text = "(自動) "
        Else
            ' XMAX is shown scaled by 1e6, so an XMAX of 2e-6 shows as 2.
            Text30.Text = Str(Math.Abs(XMAX) * 1000000)
        End If
        If FX0 = 0 Then FX0 = -0.1
        Text11.Text = Str(FX0)

        If FX0 < 0 Then
            Text31.Text = "(自動) "
        Else
            Text31.Text = Str(Math.Abs(FX0))
        End If
        If imax = 0 Then imax = -60
        Text12.Text = Str(imax)
        If imax < 0 Then
            Text32.Text = "(自動) "

        Else
            Text32.Text = Str(Math.Abs(imax))
        End If
        If L4 = 0 Then L4 = -1
        Text13.Text = Str(L4)
        If L4 > 0 Then
            Label33.Text = " 無し  "
        Else
            Label33.Text = "無反射 "
        End If
        ' IDV is kept in the range 1..10, and anything outside it falls back to 4.
        If IDV < 1 Or IDV > 10 Then IDV = 4
        Text14.Text = Str(IDV)
        If L2 = 0 Then L2 = -1
        Text15.Text = Str(L2)
        If L2 > 0 Then
            Label35.Text = "点で表示"
        Else
            Label35.Text = "線で結ぶ"
        End If
        If L5 = 0 Then L5 = -1
        Text16.Text = Str(L5)
        If L5 > 0 Then
            Label36.Text = "両端のみ"
        Else
            Label36.Text = "全層境界"
        End If
        If L6 = 0 Then L6 = -1
        Text17.Text = Str(L6)
        Text18.Text = Str(NB1)
        Dim ii As Short
        ' Source arrays are indexed 1..40 and the text box arrays 0..39, hence the ii - 1 offset.
        ' L1 = 0 or 2 selects the ALH values, and any other value selects column 0 of NH.
        For ii = 1 To 40
            If L1 = 0 Or L1 = 2 Then
                Text41(ii - 1).Text = Str(ALH(ii))
            Else
                Text41(ii - 1).Text = Str(NH(ii, 0))
            End If
        Next
        For ii = 1 To 40
            Text43(ii - 1).Text = Str(DH(ii))
        Next
    End Sub
    ''' <summary>
    ''' Searches the bands of KZ1 in order, ascending when L3 &gt; 0 and descending otherwise. Each
    ''' band is split by Ni_junban into I4 - 1 sub-intervals, and each sub-interval is tried with
    ''' NB2 starting AZ ranges from AZ_shoki. The first root Newton accepts ends the whole search:
    ''' results are written and the form closes.
    ''' </summary>
    Sub Loss_ARI(ByRef n As Short, ByRef DMD As Short, ByRef L3 As Short, ByRef AN(,) As Double, ByRef iK() As Short, ByRef KZ1(,) As Double, ByRef NB1 As Short, ByRef NB2 As Short, ByRef K0 As Double, ByRef AZ As Double, ByRef KZ As Double, ByRef MODE As Short, ByRef AX() As Double, ByRef KX() As Double, ByRef AD() As Double, ByRef KD() As Double, ByRef D() As Double, ByRef B(,,) As Double, ByRef EB As Double, ByRef E(,) As Double, ByRef KZREF As Double, ByRef KPRE As Double, ByRef DT As String, ByRef KAi As String)
        Dim FILE0 As String = ""
        Dim H2(DMD) As Short, AZ1(,), AZ0(,), CF(,) As Double
        Dim NK1, LL2, I4, i, j, iK1 As Short
        Dim PP2 As Double
        Dim DL As Double
        Dim file As String
        ReDim CF(n, 1)
        ReDim AZ0(NB2 + n * 2, 1)
        ReDim AZ1(NB2, 1)
        ' In finite difference mode only the first band is searched.
        If DT = "有限差分法" Then NB1 = 1
        If L3 > 0 Then
            LL2 = 1 : NK1 = NB1 : i = 1
        Else
            LL2 = NB1 : NK1 = 1 : i = -1
        End If
        For LL2 = LL2 To NK1 Step i
            ' A band whose lower KZ bound is not below its upper bound (column 0 <= column 1) is
            ' empty and is skipped.
            If KZ1(LL2, 0) <= KZ1(LL2, 1) Then GoTo CONTINUE1
            ' For a Double, comparing with Nothing compares with 0, so a reference value of 0
            ' disables this filter. Otherwise bands lying wholly on the already-searched side of
            ' KZREF are skipped.
            If KZREF <> Nothing And L3 > 0 And KZREF < KZ1(LL2, 0) Then
                GoTo CONTINUE1
            ElseIf KZREF <> Nothing And L3 < 0 And KZREF > KZ1(LL2, 1) Then
                GoTo CONTINUE1
            End If
            Call Ni_junban(LL2, n, DMD, AN, H2, K0, KZ1, I4)

            For j = 1 To I4 - 1
                For iK1 = 1 To NB2
                    Call AZ_shoki(n, iK1, NB2, AZ0, AZ1, KZ1, AN, K0, H2, j)
                    ' An AZ range whose two bounds are both nonzero and whose upper bound is not
                    ' above its lower bound is empty, so the next starting range is tried.
                    If Not (AZ0(iK1, 0) = Nothing) And Not (AZ0(iK1, 1) = Nothing) And AZ0(iK1, 0) >= AZ0(iK1, 1) Then GoTo CONTINUE3
                    If DT = "有限差分法" And AZ <> Nothing Then
                        ' Once a previous AZ exists in finite difference mode, only one starting
                        ' range is tried per sub-interval.
                        NB2 = 1
                    End If
                    ' DL is both the relative step for numeric derivatives and a tolerance. Newton
                    ' may rescale it, so it is reset before each call.
                    DL = 0.000000001
                    Call Newton(n, KAi, DL, L3, KPRE, LL2, iK1, AN, AZ1, KZ1, K0, AZ, KZ, EB, E, AX, KX, AD, KD, D, DT)
                    System.Windows.Forms.Application.DoEvents()
                    If stopflag = True Then GoTo final
                    If KAi = "解なし" Then GoTo CONTINUE3
                    ' A root matching KZREF to 1e-6 relative (DL * 1000) is the known one, so the
                    ' search moves straight on to the next band.
                    If Math.Abs((KZ - KZREF) / KZ) < DL * 1000 Then GoTo CONTINUE1
                    Call FY_keisu(n, B, AX, KX, AD, KD, E)
                    Call CONFINEMENT_factor(n, AZ, KZ, B, AX, KX, AD, KD, D, iK, E, CF, PP2)
                    ' The results file sits in the Education folder under the user's Documents.
                    file = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education\NL5.tmp"
                    Call put_kekka(file, iK, AZ, KZ, MODE, DMD, CF, DT, FILE0, PP2)
                    endflag = False
                    Close()
                    KAi = "解あり"
                    GoTo final
CONTINUE3:
                Next iK1
            Next j
CONTINUE1:
        Next LL2
final:

    End Sub
    ''' <summary>
    ''' Same band order and KZREF filter as Loss_ARI, but each band gets a single Hasamiuchi call
    ''' instead of a Newton grid. On success it also shows Form3.
    ''' </summary>
    Sub Loss_NASHI(ByRef n As Short, ByRef DMD As Short, ByRef AN(,) As Double, ByRef iK() As Short, ByRef iiK As Short, ByRef KZREF As Double, ByRef MODE As Short, ByRef K0 As Double, ByRef AZ As Double, ByRef KZ As Double, ByRef AX() As Double, ByRef KX() As Double, ByRef AD() As Double, ByRef KD() As Double, ByRef E(,) As Double, ByRef EB As Double, ByRef L3 As Short, ByRef NB1 As Short, ByRef KZ1(,) As Double, ByRef B(,,) As Double, ByRef DT As String, ByRef D() As Double, ByRef KAi As String)
        Dim CF(,) As Double
        Dim FILE0 As String = ""

        ReDim CF(n, 1)

        Dim K As Short
        Dim i, i1 As Short
        Dim PP2 As Double
        Dim file As String
        If L3 > 0 Then
            i1 = 1 : i = NB1 : K = 1
        Else
            i1 = NB1 : i = 1 : K = -1
        End If
        For i1 = i1 To i Step K
            If KZ1(i1, 0) <= KZ1(i1, 1) Then GoTo CONTINUE2
            If KZREF <> Nothing And L3 > 0 And KZREF < KZ1(i1, 0) Then
                GoTo CONTINUE2
            ElseIf KZREF <> Nothing And L3 < 0 And KZREF > KZ1(i1, 1) Then
                GoTo CONTINUE2
            End If
            Call Hasamiuchi(n, AN, KAi, K0, KZ, L3, i1, KZ1, iiK, E, EB, AX, KX, AD, KD, D)
            System.Windows.Forms.Application.DoEvents()
            If stopflag = True Then GoTo final
            If KAi = "解なし" Then GoTo CONTINUE1
            Call FY_keisu(n, B, AX, KX, AD, KD, E)
            Call CONFINEMENT_factor(n, AZ, KZ, B, AX, KX, AD, KD, D, iK, E, CF, PP2)
            file = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education\NL5.tmp"
            Call put_kekka(file, iK, AZ, KZ, MODE, DMD, CF, DT, FILE0, PP2)
            endflag = False
            Close()
            Form3.Visible = True
            KAi = "解あり"
            GoTo final
' After a failed band, an iiK of zero ends the search, and a nonzero iiK lets it try the next
' band.
CONTINUE1:
            If iiK = Nothing Then GoTo final
CONTINUE2:
        Next i1
final:

    End Sub

    ''' <summary>
    ''' Drives the residual G = ADK^2 + ADG^2 from Gyouretsu toward zero in the two unknowns AZ (K1)
    ''' and KZ (KZ2), using forward-difference derivatives with step |x * DL|. KAi is left blank on
    ''' success and set to "解なし" on failure.
    ''' </summary>
    Sub Newton(ByRef n As Short, ByRef KAi As String, ByRef DL As Double, ByRef L3 As Short, ByRef KPRE As Double, ByRef LL2 As Short, ByRef LL3 As Short, ByRef AN(,) As Double, ByRef AZ1(,) As Double, ByRef KZ1(,) As Double, ByRef K0 As Double, ByRef AZ As Double, ByRef KZ As Double, ByRef EB As Double, ByRef E(,) As Double, ByRef AX() As Double, ByRef KX() As Double, ByRef AD() As Double, ByRef KD() As Double, ByRef D() As Double, ByRef DT As String)

        Dim MZ As Short
        Dim k, k6 As Short
        Dim K1, K2, K3 As Double
        Dim G0, G4, G1, G5, G2, G6 As Double
        Dim K1Y, K2Y, K3Y As Double
        Dim CG, ADK, ADG As Double
        Dim KZ2, KZ3 As Double
        Dim KAC As Double
        Dim SAI As Single
        Dim SAI1 As Single
        Dim MAX_SAI1 As Single
        Dim Px As Graphics
        Dim Pen1 As Pen
        Dim Myblush1 As SolidBrush
        Px = Picture2.CreateGraphics
        Pen1 = New Pen(Color.Black, 1)
        Myblush1 = New SolidBrush(Color.Black)
        '繰り返し計算の打ち切り誤差
        KAC = 0.000000000001
        ' MZ stays 1 here, so the AZ branch is always active and the MZ < 0 path is never taken.
        MZ = 1
        Dim G1Y_OLD As Double = 0
        Dim G4Y_OLD As Double = 0
        k = 0
        k6 = 0
        KAi = "            "
        ' KPRE must be at least the band's column-0 KZ bound for the search to start.
        If KPRE >= KZ1(LL2, 0) Then GoTo label1
        KAi = "解なし" : GoTo FINAL
label1:
        If MZ > 0 Then
            K1 = (AZ1(LL3, 0) + AZ1(LL3, 1)) / 2
        Else
            K1 = 0
        End If
        ' The start is the midpoints of the AZ and KZ ranges. Finite difference mode instead
        ' continues from the current KZ, and from the current AZ if it is nonzero.
        KZ2 = (KZ1(LL2, 0) + KZ1(LL2, 1)) / 2
        If DT = "有限差分法" Then
            KZ2 = KZ
            If AZ <> Nothing Then K1 = AZ
        End If
newtonloop:
        ' The step-size retries (k) and the accepted iterations (k6) share one budget of 41
        ' passes.
        If k + k6 > 40 Then KAi = "解なし" : GoTo FINAL
        '***調べている点に少しずれたところの値***
        K3 = KZ2 + Math.Abs(KZ2 * DL)
        '***調べている点の対数微分値GK0とその実部値G0***
        AZ = K1
        KZ = KZ2
        Call Gyouretsu(MZ, n, AN, EB, E, AX, KX, AD, KD, D, K0, AZ, KZ, CG, ADK, ADG)
        SAI = Math.Pow(ADK, 2) + Math.Pow(ADG, 2)
        G1 = ADK
        G4 = ADG
        G5 = (Math.Pow(ADK, 2) + Math.Pow(ADG, 2))

        AZ = K1
        KZ = K3
        '***少しずれた点の対数微分値GKとその実部値K3***
        Call Gyouretsu(MZ, n, AN, EB, E, AX, KX, AD, KD, D, K0, AZ, KZ, CG, ADK, ADG)
        '***少しずれた点のX:/XR:値K3を求める
        G2 = ADK
        G6 = ADG
        G6 = (Math.Pow(ADK, 2) + Math.Pow(ADG, 2))
        K1Y = (G6 - G5) / Math.Abs(KZ2 * DL)
        ' If the KZ probe barely changes G (relative change under 1e-8), DL grows tenfold. If it
        ' changes G by more than 10%, DL shrinks tenfold. Either way the pass is repeated without
        ' moving.
        If Math.Abs(1 - G6 / G5) < 0.00000001 Then
            DL = DL * 10 : k = k + 1 : GoTo newtonloop
        ElseIf Math.Abs(1 - G6 / G5) > 0.1 Then
            DL = DL / 10 : k = k + 1 : GoTo newtonloop
        Else
            If G4 <> Nothing Then
                ' Stagnation check: G1 and G4 hardly changed since the last pass while the
                ' residual is still above 1e-7, so this is treated as no solution.
                If Math.Pow(G1 - G1Y_OLD, 2) + Math.Pow(1 - G4Y_OLD / G4, 2) * Math.Pow(G1, 2) < 0.000001 * Math.Pow(G1, 2) And Math.Pow(ADK, 2) + Math.Pow(ADG, 2) > 0.0000001 Then
                    KAi = "解なし"
                    GoTo FINAL
                End If
            End If
            G1Y_OLD = G1
            G4Y_OLD = G4
            k6 = k6 + 1

            If MZ < 0 Then GoTo label8
            If K1 = Nothing Then GoTo label9
            K2 = K1 + Math.Abs(K1 * DL)
            '***少しずれた点の対数微分値GKとその実部値K3***
            AZ = K2
            KZ = KZ2
            Call Gyouretsu(MZ, n, AN, EB, E, AX, KX, AD, KD, D, K0, AZ, KZ, CG, ADK, ADG)
            G0 = ADK
            G4 = ADG
            G4 = (Math.Pow(ADK, 2) + Math.Pow(ADG, 2))
            K3Y = (G4 - G5) / Math.Abs(K1 * DL)
label9:
            ' The gradient is g = (K3Y, K1Y). The step Δ = -G5·g/|g|^2 brings the linearized G to
            ' zero, and K1Y/K3Y*K1Y + K3Y equals |g|^2/K3Y. For example, G5 = 2, K3Y = 1 and K1Y =
            ' 1 give an AZ step of -1.
            If K3Y = 0 Then
                K2Y = Nothing
            Else
                K2Y = K1 - G5 / (K1Y / K3Y * K1Y + K3Y)

            End If
label8:
            ' This is the KZ component of the same step: the KZ change is -G5·K1Y/|g|^2.
            If K1Y = Nothing Then
                KZ3 = Nothing
            Else
                KZ3 = KZ2 - G5 / (K1Y + K3Y / K1Y * K3Y)
            End If
            System.Windows.Forms.Application.DoEvents()
            If stopflag = True Then GoTo FINAL
            ' The first pass clears the progress strip and draws a red bar of width
            ' 100·ln(G/KAC)/4. For G = 1e-4 with KAC = 1e-12, ln(1e8) is about 18.4, which gives
            ' about 460 pixels.
            If k6 = 1 Then
                Myblush1.Color = ColorTranslator.FromOle(&H8000000F)

                Px.FillRectangle(Myblush1, 0, 0, 5000, 100)
                MAX_SAI1 = (Math.Log(Math.Pow(ADK, 2) + Math.Pow(ADG, 2)) - Math.Log(KAC)) / 4
                If MAX_SAI1 > 0 Then
                    Myblush1.Color = Color.Red
                    Px.FillRectangle(Myblush1, 0, 0, MAX_SAI1 * 100, 100)
                Else
                    MAX_SAI1 = 0
                End If
            End If
            ' On later passes, a lime bar covering the drop in log residual since the start shows
            ' progress, and it is drawn over the red one.
            SAI1 = (Math.Log(Math.Pow(ADK, 2) + Math.Pow(ADG, 2)) - Math.Log(KAC)) / 4
            If MAX_SAI1 < SAI1 Then
                MAX_SAI1 = SAI1
            ElseIf MAX_SAI1 > 0 Then
                Myblush1.Color = Color.Lime
                Px.FillRectangle(Myblush1, 0, 0, (MAX_SAI1 - SAI1) * 100, 100)
            End If
            ' Convergence needs both relative moves of at most 1e-6 and a residual below KAC.
            If Math.Abs(K2Y - K1) <= 0.000001 * Math.Abs(K1) And Math.Abs(KZ3 - KZ2) <= 0.000001 * Math.Abs(KZ2) And Math.Pow(ADK, 2) + Math.Pow(ADG, 2) < KAC Then GoTo continue1
            K1 = K2Y
            KZ2 = KZ3
            GoTo newtonloop
        End If
continue1:
        ' A root equal to KPRE to 1e-5 relative is a repeat of the previous one. Finite difference
        ' mode accepts without the further checks, and in both of these cases KPRE is left
        ' unchanged.
        If Math.Abs(KPRE / KZ3 - 1) < 0.00001 Then
            KAi = "解なし"
        ElseIf DT = "有限差分法" Then
        ElseIf (MZ > 0 And L3 < 0) AndAlso ((KZ3 > KZ1(LL2, 0) * 0.999999) Or (KZ3 < KZ1(LL2, 1) * 1.000001)) Then
            KAi = "解なし"
            GoTo FINAL
        Else
            For k = 1 To n
                ' A KZ/K0 that equals a layer's index AN(k,0) to 1e-7 is rejected, and only a
                ' surviving root is stored in KPRE.
                If System.Math.Abs(((KZ3 / K0) / AN(k, 0)) - 1) < 0.0000001 Then
                    KAi = "解なし"
                    GoTo FINAL
                End If
            Next
            KPRE = KZ3
        End If
FINAL:
        ' Every exit passes through FINAL, so the graphics, pen and brush are always disposed.
        Px.Dispose() : Pen1.Dispose() : Myblush1.Dispose()

    End Sub

    ''' <summary>
    ''' Reads four blocks of 40 items from file number 1, which the caller must already have open
    ''' for Input. The blocks hold the scalars, the first per-layer array, the second per-layer
    ''' array and the thicknesses. Out-of-range values are replaced by defaults.
    ''' </summary>
    Sub get_data(ByRef Comment As String, ByRef loss As Short, ByRef L1 As Short, ByRef L2 As Short, ByRef L3 As Short, ByRef L4 As Short, ByRef L5 As Short, ByRef L6 As Short, ByRef n As Short, ByRef IDV As Short, ByRef NB1 As Short, ByRef NB2 As Short, ByRef WLH As Double, ByRef XMAX As Double, ByRef FX0 As Double, ByRef imax As Double, ByRef MODENAME As String, ByRef ALH() As Double, ByRef ALF() As Double, ByRef NH(,) As Double, ByRef DH() As Double)
        Dim s(40) As String
        Dim i As Short
        '内部データの読み込み
        For i = 1 To 40 : Input(1, s(i)) : Next
        Comment = s(1)
        ' Int(x + 0.5) rounds half up, so "0.6" gives 1. Any result other than ±1 then becomes -1.
        loss = Int(Val(s(2)) + 0.5)
        If loss <> 1 And loss <> -1 Then loss = -1
        L1 = Int(Val(s(3)) + 0.5)
        ' An L1 outside 0..3 falls back to 1.
        If L1 < 0 Or L1 > 3 Then L1 = 1
        n = Val(s(4))
        If n <= 1 Then n = 2
        WLH = Val(s(5))
        If WLH <= 0 Then WLH = 0.78
        MODENAME = s(6)
        If MODENAME <> "TM" Then MODENAME = "TE"
        L3 = Int(Val(s(8)) + 0.5)
        If L3 <> 1 And L3 <> -1 Then L3 = 1
        XMAX = Val(s(10))
        If XMAX = 0 Then XMAX = -0.000001
        FX0 = Val(s(11))
        If FX0 = 0 Then FX0 = -0.3
        imax = Val(s(12))
        If imax = 0 Then imax = -60
        L4 = Int(Val(s(13)) + 0.5)
        If L4 <> -1 And L4 <> 1 Then L4 = -1
        IDV = Val(s(14))
        If IDV < 1 Or IDV > 10 Then IDV = 4
        L2 = Int(Val(s(15)) + 0.5)
        If L2 <> 1 And L2 <> -1 Then L2 = -1
        L5 = Int(Val(s(16)) + 0.5)
        If L5 <> 1 And L5 <> -1 Then L5 = -1
        L6 = Int(Val(s(17)) + 0.5)
        If L6 <> 1 And L6 <> -1 Then L6 = -1
        ' The band counts are clamped to 1..10000, and NB1 and NB2 default to 2 and 4.
        NB1 = Val(s(18))
        If NB1 < 1 Or NB1 > 10000 Then NB1 = 2
        NB2 = Val(s(19))
        If NB2 < 1 Or NB2 > 10000 Then NB2 = 4
        '内部データの読み込み
        For i = 1 To 40 : Input(1, s(i)) : Next
        ' L1 is two independent choices. The first array goes to ALH when L1 is 0 or 2, else to NH
        ' column 0. The second goes to ALF when L1 is 0 or 1, else to NH column 1. So L1 = 3 fills
        ' both NH columns.
        For i = 1 To 40
            If L1 = 0 Or L1 = 2 Then
                ALH(i) = Val(s(i))
            Else
                NH(i, 0) = Val(s(i))
            End If
        Next
        For i = 1 To 40 : Input(1, s(i)) : Next
        For i = 1 To 40

            If L1 = 0 Or L1 = 1 Then
                ALF(i) = Val(s(i))
            Else
                NH(i, 1) = Val(s(i))
            End If
        Next
        For i = 1 To 40 : Input(1, s(i)) : Next
        For i = 1 To 40 : DH(i) = Val(s(i)) : Next
    End Sub
    ''' <summary>
    ''' Reads the parameter file only to work out DMD, and n, NB1 and NB2 are filled on the way. The
    ''' IDV slot receives the loop variable i as scratch.
    ''' </summary>
    Sub get_N_DMD_NB(ByRef n As Short, ByRef DMD As Short, ByRef NB1 As Short, ByRef NB2 As Short)
        Dim Comment1 As String = ""
        Dim ALH1(40), ALF1(40) As Double
        Dim i As Short
        Dim K1 As Double
        Dim NH1(40, 2), DH1(40) As Double
        Dim NAME1 As String
        Dim MODENAME As String = ""
        Dim WLH, imax, XMAX, FX0 As Double
        Dim L1, L2, L3, L4, L5, L6, loss1 As Short

        NAME1 = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education\NL5-0.DNL"
        FileOpen(1, NAME1, OpenMode.Input)
        Call get_data(Comment1, loss1, L1, L2, L3, L4, L5, L6, n, i, NB1, NB2, WLH, XMAX, FX0, imax, MODENAME, ALH1, ALF1, NH1, DH1)
        FileClose(1)
        ' K1 sums DH·(3.5 + NH(i,0))/WLH over the inner layers 2..n-1. NH1 column 0 is filled only
        ' when L1 is 1 or 3, and otherwise only the 3.5 term counts.
        K1 = 0
        For i = 2 To n - 1
            K1 = K1 + DH1(i) * (3.5 + NH1(i, 0)) / WLH
        Next i
        ' For example, n = 3, DH(2) = 1, NH(2,0) = 3.5 and WLH = 0.78 give K1 ≈ 8.97, Int 8, and
        ' DMD = 8·4 + 6 = 38 when loss is negative. When loss is positive the formula is 8·20 + 12
        ' = 172.
        If (loss1 < 0) Then DMD = Int(K1) * 4 + n * 2
        If (loss1 > 0) Then DMD = Int(K1) * 20 + n * 4
        ' DMD is capped at 2000.
        If (DMD > 2000) Then DMD = 2000

    End Sub

End Class
