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
End Class
