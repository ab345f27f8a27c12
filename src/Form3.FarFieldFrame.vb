' Draws the text and frame of a result screen on a passed drawing surface: a table of mode
' constants for each layer, and the axes and labels of a far-field angle plot. Every coordinate is
' a fixed logical unit multiplied by the scale factor bai, so one layout fits any surface size.
' WAKU_FFP_moji clears the surface to white before writing, so it must run before WAKU_FFP and any
' plot drawing, or their output is wiped.
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility

Partial Friend Class Form3
	Inherits System.Windows.Forms.Form

#Region "定数表示"

	''' <summary>
	''' Writes a header line, then one row per layer, 30 units apart starting at y = 1030.
	''' Dig(1..12) holds a decimal-place count for each quantity and becomes a format string; for
	''' example, Dig(3)=2 gives "0.00", so κz 1.23456 shows as 1.23.
	''' </summary>
	Public Sub teisuu_print(ByVal obj As Object, ByVal mypen As System.Drawing.Pen, ByVal myBrush As System.Drawing.SolidBrush, ByVal myFont1 As Font, ByRef bai As Single, ByRef L1 As Short, ByRef N As Short, ByRef MODENAME As String, ByRef AL() As Double, ByRef AN(,) As Double, ByRef AX() As Double, ByRef KX() As Double, ByRef D() As Double, ByRef CF(,) As Double, ByRef WL As Double, ByRef KZ As Double, ByRef K0 As Double, ByRef Dig() As Short)
		Dim F() As String
		Dim i As Short
		ReDim F(12)
		' Only counts 0 through 7 are mapped; any other count leaves that format entry unset.
		For i = 1 To 12
			If Dig(i) = 0 Then
				F(i) = "0"
			End If
			If Dig(i) = 1 Then
				F(i) = "0.0"
			End If
			If Dig(i) = 2 Then
				F(i) = "0.00"
			End If
			If Dig(i) = 3 Then
				F(i) = "0.000"
			End If
			If Dig(i) = 4 Then
				F(i) = "0.0000"
			End If
			If Dig(i) = 5 Then
				F(i) = "0.00000"
			End If
			If Dig(i) = 6 Then
				F(i) = "0.000000"
			End If
			If Dig(i) = 7 Then
				F(i) = "0.0000000"
			End If
		Next i
		' Wavelength is held in metres and shown in micrometres, so 1.55E-6 shows as 1.55; the
		' equivalent index is κz divided by k0.
		obj.DrawString(MODENAME & Text3.Text & "モード   波長" & VB6.Format(WL * 1000000.0#, F(1)) & "μm   κz=" & VB6.Format(KZ, F(3)) & "（等価屈折率=" & VB6.Format(KZ / K0, F(4)) & "）", myFont1, myBrush, 10 * bai, 1000 * bai)
		' An odd L1 omits the AL column, and an even L1 shows AL before n.
		If L1 Mod 2 = 1 Then
			For i = 1 To N
				' The first and last layers show no thickness, only padding spaces.
				If i = 1 Or i = N Then
					obj.DrawString("第" & VB6.Format(i, "00") & " 層             ", myFont1, myBrush, 10 * bai, (1000 + i * 30) * bai)
				Else
					obj.DrawString("第" & VB6.Format(i, "00") & " 層  D=" & VB6.Format(D(i) * 1000000.0#, F(6)) & "μm", myFont1, myBrush, 10 * bai, (1000 + i * 30) * bai)
				End If
				' FNsgn supplies the sign between γx and the magnitude of KX, so the pair reads as
				' a complex value.
				obj.DrawString(" n=" & VB6.Format(AN(i, 0), F(8)) & "  γx=" & VB6.Format(AX(i), F(10)) & FNsgn(KX(i)) & "j" & VB6.Format(System.Math.Abs(KX(i)), F(11)) & "  閉込=" & VB6.Format(CF(i, 0), F(12)), myFont1, myBrush, 300 * bai, (1000 + i * 30) * bai)
			Next 
		Else
			For i = 1 To N
				If i = 1 Or i = N Then
					obj.DrawString("第" & VB6.Format(i, "00") & " 層             ", myFont1, myBrush, 10 * bai, (1000 + i * 30) * bai)
				Else
					obj.DrawString("第" & VB6.Format(i, "00") & " 層  D=" & VB6.Format(D(i) * 1000000.0#, F(6)) & "μm", myFont1, myBrush, 10 * bai, (1000 + i * 30) * bai)
				End If
				obj.DrawString(" AL=" & VB6.Format(AL(i), F(7)) & " n=" & VB6.Format(AN(i, 0), F(8)) & " γx=" & VB6.Format(AX(i), F(10)) & FNsgn(KX(i)) & "j" & VB6.Format(System.Math.Abs(KX(i)), F(11)) & " 閉込=" & VB6.Format(CF(i, 0), F(12)), myFont1, myBrush, 300 * bai, (1000 + i * 30) * bai)
			Next 
		End If
	End Sub

	''' <summary>
	''' The frame spans 600 units across (X0 ± 300) and 275 units above the baseline Y0, with the
	''' vertical axis at X0.
	''' </summary>
	Public Sub WAKU_FFP(ByVal obj As Object, ByVal mypen As System.Drawing.Pen, ByRef bai As Single, ByRef iMax As Double, ByRef X0 As Single, ByRef Y0 As Single)
		Dim i As Short
		Dim alpha As Short
		Dim Dot As Short

		' The width from the text box is set on the caller's pen, so it stays changed after
		' return.
		Dot = VB.Val(Text24.Text)
		mypen.Width = Dot
		obj.DrawRectangle(mypen, (X0 - 300) * bai, (Y0 - 275) * bai, 600 * bai, 275 * bai)
		obj.drawline(mypen, (X0 - 300) * bai, Y0 * bai, (X0 + 300) * bai, Y0 * bai)
		obj.drawline(mypen, X0 * bai, (Y0 - 275) * bai, X0 * bai, Y0 * bai)
		' Thirteen ticks, from -300 to 300 every 50 units, along the baseline.
		For alpha = -300 To 300 Step 50
			obj.drawline(mypen, (X0 + alpha) * bai, (Y0 - 4) * bai, (X0 + alpha) * bai, Y0 * bai)
		Next 
		' Six ticks on the vertical axis, from the baseline up to 250 units.
		For i = 0 To -250 Step -50
			obj.drawline(mypen, X0 * bai, (Y0 + i) * bai, (X0 + 4) * bai, (Y0 + i) * bai)
		Next

		' The caller's pen also changes colour here, for a line at 125 units, half the 250-unit
		' tick range, with its own ticks.
		mypen.Color = System.Drawing.ColorTranslator.FromWin32(VB.QBColor(11))
		obj.drawline(mypen, (X0 - 300) * bai, (Y0 - 125) * bai, (X0 + 300) * bai, (Y0 - 125) * bai)
		For alpha = -300 To 300 Step 50
			obj.drawline(mypen, (X0 + alpha) * bai, (Y0 - 128) * bai, (X0 + alpha) * bai, (Y0 - 125) * bai)
		Next 
	End Sub
	Public Sub WAKU_FFP_moji(ByVal obj As Object, ByVal myBrush As System.Drawing.SolidBrush, ByVal myFont1 As Font, ByRef bai As Single, ByRef iMax As Double, ByRef FWHM As Double)

		obj.Clear(System.Drawing.Color.White)
		obj.DrawString("半値全幅= " & VB6.Format(FWHM, "##0.0") & "[deg]", myFont1, myBrush, 480 * bai, 40 * bai)
		' The end labels use |iMax|, so the axis reads symmetric whatever the sign of iMax.
		obj.DrawString(VB6.Format(-System.Math.Abs(iMax), "##0.#") & "deg", myFont1, myBrush, 20 * bai, 310 * bai)
		obj.DrawString("0", myFont1, myBrush, 340 * bai, 310 * bai)
		obj.DrawString(VB6.Format(System.Math.Abs(iMax), "##0.#") & "deg", myFont1, myBrush, 620 * bai, 310 * bai)

	End Sub
#End Region
End Class
