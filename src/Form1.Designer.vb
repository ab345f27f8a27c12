<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class Form1
#Region "Windows フォーム デザイナーで生成されたコード "

	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは Windows フォーム デザイナーで必要です。
		InitializeComponent()
	End Sub

	'Form1 は、コンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Windows フォーム デザイナーで必要です。
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents NlayWay As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents NSp3 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents NlayVer As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents NlayHelp As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
	Public WithEvents TextBox1 As System.Windows.Forms.TextBox
	Public WithEvents TextBox2 As System.Windows.Forms.TextBox
	Public WithEvents Command3 As System.Windows.Forms.Button
	Public WithEvents Command2 As System.Windows.Forms.Button
	Public WithEvents Command1 As System.Windows.Forms.Button
	Public WithEvents Line2 As Microsoft.VisualBasic.PowerPacks.LineShape
	Public WithEvents Line1 As Microsoft.VisualBasic.PowerPacks.LineShape
	Public WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
	'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
	'Windows フォーム デザイナーを使って修正できます。
	'コード エディタを使って修正しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.Command3 = New System.Windows.Forms.Button
		Me.Command2 = New System.Windows.Forms.Button
		Me.Command1 = New System.Windows.Forms.Button
		Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
		Me.Line2 = New Microsoft.VisualBasic.PowerPacks.LineShape
		Me.Line1 = New Microsoft.VisualBasic.PowerPacks.LineShape
		Me.MainMenu1 = New System.Windows.Forms.MenuStrip
		Me.NlayHelp = New System.Windows.Forms.ToolStripMenuItem
		Me.NlayWay = New System.Windows.Forms.ToolStripMenuItem
		Me.NSp3 = New System.Windows.Forms.ToolStripSeparator
		Me.NlayVer = New System.Windows.Forms.ToolStripMenuItem
		Me.TextBox1 = New System.Windows.Forms.TextBox
		Me.TextBox2 = New System.Windows.Forms.TextBox
		Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
		Me.ListBox1 = New System.Windows.Forms.ListBox
		Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape
		Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape
		Me.MainMenu1.SuspendLayout()
		Me.SuspendLayout()
		'
		'Command3
		'
		Me.Command3.BackColor = System.Drawing.SystemColors.Control
		Me.Command3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command3.Location = New System.Drawing.Point(8, 80)
		Me.Command3.Name = "Command3"
		Me.Command3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command3.Size = New System.Drawing.Size(73, 25)
		Me.Command3.TabIndex = 2
		Me.Command3.Text = "終　　了"
		Me.ToolTip1.SetToolTip(Me.Command3, "NL Guide を終了します")
		Me.Command3.UseVisualStyleBackColor = False
		'
		'Command2
		'
		Me.Command2.BackColor = System.Drawing.SystemColors.Control
		Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command2.Location = New System.Drawing.Point(249, 34)
		Me.Command2.Name = "Command2"
		Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command2.Size = New System.Drawing.Size(121, 25)
		Me.Command2.TabIndex = 1
		Me.Command2.Text = "計算結果の読込"
		Me.ToolTip1.SetToolTip(Me.Command2, "選択した結果保存ファイルを、読み込みます。")
		Me.Command2.UseVisualStyleBackColor = False
		'
		'Command1
		'
		Me.Command1.BackColor = System.Drawing.SystemColors.Control
		Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command1.Location = New System.Drawing.Point(8, 40)
		Me.Command1.Name = "Command1"
		Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command1.Size = New System.Drawing.Size(73, 25)
		Me.Command1.TabIndex = 0
		Me.Command1.Text = "新規計算"
		Me.ToolTip1.SetToolTip(Me.Command1, "初めての時は、ここを選択して下さい")
		Me.Command1.UseVisualStyleBackColor = False
		'
		'ShapeContainer1
		'
		Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
		Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
		Me.ShapeContainer1.Name = "ShapeContainer1"
		Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape2, Me.LineShape1, Me.Line2, Me.Line1})
		Me.ShapeContainer1.Size = New System.Drawing.Size(396, 350)
		Me.ShapeContainer1.TabIndex = 8
		Me.ShapeContainer1.TabStop = False
		'
		'Line2
		'
		Me.Line2.BorderColor = System.Drawing.Color.White
		Me.Line2.Name = "Line2"
		Me.Line2.X1 = 0
		Me.Line2.X2 = 392
		Me.Line2.Y1 = 1
		Me.Line2.Y2 = 1
		'
		'Line1
		'
		Me.Line1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.Line1.Name = "Line1"
		Me.Line1.X1 = 0
		Me.Line1.X2 = 392
		Me.Line1.Y1 = 0
		Me.Line1.Y2 = 0
		'
		'MainMenu1
		'
		Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NlayHelp})
		Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
		Me.MainMenu1.Name = "MainMenu1"
		Me.MainMenu1.Size = New System.Drawing.Size(396, 24)
		Me.MainMenu1.TabIndex = 9
		'
		'NlayHelp
		'
		Me.NlayHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NlayWay, Me.NSp3, Me.NlayVer})
		Me.NlayHelp.Name = "NlayHelp"
		Me.NlayHelp.Size = New System.Drawing.Size(70, 20)
		Me.NlayHelp.Text = "　ヘルプ(&H)"
		'
		'NlayWay
		'
		Me.NlayWay.Name = "NlayWay"
		Me.NlayWay.ShortcutKeys = System.Windows.Forms.Keys.F1
		Me.NlayWay.Size = New System.Drawing.Size(139, 22)
		Me.NlayWay.Text = "使用法"
		'
		'NSp3
		'
		Me.NSp3.Name = "NSp3"
		Me.NSp3.Size = New System.Drawing.Size(136, 6)
		'
		'NlayVer
		'
		Me.NlayVer.Name = "NlayVer"
		Me.NlayVer.Size = New System.Drawing.Size(139, 22)
		Me.NlayVer.Text = "バージョン情報"
		'
		'TextBox1
		'
		Me.TextBox1.AcceptsReturn = True
		Me.TextBox1.BackColor = System.Drawing.SystemColors.Window
		Me.TextBox1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TextBox1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TextBox1.Location = New System.Drawing.Point(119, 304)
		Me.TextBox1.MaxLength = 0
		Me.TextBox1.Multiline = True
		Me.TextBox1.Name = "TextBox1"
		Me.TextBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TextBox1.Size = New System.Drawing.Size(265, 33)
		Me.TextBox1.TabIndex = 4
		Me.TextBox1.Text = "コメント" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
		'
		'TextBox2
		'
		Me.TextBox2.AcceptsReturn = True
		Me.TextBox2.BackColor = System.Drawing.SystemColors.Window
		Me.TextBox2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TextBox2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TextBox2.Location = New System.Drawing.Point(119, 65)
		Me.TextBox2.MaxLength = 0
		Me.TextBox2.Name = "TextBox2"
		Me.TextBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TextBox2.Size = New System.Drawing.Size(265, 19)
		Me.TextBox2.TabIndex = 3
		Me.TextBox2.Text = "Text2"
		'
		'OpenFileDialog1
		'
		Me.OpenFileDialog1.FileName = "OpenFileDialog1"
		'
		'ListBox1
		'
		Me.ListBox1.FormattingEnabled = True
		Me.ListBox1.ItemHeight = 12
		Me.ListBox1.Location = New System.Drawing.Point(119, 90)
		Me.ListBox1.Name = "ListBox1"
		Me.ListBox1.Size = New System.Drawing.Size(265, 208)
		Me.ListBox1.TabIndex = 10
		'
		'LineShape1
		'
		Me.LineShape1.BorderColor = System.Drawing.Color.Silver
		Me.LineShape1.Name = "LineShape1"
		Me.LineShape1.X1 = 0
		Me.LineShape1.X2 = 400
		Me.LineShape1.Y1 = 24
		Me.LineShape1.Y2 = 24
		'
		'LineShape2
		'
		Me.LineShape2.BorderColor = System.Drawing.Color.White
		Me.LineShape2.Name = "LineShape2"
		Me.LineShape2.X1 = 0
		Me.LineShape2.X2 = 400
		Me.LineShape2.Y1 = 25
		Me.LineShape2.Y2 = 25
		'
		'Form1
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(396, 350)
		Me.Controls.Add(Me.ListBox1)
		Me.Controls.Add(Me.TextBox1)
		Me.Controls.Add(Me.TextBox2)
		Me.Controls.Add(Me.Command3)
		Me.Controls.Add(Me.Command2)
		Me.Controls.Add(Me.Command1)
		Me.Controls.Add(Me.MainMenu1)
		Me.Controls.Add(Me.ShapeContainer1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(158, 256)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "Form1"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "NL GUIDE"
		Me.MainMenu1.ResumeLayout(False)
		Me.MainMenu1.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
	Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
	Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
	Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
#End Region
End Class
