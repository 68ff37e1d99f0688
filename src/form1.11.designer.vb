Partial Class Form1
    Inherits System.Windows.Forms.Form

    Public WithEvents List6 As System.Windows.Forms.ListBox
    Public WithEvents mnustripdetail As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnustrippic As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ToolStripMenuItem14 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ToolStripMenuItem15 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ToolStripMenuItem16 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ToolStripMenuItem17 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnustripblank1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnustriptrad As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnustripdesc As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnustripancest As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnustripgroup As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnustripblank2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnustripfind As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnustripallrel As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnustripblank4 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnustriptradp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnustripdescp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnustripblank3 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnustripedit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnustriphigh As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnustriphide As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnustriprefresh As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnustripbranch As System.Windows.Forms.ToolStripMenuItem
End Class
