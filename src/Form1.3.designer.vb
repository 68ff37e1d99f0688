Partial Class Form1
    Inherits System.Windows.Forms.Form

    Public WithEvents mnuindi As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents List5 As System.Windows.Forms.ListBox
    Public WithEvents Text2 As System.Windows.Forms.TextBox
    Public WithEvents List4 As System.Windows.Forms.ListBox
    Public WithEvents Command11 As System.Windows.Forms.Button
    Public WithEvents Command10 As System.Windows.Forms.Button
    Public WithEvents Command9 As System.Windows.Forms.Button
    Public WithEvents cmdunknown As System.Windows.Forms.Button
    Public WithEvents Command16 As System.Windows.Forms.Button
    Public WithEvents Command15 As System.Windows.Forms.Button
    Public WithEvents Command14 As System.Windows.Forms.Button
    Public WithEvents Command13 As System.Windows.Forms.Button
    Public WithEvents Command8 As System.Windows.Forms.Button
    Public WithEvents cmdcomp As System.Windows.Forms.Button
    Public WithEvents cmdundo As System.Windows.Forms.Button
    Public WithEvents cmdcancel As System.Windows.Forms.Button
    Public WithEvents Image27 As System.Windows.Forms.PictureBox
    Public WithEvents Image19 As System.Windows.Forms.PictureBox
    Public WithEvents Image14 As System.Windows.Forms.PictureBox
    Public WithEvents Image13 As System.Windows.Forms.PictureBox
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents Image29 As System.Windows.Forms.PictureBox
    Public WithEvents Image28 As System.Windows.Forms.PictureBox
    Public WithEvents Image26 As System.Windows.Forms.PictureBox
    Public WithEvents Image25 As System.Windows.Forms.PictureBox
    Public WithEvents Image24 As System.Windows.Forms.PictureBox
    Public WithEvents Image23 As System.Windows.Forms.PictureBox
    Public WithEvents Image22 As System.Windows.Forms.PictureBox
    Public WithEvents Image21 As System.Windows.Forms.PictureBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Image12 As System.Windows.Forms.PictureBox
    Public WithEvents Image10 As System.Windows.Forms.PictureBox
    Public WithEvents Image6 As System.Windows.Forms.PictureBox
    Public WithEvents Image8 As System.Windows.Forms.PictureBox
    Public WithEvents Image11 As System.Windows.Forms.PictureBox
    Public WithEvents Image9 As System.Windows.Forms.PictureBox
    Public WithEvents Image17 As System.Windows.Forms.PictureBox
    Public WithEvents Image7 As System.Windows.Forms.PictureBox
    Public WithEvents Image5 As System.Windows.Forms.PictureBox
    Public WithEvents Image4 As System.Windows.Forms.PictureBox
    Public WithEvents Image3 As System.Windows.Forms.PictureBox
    Public WithEvents Image2 As System.Windows.Forms.PictureBox
End Class
