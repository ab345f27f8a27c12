' The form is the start screen: it lists files ending in NL5 or nl5 from the Education folder
' under My Documents, shows the first field of the selected file, and opens a file by copying it
' to NL5.tmp and switching to Form3. Command1 instead hides this form and shows Form2 for new
' input. The shared endflag decides whether closing this form ends the process, so each path that
' hides the form sets it False first. Load also refuses a second running copy, prepares an
' ApplicationContext that replaces a closed main form with a new Form6, and then shows Form6
' modally.
Imports Microsoft.VisualBasic.Compatibility

Friend Class Form1
	Inherits System.Windows.Forms.Form
	Shared mainApplicationContext As System.Windows.Forms.ApplicationContext

	<System.STAThread()> Public Shared Sub Main()
		' Runs the message loop with the default Form1 instance as the main form, so the loop ends
		' when that instance closes.
		System.Windows.Forms.Application.Run(Form1)
	End Sub

	''' <summary>
	''' Makes a new Form6 the context's main form and shows it, so the context keeps a live main
	''' form after the watched Form1 closes.
	''' </summary>
	Private Shared Sub f_Closed(ByVal sender As Object, ByVal e As System.EventArgs)
		Dim f As Form6 = New Form6
		mainApplicationContext.MainForm = f
		f.Show()
	End Sub

	Private Sub Form1_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		'Ｆｏｒｍ１を閉じてデータ管理画面に入る場合はFormClosed時にTRUEにしておく必要がある。
		If endflag = True Then End
	End Sub

	Public Sub NlayVer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NlayVer.Click
		Form5.ShowDialog()
	End Sub

	Public Sub NlayWay_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NlayWay.Click
		' The window handle becomes the parent for the help viewer that ShellExecute opens.
		Dim TH_Hw As Integer = Me.Handle.ToInt32()
		' The path is built from the current directory, so the help page is found only when the
		' working directory holds the NLhlp folder.
		Dim OPEN_L As String = CurDir() & "\NLhlp\gamen1.htm"
		' A null verb opens the page with its default handler, and the return code is not checked.
		Dim ret As Integer = ShellExecute(TH_Hw, vbNullString, OPEN_L, vbNullString, "\", SW_SHOWNORMAL)
	End Sub

	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click

		'入力データの設定（Form2へ）
		endflag = False
		Me.Hide()
		Form2.Visible = True

	End Sub

	Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
		On Error GoTo Event_hdr
		Dim NLfile, Ei, Di As String
		Dim Di_t(40) As String
		Dim Zyougen As Short
		'計算結果の読込　（元となるファイルをNL5.tmpとしてコピー　１行目の実用上限をバックアップ）
		Ei = ""
		endflag = False
		NLfile = Me.TextBox2.Text & "\" & (Me.ListBox1.SelectedItem)
		Di = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education\NL5.tmp"
		' FileCopy overwrites NL5.tmp in the data folder. Any failure here, including no
		' selection, jumps to the "file not found" message.
		FileCopy(NLfile, Di)
		' Input reads one comma or line delimited field per call, so the first two calls take the
		' file's first two fields.
		FileOpen(1, NLfile, OpenMode.Input)
		Input(1, Di_t(1))
		Input(1, Di_t(2))
		' Val keeps the leading number, so "120kg" gives 120 and text gives 0. A value above 32767
		' overflows Short and goes to Event_hdr.
		Zyougen = Val(Di_t(2))
		FileClose(1)
		endflag = False

		'計算結果の読込　（結果処理ファイルＷＡＫＡＺの一画面目を表示する。）
		Me.Hide()
		' Form2 is closed before Form3 appears, so only the result screen remains.
		Form2.Close()
		Form3.Visible = True
		Exit Sub
' Every error lands here, whatever the cause, and FileClose(1) releases the file if Input failed
' after FileOpen.
Event_hdr:
		FileClose(1)
		MsgBox("ファイルが見つかりません。")
	End Sub

	Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
		End
	End Sub

	Private Sub Form1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
		endflag = True

		' Two or more processes with this name means another copy is already running.
		If 2 <= System.Diagnostics.Process.GetProcessesByName(System.Diagnostics.Process.GetCurrentProcess.ProcessName).Length Then
			System.Windows.Forms.MessageBox.Show("多重起動はできません。")
			Me.Close()
		End If

		'メニューの最大化ボタン、最小化ボタンを消して、フォームを中央に表示する
		VBRemoveMenu(Me, RemoveMenuEnum.rmMaximize)
		' Centers the form by halving the twip difference between screen and form, then converting
		' back. For example, a 1920 px screen and a 400 px form give x = 760. Only the location is
		' changed.
		Me.SetBounds(VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width) - VB6.PixelsToTwipsX(Me.Width)) / 2), VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) - VB6.PixelsToTwipsY(Me.Height)) / 2), 0, 0, System.Windows.Forms.BoundsSpecified.Location)
		endflag = False
		Dim S As String
		Dim File() As String
		Dim Cnt As Integer
		'初期値のパス
		S = My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\Education"
		Me.TextBox2.Text = S
		'パスが選択されたとき
		If S <> "" And IO.Directory.Exists(S) Then
			'選択フォルダの保存内容を表示
			File = IO.Directory.GetFiles(S, "*")
			ListBox1.Items.Clear()
			For Cnt = 0 To File.Length - 1
				' Matches only the exact cases NL5 and nl5, so a file ending in Nl5 is left out.
				If StrComp(Microsoft.VisualBasic.Right(File(Cnt), 3), "NL5") = 0 Or StrComp(Microsoft.VisualBasic.Right(File(Cnt), 3), "nl5") = 0 Then
					' Strips the folder prefix, plus one more character for the separator when S
					' lacks a trailing backslash. For example, "C:\Ed\a.NL5" with S = "C:\Ed"
					' keeps the last 11 - 5 - 1 = 5 characters, "a.NL5".
					If Microsoft.VisualBasic.Right(S, 1) = "\" Then
						ListBox1.Items.Add(Microsoft.VisualBasic.Right(File(Cnt), Len(File(Cnt)) - Len(S)))
					Else
						ListBox1.Items.Add(Microsoft.VisualBasic.Right(File(Cnt), Len(File(Cnt)) - Len(S) - 1))
					End If
				End If
			Next
		End If

		'EXIT時の処理を追加
		mainApplicationContext = New System.Windows.Forms.ApplicationContext
		' The handler is attached to this new instance, not to Me, so only its closing triggers
		' f_Closed.
		Dim MyF1 As New Form1
		AddHandler MyF1.FormClosed, AddressOf f_Closed
		mainApplicationContext.MainForm = MyF1


		' ShowDialog blocks here until Form6 closes, so Load finishes only after that.
		Form6.ShowDialog()

	End Sub

	Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
		Dim Di As String '保存ファイル名
		Dim NLfile As String
		Dim Koumoku As String '計算内容
		Dim Di_t7 As String 'ファイルの7行目
		Di_t7 = ""
		Koumoku = ""
		' The list fires this event with no selection, for example after Items.Clear, so that case
		' exits before any file is opened.
		If Me.ListBox1.SelectedItem Is Nothing Then Exit Sub
		On Error GoTo Event_hdr
		NLfile = Me.TextBox2.Text & "\" & (Me.ListBox1.SelectedItem)
		FileOpen(1, NLfile, OpenMode.Input)
		Input(1, Koumoku)
		Me.TextBox1.Text = Koumoku
		FileClose(1)
		Exit Sub
