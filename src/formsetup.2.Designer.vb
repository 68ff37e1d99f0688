Partial Class formsetup
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formsetup))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Text4 = New System.Windows.Forms.TextBox
        Me.Text3 = New System.Windows.Forms.TextBox
        Me.Text2 = New System.Windows.Forms.TextBox
        Me.Text1 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4a = New System.Windows.Forms.Label
        Me.Label3a = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Frame4 = New System.Windows.Forms.GroupBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me._lbltitle_0 = New System.Windows.Forms.Label
        Me._lbltitle_1 = New System.Windows.Forms.Label
        Me._lbltitle_2 = New System.Windows.Forms.Label
        Me._lbltitle_3 = New System.Windows.Forms.Label
        Me._lbltitle_4 = New System.Windows.Forms.Label
        Me._lbltitle_5 = New System.Windows.Forms.Label
        Me._lbltitle_6 = New System.Windows.Forms.Label
        Me._lblhigh_0 = New System.Windows.Forms.Label
        Me._lblhigh_1 = New System.Windows.Forms.Label
        Me._lblhigh_2 = New System.Windows.Forms.Label
        Me._lblhigh_3 = New System.Windows.Forms.Label
        Me._lblhigh_4 = New System.Windows.Forms.Label
        Me._lblhigh_5 = New System.Windows.Forms.Label
        Me._lblhigh_6 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.List1 = New System.Windows.Forms.ListBox
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.mnuhelp = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuhelpoverview = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuhelppage = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuhelpfonts = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuhelpforeign = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuhelpoptions = New System.Windows.Forms.ToolStripMenuItem
        Me.tabframe1 = New System.Windows.Forms.Panel
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.tabframe2 = New System.Windows.Forms.Panel
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Frame10 = New System.Windows.Forms.GroupBox
        Me.btninstall7 = New System.Windows.Forms.Button
        Me.btnfontinstallxp = New System.Windows.Forms.Button
        Me.Option3f = New System.Windows.Forms.RadioButton
        Me.Combo1 = New System.Windows.Forms.ComboBox
        Me.Option4f = New System.Windows.Forms.RadioButton
        Me.Option2f = New System.Windows.Forms.RadioButton
        Me.Option1f = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label3s = New System.Windows.Forms.Label
        Me.Frame7 = New System.Windows.Forms.GroupBox
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Frame6 = New System.Windows.Forms.GroupBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.btnpagesetup = New System.Windows.Forms.Button
        Me.Frame5 = New System.Windows.Forms.GroupBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Imagelandscape = New System.Windows.Forms.PictureBox
        Me.Imageportrait = New System.Windows.Forms.PictureBox
        Me.tabframe3 = New System.Windows.Forms.Panel
        Me.Label11 = New System.Windows.Forms.Label
        Me.Frame13 = New System.Windows.Forms.GroupBox
        Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown
        Me.Check9 = New System.Windows.Forms.CheckBox
        Me.Check10 = New System.Windows.Forms.CheckBox
        Me.Check11 = New System.Windows.Forms.CheckBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Frame12 = New System.Windows.Forms.GroupBox
        Me.Check14 = New System.Windows.Forms.CheckBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.NumericUpDown4 = New System.Windows.Forms.NumericUpDown
        Me.Check1 = New System.Windows.Forms.CheckBox
        Me.Check2 = New System.Windows.Forms.CheckBox
        Me.Check3 = New System.Windows.Forms.CheckBox
        Me.Check4 = New System.Windows.Forms.CheckBox
        Me.Check5 = New System.Windows.Forms.CheckBox
        Me.Check6 = New System.Windows.Forms.CheckBox
        Me.Check7 = New System.Windows.Forms.CheckBox
        Me.Check8 = New System.Windows.Forms.CheckBox
        Me.Option7 = New System.Windows.Forms.RadioButton
        Me.Option6 = New System.Windows.Forms.RadioButton
        Me.Option3 = New System.Windows.Forms.RadioButton
        Me.Option4 = New System.Windows.Forms.RadioButton
        Me.Option5 = New System.Windows.Forms.RadioButton
        Me.Text8 = New System.Windows.Forms.TextBox
        Me.Check12 = New System.Windows.Forms.CheckBox
        Me.Check13 = New System.Windows.Forms.CheckBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.cmdcancel = New System.Windows.Forms.Button
        Me.cmdok = New System.Windows.Forms.Button
        Me.Frame11 = New System.Windows.Forms.GroupBox
        Me.VScroll1 = New System.Windows.Forms.VScrollBar
        Me.HScroll1 = New System.Windows.Forms.HScrollBar
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me._cmdtab_0 = New System.Windows.Forms.Button
        Me._cmdtab_1 = New System.Windows.Forms.Button
        Me._cmdtab_2 = New System.Windows.Forms.Button
        Me.Optionorient = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.cmdtab = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me.lblhigh = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lblmain = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lbltitle = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog
        Me.Frame1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame4.SuspendLayout()
        Me.MainMenu1.SuspendLayout()
        Me.tabframe1.SuspendLayout()
        Me.tabframe2.SuspendLayout()
        Me.Frame10.SuspendLayout()
        Me.Frame7.SuspendLayout()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame6.SuspendLayout()
        Me.Frame5.SuspendLayout()
        CType(Me.Imagelandscape, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Imageportrait, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabframe3.SuspendLayout()
        Me.Frame13.SuspendLayout()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame12.SuspendLayout()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame11.SuspendLayout()
        CType(Me.Optionorient, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdtab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblhigh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblmain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbltitle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Frame1.Controls.Add(Me.PictureBox1)
        Me.Frame1.Controls.Add(Me.Text4)
        Me.Frame1.Controls.Add(Me.Text3)
        Me.Frame1.Controls.Add(Me.Text2)
        Me.Frame1.Controls.Add(Me.Text1)
        Me.Frame1.Controls.Add(Me.Label5)
        Me.Frame1.Controls.Add(Me.Label4a)
        Me.Frame1.Controls.Add(Me.Label3a)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Frame1.Location = New System.Drawing.Point(240, 15)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(274, 137)
        Me.Frame1.TabIndex = 130
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Current Margins"
        Me.ToolTip1.SetToolTip(Me.Frame1, "Custom size margins")
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.Location = New System.Drawing.Point(105, 49)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(55, 47)
        Me.PictureBox1.TabIndex = 137
        Me.PictureBox1.TabStop = False
        '
        'Text4
        '
        Me.Text4.AcceptsReturn = True
        Me.Text4.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Text4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text4.Location = New System.Drawing.Point(85, 104)
        Me.Text4.MaxLength = 0
        Me.Text4.Name = "Text4"
        Me.Text4.ReadOnly = True
        Me.Text4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text4.Size = New System.Drawing.Size(109, 13)
        Me.Text4.TabIndex = 39
        Me.Text4.Text = "0.0"
        '
        'Text3
        '
        Me.Text3.AcceptsReturn = True
        Me.Text3.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Text3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text3.Location = New System.Drawing.Point(168, 64)
        Me.Text3.MaxLength = 0
        Me.Text3.Name = "Text3"
        Me.Text3.ReadOnly = True
        Me.Text3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text3.Size = New System.Drawing.Size(103, 13)
        Me.Text3.TabIndex = 37
        Me.Text3.Text = "0.0"
        '
        'Text2
        '
        Me.Text2.AcceptsReturn = True
        Me.Text2.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Text2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text2.Location = New System.Drawing.Point(85, 24)
        Me.Text2.MaxLength = 0
        Me.Text2.Name = "Text2"
        Me.Text2.ReadOnly = True
        Me.Text2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text2.Size = New System.Drawing.Size(103, 13)
        Me.Text2.TabIndex = 38
        Me.Text2.Text = "0.0"
        '
        'Text1
        '
        Me.Text1.AcceptsReturn = True
        Me.Text1.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Text1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text1.Location = New System.Drawing.Point(9, 64)
        Me.Text1.MaxLength = 0
        Me.Text1.Name = "Text1"
        Me.Text1.ReadOnly = True
        Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text1.Size = New System.Drawing.Size(88, 13)
        Me.Text1.TabIndex = 36
        Me.Text1.Text = "0.0"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(99, 123)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(89, 25)
        Me.Label5.TabIndex = 134
        Me.Label5.Text = "Bottom Margin"
        '
        'Label4a
        '
        Me.Label4a.BackColor = System.Drawing.Color.Transparent
        Me.Label4a.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4a.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4a.Location = New System.Drawing.Point(184, 48)
        Me.Label4a.Name = "Label4a"
        Me.Label4a.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4a.Size = New System.Drawing.Size(73, 25)
        Me.Label4a.TabIndex = 133
        Me.Label4a.Text = "Right Margin"
        '
        'Label3a
        '
        Me.Label3a.BackColor = System.Drawing.Color.Transparent
        Me.Label3a.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3a.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3a.Location = New System.Drawing.Point(110, 8)
        Me.Label3a.Name = "Label3a"
        Me.Label3a.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3a.Size = New System.Drawing.Size(73, 25)
        Me.Label3a.TabIndex = 132
        Me.Label3a.Text = "Top Margin"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(16, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(81, 25)
        Me.Label2.TabIndex = 131
        Me.Label2.Text = "Left Margin"
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Frame4.Controls.Add(Me.Label14)
        Me.Frame4.Controls.Add(Me.Label16)
        Me.Frame4.Controls.Add(Me._lbltitle_0)
        Me.Frame4.Controls.Add(Me._lbltitle_1)
        Me.Frame4.Controls.Add(Me._lbltitle_2)
        Me.Frame4.Controls.Add(Me._lbltitle_3)
        Me.Frame4.Controls.Add(Me._lbltitle_4)
        Me.Frame4.Controls.Add(Me._lbltitle_5)
        Me.Frame4.Controls.Add(Me._lbltitle_6)
        Me.Frame4.Controls.Add(Me._lblhigh_0)
        Me.Frame4.Controls.Add(Me._lblhigh_1)
        Me.Frame4.Controls.Add(Me._lblhigh_2)
        Me.Frame4.Controls.Add(Me._lblhigh_3)
        Me.Frame4.Controls.Add(Me._lblhigh_4)
        Me.Frame4.Controls.Add(Me._lblhigh_5)
        Me.Frame4.Controls.Add(Me._lblhigh_6)
        Me.Frame4.Controls.Add(Me.Label54)
        Me.Frame4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Frame4.Location = New System.Drawing.Point(6, 218)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(278, 82)
        Me.Frame4.TabIndex = 108
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Colours for Titles and Highlighted Individuals"
        Me.ToolTip1.SetToolTip(Me.Frame4, "Click on squares to set printout colours")
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label14.Location = New System.Drawing.Point(22, 20)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(44, 16)
        Me.Label14.TabIndex = 112
        Me.Label14.Text = "Titles"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label16.Location = New System.Drawing.Point(22, 39)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(70, 18)
        Me.Label16.TabIndex = 110
        Me.Label16.Text = "Highlights"
        '
        '_lbltitle_0
        '
        Me._lbltitle_0.BackColor = System.Drawing.Color.Black
        Me._lbltitle_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lbltitle_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbltitle_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbltitle.SetIndex(Me._lbltitle_0, CType(0, Short))
        Me._lbltitle_0.Location = New System.Drawing.Point(109, 20)
        Me._lbltitle_0.Name = "_lbltitle_0"
        Me._lbltitle_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbltitle_0.Size = New System.Drawing.Size(17, 14)
        Me._lbltitle_0.TabIndex = 49
        '
        '_lbltitle_1
        '
        Me._lbltitle_1.BackColor = System.Drawing.Color.Blue
        Me._lbltitle_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lbltitle_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbltitle_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbltitle.SetIndex(Me._lbltitle_1, CType(1, Short))
        Me._lbltitle_1.Location = New System.Drawing.Point(133, 20)
        Me._lbltitle_1.Name = "_lbltitle_1"
        Me._lbltitle_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbltitle_1.Size = New System.Drawing.Size(18, 14)
        Me._lbltitle_1.TabIndex = 50
        '
        '_lbltitle_2
        '
        Me._lbltitle_2.BackColor = System.Drawing.Color.Green
        Me._lbltitle_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lbltitle_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbltitle_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbltitle.SetIndex(Me._lbltitle_2, CType(2, Short))
        Me._lbltitle_2.Location = New System.Drawing.Point(157, 20)
        Me._lbltitle_2.Name = "_lbltitle_2"
        Me._lbltitle_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbltitle_2.Size = New System.Drawing.Size(18, 14)
        Me._lbltitle_2.TabIndex = 51
        '
        '_lbltitle_3
        '
        Me._lbltitle_3.BackColor = System.Drawing.Color.Cyan
        Me._lbltitle_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lbltitle_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbltitle_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbltitle.SetIndex(Me._lbltitle_3, CType(3, Short))
        Me._lbltitle_3.Location = New System.Drawing.Point(181, 20)
        Me._lbltitle_3.Name = "_lbltitle_3"
        Me._lbltitle_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbltitle_3.Size = New System.Drawing.Size(18, 14)
        Me._lbltitle_3.TabIndex = 52
        '
        '_lbltitle_4
        '
        Me._lbltitle_4.BackColor = System.Drawing.Color.Red
        Me._lbltitle_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lbltitle_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbltitle_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbltitle.SetIndex(Me._lbltitle_4, CType(4, Short))
        Me._lbltitle_4.Location = New System.Drawing.Point(205, 20)
        Me._lbltitle_4.Name = "_lbltitle_4"
        Me._lbltitle_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbltitle_4.Size = New System.Drawing.Size(18, 14)
        Me._lbltitle_4.TabIndex = 53
        '
        '_lbltitle_5
        '
        Me._lbltitle_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._lbltitle_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lbltitle_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbltitle_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbltitle.SetIndex(Me._lbltitle_5, CType(5, Short))
        Me._lbltitle_5.Location = New System.Drawing.Point(229, 20)
        Me._lbltitle_5.Name = "_lbltitle_5"
        Me._lbltitle_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbltitle_5.Size = New System.Drawing.Size(18, 14)
        Me._lbltitle_5.TabIndex = 54
        '
        '_lbltitle_6
        '
        Me._lbltitle_6.BackColor = System.Drawing.Color.Yellow
        Me._lbltitle_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lbltitle_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbltitle_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbltitle.SetIndex(Me._lbltitle_6, CType(6, Short))
        Me._lbltitle_6.Location = New System.Drawing.Point(253, 20)
        Me._lbltitle_6.Name = "_lbltitle_6"
        Me._lbltitle_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbltitle_6.Size = New System.Drawing.Size(18, 14)
        Me._lbltitle_6.TabIndex = 55
        '
        '_lblhigh_0
        '
        Me._lblhigh_0.BackColor = System.Drawing.Color.Black
        Me._lblhigh_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblhigh_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblhigh_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblhigh.SetIndex(Me._lblhigh_0, CType(0, Short))
        Me._lblhigh_0.Location = New System.Drawing.Point(109, 39)
        Me._lblhigh_0.Name = "_lblhigh_0"
        Me._lblhigh_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblhigh_0.Size = New System.Drawing.Size(17, 14)
        Me._lblhigh_0.TabIndex = 63
        '
        '_lblhigh_1
        '
        Me._lblhigh_1.BackColor = System.Drawing.Color.Blue
        Me._lblhigh_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblhigh_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblhigh_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblhigh.SetIndex(Me._lblhigh_1, CType(1, Short))
        Me._lblhigh_1.Location = New System.Drawing.Point(133, 39)
        Me._lblhigh_1.Name = "_lblhigh_1"
        Me._lblhigh_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblhigh_1.Size = New System.Drawing.Size(18, 14)
        Me._lblhigh_1.TabIndex = 64
        '
        '_lblhigh_2
        '
        Me._lblhigh_2.BackColor = System.Drawing.Color.Green
        Me._lblhigh_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblhigh_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblhigh_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblhigh.SetIndex(Me._lblhigh_2, CType(2, Short))
        Me._lblhigh_2.Location = New System.Drawing.Point(157, 39)
        Me._lblhigh_2.Name = "_lblhigh_2"
        Me._lblhigh_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblhigh_2.Size = New System.Drawing.Size(18, 14)
        Me._lblhigh_2.TabIndex = 65
        '
        '_lblhigh_3
        '
        Me._lblhigh_3.BackColor = System.Drawing.Color.Cyan
        Me._lblhigh_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblhigh_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblhigh_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblhigh.SetIndex(Me._lblhigh_3, CType(3, Short))
        Me._lblhigh_3.Location = New System.Drawing.Point(181, 39)
        Me._lblhigh_3.Name = "_lblhigh_3"
        Me._lblhigh_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblhigh_3.Size = New System.Drawing.Size(18, 14)
        Me._lblhigh_3.TabIndex = 66
        '
        '_lblhigh_4
        '
        Me._lblhigh_4.BackColor = System.Drawing.Color.Red
        Me._lblhigh_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblhigh_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblhigh_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblhigh.SetIndex(Me._lblhigh_4, CType(4, Short))
        Me._lblhigh_4.Location = New System.Drawing.Point(205, 39)
        Me._lblhigh_4.Name = "_lblhigh_4"
        Me._lblhigh_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblhigh_4.Size = New System.Drawing.Size(18, 14)
        Me._lblhigh_4.TabIndex = 67
        '
        '_lblhigh_5
        '
        Me._lblhigh_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._lblhigh_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblhigh_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblhigh_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblhigh.SetIndex(Me._lblhigh_5, CType(5, Short))
        Me._lblhigh_5.Location = New System.Drawing.Point(229, 39)
        Me._lblhigh_5.Name = "_lblhigh_5"
        Me._lblhigh_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblhigh_5.Size = New System.Drawing.Size(18, 14)
        Me._lblhigh_5.TabIndex = 68
        '
        '_lblhigh_6
        '
        Me._lblhigh_6.BackColor = System.Drawing.Color.Yellow
        Me._lblhigh_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblhigh_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblhigh_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblhigh.SetIndex(Me._lblhigh_6, CType(6, Short))
        Me._lblhigh_6.Location = New System.Drawing.Point(253, 39)
        Me._lblhigh_6.Name = "_lblhigh_6"
        Me._lblhigh_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblhigh_6.Size = New System.Drawing.Size(18, 14)
        Me._lblhigh_6.TabIndex = 69
        '
        'Label54
        '
        Me.Label54.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label54.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label54.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label54.Location = New System.Drawing.Point(4, 62)
        Me.Label54.Name = "Label54"
        Me.Label54.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label54.Size = New System.Drawing.Size(270, 14)
        Me.Label54.TabIndex = 109
        Me.Label54.Text = "Click on coloured squares to select"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'List1
        '
        Me.List1.BackColor = System.Drawing.SystemColors.Window
        Me.List1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.List1.Cursor = System.Windows.Forms.Cursors.Default
        Me.List1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.List1.Location = New System.Drawing.Point(26, 16)
        Me.List1.Name = "List1"
        Me.List1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.List1.Size = New System.Drawing.Size(197, 54)
        Me.List1.Sorted = True
        Me.List1.TabIndex = 42
        Me.ToolTip1.SetToolTip(Me.List1, "Choose new font from list")
        '
        'MainMenu1
        '
        Me.MainMenu1.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuhelp})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(616, 24)
        Me.MainMenu1.TabIndex = 150
        '
        'mnuhelp
        '
        Me.mnuhelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuhelpoverview, Me.mnuhelppage, Me.mnuhelpfonts, Me.mnuhelpforeign, Me.mnuhelpoptions})
        Me.mnuhelp.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuhelp.Name = "mnuhelp"
        Me.mnuhelp.Size = New System.Drawing.Size(45, 20)
        Me.mnuhelp.Text = "Help"
        '
        'mnuhelpoverview
        '
        Me.mnuhelpoverview.Name = "mnuhelpoverview"
        Me.mnuhelpoverview.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.mnuhelpoverview.Size = New System.Drawing.Size(343, 22)
        Me.mnuhelpoverview.Text = "Overview of Program Settings"
        '
        'mnuhelppage
        '
        Me.mnuhelppage.Name = "mnuhelppage"
        Me.mnuhelppage.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.mnuhelppage.Size = New System.Drawing.Size(343, 22)
        Me.mnuhelppage.Text = "Page Setup (paper size, orientation, margins)"
        '
        'mnuhelpfonts
        '
        Me.mnuhelpfonts.Name = "mnuhelpfonts"
        Me.mnuhelpfonts.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.mnuhelpfonts.Size = New System.Drawing.Size(343, 22)
        Me.mnuhelpfonts.Text = "Fonts (sizes, colours)"
        '
        'mnuhelpforeign
        '
        Me.mnuhelpforeign.Name = "mnuhelpforeign"
        Me.mnuhelpforeign.ShortcutKeys = System.Windows.Forms.Keys.F4
        Me.mnuhelpforeign.Size = New System.Drawing.Size(343, 22)
        Me.mnuhelpforeign.Text = "Foreign/religious Name Option"
        '
        'mnuhelpoptions
        '
        Me.mnuhelpoptions.Name = "mnuhelpoptions"
        Me.mnuhelpoptions.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.mnuhelpoptions.Size = New System.Drawing.Size(343, 22)
        Me.mnuhelpoptions.Text = "Tree and Chart Content Options"
        '
        'tabframe1
        '
        Me.tabframe1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.tabframe1.Controls.Add(Me.Label55)
        Me.tabframe1.Controls.Add(Me.Label51)
        Me.tabframe1.Controls.Add(Me.Label49)
        Me.tabframe1.Controls.Add(Me.Label15)
        Me.tabframe1.Controls.Add(Me.btnpagesetup)
        Me.tabframe1.Controls.Add(Me.Frame1)
        Me.tabframe1.Controls.Add(Me.Frame5)
        Me.tabframe1.Cursor = System.Windows.Forms.Cursors.Default
        Me.tabframe1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tabframe1.Location = New System.Drawing.Point(29, 64)
        Me.tabframe1.Name = "tabframe1"
        Me.tabframe1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tabframe1.Size = New System.Drawing.Size(563, 308)
        Me.tabframe1.TabIndex = 24
        Me.tabframe1.Text = "tabframe1"
        '
        'Label55
        '
        Me.Label55.Location = New System.Drawing.Point(134, 167)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(379, 20)
        Me.Label55.TabIndex = 135
        Me.Label55.Text = "Selected Printer:"
        '
        'Label51
        '
        Me.Label51.Location = New System.Drawing.Point(30, 167)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(104, 20)
        Me.Label51.TabIndex = 134
        Me.Label51.Text = "Selected Printer:"
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(28, 243)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(487, 48)
        Me.Label49.TabIndex = 133
        Me.Label49.Text = resources.GetString("Label49.Text")
        '
        'tabframe2
        '
        Me.tabframe2.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.tabframe2.Controls.Add(Me.Label10)
        Me.tabframe2.Controls.Add(Me.Label9)
        Me.tabframe2.Controls.Add(Me.Frame10)
        Me.tabframe2.Controls.Add(Me.Frame4)
        Me.tabframe2.Controls.Add(Me.Frame7)
        Me.tabframe2.Controls.Add(Me.Frame6)
        Me.tabframe2.Cursor = System.Windows.Forms.Cursors.Default
        Me.tabframe2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tabframe2.Location = New System.Drawing.Point(29, 64)
        Me.tabframe2.Name = "tabframe2"
        Me.tabframe2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tabframe2.Size = New System.Drawing.Size(563, 308)
        Me.tabframe2.TabIndex = 41
        Me.tabframe2.Text = "tabframe2"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Black
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(0, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(194, 2)
        Me.Label10.TabIndex = 115
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Black
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(370, -1)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(188, 2)
        Me.Label9.TabIndex = 114
        '
        'Frame10
        '
        Me.Frame10.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Frame10.Controls.Add(Me.btninstall7)
        Me.Frame10.Controls.Add(Me.btnfontinstallxp)
        Me.Frame10.Controls.Add(Me.Option3f)
        Me.Frame10.Controls.Add(Me.Combo1)
        Me.Frame10.Controls.Add(Me.Option4f)
        Me.Frame10.Controls.Add(Me.Option2f)
        Me.Frame10.Controls.Add(Me.Option1f)
        Me.Frame10.Controls.Add(Me.Label1)
        Me.Frame10.Controls.Add(Me.Label4)
        Me.Frame10.Controls.Add(Me.Label6)
        Me.Frame10.Controls.Add(Me.Label3)
        Me.Frame10.Controls.Add(Me.Label52)
        Me.Frame10.Controls.Add(Me.Label3s)
        Me.Frame10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame10.Location = New System.Drawing.Point(293, 8)
        Me.Frame10.Name = "Frame10"
        Me.Frame10.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame10.Size = New System.Drawing.Size(263, 296)
        Me.Frame10.TabIndex = 113
        Me.Frame10.TabStop = False
        Me.Frame10.Text = "Religious/Foreign Name Option"
        '
        'btninstall7
        '
        Me.btninstall7.Location = New System.Drawing.Point(203, 163)
        Me.btninstall7.Name = "btninstall7"
        Me.btninstall7.Size = New System.Drawing.Size(58, 35)
        Me.btninstall7.TabIndex = 121
        Me.btninstall7.Text = "Install (Vista/7)"
        Me.btninstall7.UseVisualStyleBackColor = True
        '
        'btnfontinstallxp
        '
        Me.btnfontinstallxp.Location = New System.Drawing.Point(141, 163)
        Me.btnfontinstallxp.Name = "btnfontinstallxp"
        Me.btnfontinstallxp.Size = New System.Drawing.Size(58, 35)
        Me.btnfontinstallxp.TabIndex = 120
        Me.btnfontinstallxp.Text = "Install (XP)"
        Me.btnfontinstallxp.UseVisualStyleBackColor = True
        '
        'Option3f
        '
        Me.Option3f.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Option3f.Checked = True
        Me.Option3f.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option3f.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Option3f.Location = New System.Drawing.Point(6, 160)
        Me.Option3f.Name = "Option3f"
        Me.Option3f.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option3f.Size = New System.Drawing.Size(138, 39)
        Me.Option3f.TabIndex = 72
        Me.Option3f.TabStop = True
        Me.Option3f.Text = "Hebrew Characters"
        Me.Option3f.UseVisualStyleBackColor = False
        '
        'Combo1
        '
        Me.Combo1.BackColor = System.Drawing.SystemColors.Window
        Me.Combo1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo1.Location = New System.Drawing.Point(97, 239)
        Me.Combo1.Name = "Combo1"
        Me.Combo1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo1.Size = New System.Drawing.Size(157, 21)
        Me.Combo1.Sorted = True
        Me.Combo1.TabIndex = 74
        '
        'Option4f
        '
        Me.Option4f.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Option4f.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option4f.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Option4f.Location = New System.Drawing.Point(6, 197)
        Me.Option4f.Name = "Option4f"
        Me.Option4f.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option4f.Size = New System.Drawing.Size(137, 22)
        Me.Option4f.TabIndex = 73
        Me.Option4f.TabStop = True
        Me.Option4f.Text = "Other Language/Font -"
        Me.Option4f.UseVisualStyleBackColor = False
        '
        'Option2f
        '
        Me.Option2f.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Option2f.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option2f.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Option2f.Location = New System.Drawing.Point(6, 125)
        Me.Option2f.Name = "Option2f"
        Me.Option2f.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option2f.Size = New System.Drawing.Size(150, 19)
        Me.Option2f.TabIndex = 71
        Me.Option2f.TabStop = True
        Me.Option2f.Text = "Use Main Language/Font-"
        Me.Option2f.UseVisualStyleBackColor = False
        '
        'Option1f
        '
        Me.Option1f.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Option1f.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option1f.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Option1f.Location = New System.Drawing.Point(6, 103)
        Me.Option1f.Name = "Option1f"
        Me.Option1f.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option1f.Size = New System.Drawing.Size(179, 25)
        Me.Option1f.TabIndex = 70
        Me.Option1f.TabStop = True
        Me.Option1f.Text = "Omit (Facility Disabled)"
        Me.Option1f.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(33, 238)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(82, 20)
        Me.Label1.TabIndex = 119
        Me.Label1.Text = "change to:"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(32, 219)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(229, 19)
        Me.Label4.TabIndex = 118
        Me.Label4.Text = "Label4"
        Me.Label4.Visible = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(32, 146)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(222, 21)
        Me.Label6.TabIndex = 116
        Me.Label6.Text = "Label6"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Window
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(97, 266)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(157, 20)
        Me.Label3.TabIndex = 115
        Me.Label3.Text = "UIOP}"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label52
        '
        Me.Label52.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label52.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label52.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label52.Location = New System.Drawing.Point(21, 20)
        Me.Label52.Name = "Label52"
        Me.Label52.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label52.Size = New System.Drawing.Size(221, 88)
        Me.Label52.TabIndex = 114
        Me.Label52.Text = resources.GetString("Label52.Text")
        '
        'Label3s
        '
        Me.Label3s.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label3s.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3s.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3s.Location = New System.Drawing.Point(32, 266)
        Me.Label3s.Name = "Label3s"
        Me.Label3s.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3s.Size = New System.Drawing.Size(74, 15)
        Me.Label3s.TabIndex = 117
        Me.Label3s.Text = "Sample text:"
        '
        'Frame7
        '
        Me.Frame7.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Frame7.Controls.Add(Me.NumericUpDown2)
        Me.Frame7.Controls.Add(Me.NumericUpDown1)
        Me.Frame7.Controls.Add(Me.Label7)
        Me.Frame7.Controls.Add(Me.Label8)
        Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame7.Location = New System.Drawing.Point(6, 112)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame7.Size = New System.Drawing.Size(278, 100)
        Me.Frame7.TabIndex = 105
        Me.Frame7.TabStop = False
        Me.Frame7.Text = "Select Font Size for Titles and Main Body Text"
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.Location = New System.Drawing.Point(12, 53)
        Me.NumericUpDown2.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NumericUpDown2.Minimum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(48, 20)
        Me.NumericUpDown2.TabIndex = 109
        Me.NumericUpDown2.UpDownAlign = System.Windows.Forms.LeftRightAlignment.Left
        Me.NumericUpDown2.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Increment = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NumericUpDown1.Location = New System.Drawing.Point(12, 21)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {32, 0, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(48, 20)
        Me.NumericUpDown1.TabIndex = 108
        Me.NumericUpDown1.UpDownAlign = System.Windows.Forms.LeftRightAlignment.Left
        Me.NumericUpDown1.Value = New Decimal(New Integer() {18, 0, 0, 0})
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label7.Location = New System.Drawing.Point(65, 23)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(209, 32)
        Me.Label7.TabIndex = 107
        Me.Label7.Text = "Tree Title"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Location = New System.Drawing.Point(67, 55)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(208, 39)
        Me.Label8.TabIndex = 106
        Me.Label8.Text = "Family Member Names"
        '
        'Frame6
        '
        Me.Frame6.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Frame6.Controls.Add(Me.List1)
        Me.Frame6.Controls.Add(Me.Label12)
        Me.Frame6.Controls.Add(Me.Label13)
        Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame6.Location = New System.Drawing.Point(6, 8)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame6.Size = New System.Drawing.Size(278, 98)
        Me.Frame6.TabIndex = 102
        Me.Frame6.TabStop = False
        Me.Frame6.Text = "Select Font for Charts and Trees"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label12.Location = New System.Drawing.Point(26, 74)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(72, 24)
        Me.Label12.TabIndex = 104
        Me.Label12.Text = "Current Font:"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label13.Location = New System.Drawing.Point(104, 74)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(154, 26)
        Me.Label13.TabIndex = 103
        Me.Label13.Text = "Current Font:"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Black
        Me.Label15.ForeColor = System.Drawing.Color.Blue
        Me.Label15.Location = New System.Drawing.Point(179, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(382, 2)
        Me.Label15.TabIndex = 132
        '
        'btnpagesetup
        '
        Me.btnpagesetup.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnpagesetup.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnpagesetup.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnpagesetup.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnpagesetup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnpagesetup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnpagesetup.Location = New System.Drawing.Point(26, 205)
        Me.btnpagesetup.Name = "btnpagesetup"
        Me.btnpagesetup.Size = New System.Drawing.Size(488, 24)
        Me.btnpagesetup.TabIndex = 131
        Me.btnpagesetup.Text = "Click here to Change Page Setup, Paper Size, or Printer"
        Me.btnpagesetup.UseVisualStyleBackColor = False
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Frame5.Controls.Add(Me.Label45)
        Me.Frame5.Controls.Add(Me.Label18)
        Me.Frame5.Controls.Add(Me.Imagelandscape)
        Me.Frame5.Controls.Add(Me.Imageportrait)
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(26, 14)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame5.Size = New System.Drawing.Size(203, 138)
        Me.Frame5.TabIndex = 124
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "Current Paper Size and Orientation"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(16, 37)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(45, 13)
        Me.Label45.TabIndex = 33
        Me.Label45.Text = "Label45"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(16, 82)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(45, 13)
        Me.Label18.TabIndex = 32
        Me.Label18.Text = "Label18"
        '
        'Imagelandscape
        '
        Me.Imagelandscape.Cursor = System.Windows.Forms.Cursors.Default
        Me.Imagelandscape.Image = CType(resources.GetObject("Imagelandscape.Image"), System.Drawing.Image)
        Me.Imagelandscape.Location = New System.Drawing.Point(109, 32)
        Me.Imagelandscape.Name = "Imagelandscape"
        Me.Imagelandscape.Size = New System.Drawing.Size(70, 70)
        Me.Imagelandscape.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Imagelandscape.TabIndex = 30
        Me.Imagelandscape.TabStop = False
        '
        'Imageportrait
        '
        Me.Imageportrait.Cursor = System.Windows.Forms.Cursors.Default
        Me.Imageportrait.Image = CType(resources.GetObject("Imageportrait.Image"), System.Drawing.Image)
        Me.Imageportrait.Location = New System.Drawing.Point(109, 32)
        Me.Imageportrait.Name = "Imageportrait"
        Me.Imageportrait.Size = New System.Drawing.Size(70, 70)
        Me.Imageportrait.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Imageportrait.TabIndex = 31
        Me.Imageportrait.TabStop = False
        '
        'tabframe3
        '
        Me.tabframe3.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.tabframe3.Controls.Add(Me.Label11)
        Me.tabframe3.Controls.Add(Me.Frame13)
        Me.tabframe3.Controls.Add(Me.Frame12)
        Me.tabframe3.Cursor = System.Windows.Forms.Cursors.Default
        Me.tabframe3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tabframe3.Location = New System.Drawing.Point(29, 64)
        Me.tabframe3.Name = "tabframe3"
        Me.tabframe3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tabframe3.Size = New System.Drawing.Size(563, 308)
        Me.tabframe3.TabIndex = 0
        Me.tabframe3.Text = "tabframe3"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Black
        Me.Label11.ForeColor = System.Drawing.Color.Blue
        Me.Label11.Location = New System.Drawing.Point(1, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(384, 2)
        Me.Label11.TabIndex = 116
        '
        'Frame13
        '
        Me.Frame13.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Frame13.Controls.Add(Me.NumericUpDown3)
        Me.Frame13.Controls.Add(Me.Check9)
        Me.Frame13.Controls.Add(Me.Check10)
        Me.Frame13.Controls.Add(Me.Check11)
        Me.Frame13.Controls.Add(Me.Label19)
        Me.Frame13.Controls.Add(Me.Label20)
        Me.Frame13.Controls.Add(Me.Label21)
        Me.Frame13.Controls.Add(Me.Label22)
        Me.Frame13.Controls.Add(Me.Label24)
        Me.Frame13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame13.Location = New System.Drawing.Point(18, 221)
        Me.Frame13.Name = "Frame13"
        Me.Frame13.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame13.Size = New System.Drawing.Size(525, 84)
        Me.Frame13.TabIndex = 96
        Me.Frame13.TabStop = False
        Me.Frame13.Text = "Options for Ancestry Charts"
        '
        'NumericUpDown3
        '
        Me.NumericUpDown3.Location = New System.Drawing.Point(385, 15)
        Me.NumericUpDown3.Maximum = New Decimal(New Integer() {7, 0, 0, 0})
        Me.NumericUpDown3.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.NumericUpDown3.Name = "NumericUpDown3"
        Me.NumericUpDown3.Size = New System.Drawing.Size(48, 20)
        Me.NumericUpDown3.TabIndex = 102
        Me.NumericUpDown3.UpDownAlign = System.Windows.Forms.LeftRightAlignment.Left
        Me.NumericUpDown3.Value = New Decimal(New Integer() {6, 0, 0, 0})
        '
        'Check9
        '
        Me.Check9.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Check9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Check9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Check9.Location = New System.Drawing.Point(160, 49)
        Me.Check9.Name = "Check9"
        Me.Check9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check9.Size = New System.Drawing.Size(13, 18)
        Me.Check9.TabIndex = 21
        Me.Check9.UseVisualStyleBackColor = False
        '
        'Check10
        '
        Me.Check10.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Check10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Check10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Check10.Location = New System.Drawing.Point(366, 47)
        Me.Check10.Name = "Check10"
        Me.Check10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check10.Size = New System.Drawing.Size(14, 22)
        Me.Check10.TabIndex = 23
        Me.Check10.UseVisualStyleBackColor = False
        '
        'Check11
        '
        Me.Check11.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Check11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Check11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Check11.Location = New System.Drawing.Point(258, 48)
        Me.Check11.Name = "Check11"
        Me.Check11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check11.Size = New System.Drawing.Size(13, 18)
        Me.Check11.TabIndex = 22
        Me.Check11.UseVisualStyleBackColor = False
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label19.Location = New System.Drawing.Point(34, 49)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(122, 23)
        Me.Label19.TabIndex = 101
        Me.Label19.Text = "Show (when ticked):"
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label20.Location = New System.Drawing.Point(131, 18)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(208, 23)
        Me.Label20.TabIndex = 100
        Me.Label20.Text = "Maximum number of generations to print"
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label21.Location = New System.Drawing.Point(178, 45)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(82, 30)
        Me.Label21.TabIndex = 99
        Me.Label21.Text = "Aliases and Other Names"
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label22.Location = New System.Drawing.Point(384, 51)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(94, 22)
        Me.Label22.TabIndex = 98
        Me.Label22.Text = "ID Numbers"
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label24.Location = New System.Drawing.Point(276, 43)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(82, 30)
        Me.Label24.TabIndex = 97
        Me.Label24.Text = "Religious/ Foreign Name"
        '
        'Frame12
        '
        Me.Frame12.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Frame12.Controls.Add(Me.Check14)
        Me.Frame12.Controls.Add(Me.Label17)
        Me.Frame12.Controls.Add(Me.NumericUpDown4)
        Me.Frame12.Controls.Add(Me.Check1)
        Me.Frame12.Controls.Add(Me.Check2)
        Me.Frame12.Controls.Add(Me.Check3)
        Me.Frame12.Controls.Add(Me.Check4)
        Me.Frame12.Controls.Add(Me.Check5)
        Me.Frame12.Controls.Add(Me.Check6)
        Me.Frame12.Controls.Add(Me.Check7)
        Me.Frame12.Controls.Add(Me.Check8)
        Me.Frame12.Controls.Add(Me.Option7)
        Me.Frame12.Controls.Add(Me.Option6)
        Me.Frame12.Controls.Add(Me.Option3)
        Me.Frame12.Controls.Add(Me.Option4)
        Me.Frame12.Controls.Add(Me.Option5)
        Me.Frame12.Controls.Add(Me.Text8)
        Me.Frame12.Controls.Add(Me.Check12)
        Me.Frame12.Controls.Add(Me.Check13)
        Me.Frame12.Controls.Add(Me.Label48)
        Me.Frame12.Controls.Add(Me.Label46)
        Me.Frame12.Controls.Add(Me.Label44)
        Me.Frame12.Controls.Add(Me.Label43)
        Me.Frame12.Controls.Add(Me.Label42)
        Me.Frame12.Controls.Add(Me.Label41)
        Me.Frame12.Controls.Add(Me.Label40)
        Me.Frame12.Controls.Add(Me.Label39)
        Me.Frame12.Controls.Add(Me.Label38)
        Me.Frame12.Controls.Add(Me.Label37)
        Me.Frame12.Controls.Add(Me.Label36)
        Me.Frame12.Controls.Add(Me.Label35)
        Me.Frame12.Controls.Add(Me.Label34)
        Me.Frame12.Controls.Add(Me.Label33)
        Me.Frame12.Controls.Add(Me.Label32)
        Me.Frame12.Controls.Add(Me.Label25)
        Me.Frame12.Controls.Add(Me.Label31)
        Me.Frame12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame12.Location = New System.Drawing.Point(17, 10)
        Me.Frame12.Name = "Frame12"
        Me.Frame12.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame12.Size = New System.Drawing.Size(526, 208)
        Me.Frame12.TabIndex = 40
        Me.Frame12.TabStop = False
        Me.Frame12.Text = "Options for Traditional Family Trees and Compact Descendants Charts"
        '
        'Check14
        '
        Me.Check14.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Check14.Checked = True
        Me.Check14.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Check14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Check14.Location = New System.Drawing.Point(353, 137)
        Me.Check14.Name = "Check14"
        Me.Check14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check14.Size = New System.Drawing.Size(15, 21)
        Me.Check14.TabIndex = 97
        Me.Check14.UseVisualStyleBackColor = False
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label17.Location = New System.Drawing.Point(370, 134)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(55, 34)
        Me.Label17.TabIndex = 98
        Me.Label17.Text = "Marriage Places"
        '
        'NumericUpDown4
        '
        Me.NumericUpDown4.Location = New System.Drawing.Point(379, 26)
        Me.NumericUpDown4.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NumericUpDown4.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NumericUpDown4.Name = "NumericUpDown4"
        Me.NumericUpDown4.Size = New System.Drawing.Size(48, 20)
        Me.NumericUpDown4.TabIndex = 96
        Me.NumericUpDown4.UpDownAlign = System.Windows.Forms.LeftRightAlignment.Left
        Me.NumericUpDown4.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Check1
        '
        Me.Check1.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Check1.Checked = True
        Me.Check1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Check1.ForeColor = System.Drawing.Color.Black
        Me.Check1.Location = New System.Drawing.Point(26, 101)
        Me.Check1.Name = "Check1"
        Me.Check1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check1.Size = New System.Drawing.Size(15, 24)
        Me.Check1.TabIndex = 4
        Me.Check1.UseVisualStyleBackColor = False
        '
        'Check2
        '
        Me.Check2.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Check2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Check2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Check2.Location = New System.Drawing.Point(134, 101)
        Me.Check2.Name = "Check2"
        Me.Check2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check2.Size = New System.Drawing.Size(15, 17)
        Me.Check2.TabIndex = 5
        Me.Check2.UseVisualStyleBackColor = False
        '
        'Check3
        '
        Me.Check3.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Check3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Check3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Check3.Location = New System.Drawing.Point(240, 101)
        Me.Check3.Name = "Check3"
        Me.Check3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check3.Size = New System.Drawing.Size(13, 18)
        Me.Check3.TabIndex = 6
        Me.Check3.UseVisualStyleBackColor = False
        '
        'Check4
        '
        Me.Check4.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Check4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Check4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Check4.Location = New System.Drawing.Point(430, 101)
        Me.Check4.Name = "Check4"
        Me.Check4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check4.Size = New System.Drawing.Size(15, 22)
        Me.Check4.TabIndex = 7
        Me.Check4.UseVisualStyleBackColor = False
        '
        'Check5
        '
        Me.Check5.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Check5.Checked = True
        Me.Check5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Check5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Check5.Location = New System.Drawing.Point(26, 137)
        Me.Check5.Name = "Check5"
        Me.Check5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check5.Size = New System.Drawing.Size(14, 18)
        Me.Check5.TabIndex = 8
        Me.Check5.UseVisualStyleBackColor = False
        '
        'Check6
        '
        Me.Check6.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Check6.Checked = True
        Me.Check6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Check6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Check6.Location = New System.Drawing.Point(240, 137)
        Me.Check6.Name = "Check6"
        Me.Check6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check6.Size = New System.Drawing.Size(15, 21)
        Me.Check6.TabIndex = 9
        Me.Check6.UseVisualStyleBackColor = False
        '
        'Check7
        '
        Me.Check7.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Check7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Check7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Check7.Location = New System.Drawing.Point(134, 137)
        Me.Check7.Name = "Check7"
        Me.Check7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check7.Size = New System.Drawing.Size(15, 21)
        Me.Check7.TabIndex = 10
        Me.Check7.UseVisualStyleBackColor = False
        '
        'Check8
        '
        Me.Check8.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Check8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Check8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Check8.Location = New System.Drawing.Point(353, 101)
        Me.Check8.Name = "Check8"
        Me.Check8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check8.Size = New System.Drawing.Size(15, 21)
        Me.Check8.TabIndex = 12
        Me.Check8.UseVisualStyleBackColor = False
        '
        'Option7
        '
        Me.Option7.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Option7.Checked = True
        Me.Option7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Option7.Location = New System.Drawing.Point(228, 167)
        Me.Option7.Name = "Option7"
        Me.Option7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option7.Size = New System.Drawing.Size(19, 24)
        Me.Option7.TabIndex = 13
        Me.Option7.TabStop = True
        Me.Option7.UseVisualStyleBackColor = False
        '
        'Option6
        '
        Me.Option6.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Option6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Option6.Location = New System.Drawing.Point(281, 166)
        Me.Option6.Name = "Option6"
        Me.Option6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option6.Size = New System.Drawing.Size(15, 25)
        Me.Option6.TabIndex = 14
        Me.Option6.TabStop = True
        Me.Option6.UseVisualStyleBackColor = False
        '
        'Option3
        '
        Me.Option3.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Option3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Option3.Location = New System.Drawing.Point(334, 168)
        Me.Option3.Name = "Option3"
        Me.Option3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option3.Size = New System.Drawing.Size(15, 23)
        Me.Option3.TabIndex = 15
        Me.Option3.TabStop = True
        Me.Option3.UseVisualStyleBackColor = False
        '
        'Option4
        '
        Me.Option4.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Option4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Option4.Location = New System.Drawing.Point(388, 166)
        Me.Option4.Name = "Option4"
        Me.Option4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option4.Size = New System.Drawing.Size(14, 28)
        Me.Option4.TabIndex = 16
        Me.Option4.TabStop = True
        Me.Option4.UseVisualStyleBackColor = False
        '
        'Option5
        '
        Me.Option5.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Option5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Option5.Location = New System.Drawing.Point(434, 167)
        Me.Option5.Name = "Option5"
        Me.Option5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option5.Size = New System.Drawing.Size(13, 28)
        Me.Option5.TabIndex = 17
        Me.Option5.TabStop = True
        Me.Option5.UseVisualStyleBackColor = False
        '
        'Text8
        '
        Me.Text8.AcceptsReturn = True
        Me.Text8.BackColor = System.Drawing.SystemColors.Window
        Me.Text8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text8.Location = New System.Drawing.Point(450, 172)
        Me.Text8.MaxLength = 0
        Me.Text8.Name = "Text8"
        Me.Text8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text8.Size = New System.Drawing.Size(33, 20)
        Me.Text8.TabIndex = 18
        '
        'Check12
        '
        Me.Check12.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Check12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Check12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Check12.Location = New System.Drawing.Point(26, 71)
        Me.Check12.Name = "Check12"
        Me.Check12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check12.Size = New System.Drawing.Size(15, 17)
        Me.Check12.TabIndex = 3
        Me.Check12.UseVisualStyleBackColor = False
        '
        'Check13
        '
        Me.Check13.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Check13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Check13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Check13.Location = New System.Drawing.Point(430, 137)
        Me.Check13.Name = "Check13"
        Me.Check13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check13.Size = New System.Drawing.Size(15, 21)
        Me.Check13.TabIndex = 11
        Me.Check13.UseVisualStyleBackColor = False
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label48.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label48.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label48.Location = New System.Drawing.Point(131, 27)
        Me.Label48.Name = "Label48"
        Me.Label48.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label48.Size = New System.Drawing.Size(246, 25)
        Me.Label48.TabIndex = 95
        Me.Label48.Text = "Maximum number of generations to display/print"
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label46.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label46.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label46.Location = New System.Drawing.Point(27, 49)
        Me.Label46.Name = "Label46"
        Me.Label46.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label46.Size = New System.Drawing.Size(154, 18)
        Me.Label46.TabIndex = 94
        Me.Label46.Text = "Show (when ticked):"
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label44.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label44.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label44.Location = New System.Drawing.Point(46, 97)
        Me.Label44.Name = "Label44"
        Me.Label44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label44.Size = New System.Drawing.Size(83, 27)
        Me.Label44.TabIndex = 93
        Me.Label44.Text = "Repeated Surnames"
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label43.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label43.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label43.Location = New System.Drawing.Point(152, 97)
        Me.Label43.Name = "Label43"
        Me.Label43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label43.Size = New System.Drawing.Size(80, 30)
        Me.Label43.TabIndex = 92
        Me.Label43.Text = "Alias (also known as)"
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label42.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label42.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label42.Location = New System.Drawing.Point(258, 97)
        Me.Label42.Name = "Label42"
        Me.Label42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label42.Size = New System.Drawing.Size(82, 32)
        Me.Label42.TabIndex = 91
        Me.Label42.Text = "Religious/ Foreign Name"
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label41.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label41.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label41.Location = New System.Drawing.Point(451, 97)
        Me.Label41.Name = "Label41"
        Me.Label41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label41.Size = New System.Drawing.Size(58, 34)
        Me.Label41.TabIndex = 90
        Me.Label41.Text = "ID Numbers"
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label40.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label40.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label40.Location = New System.Drawing.Point(46, 134)
        Me.Label40.Name = "Label40"
        Me.Label40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label40.Size = New System.Drawing.Size(81, 30)
        Me.Label40.TabIndex = 89
        Me.Label40.Text = "Birth && Death Dates"
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label39.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label39.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label39.Location = New System.Drawing.Point(258, 134)
        Me.Label39.Name = "Label39"
        Me.Label39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label39.Size = New System.Drawing.Size(83, 34)
        Me.Label39.TabIndex = 88
        Me.Label39.Text = "Marriages && Dates"
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label38.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label38.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label38.Location = New System.Drawing.Point(152, 134)
        Me.Label38.Name = "Label38"
        Me.Label38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label38.Size = New System.Drawing.Size(79, 30)
        Me.Label38.TabIndex = 87
        Me.Label38.Text = "Birth && Death Places"
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label37.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label37.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label37.Location = New System.Drawing.Point(370, 106)
        Me.Label37.Name = "Label37"
        Me.Label37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label37.Size = New System.Drawing.Size(49, 20)
        Me.Label37.TabIndex = 86
        Me.Label37.Text = "Notes"
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label36.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label36.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label36.Location = New System.Drawing.Point(40, 171)
        Me.Label36.Name = "Label36"
        Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label36.Size = New System.Drawing.Size(200, 20)
        Me.Label36.TabIndex = 85
        Me.Label36.Text = "Symbol to indicate a partnership:"
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label35.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label35.Location = New System.Drawing.Point(244, 168)
        Me.Label35.Name = "Label35"
        Me.Label35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label35.Size = New System.Drawing.Size(26, 26)
        Me.Label35.TabIndex = 84
        Me.Label35.Text = "m"
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label34.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label34.Location = New System.Drawing.Point(298, 168)
        Me.Label34.Name = "Label34"
        Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label34.Size = New System.Drawing.Size(18, 22)
        Me.Label34.TabIndex = 83
        Me.Label34.Text = "p"
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label33.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label33.Location = New System.Drawing.Point(351, 172)
        Me.Label33.Name = "Label33"
        Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label33.Size = New System.Drawing.Size(24, 22)
        Me.Label33.TabIndex = 82
        Me.Label33.Text = "~"
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label32.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label32.Location = New System.Drawing.Point(404, 168)
        Me.Label32.Name = "Label32"
        Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label32.Size = New System.Drawing.Size(26, 26)
        Me.Label32.TabIndex = 81
        Me.Label32.Text = "+"
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label25.Location = New System.Drawing.Point(46, 72)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(170, 20)
        Me.Label25.TabIndex = 80
        Me.Label25.Text = "Repeated Family Branches"
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label31.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label31.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label31.Location = New System.Drawing.Point(451, 141)
        Me.Label31.Name = "Label31"
        Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label31.Size = New System.Drawing.Size(70, 20)
        Me.Label31.TabIndex = 79
        Me.Label31.Text = "Occupations"
        '
        'cmdcancel
        '
        Me.cmdcancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdcancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdcancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdcancel.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.cmdcancel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdcancel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdcancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdcancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdcancel.Location = New System.Drawing.Point(500, 435)
        Me.cmdcancel.Name = "cmdcancel"
        Me.cmdcancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdcancel.Size = New System.Drawing.Size(85, 31)
        Me.cmdcancel.TabIndex = 78
        Me.cmdcancel.Text = "Cancel"
        Me.cmdcancel.UseVisualStyleBackColor = False
        '
        'cmdok
        '
        Me.cmdok.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdok.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdok.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.cmdok.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdok.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdok.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdok.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdok.Location = New System.Drawing.Point(500, 390)
        Me.cmdok.Name = "cmdok"
        Me.cmdok.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdok.Size = New System.Drawing.Size(85, 30)
        Me.cmdok.TabIndex = 77
        Me.cmdok.Text = "OK"
        Me.cmdok.UseVisualStyleBackColor = False
        '
        'Frame11
        '
        Me.Frame11.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Frame11.Controls.Add(Me.VScroll1)
        Me.Frame11.Controls.Add(Me.HScroll1)
        Me.Frame11.Controls.Add(Me.Label28)
        Me.Frame11.Controls.Add(Me.Label27)
        Me.Frame11.Controls.Add(Me.Label26)
        Me.Frame11.Controls.Add(Me.Label30)
        Me.Frame11.Controls.Add(Me.Label23)
        Me.Frame11.Controls.Add(Me.Label29)
        Me.Frame11.Controls.Add(Me.Label50)
        Me.Frame11.Controls.Add(Me.Label47)
        Me.Frame11.Controls.Add(Me.Label53)
        Me.Frame11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame11.Location = New System.Drawing.Point(28, 378)
        Me.Frame11.Name = "Frame11"
        Me.Frame11.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame11.Size = New System.Drawing.Size(469, 106)
        Me.Frame11.TabIndex = 136
        Me.Frame11.TabStop = False
        Me.Frame11.Text = "Printed Traditional Trees - Names /Generations per Page"
        '
        'VScroll1
        '
        Me.VScroll1.Cursor = System.Windows.Forms.Cursors.Default
        Me.VScroll1.LargeChange = 1
        Me.VScroll1.Location = New System.Drawing.Point(383, 25)
        Me.VScroll1.Maximum = 2
        Me.VScroll1.Minimum = -2
        Me.VScroll1.Name = "VScroll1"
        Me.VScroll1.Size = New System.Drawing.Size(17, 63)
        Me.VScroll1.TabIndex = 76
        Me.VScroll1.TabStop = True
        '
        'HScroll1
        '
        Me.HScroll1.Cursor = System.Windows.Forms.Cursors.Default
        Me.HScroll1.LargeChange = 1
        Me.HScroll1.Location = New System.Drawing.Point(217, 65)
        Me.HScroll1.Maximum = 140
        Me.HScroll1.Minimum = 60
        Me.HScroll1.Name = "HScroll1"
        Me.HScroll1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HScroll1.Size = New System.Drawing.Size(115, 19)
        Me.HScroll1.TabIndex = 75
        Me.HScroll1.TabStop = True
        Me.HScroll1.Value = 100
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label28.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label28.Location = New System.Drawing.Point(363, 71)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(20, 20)
        Me.Label28.TabIndex = 145
        Me.Label28.Text = "-"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label27.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label27.Location = New System.Drawing.Point(359, 27)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(24, 20)
        Me.Label27.TabIndex = 144
        Me.Label27.Text = "+"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label26.Location = New System.Drawing.Point(335, 44)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(45, 27)
        Me.Label26.TabIndex = 143
        Me.Label26.Text = "height spacing"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label30.Location = New System.Drawing.Point(405, 38)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(37, 18)
        Me.Label30.TabIndex = 142
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label23.Location = New System.Drawing.Point(235, 38)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(96, 16)
        Me.Label23.TabIndex = 141
        Me.Label23.Text = "-         width        +"
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label29.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label29.Location = New System.Drawing.Point(206, 82)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29.Size = New System.Drawing.Size(96, 16)
        Me.Label29.TabIndex = 140
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label50.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label50.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label50.Location = New System.Drawing.Point(12, 19)
        Me.Label50.Name = "Label50"
        Me.Label50.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label50.Size = New System.Drawing.Size(202, 84)
        Me.Label50.TabIndex = 139
        Me.Label50.Text = "Space needed for traditional trees depends on paper size/orientation, margins, fo" & _
            "nt size and chart options, but you can use the sliders to provide more space  or" & _
            " to make the output more compact."
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label47.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label47.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label47.Location = New System.Drawing.Point(257, 49)
        Me.Label47.Name = "Label47"
        Me.Label47.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label47.Size = New System.Drawing.Size(46, 18)
        Me.Label47.TabIndex = 138
        Me.Label47.Text = "spacing"
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label53.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label53.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label53.Location = New System.Drawing.Point(401, 58)
        Me.Label53.Name = "Label53"
        Me.Label53.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label53.Size = New System.Drawing.Size(63, 20)
        Me.Label53.TabIndex = 137
        Me.Label53.Text = "generations"
        '
        '_cmdtab_0
        '
        Me._cmdtab_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._cmdtab_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdtab_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdtab.SetIndex(Me._cmdtab_0, CType(0, Short))
        Me._cmdtab_0.Location = New System.Drawing.Point(28, 46)
        Me._cmdtab_0.Name = "_cmdtab_0"
        Me._cmdtab_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdtab_0.Size = New System.Drawing.Size(180, 21)
        Me._cmdtab_0.TabIndex = 146
        Me._cmdtab_0.Text = "Page Size, Orientation, Margins"
        Me._cmdtab_0.UseVisualStyleBackColor = False
        '
        '_cmdtab_1
        '
        Me._cmdtab_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._cmdtab_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdtab_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdtab.SetIndex(Me._cmdtab_1, CType(1, Short))
        Me._cmdtab_1.Location = New System.Drawing.Point(221, 46)
        Me._cmdtab_1.Name = "_cmdtab_1"
        Me._cmdtab_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdtab_1.Size = New System.Drawing.Size(180, 21)
        Me._cmdtab_1.TabIndex = 147
        Me._cmdtab_1.Text = "Fonts && Foreign Name Option"
        Me._cmdtab_1.UseVisualStyleBackColor = False
        '
        '_cmdtab_2
        '
        Me._cmdtab_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._cmdtab_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdtab_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdtab.SetIndex(Me._cmdtab_2, CType(2, Short))
        Me._cmdtab_2.Location = New System.Drawing.Point(411, 46)
        Me._cmdtab_2.Name = "_cmdtab_2"
        Me._cmdtab_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdtab_2.Size = New System.Drawing.Size(180, 21)
        Me._cmdtab_2.TabIndex = 148
        Me._cmdtab_2.Text = "Tree/Chart Options"
        Me._cmdtab_2.UseVisualStyleBackColor = False
        '
        'formsetup
        '
        Me.AcceptButton = Me.cmdok
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CancelButton = Me.cmdcancel
        Me.ClientSize = New System.Drawing.Size(616, 486)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdcancel)
        Me.Controls.Add(Me.tabframe1)
        Me.Controls.Add(Me.tabframe3)
        Me.Controls.Add(Me.tabframe2)
        Me.Controls.Add(Me.cmdok)
        Me.Controls.Add(Me.Frame11)
        Me.Controls.Add(Me._cmdtab_0)
        Me.Controls.Add(Me._cmdtab_1)
        Me.Controls.Add(Me._cmdtab_2)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(102, 102)
        Me.Name = "formsetup"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Choose Page Setup, Fonts, Foreign Name Setting, and Options for Trees/Charts"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame4.ResumeLayout(False)
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.tabframe1.ResumeLayout(False)
        Me.tabframe2.ResumeLayout(False)
        Me.Frame10.ResumeLayout(False)
        Me.Frame7.ResumeLayout(False)
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame6.ResumeLayout(False)
        Me.Frame5.ResumeLayout(False)
        Me.Frame5.PerformLayout()
        CType(Me.Imagelandscape, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Imageportrait, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabframe3.ResumeLayout(False)
        Me.Frame13.ResumeLayout(False)
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame12.ResumeLayout(False)
        Me.Frame12.PerformLayout()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame11.ResumeLayout(False)
        CType(Me.Optionorient, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdtab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblhigh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblmain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbltitle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
