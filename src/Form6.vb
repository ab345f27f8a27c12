Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Imports System.Drawing.Printing
Partial Friend Class Form6
	Inherits System.Windows.Forms.Form
	
	Private Sub Form6_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated 
		Timer1.Interval = 3000
		Timer1.Enabled = True
	End Sub
	
	''' <summary>
	''' Pixel sizes are converted to twips and back, so the location works out to (screen size −
	''' form size) / 2 in pixels. Only the location is applied, so the size arguments of 0 are
	''' ignored.
	''' </summary>
	Private Sub Form6_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		'フォームをスクリーン中央に表示
		Me.SetBounds(CInt(VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(Screen.PrimaryScreen.Bounds.Width) - VB6.PixelsToTwipsX(Me.Width)) / 2)), CInt(VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(Screen.PrimaryScreen.Bounds.Height) - VB6.PixelsToTwipsY(Me.Height)) / 2)), 0, 0, BoundsSpecified.Location)
		
	End Sub
	
	
	Private Sub Form6_Paint1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
		
		Dim A As Font
		Dim Brush_Renamed As SolidBrush
		
		' Set the text font and size.
		A = New Font("MS UI Gothic", 64, FontStyle.Bold)
		
		' QBColor returns a Win32 colour value from the classic 16-colour palette, and FromWin32
		' turns it into a Color.
		Brush_Renamed = New SolidBrush(ColorTranslator.FromWin32(QBColor(13))) 
		
		' Draw the text string.
		e.Graphics.DrawString("NL", A, Brush_Renamed, 10, 23)
		
		' The same brush is recoloured for the second word instead of a new one being created, so
		' only one brush needs disposing.
		Brush_Renamed.Color = ColorTranslator.FromWin32(QBColor(9))
		
		e.Graphics.DrawString("GUIDE", A, Brush_Renamed, 110, 23)
		
		A.Dispose()
		Brush_Renamed.Dispose()
		
	End Sub
	
	Private Sub Form6_Paint3(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
		
		Dim A As Font
		Dim Brush_Renamed As SolidBrush
		
		' Set the text font and size.
		A = New Font("MS Mincho", 11, FontStyle.Bold)
		
		Brush_Renamed = New SolidBrush(ColorTranslator.FromWin32(QBColor(9))) 
		
		' Draw the text string.
		e.Graphics.DrawString("Ver.5.31", A, Brush_Renamed, 280, 126)
		
		A.Dispose()
		Brush_Renamed.Dispose()
		
	End Sub
	
	Private Sub Form6_Paint4(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
		
		Dim A As Font
		Dim Brush_Renamed As SolidBrush
		
		' Set the text font and size.
		A = New Font("MS Mincho", 11, FontStyle.Bold)
		
		Brush_Renamed = New SolidBrush(ColorTranslator.FromWin32(QBColor(7))) 
		
		' Draw the text string.
		e.Graphics.DrawString("Copyright© 1990-2013 Taro Sample" & vbCrLf & "Copyright© 1991-1996 Microsoft Corporation.", A, Brush_Renamed, 18, 150)
		
		A.Dispose()
		Brush_Renamed.Dispose()
		
	End Sub
	
	
	Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
		Me.Close()
	End Sub
End Class
