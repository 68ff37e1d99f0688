Partial Class Form1
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Public WithEvents Image1 As System.Windows.Forms.PictureBox
	Public WithEvents Picture2 As System.Windows.Forms.Panel
	Public WithEvents List3 As System.Windows.Forms.ListBox
	Public WithEvents Text1 As System.Windows.Forms.TextBox
	Public WithEvents List2 As System.Windows.Forms.ListBox
	Public WithEvents List1 As System.Windows.Forms.ListBox
    Public WithEvents _Command17_0 As System.Windows.Forms.Button
    Public WithEvents _Command17_17 As System.Windows.Forms.Button
    Public WithEvents _Command17_31 As System.Windows.Forms.Button
    Public WithEvents _Command17_30 As System.Windows.Forms.Button
    Public WithEvents _Command17_29 As System.Windows.Forms.Button
    Public WithEvents _Command17_28 As System.Windows.Forms.Button
    Public WithEvents _Command17_26 As System.Windows.Forms.Button
    Public WithEvents _Command17_25 As System.Windows.Forms.Button
    Public WithEvents _Command17_23 As System.Windows.Forms.Button
    Public WithEvents _Command17_24 As System.Windows.Forms.Button
    Public WithEvents _Command17_22 As System.Windows.Forms.Button
    Public WithEvents _Command17_21 As System.Windows.Forms.Button
    Public WithEvents _Command17_20 As System.Windows.Forms.Button
    Public WithEvents _Command17_19 As System.Windows.Forms.Button
    Public WithEvents _Command17_27 As System.Windows.Forms.Button
    Public WithEvents _Command17_18 As System.Windows.Forms.Button
    Public WithEvents _Command17_16 As System.Windows.Forms.Button
    Public WithEvents Picture3 As System.Windows.Forms.PictureBox
    Public WithEvents _ident_1 As System.Windows.Forms.Label
    Public WithEvents _ident_0 As System.Windows.Forms.Label
    Public WithEvents _hline_1 As System.Windows.Forms.Label
    Public WithEvents _hline_0 As System.Windows.Forms.Label
    Public WithEvents _vline_1 As System.Windows.Forms.Label
    Public WithEvents _vline_0 As System.Windows.Forms.Label
    Public WithEvents Picture1 As System.Windows.Forms.Panel
    Public WithEvents oldgrid3 As System.Windows.Forms.PictureBox
    Public WithEvents oldgrid1 As System.Windows.Forms.PictureBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Image16 As System.Windows.Forms.PictureBox
    Public WithEvents _person_2 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Command17 As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
    Public WithEvents ident As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents hline As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents vline As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents mnurecentfile As Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray
    Public WithEvents person As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
#End Region 
End Class
