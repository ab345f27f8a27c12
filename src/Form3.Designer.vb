<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form3
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Command2 As System.Windows.Forms.Button
    Public WithEvents Command3 As System.Windows.Forms.Button
    Public WithEvents Command4 As System.Windows.Forms.Button
    Public WithEvents Command5 As System.Windows.Forms.Button
    Public WithEvents Command6 As System.Windows.Forms.Button
    Public WithEvents Command8 As System.Windows.Forms.Button
    Public WithEvents Command9 As System.Windows.Forms.Button
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents Text30 As System.Windows.Forms.TextBox
    Public WithEvents NlayRead As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents NlayWrite As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents PrinterShow As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents NSp1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents NlayInt As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents NSp2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents NlayEnd As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents NlayFile As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents NlayCopyPicture As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents NlayCopyText As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents NlayEdit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents NlayInput As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents NlayMenu As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents NlayWindow As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents NlayWay As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents NSp3 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents NlayVer As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents NlayHelp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Picture1 = New System.Windows.Forms.PictureBox
        Me.Text1 = New System.Windows.Forms.TextBox
        Me.Text30 = New System.Windows.Forms.TextBox
        Me.Command2 = New System.Windows.Forms.Button
        Me.Command3 = New System.Windows.Forms.Button
        Me.Command4 = New System.Windows.Forms.Button
        Me.Command5 = New System.Windows.Forms.Button
        Me.Command6 = New System.Windows.Forms.Button
        Me.Command8 = New System.Windows.Forms.Button
        Me.Command9 = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.Text20 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Text21 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Text22 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Text14 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Text18 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Text2 = New System.Windows.Forms.TextBox
        Me.Text3 = New System.Windows.Forms.TextBox
        Me.Text4 = New System.Windows.Forms.TextBox
        Me.Text5 = New System.Windows.Forms.TextBox
        Me.Text6 = New System.Windows.Forms.TextBox
        Me.Text7 = New System.Windows.Forms.TextBox
        Me.Text10 = New System.Windows.Forms.TextBox
        Me.Text11 = New System.Windows.Forms.TextBox
        Me.Text12 = New System.Windows.Forms.TextBox
        Me.Text13 = New System.Windows.Forms.TextBox
        Me.Text15 = New System.Windows.Forms.TextBox
        Me.Text16 = New System.Windows.Forms.TextBox
        Me.Text17 = New System.Windows.Forms.TextBox
        Me.Text24 = New System.Windows.Forms.TextBox
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.NlayFile = New System.Windows.Forms.ToolStripMenuItem
        Me.NlayRead = New System.Windows.Forms.ToolStripMenuItem
        Me.NlayWrite = New System.Windows.Forms.ToolStripMenuItem
        Me.PrinterShow = New System.Windows.Forms.ToolStripMenuItem
        Me.NSp1 = New System.Windows.Forms.ToolStripSeparator
        Me.NlayInt = New System.Windows.Forms.ToolStripMenuItem
        Me.NSp2 = New System.Windows.Forms.ToolStripSeparator
        Me.NlayEnd = New System.Windows.Forms.ToolStripMenuItem
        Me.NlayEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.NlayCopyPicture = New System.Windows.Forms.ToolStripMenuItem
        Me.NlayCopyText = New System.Windows.Forms.ToolStripMenuItem
        Me.NlayWindow = New System.Windows.Forms.ToolStripMenuItem
        Me.NlayInput = New System.Windows.Forms.ToolStripMenuItem
        Me.NlayMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.NlayHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.NlayWay = New System.Windows.Forms.ToolStripMenuItem
        Me.NSp3 = New System.Windows.Forms.ToolStripSeparator
        Me.NlayVer = New System.Windows.Forms.ToolStripMenuItem
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.MainMenu1.SuspendLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.Color.White
        Me.Picture1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Picture1.Location = New System.Drawing.Point(24, 32)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(702, 562)
        Me.Picture1.TabIndex = 0
        Me.Picture1.TabStop = False
        '
        'Command2
        '
        Me.Command2.BackColor = System.Drawing.SystemColors.Control
        Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command2.Location = New System.Drawing.Point(736, 72)
        Me.Command2.Name = "Command2"
        Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command2.Size = New System.Drawing.Size(160, 24)
        Me.Command2.TabIndex = 1
        Me.Command2.Text = "Ｅy or Ｈx"
        Me.ToolTip1.SetToolTip(Me.Command2, "界分布（Ey または Hx）を表示")
        Me.Command2.UseVisualStyleBackColor = False
        '
        'Command3
        '
        Me.Command3.BackColor = System.Drawing.SystemColors.Control
        Me.Command3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command3.Location = New System.Drawing.Point(736, 100)
        Me.Command3.Name = "Command3"
        Me.Command3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command3.Size = New System.Drawing.Size(160, 24)
        Me.Command3.TabIndex = 2
        Me.Command3.Text = "Ｈz"
        Me.ToolTip1.SetToolTip(Me.Command3, "界分布（Hz または Ez）を表示")
        Me.Command3.UseVisualStyleBackColor = False
        '
        'Command4
        '
        Me.Command4.BackColor = System.Drawing.SystemColors.Control
        Me.Command4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command4.Location = New System.Drawing.Point(736, 128)
        Me.Command4.Name = "Command4"
        Me.Command4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command4.Size = New System.Drawing.Size(160, 24)
        Me.Command4.TabIndex = 3
        Me.Command4.Text = "ＮＦＰ"
        Me.ToolTip1.SetToolTip(Me.Command4, "近視野像を表示")
        Me.Command4.UseVisualStyleBackColor = False
        '
        'Command5
        '
        Me.Command5.BackColor = System.Drawing.SystemColors.Control
        Me.Command5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command5.Location = New System.Drawing.Point(736, 156)
        Me.Command5.Name = "Command5"
        Me.Command5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command5.Size = New System.Drawing.Size(160, 24)
        Me.Command5.TabIndex = 4
        Me.Command5.Text = "ＦＦＰ"
        Me.ToolTip1.SetToolTip(Me.Command5, "遠視野像を表示")
        Me.Command5.UseVisualStyleBackColor = False
        '
        'Command6
        '
        Me.Command6.BackColor = System.Drawing.SystemColors.Control
        Me.Command6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command6.Location = New System.Drawing.Point(736, 184)
        Me.Command6.Name = "Command6"
        Me.Command6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command6.Size = New System.Drawing.Size(160, 24)
        Me.Command6.TabIndex = 5
        Me.Command6.Text = "ＡＬＬ"
        Me.ToolTip1.SetToolTip(Me.Command6, "すべてを１画面に表示")
        Me.Command6.UseVisualStyleBackColor = False
        '
        'Command8
        '
        Me.Command8.BackColor = System.Drawing.SystemColors.Control
        Me.Command8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command8.Location = New System.Drawing.Point(736, 220)
        Me.Command8.Name = "Command8"
        Me.Command8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command8.Size = New System.Drawing.Size(78, 24)
        Me.Command8.TabIndex = 6
        Me.Command8.Text = "前のモード"
        Me.ToolTip1.SetToolTip(Me.Command8, "一つ前のモードを計算")
        Me.Command8.UseVisualStyleBackColor = False
        '
        'Command9
        '
        Me.Command9.BackColor = System.Drawing.SystemColors.Control
        Me.Command9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command9.Location = New System.Drawing.Point(818, 220)
        Me.Command9.Name = "Command9"
        Me.Command9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command9.Size = New System.Drawing.Size(78, 24)
        Me.Command9.TabIndex = 7
        Me.Command9.Text = "次のモード"
        Me.ToolTip1.SetToolTip(Me.Command9, "次のモードを計算")
        Me.Command9.UseVisualStyleBackColor = False
        '
        'Text30
        '
        Me.Text30.AcceptsReturn = True
        Me.Text30.BackColor = System.Drawing.SystemColors.Window
        Me.Text30.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text30.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text30.Location = New System.Drawing.Point(736, 32)
        Me.Text30.MaxLength = 0
        Me.Text30.Multiline = True
        Me.Text30.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Text30.Name = "Text30"
        Me.Text30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text30.Size = New System.Drawing.Size(160, 34)
        Me.Text30.TabIndex = 8
        Me.Text30.Text = "Comment"
        Me.ToolTip1.SetToolTip(Me.Text30, "計算結果のコメント")
        '
        'Text1
        '
        Me.Text1.AcceptsReturn = True
        Me.Text1.BackColor = System.Drawing.SystemColors.Window
        Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text1.Location = New System.Drawing.Point(24, 600)
        Me.Text1.MaxLength = 0
        Me.Text1.Multiline = True
        Me.Text1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Text1.Name = "Text1"
        Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text1.Size = New System.Drawing.Size(872, 116)
        Me.Text1.TabIndex = 9
        Me.Text1.Text = "Text1"
        Me.ToolTip1.SetToolTip(Me.Text1, "ダブルクリックで表示桁数を設定")
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(736, 260)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(101, 17)
        Me.Label13.TabIndex = 10
        Me.Label13.Text = "NFP幅(X)最大値="
        Me.ToolTip1.SetToolTip(Me.Label13, "クリックで自動／固定を切替")
        '
        'Text20
        '
        Me.Text20.AcceptsReturn = True
        Me.Text20.BackColor = System.Drawing.SystemColors.Window
        Me.Text20.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text20.Location = New System.Drawing.Point(840, 260)
        Me.Text20.MaxLength = 0
        Me.Text20.Name = "Text20"
        Me.Text20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text20.Size = New System.Drawing.Size(57, 19)
        Me.Text20.TabIndex = 11
        Me.Text20.Text = "Text20"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(736, 284)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(101, 17)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "X=0時のYの値="
        Me.ToolTip1.SetToolTip(Me.Label2, "クリックで自動／固定を切替")
        '
        'Text21
        '
        Me.Text21.AcceptsReturn = True
        Me.Text21.BackColor = System.Drawing.SystemColors.Window
        Me.Text21.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text21.Location = New System.Drawing.Point(840, 284)
        Me.Text21.MaxLength = 0
        Me.Text21.Name = "Text21"
        Me.Text21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text21.Size = New System.Drawing.Size(57, 19)
        Me.Text21.TabIndex = 13
        Me.Text21.Text = "Text21"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(736, 308)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(101, 17)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "FFP幅(X)最大値="
        Me.ToolTip1.SetToolTip(Me.Label3, "クリックで自動／固定を切替")
        '
        'Text22
        '
        Me.Text22.AcceptsReturn = True
        Me.Text22.BackColor = System.Drawing.SystemColors.Window
        Me.Text22.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text22.Location = New System.Drawing.Point(840, 308)
        Me.Text22.MaxLength = 0
        Me.Text22.Name = "Text22"
        Me.Text22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text22.Size = New System.Drawing.Size(57, 19)
        Me.Text22.TabIndex = 15
        Me.Text22.Text = "Text22"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(736, 332)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(101, 17)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "端面コート ="
        Me.ToolTip1.SetToolTip(Me.Label4, "クリックで切替")
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.SystemColors.Window
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(840, 332)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(57, 17)
        Me.Label23.TabIndex = 17
        Me.Label23.Text = "Label23"
        Me.ToolTip1.SetToolTip(Me.Label23, "クリックで切替")
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(736, 356)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(101, 17)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "密度(1～10)="
        '
        'Text14
        '
        Me.Text14.AcceptsReturn = True
        Me.Text14.BackColor = System.Drawing.SystemColors.Window
        Me.Text14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text14.Location = New System.Drawing.Point(840, 356)
        Me.Text14.MaxLength = 0
        Me.Text14.Name = "Text14"
        Me.Text14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text14.Size = New System.Drawing.Size(57, 19)
        Me.Text14.TabIndex = 19
        Me.Text14.Text = "Text14"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(736, 380)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(101, 17)
        Me.Label6.TabIndex = 20
        Me.Label6.Text = "計算結果は"
        Me.ToolTip1.SetToolTip(Me.Label6, "クリックで切替")
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.SystemColors.Window
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(840, 380)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(57, 17)
        Me.Label25.TabIndex = 21
        Me.Label25.Text = "Label25"
        Me.ToolTip1.SetToolTip(Me.Label25, "クリックで切替")
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(736, 404)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(101, 17)
        Me.Label7.TabIndex = 22
        Me.Label7.Text = "境界表示は"
        Me.ToolTip1.SetToolTip(Me.Label7, "クリックで切替")
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.SystemColors.Window
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(840, 404)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(57, 17)
        Me.Label26.TabIndex = 23
        Me.Label26.Text = "Label26"
        Me.ToolTip1.SetToolTip(Me.Label26, "クリックで切替")
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(736, 428)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(101, 17)
        Me.Label18.TabIndex = 24
        Me.Label18.Text = "枠線は"
        Me.ToolTip1.SetToolTip(Me.Label18, "クリックで切替")
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.SystemColors.Window
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(840, 428)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(57, 17)
        Me.Label27.TabIndex = 25
        Me.Label27.Text = "Label27"
        Me.ToolTip1.SetToolTip(Me.Label27, "クリックで切替")
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(736, 452)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(101, 17)
        Me.Label8.TabIndex = 26
        Me.Label8.Text = "初期値分割 1="
        '
        'Text18
        '
        Me.Text18.AcceptsReturn = True
        Me.Text18.BackColor = System.Drawing.SystemColors.Window
        Me.Text18.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text18.Location = New System.Drawing.Point(840, 452)
        Me.Text18.MaxLength = 0
        Me.Text18.Name = "Text18"
        Me.Text18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text18.Size = New System.Drawing.Size(57, 19)
        Me.Text18.TabIndex = 27
        Me.Text18.Text = "Text18"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(736, 484)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(160, 17)
        Me.Label1.TabIndex = 28
        '
        'Text2
        '
        Me.Text2.AcceptsReturn = True
        Me.Text2.BackColor = System.Drawing.SystemColors.Window
        Me.Text2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text2.Location = New System.Drawing.Point(0, 32)
        Me.Text2.MaxLength = 0
        Me.Text2.Name = "Text2"
        Me.Text2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text2.Size = New System.Drawing.Size(17, 12)
        Me.Text2.TabIndex = 29
        Me.Text2.Text = "Text2"
        Me.Text2.Visible = False
        '
        'Text3
        '
        Me.Text3.AcceptsReturn = True
        Me.Text3.BackColor = System.Drawing.SystemColors.Window
        Me.Text3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text3.Location = New System.Drawing.Point(0, 48)
        Me.Text3.MaxLength = 0
        Me.Text3.Name = "Text3"
        Me.Text3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text3.Size = New System.Drawing.Size(17, 12)
        Me.Text3.TabIndex = 30
        Me.Text3.Text = "Text3"
        Me.Text3.Visible = False
        '
        'Text4
        '
        Me.Text4.AcceptsReturn = True
        Me.Text4.BackColor = System.Drawing.SystemColors.Window
        Me.Text4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text4.Location = New System.Drawing.Point(0, 64)
        Me.Text4.MaxLength = 0
        Me.Text4.Name = "Text4"
        Me.Text4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text4.Size = New System.Drawing.Size(17, 12)
        Me.Text4.TabIndex = 31
        Me.Text4.Text = "Text4"
        Me.Text4.Visible = False
        '
        'Text5
        '
        Me.Text5.AcceptsReturn = True
        Me.Text5.BackColor = System.Drawing.SystemColors.Window
        Me.Text5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text5.Location = New System.Drawing.Point(0, 80)
        Me.Text5.MaxLength = 0
        Me.Text5.Name = "Text5"
        Me.Text5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text5.Size = New System.Drawing.Size(17, 12)
        Me.Text5.TabIndex = 32
        Me.Text5.Text = "Text5"
        Me.Text5.Visible = False
        '
        'Text6
        '
        Me.Text6.AcceptsReturn = True
        Me.Text6.BackColor = System.Drawing.SystemColors.Window
        Me.Text6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text6.Location = New System.Drawing.Point(0, 96)
        Me.Text6.MaxLength = 0
        Me.Text6.Name = "Text6"
        Me.Text6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text6.Size = New System.Drawing.Size(17, 12)
        Me.Text6.TabIndex = 33
        Me.Text6.Text = "Text6"
        Me.Text6.Visible = False
        '
        'Text7
        '
        Me.Text7.AcceptsReturn = True
        Me.Text7.BackColor = System.Drawing.SystemColors.Window
        Me.Text7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text7.Location = New System.Drawing.Point(0, 112)
        Me.Text7.MaxLength = 0
        Me.Text7.Name = "Text7"
        Me.Text7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text7.Size = New System.Drawing.Size(17, 12)
        Me.Text7.TabIndex = 34
        Me.Text7.Text = "Text7"
        Me.Text7.Visible = False
        '
        'Text10
        '
        Me.Text10.AcceptsReturn = True
        Me.Text10.BackColor = System.Drawing.SystemColors.Window
        Me.Text10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text10.Location = New System.Drawing.Point(0, 128)
        Me.Text10.MaxLength = 0
        Me.Text10.Name = "Text10"
        Me.Text10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text10.Size = New System.Drawing.Size(17, 12)
        Me.Text10.TabIndex = 35
        Me.Text10.Text = "Text10"
        Me.Text10.Visible = False
        '
        'Text11
        '
        Me.Text11.AcceptsReturn = True
        Me.Text11.BackColor = System.Drawing.SystemColors.Window
        Me.Text11.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text11.Location = New System.Drawing.Point(0, 144)
        Me.Text11.MaxLength = 0
        Me.Text11.Name = "Text11"
        Me.Text11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text11.Size = New System.Drawing.Size(17, 12)
        Me.Text11.TabIndex = 36
        Me.Text11.Text = "Text11"
        Me.Text11.Visible = False
        '
        'Text12
        '
        Me.Text12.AcceptsReturn = True
        Me.Text12.BackColor = System.Drawing.SystemColors.Window
        Me.Text12.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text12.Location = New System.Drawing.Point(0, 160)
        Me.Text12.MaxLength = 0
        Me.Text12.Name = "Text12"
        Me.Text12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text12.Size = New System.Drawing.Size(17, 12)
        Me.Text12.TabIndex = 37
        Me.Text12.Text = "Text12"
        Me.Text12.Visible = False
        '
        'Text13
        '
        Me.Text13.AcceptsReturn = True
        Me.Text13.BackColor = System.Drawing.SystemColors.Window
        Me.Text13.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text13.Location = New System.Drawing.Point(0, 176)
        Me.Text13.MaxLength = 0
        Me.Text13.Name = "Text13"
        Me.Text13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text13.Size = New System.Drawing.Size(17, 12)
        Me.Text13.TabIndex = 38
        Me.Text13.Text = "Text13"
        Me.Text13.Visible = False
        '
        'Text15
        '
        Me.Text15.AcceptsReturn = True
        Me.Text15.BackColor = System.Drawing.SystemColors.Window
        Me.Text15.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text15.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text15.Location = New System.Drawing.Point(0, 192)
        Me.Text15.MaxLength = 0
        Me.Text15.Name = "Text15"
        Me.Text15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text15.Size = New System.Drawing.Size(17, 12)
        Me.Text15.TabIndex = 39
        Me.Text15.Text = "Text15"
        Me.Text15.Visible = False
        '
        'Text16
        '
        Me.Text16.AcceptsReturn = True
        Me.Text16.BackColor = System.Drawing.SystemColors.Window
        Me.Text16.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text16.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text16.Location = New System.Drawing.Point(0, 208)
        Me.Text16.MaxLength = 0
        Me.Text16.Name = "Text16"
        Me.Text16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text16.Size = New System.Drawing.Size(17, 12)
        Me.Text16.TabIndex = 40
        Me.Text16.Text = "Text16"
        Me.Text16.Visible = False
        '
        'Text17
        '
        Me.Text17.AcceptsReturn = True
        Me.Text17.BackColor = System.Drawing.SystemColors.Window
        Me.Text17.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text17.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text17.Location = New System.Drawing.Point(0, 224)
        Me.Text17.MaxLength = 0
        Me.Text17.Name = "Text17"
        Me.Text17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text17.Size = New System.Drawing.Size(17, 12)
        Me.Text17.TabIndex = 41
        Me.Text17.Text = "Text17"
        Me.Text17.Visible = False
        '
        'Text24
        '
        Me.Text24.AcceptsReturn = True
        Me.Text24.BackColor = System.Drawing.SystemColors.Window
        Me.Text24.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text24.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text24.Location = New System.Drawing.Point(0, 240)
        Me.Text24.MaxLength = 0
        Me.Text24.Name = "Text24"
        Me.Text24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text24.Size = New System.Drawing.Size(17, 12)
        Me.Text24.TabIndex = 42
        Me.Text24.Text = "Text24"
        Me.Text24.Visible = False
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NlayFile, Me.NlayEdit, Me.NlayWindow, Me.NlayHelp})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(904, 24)
        Me.MainMenu1.TabIndex = 43
        '
        'NlayFile
        '
        Me.NlayFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NlayRead, Me.NlayWrite, Me.PrinterShow, Me.NSp1, Me.NlayInt, Me.NSp2, Me.NlayEnd})
        Me.NlayFile.Name = "NlayFile"
        Me.NlayFile.Text = "　ファイル(&F)"
        '
        'NlayRead
        '
        Me.NlayRead.Name = "NlayRead"
        Me.NlayRead.Text = "　ファイルの読込"
        '
        'NlayWrite
        '
        Me.NlayWrite.Name = "NlayWrite"
        Me.NlayWrite.Text = "　ファイルの保存"
        '
        'PrinterShow
        '
        Me.PrinterShow.Name = "PrinterShow"
        Me.PrinterShow.Text = "　印　　刷"
        '
        'NSp1
        '
        Me.NSp1.Name = "NSp1"
        '
        'NlayInt
        '
        Me.NlayInt.Name = "NlayInt"
        Me.NlayInt.Text = "<<計算中断>>"
        '
        'NSp2
        '
        Me.NSp2.Name = "NSp2"
        '
        'NlayEnd
        '
        Me.NlayEnd.Name = "NlayEnd"
        Me.NlayEnd.Text = "　終　　了"
        '
        'NlayEdit
        '
        Me.NlayEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NlayCopyPicture, Me.NlayCopyText})
        Me.NlayEdit.Name = "NlayEdit"
        Me.NlayEdit.Text = "　編集(&E)"
        '
        'NlayCopyPicture
        '
        Me.NlayCopyPicture.Name = "NlayCopyPicture"
        Me.NlayCopyPicture.Text = "図のコピー"
        '
        'NlayCopyText
        '
        Me.NlayCopyText.Name = "NlayCopyText"
        Me.NlayCopyText.Text = "定数のコピー"
        '
        'NlayWindow
        '
        Me.NlayWindow.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NlayInput, Me.NlayMenu})
        Me.NlayWindow.Name = "NlayWindow"
        Me.NlayWindow.Text = "　画面切替(&W)"
        '
        'NlayInput
        '
        Me.NlayInput.Name = "NlayInput"
        Me.NlayInput.Text = "入力画面"
        '
        'NlayMenu
        '
        Me.NlayMenu.Name = "NlayMenu"
        Me.NlayMenu.Text = "メニュー画面"
        '
        'NlayHelp
        '
        Me.NlayHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NlayWay, Me.NSp3, Me.NlayVer})
        Me.NlayHelp.Name = "NlayHelp"
        Me.NlayHelp.Text = "　ヘルプ(&H)"
        '
        'NlayWay
        '
        Me.NlayWay.Name = "NlayWay"
        Me.NlayWay.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.NlayWay.Text = "使用法"
        '
        'NSp3
        '
        Me.NSp3.Name = "NSp3"
        '
        'NlayVer
        '
        Me.NlayVer.Name = "NlayVer"
        Me.NlayVer.Text = "バージョン情報"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape2, Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(904, 724)
        Me.ShapeContainer1.TabIndex = 44
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape2
        '
        Me.LineShape2.BorderColor = System.Drawing.Color.White
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 0
        Me.LineShape2.X2 = 904
        Me.LineShape2.Y1 = 25
        Me.LineShape2.Y2 = 25
        '
        'LineShape1
        '
        Me.LineShape1.BorderColor = System.Drawing.Color.Silver
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 0
        Me.LineShape1.X2 = 904
        Me.LineShape1.Y1 = 24
        Me.LineShape1.Y2 = 24
        '
        'Form3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(904, 724)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.Text1)
        Me.Controls.Add(Me.Text30)
        Me.Controls.Add(Me.Command2)
        Me.Controls.Add(Me.Command3)
        Me.Controls.Add(Me.Command4)
        Me.Controls.Add(Me.Command5)
        Me.Controls.Add(Me.Command6)
        Me.Controls.Add(Me.Command8)
        Me.Controls.Add(Me.Command9)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Text20)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Text21)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Text22)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Text14)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Text18)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Text2)
        Me.Controls.Add(Me.Text3)
        Me.Controls.Add(Me.Text4)
        Me.Controls.Add(Me.Text5)
        Me.Controls.Add(Me.Text6)
        Me.Controls.Add(Me.Text7)
        Me.Controls.Add(Me.Text10)
        Me.Controls.Add(Me.Text11)
        Me.Controls.Add(Me.Text12)
        Me.Controls.Add(Me.Text13)
        Me.Controls.Add(Me.Text15)
        Me.Controls.Add(Me.Text16)
        Me.Controls.Add(Me.Text17)
        Me.Controls.Add(Me.Text24)
        Me.Controls.Add(Me.MainMenu1)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MainMenuStrip = Me.MainMenu1
        Me.MaximizeBox = False
        Me.Name = "Form3"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "NL GUIDE 計算結果"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
