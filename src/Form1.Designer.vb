<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public CMDialog3Open As System.Windows.Forms.OpenFileDialog
    Public CMDialog3Save As System.Windows.Forms.SaveFileDialog
    Public CMDialog3Font As System.Windows.Forms.FontDialog
    Public CMDialog3Color As System.Windows.Forms.ColorDialog
    Public CMDialog3Print As System.Windows.Forms.PrintDialog
    Public CMDialog2Print As System.Windows.Forms.PrintDialog
    Public CMDialog1Open As System.Windows.Forms.OpenFileDialog
    Public CMDialog1Save As System.Windows.Forms.SaveFileDialog
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents btnpreview As System.Windows.Forms.Button
    Friend WithEvents btnprint As System.Windows.Forms.Button
    Friend WithEvents btnsetup As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnchartclose As System.Windows.Forms.Button
    Friend WithEvents mnupafwfg As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnupafidalphord As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnufav As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuindiblank5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuindifav As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnufavcombo1 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents btnhback As System.Windows.Forms.Button
    Friend WithEvents btnhfwd As System.Windows.Forms.Button
    Friend WithEvents mnuclearfav As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents mnufavblank1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnustrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem18 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnustripblank5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnustripfav As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnupafdetails As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnupafprpreview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnupafprint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnublank5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnopen As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents btnfind As System.Windows.Forms.Button
    Friend WithEvents btnnew As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents cmdcancelfam As System.Windows.Forms.Button
    Friend WithEvents cmdcompfam As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Button26 As System.Windows.Forms.Button
    Friend WithEvents Button27 As System.Windows.Forms.Button
    Friend WithEvents Button28 As System.Windows.Forms.Button
    Friend WithEvents mnuhelpreadme As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuhelpmanualoff As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuhelpmanualon As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuhelpblank1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuloadsavequick As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button32 As System.Windows.Forms.Button
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents labelbottom As System.Windows.Forms.Label
    Friend WithEvents labeltop As System.Windows.Forms.Label
    Friend WithEvents btnrecent As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents _mnumyfiles_1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mnumyfiles_2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mnumyfiles_3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mnumyfiles_4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mnumyfiles_5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuhelpformrtf As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuhelpformpdf As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuhelpblank2 As System.Windows.Forms.ToolStripSeparator

End Class
