Option Strict Off
Option Explicit On
''' <summary>
''' Sets the digit counts (0 to 7 decimals) of Documents\Education\digit.tmp, which teisuu_hyouji
''' and pd_PrintPage read. Items 2, 5 and 9 are not used there and are written back as read.
''' </summary>
Friend Class Form7
	Inherits System.Windows.Forms.Form

	Public WithEvents Command1 As System.Windows.Forms.Button
	Public WithEvents Command2 As System.Windows.Forms.Button
	''' <summary>
	''' Keta and digit are used at indexes 1 to 12, and element 0 stays unused. Keta(i) stays
	''' Nothing for each item with an empty label, so every loop over Keta checks for Nothing.
	''' </summary>
	Private Keta(12) As System.Windows.Forms.NumericUpDown
	Private digit(12) As Short
	Private FNum As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education\digit.tmp"

	Public Sub New()
		MyBase.New()
		' Koumoku(i) labels item i. The empty entries (0, 2, 5, 9) get no row, so the dialog shows
		' nine spinners (items 1, 3, 4, 6, 7, 8, 10, 11, 12).
		Dim Koumoku() As String = {"", "波長", "", "κz", "等価屈折率", "", "厚さ D", "AL", "n", "", "γx 実部", "γx 虚部", "閉込"}
		Dim Label1 As System.Windows.Forms.Label
		Dim i As Short
		' y is the top of the next row and grows by 26 per shown row. With nine rows it ends at 12
		' + 9×26 = 246, which puts the buttons at 254 and makes the client area 290 high.
		Dim y As Integer = 12
		For i = 1 To 12
			If Koumoku(i) <> "" Then
				Label1 = New System.Windows.Forms.Label
				Label1.Location = New System.Drawing.Point(16, y + 2)
				Label1.Size = New System.Drawing.Size(100, 17)
				Label1.Text = Koumoku(i)
				Keta(i) = New System.Windows.Forms.NumericUpDown
				Keta(i).Location = New System.Drawing.Point(120, y)
				Keta(i).Size = New System.Drawing.Size(49, 19)
				' With the default minimum of 0, each count is kept in 0 to 7.
				Keta(i).Maximum = 7
				Me.Controls.Add(Label1)
				Me.Controls.Add(Keta(i))
				y = y + 26
			End If
		Next i
		Me.Command1 = New System.Windows.Forms.Button
		Me.Command1.Location = New System.Drawing.Point(16, y + 8)
		Me.Command1.Size = New System.Drawing.Size(73, 25)
		Me.Command1.Text = "ＯＫ"
		Me.Command2 = New System.Windows.Forms.Button
		Me.Command2.Location = New System.Drawing.Point(104, y + 8)
		Me.Command2.Size = New System.Drawing.Size(73, 25)
		Me.Command2.Text = "キャンセル"
		Me.Controls.Add(Me.Command1)
		Me.Controls.Add(Me.Command2)
		Me.AcceptButton = Me.Command1
		Me.CancelButton = Me.Command2
		Me.ClientSize = New System.Drawing.Size(194, y + 44)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "表示桁数"
	End Sub

	Private Sub Form7_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim i As Short
		' Reads the twelve values in file order through file number 1. A missing or shorter file
		' makes Input raise an error before any spinner is set.
		FileOpen(1, FNum, OpenMode.Input)
		For i = 1 To 12
			Input(1, digit(i))
		Next i
		FileClose(1)
		For i = 1 To 12
			' Only shown items take their value, and hidden items keep what was read. A read value
			' outside 0 to 7 makes the Value setter throw.
			If Not Keta(i) Is Nothing Then Keta(i).Value = digit(i)
		Next i
	End Sub

	''' <summary>
	''' Writes the twelve counts back as Form3_Load writes its defaults.
	''' </summary>
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		Dim i As Short
		For i = 1 To 12
			' Value is a Decimal; under Option Strict Off it converts to Short on assignment.
			If Not Keta(i) Is Nothing Then digit(i) = Keta(i).Value
		Next i
		' Output mode replaces the whole file. Write puts each count as a comma-separated field,
		' so a later Input reads them back in the same order.
		FileOpen(1, FNum, OpenMode.Output)
		For i = 1 To 12
			Write(1, digit(i))
		Next i
		FileClose(1)
		Me.Close()
	End Sub

	''' <summary>
	''' Cancel closes without writing, so the file keeps its previous counts.
	''' </summary>
	Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
		Me.Close()
	End Sub
End Class
