Partial Class Form1
    Inherits System.Windows.Forms.Form

    Public WithEvents Button12 As System.Windows.Forms.Button
    Public WithEvents Button9 As System.Windows.Forms.Button
    Public WithEvents Button8 As System.Windows.Forms.Button
    Public WithEvents Button7 As System.Windows.Forms.Button
    Public WithEvents Button13 As System.Windows.Forms.Button
    Public WithEvents Button14 As System.Windows.Forms.Button
    Public WithEvents Button17 As System.Windows.Forms.Button
    Public WithEvents Button16 As System.Windows.Forms.Button
    Public WithEvents Button15 As System.Windows.Forms.Button
    Public WithEvents Button18 As System.Windows.Forms.Button
    Public WithEvents Button23 As System.Windows.Forms.Button
    Public WithEvents Button25 As System.Windows.Forms.Button
    Public WithEvents Button24 As System.Windows.Forms.Button
    Public WithEvents Button29 As System.Windows.Forms.Button
    Public WithEvents Button30 As System.Windows.Forms.Button
    Public WithEvents Button31 As System.Windows.Forms.Button
    Public WithEvents Grid3 As System.Windows.Forms.DataGridView
    Public WithEvents mnumyfiles As Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray
End Class
