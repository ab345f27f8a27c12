' Draws plot frames and their text labels on a graphics surface passed in late-bound as obj, with
' every coordinate multiplied by the scale bai. WAKU_Ey and WAKU_NFP each draw a box, a horizontal
' axis with ticks every 40 units and a vertical axis at X0 with ticks every 50 units. They then
' draw vertical lines at the running sums of D. The pen width for both comes from Text24. The
' _moji methods clear the surface before writing labels, so they have to run before the frame
' methods.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class Form3
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
#End Region 
	
	Sub WAKU_Ey(ByVal obj As Object, ByVal mypen As System.Drawing.Pen, ByRef bai As Single, ByRef L5 As Short, ByRef XMAX As Double, ByRef Xmin As Double, ByRef X0 As Single, ByRef Y0 As Single, ByRef N As Short, ByRef D() As Double)
		Dim yoko2 As Double
		Dim I, J As Short
		Dim myftick As Short
		
		' Val reads the leading number in Text24, so an empty or non-numeric box gives width 0;
		' the result is rounded into a Short.
		myftick = Val(Text24.Text)
		mypen.Width = myftick
		
		' With Xmin = 0 the box extends 200 units left of X0, spanning X0-200 to X0+400 with 16
		' ticks; otherwise it spans X0 to X0+400 with 11 ticks.
		If Xmin = 0 Then
			obj.DrawRectangle(mypen, (X0 - 200) * bai, (Y0 - 255) * bai, 600 * bai, 510 * bai)
			obj.DrawLine(mypen, (X0 - 200) * bai, Y0 * bai, (X0 + 400) * bai, Y0 * bai)
			I = -200
			Do 
				obj.DrawLine(mypen, (X0 + I) * bai, (Y0 - 4) * bai, (X0 + I) * bai, Y0 * bai)
				I = I + 40
			Loop Until I > 400
		Else
			obj.DrawRectangle(mypen, X0 * bai, (Y0 - 255) * bai, 400 * bai, 510 * bai)
			obj.DrawLine(mypen, X0 * bai, Y0 * bai, (X0 + 400) * bai, Y0 * bai)
			I = 0
			Do 
				obj.DrawLine(mypen, (X0 + I) * bai, (Y0 - 4) * bai, (X0 + I) * bai, Y0 * bai)
				I = I + 40
			Loop Until I > 400
		End If
		
		' Screen y grows downward, so J runs from 250 to -250 and places 11 ticks covering 255
		' units on each side of Y0.
		J = 250
		Do 
			obj.DrawLine(mypen, X0 * bai, (Y0 + J) * bai, (X0 + 4) * bai, (Y0 + J) * bai)
			J = J - 50
		Loop Until J < -250
		obj.DrawLine(mypen, X0 * bai, (Y0 - 255) * bai, X0 * bai, (Y0 + 255) * bai)
		
		yoko2 = 0
		
		' yoko2 sums D(2) through D(I), and each sum is mapped so that Xmin lands at X0 and |XMAX|
		' at X0+400. For example, Xmin = 0, XMAX = 2e-6 and a sum of 0.5e-6 give Int(100), a line
		' at X0+100. A negative L5 draws every sum; otherwise only the last sum is drawn, and
		' positions that truncate to 0 or less are skipped.
		For I = 2 To N - 1
			yoko2 = yoko2 + D(I)
			If (L5 < 0 Or I = N - 1) And Int(400 * (yoko2 - Xmin) / (System.Math.Abs(XMAX) - Xmin)) > 0 Then
				obj.DrawLine(mypen, CSng((X0 + Int(400 * (yoko2 - Xmin) / (System.Math.Abs(XMAX) - Xmin))) * bai), (Y0 - 255) * bai, CSng((X0 + Int(400 * (yoko2 - Xmin) / (System.Math.Abs(XMAX) - Xmin))) * bai), (Y0 + 255) * bai)
			End If
		Next I
		
	End Sub
	
	Sub WAKU_NFP(ByVal obj As Object, ByVal mypen As System.Drawing.Pen, ByRef bai As Single, ByRef L5 As Short, ByRef XMAX As Double, ByRef Xmin As Double, ByRef X0 As Single, ByRef Y0 As Single, ByRef N As Short, ByRef D() As Double)
		Dim yoko2 As Double
		Dim I, J As Short
		Dim myftick As Short
		
		myftick = Val(Text24.Text)
		mypen.Width = myftick
		
		If Xmin = 0 Then
			obj.DrawRectangle(mypen, (X0 - 200) * bai, (Y0 - 255) * bai, 600 * bai, 255 * bai)
			obj.DrawLine(mypen, (X0 - 200) * bai, Y0 * bai, (X0 + 400) * bai, Y0 * bai)
			I = -200
			Do 
				obj.DrawLine(mypen, (X0 + I) * bai, (Y0 - 4) * bai, (X0 + I) * bai, Y0 * bai)
				I = I + 40
			Loop Until I > 400
		Else
			obj.DrawRectangle(mypen, X0 * bai, (Y0 - 255) * bai, 400 * bai, 255 * bai)
			obj.DrawLine(mypen, X0 * bai, Y0 * bai, (X0 + 400) * bai, Y0 * bai)
			I = 0
			Do 
				obj.DrawLine(mypen, (X0 + I) * bai, (Y0 - 4) * bai, (X0 + I) * bai, Y0 * bai)
				I = I + 40
			Loop Until I > 400
		End If
		
		' Only the half above Y0 is ticked: J takes 0, -50 … -250, six ticks, and the axis stops
		' at Y0.
		J = 0
		Do 
			obj.DrawLine(mypen, X0 * bai, (Y0 + J) * bai, (X0 + 4) * bai, (Y0 + J) * bai)
			J = J - 50
		Loop Until J < -250
		obj.DrawLine(mypen, X0 * bai, (Y0 - 255) * bai, X0 * bai, Y0 * bai)
		
		yoko2 = 0
		
		For I = 2 To N - 1
			yoko2 = yoko2 + D(I)
			' Same placement rule as in WAKU_Ey, but each line runs only from Y0-255 down to Y0.
			If (L5 < 0 Or I = N - 1) And Int(400 * (yoko2 - Xmin) / (System.Math.Abs(XMAX) - Xmin)) > 0 Then
				obj.DrawLine(mypen, CSng(X0 + Int(400 * (yoko2 - Xmin) / (System.Math.Abs(XMAX) - Xmin))) * bai, (Y0 - 255) * bai, CSng(X0 + Int(400 * (yoko2 - Xmin) / (System.Math.Abs(XMAX) - Xmin))) * bai, Y0 * bai)
			End If
		Next I
		
	End Sub
	
	Sub WAKU_NFP_moji(ByVal obj As Object, ByVal myBrush As System.Drawing.SolidBrush, ByVal myFont1 As System.Drawing.Font, ByRef bai As Single, ByRef XMAX As Double, ByRef Xmin As Double)
		
		obj.Clear(System.Drawing.Color.White)
		' Both ends show absolute values times 1000000 with up to four decimals; only the
		' right-hand label carries μm.
		obj.DrawString(VB6.Format((System.Math.Abs(Xmin) * 1000000), "##0.####"), myFont1, myBrush, 230 * bai, 270 * bai)
		obj.DrawString(VB6.Format((System.Math.Abs(XMAX) * 1000000), "##0.####") & "μm", myFont1, myBrush, 630 * bai, 270 * bai)
	End Sub
	
	''' <summary>
	''' Frame text of the all-in-one plot: the two field frames at X0 = 250 and 950 and the near-field
	''' frame at X0 = 250 share the range XMAX, and the far-field frame at X0 = 1050 the angle iMax.
	''' </summary>
	Sub WAKU4_moji(ByVal obj As Object, ByVal myBrush As System.Drawing.SolidBrush, ByVal myFont1 As System.Drawing.Font, ByRef bai As Single, ByRef MODENAME As String, ByRef XMAX As Double, ByRef iMax As Double, ByRef FWHM As Double)
		Dim X0 As Short
		
		' Clear wipes the whole surface, so it must run before the frames are drawn.
		obj.Clear(System.Drawing.Color.White)
		obj.DrawString(MODENAME & "モード", myFont1, myBrush, 20 * bai, 0 * bai)
		' X0 takes only 250 and 950, labelling the left and right ends of the two upper frames.
		For X0 = 250 To 950 Step 700
			obj.DrawString("0", myFont1, myBrush, (X0 - 20) * bai, 295 * bai)
			obj.DrawString(VB6.Format((System.Math.Abs(XMAX) * 1000000), "##0.####") & "μm", myFont1, myBrush, (X0 + 380) * bai, 295 * bai)
		Next X0
		obj.DrawString("0", myFont1, myBrush, 230 * bai, 855 * bai)
		obj.DrawString(VB6.Format((System.Math.Abs(XMAX) * 1000000), "##0.####") & "μm", myFont1, myBrush, 630 * bai, 855 * bai)
		obj.DrawString("半値全幅= " & VB6.Format(FWHM, "##0.0") & "[deg]", myFont1, myBrush, 1180 * bai, 600 * bai)
		' The angle axis is labelled symmetrically as -|iMax|, 0 at 1040, and +|iMax|, with one
		' decimal each.
		obj.DrawString(VB6.Format(-System.Math.Abs(iMax), "##0.#") & "deg", myFont1, myBrush, 720 * bai, 870 * bai)
		obj.DrawString("0", myFont1, myBrush, 1040 * bai, 870 * bai)
		obj.DrawString(VB6.Format(System.Math.Abs(iMax), "##0.#") & "deg", myFont1, myBrush, 1320 * bai, 870 * bai)
	End Sub
End Class
