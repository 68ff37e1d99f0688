<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form4
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents mnuhelpfamily2 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuhelpdetach As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuhelpreorder As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuhelpadopt As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuhelpspecial As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuhelpfamily As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuspeccharins As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuspeccharrep As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuspecchar As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
	Public WithEvents marnotetxt As System.Windows.Forms.TextBox
	Public WithEvents _optmar_0 As System.Windows.Forms.RadioButton
	Public WithEvents _optmar_1 As System.Windows.Forms.RadioButton
	Public WithEvents mardatetxt As System.Windows.Forms.TextBox
	Public WithEvents marplacetxt As System.Windows.Forms.TextBox
	Public WithEvents marsourcetxt As System.Windows.Forms.TextBox
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label11 As System.Windows.Forms.Label
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents cmdadopt As System.Windows.Forms.Button
	Public WithEvents divdatetxt As System.Windows.Forms.TextBox
	Public WithEvents divsourcetxt As System.Windows.Forms.TextBox
	Public WithEvents _Optdiv_1 As System.Windows.Forms.RadioButton
	Public WithEvents _Optdiv_0 As System.Windows.Forms.RadioButton
	Public WithEvents Label13 As System.Windows.Forms.Label
	Public WithEvents Label14 As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents cmdspouse As System.Windows.Forms.Button
	Public WithEvents Command6 As System.Windows.Forms.Button
	Public WithEvents cmdreorder As System.Windows.Forms.Button
	Public WithEvents Command4 As System.Windows.Forms.Button
	Public WithEvents cmddelete As System.Windows.Forms.Button
	Public WithEvents cmdadd As System.Windows.Forms.Button
	Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents childlist As System.Windows.Forms.ListBox
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents spouselbl As System.Windows.Forms.Label
	Public WithEvents Label9 As System.Windows.Forms.Label
	Public WithEvents famlbl As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents Optdiv As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	Public WithEvents optmar As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
		Me.mnuhelpfamily = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuhelpfamily2 = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuhelpdetach = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuhelpreorder = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuhelpadopt = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuhelpspecial = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuspecchar = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuspeccharins = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuspeccharrep = New System.Windows.Forms.ToolStripMenuItem()
		Me.Frame1 = New System.Windows.Forms.GroupBox()
		Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
		Me.marnotetxt = New System.Windows.Forms.TextBox()
		Me.Frame3 = New System.Windows.Forms.GroupBox()
		Me._optmar_0 = New System.Windows.Forms.RadioButton()
		Me._optmar_1 = New System.Windows.Forms.RadioButton()
		Me.mardatetxt = New System.Windows.Forms.TextBox()
		Me.marplacetxt = New System.Windows.Forms.TextBox()
		Me.marsourcetxt = New System.Windows.Forms.TextBox()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.Label5 = New System.Windows.Forms.Label()
		Me.Label11 = New System.Windows.Forms.Label()
		Me.cmdadopt = New System.Windows.Forms.Button()
		Me.Frame2 = New System.Windows.Forms.GroupBox()
		Me.divdatetxt = New System.Windows.Forms.TextBox()
		Me.divsourcetxt = New System.Windows.Forms.TextBox()
		Me._Optdiv_1 = New System.Windows.Forms.RadioButton()
		Me._Optdiv_0 = New System.Windows.Forms.RadioButton()
		Me.Label13 = New System.Windows.Forms.Label()
		Me.Label14 = New System.Windows.Forms.Label()
		Me.cmdspouse = New System.Windows.Forms.Button()
		Me.Command6 = New System.Windows.Forms.Button()
		Me.cmdreorder = New System.Windows.Forms.Button()
		Me.Command4 = New System.Windows.Forms.Button()
		Me.cmddelete = New System.Windows.Forms.Button()
		Me.cmdadd = New System.Windows.Forms.Button()
		Me.Command1 = New System.Windows.Forms.Button()
		Me.childlist = New System.Windows.Forms.ListBox()
		Me.Label6 = New System.Windows.Forms.Label()
		Me.spouselbl = New System.Windows.Forms.Label()
		Me.Label9 = New System.Windows.Forms.Label()
		Me.famlbl = New System.Windows.Forms.Label()
		Me.Label7 = New System.Windows.Forms.Label()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.Optdiv = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
		Me.optmar = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
		Me.MainMenu1.SuspendLayout()
		Me.Frame1.SuspendLayout()
		CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Frame3.SuspendLayout()
		Me.Frame2.SuspendLayout()
		CType(Me.Optdiv, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optmar, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'MainMenu1
		'
		Me.MainMenu1.BackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(170, Byte), Integer))
		Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuhelpfamily, Me.mnuspecchar})
		Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
		Me.MainMenu1.Name = "MainMenu1"
		Me.MainMenu1.Size = New System.Drawing.Size(319, 24)
		Me.MainMenu1.TabIndex = 1
		'
		'mnuhelpfamily
		'
		Me.mnuhelpfamily.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuhelpfamily2, Me.mnuhelpdetach, Me.mnuhelpreorder, Me.mnuhelpadopt, Me.mnuhelpspecial})
		Me.mnuhelpfamily.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.mnuhelpfamily.Name = "mnuhelpfamily"
		Me.mnuhelpfamily.Size = New System.Drawing.Size(45, 20)
		Me.mnuhelpfamily.Text = "&Help"
		'
		'mnuhelpfamily2
		'
		Me.mnuhelpfamily2.Name = "mnuhelpfamily2"
		Me.mnuhelpfamily2.ShortcutKeys = System.Windows.Forms.Keys.F1
		Me.mnuhelpfamily2.Size = New System.Drawing.Size(251, 22)
		Me.mnuhelpfamily2.Text = "Completing the &Family Form"
		'
		'mnuhelpdetach
		'
		Me.mnuhelpdetach.Name = "mnuhelpdetach"
		Me.mnuhelpdetach.ShortcutKeys = System.Windows.Forms.Keys.F2
		Me.mnuhelpdetach.Size = New System.Drawing.Size(251, 22)
		Me.mnuhelpdetach.Text = "Detaching Children"
		'
		'mnuhelpreorder
		'
		Me.mnuhelpreorder.Name = "mnuhelpreorder"
		Me.mnuhelpreorder.ShortcutKeys = System.Windows.Forms.Keys.F3
		Me.mnuhelpreorder.Size = New System.Drawing.Size(251, 22)
		Me.mnuhelpreorder.Text = "Re-Ordering Children"
		'
		'mnuhelpadopt
		'
		Me.mnuhelpadopt.Name = "mnuhelpadopt"
		Me.mnuhelpadopt.ShortcutKeys = System.Windows.Forms.Keys.F4
		Me.mnuhelpadopt.Size = New System.Drawing.Size(251, 22)
		Me.mnuhelpadopt.Text = "Dealing with Adoptions"
		'
		'mnuhelpspecial
		'
		Me.mnuhelpspecial.Name = "mnuhelpspecial"
		Me.mnuhelpspecial.ShortcutKeys = System.Windows.Forms.Keys.F5
		Me.mnuhelpspecial.Size = New System.Drawing.Size(251, 22)
		Me.mnuhelpspecial.Text = "Inserting Special Characters"
		'
		'mnuspecchar
		'
		Me.mnuspecchar.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuspeccharins, Me.mnuspeccharrep})
		Me.mnuspecchar.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.mnuspecchar.Name = "mnuspecchar"
		Me.mnuspecchar.Size = New System.Drawing.Size(124, 20)
		Me.mnuspecchar.Text = "Special &Characters"
		'
		'mnuspeccharins
		'
		Me.mnuspeccharins.Name = "mnuspeccharins"
		Me.mnuspeccharins.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
		Me.mnuspeccharins.Size = New System.Drawing.Size(237, 22)
		Me.mnuspeccharins.Text = "&View Characters"
		'
		'mnuspeccharrep
		'
		Me.mnuspeccharrep.Enabled = False
		Me.mnuspeccharrep.Name = "mnuspeccharrep"
		Me.mnuspeccharrep.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
		Me.mnuspeccharrep.Size = New System.Drawing.Size(237, 22)
		Me.mnuspeccharrep.Text = "&Repeat Last Selection"
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Frame1.Controls.Add(Me.NumericUpDown1)
		Me.Frame1.Controls.Add(Me.marnotetxt)
		Me.Frame1.Controls.Add(Me.Frame3)
		Me.Frame1.Controls.Add(Me.cmdadopt)
		Me.Frame1.Controls.Add(Me.Frame2)
		Me.Frame1.Controls.Add(Me.cmdspouse)
		Me.Frame1.Controls.Add(Me.Command6)
		Me.Frame1.Controls.Add(Me.cmdreorder)
		Me.Frame1.Controls.Add(Me.Command4)
		Me.Frame1.Controls.Add(Me.cmddelete)
		Me.Frame1.Controls.Add(Me.cmdadd)
		Me.Frame1.Controls.Add(Me.Command1)
		Me.Frame1.Controls.Add(Me.childlist)
		Me.Frame1.Controls.Add(Me.Label6)
		Me.Frame1.Controls.Add(Me.spouselbl)
		Me.Frame1.Controls.Add(Me.Label9)
		Me.Frame1.Controls.Add(Me.famlbl)
		Me.Frame1.Controls.Add(Me.Label7)
		Me.Frame1.Controls.Add(Me.Label3)
		Me.Frame1.Controls.Add(Me.Label2)
		Me.Frame1.Controls.Add(Me.Label1)
		Me.Frame1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Frame1.Location = New System.Drawing.Point(-4, 24)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(324, 487)
		Me.Frame1.TabIndex = 0
		Me.Frame1.TabStop = False
		'
		'NumericUpDown1
		'
		Me.NumericUpDown1.BackColor = System.Drawing.Color.White
		Me.NumericUpDown1.Location = New System.Drawing.Point(66, 19)
		Me.NumericUpDown1.Maximum = New Decimal(New Integer() {32000, 0, 0, 0})
		Me.NumericUpDown1.Name = "NumericUpDown1"
		Me.NumericUpDown1.Size = New System.Drawing.Size(61, 20)
		Me.NumericUpDown1.TabIndex = 37
		Me.NumericUpDown1.Value = New Decimal(New Integer() {1, 0, 0, 0})
		'
		'marnotetxt
		'
		Me.marnotetxt.AcceptsReturn = True
		Me.marnotetxt.BackColor = System.Drawing.SystemColors.Window
		Me.marnotetxt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.marnotetxt.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.marnotetxt.ForeColor = System.Drawing.SystemColors.WindowText
		Me.marnotetxt.Location = New System.Drawing.Point(50, 295)
		Me.marnotetxt.MaxLength = 0
		Me.marnotetxt.Multiline = True
		Me.marnotetxt.Name = "marnotetxt"
		Me.marnotetxt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.marnotetxt.Size = New System.Drawing.Size(265, 34)
		Me.marnotetxt.TabIndex = 14
		Me.marnotetxt.Text = "marnotetxt" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
		'
		'Frame3
		'
		Me.Frame3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Frame3.Controls.Add(Me._optmar_0)
		Me.Frame3.Controls.Add(Me._optmar_1)
		Me.Frame3.Controls.Add(Me.mardatetxt)
		Me.Frame3.Controls.Add(Me.marplacetxt)
		Me.Frame3.Controls.Add(Me.marsourcetxt)
		Me.Frame3.Controls.Add(Me.Label4)
		Me.Frame3.Controls.Add(Me.Label5)
		Me.Frame3.Controls.Add(Me.Label11)
		Me.Frame3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame3.Location = New System.Drawing.Point(10, 135)
		Me.Frame3.Name = "Frame3"
		Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame3.Size = New System.Drawing.Size(309, 89)
		Me.Frame3.TabIndex = 30
		Me.Frame3.TabStop = False
		Me.Frame3.Text = "Married?"
		'
		'_optmar_0
		'
		Me._optmar_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me._optmar_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._optmar_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optmar.SetIndex(Me._optmar_0, CType(0, Short))
		Me._optmar_0.Location = New System.Drawing.Point(8, 36)
		Me._optmar_0.Name = "_optmar_0"
		Me._optmar_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optmar_0.Size = New System.Drawing.Size(41, 21)
		Me._optmar_0.TabIndex = 6
		Me._optmar_0.TabStop = True
		Me._optmar_0.Text = "No"
		Me._optmar_0.UseVisualStyleBackColor = False
		'
		'_optmar_1
		'
		Me._optmar_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me._optmar_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._optmar_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optmar.SetIndex(Me._optmar_1, CType(1, Short))
		Me._optmar_1.Location = New System.Drawing.Point(8, 16)
		Me._optmar_1.Name = "_optmar_1"
		Me._optmar_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optmar_1.Size = New System.Drawing.Size(49, 17)
		Me._optmar_1.TabIndex = 5
		Me._optmar_1.TabStop = True
		Me._optmar_1.Text = "Yes"
		Me._optmar_1.UseVisualStyleBackColor = False
		'
		'mardatetxt
		'
		Me.mardatetxt.AcceptsReturn = True
		Me.mardatetxt.BackColor = System.Drawing.SystemColors.Window
		Me.mardatetxt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.mardatetxt.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.mardatetxt.ForeColor = System.Drawing.SystemColors.WindowText
		Me.mardatetxt.Location = New System.Drawing.Point(130, 16)
		Me.mardatetxt.MaxLength = 0
		Me.mardatetxt.Name = "mardatetxt"
		Me.mardatetxt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.mardatetxt.Size = New System.Drawing.Size(170, 20)
		Me.mardatetxt.TabIndex = 7
		Me.mardatetxt.Text = "mardatetxt"
		'
		'marplacetxt
		'
		Me.marplacetxt.AcceptsReturn = True
		Me.marplacetxt.BackColor = System.Drawing.SystemColors.Window
		Me.marplacetxt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.marplacetxt.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.marplacetxt.ForeColor = System.Drawing.SystemColors.WindowText
		Me.marplacetxt.Location = New System.Drawing.Point(130, 40)
		Me.marplacetxt.MaxLength = 0
		Me.marplacetxt.Name = "marplacetxt"
		Me.marplacetxt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.marplacetxt.Size = New System.Drawing.Size(170, 20)
		Me.marplacetxt.TabIndex = 8
		Me.marplacetxt.Text = "marplacetxt"
		'
		'marsourcetxt
		'
		Me.marsourcetxt.AcceptsReturn = True
		Me.marsourcetxt.BackColor = System.Drawing.SystemColors.Window
		Me.marsourcetxt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.marsourcetxt.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.marsourcetxt.ForeColor = System.Drawing.SystemColors.WindowText
		Me.marsourcetxt.Location = New System.Drawing.Point(56, 65)
		Me.marsourcetxt.MaxLength = 0
		Me.marsourcetxt.Name = "marsourcetxt"
		Me.marsourcetxt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.marsourcetxt.Size = New System.Drawing.Size(245, 20)
		Me.marsourcetxt.TabIndex = 9
		Me.marsourcetxt.Text = "marsourcetxt"
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.Color.Transparent
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label4.Location = New System.Drawing.Point(76, 20)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(41, 17)
		Me.Label4.TabIndex = 33
		Me.Label4.Text = "Date"
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.Color.Transparent
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label5.Location = New System.Drawing.Point(76, 40)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(41, 17)
		Me.Label5.TabIndex = 32
		Me.Label5.Text = "Place"
		'
		'Label11
		'
		Me.Label11.BackColor = System.Drawing.Color.Transparent
		Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label11.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label11.Location = New System.Drawing.Point(4, 64)
		Me.Label11.Name = "Label11"
		Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label11.Size = New System.Drawing.Size(47, 17)
		Me.Label11.TabIndex = 31
		Me.Label11.Text = "Source"
		'
		'cmdadopt
		'
		Me.cmdadopt.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.cmdadopt.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdadopt.Enabled = False
		Me.cmdadopt.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.cmdadopt.FlatAppearance.BorderSize = 2
		Me.cmdadopt.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Lime
		Me.cmdadopt.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.cmdadopt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.cmdadopt.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdadopt.Location = New System.Drawing.Point(179, 413)
		Me.cmdadopt.Name = "cmdadopt"
		Me.cmdadopt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdadopt.Size = New System.Drawing.Size(138, 26)
		Me.cmdadopt.TabIndex = 17
		Me.cmdadopt.Text = "Adoption"
		Me.cmdadopt.UseVisualStyleBackColor = False
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Frame2.Controls.Add(Me.divdatetxt)
		Me.Frame2.Controls.Add(Me.divsourcetxt)
		Me.Frame2.Controls.Add(Me._Optdiv_1)
		Me.Frame2.Controls.Add(Me._Optdiv_0)
		Me.Frame2.Controls.Add(Me.Label13)
		Me.Frame2.Controls.Add(Me.Label14)
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(10, 226)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(308, 62)
		Me.Frame2.TabIndex = 29
		Me.Frame2.TabStop = False
		Me.Frame2.Text = "Ended in Divorce?"
		'
		'divdatetxt
		'
		Me.divdatetxt.AcceptsReturn = True
		Me.divdatetxt.BackColor = System.Drawing.SystemColors.Window
		Me.divdatetxt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.divdatetxt.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.divdatetxt.ForeColor = System.Drawing.SystemColors.WindowText
		Me.divdatetxt.Location = New System.Drawing.Point(130, 16)
		Me.divdatetxt.MaxLength = 0
		Me.divdatetxt.Name = "divdatetxt"
		Me.divdatetxt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.divdatetxt.Size = New System.Drawing.Size(170, 20)
		Me.divdatetxt.TabIndex = 12
		Me.divdatetxt.Text = "divdatetxt"
		'
		'divsourcetxt
		'
		Me.divsourcetxt.AcceptsReturn = True
		Me.divsourcetxt.BackColor = System.Drawing.SystemColors.Window
		Me.divsourcetxt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.divsourcetxt.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.divsourcetxt.ForeColor = System.Drawing.SystemColors.WindowText
		Me.divsourcetxt.Location = New System.Drawing.Point(130, 36)
		Me.divsourcetxt.MaxLength = 0
		Me.divsourcetxt.Name = "divsourcetxt"
		Me.divsourcetxt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.divsourcetxt.Size = New System.Drawing.Size(170, 20)
		Me.divsourcetxt.TabIndex = 13
		Me.divsourcetxt.Text = "divsourcetxt"
		'
		'_Optdiv_1
		'
		Me._Optdiv_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me._Optdiv_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Optdiv_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Optdiv.SetIndex(Me._Optdiv_1, CType(1, Short))
		Me._Optdiv_1.Location = New System.Drawing.Point(8, 16)
		Me._Optdiv_1.Name = "_Optdiv_1"
		Me._Optdiv_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Optdiv_1.Size = New System.Drawing.Size(44, 17)
		Me._Optdiv_1.TabIndex = 10
		Me._Optdiv_1.TabStop = True
		Me._Optdiv_1.Text = "Yes"
		Me._Optdiv_1.UseVisualStyleBackColor = False
		'
		'_Optdiv_0
		'
		Me._Optdiv_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me._Optdiv_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._Optdiv_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Optdiv.SetIndex(Me._Optdiv_0, CType(0, Short))
		Me._Optdiv_0.Location = New System.Drawing.Point(8, 35)
		Me._Optdiv_0.Name = "_Optdiv_0"
		Me._Optdiv_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Optdiv_0.Size = New System.Drawing.Size(44, 17)
		Me._Optdiv_0.TabIndex = 11
		Me._Optdiv_0.TabStop = True
		Me._Optdiv_0.Text = "No"
		Me._Optdiv_0.UseVisualStyleBackColor = False
		'
		'Label13
		'
		Me.Label13.BackColor = System.Drawing.Color.Transparent
		Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label13.Location = New System.Drawing.Point(76, 18)
		Me.Label13.Name = "Label13"
		Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label13.Size = New System.Drawing.Size(42, 14)
		Me.Label13.TabIndex = 35
		Me.Label13.Text = "Date"
		'
		'Label14
		'
		Me.Label14.BackColor = System.Drawing.Color.Transparent
		Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label14.Location = New System.Drawing.Point(76, 36)
		Me.Label14.Name = "Label14"
		Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label14.Size = New System.Drawing.Size(44, 15)
		Me.Label14.TabIndex = 34
		Me.Label14.Text = "Source"
		'
		'cmdspouse
		'
		Me.cmdspouse.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.cmdspouse.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdspouse.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.cmdspouse.FlatAppearance.BorderSize = 2
		Me.cmdspouse.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Lime
		Me.cmdspouse.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.cmdspouse.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.cmdspouse.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdspouse.Location = New System.Drawing.Point(237, 101)
		Me.cmdspouse.Name = "cmdspouse"
		Me.cmdspouse.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdspouse.Size = New System.Drawing.Size(80, 32)
		Me.cmdspouse.TabIndex = 4
		Me.cmdspouse.Text = "Add/Select"
		Me.cmdspouse.UseVisualStyleBackColor = False
		'
		'Command6
		'
		Me.Command6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Command6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command6.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.Command6.FlatAppearance.BorderSize = 2
		Me.Command6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Lime
		Me.Command6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.Command6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Command6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command6.Location = New System.Drawing.Point(237, 58)
		Me.Command6.Name = "Command6"
		Me.Command6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command6.Size = New System.Drawing.Size(79, 32)
		Me.Command6.TabIndex = 2
		Me.Command6.Text = "Add/Select"
		Me.Command6.UseVisualStyleBackColor = False
		'
		'cmdreorder
		'
		Me.cmdreorder.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.cmdreorder.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdreorder.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.cmdreorder.FlatAppearance.BorderSize = 2
		Me.cmdreorder.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Lime
		Me.cmdreorder.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.cmdreorder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.cmdreorder.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdreorder.Location = New System.Drawing.Point(179, 447)
		Me.cmdreorder.Name = "cmdreorder"
		Me.cmdreorder.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdreorder.Size = New System.Drawing.Size(138, 26)
		Me.cmdreorder.TabIndex = 19
		Me.cmdreorder.Text = "Re-order Children"
		Me.cmdreorder.UseVisualStyleBackColor = False
		'
		'Command4
		'
		Me.Command4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Command4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Lime
		Me.Command4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.Command4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Command4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command4.Location = New System.Drawing.Point(156, 20)
		Me.Command4.Name = "Command4"
		Me.Command4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command4.Size = New System.Drawing.Size(57, 25)
		Me.Command4.TabIndex = 20
		Me.Command4.Text = "Cancel"
		Me.Command4.UseVisualStyleBackColor = False
		'
		'cmddelete
		'
		Me.cmddelete.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.cmddelete.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmddelete.Enabled = False
		Me.cmddelete.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.cmddelete.FlatAppearance.BorderSize = 2
		Me.cmddelete.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Lime
		Me.cmddelete.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.cmddelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.cmddelete.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmddelete.Location = New System.Drawing.Point(10, 446)
		Me.cmddelete.Name = "cmddelete"
		Me.cmddelete.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmddelete.Size = New System.Drawing.Size(138, 26)
		Me.cmddelete.TabIndex = 18
		Me.cmddelete.Text = "Detach Child"
		Me.cmddelete.UseVisualStyleBackColor = False
		'
		'cmdadd
		'
		Me.cmdadd.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.cmdadd.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdadd.Enabled = False
		Me.cmdadd.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.cmdadd.FlatAppearance.BorderSize = 2
		Me.cmdadd.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Lime
		Me.cmdadd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.cmdadd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.cmdadd.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdadd.Location = New System.Drawing.Point(10, 413)
		Me.cmdadd.Name = "cmdadd"
		Me.cmdadd.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdadd.Size = New System.Drawing.Size(138, 26)
		Me.cmdadd.TabIndex = 16
		Me.cmdadd.Text = "Add Child"
		Me.cmdadd.UseVisualStyleBackColor = False
		'
		'Command1
		'
		Me.Command1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Lime
		Me.Command1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.Command1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command1.Location = New System.Drawing.Point(237, 20)
		Me.Command1.Name = "Command1"
		Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command1.Size = New System.Drawing.Size(79, 32)
		Me.Command1.TabIndex = 21
		Me.Command1.Text = "O.K."
		Me.Command1.UseVisualStyleBackColor = False
		'
		'childlist
		'
		Me.childlist.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.childlist.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.childlist.Cursor = System.Windows.Forms.Cursors.Default
		Me.childlist.ForeColor = System.Drawing.SystemColors.WindowText
		Me.childlist.Location = New System.Drawing.Point(10, 339)
		Me.childlist.Name = "childlist"
		Me.childlist.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.childlist.Size = New System.Drawing.Size(307, 67)
		Me.childlist.TabIndex = 15
		'
		'Label6
		'
		Me.Label6.BackColor = System.Drawing.Color.Transparent
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label6.Location = New System.Drawing.Point(10, 293)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(66, 26)
		Me.Label6.TabIndex = 36
		Me.Label6.Text = "Notes"
		'
		'spouselbl
		'
		Me.spouselbl.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.spouselbl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.spouselbl.Cursor = System.Windows.Forms.Cursors.Default
		Me.spouselbl.ForeColor = System.Drawing.SystemColors.WindowText
		Me.spouselbl.Location = New System.Drawing.Point(8, 100)
		Me.spouselbl.Name = "spouselbl"
		Me.spouselbl.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.spouselbl.Size = New System.Drawing.Size(229, 32)
		Me.spouselbl.TabIndex = 3
		Me.spouselbl.Text = "click button to add mother/wife"
		'
		'Label9
		'
		Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label9.Location = New System.Drawing.Point(8, 58)
		Me.Label9.Name = "Label9"
		Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label9.Size = New System.Drawing.Size(229, 32)
		Me.Label9.TabIndex = 1
		Me.Label9.Text = "click button to add father/husband"
		'
		'famlbl
		'
		Me.famlbl.BackColor = System.Drawing.Color.Transparent
		Me.famlbl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.famlbl.Cursor = System.Windows.Forms.Cursors.Default
		Me.famlbl.ForeColor = System.Drawing.SystemColors.WindowText
		Me.famlbl.Location = New System.Drawing.Point(72, 20)
		Me.famlbl.Name = "famlbl"
		Me.famlbl.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.famlbl.Size = New System.Drawing.Size(35, 18)
		Me.famlbl.TabIndex = 24
		Me.famlbl.Text = "famlbl"
		Me.famlbl.Visible = False
		'
		'Label7
		'
		Me.Label7.BackColor = System.Drawing.Color.Transparent
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label7.Location = New System.Drawing.Point(10, 325)
		Me.Label7.Name = "Label7"
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label7.Size = New System.Drawing.Size(58, 34)
		Me.Label7.TabIndex = 28
		Me.Label7.Text = "Children"
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.Color.Transparent
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label3.Location = New System.Drawing.Point(8, 89)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(162, 18)
		Me.Label3.TabIndex = 27
		Me.Label3.Text = "Wife/Female Partner"
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label2.Location = New System.Drawing.Point(8, 46)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(173, 16)
		Me.Label2.TabIndex = 26
		Me.Label2.Text = "Husband / Male Partner"
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label1.Location = New System.Drawing.Point(8, 20)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(112, 18)
		Me.Label1.TabIndex = 25
		Me.Label1.Text = "Family No."
		'
		'Form4
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.ClientSize = New System.Drawing.Size(319, 510)
		Me.ControlBox = False
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.MainMenu1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.ForeColor = System.Drawing.SystemColors.WindowText
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(4, 48)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "Form4"
		Me.Opacity = 0.98R
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Family Group Form"
		Me.MainMenu1.ResumeLayout(False)
		Me.MainMenu1.PerformLayout()
		Me.Frame1.ResumeLayout(False)
		Me.Frame1.PerformLayout()
		CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Frame3.ResumeLayout(False)
		Me.Frame3.PerformLayout()
		Me.Frame2.ResumeLayout(False)
		Me.Frame2.PerformLayout()
		CType(Me.Optdiv, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.optmar, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
#End Region 
End Class
