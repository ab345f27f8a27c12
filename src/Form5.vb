Option Strict Off
Option Explicit On
''' <summary>
''' The version dialog of Help → バージョン情報: the program's name and the version that the splash
''' (Form6) shows.
''' </summary>
Friend Class Form5
	Inherits System.Windows.Forms.Form

	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Command1 As System.Windows.Forms.Button

	''' <summary>
	''' Builds the dialog in code: an 18-point bold title above the version label, with OK below.
	''' The form is fixed-size, has no minimise or maximise box and stays out of the taskbar.
	''' </summary>
	Public Sub New()
		MyBase.New()
		Me.Label1 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Command1 = New System.Windows.Forms.Button
		Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 18, System.Drawing.FontStyle.Bold)
		Me.Label1.Location = New System.Drawing.Point(16, 16)
		Me.Label1.Size = New System.Drawing.Size(240, 32)
		Me.Label1.Text = "NL GUIDE"
		Me.Label2.Location = New System.Drawing.Point(16, 56)
		Me.Label2.Size = New System.Drawing.Size(240, 17)
		Me.Label2.Text = "Ver.5.31"
		Me.Command1.Location = New System.Drawing.Point(96, 88)
		Me.Command1.Size = New System.Drawing.Size(73, 25)
		Me.Command1.Text = "ＯＫ"
		' AcceptButton lets Enter press OK, so the keyboard alone closes the dialog.
		Me.AcceptButton = Me.Command1
		Me.ClientSize = New System.Drawing.Size(264, 128)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Command1)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.ShowInTaskbar = False
		' CenterParent centres the dialog on its owner when it is opened with ShowDialog.
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "バージョン情報"
	End Sub

	''' <summary>
	''' Closing is the only action: nothing is saved or returned to the caller.
	''' </summary>
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		Me.Close()
	End Sub
End Class
