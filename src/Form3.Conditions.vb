' Keeps two condition inputs in range and copies each valid positive value into a paired text box:
' Text21 into Text11, and Text22 into Text12.
Option Strict Off
Option Explicit On
Partial Friend Class Form3
	Inherits System.Windows.Forms.Form

	Public WithEvents Text21 As System.Windows.Forms.TextBox

#Region "条件設定"
	
	Private Sub Text21_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text21.TextChanged
		' Input outside 0 to 10 is replaced by 0.1. That assignment raises TextChanged again, and
		' 0.1 then passes the check and is copied to Text11.
		If Val(Text21.Text) < 0 Or Val(Text21.Text) > 10 Then
			Text21.Text = "0.1"
		End If
		If Val(Text21.Text) > 0 Then
            Text11.Text = Text21.Text
		End If
	End Sub
	
	
	Private Sub Text21_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Text21.MouseDown
		Text21.SelectAll()
	End Sub
	
	Private Sub Text22_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text22.TextChanged
		' Values above 90 or below 0 become 90, so "120" ends up as 90 in Text12. Zero and
		' non-numeric text are never copied.
		If Val(Text22.Text) > 90 Or Val(Text22.Text) < 0 Then 
            Text22.Text = "90"
        End If
		If Val(Text22.Text) > 0 Then
            Text12.Text = Text22.Text
        End If
	End Sub
	
	
    Private Sub Text22_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Text22.MouseDown
        Text22.SelectAll()
    End Sub
#End Region
End Class
