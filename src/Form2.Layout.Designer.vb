Partial Friend Class Form2
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "

    '注意: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form2))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me._Text43_4 = New System.Windows.Forms.TextBox
        Me._Text43_3 = New System.Windows.Forms.TextBox
        Me._Text43_2 = New System.Windows.Forms.TextBox
        Me._Text43_1 = New System.Windows.Forms.TextBox
        Me.Command31 = New System.Windows.Forms.Button
        Me.Command11 = New System.Windows.Forms.Button
        Me._Text41_6 = New System.Windows.Forms.TextBox
        Me._Text41_5 = New System.Windows.Forms.TextBox
        Me._Text41_4 = New System.Windows.Forms.TextBox
        Me._Text41_3 = New System.Windows.Forms.TextBox
        Me._Text41_2 = New System.Windows.Forms.TextBox
        Me._Text41_1 = New System.Windows.Forms.TextBox
        Me._Text41_0 = New System.Windows.Forms.TextBox
        Me.Text1 = New System.Windows.Forms.TextBox
        Me.Command1 = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label100 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.Line2 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.Shape1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.Line1 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.NlayFile = New System.Windows.Forms.ToolStripMenuItem
        Me.NlayRead = New System.Windows.Forms.ToolStripMenuItem
        Me.NlayWrite = New System.Windows.Forms.ToolStripMenuItem
        Me.NSp1 = New System.Windows.Forms.ToolStripSeparator
        Me.NlayInt = New System.Windows.Forms.ToolStripMenuItem
        Me.NSp2 = New System.Windows.Forms.ToolStripSeparator
        Me.NlayEnd = New System.Windows.Forms.ToolStripMenuItem
        Me.NlayWindow = New System.Windows.Forms.ToolStripMenuItem
        Me.NlayMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.NlayHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.NlayWay = New System.Windows.Forms.ToolStripMenuItem
        Me.NSp3 = New System.Windows.Forms.ToolStripSeparator
        Me.NlayVer = New System.Windows.Forms.ToolStripMenuItem
        Me.Text17 = New System.Windows.Forms.TextBox
        Me.Picture2 = New System.Windows.Forms.PictureBox
        Me.Text6 = New System.Windows.Forms.TextBox
        Me._Text43_0 = New System.Windows.Forms.TextBox
        Me._Text43_39 = New System.Windows.Forms.TextBox
        Me._Text43_38 = New System.Windows.Forms.TextBox
        Me._Text43_37 = New System.Windows.Forms.TextBox
        Me._Text43_36 = New System.Windows.Forms.TextBox
        Me._Text43_35 = New System.Windows.Forms.TextBox
        Me._Text43_34 = New System.Windows.Forms.TextBox
        Me._Text43_33 = New System.Windows.Forms.TextBox
        Me._Text43_32 = New System.Windows.Forms.TextBox
        Me._Text43_31 = New System.Windows.Forms.TextBox
        Me._Text43_30 = New System.Windows.Forms.TextBox
        Me._Text43_29 = New System.Windows.Forms.TextBox
        Me._Text43_28 = New System.Windows.Forms.TextBox
        Me._Text43_27 = New System.Windows.Forms.TextBox
        Me._Text43_26 = New System.Windows.Forms.TextBox
        Me._Text43_25 = New System.Windows.Forms.TextBox
        Me._Text43_24 = New System.Windows.Forms.TextBox
        Me._Text43_23 = New System.Windows.Forms.TextBox
        Me._Text43_22 = New System.Windows.Forms.TextBox
        Me._Text43_21 = New System.Windows.Forms.TextBox
        Me._Text43_20 = New System.Windows.Forms.TextBox
        Me._Text43_19 = New System.Windows.Forms.TextBox
        Me._Text43_18 = New System.Windows.Forms.TextBox
        Me._Text43_17 = New System.Windows.Forms.TextBox
        Me._Text43_16 = New System.Windows.Forms.TextBox
        Me._Text43_15 = New System.Windows.Forms.TextBox
        Me._Text43_14 = New System.Windows.Forms.TextBox
        Me._Text43_13 = New System.Windows.Forms.TextBox
        Me._Text43_12 = New System.Windows.Forms.TextBox
        Me._Text43_11 = New System.Windows.Forms.TextBox
        Me._Text43_10 = New System.Windows.Forms.TextBox
        Me._Text43_9 = New System.Windows.Forms.TextBox
        Me._Text43_8 = New System.Windows.Forms.TextBox
        Me._Text43_7 = New System.Windows.Forms.TextBox
        Me._Text43_6 = New System.Windows.Forms.TextBox
        Me._Text43_5 = New System.Windows.Forms.TextBox
        Me._Text41_39 = New System.Windows.Forms.TextBox
        Me._Text41_38 = New System.Windows.Forms.TextBox
        Me._Text41_37 = New System.Windows.Forms.TextBox
        Me._Text41_36 = New System.Windows.Forms.TextBox
        Me._Text41_35 = New System.Windows.Forms.TextBox
        Me._Text41_34 = New System.Windows.Forms.TextBox
        Me._Text41_33 = New System.Windows.Forms.TextBox
        Me._Text41_32 = New System.Windows.Forms.TextBox
        Me._Text41_31 = New System.Windows.Forms.TextBox
        Me._Text41_30 = New System.Windows.Forms.TextBox
        Me._Text41_29 = New System.Windows.Forms.TextBox
        Me._Text41_28 = New System.Windows.Forms.TextBox
        Me._Text41_27 = New System.Windows.Forms.TextBox
        Me._Text41_26 = New System.Windows.Forms.TextBox
        Me._Text41_25 = New System.Windows.Forms.TextBox
        Me._Text41_24 = New System.Windows.Forms.TextBox
        Me._Text41_23 = New System.Windows.Forms.TextBox
        Me._Text41_22 = New System.Windows.Forms.TextBox
        Me._Text41_21 = New System.Windows.Forms.TextBox
        Me._Text41_20 = New System.Windows.Forms.TextBox
        Me.Command30 = New System.Windows.Forms.Button
        Me.Command29 = New System.Windows.Forms.Button
        Me.Command28 = New System.Windows.Forms.Button
        Me.Command27 = New System.Windows.Forms.Button
        Me.Command26 = New System.Windows.Forms.Button
        Me.Command25 = New System.Windows.Forms.Button
        Me.Command23 = New System.Windows.Forms.Button
        Me.Command22 = New System.Windows.Forms.Button
        Me.Command21 = New System.Windows.Forms.Button
        Me.Command19 = New System.Windows.Forms.Button
        Me.Command18 = New System.Windows.Forms.Button
        Me.Command17 = New System.Windows.Forms.Button
        Me.Command16 = New System.Windows.Forms.Button
        Me.Command15 = New System.Windows.Forms.Button
        Me.Command14 = New System.Windows.Forms.Button
        Me.Command13 = New System.Windows.Forms.Button
        Me.Command12 = New System.Windows.Forms.Button
        Me.Command9 = New System.Windows.Forms.Button
        Me.Command8 = New System.Windows.Forms.Button
        Me.Command7 = New System.Windows.Forms.Button
        Me.Command6 = New System.Windows.Forms.Button
        Me.Command5 = New System.Windows.Forms.Button
        Me.Command4 = New System.Windows.Forms.Button
        Me.Command3 = New System.Windows.Forms.Button
        Me.Command2 = New System.Windows.Forms.Button
        Me._Text41_19 = New System.Windows.Forms.TextBox
        Me._Text41_18 = New System.Windows.Forms.TextBox
        Me._Text41_17 = New System.Windows.Forms.TextBox
        Me._Text41_16 = New System.Windows.Forms.TextBox
        Me._Text41_15 = New System.Windows.Forms.TextBox
        Me._Text41_14 = New System.Windows.Forms.TextBox
        Me._Text41_13 = New System.Windows.Forms.TextBox
        Me._Text41_12 = New System.Windows.Forms.TextBox
        Me._Text41_11 = New System.Windows.Forms.TextBox
        Me._Text41_10 = New System.Windows.Forms.TextBox
        Me._Text41_9 = New System.Windows.Forms.TextBox
        Me._Text41_8 = New System.Windows.Forms.TextBox
        Me._Text41_7 = New System.Windows.Forms.TextBox
        Me.Text32 = New System.Windows.Forms.TextBox
        Me.Text31 = New System.Windows.Forms.TextBox
        Me.Text30 = New System.Windows.Forms.TextBox
        Me.Text18 = New System.Windows.Forms.TextBox
        Me.Text16 = New System.Windows.Forms.TextBox
        Me.Text15 = New System.Windows.Forms.TextBox
        Me.Text14 = New System.Windows.Forms.TextBox
        Me.Text13 = New System.Windows.Forms.TextBox
        Me.Text12 = New System.Windows.Forms.TextBox
        Me.Text11 = New System.Windows.Forms.TextBox
        Me.Text10 = New System.Windows.Forms.TextBox
        Me.Text7 = New System.Windows.Forms.TextBox
        Me.Text5 = New System.Windows.Forms.TextBox
        Me.Text4 = New System.Windows.Forms.TextBox
        Me.Text3 = New System.Windows.Forms.TextBox
        Me.Text2 = New System.Windows.Forms.TextBox
        Me.Label155 = New System.Windows.Forms.Label
        Me.Label154 = New System.Windows.Forms.Label
        Me.Label153 = New System.Windows.Forms.Label
        Me.Label152 = New System.Windows.Forms.Label
        Me.Label151 = New System.Windows.Forms.Label
        Me.Label150 = New System.Windows.Forms.Label
        Me.Label149 = New System.Windows.Forms.Label
        Me.Label148 = New System.Windows.Forms.Label
        Me.Label147 = New System.Windows.Forms.Label
        Me.Label127 = New System.Windows.Forms.Label
        Me.Label125 = New System.Windows.Forms.Label
        Me.Label124 = New System.Windows.Forms.Label
        Me.Label121 = New System.Windows.Forms.Label
        Me.Label120 = New System.Windows.Forms.Label
        Me.Label119 = New System.Windows.Forms.Label
        Me.Label116 = New System.Windows.Forms.Label
        Me.Label115 = New System.Windows.Forms.Label
        Me.Label114 = New System.Windows.Forms.Label
        Me.Label113 = New System.Windows.Forms.Label
        Me.Label112 = New System.Windows.Forms.Label
        Me.Label110 = New System.Windows.Forms.Label
        Me.Label109 = New System.Windows.Forms.Label
        Me.Label107 = New System.Windows.Forms.Label
        Me.Label105 = New System.Windows.Forms.Label
        Me.Label99 = New System.Windows.Forms.Label
        Me.Label98 = New System.Windows.Forms.Label
        Me.Label97 = New System.Windows.Forms.Label
        Me.Label96 = New System.Windows.Forms.Label
        Me.Label95 = New System.Windows.Forms.Label
        Me.Label94 = New System.Windows.Forms.Label
        Me.Label93 = New System.Windows.Forms.Label
        Me.Label92 = New System.Windows.Forms.Label
        Me.Label91 = New System.Windows.Forms.Label
        Me.Label90 = New System.Windows.Forms.Label
        Me.Label89 = New System.Windows.Forms.Label
        Me.Label88 = New System.Windows.Forms.Label
        Me.Label87 = New System.Windows.Forms.Label
        Me.Label86 = New System.Windows.Forms.Label
        Me.Label85 = New System.Windows.Forms.Label
        Me.Label80 = New System.Windows.Forms.Label
        Me.Label79 = New System.Windows.Forms.Label
        Me.Label78 = New System.Windows.Forms.Label
        Me.Label77 = New System.Windows.Forms.Label
        Me.Label76 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.Label74 = New System.Windows.Forms.Label
        Me.Label73 = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label104 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label146 = New System.Windows.Forms.Label
        Me.Label145 = New System.Windows.Forms.Label
        Me.Label144 = New System.Windows.Forms.Label
        Me.Label143 = New System.Windows.Forms.Label
        Me.Label142 = New System.Windows.Forms.Label
        Me.Label141 = New System.Windows.Forms.Label
        Me.Label140 = New System.Windows.Forms.Label
        Me.Label139 = New System.Windows.Forms.Label
        Me.Label138 = New System.Windows.Forms.Label
        Me.Label137 = New System.Windows.Forms.Label
        Me.Label136 = New System.Windows.Forms.Label
        Me.Label135 = New System.Windows.Forms.Label
        Me.Label134 = New System.Windows.Forms.Label
        Me.Label133 = New System.Windows.Forms.Label
        Me.Label132 = New System.Windows.Forms.Label
        Me.Label131 = New System.Windows.Forms.Label
        Me.Label130 = New System.Windows.Forms.Label
        Me.Label129 = New System.Windows.Forms.Label
        Me.Label128 = New System.Windows.Forms.Label
        Me.Label111 = New System.Windows.Forms.Label
        Me.Label126 = New System.Windows.Forms.Label
        Me.Label123 = New System.Windows.Forms.Label
        Me.Label122 = New System.Windows.Forms.Label
        Me.Label118 = New System.Windows.Forms.Label
        Me.Label117 = New System.Windows.Forms.Label
        Me.Label108 = New System.Windows.Forms.Label
        Me.Label106 = New System.Windows.Forms.Label
        Me.Label103 = New System.Windows.Forms.Label
        Me.Label102 = New System.Windows.Forms.Label
        Me.Label101 = New System.Windows.Forms.Label
        Me.Text41 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Text42 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Text43 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.MainMenu1.SuspendLayout()
        CType(Me.Picture2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text43, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_Text43_4
        '
        Me._Text43_4.AcceptsReturn = True
        Me._Text43_4.BackColor = System.Drawing.SystemColors.Window
        Me._Text43_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text43_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text43.SetIndex(Me._Text43_4, CType(4, Short))
        Me._Text43_4.Location = New System.Drawing.Point(424, 120)
        Me._Text43_4.MaxLength = 0
        Me._Text43_4.Name = "_Text43_4"
        Me._Text43_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text43_4.Size = New System.Drawing.Size(57, 19)
        Me._Text43_4.TabIndex = 185
        Me._Text43_4.Text = "Text125"
        Me.ToolTip1.SetToolTip(Me._Text43_4, "層厚（１層とＮ層は∞）")
        '
        '_Text43_3
        '
        Me._Text43_3.AcceptsReturn = True
        Me._Text43_3.BackColor = System.Drawing.SystemColors.Window
        Me._Text43_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text43_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text43.SetIndex(Me._Text43_3, CType(3, Short))
        Me._Text43_3.Location = New System.Drawing.Point(424, 104)
        Me._Text43_3.MaxLength = 0
        Me._Text43_3.Name = "_Text43_3"
        Me._Text43_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text43_3.Size = New System.Drawing.Size(57, 19)
        Me._Text43_3.TabIndex = 184
        Me._Text43_3.Text = "Text124"
        Me.ToolTip1.SetToolTip(Me._Text43_3, "層厚（１層とＮ層は∞）")
        '
        '_Text43_2
        '
        Me._Text43_2.AcceptsReturn = True
        Me._Text43_2.BackColor = System.Drawing.SystemColors.Window
        Me._Text43_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text43_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text43.SetIndex(Me._Text43_2, CType(2, Short))
        Me._Text43_2.Location = New System.Drawing.Point(424, 88)
        Me._Text43_2.MaxLength = 0
        Me._Text43_2.Name = "_Text43_2"
        Me._Text43_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text43_2.Size = New System.Drawing.Size(57, 19)
        Me._Text43_2.TabIndex = 183
        Me._Text43_2.Text = "Text123"
        Me.ToolTip1.SetToolTip(Me._Text43_2, "層厚（１層とＮ層は∞）")
        '
        '_Text43_1
        '
        Me._Text43_1.AcceptsReturn = True
        Me._Text43_1.BackColor = System.Drawing.SystemColors.Window
        Me._Text43_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text43_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text43.SetIndex(Me._Text43_1, CType(1, Short))
        Me._Text43_1.Location = New System.Drawing.Point(424, 72)
        Me._Text43_1.MaxLength = 0
        Me._Text43_1.Name = "_Text43_1"
        Me._Text43_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text43_1.Size = New System.Drawing.Size(57, 19)
        Me._Text43_1.TabIndex = 182
        Me._Text43_1.Text = "Text122"
        Me.ToolTip1.SetToolTip(Me._Text43_1, "層厚（１層とＮ層は∞）")
        '
        'Command31
        '
        Me.Command31.BackColor = System.Drawing.SystemColors.Control
        Me.Command31.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command31.Location = New System.Drawing.Point(520, 480)
        Me.Command31.Name = "Command31"
        Me.Command31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command31.Size = New System.Drawing.Size(73, 24)
        Me.Command31.TabIndex = 0
        Me.Command31.Text = "計算実行"
        Me.ToolTip1.SetToolTip(Me.Command31, "入力データを元に、計算を実行")
        Me.Command31.UseVisualStyleBackColor = False
        '
        'Command11
        '
        Me.Command11.BackColor = System.Drawing.SystemColors.Control
        Me.Command11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command11.Location = New System.Drawing.Point(592, 64)
        Me.Command11.Name = "Command11"
        Me.Command11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command11.Size = New System.Drawing.Size(44, 20)
        Me.Command11.TabIndex = 68
        Me.Command11.Text = "Save1"
        Me.ToolTip1.SetToolTip(Me.Command11, "入力データファイルの保存")
        Me.Command11.UseVisualStyleBackColor = False
        '
        '_Text41_6
        '
        Me._Text41_6.AcceptsReturn = True
        Me._Text41_6.BackColor = System.Drawing.SystemColors.Window
        Me._Text41_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text41_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text41.SetIndex(Me._Text41_6, CType(6, Short))
        Me._Text41_6.Location = New System.Drawing.Point(280, 152)
        Me._Text41_6.MaxLength = 0
        Me._Text41_6.Name = "_Text41_6"
        Me._Text41_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text41_6.Size = New System.Drawing.Size(57, 19)
        Me._Text41_6.TabIndex = 26
        Me._Text41_6.Text = "Text47"
        Me.ToolTip1.SetToolTip(Me._Text41_6, "屈折率実部またはGaAs系ならAl組成比")
        '
        '_Text41_5
        '
        Me._Text41_5.AcceptsReturn = True
        Me._Text41_5.BackColor = System.Drawing.SystemColors.Window
        Me._Text41_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text41_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text41.SetIndex(Me._Text41_5, CType(5, Short))
        Me._Text41_5.Location = New System.Drawing.Point(280, 136)
        Me._Text41_5.MaxLength = 0
        Me._Text41_5.Name = "_Text41_5"
        Me._Text41_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text41_5.Size = New System.Drawing.Size(57, 19)
        Me._Text41_5.TabIndex = 25
        Me._Text41_5.Text = "Text46"
        Me.ToolTip1.SetToolTip(Me._Text41_5, "屈折率実部またはGaAs系ならAl組成比")
        '
        '_Text41_4
        '
        Me._Text41_4.AcceptsReturn = True
        Me._Text41_4.BackColor = System.Drawing.SystemColors.Window
        Me._Text41_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text41_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text41.SetIndex(Me._Text41_4, CType(4, Short))
        Me._Text41_4.Location = New System.Drawing.Point(280, 120)
        Me._Text41_4.MaxLength = 0
        Me._Text41_4.Name = "_Text41_4"
        Me._Text41_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text41_4.Size = New System.Drawing.Size(57, 19)
        Me._Text41_4.TabIndex = 24
        Me._Text41_4.Text = "Text45"
        Me.ToolTip1.SetToolTip(Me._Text41_4, "屈折率実部またはGaAs系ならAl組成比")
        '
        '_Text41_3
        '
        Me._Text41_3.AcceptsReturn = True
        Me._Text41_3.BackColor = System.Drawing.SystemColors.Window
        Me._Text41_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text41_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text41.SetIndex(Me._Text41_3, CType(3, Short))
        Me._Text41_3.Location = New System.Drawing.Point(280, 104)
        Me._Text41_3.MaxLength = 0
        Me._Text41_3.Name = "_Text41_3"
        Me._Text41_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text41_3.Size = New System.Drawing.Size(57, 19)
        Me._Text41_3.TabIndex = 23
        Me._Text41_3.Text = "Text44"
        Me.ToolTip1.SetToolTip(Me._Text41_3, "屈折率実部またはGaAs系ならAl組成比")
        '
        '_Text41_2
        '
        Me._Text41_2.AcceptsReturn = True
        Me._Text41_2.BackColor = System.Drawing.SystemColors.Window
        Me._Text41_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text41_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text41.SetIndex(Me._Text41_2, CType(2, Short))
        Me._Text41_2.Location = New System.Drawing.Point(280, 88)
        Me._Text41_2.MaxLength = 0
        Me._Text41_2.Name = "_Text41_2"
        Me._Text41_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text41_2.Size = New System.Drawing.Size(57, 19)
        Me._Text41_2.TabIndex = 22
        Me._Text41_2.Text = "Text43"
        Me.ToolTip1.SetToolTip(Me._Text41_2, "屈折率実部またはGaAs系ならAl組成比")
        '
        '_Text41_1
        '
        Me._Text41_1.AcceptsReturn = True
        Me._Text41_1.BackColor = System.Drawing.SystemColors.Window
        Me._Text41_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text41_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text41.SetIndex(Me._Text41_1, CType(1, Short))
        Me._Text41_1.Location = New System.Drawing.Point(280, 72)
        Me._Text41_1.MaxLength = 0
        Me._Text41_1.Name = "_Text41_1"
        Me._Text41_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text41_1.Size = New System.Drawing.Size(57, 19)
        Me._Text41_1.TabIndex = 21
        Me._Text41_1.Text = "Text42"
        Me.ToolTip1.SetToolTip(Me._Text41_1, "屈折率実部またはGaAs系ならAl組成比")
        '
        '_Text41_0
        '
        Me._Text41_0.AcceptsReturn = True
        Me._Text41_0.BackColor = System.Drawing.SystemColors.Window
        Me._Text41_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text41_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text41.SetIndex(Me._Text41_0, CType(0, Short))
        Me._Text41_0.Location = New System.Drawing.Point(280, 56)
        Me._Text41_0.MaxLength = 0
        Me._Text41_0.Name = "_Text41_0"
        Me._Text41_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text41_0.Size = New System.Drawing.Size(57, 19)
        Me._Text41_0.TabIndex = 20
        Me._Text41_0.Text = "Text41"
        Me.ToolTip1.SetToolTip(Me._Text41_0, "屈折率実部またはGaAs系ならAl組成比")
        '
        'Text1
        '
        Me.Text1.AcceptsReturn = True
        Me.Text1.BackColor = System.Drawing.Color.White
        Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text1.ForeColor = System.Drawing.Color.Black
        Me.Text1.Location = New System.Drawing.Point(8, 72)
        Me.Text1.MaxLength = 0
        Me.Text1.Multiline = True
        Me.Text1.Name = "Text1"
        Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text1.Size = New System.Drawing.Size(209, 34)
        Me.Text1.TabIndex = 2
        Me.Text1.Text = "Comment"
        Me.ToolTip1.SetToolTip(Me.Text1, "コメントを入力します")
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Location = New System.Drawing.Point(528, 64)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.Size = New System.Drawing.Size(44, 20)
        Me.Command1.TabIndex = 1
        Me.Command1.Text = "Load1"
        Me.ToolTip1.SetToolTip(Me.Command1, "入力データファイルの読込")
        Me.Command1.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Blue
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(264, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(89, 17)
        Me.Label3.TabIndex = 224
        Me.Label3.Text = "Label3"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.Label3, "屈折率実部またはGaAs系ならAl組成比")
        '
        'Label100
        '
        Me.Label100.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label100.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label100.ForeColor = System.Drawing.Color.White
        Me.Label100.Location = New System.Drawing.Point(8, 56)
        Me.Label100.Name = "Label100"
        Me.Label100.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label100.Size = New System.Drawing.Size(129, 17)
        Me.Label100.TabIndex = 221
        Me.Label100.Text = "NL5-0"
        Me.ToolTip1.SetToolTip(Me.Label100, "入力データファイルの名前")
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.SystemColors.Control
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(424, 56)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(57, 17)
        Me.Label27.TabIndex = 151
        Me.Label27.Text = " →∞"
        Me.ToolTip1.SetToolTip(Me.Label27, "層厚（１層とＮ層は∞）")
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Location = New System.Drawing.Point(40, 144)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(145, 17)
        Me.Label24.TabIndex = 107
        Me.Label24.Text = "屈折率<=>AlGaAs系"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.Label24, "入力する材料定数の切り替え")
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.SystemColors.Control
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(56, 536)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(85, 20)
        Me.Label21.TabIndex = 96
        Me.Label21.Text = "初期値分割 1="
        Me.ToolTip1.SetToolTip(Me.Label21, "マニュアルによる初期値分割数（１～9999）")
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(56, 464)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(73, 17)
        Me.Label20.TabIndex = 95
        Me.Label20.Text = "境界表示は"
        Me.ToolTip1.SetToolTip(Me.Label20, "薄い層が多数あると見にくくなるので、両端の層だけ表示させることができる")
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(56, 440)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(73, 17)
        Me.Label17.TabIndex = 94
        Me.Label17.Text = "計算結果は"
        Me.ToolTip1.SetToolTip(Me.Label17, "結果を点で表示するか、線で結ぶか")
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(56, 416)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(81, 19)
        Me.Label16.TabIndex = 91
        Me.Label16.Text = "密度(1～10)="
        Me.ToolTip1.SetToolTip(Me.Label16, "表示時の密度（10:最も密）")
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(56, 392)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(73, 17)
        Me.Label15.TabIndex = 90
        Me.Label15.Text = "端面コート ="
        Me.ToolTip1.SetToolTip(Me.Label15, "電磁波出射端面に無反射コートをするかどうか")
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(40, 368)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(97, 17)
        Me.Label14.TabIndex = 89
        Me.Label14.Text = "FFP幅(X)最大値="
        Me.ToolTip1.SetToolTip(Me.Label14, "グラフ表示時の横軸最大値")
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(48, 344)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(89, 17)
        Me.Label13.TabIndex = 88
        Me.Label13.Text = "X=0時のYの値="
        Me.ToolTip1.SetToolTip(Me.Label13, "グラフ表示時の X=0 の時の値")
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(40, 320)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(97, 17)
        Me.Label12.TabIndex = 87
        Me.Label12.Text = "NFP幅(X)最大値="
        Me.ToolTip1.SetToolTip(Me.Label12, "グラフ表示時の横軸最大値")
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(56, 248)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(73, 17)
        Me.Label10.TabIndex = 86
        Me.Label10.Text = "計算の順番"
        Me.ToolTip1.SetToolTip(Me.Label10, "基本モードから計算するか、高次モードから計算するか")
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(56, 224)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(73, 17)
        Me.Label9.TabIndex = 85
        Me.Label9.Text = "伝搬モード ="
        Me.ToolTip1.SetToolTip(Me.Label9, "ＴＥかＴＭかを選択")
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.SystemColors.Control
        Me.Label37.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.Location = New System.Drawing.Point(56, 200)
        Me.Label37.Name = "Label37"
        Me.Label37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label37.Size = New System.Drawing.Size(57, 17)
        Me.Label37.TabIndex = 83
        Me.Label37.Text = "波  長   ="
        Me.ToolTip1.SetToolTip(Me.Label37, "伝播する電磁波の真空中の波長")
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(56, 176)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(57, 17)
        Me.Label5.TabIndex = 81
        Me.Label5.Text = "層  数   ="
        Me.ToolTip1.SetToolTip(Me.Label5, "総層数（両端の層を含む）")
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape2, Me.LineShape1, Me.Line2, Me.Shape1, Me.Line1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(790, 707)
        Me.ShapeContainer1.TabIndex = 328
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape2
        '
        Me.LineShape2.BorderColor = System.Drawing.Color.White
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 0
        Me.LineShape2.X2 = 800
        Me.LineShape2.Y1 = 25
        Me.LineShape2.Y2 = 25
        '
        'LineShape1
        '
        Me.LineShape1.BorderColor = System.Drawing.Color.Silver
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 0
        Me.LineShape1.X2 = 800
        Me.LineShape1.Y1 = 24
        Me.LineShape1.Y2 = 24
        '
        'Line2
        '
        Me.Line2.BorderColor = System.Drawing.Color.White
        Me.Line2.Name = "Line2"
        Me.Line2.X1 = 1
        Me.Line2.X2 = 992
        Me.Line2.Y1 = 1
        Me.Line2.Y2 = 1
        '
        'Shape1
        '
        Me.Shape1.BackColor = System.Drawing.SystemColors.Window
        Me.Shape1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Shape1.CornerRadius = 12
        Me.Shape1.FillColor = System.Drawing.Color.Black
        Me.Shape1.Location = New System.Drawing.Point(48, 520)
        Me.Shape1.Name = "Shape1"
        Me.Shape1.Size = New System.Drawing.Size(161, 58)
        '
        'Line1
        '
        Me.Line1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Line1.Name = "Line1"
        Me.Line1.X1 = 0
        Me.Line1.X2 = 992
        Me.Line1.Y1 = 0
        Me.Line1.Y2 = 0
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NlayFile, Me.NlayWindow, Me.NlayHelp})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(790, 26)
        Me.MainMenu1.TabIndex = 329
        '
        'NlayFile
        '
        Me.NlayFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NlayRead, Me.NlayWrite, Me.NSp1, Me.NlayInt, Me.NSp2, Me.NlayEnd})
        Me.NlayFile.Name = "NlayFile"
        Me.NlayFile.Size = New System.Drawing.Size(97, 22)
        Me.NlayFile.Text = "　ファイル(&F)"
        '
        'NlayRead
        '
        Me.NlayRead.Name = "NlayRead"
        Me.NlayRead.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.NlayRead.Size = New System.Drawing.Size(220, 22)
        Me.NlayRead.Text = "　ファイルの読込"
        '
        'NlayWrite
        '
        Me.NlayWrite.Name = "NlayWrite"
        Me.NlayWrite.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.NlayWrite.Size = New System.Drawing.Size(220, 22)
        Me.NlayWrite.Text = "　ファイルの保存"
        '
        'NSp1
        '
        Me.NSp1.Name = "NSp1"
        Me.NSp1.Size = New System.Drawing.Size(217, 6)
        '
        'NlayInt
        '
        Me.NlayInt.Name = "NlayInt"
        Me.NlayInt.Size = New System.Drawing.Size(220, 22)
        Me.NlayInt.Text = "<<計算中断>>"
        '
        'NSp2
        '
        Me.NSp2.Name = "NSp2"
        Me.NSp2.Size = New System.Drawing.Size(217, 6)
        '
        'NlayEnd
        '
        Me.NlayEnd.Name = "NlayEnd"
        Me.NlayEnd.Size = New System.Drawing.Size(220, 22)
        Me.NlayEnd.Text = "　終　　了"
        '
        'NlayWindow
        '
        Me.NlayWindow.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NlayMenu})
        Me.NlayWindow.Name = "NlayWindow"
        Me.NlayWindow.Size = New System.Drawing.Size(102, 22)
        Me.NlayWindow.Text = "　画面切替(&W)"
        '
        'NlayMenu
        '
        Me.NlayMenu.Name = "NlayMenu"
        Me.NlayMenu.Size = New System.Drawing.Size(148, 22)
        Me.NlayMenu.Text = "メニュー画面"
        '
        'NlayHelp
        '
        Me.NlayHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NlayWay, Me.NSp3, Me.NlayVer})
        Me.NlayHelp.Name = "NlayHelp"
        Me.NlayHelp.Size = New System.Drawing.Size(87, 22)
        Me.NlayHelp.Text = "　ヘルプ(&H)"
        '
        'NlayWay
        '
        Me.NlayWay.Name = "NlayWay"
        Me.NlayWay.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.NlayWay.Size = New System.Drawing.Size(160, 22)
        Me.NlayWay.Text = "使用法"
        '
        'NSp3
        '
        Me.NSp3.Name = "NSp3"
        Me.NSp3.Size = New System.Drawing.Size(157, 6)
        '
        'NlayVer
        '
        Me.NlayVer.Name = "NlayVer"
        Me.NlayVer.Size = New System.Drawing.Size(160, 22)
        Me.NlayVer.Text = "バージョン情報"
        '
        'Text17
        '
        Me.Text17.AcceptsReturn = True
        Me.Text17.BackColor = System.Drawing.SystemColors.Window
        Me.Text17.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text17.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text17.Location = New System.Drawing.Point(0, 584)
        Me.Text17.MaxLength = 0
        Me.Text17.Name = "Text17"
        Me.Text17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text17.Size = New System.Drawing.Size(17, 12)
        Me.Text17.TabIndex = 327
        Me.Text17.Text = "L6"
        '
        'Picture2
        '
        Me.Picture2.BackColor = System.Drawing.SystemColors.Control
        Me.Picture2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture2.Location = New System.Drawing.Point(504, 528)
        Me.Picture2.Name = "Picture2"
        Me.Picture2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture2.Size = New System.Drawing.Size(169, 8)
        Me.Picture2.TabIndex = 233
        Me.Picture2.TabStop = False
        '
        'Text6
        '
        Me.Text6.AcceptsReturn = True
        Me.Text6.BackColor = System.Drawing.SystemColors.Window
        Me.Text6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text6.Location = New System.Drawing.Point(0, 224)
        Me.Text6.MaxLength = 0
        Me.Text6.Name = "Text6"
        Me.Text6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text6.Size = New System.Drawing.Size(17, 12)
        Me.Text6.TabIndex = 232
        Me.Text6.Text = "TE"
        '
        '_Text43_0
        '
        Me._Text43_0.AcceptsReturn = True
        Me._Text43_0.BackColor = System.Drawing.SystemColors.Window
        Me._Text43_0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._Text43_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text43_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text43.SetIndex(Me._Text43_0, CType(0, Short))
        Me._Text43_0.Location = New System.Drawing.Point(488, 685)
        Me._Text43_0.MaxLength = 0
        Me._Text43_0.Name = "_Text43_0"
        Me._Text43_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text43_0.Size = New System.Drawing.Size(57, 12)
        Me._Text43_0.TabIndex = 222
        Me._Text43_0.Text = "Text43(0)"
        '
        '_Text43_39
        '
        Me._Text43_39.AcceptsReturn = True
        Me._Text43_39.BackColor = System.Drawing.SystemColors.Window
        Me._Text43_39.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._Text43_39.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text43_39.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text43.SetIndex(Me._Text43_39, CType(39, Short))
        Me._Text43_39.Location = New System.Drawing.Point(424, 685)
        Me._Text43_39.MaxLength = 0
        Me._Text43_39.Name = "_Text43_39"
        Me._Text43_39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text43_39.Size = New System.Drawing.Size(57, 12)
        Me._Text43_39.TabIndex = 220
        Me._Text43_39.Text = "Text160"
        '
        '_Text43_38
        '
        Me._Text43_38.AcceptsReturn = True
        Me._Text43_38.BackColor = System.Drawing.SystemColors.Window
        Me._Text43_38.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text43_38.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text43.SetIndex(Me._Text43_38, CType(38, Short))
        Me._Text43_38.Location = New System.Drawing.Point(424, 664)
        Me._Text43_38.MaxLength = 0
        Me._Text43_38.Name = "_Text43_38"
        Me._Text43_38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text43_38.Size = New System.Drawing.Size(57, 19)
        Me._Text43_38.TabIndex = 219
        Me._Text43_38.Text = "Text159"
        '
        '_Text43_37
        '
        Me._Text43_37.AcceptsReturn = True
        Me._Text43_37.BackColor = System.Drawing.SystemColors.Window
        Me._Text43_37.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text43_37.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text43.SetIndex(Me._Text43_37, CType(37, Short))
        Me._Text43_37.Location = New System.Drawing.Point(424, 648)
        Me._Text43_37.MaxLength = 0
        Me._Text43_37.Name = "_Text43_37"
        Me._Text43_37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text43_37.Size = New System.Drawing.Size(57, 19)
        Me._Text43_37.TabIndex = 218
        Me._Text43_37.Text = "Text158"
        '
        '_Text43_36
        '
        Me._Text43_36.AcceptsReturn = True
        Me._Text43_36.BackColor = System.Drawing.SystemColors.Window
        Me._Text43_36.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text43_36.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text43.SetIndex(Me._Text43_36, CType(36, Short))
        Me._Text43_36.Location = New System.Drawing.Point(424, 632)
        Me._Text43_36.MaxLength = 0
        Me._Text43_36.Name = "_Text43_36"
        Me._Text43_36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text43_36.Size = New System.Drawing.Size(57, 19)
        Me._Text43_36.TabIndex = 217
        Me._Text43_36.Text = "Text157"
        '
        '_Text43_35
        '
        Me._Text43_35.AcceptsReturn = True
        Me._Text43_35.BackColor = System.Drawing.SystemColors.Window
        Me._Text43_35.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text43_35.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text43.SetIndex(Me._Text43_35, CType(35, Short))
        Me._Text43_35.Location = New System.Drawing.Point(424, 616)
        Me._Text43_35.MaxLength = 0
        Me._Text43_35.Name = "_Text43_35"
        Me._Text43_35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text43_35.Size = New System.Drawing.Size(57, 19)
        Me._Text43_35.TabIndex = 216
        Me._Text43_35.Text = "Text156"
        '
        '_Text43_34
        '
        Me._Text43_34.AcceptsReturn = True
        Me._Text43_34.BackColor = System.Drawing.SystemColors.Window
        Me._Text43_34.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text43_34.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text43.SetIndex(Me._Text43_34, CType(34, Short))
        Me._Text43_34.Location = New System.Drawing.Point(424, 600)
        Me._Text43_34.MaxLength = 0
        Me._Text43_34.Name = "_Text43_34"
        Me._Text43_34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text43_34.Size = New System.Drawing.Size(57, 19)
        Me._Text43_34.TabIndex = 215
        Me._Text43_34.Text = "Text155"
        '
        '_Text43_33
        '
        Me._Text43_33.AcceptsReturn = True
        Me._Text43_33.BackColor = System.Drawing.SystemColors.Window
        Me._Text43_33.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text43_33.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text43.SetIndex(Me._Text43_33, CType(33, Short))
        Me._Text43_33.Location = New System.Drawing.Point(424, 584)
        Me._Text43_33.MaxLength = 0
        Me._Text43_33.Name = "_Text43_33"
        Me._Text43_33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text43_33.Size = New System.Drawing.Size(57, 19)
        Me._Text43_33.TabIndex = 214
        Me._Text43_33.Text = "Text154"
        '
        '_Text43_32
        '
        Me._Text43_32.AcceptsReturn = True
        Me._Text43_32.BackColor = System.Drawing.SystemColors.Window
        Me._Text43_32.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text43_32.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text43.SetIndex(Me._Text43_32, CType(32, Short))
        Me._Text43_32.Location = New System.Drawing.Point(424, 568)
        Me._Text43_32.MaxLength = 0
        Me._Text43_32.Name = "_Text43_32"
        Me._Text43_32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text43_32.Size = New System.Drawing.Size(57, 19)
        Me._Text43_32.TabIndex = 213
        Me._Text43_32.Text = "Text153"
        '
        '_Text43_31
        '
        Me._Text43_31.AcceptsReturn = True
        Me._Text43_31.BackColor = System.Drawing.SystemColors.Window
        Me._Text43_31.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text43_31.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text43.SetIndex(Me._Text43_31, CType(31, Short))
        Me._Text43_31.Location = New System.Drawing.Point(424, 552)
        Me._Text43_31.MaxLength = 0
        Me._Text43_31.Name = "_Text43_31"
        Me._Text43_31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text43_31.Size = New System.Drawing.Size(57, 19)
        Me._Text43_31.TabIndex = 212
        Me._Text43_31.Text = "Text152"
        '
        '_Text43_30
        '
        Me._Text43_30.AcceptsReturn = True
        Me._Text43_30.BackColor = System.Drawing.SystemColors.Window
        Me._Text43_30.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text43_30.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text43.SetIndex(Me._Text43_30, CType(30, Short))
        Me._Text43_30.Location = New System.Drawing.Point(424, 536)
        Me._Text43_30.MaxLength = 0
        Me._Text43_30.Name = "_Text43_30"
        Me._Text43_30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text43_30.Size = New System.Drawing.Size(57, 19)
        Me._Text43_30.TabIndex = 211
        Me._Text43_30.Text = "Text151"
        '
        '_Text43_29
        '
        Me._Text43_29.AcceptsReturn = True
        Me._Text43_29.BackColor = System.Drawing.SystemColors.Window
        Me._Text43_29.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text43_29.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text43.SetIndex(Me._Text43_29, CType(29, Short))
        Me._Text43_29.Location = New System.Drawing.Point(424, 520)
        Me._Text43_29.MaxLength = 0
        Me._Text43_29.Name = "_Text43_29"
        Me._Text43_29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text43_29.Size = New System.Drawing.Size(57, 19)
        Me._Text43_29.TabIndex = 210
        Me._Text43_29.Text = "Text150"
        '
        '_Text43_28
        '
        Me._Text43_28.AcceptsReturn = True
        Me._Text43_28.BackColor = System.Drawing.SystemColors.Window
        Me._Text43_28.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text43_28.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text43.SetIndex(Me._Text43_28, CType(28, Short))
        Me._Text43_28.Location = New System.Drawing.Point(424, 504)
        Me._Text43_28.MaxLength = 0
        Me._Text43_28.Name = "_Text43_28"
        Me._Text43_28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text43_28.Size = New System.Drawing.Size(57, 19)
        Me._Text43_28.TabIndex = 209
        Me._Text43_28.Text = "Text149"
        '
        '_Text43_27
        '
        Me._Text43_27.AcceptsReturn = True
        Me._Text43_27.BackColor = System.Drawing.SystemColors.Window
        Me._Text43_27.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text43_27.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text43.SetIndex(Me._Text43_27, CType(27, Short))
        Me._Text43_27.Location = New System.Drawing.Point(424, 488)
        Me._Text43_27.MaxLength = 0
        Me._Text43_27.Name = "_Text43_27"
        Me._Text43_27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text43_27.Size = New System.Drawing.Size(57, 19)
        Me._Text43_27.TabIndex = 208
        Me._Text43_27.Text = "Text148"
        '
        '_Text43_26
        '
        Me._Text43_26.AcceptsReturn = True
        Me._Text43_26.BackColor = System.Drawing.SystemColors.Window
        Me._Text43_26.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text43_26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text43.SetIndex(Me._Text43_26, CType(26, Short))
        Me._Text43_26.Location = New System.Drawing.Point(424, 472)
        Me._Text43_26.MaxLength = 0
        Me._Text43_26.Name = "_Text43_26"
        Me._Text43_26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text43_26.Size = New System.Drawing.Size(57, 19)
        Me._Text43_26.TabIndex = 207
        Me._Text43_26.Text = "Text147"
        '
        '_Text43_25
        '
        Me._Text43_25.AcceptsReturn = True
        Me._Text43_25.BackColor = System.Drawing.SystemColors.Window
        Me._Text43_25.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text43_25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text43.SetIndex(Me._Text43_25, CType(25, Short))
        Me._Text43_25.Location = New System.Drawing.Point(424, 456)
        Me._Text43_25.MaxLength = 0
        Me._Text43_25.Name = "_Text43_25"
        Me._Text43_25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text43_25.Size = New System.Drawing.Size(57, 19)
        Me._Text43_25.TabIndex = 206
        Me._Text43_25.Text = "Text146"
        '
        '_Text43_24
        '
        Me._Text43_24.AcceptsReturn = True
        Me._Text43_24.BackColor = System.Drawing.SystemColors.Window
        Me._Text43_24.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text43_24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text43.SetIndex(Me._Text43_24, CType(24, Short))
        Me._Text43_24.Location = New System.Drawing.Point(424, 440)
        Me._Text43_24.MaxLength = 0
        Me._Text43_24.Name = "_Text43_24"
        Me._Text43_24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text43_24.Size = New System.Drawing.Size(57, 19)
        Me._Text43_24.TabIndex = 205
        Me._Text43_24.Text = "Text145"
        '
        '_Text43_23
        '
        Me._Text43_23.AcceptsReturn = True
        Me._Text43_23.BackColor = System.Drawing.SystemColors.Window
        Me._Text43_23.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text43_23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text43.SetIndex(Me._Text43_23, CType(23, Short))
        Me._Text43_23.Location = New System.Drawing.Point(424, 424)
        Me._Text43_23.MaxLength = 0
        Me._Text43_23.Name = "_Text43_23"
        Me._Text43_23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text43_23.Size = New System.Drawing.Size(57, 19)
        Me._Text43_23.TabIndex = 204
        Me._Text43_23.Text = "Text144"
        '
        '_Text43_22
        '
        Me._Text43_22.AcceptsReturn = True
        Me._Text43_22.BackColor = System.Drawing.SystemColors.Window
        Me._Text43_22.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text43_22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text43.SetIndex(Me._Text43_22, CType(22, Short))
        Me._Text43_22.Location = New System.Drawing.Point(424, 408)
        Me._Text43_22.MaxLength = 0
        Me._Text43_22.Name = "_Text43_22"
        Me._Text43_22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text43_22.Size = New System.Drawing.Size(57, 19)
        Me._Text43_22.TabIndex = 203
        Me._Text43_22.Text = "Text143"
        '
        '_Text43_21
        '
        Me._Text43_21.AcceptsReturn = True
        Me._Text43_21.BackColor = System.Drawing.SystemColors.Window
        Me._Text43_21.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text43_21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text43.SetIndex(Me._Text43_21, CType(21, Short))
        Me._Text43_21.Location = New System.Drawing.Point(424, 392)
        Me._Text43_21.MaxLength = 0
        Me._Text43_21.Name = "_Text43_21"
        Me._Text43_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text43_21.Size = New System.Drawing.Size(57, 19)
        Me._Text43_21.TabIndex = 202
        Me._Text43_21.Text = "Text142"
        '
        '_Text43_20
        '
        Me._Text43_20.AcceptsReturn = True
        Me._Text43_20.BackColor = System.Drawing.SystemColors.Window
        Me._Text43_20.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text43_20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text43.SetIndex(Me._Text43_20, CType(20, Short))
        Me._Text43_20.Location = New System.Drawing.Point(424, 376)
        Me._Text43_20.MaxLength = 0
        Me._Text43_20.Name = "_Text43_20"
        Me._Text43_20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text43_20.Size = New System.Drawing.Size(57, 19)
        Me._Text43_20.TabIndex = 201
        Me._Text43_20.Text = "Text141"
        '
        '_Text43_19
        '
        Me._Text43_19.AcceptsReturn = True
        Me._Text43_19.BackColor = System.Drawing.SystemColors.Window
        Me._Text43_19.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text43_19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text43.SetIndex(Me._Text43_19, CType(19, Short))
        Me._Text43_19.Location = New System.Drawing.Point(424, 360)
        Me._Text43_19.MaxLength = 0
        Me._Text43_19.Name = "_Text43_19"
        Me._Text43_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text43_19.Size = New System.Drawing.Size(57, 19)
        Me._Text43_19.TabIndex = 200
        Me._Text43_19.Text = "Text140"
        '
        '_Text43_18
        '
        Me._Text43_18.AcceptsReturn = True
        Me._Text43_18.BackColor = System.Drawing.SystemColors.Window
        Me._Text43_18.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text43_18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text43.SetIndex(Me._Text43_18, CType(18, Short))
        Me._Text43_18.Location = New System.Drawing.Point(424, 344)
        Me._Text43_18.MaxLength = 0
        Me._Text43_18.Name = "_Text43_18"
        Me._Text43_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text43_18.Size = New System.Drawing.Size(57, 19)
        Me._Text43_18.TabIndex = 199
        Me._Text43_18.Text = "Text139"
        '
        '_Text43_17
        '
        Me._Text43_17.AcceptsReturn = True
        Me._Text43_17.BackColor = System.Drawing.SystemColors.Window
        Me._Text43_17.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text43_17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text43.SetIndex(Me._Text43_17, CType(17, Short))
        Me._Text43_17.Location = New System.Drawing.Point(424, 328)
        Me._Text43_17.MaxLength = 0
        Me._Text43_17.Name = "_Text43_17"
        Me._Text43_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text43_17.Size = New System.Drawing.Size(57, 19)
        Me._Text43_17.TabIndex = 198
        Me._Text43_17.Text = "Text138"
        '
        '_Text43_16
        '
        Me._Text43_16.AcceptsReturn = True
        Me._Text43_16.BackColor = System.Drawing.SystemColors.Window
        Me._Text43_16.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text43_16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text43.SetIndex(Me._Text43_16, CType(16, Short))
        Me._Text43_16.Location = New System.Drawing.Point(424, 312)
        Me._Text43_16.MaxLength = 0
        Me._Text43_16.Name = "_Text43_16"
        Me._Text43_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text43_16.Size = New System.Drawing.Size(57, 19)
        Me._Text43_16.TabIndex = 197
        Me._Text43_16.Text = "Text137"
        '
        '_Text43_15
        '
        Me._Text43_15.AcceptsReturn = True
        Me._Text43_15.BackColor = System.Drawing.SystemColors.Window
        Me._Text43_15.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text43_15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text43.SetIndex(Me._Text43_15, CType(15, Short))
        Me._Text43_15.Location = New System.Drawing.Point(424, 296)
        Me._Text43_15.MaxLength = 0
        Me._Text43_15.Name = "_Text43_15"
        Me._Text43_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text43_15.Size = New System.Drawing.Size(57, 19)
        Me._Text43_15.TabIndex = 196
        Me._Text43_15.Text = "Text136"
        '
        '_Text43_14
        '
        Me._Text43_14.AcceptsReturn = True
        Me._Text43_14.BackColor = System.Drawing.SystemColors.Window
        Me._Text43_14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text43_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text43.SetIndex(Me._Text43_14, CType(14, Short))
        Me._Text43_14.Location = New System.Drawing.Point(424, 280)
        Me._Text43_14.MaxLength = 0
        Me._Text43_14.Name = "_Text43_14"
        Me._Text43_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text43_14.Size = New System.Drawing.Size(57, 19)
        Me._Text43_14.TabIndex = 195
        Me._Text43_14.Text = "Text135"
        '
        '_Text43_13
        '
        Me._Text43_13.AcceptsReturn = True
        Me._Text43_13.BackColor = System.Drawing.SystemColors.Window
        Me._Text43_13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text43_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text43.SetIndex(Me._Text43_13, CType(13, Short))
        Me._Text43_13.Location = New System.Drawing.Point(424, 264)
        Me._Text43_13.MaxLength = 0
        Me._Text43_13.Name = "_Text43_13"
        Me._Text43_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text43_13.Size = New System.Drawing.Size(57, 19)
        Me._Text43_13.TabIndex = 194
        Me._Text43_13.Text = "Text134"
        '
        '_Text43_12
        '
        Me._Text43_12.AcceptsReturn = True
        Me._Text43_12.BackColor = System.Drawing.SystemColors.Window
        Me._Text43_12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text43_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text43.SetIndex(Me._Text43_12, CType(12, Short))
        Me._Text43_12.Location = New System.Drawing.Point(424, 248)
        Me._Text43_12.MaxLength = 0
        Me._Text43_12.Name = "_Text43_12"
        Me._Text43_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text43_12.Size = New System.Drawing.Size(57, 19)
        Me._Text43_12.TabIndex = 193
        Me._Text43_12.Text = "Text133"
        '
        '_Text43_11
        '
        Me._Text43_11.AcceptsReturn = True
        Me._Text43_11.BackColor = System.Drawing.SystemColors.Window
        Me._Text43_11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text43_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text43.SetIndex(Me._Text43_11, CType(11, Short))
        Me._Text43_11.Location = New System.Drawing.Point(424, 232)
        Me._Text43_11.MaxLength = 0
        Me._Text43_11.Name = "_Text43_11"
        Me._Text43_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text43_11.Size = New System.Drawing.Size(57, 19)
        Me._Text43_11.TabIndex = 192
        Me._Text43_11.Text = "Text132"
        '
        '_Text43_10
        '
        Me._Text43_10.AcceptsReturn = True
        Me._Text43_10.BackColor = System.Drawing.SystemColors.Window
        Me._Text43_10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text43_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text43.SetIndex(Me._Text43_10, CType(10, Short))
        Me._Text43_10.Location = New System.Drawing.Point(424, 216)
        Me._Text43_10.MaxLength = 0
        Me._Text43_10.Name = "_Text43_10"
        Me._Text43_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text43_10.Size = New System.Drawing.Size(57, 19)
        Me._Text43_10.TabIndex = 191
        Me._Text43_10.Text = "Text131"
        '
        '_Text43_9
        '
        Me._Text43_9.AcceptsReturn = True
        Me._Text43_9.BackColor = System.Drawing.SystemColors.Window
        Me._Text43_9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text43_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text43.SetIndex(Me._Text43_9, CType(9, Short))
        Me._Text43_9.Location = New System.Drawing.Point(424, 200)
        Me._Text43_9.MaxLength = 0
        Me._Text43_9.Name = "_Text43_9"
        Me._Text43_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text43_9.Size = New System.Drawing.Size(57, 19)
        Me._Text43_9.TabIndex = 190
        Me._Text43_9.Text = "Text130"
        '
        '_Text43_8
        '
        Me._Text43_8.AcceptsReturn = True
        Me._Text43_8.BackColor = System.Drawing.SystemColors.Window
        Me._Text43_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text43_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text43.SetIndex(Me._Text43_8, CType(8, Short))
        Me._Text43_8.Location = New System.Drawing.Point(424, 184)
        Me._Text43_8.MaxLength = 0
        Me._Text43_8.Name = "_Text43_8"
        Me._Text43_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text43_8.Size = New System.Drawing.Size(57, 19)
        Me._Text43_8.TabIndex = 189
        Me._Text43_8.Text = "Text129"
        '
        '_Text43_7
        '
        Me._Text43_7.AcceptsReturn = True
        Me._Text43_7.BackColor = System.Drawing.SystemColors.Window
        Me._Text43_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text43_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text43.SetIndex(Me._Text43_7, CType(7, Short))
        Me._Text43_7.Location = New System.Drawing.Point(424, 168)
        Me._Text43_7.MaxLength = 0
        Me._Text43_7.Name = "_Text43_7"
        Me._Text43_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text43_7.Size = New System.Drawing.Size(57, 19)
        Me._Text43_7.TabIndex = 188
        Me._Text43_7.Text = "Text128"
        '
        '_Text43_6
        '
        Me._Text43_6.AcceptsReturn = True
        Me._Text43_6.BackColor = System.Drawing.SystemColors.Window
        Me._Text43_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text43_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text43.SetIndex(Me._Text43_6, CType(6, Short))
        Me._Text43_6.Location = New System.Drawing.Point(424, 152)
        Me._Text43_6.MaxLength = 0
        Me._Text43_6.Name = "_Text43_6"
        Me._Text43_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text43_6.Size = New System.Drawing.Size(57, 19)
        Me._Text43_6.TabIndex = 187
        Me._Text43_6.Text = "Text127"
        '
        '_Text43_5
        '
        Me._Text43_5.AcceptsReturn = True
        Me._Text43_5.BackColor = System.Drawing.SystemColors.Window
        Me._Text43_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text43_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text43.SetIndex(Me._Text43_5, CType(5, Short))
        Me._Text43_5.Location = New System.Drawing.Point(424, 136)
        Me._Text43_5.MaxLength = 0
        Me._Text43_5.Name = "_Text43_5"
        Me._Text43_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text43_5.Size = New System.Drawing.Size(57, 19)
        Me._Text43_5.TabIndex = 186
        Me._Text43_5.Text = "Text126"
        '
        '_Text41_39
        '
        Me._Text41_39.AcceptsReturn = True
        Me._Text41_39.BackColor = System.Drawing.SystemColors.Window
        Me._Text41_39.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text41_39.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text41.SetIndex(Me._Text41_39, CType(39, Short))
        Me._Text41_39.Location = New System.Drawing.Point(280, 680)
        Me._Text41_39.MaxLength = 0
        Me._Text41_39.Name = "_Text41_39"
        Me._Text41_39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text41_39.Size = New System.Drawing.Size(57, 19)
        Me._Text41_39.TabIndex = 59
        Me._Text41_39.Text = "Text80"
        '
        '_Text41_38
        '
        Me._Text41_38.AcceptsReturn = True
        Me._Text41_38.BackColor = System.Drawing.SystemColors.Window
        Me._Text41_38.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text41_38.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text41.SetIndex(Me._Text41_38, CType(38, Short))
        Me._Text41_38.Location = New System.Drawing.Point(280, 664)
        Me._Text41_38.MaxLength = 0
        Me._Text41_38.Name = "_Text41_38"
        Me._Text41_38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text41_38.Size = New System.Drawing.Size(57, 19)
        Me._Text41_38.TabIndex = 58
        Me._Text41_38.Text = "Text79"
        '
        '_Text41_37
        '
        Me._Text41_37.AcceptsReturn = True
        Me._Text41_37.BackColor = System.Drawing.SystemColors.Window
        Me._Text41_37.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text41_37.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text41.SetIndex(Me._Text41_37, CType(37, Short))
        Me._Text41_37.Location = New System.Drawing.Point(280, 648)
        Me._Text41_37.MaxLength = 0
        Me._Text41_37.Name = "_Text41_37"
        Me._Text41_37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text41_37.Size = New System.Drawing.Size(57, 19)
        Me._Text41_37.TabIndex = 57
        Me._Text41_37.Text = "Text78"
        '
        '_Text41_36
        '
        Me._Text41_36.AcceptsReturn = True
        Me._Text41_36.BackColor = System.Drawing.SystemColors.Window
        Me._Text41_36.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text41_36.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text41.SetIndex(Me._Text41_36, CType(36, Short))
        Me._Text41_36.Location = New System.Drawing.Point(280, 632)
        Me._Text41_36.MaxLength = 0
        Me._Text41_36.Name = "_Text41_36"
        Me._Text41_36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text41_36.Size = New System.Drawing.Size(57, 19)
        Me._Text41_36.TabIndex = 56
        Me._Text41_36.Text = "Text77"
        '
        '_Text41_35
        '
        Me._Text41_35.AcceptsReturn = True
        Me._Text41_35.BackColor = System.Drawing.SystemColors.Window
        Me._Text41_35.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text41_35.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text41.SetIndex(Me._Text41_35, CType(35, Short))
        Me._Text41_35.Location = New System.Drawing.Point(280, 616)
        Me._Text41_35.MaxLength = 0
        Me._Text41_35.Name = "_Text41_35"
        Me._Text41_35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text41_35.Size = New System.Drawing.Size(57, 19)
        Me._Text41_35.TabIndex = 55
        Me._Text41_35.Text = "Text76"
        '
        '_Text41_34
        '
        Me._Text41_34.AcceptsReturn = True
        Me._Text41_34.BackColor = System.Drawing.SystemColors.Window
        Me._Text41_34.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text41_34.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text41.SetIndex(Me._Text41_34, CType(34, Short))
        Me._Text41_34.Location = New System.Drawing.Point(280, 600)
        Me._Text41_34.MaxLength = 0
        Me._Text41_34.Name = "_Text41_34"
        Me._Text41_34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text41_34.Size = New System.Drawing.Size(57, 19)
        Me._Text41_34.TabIndex = 54
        Me._Text41_34.Text = "Text75"
        '
        '_Text41_33
        '
        Me._Text41_33.AcceptsReturn = True
        Me._Text41_33.BackColor = System.Drawing.SystemColors.Window
        Me._Text41_33.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text41_33.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text41.SetIndex(Me._Text41_33, CType(33, Short))
        Me._Text41_33.Location = New System.Drawing.Point(280, 584)
        Me._Text41_33.MaxLength = 0
        Me._Text41_33.Name = "_Text41_33"
        Me._Text41_33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text41_33.Size = New System.Drawing.Size(57, 19)
        Me._Text41_33.TabIndex = 53
        Me._Text41_33.Text = "Text74"
        '
        '_Text41_32
        '
        Me._Text41_32.AcceptsReturn = True
        Me._Text41_32.BackColor = System.Drawing.SystemColors.Window
        Me._Text41_32.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text41_32.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text41.SetIndex(Me._Text41_32, CType(32, Short))
        Me._Text41_32.Location = New System.Drawing.Point(280, 568)
        Me._Text41_32.MaxLength = 0
        Me._Text41_32.Name = "_Text41_32"
        Me._Text41_32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text41_32.Size = New System.Drawing.Size(57, 19)
        Me._Text41_32.TabIndex = 52
        Me._Text41_32.Text = "Text73"
        '
        '_Text41_31
        '
        Me._Text41_31.AcceptsReturn = True
        Me._Text41_31.BackColor = System.Drawing.SystemColors.Window
        Me._Text41_31.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text41_31.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text41.SetIndex(Me._Text41_31, CType(31, Short))
        Me._Text41_31.Location = New System.Drawing.Point(280, 552)
        Me._Text41_31.MaxLength = 0
        Me._Text41_31.Name = "_Text41_31"
        Me._Text41_31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text41_31.Size = New System.Drawing.Size(57, 19)
        Me._Text41_31.TabIndex = 51
        Me._Text41_31.Text = "Text72"
        '
        '_Text41_30
        '
        Me._Text41_30.AcceptsReturn = True
        Me._Text41_30.BackColor = System.Drawing.SystemColors.Window
        Me._Text41_30.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text41_30.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text41.SetIndex(Me._Text41_30, CType(30, Short))
        Me._Text41_30.Location = New System.Drawing.Point(280, 536)
        Me._Text41_30.MaxLength = 0
        Me._Text41_30.Name = "_Text41_30"
        Me._Text41_30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text41_30.Size = New System.Drawing.Size(57, 19)
        Me._Text41_30.TabIndex = 50
        Me._Text41_30.Text = "Text71"
        '
        '_Text41_29
        '
        Me._Text41_29.AcceptsReturn = True
        Me._Text41_29.BackColor = System.Drawing.SystemColors.Window
        Me._Text41_29.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text41_29.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text41.SetIndex(Me._Text41_29, CType(29, Short))
        Me._Text41_29.Location = New System.Drawing.Point(280, 520)
        Me._Text41_29.MaxLength = 0
        Me._Text41_29.Name = "_Text41_29"
        Me._Text41_29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text41_29.Size = New System.Drawing.Size(57, 19)
        Me._Text41_29.TabIndex = 49
        Me._Text41_29.Text = "Text70"
        '
        '_Text41_28
        '
        Me._Text41_28.AcceptsReturn = True
        Me._Text41_28.BackColor = System.Drawing.SystemColors.Window
        Me._Text41_28.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text41_28.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text41.SetIndex(Me._Text41_28, CType(28, Short))
        Me._Text41_28.Location = New System.Drawing.Point(280, 504)
        Me._Text41_28.MaxLength = 0
        Me._Text41_28.Name = "_Text41_28"
        Me._Text41_28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text41_28.Size = New System.Drawing.Size(57, 19)
        Me._Text41_28.TabIndex = 48
        Me._Text41_28.Text = "Text69"
        '
        '_Text41_27
        '
        Me._Text41_27.AcceptsReturn = True
        Me._Text41_27.BackColor = System.Drawing.SystemColors.Window
        Me._Text41_27.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text41_27.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text41.SetIndex(Me._Text41_27, CType(27, Short))
        Me._Text41_27.Location = New System.Drawing.Point(280, 488)
        Me._Text41_27.MaxLength = 0
        Me._Text41_27.Name = "_Text41_27"
        Me._Text41_27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text41_27.Size = New System.Drawing.Size(57, 19)
        Me._Text41_27.TabIndex = 47
        Me._Text41_27.Text = "Text68"
        '
        '_Text41_26
        '
        Me._Text41_26.AcceptsReturn = True
        Me._Text41_26.BackColor = System.Drawing.SystemColors.Window
        Me._Text41_26.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text41_26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text41.SetIndex(Me._Text41_26, CType(26, Short))
        Me._Text41_26.Location = New System.Drawing.Point(280, 472)
        Me._Text41_26.MaxLength = 0
        Me._Text41_26.Name = "_Text41_26"
        Me._Text41_26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text41_26.Size = New System.Drawing.Size(57, 19)
        Me._Text41_26.TabIndex = 46
        Me._Text41_26.Text = "Text67"
        '
        '_Text41_25
        '
        Me._Text41_25.AcceptsReturn = True
        Me._Text41_25.BackColor = System.Drawing.SystemColors.Window
        Me._Text41_25.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text41_25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text41.SetIndex(Me._Text41_25, CType(25, Short))
        Me._Text41_25.Location = New System.Drawing.Point(280, 456)
        Me._Text41_25.MaxLength = 0
        Me._Text41_25.Name = "_Text41_25"
        Me._Text41_25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text41_25.Size = New System.Drawing.Size(57, 19)
        Me._Text41_25.TabIndex = 45
        Me._Text41_25.Text = "Text66"
        '
        '_Text41_24
        '
        Me._Text41_24.AcceptsReturn = True
        Me._Text41_24.BackColor = System.Drawing.SystemColors.Window
        Me._Text41_24.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text41_24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text41.SetIndex(Me._Text41_24, CType(24, Short))
        Me._Text41_24.Location = New System.Drawing.Point(280, 440)
        Me._Text41_24.MaxLength = 0
        Me._Text41_24.Name = "_Text41_24"
        Me._Text41_24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text41_24.Size = New System.Drawing.Size(57, 19)
        Me._Text41_24.TabIndex = 44
        Me._Text41_24.Text = "Text65"
        '
        '_Text41_23
        '
        Me._Text41_23.AcceptsReturn = True
        Me._Text41_23.BackColor = System.Drawing.SystemColors.Window
        Me._Text41_23.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text41_23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text41.SetIndex(Me._Text41_23, CType(23, Short))
        Me._Text41_23.Location = New System.Drawing.Point(280, 424)
        Me._Text41_23.MaxLength = 0
        Me._Text41_23.Name = "_Text41_23"
        Me._Text41_23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text41_23.Size = New System.Drawing.Size(57, 19)
        Me._Text41_23.TabIndex = 43
        Me._Text41_23.Text = "Text64"
        '
        '_Text41_22
        '
        Me._Text41_22.AcceptsReturn = True
        Me._Text41_22.BackColor = System.Drawing.SystemColors.Window
        Me._Text41_22.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text41_22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text41.SetIndex(Me._Text41_22, CType(22, Short))
        Me._Text41_22.Location = New System.Drawing.Point(280, 408)
        Me._Text41_22.MaxLength = 0
        Me._Text41_22.Name = "_Text41_22"
        Me._Text41_22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text41_22.Size = New System.Drawing.Size(57, 19)
        Me._Text41_22.TabIndex = 42
        Me._Text41_22.Text = "Text63"
        '
        '_Text41_21
        '
        Me._Text41_21.AcceptsReturn = True
        Me._Text41_21.BackColor = System.Drawing.SystemColors.Window
        Me._Text41_21.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text41_21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text41.SetIndex(Me._Text41_21, CType(21, Short))
        Me._Text41_21.Location = New System.Drawing.Point(280, 392)
        Me._Text41_21.MaxLength = 0
        Me._Text41_21.Name = "_Text41_21"
        Me._Text41_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text41_21.Size = New System.Drawing.Size(57, 19)
        Me._Text41_21.TabIndex = 41
        Me._Text41_21.Text = "Text62"
        '
        '_Text41_20
        '
        Me._Text41_20.AcceptsReturn = True
        Me._Text41_20.BackColor = System.Drawing.SystemColors.Window
        Me._Text41_20.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text41_20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text41.SetIndex(Me._Text41_20, CType(20, Short))
        Me._Text41_20.Location = New System.Drawing.Point(280, 376)
        Me._Text41_20.MaxLength = 0
        Me._Text41_20.Name = "_Text41_20"
        Me._Text41_20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text41_20.Size = New System.Drawing.Size(57, 19)
        Me._Text41_20.TabIndex = 40
        Me._Text41_20.Text = "Text61"
        '
        'Command30
        '
        Me.Command30.BackColor = System.Drawing.SystemColors.Control
        Me.Command30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command30.Location = New System.Drawing.Point(184, 464)
        Me.Command30.Name = "Command30"
        Me.Command30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command30.Size = New System.Drawing.Size(17, 17)
        Me.Command30.TabIndex = 104
        Me.Command30.UseVisualStyleBackColor = False
        '
        'Command29
        '
        Me.Command29.BackColor = System.Drawing.SystemColors.Control
        Me.Command29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command29.Location = New System.Drawing.Point(184, 440)
        Me.Command29.Name = "Command29"
        Me.Command29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command29.Size = New System.Drawing.Size(17, 17)
        Me.Command29.TabIndex = 103
        Me.Command29.UseVisualStyleBackColor = False
        '
        'Command28
        '
        Me.Command28.BackColor = System.Drawing.SystemColors.Control
        Me.Command28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command28.Location = New System.Drawing.Point(184, 392)
        Me.Command28.Name = "Command28"
        Me.Command28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command28.Size = New System.Drawing.Size(17, 17)
        Me.Command28.TabIndex = 102
        Me.Command28.UseVisualStyleBackColor = False
        '
        'Command27
        '
        Me.Command27.BackColor = System.Drawing.SystemColors.Control
        Me.Command27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command27.Location = New System.Drawing.Point(184, 368)
        Me.Command27.Name = "Command27"
        Me.Command27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command27.Size = New System.Drawing.Size(17, 17)
        Me.Command27.TabIndex = 101
        Me.Command27.UseVisualStyleBackColor = False
        '
        'Command26
        '
        Me.Command26.BackColor = System.Drawing.SystemColors.Control
        Me.Command26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command26.Location = New System.Drawing.Point(184, 344)
        Me.Command26.Name = "Command26"
        Me.Command26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command26.Size = New System.Drawing.Size(17, 17)
        Me.Command26.TabIndex = 100
        Me.Command26.UseVisualStyleBackColor = False
        '
        'Command25
        '
        Me.Command25.BackColor = System.Drawing.SystemColors.Control
        Me.Command25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command25.Location = New System.Drawing.Point(184, 320)
        Me.Command25.Name = "Command25"
        Me.Command25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command25.Size = New System.Drawing.Size(17, 17)
        Me.Command25.TabIndex = 99
        Me.Command25.UseVisualStyleBackColor = False
        '
        'Command23
        '
        Me.Command23.BackColor = System.Drawing.SystemColors.Control
        Me.Command23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command23.Location = New System.Drawing.Point(184, 248)
        Me.Command23.Name = "Command23"
        Me.Command23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command23.Size = New System.Drawing.Size(17, 17)
        Me.Command23.TabIndex = 98
        Me.Command23.UseVisualStyleBackColor = False
        '
        'Command22
        '
        Me.Command22.BackColor = System.Drawing.SystemColors.Control
        Me.Command22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command22.Location = New System.Drawing.Point(184, 224)
        Me.Command22.Name = "Command22"
        Me.Command22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command22.Size = New System.Drawing.Size(17, 17)
        Me.Command22.TabIndex = 97
        Me.Command22.UseVisualStyleBackColor = False
        '
        'Command21
        '
        Me.Command21.BackColor = System.Drawing.SystemColors.Control
        Me.Command21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command21.Location = New System.Drawing.Point(184, 144)
        Me.Command21.Name = "Command21"
        Me.Command21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command21.Size = New System.Drawing.Size(17, 17)
        Me.Command21.TabIndex = 77
        Me.Command21.UseVisualStyleBackColor = False
        '
        'Command19
        '
        Me.Command19.BackColor = System.Drawing.SystemColors.Control
        Me.Command19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command19.Location = New System.Drawing.Point(592, 384)
        Me.Command19.Name = "Command19"
        Me.Command19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command19.Size = New System.Drawing.Size(44, 20)
        Me.Command19.TabIndex = 76
        Me.Command19.Text = "Save9"
        Me.Command19.UseVisualStyleBackColor = False
        '
        'Command18
        '
        Me.Command18.BackColor = System.Drawing.SystemColors.Control
        Me.Command18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command18.Location = New System.Drawing.Point(592, 344)
        Me.Command18.Name = "Command18"
        Me.Command18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command18.Size = New System.Drawing.Size(44, 20)
        Me.Command18.TabIndex = 75
        Me.Command18.Text = "Save8"
        Me.Command18.UseVisualStyleBackColor = False
        '
        'Command17
        '
        Me.Command17.BackColor = System.Drawing.SystemColors.Control
        Me.Command17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command17.Location = New System.Drawing.Point(592, 304)
        Me.Command17.Name = "Command17"
        Me.Command17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command17.Size = New System.Drawing.Size(44, 20)
        Me.Command17.TabIndex = 74
        Me.Command17.Text = "Save7"
        Me.Command17.UseVisualStyleBackColor = False
        '
        'Command16
        '
        Me.Command16.BackColor = System.Drawing.SystemColors.Control
        Me.Command16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command16.Location = New System.Drawing.Point(592, 264)
        Me.Command16.Name = "Command16"
        Me.Command16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command16.Size = New System.Drawing.Size(44, 20)
        Me.Command16.TabIndex = 73
        Me.Command16.Text = "Save6"
        Me.Command16.UseVisualStyleBackColor = False
        '
        'Command15
        '
        Me.Command15.BackColor = System.Drawing.SystemColors.Control
        Me.Command15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command15.Location = New System.Drawing.Point(592, 224)
        Me.Command15.Name = "Command15"
        Me.Command15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command15.Size = New System.Drawing.Size(44, 20)
        Me.Command15.TabIndex = 72
        Me.Command15.Text = "Save5"
        Me.Command15.UseVisualStyleBackColor = False
        '
        'Command14
        '
        Me.Command14.BackColor = System.Drawing.SystemColors.Control
        Me.Command14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command14.Location = New System.Drawing.Point(592, 184)
        Me.Command14.Name = "Command14"
        Me.Command14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command14.Size = New System.Drawing.Size(44, 20)
        Me.Command14.TabIndex = 71
        Me.Command14.Text = "Save4"
        Me.Command14.UseVisualStyleBackColor = False
        '
        'Command13
        '
        Me.Command13.BackColor = System.Drawing.SystemColors.Control
        Me.Command13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command13.Location = New System.Drawing.Point(592, 144)
        Me.Command13.Name = "Command13"
        Me.Command13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command13.Size = New System.Drawing.Size(44, 20)
        Me.Command13.TabIndex = 70
        Me.Command13.Text = "Save3"
        Me.Command13.UseVisualStyleBackColor = False
        '
        'Command12
        '
        Me.Command12.BackColor = System.Drawing.SystemColors.Control
        Me.Command12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command12.Location = New System.Drawing.Point(592, 104)
        Me.Command12.Name = "Command12"
        Me.Command12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command12.Size = New System.Drawing.Size(44, 20)
        Me.Command12.TabIndex = 69
        Me.Command12.Text = "Save2"
        Me.Command12.UseVisualStyleBackColor = False
        '
        'Command9
        '
        Me.Command9.BackColor = System.Drawing.SystemColors.Control
        Me.Command9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command9.Location = New System.Drawing.Point(528, 384)
        Me.Command9.Name = "Command9"
        Me.Command9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command9.Size = New System.Drawing.Size(44, 20)
        Me.Command9.TabIndex = 67
        Me.Command9.Text = "Load9"
        Me.Command9.UseVisualStyleBackColor = False
        '
        'Command8
        '
        Me.Command8.BackColor = System.Drawing.SystemColors.Control
        Me.Command8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command8.Location = New System.Drawing.Point(528, 344)
        Me.Command8.Name = "Command8"
        Me.Command8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command8.Size = New System.Drawing.Size(44, 20)
        Me.Command8.TabIndex = 66
        Me.Command8.Text = "Load8"
        Me.Command8.UseVisualStyleBackColor = False
        '
        'Command7
        '
        Me.Command7.BackColor = System.Drawing.SystemColors.Control
        Me.Command7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command7.Location = New System.Drawing.Point(528, 304)
        Me.Command7.Name = "Command7"
        Me.Command7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command7.Size = New System.Drawing.Size(44, 20)
        Me.Command7.TabIndex = 65
        Me.Command7.Text = "Load7"
        Me.Command7.UseVisualStyleBackColor = False
        '
        'Command6
        '
        Me.Command6.BackColor = System.Drawing.SystemColors.Control
        Me.Command6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command6.Location = New System.Drawing.Point(528, 264)
        Me.Command6.Name = "Command6"
        Me.Command6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command6.Size = New System.Drawing.Size(44, 20)
        Me.Command6.TabIndex = 64
        Me.Command6.Text = "Load6"
        Me.Command6.UseVisualStyleBackColor = False
        '
        'Command5
        '
        Me.Command5.BackColor = System.Drawing.SystemColors.Control
        Me.Command5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command5.Location = New System.Drawing.Point(528, 224)
        Me.Command5.Name = "Command5"
        Me.Command5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command5.Size = New System.Drawing.Size(44, 20)
        Me.Command5.TabIndex = 63
        Me.Command5.Text = "Load5"
        Me.Command5.UseVisualStyleBackColor = False
        '
        'Command4
        '
        Me.Command4.BackColor = System.Drawing.SystemColors.Control
        Me.Command4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command4.Location = New System.Drawing.Point(528, 184)
        Me.Command4.Name = "Command4"
        Me.Command4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command4.Size = New System.Drawing.Size(44, 20)
        Me.Command4.TabIndex = 62
        Me.Command4.Text = "Load4"
        Me.Command4.UseVisualStyleBackColor = False
        '
        'Command3
        '
        Me.Command3.BackColor = System.Drawing.SystemColors.Control
        Me.Command3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command3.Location = New System.Drawing.Point(528, 144)
        Me.Command3.Name = "Command3"
        Me.Command3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command3.Size = New System.Drawing.Size(44, 20)
        Me.Command3.TabIndex = 61
        Me.Command3.Text = "Load3"
        Me.Command3.UseVisualStyleBackColor = False
        '
        'Command2
        '
        Me.Command2.BackColor = System.Drawing.SystemColors.Control
        Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command2.Location = New System.Drawing.Point(528, 104)
        Me.Command2.Name = "Command2"
        Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command2.Size = New System.Drawing.Size(44, 20)
        Me.Command2.TabIndex = 60
        Me.Command2.Text = "Load2"
        Me.Command2.UseVisualStyleBackColor = False
        '
        '_Text41_19
        '
        Me._Text41_19.AcceptsReturn = True
        Me._Text41_19.BackColor = System.Drawing.SystemColors.Window
        Me._Text41_19.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text41_19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text41.SetIndex(Me._Text41_19, CType(19, Short))
        Me._Text41_19.Location = New System.Drawing.Point(280, 360)
        Me._Text41_19.MaxLength = 0
        Me._Text41_19.Name = "_Text41_19"
        Me._Text41_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text41_19.Size = New System.Drawing.Size(57, 19)
        Me._Text41_19.TabIndex = 39
        Me._Text41_19.Text = "Text60"
        '
        '_Text41_18
        '
        Me._Text41_18.AcceptsReturn = True
        Me._Text41_18.BackColor = System.Drawing.SystemColors.Window
        Me._Text41_18.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text41_18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text41.SetIndex(Me._Text41_18, CType(18, Short))
        Me._Text41_18.Location = New System.Drawing.Point(280, 344)
        Me._Text41_18.MaxLength = 0
        Me._Text41_18.Name = "_Text41_18"
        Me._Text41_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text41_18.Size = New System.Drawing.Size(57, 19)
        Me._Text41_18.TabIndex = 38
        Me._Text41_18.Text = "Text59"
        '
        '_Text41_17
        '
        Me._Text41_17.AcceptsReturn = True
        Me._Text41_17.BackColor = System.Drawing.SystemColors.Window
        Me._Text41_17.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text41_17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text41.SetIndex(Me._Text41_17, CType(17, Short))
        Me._Text41_17.Location = New System.Drawing.Point(280, 328)
        Me._Text41_17.MaxLength = 0
        Me._Text41_17.Name = "_Text41_17"
        Me._Text41_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text41_17.Size = New System.Drawing.Size(57, 19)
        Me._Text41_17.TabIndex = 37
        Me._Text41_17.Text = "Text58"
        '
        '_Text41_16
        '
        Me._Text41_16.AcceptsReturn = True
        Me._Text41_16.BackColor = System.Drawing.SystemColors.Window
        Me._Text41_16.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text41_16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text41.SetIndex(Me._Text41_16, CType(16, Short))
        Me._Text41_16.Location = New System.Drawing.Point(280, 312)
        Me._Text41_16.MaxLength = 0
        Me._Text41_16.Name = "_Text41_16"
        Me._Text41_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text41_16.Size = New System.Drawing.Size(57, 19)
        Me._Text41_16.TabIndex = 36
        Me._Text41_16.Text = "Text57"
        '
        '_Text41_15
        '
        Me._Text41_15.AcceptsReturn = True
        Me._Text41_15.BackColor = System.Drawing.SystemColors.Window
        Me._Text41_15.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text41_15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text41.SetIndex(Me._Text41_15, CType(15, Short))
        Me._Text41_15.Location = New System.Drawing.Point(280, 296)
        Me._Text41_15.MaxLength = 0
        Me._Text41_15.Name = "_Text41_15"
        Me._Text41_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text41_15.Size = New System.Drawing.Size(57, 19)
        Me._Text41_15.TabIndex = 35
        Me._Text41_15.Text = "Text56"
        '
        '_Text41_14
        '
        Me._Text41_14.AcceptsReturn = True
        Me._Text41_14.BackColor = System.Drawing.SystemColors.Window
        Me._Text41_14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text41_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text41.SetIndex(Me._Text41_14, CType(14, Short))
        Me._Text41_14.Location = New System.Drawing.Point(280, 280)
        Me._Text41_14.MaxLength = 0
        Me._Text41_14.Name = "_Text41_14"
        Me._Text41_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text41_14.Size = New System.Drawing.Size(57, 19)
        Me._Text41_14.TabIndex = 34
        Me._Text41_14.Text = "Text55"
        '
        '_Text41_13
        '
        Me._Text41_13.AcceptsReturn = True
        Me._Text41_13.BackColor = System.Drawing.SystemColors.Window
        Me._Text41_13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text41_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text41.SetIndex(Me._Text41_13, CType(13, Short))
        Me._Text41_13.Location = New System.Drawing.Point(280, 264)
        Me._Text41_13.MaxLength = 0
        Me._Text41_13.Name = "_Text41_13"
        Me._Text41_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text41_13.Size = New System.Drawing.Size(57, 19)
        Me._Text41_13.TabIndex = 33
        Me._Text41_13.Text = "Text54"
        '
        '_Text41_12
        '
        Me._Text41_12.AcceptsReturn = True
        Me._Text41_12.BackColor = System.Drawing.SystemColors.Window
        Me._Text41_12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text41_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text41.SetIndex(Me._Text41_12, CType(12, Short))
        Me._Text41_12.Location = New System.Drawing.Point(280, 248)
        Me._Text41_12.MaxLength = 0
        Me._Text41_12.Name = "_Text41_12"
        Me._Text41_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text41_12.Size = New System.Drawing.Size(57, 19)
        Me._Text41_12.TabIndex = 32
        Me._Text41_12.Text = "Text53"
        '
        '_Text41_11
        '
        Me._Text41_11.AcceptsReturn = True
        Me._Text41_11.BackColor = System.Drawing.SystemColors.Window
        Me._Text41_11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text41_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text41.SetIndex(Me._Text41_11, CType(11, Short))
        Me._Text41_11.Location = New System.Drawing.Point(280, 232)
        Me._Text41_11.MaxLength = 0
        Me._Text41_11.Name = "_Text41_11"
        Me._Text41_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text41_11.Size = New System.Drawing.Size(57, 19)
        Me._Text41_11.TabIndex = 31
        Me._Text41_11.Text = "Text52"
        '
        '_Text41_10
        '
        Me._Text41_10.AcceptsReturn = True
        Me._Text41_10.BackColor = System.Drawing.SystemColors.Window
        Me._Text41_10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text41_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text41.SetIndex(Me._Text41_10, CType(10, Short))
        Me._Text41_10.Location = New System.Drawing.Point(280, 216)
        Me._Text41_10.MaxLength = 0
        Me._Text41_10.Name = "_Text41_10"
        Me._Text41_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text41_10.Size = New System.Drawing.Size(57, 19)
        Me._Text41_10.TabIndex = 30
        Me._Text41_10.Text = "Text51"
        '
        '_Text41_9
        '
        Me._Text41_9.AcceptsReturn = True
        Me._Text41_9.BackColor = System.Drawing.SystemColors.Window
        Me._Text41_9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text41_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text41.SetIndex(Me._Text41_9, CType(9, Short))
        Me._Text41_9.Location = New System.Drawing.Point(280, 200)
        Me._Text41_9.MaxLength = 0
        Me._Text41_9.Name = "_Text41_9"
        Me._Text41_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text41_9.Size = New System.Drawing.Size(57, 19)
        Me._Text41_9.TabIndex = 29
        Me._Text41_9.Text = "Text50"
        '
        '_Text41_8
        '
        Me._Text41_8.AcceptsReturn = True
        Me._Text41_8.BackColor = System.Drawing.SystemColors.Window
        Me._Text41_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text41_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text41.SetIndex(Me._Text41_8, CType(8, Short))
        Me._Text41_8.Location = New System.Drawing.Point(280, 184)
        Me._Text41_8.MaxLength = 0
        Me._Text41_8.Name = "_Text41_8"
        Me._Text41_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text41_8.Size = New System.Drawing.Size(57, 19)
        Me._Text41_8.TabIndex = 28
        Me._Text41_8.Text = "Text49"
        '
        '_Text41_7
        '
        Me._Text41_7.AcceptsReturn = True
        Me._Text41_7.BackColor = System.Drawing.SystemColors.Window
        Me._Text41_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text41_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text41.SetIndex(Me._Text41_7, CType(7, Short))
        Me._Text41_7.Location = New System.Drawing.Point(280, 168)
        Me._Text41_7.MaxLength = 0
        Me._Text41_7.Name = "_Text41_7"
        Me._Text41_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text41_7.Size = New System.Drawing.Size(57, 19)
        Me._Text41_7.TabIndex = 27
        Me._Text41_7.Text = "Text48"
        '
        'Text32
        '
        Me.Text32.AcceptsReturn = True
        Me.Text32.BackColor = System.Drawing.SystemColors.Window
        Me.Text32.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text32.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text32.Location = New System.Drawing.Point(136, 368)
        Me.Text32.MaxLength = 0
        Me.Text32.Name = "Text32"
        Me.Text32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text32.Size = New System.Drawing.Size(49, 19)
        Me.Text32.TabIndex = 19
        Me.Text32.Text = "Text32"
        '
        'Text31
        '
        Me.Text31.AcceptsReturn = True
        Me.Text31.BackColor = System.Drawing.SystemColors.Window
        Me.Text31.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text31.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text31.Location = New System.Drawing.Point(136, 344)
        Me.Text31.MaxLength = 0
        Me.Text31.Name = "Text31"
        Me.Text31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text31.Size = New System.Drawing.Size(49, 19)
        Me.Text31.TabIndex = 18
        Me.Text31.Text = "Text31"
        '
        'Text30
        '
        Me.Text30.AcceptsReturn = True
        Me.Text30.BackColor = System.Drawing.SystemColors.Window
        Me.Text30.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text30.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text30.Location = New System.Drawing.Point(136, 320)
        Me.Text30.MaxLength = 0
        Me.Text30.Name = "Text30"
        Me.Text30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text30.Size = New System.Drawing.Size(49, 19)
        Me.Text30.TabIndex = 17
        Me.Text30.Text = "Text30"
        '
        'Text18
        '
        Me.Text18.AcceptsReturn = True
        Me.Text18.BackColor = System.Drawing.Color.White
        Me.Text18.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text18.Location = New System.Drawing.Point(136, 536)
        Me.Text18.MaxLength = 0
        Me.Text18.Name = "Text18"
        Me.Text18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text18.Size = New System.Drawing.Size(49, 19)
        Me.Text18.TabIndex = 15
        Me.Text18.Text = "NB1"
        '
        'Text16
        '
        Me.Text16.AcceptsReturn = True
        Me.Text16.BackColor = System.Drawing.Color.White
        Me.Text16.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text16.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text16.Location = New System.Drawing.Point(0, 464)
        Me.Text16.MaxLength = 0
        Me.Text16.Name = "Text16"
        Me.Text16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text16.Size = New System.Drawing.Size(17, 12)
        Me.Text16.TabIndex = 14
        Me.Text16.Text = "L5"
        '
        'Text15
        '
        Me.Text15.AcceptsReturn = True
        Me.Text15.BackColor = System.Drawing.Color.White
        Me.Text15.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text15.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text15.Location = New System.Drawing.Point(0, 440)
        Me.Text15.MaxLength = 0
        Me.Text15.Name = "Text15"
        Me.Text15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text15.Size = New System.Drawing.Size(17, 12)
        Me.Text15.TabIndex = 13
        Me.Text15.Text = "L2"
        '
        'Text14
        '
        Me.Text14.AcceptsReturn = True
        Me.Text14.BackColor = System.Drawing.SystemColors.Window
        Me.Text14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text14.Location = New System.Drawing.Point(136, 416)
        Me.Text14.MaxLength = 0
        Me.Text14.Name = "Text14"
        Me.Text14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text14.Size = New System.Drawing.Size(49, 19)
        Me.Text14.TabIndex = 12
        Me.Text14.Text = "IDV"
        '
        'Text13
        '
        Me.Text13.AcceptsReturn = True
        Me.Text13.BackColor = System.Drawing.Color.White
        Me.Text13.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text13.Location = New System.Drawing.Point(0, 392)
        Me.Text13.MaxLength = 0
        Me.Text13.Name = "Text13"
        Me.Text13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text13.Size = New System.Drawing.Size(17, 12)
        Me.Text13.TabIndex = 11
        Me.Text13.Text = "L4"
        '
        'Text12
        '
        Me.Text12.AcceptsReturn = True
        Me.Text12.BackColor = System.Drawing.Color.White
        Me.Text12.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text12.Location = New System.Drawing.Point(0, 368)
        Me.Text12.MaxLength = 0
        Me.Text12.Name = "Text12"
        Me.Text12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text12.Size = New System.Drawing.Size(17, 12)
        Me.Text12.TabIndex = 10
        Me.Text12.Text = "IMAX"
        '
        'Text11
        '
        Me.Text11.AcceptsReturn = True
        Me.Text11.BackColor = System.Drawing.Color.White
        Me.Text11.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text11.Location = New System.Drawing.Point(0, 344)
        Me.Text11.MaxLength = 0
        Me.Text11.Name = "Text11"
        Me.Text11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text11.Size = New System.Drawing.Size(17, 12)
        Me.Text11.TabIndex = 9
        Me.Text11.Text = "FX0"
        '
        'Text10
        '
        Me.Text10.AcceptsReturn = True
        Me.Text10.BackColor = System.Drawing.Color.White
        Me.Text10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text10.Location = New System.Drawing.Point(0, 320)
        Me.Text10.MaxLength = 0
        Me.Text10.Name = "Text10"
        Me.Text10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text10.Size = New System.Drawing.Size(17, 12)
        Me.Text10.TabIndex = 8
        Me.Text10.Text = "XMAX"
        '
        'Text7
        '
        Me.Text7.AcceptsReturn = True
        Me.Text7.BackColor = System.Drawing.Color.White
        Me.Text7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text7.Location = New System.Drawing.Point(0, 248)
        Me.Text7.MaxLength = 0
        Me.Text7.Name = "Text7"
        Me.Text7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text7.Size = New System.Drawing.Size(17, 12)
        Me.Text7.TabIndex = 7
        Me.Text7.Text = "L3"
        '
        'Text5
        '
        Me.Text5.AcceptsReturn = True
        Me.Text5.BackColor = System.Drawing.Color.White
        Me.Text5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text5.Location = New System.Drawing.Point(136, 200)
        Me.Text5.MaxLength = 0
        Me.Text5.Name = "Text5"
        Me.Text5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text5.Size = New System.Drawing.Size(49, 19)
        Me.Text5.TabIndex = 6
        Me.Text5.Text = "WLH"
        '
        'Text4
        '
        Me.Text4.AcceptsReturn = True
        Me.Text4.BackColor = System.Drawing.Color.White
        Me.Text4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text4.Location = New System.Drawing.Point(136, 176)
        Me.Text4.MaxLength = 0
        Me.Text4.Name = "Text4"
        Me.Text4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text4.Size = New System.Drawing.Size(49, 19)
        Me.Text4.TabIndex = 5
        Me.Text4.Text = "N"
        '
        'Text3
        '
        Me.Text3.AcceptsReturn = True
        Me.Text3.BackColor = System.Drawing.Color.White
        Me.Text3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text3.Location = New System.Drawing.Point(0, 144)
        Me.Text3.MaxLength = 0
        Me.Text3.Name = "Text3"
        Me.Text3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text3.Size = New System.Drawing.Size(17, 12)
        Me.Text3.TabIndex = 4
        Me.Text3.Text = "L1"
        '
        'Text2
        '
        Me.Text2.AcceptsReturn = True
        Me.Text2.BackColor = System.Drawing.Color.White
        Me.Text2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text2.ForeColor = System.Drawing.Color.Black
        Me.Text2.Location = New System.Drawing.Point(0, 120)
        Me.Text2.MaxLength = 0
        Me.Text2.Name = "Text2"
        Me.Text2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text2.Size = New System.Drawing.Size(17, 12)
        Me.Text2.TabIndex = 3
        Me.Text2.Text = "Loss"
        '
        'Label155
        '
        Me.Label155.BackColor = System.Drawing.SystemColors.Control
        Me.Label155.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label155.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label155.Location = New System.Drawing.Point(408, 664)
        Me.Label155.Name = "Label155"
        Me.Label155.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label155.Size = New System.Drawing.Size(17, 16)
        Me.Label155.TabIndex = 323
        Me.Label155.Text = "39."
        '
        'Label154
        '
        Me.Label154.BackColor = System.Drawing.SystemColors.Control
        Me.Label154.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label154.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label154.Location = New System.Drawing.Point(408, 648)
        Me.Label154.Name = "Label154"
        Me.Label154.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label154.Size = New System.Drawing.Size(17, 16)
        Me.Label154.TabIndex = 322
        Me.Label154.Text = "38."
        '
        'Label153
        '
        Me.Label153.BackColor = System.Drawing.SystemColors.Control
        Me.Label153.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label153.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label153.Location = New System.Drawing.Point(408, 632)
        Me.Label153.Name = "Label153"
        Me.Label153.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label153.Size = New System.Drawing.Size(17, 16)
        Me.Label153.TabIndex = 321
        Me.Label153.Text = "37."
        '
        'Label152
        '
        Me.Label152.BackColor = System.Drawing.SystemColors.Control
        Me.Label152.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label152.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label152.Location = New System.Drawing.Point(408, 616)
        Me.Label152.Name = "Label152"
        Me.Label152.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label152.Size = New System.Drawing.Size(17, 16)
        Me.Label152.TabIndex = 320
        Me.Label152.Text = "36."
        '
        'Label151
        '
        Me.Label151.BackColor = System.Drawing.SystemColors.Control
        Me.Label151.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label151.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label151.Location = New System.Drawing.Point(408, 600)
        Me.Label151.Name = "Label151"
        Me.Label151.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label151.Size = New System.Drawing.Size(17, 16)
        Me.Label151.TabIndex = 319
        Me.Label151.Text = "35."
        '
        'Label150
        '
        Me.Label150.BackColor = System.Drawing.SystemColors.Control
        Me.Label150.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label150.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label150.Location = New System.Drawing.Point(408, 584)
        Me.Label150.Name = "Label150"
        Me.Label150.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label150.Size = New System.Drawing.Size(17, 16)
        Me.Label150.TabIndex = 318
        Me.Label150.Text = "34."
        '
        'Label149
        '
        Me.Label149.BackColor = System.Drawing.SystemColors.Control
        Me.Label149.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label149.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label149.Location = New System.Drawing.Point(408, 568)
        Me.Label149.Name = "Label149"
        Me.Label149.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label149.Size = New System.Drawing.Size(17, 16)
        Me.Label149.TabIndex = 317
        Me.Label149.Text = "33."
        '
        'Label148
        '
        Me.Label148.BackColor = System.Drawing.SystemColors.Control
        Me.Label148.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label148.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label148.Location = New System.Drawing.Point(408, 552)
        Me.Label148.Name = "Label148"
        Me.Label148.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label148.Size = New System.Drawing.Size(17, 16)
        Me.Label148.TabIndex = 316
        Me.Label148.Text = "32."
        '
        'Label147
        '
        Me.Label147.BackColor = System.Drawing.SystemColors.Control
        Me.Label147.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label147.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label147.Location = New System.Drawing.Point(408, 536)
        Me.Label147.Name = "Label147"
        Me.Label147.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label147.Size = New System.Drawing.Size(17, 16)
        Me.Label147.TabIndex = 315
        Me.Label147.Text = "31."
        '
        'Label127
        '
        Me.Label127.BackColor = System.Drawing.SystemColors.Control
        Me.Label127.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label127.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label127.Location = New System.Drawing.Point(408, 520)
        Me.Label127.Name = "Label127"
        Me.Label127.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label127.Size = New System.Drawing.Size(17, 16)
        Me.Label127.TabIndex = 314
        Me.Label127.Text = "30."
        '
        'Label125
        '
        Me.Label125.BackColor = System.Drawing.SystemColors.Control
        Me.Label125.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label125.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label125.Location = New System.Drawing.Point(408, 504)
        Me.Label125.Name = "Label125"
        Me.Label125.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label125.Size = New System.Drawing.Size(17, 16)
        Me.Label125.TabIndex = 313
        Me.Label125.Text = "29."
        '
        'Label124
        '
        Me.Label124.BackColor = System.Drawing.SystemColors.Control
        Me.Label124.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label124.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label124.Location = New System.Drawing.Point(408, 488)
        Me.Label124.Name = "Label124"
        Me.Label124.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label124.Size = New System.Drawing.Size(17, 16)
        Me.Label124.TabIndex = 312
        Me.Label124.Text = "28."
        '
        'Label121
        '
        Me.Label121.BackColor = System.Drawing.SystemColors.Control
        Me.Label121.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label121.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label121.Location = New System.Drawing.Point(408, 472)
        Me.Label121.Name = "Label121"
        Me.Label121.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label121.Size = New System.Drawing.Size(17, 16)
        Me.Label121.TabIndex = 311
        Me.Label121.Text = "27."
        '
        'Label120
        '
        Me.Label120.BackColor = System.Drawing.SystemColors.Control
        Me.Label120.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label120.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label120.Location = New System.Drawing.Point(408, 456)
        Me.Label120.Name = "Label120"
        Me.Label120.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label120.Size = New System.Drawing.Size(17, 16)
        Me.Label120.TabIndex = 310
        Me.Label120.Text = "26."
        '
        'Label119
        '
        Me.Label119.BackColor = System.Drawing.SystemColors.Control
        Me.Label119.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label119.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label119.Location = New System.Drawing.Point(408, 440)
        Me.Label119.Name = "Label119"
        Me.Label119.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label119.Size = New System.Drawing.Size(17, 16)
        Me.Label119.TabIndex = 309
        Me.Label119.Text = "25."
        '
        'Label116
        '
        Me.Label116.BackColor = System.Drawing.SystemColors.Control
        Me.Label116.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label116.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label116.Location = New System.Drawing.Point(408, 424)
        Me.Label116.Name = "Label116"
        Me.Label116.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label116.Size = New System.Drawing.Size(17, 16)
        Me.Label116.TabIndex = 308
        Me.Label116.Text = "24."
        '
        'Label115
        '
        Me.Label115.BackColor = System.Drawing.SystemColors.Control
        Me.Label115.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label115.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label115.Location = New System.Drawing.Point(408, 408)
        Me.Label115.Name = "Label115"
        Me.Label115.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label115.Size = New System.Drawing.Size(17, 16)
        Me.Label115.TabIndex = 307
        Me.Label115.Text = "23."
        '
        'Label114
        '
        Me.Label114.BackColor = System.Drawing.SystemColors.Control
        Me.Label114.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label114.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label114.Location = New System.Drawing.Point(408, 392)
        Me.Label114.Name = "Label114"
        Me.Label114.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label114.Size = New System.Drawing.Size(17, 16)
        Me.Label114.TabIndex = 306
        Me.Label114.Text = "22."
        '
        'Label113
        '
        Me.Label113.BackColor = System.Drawing.SystemColors.Control
        Me.Label113.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label113.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label113.Location = New System.Drawing.Point(408, 376)
        Me.Label113.Name = "Label113"
        Me.Label113.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label113.Size = New System.Drawing.Size(17, 16)
        Me.Label113.TabIndex = 305
        Me.Label113.Text = "21."
        '
        'Label112
        '
        Me.Label112.BackColor = System.Drawing.SystemColors.Control
        Me.Label112.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label112.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label112.Location = New System.Drawing.Point(408, 360)
        Me.Label112.Name = "Label112"
        Me.Label112.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label112.Size = New System.Drawing.Size(17, 16)
        Me.Label112.TabIndex = 304
        Me.Label112.Text = "20."
        '
        'Label110
        '
        Me.Label110.BackColor = System.Drawing.SystemColors.Control
        Me.Label110.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label110.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label110.Location = New System.Drawing.Point(408, 344)
        Me.Label110.Name = "Label110"
        Me.Label110.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label110.Size = New System.Drawing.Size(17, 16)
        Me.Label110.TabIndex = 303
        Me.Label110.Text = "19."
        '
        'Label109
        '
        Me.Label109.BackColor = System.Drawing.SystemColors.Control
        Me.Label109.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label109.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label109.Location = New System.Drawing.Point(408, 328)
        Me.Label109.Name = "Label109"
        Me.Label109.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label109.Size = New System.Drawing.Size(17, 16)
        Me.Label109.TabIndex = 302
        Me.Label109.Text = "18."
        '
        'Label107
        '
        Me.Label107.BackColor = System.Drawing.SystemColors.Control
        Me.Label107.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label107.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label107.Location = New System.Drawing.Point(408, 312)
        Me.Label107.Name = "Label107"
        Me.Label107.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label107.Size = New System.Drawing.Size(17, 16)
        Me.Label107.TabIndex = 301
        Me.Label107.Text = "17."
        '
        'Label105
        '
        Me.Label105.BackColor = System.Drawing.SystemColors.Control
        Me.Label105.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label105.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label105.Location = New System.Drawing.Point(408, 296)
        Me.Label105.Name = "Label105"
        Me.Label105.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label105.Size = New System.Drawing.Size(17, 16)
        Me.Label105.TabIndex = 300
        Me.Label105.Text = "16."
        '
        'Label99
        '
        Me.Label99.BackColor = System.Drawing.SystemColors.Control
        Me.Label99.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label99.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label99.Location = New System.Drawing.Point(408, 280)
        Me.Label99.Name = "Label99"
        Me.Label99.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label99.Size = New System.Drawing.Size(17, 16)
        Me.Label99.TabIndex = 299
        Me.Label99.Text = "15."
        '
        'Label98
        '
        Me.Label98.BackColor = System.Drawing.SystemColors.Control
        Me.Label98.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label98.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label98.Location = New System.Drawing.Point(408, 264)
        Me.Label98.Name = "Label98"
        Me.Label98.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label98.Size = New System.Drawing.Size(17, 16)
        Me.Label98.TabIndex = 298
        Me.Label98.Text = "14."
        '
        'Label97
        '
        Me.Label97.BackColor = System.Drawing.SystemColors.Control
        Me.Label97.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label97.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label97.Location = New System.Drawing.Point(408, 248)
        Me.Label97.Name = "Label97"
        Me.Label97.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label97.Size = New System.Drawing.Size(17, 16)
        Me.Label97.TabIndex = 297
        Me.Label97.Text = "13."
        '
        'Label96
        '
        Me.Label96.BackColor = System.Drawing.SystemColors.Control
        Me.Label96.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label96.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label96.Location = New System.Drawing.Point(408, 232)
        Me.Label96.Name = "Label96"
        Me.Label96.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label96.Size = New System.Drawing.Size(17, 16)
        Me.Label96.TabIndex = 296
        Me.Label96.Text = "12."
        '
        'Label95
        '
        Me.Label95.BackColor = System.Drawing.SystemColors.Control
        Me.Label95.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label95.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label95.Location = New System.Drawing.Point(408, 216)
        Me.Label95.Name = "Label95"
        Me.Label95.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label95.Size = New System.Drawing.Size(17, 16)
        Me.Label95.TabIndex = 295
        Me.Label95.Text = "11."
        '
        'Label94
        '
        Me.Label94.BackColor = System.Drawing.SystemColors.Control
        Me.Label94.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label94.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label94.Location = New System.Drawing.Point(408, 200)
        Me.Label94.Name = "Label94"
        Me.Label94.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label94.Size = New System.Drawing.Size(17, 16)
        Me.Label94.TabIndex = 294
        Me.Label94.Text = "10."
        '
        'Label93
        '
        Me.Label93.BackColor = System.Drawing.SystemColors.Control
        Me.Label93.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label93.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label93.Location = New System.Drawing.Point(408, 184)
        Me.Label93.Name = "Label93"
        Me.Label93.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label93.Size = New System.Drawing.Size(17, 16)
        Me.Label93.TabIndex = 293
        Me.Label93.Text = " 9."
        '
        'Label92
        '
        Me.Label92.BackColor = System.Drawing.SystemColors.Control
        Me.Label92.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label92.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label92.Location = New System.Drawing.Point(408, 168)
        Me.Label92.Name = "Label92"
        Me.Label92.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label92.Size = New System.Drawing.Size(17, 16)
        Me.Label92.TabIndex = 292
        Me.Label92.Text = " 8."
        '
        'Label91
        '
        Me.Label91.BackColor = System.Drawing.SystemColors.Control
        Me.Label91.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label91.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label91.Location = New System.Drawing.Point(408, 152)
        Me.Label91.Name = "Label91"
        Me.Label91.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label91.Size = New System.Drawing.Size(17, 17)
        Me.Label91.TabIndex = 291
        Me.Label91.Text = " 7."
        '
        'Label90
        '
        Me.Label90.BackColor = System.Drawing.SystemColors.Control
        Me.Label90.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label90.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label90.Location = New System.Drawing.Point(408, 136)
        Me.Label90.Name = "Label90"
        Me.Label90.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label90.Size = New System.Drawing.Size(17, 17)
        Me.Label90.TabIndex = 290
        Me.Label90.Text = " 6."
        '
        'Label89
        '
        Me.Label89.BackColor = System.Drawing.SystemColors.Control
        Me.Label89.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label89.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label89.Location = New System.Drawing.Point(408, 120)
        Me.Label89.Name = "Label89"
        Me.Label89.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label89.Size = New System.Drawing.Size(17, 17)
        Me.Label89.TabIndex = 289
        Me.Label89.Text = " 5."
        '
        'Label88
        '
        Me.Label88.BackColor = System.Drawing.SystemColors.Control
        Me.Label88.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label88.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label88.Location = New System.Drawing.Point(408, 104)
        Me.Label88.Name = "Label88"
        Me.Label88.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label88.Size = New System.Drawing.Size(17, 17)
        Me.Label88.TabIndex = 288
        Me.Label88.Text = " 4."
        '
        'Label87
        '
        Me.Label87.BackColor = System.Drawing.SystemColors.Control
        Me.Label87.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label87.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label87.Location = New System.Drawing.Point(408, 88)
        Me.Label87.Name = "Label87"
        Me.Label87.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label87.Size = New System.Drawing.Size(17, 17)
        Me.Label87.TabIndex = 287
        Me.Label87.Text = " 3."
        '
        'Label86
        '
        Me.Label86.BackColor = System.Drawing.SystemColors.Control
        Me.Label86.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label86.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label86.Location = New System.Drawing.Point(408, 72)
        Me.Label86.Name = "Label86"
        Me.Label86.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label86.Size = New System.Drawing.Size(17, 17)
        Me.Label86.TabIndex = 286
        Me.Label86.Text = " 2."
        '
        'Label85
        '
        Me.Label85.BackColor = System.Drawing.SystemColors.Control
        Me.Label85.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label85.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label85.Location = New System.Drawing.Point(408, 56)
        Me.Label85.Name = "Label85"
        Me.Label85.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label85.Size = New System.Drawing.Size(17, 17)
        Me.Label85.TabIndex = 285
        Me.Label85.Text = " 1."
        '
        'Label80
        '
        Me.Label80.BackColor = System.Drawing.SystemColors.Control
        Me.Label80.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label80.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label80.Location = New System.Drawing.Point(264, 680)
        Me.Label80.Name = "Label80"
        Me.Label80.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label80.Size = New System.Drawing.Size(17, 17)
        Me.Label80.TabIndex = 244
        Me.Label80.Text = "40."
        '
        'Label79
        '
        Me.Label79.BackColor = System.Drawing.SystemColors.Control
        Me.Label79.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label79.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label79.Location = New System.Drawing.Point(264, 664)
        Me.Label79.Name = "Label79"
        Me.Label79.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label79.Size = New System.Drawing.Size(17, 17)
        Me.Label79.TabIndex = 243
        Me.Label79.Text = "39."
        '
        'Label78
        '
        Me.Label78.BackColor = System.Drawing.SystemColors.Control
        Me.Label78.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label78.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label78.Location = New System.Drawing.Point(264, 648)
        Me.Label78.Name = "Label78"
        Me.Label78.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label78.Size = New System.Drawing.Size(17, 17)
        Me.Label78.TabIndex = 242
        Me.Label78.Text = "38."
        '
        'Label77
        '
        Me.Label77.BackColor = System.Drawing.SystemColors.Control
        Me.Label77.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label77.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label77.Location = New System.Drawing.Point(264, 632)
        Me.Label77.Name = "Label77"
        Me.Label77.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label77.Size = New System.Drawing.Size(17, 17)
        Me.Label77.TabIndex = 241
        Me.Label77.Text = "37."
        '
        'Label76
        '
        Me.Label76.BackColor = System.Drawing.SystemColors.Control
        Me.Label76.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label76.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label76.Location = New System.Drawing.Point(264, 616)
        Me.Label76.Name = "Label76"
        Me.Label76.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label76.Size = New System.Drawing.Size(17, 17)
        Me.Label76.TabIndex = 240
        Me.Label76.Text = "36."
        '
        'Label75
        '
        Me.Label75.BackColor = System.Drawing.SystemColors.Control
        Me.Label75.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label75.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label75.Location = New System.Drawing.Point(264, 600)
        Me.Label75.Name = "Label75"
        Me.Label75.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label75.Size = New System.Drawing.Size(17, 17)
        Me.Label75.TabIndex = 239
        Me.Label75.Text = "35."
        '
        'Label74
        '
        Me.Label74.BackColor = System.Drawing.SystemColors.Control
        Me.Label74.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label74.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label74.Location = New System.Drawing.Point(264, 584)
        Me.Label74.Name = "Label74"
        Me.Label74.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label74.Size = New System.Drawing.Size(17, 17)
        Me.Label74.TabIndex = 238
        Me.Label74.Text = "34."
        '
        'Label73
        '
        Me.Label73.BackColor = System.Drawing.SystemColors.Control
        Me.Label73.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label73.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label73.Location = New System.Drawing.Point(264, 568)
        Me.Label73.Name = "Label73"
        Me.Label73.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label73.Size = New System.Drawing.Size(17, 17)
        Me.Label73.TabIndex = 237
        Me.Label73.Text = "33."
        '
        'Label72
        '
        Me.Label72.BackColor = System.Drawing.SystemColors.Control
        Me.Label72.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label72.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label72.Location = New System.Drawing.Point(264, 552)
        Me.Label72.Name = "Label72"
        Me.Label72.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label72.Size = New System.Drawing.Size(17, 17)
        Me.Label72.TabIndex = 236
        Me.Label72.Text = "32."
        '
        'Label71
        '
        Me.Label71.BackColor = System.Drawing.SystemColors.Control
        Me.Label71.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label71.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label71.Location = New System.Drawing.Point(264, 536)
        Me.Label71.Name = "Label71"
        Me.Label71.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label71.Size = New System.Drawing.Size(17, 17)
        Me.Label71.TabIndex = 235
        Me.Label71.Text = "31."
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(504, 536)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(97, 16)
        Me.Label1.TabIndex = 234
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(136, 224)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(49, 17)
        Me.Label6.TabIndex = 231
        Me.Label6.Text = "TE"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label104
        '
        Me.Label104.BackColor = System.Drawing.Color.Blue
        Me.Label104.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label104.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label104.ForeColor = System.Drawing.Color.White
        Me.Label104.Location = New System.Drawing.Point(80, 512)
        Me.Label104.Name = "Label104"
        Me.Label104.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label104.Size = New System.Drawing.Size(89, 17)
        Me.Label104.TabIndex = 230
        Me.Label104.Text = "拡張設定"
        Me.Label104.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label36.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label36.ForeColor = System.Drawing.Color.White
        Me.Label36.Location = New System.Drawing.Point(128, 464)
        Me.Label36.Name = "Label36"
        Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label36.Size = New System.Drawing.Size(57, 17)
        Me.Label36.TabIndex = 229
        Me.Label36.Text = "Label36"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label35.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label35.ForeColor = System.Drawing.Color.White
        Me.Label35.Location = New System.Drawing.Point(128, 440)
        Me.Label35.Name = "Label35"
        Me.Label35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label35.Size = New System.Drawing.Size(57, 17)
        Me.Label35.TabIndex = 228
        Me.Label35.Text = "Label35"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label33.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label33.ForeColor = System.Drawing.Color.White
        Me.Label33.Location = New System.Drawing.Point(128, 392)
        Me.Label33.Name = "Label33"
        Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label33.Size = New System.Drawing.Size(57, 17)
        Me.Label33.TabIndex = 227
        Me.Label33.Text = "Label33"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label28.ForeColor = System.Drawing.Color.White
        Me.Label28.Location = New System.Drawing.Point(128, 248)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(57, 17)
        Me.Label28.TabIndex = 226
        Me.Label28.Text = "Label28"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Location = New System.Drawing.Point(128, 120)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(57, 17)
        Me.Label22.TabIndex = 223
        Me.Label22.Text = "Label22"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label56
        '
        Me.Label56.BackColor = System.Drawing.SystemColors.Control
        Me.Label56.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label56.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label56.Location = New System.Drawing.Point(264, 520)
        Me.Label56.Name = "Label56"
        Me.Label56.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label56.Size = New System.Drawing.Size(17, 17)
        Me.Label56.TabIndex = 181
        Me.Label56.Text = "30."
        '
        'Label55
        '
        Me.Label55.BackColor = System.Drawing.SystemColors.Control
        Me.Label55.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label55.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label55.Location = New System.Drawing.Point(264, 504)
        Me.Label55.Name = "Label55"
        Me.Label55.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label55.Size = New System.Drawing.Size(17, 17)
        Me.Label55.TabIndex = 180
        Me.Label55.Text = "29."
        '
        'Label54
        '
        Me.Label54.BackColor = System.Drawing.SystemColors.Control
        Me.Label54.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label54.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label54.Location = New System.Drawing.Point(264, 488)
        Me.Label54.Name = "Label54"
        Me.Label54.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label54.Size = New System.Drawing.Size(17, 17)
        Me.Label54.TabIndex = 179
        Me.Label54.Text = "28."
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.SystemColors.Control
        Me.Label53.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label53.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label53.Location = New System.Drawing.Point(264, 472)
        Me.Label53.Name = "Label53"
        Me.Label53.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label53.Size = New System.Drawing.Size(17, 17)
        Me.Label53.TabIndex = 178
        Me.Label53.Text = "27."
        '
        'Label52
        '
        Me.Label52.BackColor = System.Drawing.SystemColors.Control
        Me.Label52.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label52.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label52.Location = New System.Drawing.Point(264, 456)
        Me.Label52.Name = "Label52"
        Me.Label52.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label52.Size = New System.Drawing.Size(17, 17)
        Me.Label52.TabIndex = 177
        Me.Label52.Text = "26."
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.SystemColors.Control
        Me.Label51.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label51.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label51.Location = New System.Drawing.Point(264, 440)
        Me.Label51.Name = "Label51"
        Me.Label51.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label51.Size = New System.Drawing.Size(17, 17)
        Me.Label51.TabIndex = 176
        Me.Label51.Text = "25."
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.SystemColors.Control
        Me.Label50.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label50.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label50.Location = New System.Drawing.Point(264, 424)
        Me.Label50.Name = "Label50"
        Me.Label50.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label50.Size = New System.Drawing.Size(17, 17)
        Me.Label50.TabIndex = 175
        Me.Label50.Text = "24."
        '
        'Label49
        '
        Me.Label49.BackColor = System.Drawing.SystemColors.Control
        Me.Label49.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label49.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label49.Location = New System.Drawing.Point(264, 408)
        Me.Label49.Name = "Label49"
        Me.Label49.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label49.Size = New System.Drawing.Size(17, 17)
        Me.Label49.TabIndex = 174
        Me.Label49.Text = "23."
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.SystemColors.Control
        Me.Label48.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label48.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label48.Location = New System.Drawing.Point(264, 392)
        Me.Label48.Name = "Label48"
        Me.Label48.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label48.Size = New System.Drawing.Size(17, 17)
        Me.Label48.TabIndex = 173
        Me.Label48.Text = "22."
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.SystemColors.Control
        Me.Label47.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label47.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label47.Location = New System.Drawing.Point(264, 376)
        Me.Label47.Name = "Label47"
        Me.Label47.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label47.Size = New System.Drawing.Size(17, 17)
        Me.Label47.TabIndex = 172
        Me.Label47.Text = "21."
        '
        'Label146
        '
        Me.Label146.BackColor = System.Drawing.SystemColors.Control
        Me.Label146.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label146.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label146.Location = New System.Drawing.Point(264, 360)
        Me.Label146.Name = "Label146"
        Me.Label146.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label146.Size = New System.Drawing.Size(17, 17)
        Me.Label146.TabIndex = 171
        Me.Label146.Text = "20."
        '
        'Label145
        '
        Me.Label145.BackColor = System.Drawing.SystemColors.Control
        Me.Label145.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label145.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label145.Location = New System.Drawing.Point(264, 344)
        Me.Label145.Name = "Label145"
        Me.Label145.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label145.Size = New System.Drawing.Size(17, 17)
        Me.Label145.TabIndex = 170
        Me.Label145.Text = "19."
        '
        'Label144
        '
        Me.Label144.BackColor = System.Drawing.SystemColors.Control
        Me.Label144.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label144.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label144.Location = New System.Drawing.Point(264, 328)
        Me.Label144.Name = "Label144"
        Me.Label144.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label144.Size = New System.Drawing.Size(17, 17)
        Me.Label144.TabIndex = 169
        Me.Label144.Text = "18."
        '
        'Label143
        '
        Me.Label143.BackColor = System.Drawing.SystemColors.Control
        Me.Label143.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label143.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label143.Location = New System.Drawing.Point(264, 312)
        Me.Label143.Name = "Label143"
        Me.Label143.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label143.Size = New System.Drawing.Size(17, 17)
        Me.Label143.TabIndex = 168
        Me.Label143.Text = "17."
        '
        'Label142
        '
        Me.Label142.BackColor = System.Drawing.SystemColors.Control
        Me.Label142.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label142.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label142.Location = New System.Drawing.Point(264, 296)
        Me.Label142.Name = "Label142"
        Me.Label142.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label142.Size = New System.Drawing.Size(17, 17)
        Me.Label142.TabIndex = 167
        Me.Label142.Text = "16."
        '
        'Label141
        '
        Me.Label141.BackColor = System.Drawing.SystemColors.Control
        Me.Label141.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label141.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label141.Location = New System.Drawing.Point(264, 280)
        Me.Label141.Name = "Label141"
        Me.Label141.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label141.Size = New System.Drawing.Size(17, 17)
        Me.Label141.TabIndex = 166
        Me.Label141.Text = "15."
        '
        'Label140
        '
        Me.Label140.BackColor = System.Drawing.SystemColors.Control
        Me.Label140.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label140.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label140.Location = New System.Drawing.Point(264, 264)
        Me.Label140.Name = "Label140"
        Me.Label140.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label140.Size = New System.Drawing.Size(17, 17)
        Me.Label140.TabIndex = 165
        Me.Label140.Text = "14."
        '
        'Label139
        '
        Me.Label139.BackColor = System.Drawing.SystemColors.Control
        Me.Label139.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label139.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label139.Location = New System.Drawing.Point(264, 248)
        Me.Label139.Name = "Label139"
        Me.Label139.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label139.Size = New System.Drawing.Size(17, 17)
        Me.Label139.TabIndex = 164
        Me.Label139.Text = "13."
        '
        'Label138
        '
        Me.Label138.BackColor = System.Drawing.SystemColors.Control
        Me.Label138.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label138.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label138.Location = New System.Drawing.Point(264, 232)
        Me.Label138.Name = "Label138"
        Me.Label138.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label138.Size = New System.Drawing.Size(17, 17)
        Me.Label138.TabIndex = 163
        Me.Label138.Text = "12."
        '
        'Label137
        '
        Me.Label137.BackColor = System.Drawing.SystemColors.Control
        Me.Label137.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label137.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label137.Location = New System.Drawing.Point(264, 216)
        Me.Label137.Name = "Label137"
        Me.Label137.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label137.Size = New System.Drawing.Size(17, 17)
        Me.Label137.TabIndex = 162
        Me.Label137.Text = "11."
        '
        'Label136
        '
        Me.Label136.BackColor = System.Drawing.SystemColors.Control
        Me.Label136.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label136.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label136.Location = New System.Drawing.Point(264, 200)
        Me.Label136.Name = "Label136"
        Me.Label136.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label136.Size = New System.Drawing.Size(17, 17)
        Me.Label136.TabIndex = 161
        Me.Label136.Text = "10."
        '
        'Label135
        '
        Me.Label135.BackColor = System.Drawing.SystemColors.Control
        Me.Label135.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label135.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label135.Location = New System.Drawing.Point(264, 184)
        Me.Label135.Name = "Label135"
        Me.Label135.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label135.Size = New System.Drawing.Size(17, 17)
        Me.Label135.TabIndex = 160
        Me.Label135.Text = " 9."
        '
        'Label134
        '
        Me.Label134.BackColor = System.Drawing.SystemColors.Control
        Me.Label134.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label134.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label134.Location = New System.Drawing.Point(264, 168)
        Me.Label134.Name = "Label134"
        Me.Label134.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label134.Size = New System.Drawing.Size(17, 17)
        Me.Label134.TabIndex = 159
        Me.Label134.Text = " 8."
        '
        'Label133
        '
        Me.Label133.BackColor = System.Drawing.SystemColors.Control
        Me.Label133.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label133.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label133.Location = New System.Drawing.Point(264, 152)
        Me.Label133.Name = "Label133"
        Me.Label133.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label133.Size = New System.Drawing.Size(17, 17)
        Me.Label133.TabIndex = 158
        Me.Label133.Text = " 7."
        '
        'Label132
        '
        Me.Label132.BackColor = System.Drawing.SystemColors.Control
        Me.Label132.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label132.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label132.Location = New System.Drawing.Point(264, 136)
        Me.Label132.Name = "Label132"
        Me.Label132.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label132.Size = New System.Drawing.Size(17, 17)
        Me.Label132.TabIndex = 157
        Me.Label132.Text = " 6."
        '
        'Label131
        '
        Me.Label131.BackColor = System.Drawing.SystemColors.Control
        Me.Label131.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label131.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label131.Location = New System.Drawing.Point(264, 120)
        Me.Label131.Name = "Label131"
        Me.Label131.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label131.Size = New System.Drawing.Size(17, 17)
        Me.Label131.TabIndex = 156
        Me.Label131.Text = " 5."
        '
        'Label130
        '
        Me.Label130.BackColor = System.Drawing.SystemColors.Control
        Me.Label130.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label130.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label130.Location = New System.Drawing.Point(264, 104)
        Me.Label130.Name = "Label130"
        Me.Label130.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label130.Size = New System.Drawing.Size(17, 17)
        Me.Label130.TabIndex = 155
        Me.Label130.Text = " 4."
        '
        'Label129
        '
        Me.Label129.BackColor = System.Drawing.SystemColors.Control
        Me.Label129.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label129.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label129.Location = New System.Drawing.Point(264, 88)
        Me.Label129.Name = "Label129"
        Me.Label129.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label129.Size = New System.Drawing.Size(17, 17)
        Me.Label129.TabIndex = 154
        Me.Label129.Text = " 3."
        '
        'Label128
        '
        Me.Label128.BackColor = System.Drawing.SystemColors.Control
        Me.Label128.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label128.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label128.Location = New System.Drawing.Point(264, 72)
        Me.Label128.Name = "Label128"
        Me.Label128.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label128.Size = New System.Drawing.Size(17, 17)
        Me.Label128.TabIndex = 153
        Me.Label128.Text = " 2."
        '
        'Label111
        '
        Me.Label111.BackColor = System.Drawing.SystemColors.Control
        Me.Label111.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label111.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label111.Location = New System.Drawing.Point(264, 56)
        Me.Label111.Name = "Label111"
        Me.Label111.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label111.Size = New System.Drawing.Size(17, 17)
        Me.Label111.TabIndex = 152
        Me.Label111.Text = " 1."
        '
        'Label126
        '
        Me.Label126.BackColor = System.Drawing.SystemColors.Control
        Me.Label126.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label126.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label126.Location = New System.Drawing.Point(208, 248)
        Me.Label126.Name = "Label126"
        Me.Label126.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label126.Size = New System.Drawing.Size(33, 17)
        Me.Label126.TabIndex = 150
        Me.Label126.Text = "から"
        '
        'Label123
        '
        Me.Label123.BackColor = System.Drawing.Color.Blue
        Me.Label123.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label123.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label123.ForeColor = System.Drawing.Color.White
        Me.Label123.Location = New System.Drawing.Point(536, 32)
        Me.Label123.Name = "Label123"
        Me.Label123.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label123.Size = New System.Drawing.Size(89, 17)
        Me.Label123.TabIndex = 106
        Me.Label123.Text = "ファイル"
        Me.Label123.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label122
        '
        Me.Label122.BackColor = System.Drawing.SystemColors.Control
        Me.Label122.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label122.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label122.Location = New System.Drawing.Point(56, 120)
        Me.Label122.Name = "Label122"
        Me.Label122.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label122.Size = New System.Drawing.Size(73, 17)
        Me.Label122.TabIndex = 105
        Me.Label122.Text = "伝搬損失 ="
        '
        'Label118
        '
        Me.Label118.BackColor = System.Drawing.SystemColors.Control
        Me.Label118.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label118.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label118.Location = New System.Drawing.Point(208, 368)
        Me.Label118.Name = "Label118"
        Me.Label118.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label118.Size = New System.Drawing.Size(25, 17)
        Me.Label118.TabIndex = 93
        Me.Label118.Text = "deg"
        '
        'Label117
        '
        Me.Label117.BackColor = System.Drawing.SystemColors.Control
        Me.Label117.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label117.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label117.Location = New System.Drawing.Point(208, 320)
        Me.Label117.Name = "Label117"
        Me.Label117.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label117.Size = New System.Drawing.Size(33, 17)
        Me.Label117.TabIndex = 92
        Me.Label117.Text = "μm"
        '
        'Label108
        '
        Me.Label108.BackColor = System.Drawing.SystemColors.Control
        Me.Label108.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label108.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label108.Location = New System.Drawing.Point(192, 200)
        Me.Label108.Name = "Label108"
        Me.Label108.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label108.Size = New System.Drawing.Size(33, 17)
        Me.Label108.TabIndex = 84
        Me.Label108.Text = "μm"
        '
        'Label106
        '
        Me.Label106.BackColor = System.Drawing.SystemColors.Control
        Me.Label106.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label106.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label106.Location = New System.Drawing.Point(192, 176)
        Me.Label106.Name = "Label106"
        Me.Label106.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label106.Size = New System.Drawing.Size(25, 17)
        Me.Label106.TabIndex = 82
        Me.Label106.Text = "層"
        '
        'Label103
        '
        Me.Label103.BackColor = System.Drawing.Color.Blue
        Me.Label103.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label103.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label103.ForeColor = System.Drawing.Color.White
        Me.Label103.Location = New System.Drawing.Point(64, 296)
        Me.Label103.Name = "Label103"
        Me.Label103.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label103.Size = New System.Drawing.Size(113, 17)
        Me.Label103.TabIndex = 80
        Me.Label103.Text = "グラフ表示の定数"
        Me.Label103.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label102
        '
        Me.Label102.BackColor = System.Drawing.Color.Blue
        Me.Label102.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label102.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label102.ForeColor = System.Drawing.Color.White
        Me.Label102.Location = New System.Drawing.Point(408, 32)
        Me.Label102.Name = "Label102"
        Me.Label102.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label102.Size = New System.Drawing.Size(89, 17)
        Me.Label102.TabIndex = 79
        Me.Label102.Text = "層 厚[μｍ]"
        Me.Label102.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label101
        '
        Me.Label101.BackColor = System.Drawing.Color.Blue
        Me.Label101.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label101.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label101.ForeColor = System.Drawing.Color.White
        Me.Label101.Location = New System.Drawing.Point(64, 32)
        Me.Label101.Name = "Label101"
        Me.Label101.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label101.Size = New System.Drawing.Size(105, 17)
        Me.Label101.TabIndex = 78
        Me.Label101.Text = "構 造・環 境"
        Me.Label101.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(790, 707)
        Me.Controls.Add(Me.Text17)
        Me.Controls.Add(Me.Picture2)
        Me.Controls.Add(Me.Text6)
        Me.Controls.Add(Me._Text43_0)
        Me.Controls.Add(Me._Text43_39)
        Me.Controls.Add(Me._Text43_38)
        Me.Controls.Add(Me._Text43_37)
        Me.Controls.Add(Me._Text43_36)
        Me.Controls.Add(Me._Text43_35)
        Me.Controls.Add(Me._Text43_34)
        Me.Controls.Add(Me._Text43_33)
        Me.Controls.Add(Me._Text43_32)
        Me.Controls.Add(Me._Text43_31)
        Me.Controls.Add(Me._Text43_30)
        Me.Controls.Add(Me._Text43_29)
        Me.Controls.Add(Me._Text43_28)
        Me.Controls.Add(Me._Text43_27)
        Me.Controls.Add(Me._Text43_26)
        Me.Controls.Add(Me._Text43_25)
        Me.Controls.Add(Me._Text43_24)
        Me.Controls.Add(Me._Text43_23)
        Me.Controls.Add(Me._Text43_22)
        Me.Controls.Add(Me._Text43_21)
        Me.Controls.Add(Me._Text43_20)
        Me.Controls.Add(Me._Text43_19)
        Me.Controls.Add(Me._Text43_18)
        Me.Controls.Add(Me._Text43_17)
        Me.Controls.Add(Me._Text43_16)
        Me.Controls.Add(Me._Text43_15)
        Me.Controls.Add(Me._Text43_14)
        Me.Controls.Add(Me._Text43_13)
        Me.Controls.Add(Me._Text43_12)
        Me.Controls.Add(Me._Text43_11)
        Me.Controls.Add(Me._Text43_10)
        Me.Controls.Add(Me._Text43_9)
        Me.Controls.Add(Me._Text43_8)
        Me.Controls.Add(Me._Text43_7)
        Me.Controls.Add(Me._Text43_6)
        Me.Controls.Add(Me._Text43_5)
        Me.Controls.Add(Me._Text43_4)
        Me.Controls.Add(Me._Text43_3)
        Me.Controls.Add(Me._Text43_2)
        Me.Controls.Add(Me._Text43_1)
        Me.Controls.Add(Me._Text41_39)
        Me.Controls.Add(Me._Text41_38)
        Me.Controls.Add(Me._Text41_37)
        Me.Controls.Add(Me._Text41_36)
        Me.Controls.Add(Me._Text41_35)
        Me.Controls.Add(Me._Text41_34)
        Me.Controls.Add(Me._Text41_33)
        Me.Controls.Add(Me._Text41_32)
        Me.Controls.Add(Me._Text41_31)
        Me.Controls.Add(Me._Text41_30)
        Me.Controls.Add(Me._Text41_29)
        Me.Controls.Add(Me._Text41_28)
        Me.Controls.Add(Me._Text41_27)
        Me.Controls.Add(Me._Text41_26)
        Me.Controls.Add(Me._Text41_25)
        Me.Controls.Add(Me._Text41_24)
        Me.Controls.Add(Me._Text41_23)
        Me.Controls.Add(Me._Text41_22)
        Me.Controls.Add(Me._Text41_21)
        Me.Controls.Add(Me._Text41_20)
        Me.Controls.Add(Me.Command31)
        Me.Controls.Add(Me.Command30)
        Me.Controls.Add(Me.Command29)
        Me.Controls.Add(Me.Command28)
        Me.Controls.Add(Me.Command27)
        Me.Controls.Add(Me.Command26)
        Me.Controls.Add(Me.Command25)
        Me.Controls.Add(Me.Command23)
        Me.Controls.Add(Me.Command22)
        Me.Controls.Add(Me.Command21)
        Me.Controls.Add(Me.Command19)
        Me.Controls.Add(Me.Command18)
        Me.Controls.Add(Me.Command17)
        Me.Controls.Add(Me.Command16)
        Me.Controls.Add(Me.Command15)
        Me.Controls.Add(Me.Command14)
        Me.Controls.Add(Me.Command13)
        Me.Controls.Add(Me.Command12)
        Me.Controls.Add(Me.Command11)
        Me.Controls.Add(Me.Command9)
        Me.Controls.Add(Me.Command8)
        Me.Controls.Add(Me.Command7)
        Me.Controls.Add(Me.Command6)
        Me.Controls.Add(Me.Command5)
        Me.Controls.Add(Me.Command4)
        Me.Controls.Add(Me.Command3)
        Me.Controls.Add(Me.Command2)
        Me.Controls.Add(Me._Text41_19)
        Me.Controls.Add(Me._Text41_18)
        Me.Controls.Add(Me._Text41_17)
        Me.Controls.Add(Me._Text41_16)
        Me.Controls.Add(Me._Text41_15)
        Me.Controls.Add(Me._Text41_14)
        Me.Controls.Add(Me._Text41_13)
        Me.Controls.Add(Me._Text41_12)
        Me.Controls.Add(Me._Text41_11)
        Me.Controls.Add(Me._Text41_10)
        Me.Controls.Add(Me._Text41_9)
        Me.Controls.Add(Me._Text41_8)
        Me.Controls.Add(Me._Text41_7)
        Me.Controls.Add(Me._Text41_6)
        Me.Controls.Add(Me._Text41_5)
        Me.Controls.Add(Me._Text41_4)
        Me.Controls.Add(Me._Text41_3)
        Me.Controls.Add(Me._Text41_2)
        Me.Controls.Add(Me._Text41_1)
        Me.Controls.Add(Me._Text41_0)
        Me.Controls.Add(Me.Text32)
        Me.Controls.Add(Me.Text31)
        Me.Controls.Add(Me.Text30)
        Me.Controls.Add(Me.Text18)
        Me.Controls.Add(Me.Text16)
        Me.Controls.Add(Me.Text15)
        Me.Controls.Add(Me.Text14)
        Me.Controls.Add(Me.Text13)
        Me.Controls.Add(Me.Text12)
        Me.Controls.Add(Me.Text11)
        Me.Controls.Add(Me.Text10)
        Me.Controls.Add(Me.Text7)
        Me.Controls.Add(Me.Text5)
        Me.Controls.Add(Me.Text4)
        Me.Controls.Add(Me.Text3)
        Me.Controls.Add(Me.Text2)
        Me.Controls.Add(Me.Text1)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.Label155)
        Me.Controls.Add(Me.Label154)
        Me.Controls.Add(Me.Label153)
        Me.Controls.Add(Me.Label152)
        Me.Controls.Add(Me.Label151)
        Me.Controls.Add(Me.Label150)
        Me.Controls.Add(Me.Label149)
        Me.Controls.Add(Me.Label148)
        Me.Controls.Add(Me.Label147)
        Me.Controls.Add(Me.Label127)
        Me.Controls.Add(Me.Label125)
        Me.Controls.Add(Me.Label124)
        Me.Controls.Add(Me.Label121)
        Me.Controls.Add(Me.Label120)
        Me.Controls.Add(Me.Label119)
        Me.Controls.Add(Me.Label116)
        Me.Controls.Add(Me.Label115)
        Me.Controls.Add(Me.Label114)
        Me.Controls.Add(Me.Label113)
        Me.Controls.Add(Me.Label112)
        Me.Controls.Add(Me.Label110)
        Me.Controls.Add(Me.Label109)
        Me.Controls.Add(Me.Label107)
        Me.Controls.Add(Me.Label105)
        Me.Controls.Add(Me.Label99)
        Me.Controls.Add(Me.Label98)
        Me.Controls.Add(Me.Label97)
        Me.Controls.Add(Me.Label96)
        Me.Controls.Add(Me.Label95)
        Me.Controls.Add(Me.Label94)
        Me.Controls.Add(Me.Label93)
        Me.Controls.Add(Me.Label92)
        Me.Controls.Add(Me.Label91)
        Me.Controls.Add(Me.Label90)
        Me.Controls.Add(Me.Label89)
        Me.Controls.Add(Me.Label88)
        Me.Controls.Add(Me.Label87)
        Me.Controls.Add(Me.Label86)
        Me.Controls.Add(Me.Label85)
        Me.Controls.Add(Me.Label80)
        Me.Controls.Add(Me.Label79)
        Me.Controls.Add(Me.Label78)
        Me.Controls.Add(Me.Label77)
        Me.Controls.Add(Me.Label76)
        Me.Controls.Add(Me.Label75)
        Me.Controls.Add(Me.Label74)
        Me.Controls.Add(Me.Label73)
        Me.Controls.Add(Me.Label72)
        Me.Controls.Add(Me.Label71)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label104)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label100)
        Me.Controls.Add(Me.Label56)
        Me.Controls.Add(Me.Label55)
        Me.Controls.Add(Me.Label54)
        Me.Controls.Add(Me.Label53)
        Me.Controls.Add(Me.Label52)
        Me.Controls.Add(Me.Label51)
        Me.Controls.Add(Me.Label50)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.Label48)
        Me.Controls.Add(Me.Label47)
        Me.Controls.Add(Me.Label146)
        Me.Controls.Add(Me.Label145)
        Me.Controls.Add(Me.Label144)
        Me.Controls.Add(Me.Label143)
        Me.Controls.Add(Me.Label142)
        Me.Controls.Add(Me.Label141)
        Me.Controls.Add(Me.Label140)
        Me.Controls.Add(Me.Label139)
        Me.Controls.Add(Me.Label138)
        Me.Controls.Add(Me.Label137)
        Me.Controls.Add(Me.Label136)
        Me.Controls.Add(Me.Label135)
        Me.Controls.Add(Me.Label134)
        Me.Controls.Add(Me.Label133)
        Me.Controls.Add(Me.Label132)
        Me.Controls.Add(Me.Label131)
        Me.Controls.Add(Me.Label130)
        Me.Controls.Add(Me.Label129)
        Me.Controls.Add(Me.Label128)
        Me.Controls.Add(Me.Label111)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label126)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label123)
        Me.Controls.Add(Me.Label122)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label118)
        Me.Controls.Add(Me.Label117)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label108)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.Label106)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label103)
        Me.Controls.Add(Me.Label102)
        Me.Controls.Add(Me.Label101)
        Me.Controls.Add(Me.MainMenu1)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(72, 41)
        Me.MaximizeBox = False
        Me.Name = "Form2"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "NL GUIDE"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        CType(Me.Picture2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text43, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