Event_hdr:
		FileClose(1)
		MsgBox("ファイルが見つかりません。")
	End Sub

	''' <summary>
	''' Follows the same copy, read, hide and show steps as Command2_Click, so changes to one must
	''' be made to both.
	''' </summary>
	Private Sub ListBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick
		On Error GoTo Event_hdr
		Dim NLfile, Ei, Di As String
		Dim Di_t(40) As String
		Dim Zyougen As Short
		'計算結果の読込　（元となるファイルをNL5.tmpとしてコピー　１行目の実用上限をバックアップ）
		Ei = ""
		endflag = False
		NLfile = Me.TextBox2.Text & "\" & (Me.ListBox1.SelectedItem)
		Di = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Education\NL5.tmp"
		FileCopy(NLfile, Di)
		FileOpen(1, NLfile, OpenMode.Input)
		Input(1, Di_t(1))
		Input(1, Di_t(2))
		Zyougen = Val(Di_t(2))
		FileClose(1)

		endflag = False
		Me.Hide()
		Form2.Close()
		Form3.Visible = True
		Exit Sub
Event_hdr:
		FileClose(1)
		MsgBox("ファイルが見つかりません。")
	End Sub

	Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
		' Only Enter reloads the list, and other keys are typed normally.
		If e.KeyChar = ControlChars.Cr Then
			'ＥＮＴＥＲ
			Dim File() As String
			Dim Folder As String
			Dim Cnt As Integer
			Folder = Me.TextBox2.Text
			'パスが選択されたとき
			If Folder <> "" Then
				' A missing folder leaves the current list unchanged, and so does empty text.
				If Not IO.Directory.Exists(Folder) Then MsgBox("フォルダが見つかりません。") : Exit Sub
				'選択フォルダの保存内容を表示
				File = IO.Directory.GetFiles(Folder, "*")
				ListBox1.Items.Clear()
				For Cnt = 0 To File.Length - 1
					If StrComp(Microsoft.VisualBasic.Right(File(Cnt), 3), "NL5") = 0 Or StrComp(Microsoft.VisualBasic.Right(File(Cnt), 3), "nl5") = 0 Then
						If Microsoft.VisualBasic.Right(Folder, 1) = "\" Then
							ListBox1.Items.Add(Microsoft.VisualBasic.Right(File(Cnt), Len(File(Cnt)) - Len(Folder)))
						Else
							ListBox1.Items.Add(Microsoft.VisualBasic.Right(File(Cnt), Len(File(Cnt)) - Len(Folder) - 1))
						End If
					End If
				Next
			End If
		End If
	End Sub

	''' <summary>
	''' VisibleChanged fires on Hide as well as Show, so every switch recenters the form and resets
	''' TextBox2 to the default folder, discarding a typed path.
	''' </summary>
	Private Sub Form1_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
		endflag = True

		'メニューの最大化ボタン、最小化ボタンを消して、フォームを中央に表示する
		VBRemoveMenu(Me, RemoveMenuEnum.rmMaximize)
		Me.SetBounds(VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width) - VB6.PixelsToTwipsX(Me.Width)) / 2), VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) - VB6.PixelsToTwipsY(Me.Height)) / 2), 0, 0, System.Windows.Forms.BoundsSpecified.Location)
		endflag = False
		Dim S As String
		Dim File() As String
		Dim Cnt As Integer
		'初期値のパス
		S = My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\Education"
		Me.TextBox2.Text = S
		'パスが選択されたとき
		If S <> "" And IO.Directory.Exists(S) Then
			'選択フォルダの保存内容を表示
			File = IO.Directory.GetFiles(S, "*")
			ListBox1.Items.Clear()
			For Cnt = 0 To File.Length - 1
				If StrComp(Microsoft.VisualBasic.Right(File(Cnt), 3), "NL5") = 0 Or StrComp(Microsoft.VisualBasic.Right(File(Cnt), 3), "nl5") = 0 Then
					If Microsoft.VisualBasic.Right(S, 1) = "\" Then
						ListBox1.Items.Add(Microsoft.VisualBasic.Right(File(Cnt), Len(File(Cnt)) - Len(S)))
					Else
						ListBox1.Items.Add(Microsoft.VisualBasic.Right(File(Cnt), Len(File(Cnt)) - Len(S) - 1))
					End If
				End If
			Next
		End If
	End Sub
End Class
