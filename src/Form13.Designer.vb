<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form13
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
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
	Public WithEvents mnuhelpphoto As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuhelp As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuclose As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
  Public WithEvents _cmdshow_2 As System.Windows.Forms.Button
  Public WithEvents _txtcaption_2 As System.Windows.Forms.TextBox
  Public WithEvents _cmdadd_2 As System.Windows.Forms.Button
  Public WithEvents _Image1_2 As System.Windows.Forms.PictureBox
  Public WithEvents _frame_2 As System.Windows.Forms.GroupBox
  Public WithEvents _cmdshow_1 As System.Windows.Forms.Button
  Public WithEvents _cmdadd_1 As System.Windows.Forms.Button
  Public WithEvents _txtcaption_1 As System.Windows.Forms.TextBox
  Public WithEvents _Image1_1 As System.Windows.Forms.PictureBox
  Public WithEvents _frame_1 As System.Windows.Forms.GroupBox
    Public comdialpicOpen As System.Windows.Forms.OpenFileDialog
  Public WithEvents _cmdshow_0 As System.Windows.Forms.Button
  Public WithEvents _txtcaption_0 As System.Windows.Forms.TextBox
  Public WithEvents _cmdadd_0 As System.Windows.Forms.Button
  Public WithEvents _Image1_0 As System.Windows.Forms.PictureBox
  Public WithEvents _frame_0 As System.Windows.Forms.GroupBox
