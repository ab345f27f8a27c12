Partial Class Form2
    Inherits System.Windows.Forms.Form

    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label108 As System.Windows.Forms.Label
    Public WithEvents Label37 As System.Windows.Forms.Label
    Public WithEvents Label106 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label103 As System.Windows.Forms.Label
    Public WithEvents Label102 As System.Windows.Forms.Label
    Public WithEvents Label101 As System.Windows.Forms.Label
    Public WithEvents Text41 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Text42 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Text43 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
End Class
