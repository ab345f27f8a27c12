' Lets the user pick a .NL5 data file from a folder, which defaults to Education under My
' Documents, and preview its first field. Loading the form, or pressing Enter in TextBox2, fills
' ListBox1 with file names relative to that folder, and selecting one shows its comment. Command2
' or a double-click copies the file to NL5.tmp, reads its type field and closes Form2 and Form3,
' showing Form3 again only when the type is negative. Every handler that opens a file uses channel
' 1 and closes it on both the normal and the error path.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class Form8
	Inherits System.Windows.Forms.Form
	
	
	Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
		
		Dim buf As String
		Dim file1 As String
		Dim srcfile As String
		Dim srcdat(40) As String
		Dim typ As Short
		
		On Error GoTo err
		
		' typ = 0 normal
		' typ = 1 Fly
		' typ<0 Fly+Read
		
		buf = TextBox2.Text & "\" & ListBox1.SelectedItem
		file1 = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education\NL5.tmp"
		' The chosen file is first copied to NL5.tmp in the data folder, then read only for its
		' type field.
		FileCopy(buf, file1)
		    endflag = False
		' Only the first two delimited fields are read. The second is the type, and Val turns
		' non-numeric text into 0, which counts as normal.
		FileOpen(1, buf, OpenMode.Input)
		Input(1, srcdat(1))
		Input(1, srcdat(2))
		typ = CShort(Val(srcdat(2)))
		FileClose(1)
        endflag = False
		Me.Close()
		Form2.Close()
		Form3.Close()
		If typ < 0 Then
			Form3.Visible = True
		End If
		Exit Sub
' Any failure here, whether in the copy or the read, is reported as a missing file.
err: 
		FileClose(1)
		buf = MsgBox("ファイルが見つかりません。")
		Exit Sub
		
	End Sub
	
	
	Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
		Me.Close()
	End Sub
	
	
	Private Sub Form8_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		'フォームサイズを固定(MaximizeBoxがFalseなので必要なし)
		endflag = True
		VBRemoveMenu(Me, RemoveMenuEnum.rmMaximize)
		
		'フォームをスクリーン中央に表示
		Me.SetBounds(CInt(VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(Screen.PrimaryScreen.Bounds.Width) - VB6.PixelsToTwipsX(Me.Width)) / 2)), CInt(VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(Screen.PrimaryScreen.Bounds.Height) - VB6.PixelsToTwipsY(Me.Height)) / 2)), 0, 0, BoundsSpecified.Location)
		
		endflag = False
		
		Dim file1 As String
		
		Dim f() As String
		Dim nf As Integer
		
		file1 = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education"
		TextBox2.Text = file1
		
		If file1 = "" Or Not System.IO.Directory.Exists(file1) Then Exit Sub
		f = System.IO.Directory.GetFiles(file1, "*")
		'VBではFindFileが無いので、listbox1に書いて逃げる
		ListBox1.Items.Clear()
		For nf = 0 To f.Length - 1
			' Only the last three characters are tested, and only all-upper or all-lower case
			' matches. The prefix removed is the folder length plus one separator: folder C:\D (4
			' characters) and file C:\D\a.NL5 (10 characters) give Right(…, 5) = a.NL5.
			If Microsoft.VisualBasic.Right(f(nf), 3) = "NL5" Or Microsoft.VisualBasic.Right(f(nf), 3) = "nl5" Then 
				If Microsoft.VisualBasic.Right(file1, 1) = "\" Then
					ListBox1.Items.Add(Microsoft.VisualBasic.Right(f(nf), Len(f(nf)) - Len(file1)))
				Else
					ListBox1.Items.Add(Microsoft.VisualBasic.Right(f(nf), Len(f(nf)) - Len(file1) - 1))
				End If
			End If
		Next 
		
	End Sub
	
	Private Sub Form8_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
		
		
	End Sub
	
	Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
		
		Dim file1 As String
		Dim buf As String
		
		Dim Comment As String
		
		Comment = ""
		
		On Error GoTo err
		If ListBox1.SelectedItem Is Nothing Then Exit Sub
		buf = TextBox2.Text & "\" & ListBox1.SelectedItem
		FileOpen(1, buf, OpenMode.Input)
		' Only the first field is read, and it is shown as the file's comment.
		Input(1, Comment)
		TextBox1.Text = Comment
		FileClose(1)
		Exit Sub
err: 
		FileClose(1)
		buf = MsgBox("ファイルが見つかりません。")
		
	End Sub
	
	Private Sub ListBox1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick
		
		Dim buf As String
		Dim file1 As String
		Dim srcfile As String
		Dim srcdat(40) As String
		Dim typ As Short
		
		On Error GoTo err
		
		' typ = 0 normal
		' typ = 1 Fly
		' typ<0 Fly+Read
        buf = TextBox2.Text & "\" & ListBox1.SelectedItem
		file1 = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education\NL5.tmp"
		FileCopy(buf, file1)
	  endflag = False
		FileOpen(1, buf, OpenMode.Input)
		Input(1, srcdat(1))
		Input(1, srcdat(2))
		typ = CShort(Val(srcdat(2)))
		FileClose(1)
        endflag = False
		' Unlike Command2, this path hides the chooser instead of closing it.
		Me.Hide()
		Form2.Close()
		Form3.Close()
		If typ < 0 Then
			Form3.Visible = True
		End If
		Exit Sub
err: 
		FileClose(1)
		buf = MsgBox("ファイルが見つかりません。")
		Exit Sub
		
	End Sub
	
	
	Private Sub TextBox2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
		Dim inputStr As String

		Dim f() As String
		Dim nf As Integer

		' リターンキー入力の場合、指定されたディレクトリ配下の全てのファイル名を表示する
		If e.KeyChar = Chr(13) Then
			inputStr = TextBox2.Text

			If inputStr = "" Then Exit Sub
			' A missing folder leaves the previous list in place, because the list is cleared only
			' after this check.
			If Not System.IO.Directory.Exists(inputStr) Then MsgBox("フォルダが見つかりません。") : Exit Sub
			f = System.IO.Directory.GetFiles(inputStr, "*")
			'VBではFindFileが無いので、listbox1に書いて逃げる
			ListBox1.Items.Clear()
			For nf = 0 To f.Length - 1
				If Microsoft.VisualBasic.Right(f(nf), 3) = "NL5" Or Microsoft.VisualBasic.Right(f(nf), 3) = "nl5" Then
					If Microsoft.VisualBasic.Right(inputStr, 1) = "\" Then
						ListBox1.Items.Add(Microsoft.VisualBasic.Right(f(nf), Len(f(nf)) - Len(inputStr)))
					Else
						ListBox1.Items.Add(Microsoft.VisualBasic.Right(f(nf), Len(f(nf)) - Len(inputStr) - 1))
					End If
				End If
			Next nf
		End If
		
	End Sub
End Class
