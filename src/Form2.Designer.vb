Partial Class Form2
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Public WithEvents NlayRead As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents NlayWrite As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents NSp1 As ToolStripSeparator
    Public WithEvents NlayInt As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents NSp2 As ToolStripSeparator
    Public WithEvents NlayEnd As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents NlayFile As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents NlayMenu As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents NlayWindow As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents NlayWay As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents NSp3 As ToolStripSeparator
    Public WithEvents NlayVer As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents NlayHelp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents Text17 As System.Windows.Forms.TextBox
    Public WithEvents Picture2 As System.Windows.Forms.PictureBox
    Public WithEvents Text6 As System.Windows.Forms.TextBox
    Public WithEvents _Text43_0 As System.Windows.Forms.TextBox
    Public WithEvents _Text43_39 As System.Windows.Forms.TextBox
    Public WithEvents _Text43_38 As System.Windows.Forms.TextBox
    Public WithEvents _Text43_37 As System.Windows.Forms.TextBox
    Public WithEvents _Text43_36 As System.Windows.Forms.TextBox
    Public WithEvents _Text43_35 As System.Windows.Forms.TextBox
    Public WithEvents _Text43_34 As System.Windows.Forms.TextBox
    Public WithEvents _Text43_33 As System.Windows.Forms.TextBox
    Public WithEvents _Text43_32 As System.Windows.Forms.TextBox
    Public WithEvents _Text43_31 As System.Windows.Forms.TextBox
    Public WithEvents _Text43_30 As System.Windows.Forms.TextBox
    Public WithEvents _Text43_29 As System.Windows.Forms.TextBox
    Public WithEvents _Text43_28 As System.Windows.Forms.TextBox
    Public WithEvents _Text43_27 As System.Windows.Forms.TextBox
    Public WithEvents _Text43_26 As System.Windows.Forms.TextBox
    Public WithEvents _Text43_25 As System.Windows.Forms.TextBox
    Public WithEvents _Text43_24 As System.Windows.Forms.TextBox
    Public WithEvents _Text43_23 As System.Windows.Forms.TextBox
    Public WithEvents _Text43_22 As System.Windows.Forms.TextBox
    Public WithEvents _Text43_21 As System.Windows.Forms.TextBox
    Public WithEvents _Text43_20 As System.Windows.Forms.TextBox
    Public WithEvents _Text43_19 As System.Windows.Forms.TextBox
    Public WithEvents _Text43_18 As System.Windows.Forms.TextBox
    Public WithEvents _Text43_17 As System.Windows.Forms.TextBox
    Public WithEvents _Text43_16 As System.Windows.Forms.TextBox
    Public WithEvents _Text43_15 As System.Windows.Forms.TextBox
    Public WithEvents _Text43_14 As System.Windows.Forms.TextBox
    Public WithEvents _Text43_13 As System.Windows.Forms.TextBox
    Public WithEvents _Text43_12 As System.Windows.Forms.TextBox
    Public WithEvents _Text43_11 As System.Windows.Forms.TextBox
    Public WithEvents _Text43_10 As System.Windows.Forms.TextBox
    Public WithEvents _Text43_9 As System.Windows.Forms.TextBox
    Public WithEvents _Text43_8 As System.Windows.Forms.TextBox
    Public WithEvents _Text43_7 As System.Windows.Forms.TextBox
    Public WithEvents _Text43_6 As System.Windows.Forms.TextBox
    Public WithEvents _Text43_5 As System.Windows.Forms.TextBox
    Public WithEvents _Text43_4 As System.Windows.Forms.TextBox
    Public WithEvents _Text43_3 As System.Windows.Forms.TextBox
    Public WithEvents _Text43_2 As System.Windows.Forms.TextBox
    Public WithEvents _Text43_1 As System.Windows.Forms.TextBox
    Public WithEvents _Text41_39 As System.Windows.Forms.TextBox
    Public WithEvents _Text41_38 As System.Windows.Forms.TextBox
    Public WithEvents _Text41_37 As System.Windows.Forms.TextBox
    Public WithEvents _Text41_36 As System.Windows.Forms.TextBox
    Public WithEvents _Text41_35 As System.Windows.Forms.TextBox
    Public WithEvents _Text41_34 As System.Windows.Forms.TextBox
    Public WithEvents _Text41_33 As System.Windows.Forms.TextBox
    Public WithEvents _Text41_32 As System.Windows.Forms.TextBox
    Public WithEvents _Text41_31 As System.Windows.Forms.TextBox
    Public WithEvents _Text41_30 As System.Windows.Forms.TextBox
    Public WithEvents _Text41_29 As System.Windows.Forms.TextBox
    Public WithEvents _Text41_28 As System.Windows.Forms.TextBox
    Public WithEvents _Text41_27 As System.Windows.Forms.TextBox
    Public WithEvents _Text41_26 As System.Windows.Forms.TextBox
    Public WithEvents _Text41_25 As System.Windows.Forms.TextBox
    Public WithEvents _Text41_24 As System.Windows.Forms.TextBox
    Public WithEvents _Text41_23 As System.Windows.Forms.TextBox
    Public WithEvents _Text41_22 As System.Windows.Forms.TextBox
    Public WithEvents _Text41_21 As System.Windows.Forms.TextBox
    Public WithEvents _Text41_20 As System.Windows.Forms.TextBox
    Public WithEvents Command31 As System.Windows.Forms.Button
    Public WithEvents Command30 As System.Windows.Forms.Button
    Public WithEvents Command29 As System.Windows.Forms.Button
    Public WithEvents Command28 As System.Windows.Forms.Button
    Public WithEvents Command27 As System.Windows.Forms.Button
    Public WithEvents Command26 As System.Windows.Forms.Button
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents Command2 As System.Windows.Forms.Button
    Public WithEvents Command3 As System.Windows.Forms.Button
    Public WithEvents Command4 As System.Windows.Forms.Button
    Public WithEvents Command5 As System.Windows.Forms.Button
    Public WithEvents Command6 As System.Windows.Forms.Button
    Public WithEvents Command7 As System.Windows.Forms.Button
    Public WithEvents Command8 As System.Windows.Forms.Button
    Public WithEvents Command9 As System.Windows.Forms.Button
    Public WithEvents Command11 As System.Windows.Forms.Button
    Public WithEvents Command12 As System.Windows.Forms.Button
    Public WithEvents Command13 As System.Windows.Forms.Button
    Public WithEvents Command14 As System.Windows.Forms.Button
    Public WithEvents Command15 As System.Windows.Forms.Button
    Public WithEvents Command16 As System.Windows.Forms.Button
    Public WithEvents Command17 As System.Windows.Forms.Button
    Public WithEvents Command18 As System.Windows.Forms.Button
    Public WithEvents Command19 As System.Windows.Forms.Button
    Public WithEvents Command21 As System.Windows.Forms.Button
    Public WithEvents Command22 As System.Windows.Forms.Button
    Public WithEvents Command23 As System.Windows.Forms.Button
    Public WithEvents Command25 As System.Windows.Forms.Button
    Public WithEvents _Text41_0 As System.Windows.Forms.TextBox
    Public WithEvents _Text41_1 As System.Windows.Forms.TextBox
    Public WithEvents _Text41_10 As System.Windows.Forms.TextBox
    Public WithEvents _Text41_11 As System.Windows.Forms.TextBox
    Public WithEvents _Text41_12 As System.Windows.Forms.TextBox
    Public WithEvents _Text41_13 As System.Windows.Forms.TextBox
    Public WithEvents _Text41_14 As System.Windows.Forms.TextBox
    Public WithEvents _Text41_15 As System.Windows.Forms.TextBox
    Public WithEvents _Text41_16 As System.Windows.Forms.TextBox
    Public WithEvents _Text41_17 As System.Windows.Forms.TextBox
    Public WithEvents _Text41_18 As System.Windows.Forms.TextBox
    Public WithEvents _Text41_19 As System.Windows.Forms.TextBox
    Public WithEvents _Text41_2 As System.Windows.Forms.TextBox
    Public WithEvents _Text41_3 As System.Windows.Forms.TextBox
    Public WithEvents _Text41_4 As System.Windows.Forms.TextBox
    Public WithEvents _Text41_5 As System.Windows.Forms.TextBox
    Public WithEvents _Text41_6 As System.Windows.Forms.TextBox
    Public WithEvents _Text41_7 As System.Windows.Forms.TextBox
    Public WithEvents _Text41_8 As System.Windows.Forms.TextBox
    Public WithEvents _Text41_9 As System.Windows.Forms.TextBox
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents Label21 As System.Windows.Forms.Label
    Public WithEvents Label24 As System.Windows.Forms.Label
    Public WithEvents Label27 As System.Windows.Forms.Label
    Public WithEvents Label47 As System.Windows.Forms.Label
    Public WithEvents Label48 As System.Windows.Forms.Label
    Public WithEvents Label49 As System.Windows.Forms.Label
    Public WithEvents Label50 As System.Windows.Forms.Label
    Public WithEvents Label51 As System.Windows.Forms.Label
    Public WithEvents Label52 As System.Windows.Forms.Label
    Public WithEvents Label53 As System.Windows.Forms.Label
    Public WithEvents Label54 As System.Windows.Forms.Label
    Public WithEvents Label55 As System.Windows.Forms.Label
    Public WithEvents Label56 As System.Windows.Forms.Label
    Public WithEvents Label71 As System.Windows.Forms.Label
    Public WithEvents Label72 As System.Windows.Forms.Label
    Public WithEvents Label73 As System.Windows.Forms.Label
    Public WithEvents Label74 As System.Windows.Forms.Label
    Public WithEvents Label75 As System.Windows.Forms.Label
    Public WithEvents Label76 As System.Windows.Forms.Label
    Public WithEvents Label77 As System.Windows.Forms.Label
    Public WithEvents Label78 As System.Windows.Forms.Label
    Public WithEvents Label79 As System.Windows.Forms.Label
    Public WithEvents Label80 As System.Windows.Forms.Label
    Public WithEvents Label85 As System.Windows.Forms.Label
    Public WithEvents Label86 As System.Windows.Forms.Label
    Public WithEvents Label87 As System.Windows.Forms.Label
    Public WithEvents Label88 As System.Windows.Forms.Label
    Public WithEvents Label89 As System.Windows.Forms.Label
    Public WithEvents Label90 As System.Windows.Forms.Label
    Public WithEvents Label91 As System.Windows.Forms.Label
    Public WithEvents Label92 As System.Windows.Forms.Label
    Public WithEvents Label93 As System.Windows.Forms.Label
    Public WithEvents Label94 As System.Windows.Forms.Label
    Public WithEvents Label95 As System.Windows.Forms.Label
    Public WithEvents Label96 As System.Windows.Forms.Label
    Public WithEvents Label97 As System.Windows.Forms.Label
    Public WithEvents Label98 As System.Windows.Forms.Label
    Public WithEvents Label99 As System.Windows.Forms.Label
    Public WithEvents Label104 As System.Windows.Forms.Label
    Public WithEvents Label105 As System.Windows.Forms.Label
    Public WithEvents Label107 As System.Windows.Forms.Label
    Public WithEvents Label109 As System.Windows.Forms.Label
    Public WithEvents Label110 As System.Windows.Forms.Label
    Public WithEvents Label111 As System.Windows.Forms.Label
    Public WithEvents Label112 As System.Windows.Forms.Label
    Public WithEvents Label113 As System.Windows.Forms.Label
    Public WithEvents Label114 As System.Windows.Forms.Label
    Public WithEvents Label115 As System.Windows.Forms.Label
    Public WithEvents Label116 As System.Windows.Forms.Label
    Public WithEvents Label117 As System.Windows.Forms.Label
    Public WithEvents Label118 As System.Windows.Forms.Label
    Public WithEvents Label119 As System.Windows.Forms.Label
    Public WithEvents Label120 As System.Windows.Forms.Label
    Public WithEvents Label121 As System.Windows.Forms.Label
    Public WithEvents Label122 As System.Windows.Forms.Label
    Public WithEvents Label123 As System.Windows.Forms.Label
    Public WithEvents Label124 As System.Windows.Forms.Label
    Public WithEvents Label125 As System.Windows.Forms.Label
    Public WithEvents Label126 As System.Windows.Forms.Label
    Public WithEvents Label127 As System.Windows.Forms.Label
    Public WithEvents Label128 As System.Windows.Forms.Label
    Public WithEvents Label129 As System.Windows.Forms.Label
    Public WithEvents Label130 As System.Windows.Forms.Label
    Public WithEvents Label131 As System.Windows.Forms.Label
    Public WithEvents Label132 As System.Windows.Forms.Label
    Public WithEvents Label133 As System.Windows.Forms.Label
    Public WithEvents Label134 As System.Windows.Forms.Label
    Public WithEvents Label135 As System.Windows.Forms.Label
    Public WithEvents Label136 As System.Windows.Forms.Label
    Public WithEvents Label137 As System.Windows.Forms.Label
    Public WithEvents Label138 As System.Windows.Forms.Label
    Public WithEvents Label139 As System.Windows.Forms.Label
    Public WithEvents Label140 As System.Windows.Forms.Label
    Public WithEvents Label141 As System.Windows.Forms.Label
    Public WithEvents Label142 As System.Windows.Forms.Label
    Public WithEvents Label143 As System.Windows.Forms.Label
    Public WithEvents Label144 As System.Windows.Forms.Label
    Public WithEvents Label145 As System.Windows.Forms.Label
    Public WithEvents Label146 As System.Windows.Forms.Label
    Public WithEvents Label147 As System.Windows.Forms.Label
    Public WithEvents Label148 As System.Windows.Forms.Label
    Public WithEvents Label149 As System.Windows.Forms.Label
    Public WithEvents Label150 As System.Windows.Forms.Label
    Public WithEvents Label151 As System.Windows.Forms.Label
    Public WithEvents Label152 As System.Windows.Forms.Label
    Public WithEvents Label153 As System.Windows.Forms.Label
    Public WithEvents Label154 As System.Windows.Forms.Label
    Public WithEvents Label155 As System.Windows.Forms.Label
    Public WithEvents Line1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents Line2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents Shape1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
End Class