Public WithEvents Image1 As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
Public WithEvents cmdadd As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
Public WithEvents cmdshow As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
Public WithEvents frame As Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray
Public WithEvents txtcaption As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form13))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.mnuhelp = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuhelpphoto = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuclose = New System.Windows.Forms.ToolStripMenuItem
        Me._frame_2 = New System.Windows.Forms.GroupBox
        Me._cmdshow_2 = New System.Windows.Forms.Button
        Me._txtcaption_2 = New System.Windows.Forms.TextBox
        Me._cmdadd_2 = New System.Windows.Forms.Button
        Me._Image1_2 = New System.Windows.Forms.PictureBox
        Me._frame_1 = New System.Windows.Forms.GroupBox
        Me._cmdshow_1 = New System.Windows.Forms.Button
        Me._cmdadd_1 = New System.Windows.Forms.Button
        Me._txtcaption_1 = New System.Windows.Forms.TextBox
        Me._Image1_1 = New System.Windows.Forms.PictureBox
        Me._frame_0 = New System.Windows.Forms.GroupBox
        Me._cmdshow_0 = New System.Windows.Forms.Button
        Me._txtcaption_0 = New System.Windows.Forms.TextBox
        Me._cmdadd_0 = New System.Windows.Forms.Button
        Me._Image1_0 = New System.Windows.Forms.PictureBox
        Me.comdialpicOpen = New System.Windows.Forms.OpenFileDialog
        Me.Image1 = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
        Me.cmdadd = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me.cmdshow = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me.frame = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
        Me.txtcaption = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.btnprint = New System.Windows.Forms.Button
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.Button1 = New System.Windows.Forms.Button
        Me.MainMenu1.SuspendLayout()
        Me._frame_2.SuspendLayout()
        CType(Me._Image1_2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._frame_1.SuspendLayout()
        CType(Me._Image1_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._frame_0.SuspendLayout()
        CType(Me._Image1_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdadd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdshow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.frame, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtcaption, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuhelp, Me.mnuclose})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(680, 24)
        Me.MainMenu1.TabIndex = 12
        '
        'mnuhelp
        '
        Me.mnuhelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuhelpphoto})
        Me.mnuhelp.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuhelp.Name = "mnuhelp"
        Me.mnuhelp.Size = New System.Drawing.Size(45, 20)
        Me.mnuhelp.Text = "&Help"
        '
        'mnuhelpphoto
        '
        Me.mnuhelpphoto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuhelpphoto.Name = "mnuhelpphoto"
        Me.mnuhelpphoto.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.mnuhelpphoto.Size = New System.Drawing.Size(223, 22)
        Me.mnuhelpphoto.Text = "Using the Photo Facility"
        '
        'mnuclose
        '
        Me.mnuclose.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuclose.Name = "mnuclose"
        Me.mnuclose.Size = New System.Drawing.Size(52, 20)
        Me.mnuclose.Text = "&Close"
        '
        '_frame_2
        '
        Me._frame_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frame_2.Controls.Add(Me._cmdshow_2)
        Me._frame_2.Controls.Add(Me._txtcaption_2)
        Me._frame_2.Controls.Add(Me._cmdadd_2)
        Me._frame_2.Controls.Add(Me._Image1_2)
        Me._frame_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frame.SetIndex(Me._frame_2, CType(2, Short))
        Me._frame_2.Location = New System.Drawing.Point(453, 25)
        Me._frame_2.Name = "_frame_2"
        Me._frame_2.Padding = New System.Windows.Forms.Padding(0)
        Me._frame_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._frame_2.Size = New System.Drawing.Size(228, 306)
        Me._frame_2.TabIndex = 11
        Me._frame_2.TabStop = False
        Me._frame_2.Text = "Photo 3"
        '
        '_cmdshow_2
        '
        Me._cmdshow_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._cmdshow_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdshow_2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._cmdshow_2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._cmdshow_2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._cmdshow_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdshow_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdshow.SetIndex(Me._cmdshow_2, CType(2, Short))
        Me._cmdshow_2.Location = New System.Drawing.Point(16, 260)
        Me._cmdshow_2.Name = "_cmdshow_2"
        Me._cmdshow_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdshow_2.Size = New System.Drawing.Size(188, 35)
        Me._cmdshow_2.TabIndex = 9
        Me._cmdshow_2.Text = "Show Full Size / Print Preview"
        Me._cmdshow_2.UseVisualStyleBackColor = False
        '
        '_txtcaption_2
        '
        Me._txtcaption_2.AcceptsReturn = True
        Me._txtcaption_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtcaption_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtcaption_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtcaption.SetIndex(Me._txtcaption_2, CType(2, Short))
        Me._txtcaption_2.Location = New System.Drawing.Point(16, 229)
        Me._txtcaption_2.MaxLength = 0
        Me._txtcaption_2.Name = "_txtcaption_2"
        Me._txtcaption_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtcaption_2.Size = New System.Drawing.Size(188, 20)
        Me._txtcaption_2.TabIndex = 8
        Me._txtcaption_2.Text = "Type Caption here"
        '
        '_cmdadd_2
        '
        Me._cmdadd_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._cmdadd_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdadd_2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._cmdadd_2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._cmdadd_2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._cmdadd_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdadd_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdadd.SetIndex(Me._cmdadd_2, CType(2, Short))
        Me._cmdadd_2.Location = New System.Drawing.Point(16, 24)
        Me._cmdadd_2.Name = "_cmdadd_2"
        Me._cmdadd_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdadd_2.Size = New System.Drawing.Size(188, 35)
        Me._cmdadd_2.TabIndex = 7
        Me._cmdadd_2.Text = "Add Photo"
        Me._cmdadd_2.UseVisualStyleBackColor = False
        '
        '_Image1_2
        '
        Me._Image1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.SetIndex(Me._Image1_2, CType(2, Short))
        Me._Image1_2.Location = New System.Drawing.Point(16, 68)
        Me._Image1_2.Name = "_Image1_2"
        Me._Image1_2.Size = New System.Drawing.Size(188, 151)
        Me._Image1_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me._Image1_2.TabIndex = 10
        Me._Image1_2.TabStop = False
        '
        '_frame_1
        '
        Me._frame_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frame_1.Controls.Add(Me._cmdshow_1)
        Me._frame_1.Controls.Add(Me._cmdadd_1)
        Me._frame_1.Controls.Add(Me._txtcaption_1)
        Me._frame_1.Controls.Add(Me._Image1_1)
        Me._frame_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frame.SetIndex(Me._frame_1, CType(1, Short))
        Me._frame_1.Location = New System.Drawing.Point(227, 25)
        Me._frame_1.Name = "_frame_1"
        Me._frame_1.Padding = New System.Windows.Forms.Padding(0)
        Me._frame_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._frame_1.Size = New System.Drawing.Size(228, 306)
        Me._frame_1.TabIndex = 10
        Me._frame_1.TabStop = False
        Me._frame_1.Text = "Photo 2"
        '
        '_cmdshow_1
        '
        Me._cmdshow_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._cmdshow_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdshow_1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._cmdshow_1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._cmdshow_1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._cmdshow_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdshow_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdshow.SetIndex(Me._cmdshow_1, CType(1, Short))
        Me._cmdshow_1.Location = New System.Drawing.Point(16, 260)
        Me._cmdshow_1.Name = "_cmdshow_1"
        Me._cmdshow_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdshow_1.Size = New System.Drawing.Size(188, 35)
        Me._cmdshow_1.TabIndex = 6
        Me._cmdshow_1.Text = "Show Full Size / Print Preview"
        Me._cmdshow_1.UseVisualStyleBackColor = False
        '
        '_cmdadd_1
        '
        Me._cmdadd_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._cmdadd_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdadd_1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._cmdadd_1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._cmdadd_1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._cmdadd_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdadd_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdadd.SetIndex(Me._cmdadd_1, CType(1, Short))
        Me._cmdadd_1.Location = New System.Drawing.Point(16, 24)
        Me._cmdadd_1.Name = "_cmdadd_1"
        Me._cmdadd_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdadd_1.Size = New System.Drawing.Size(188, 35)
        Me._cmdadd_1.TabIndex = 4
        Me._cmdadd_1.Text = "Add Photo"
        Me._cmdadd_1.UseVisualStyleBackColor = False
        '
        '_txtcaption_1
        '
        Me._txtcaption_1.AcceptsReturn = True
        Me._txtcaption_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtcaption_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtcaption_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtcaption.SetIndex(Me._txtcaption_1, CType(1, Short))
        Me._txtcaption_1.Location = New System.Drawing.Point(16, 229)
        Me._txtcaption_1.MaxLength = 0
        Me._txtcaption_1.Name = "_txtcaption_1"
        Me._txtcaption_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtcaption_1.Size = New System.Drawing.Size(188, 20)
        Me._txtcaption_1.TabIndex = 5
        Me._txtcaption_1.Text = "Type Caption here"
        '
        '_Image1_1
        '
        Me._Image1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.SetIndex(Me._Image1_1, CType(1, Short))
        Me._Image1_1.Location = New System.Drawing.Point(16, 70)
        Me._Image1_1.Name = "_Image1_1"
        Me._Image1_1.Size = New System.Drawing.Size(188, 150)
        Me._Image1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me._Image1_1.TabIndex = 7
        Me._Image1_1.TabStop = False
        '
        '_frame_0
        '
        Me._frame_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frame_0.Controls.Add(Me._cmdshow_0)
        Me._frame_0.Controls.Add(Me._txtcaption_0)
        Me._frame_0.Controls.Add(Me._cmdadd_0)
        Me._frame_0.Controls.Add(Me._Image1_0)
        Me._frame_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frame.SetIndex(Me._frame_0, CType(0, Short))
        Me._frame_0.Location = New System.Drawing.Point(1, 25)
        Me._frame_0.Name = "_frame_0"
        Me._frame_0.Padding = New System.Windows.Forms.Padding(0)
        Me._frame_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._frame_0.Size = New System.Drawing.Size(228, 306)
        Me._frame_0.TabIndex = 0
        Me._frame_0.TabStop = False
        Me._frame_0.Text = "Photo 1"
        '
        '_cmdshow_0
        '
        Me._cmdshow_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._cmdshow_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdshow_0.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._cmdshow_0.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._cmdshow_0.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._cmdshow_0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdshow_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdshow.SetIndex(Me._cmdshow_0, CType(0, Short))
        Me._cmdshow_0.Location = New System.Drawing.Point(15, 260)
        Me._cmdshow_0.Name = "_cmdshow_0"
        Me._cmdshow_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdshow_0.Size = New System.Drawing.Size(188, 35)
        Me._cmdshow_0.TabIndex = 3
        Me._cmdshow_0.Text = "Show Full Size / Print Preview"
        Me._cmdshow_0.UseVisualStyleBackColor = False
        '
        '_txtcaption_0
        '
        Me._txtcaption_0.AcceptsReturn = True
        Me._txtcaption_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtcaption_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtcaption_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtcaption.SetIndex(Me._txtcaption_0, CType(0, Short))
        Me._txtcaption_0.Location = New System.Drawing.Point(16, 229)
        Me._txtcaption_0.MaxLength = 0
        Me._txtcaption_0.Name = "_txtcaption_0"
        Me._txtcaption_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtcaption_0.Size = New System.Drawing.Size(188, 20)
        Me._txtcaption_0.TabIndex = 2
        Me._txtcaption_0.Text = "Type Caption here"
        '
        '_cmdadd_0
        '
        Me._cmdadd_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._cmdadd_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdadd_0.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._cmdadd_0.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._cmdadd_0.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._cmdadd_0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdadd_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdadd.SetIndex(Me._cmdadd_0, CType(0, Short))
        Me._cmdadd_0.Location = New System.Drawing.Point(15, 24)
        Me._cmdadd_0.Name = "_cmdadd_0"
        Me._cmdadd_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdadd_0.Size = New System.Drawing.Size(188, 35)
        Me._cmdadd_0.TabIndex = 1
        Me._cmdadd_0.Text = "Add Photo"
        Me._cmdadd_0.UseVisualStyleBackColor = False
        '
        '_Image1_0
        '
        Me._Image1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.SetIndex(Me._Image1_0, CType(0, Short))
        Me._Image1_0.Location = New System.Drawing.Point(15, 71)
        Me._Image1_0.Name = "_Image1_0"
        Me._Image1_0.Size = New System.Drawing.Size(188, 148)
        Me._Image1_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me._Image1_0.TabIndex = 4
        Me._Image1_0.TabStop = False
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'PrintDocument1
        '
        '
        'btnprint
        '
        Me.btnprint.Location = New System.Drawing.Point(264, 4)
        Me.btnprint.Name = "btnprint"
        Me.btnprint.Size = New System.Drawing.Size(10, 21)
        Me.btnprint.TabIndex = 13
        Me.btnprint.Text = "print"
        Me.btnprint.UseVisualStyleBackColor = True
        Me.btnprint.Visible = False
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'Button1
        '
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.Blue
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(561, 2)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(90, 21)
        Me.Button1.TabIndex = 14
        Me.Button1.Text = "OK"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Form13
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(680, 331)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnprint)
        Me.Controls.Add(Me._frame_2)
        Me.Controls.Add(Me._frame_1)
        Me.Controls.Add(Me._frame_0)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(10, 63)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form13"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "Photo Information for Individual No."
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me._frame_2.ResumeLayout(False)
        Me._frame_2.PerformLayout()
        CType(Me._Image1_2, System.ComponentModel.ISupportInitialize).EndInit()
        Me._frame_1.ResumeLayout(False)
        Me._frame_1.PerformLayout()
        CType(Me._Image1_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me._frame_0.ResumeLayout(False)
        Me._frame_0.PerformLayout()
        CType(Me._Image1_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdadd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdshow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.frame, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtcaption, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents btnprint As System.Windows.Forms.Button
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents Button1 As System.Windows.Forms.Button
#End Region 
End Class
