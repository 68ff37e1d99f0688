Partial Friend Class formsetup
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Public WithEvents Label30 As System.Windows.Forms.Label
    Public WithEvents Label23 As System.Windows.Forms.Label
    Public WithEvents Label29 As System.Windows.Forms.Label
    Public WithEvents Label50 As System.Windows.Forms.Label
    Public WithEvents Label47 As System.Windows.Forms.Label
    Public WithEvents Label53 As System.Windows.Forms.Label
    Public WithEvents Frame11 As System.Windows.Forms.GroupBox
    Public WithEvents _cmdtab_0 As System.Windows.Forms.Button
    Public WithEvents _cmdtab_1 As System.Windows.Forms.Button
    Public WithEvents _cmdtab_2 As System.Windows.Forms.Button
    Public WithEvents Optionorient As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
    Public WithEvents cmdtab As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
    Public WithEvents lblhigh As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblmain As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lbltitle As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
#End Region
End Class
