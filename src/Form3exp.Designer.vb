<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form3exp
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
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
	Public WithEvents Option1 As System.Windows.Forms.RadioButton
	Public WithEvents Option2 As System.Windows.Forms.RadioButton
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Text1 As System.Windows.Forms.TextBox
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Text2 As System.Windows.Forms.TextBox
	Public WithEvents cmdsurrep As System.Windows.Forms.Button
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Text8 As System.Windows.Forms.TextBox
	Public WithEvents _Label11_1 As System.Windows.Forms.Label
	Public WithEvents Text14 As System.Windows.Forms.TextBox
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Text10 As System.Windows.Forms.TextBox
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Text3 As System.Windows.Forms.TextBox
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Text4 As System.Windows.Forms.TextBox
	Public WithEvents cmdbplrep As System.Windows.Forms.Button
	Public WithEvents Label9 As System.Windows.Forms.Label
	Public WithEvents Text15 As System.Windows.Forms.TextBox
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents Text5 As System.Windows.Forms.TextBox
	Public WithEvents Label12 As System.Windows.Forms.Label
	Public WithEvents Text6 As System.Windows.Forms.TextBox
	Public WithEvents cmddplrep As System.Windows.Forms.Button
	Public WithEvents Label13 As System.Windows.Forms.Label
	Public WithEvents Text16 As System.Windows.Forms.TextBox
	Public WithEvents Label14 As System.Windows.Forms.Label
	Public WithEvents Text12 As System.Windows.Forms.TextBox
	Public WithEvents cmdplarep As System.Windows.Forms.Button
	Public WithEvents Label15 As System.Windows.Forms.Label
	Public WithEvents Text11 As System.Windows.Forms.TextBox
	Public WithEvents cmdaddrep As System.Windows.Forms.Button
	Public WithEvents Label16 As System.Windows.Forms.Label
	Public WithEvents Text13 As System.Windows.Forms.TextBox
	Public WithEvents cmdphorep As System.Windows.Forms.Button
	Public WithEvents Label17 As System.Windows.Forms.Label
	Public WithEvents Text17 As System.Windows.Forms.TextBox
	Public WithEvents Label18 As System.Windows.Forms.Label
	Public WithEvents Text7 As System.Windows.Forms.TextBox
	Public WithEvents Label19 As System.Windows.Forms.Label
	Public WithEvents Text9 As System.Windows.Forms.TextBox
	Public WithEvents Label22 As System.Windows.Forms.Label
	Public WithEvents Label23 As System.Windows.Forms.Label
	Public WithEvents Label26 As System.Windows.Forms.Label
	Public WithEvents fatherlbl As System.Windows.Forms.Label
	Public WithEvents cmdfather As System.Windows.Forms.Button
	Public WithEvents Label28 As System.Windows.Forms.Label
	Public WithEvents motherlbl As System.Windows.Forms.Label
	Public WithEvents cmdmother As System.Windows.Forms.Button
	Public WithEvents Label30 As System.Windows.Forms.Label
	Public WithEvents cmdaddparents As System.Windows.Forms.Button
	Public WithEvents siblist As System.Windows.Forms.ListBox
	Public WithEvents cmdsib As System.Windows.Forms.Button
	Public WithEvents cmdaddsib As System.Windows.Forms.Button
	Public WithEvents Label24 As System.Windows.Forms.Label
	Public WithEvents Label25 As System.Windows.Forms.Label
	Public WithEvents Label27 As System.Windows.Forms.Label
	Public WithEvents adopfatherlbl As System.Windows.Forms.Label
	Public WithEvents cmdadopfather As System.Windows.Forms.Button
	Public WithEvents Label29 As System.Windows.Forms.Label
	Public WithEvents adopmotherlbl As System.Windows.Forms.Label
	Public WithEvents cmdadopmother As System.Windows.Forms.Button
	Public WithEvents cmdaddadoptparents As System.Windows.Forms.Button
	Public WithEvents cmdconvert As System.Windows.Forms.Button
	Public WithEvents Label31 As System.Windows.Forms.Label
	Public WithEvents List1 As System.Windows.Forms.ListBox
	Public WithEvents Command7 As System.Windows.Forms.Button
	Public WithEvents Label32 As System.Windows.Forms.Label
	Public WithEvents famlbl As System.Windows.Forms.Label
	Public WithEvents Label33 As System.Windows.Forms.Label
	Public WithEvents spouselbl As System.Windows.Forms.Label
	Public WithEvents cmdspouse As System.Windows.Forms.Button
	Public WithEvents Command3 As System.Windows.Forms.Button
	Public WithEvents Command6 As System.Windows.Forms.Button
	Public WithEvents Command10 As System.Windows.Forms.Button
	Public WithEvents cmdphotos As System.Windows.Forms.Button
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents _Optmar_0 As System.Windows.Forms.RadioButton
	Public WithEvents _Optmar_1 As System.Windows.Forms.RadioButton
	Public WithEvents Label34 As System.Windows.Forms.Label
	Public WithEvents mardatetxt As System.Windows.Forms.TextBox
	Public WithEvents Label35 As System.Windows.Forms.Label
	Public WithEvents marplacetxt As System.Windows.Forms.TextBox
	Public WithEvents Label36 As System.Windows.Forms.Label
	Public WithEvents marsourcetxt As System.Windows.Forms.TextBox
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents _Optdiv_0 As System.Windows.Forms.RadioButton
	Public WithEvents _Optdiv_1 As System.Windows.Forms.RadioButton
	Public WithEvents Label37 As System.Windows.Forms.Label
	Public WithEvents divdatetxt As System.Windows.Forms.TextBox
	Public WithEvents Label38 As System.Windows.Forms.Label
	Public WithEvents divsourcetxt As System.Windows.Forms.TextBox
	Public WithEvents Label39 As System.Windows.Forms.Label
	Public WithEvents marnotetxt As System.Windows.Forms.TextBox
	Public WithEvents Label40 As System.Windows.Forms.Label
	Public WithEvents childlist As System.Windows.Forms.ListBox
	Public WithEvents cmdchild As System.Windows.Forms.Button
	Public WithEvents cmdadd As System.Windows.Forms.Button
	Public WithEvents cmddelete As System.Windows.Forms.Button
	Public WithEvents cmdreorder As System.Windows.Forms.Button
	Public WithEvents cmdadopt As System.Windows.Forms.Button
	Public WithEvents Frame5 As System.Windows.Forms.GroupBox
	Public WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
	Public WithEvents cmdok As System.Windows.Forms.Button
	Public WithEvents cmdcancel As System.Windows.Forms.Button
	Public WithEvents Label11 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Optmar As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	Public WithEvents Optdiv As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container
Me.Label1 = New System.Windows.Forms.Label
Me.Label2 = New System.Windows.Forms.Label
Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown
Me.Option1 = New System.Windows.Forms.RadioButton
Me.Option2 = New System.Windows.Forms.RadioButton
Me.Label3 = New System.Windows.Forms.Label
Me.Text1 = New System.Windows.Forms.TextBox
Me.Label4 = New System.Windows.Forms.Label
Me.Text2 = New System.Windows.Forms.TextBox
Me.cmdsurrep = New System.Windows.Forms.Button
Me.Label5 = New System.Windows.Forms.Label
Me.Text8 = New System.Windows.Forms.TextBox
Me._Label11_1 = New System.Windows.Forms.Label
Me.Text14 = New System.Windows.Forms.TextBox
Me.Label6 = New System.Windows.Forms.Label
Me.Text10 = New System.Windows.Forms.TextBox
Me.Label7 = New System.Windows.Forms.Label
Me.Text3 = New System.Windows.Forms.TextBox
Me.Label8 = New System.Windows.Forms.Label
Me.Text4 = New System.Windows.Forms.TextBox
Me.cmdbplrep = New System.Windows.Forms.Button
Me.Label9 = New System.Windows.Forms.Label
Me.Text15 = New System.Windows.Forms.TextBox
Me.Label10 = New System.Windows.Forms.Label
Me.Text5 = New System.Windows.Forms.TextBox
Me.Label12 = New System.Windows.Forms.Label
Me.Text6 = New System.Windows.Forms.TextBox
Me.cmddplrep = New System.Windows.Forms.Button
Me.Label13 = New System.Windows.Forms.Label
Me.Text16 = New System.Windows.Forms.TextBox
Me.Label14 = New System.Windows.Forms.Label
Me.Text12 = New System.Windows.Forms.TextBox
Me.cmdplarep = New System.Windows.Forms.Button
Me.Label15 = New System.Windows.Forms.Label
Me.Text11 = New System.Windows.Forms.TextBox
Me.cmdaddrep = New System.Windows.Forms.Button
Me.Label16 = New System.Windows.Forms.Label
Me.Text13 = New System.Windows.Forms.TextBox
Me.cmdphorep = New System.Windows.Forms.Button
Me.Label17 = New System.Windows.Forms.Label
Me.Text17 = New System.Windows.Forms.TextBox
Me.Label18 = New System.Windows.Forms.Label
Me.Text7 = New System.Windows.Forms.TextBox
Me.Label19 = New System.Windows.Forms.Label
Me.Text9 = New System.Windows.Forms.TextBox
Me.Label22 = New System.Windows.Forms.Label
Me.Label23 = New System.Windows.Forms.Label
Me.Label26 = New System.Windows.Forms.Label
Me.fatherlbl = New System.Windows.Forms.Label
Me.cmdfather = New System.Windows.Forms.Button
Me.Label28 = New System.Windows.Forms.Label
Me.motherlbl = New System.Windows.Forms.Label
Me.cmdmother = New System.Windows.Forms.Button
Me.Label30 = New System.Windows.Forms.Label
Me.cmdaddparents = New System.Windows.Forms.Button
Me.siblist = New System.Windows.Forms.ListBox
Me.cmdsib = New System.Windows.Forms.Button
Me.cmdaddsib = New System.Windows.Forms.Button
Me.Label24 = New System.Windows.Forms.Label
Me.Label25 = New System.Windows.Forms.Label
Me.Label27 = New System.Windows.Forms.Label
Me.adopfatherlbl = New System.Windows.Forms.Label
Me.cmdadopfather = New System.Windows.Forms.Button
Me.Label29 = New System.Windows.Forms.Label
Me.adopmotherlbl = New System.Windows.Forms.Label
Me.cmdadopmother = New System.Windows.Forms.Button
Me.cmdaddadoptparents = New System.Windows.Forms.Button
Me.cmdconvert = New System.Windows.Forms.Button
Me.Label31 = New System.Windows.Forms.Label
Me.List1 = New System.Windows.Forms.ListBox
Me.Command7 = New System.Windows.Forms.Button
Me.Label32 = New System.Windows.Forms.Label
Me.famlbl = New System.Windows.Forms.Label
Me.Label33 = New System.Windows.Forms.Label
Me.spouselbl = New System.Windows.Forms.Label
Me.cmdspouse = New System.Windows.Forms.Button
Me.Command3 = New System.Windows.Forms.Button
Me.Command6 = New System.Windows.Forms.Button
Me.Command10 = New System.Windows.Forms.Button
Me.cmdphotos = New System.Windows.Forms.Button
Me.Frame1 = New System.Windows.Forms.GroupBox
Me._Optmar_0 = New System.Windows.Forms.RadioButton
Me._Optmar_1 = New System.Windows.Forms.RadioButton
Me.Label34 = New System.Windows.Forms.Label
Me.mardatetxt = New System.Windows.Forms.TextBox
Me.Label35 = New System.Windows.Forms.Label
Me.marplacetxt = New System.Windows.Forms.TextBox
Me.Label36 = New System.Windows.Forms.Label
Me.marsourcetxt = New System.Windows.Forms.TextBox
Me.Frame2 = New System.Windows.Forms.GroupBox
Me._Optdiv_0 = New System.Windows.Forms.RadioButton
Me._Optdiv_1 = New System.Windows.Forms.RadioButton
Me.Label37 = New System.Windows.Forms.Label
Me.divdatetxt = New System.Windows.Forms.TextBox
Me.Label38 = New System.Windows.Forms.Label
Me.divsourcetxt = New System.Windows.Forms.TextBox
Me.Label39 = New System.Windows.Forms.Label
Me.marnotetxt = New System.Windows.Forms.TextBox
Me.Label40 = New System.Windows.Forms.Label
Me.childlist = New System.Windows.Forms.ListBox
Me.cmdchild = New System.Windows.Forms.Button
Me.cmdadd = New System.Windows.Forms.Button
Me.cmddelete = New System.Windows.Forms.Button
Me.cmdreorder = New System.Windows.Forms.Button
Me.cmdadopt = New System.Windows.Forms.Button
Me.Frame5 = New System.Windows.Forms.GroupBox
Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
Me.cmdok = New System.Windows.Forms.Button
Me.cmdcancel = New System.Windows.Forms.Button
Me.Label11 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
Me.Optmar = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
Me.Optdiv = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
Me.SuspendLayout()
Me.Label1.Location = New System.Drawing.Point(10, 12)
Me.Label1.Name = "Label1"
Me.Label1.Size = New System.Drawing.Size(90, 17)
Me.Label1.Text = "Individual No."
Me.Label2.Location = New System.Drawing.Point(105, 12)
Me.Label2.Name = "Label2"
Me.Label2.Size = New System.Drawing.Size(50, 17)
Me.Label2.Text = ""
Me.NumericUpDown1.Location = New System.Drawing.Point(160, 9)
Me.NumericUpDown1.Name = "NumericUpDown1"
Me.NumericUpDown1.Size = New System.Drawing.Size(70, 20)
Me.NumericUpDown1.Maximum = New Decimal(32767)
Me.Option1.Location = New System.Drawing.Point(125, 36)
Me.Option1.Name = "Option1"
Me.Option1.Size = New System.Drawing.Size(70, 20)
Me.Option1.Text = "Male"
Me.Option2.Location = New System.Drawing.Point(200, 36)
Me.Option2.Name = "Option2"
Me.Option2.Size = New System.Drawing.Size(80, 20)
Me.Option2.Text = "Female"
Me.Label3.Location = New System.Drawing.Point(10, 67)
Me.Label3.Name = "Label3"
Me.Label3.Size = New System.Drawing.Size(110, 17)
Me.Label3.Text = "Forenames"
Me.Text1.Location = New System.Drawing.Point(125, 64)
Me.Text1.Name = "Text1"
Me.Text1.Size = New System.Drawing.Size(250, 20)
Me.Text1.Text = ""
Me.Label4.Location = New System.Drawing.Point(10, 93)
Me.Label4.Name = "Label4"
Me.Label4.Size = New System.Drawing.Size(110, 17)
Me.Label4.Text = "Surname"
Me.Text2.Location = New System.Drawing.Point(125, 90)
Me.Text2.Name = "Text2"
Me.Text2.Size = New System.Drawing.Size(250, 20)
Me.Text2.Text = ""
Me.cmdsurrep.Location = New System.Drawing.Point(380, 89)
Me.cmdsurrep.Name = "cmdsurrep"
Me.cmdsurrep.Size = New System.Drawing.Size(24, 22)
Me.cmdsurrep.Text = "R"
Me.cmdsurrep.UseVisualStyleBackColor = True
Me.cmdsurrep.Enabled = False
Me.Label5.Location = New System.Drawing.Point(10, 119)
Me.Label5.Name = "Label5"
Me.Label5.Size = New System.Drawing.Size(110, 17)
Me.Label5.Text = "Also known as"
Me.Text8.Location = New System.Drawing.Point(125, 116)
Me.Text8.Name = "Text8"
Me.Text8.Size = New System.Drawing.Size(250, 20)
Me.Text8.Text = ""
Me._Label11_1.Location = New System.Drawing.Point(10, 145)
Me._Label11_1.Name = "_Label11_1"
Me._Label11_1.Size = New System.Drawing.Size(110, 17)
Me._Label11_1.Text = "Religious/ Foreign Name"
Me.Text14.Location = New System.Drawing.Point(125, 142)
Me.Text14.Name = "Text14"
Me.Text14.Size = New System.Drawing.Size(250, 20)
Me.Text14.Text = ""
Me.Label6.Location = New System.Drawing.Point(10, 171)
Me.Label6.Name = "Label6"
Me.Label6.Size = New System.Drawing.Size(110, 17)
Me.Label6.Text = "Occupation"
Me.Text10.Location = New System.Drawing.Point(125, 168)
Me.Text10.Name = "Text10"
Me.Text10.Size = New System.Drawing.Size(250, 20)
Me.Text10.Text = ""
Me.Label7.Location = New System.Drawing.Point(10, 197)
Me.Label7.Name = "Label7"
Me.Label7.Size = New System.Drawing.Size(110, 17)
Me.Label7.Text = "Birth date"
Me.Text3.Location = New System.Drawing.Point(125, 194)
Me.Text3.Name = "Text3"
Me.Text3.Size = New System.Drawing.Size(250, 20)
Me.Text3.Text = ""
Me.Label8.Location = New System.Drawing.Point(10, 223)
Me.Label8.Name = "Label8"
Me.Label8.Size = New System.Drawing.Size(110, 17)
Me.Label8.Text = "Birth place"
Me.Text4.Location = New System.Drawing.Point(125, 220)
Me.Text4.Name = "Text4"
Me.Text4.Size = New System.Drawing.Size(250, 20)
Me.Text4.Text = ""
Me.cmdbplrep.Location = New System.Drawing.Point(380, 219)
Me.cmdbplrep.Name = "cmdbplrep"
Me.cmdbplrep.Size = New System.Drawing.Size(24, 22)
Me.cmdbplrep.Text = "R"
Me.cmdbplrep.UseVisualStyleBackColor = True
Me.cmdbplrep.Enabled = False
Me.Label9.Location = New System.Drawing.Point(10, 249)
Me.Label9.Name = "Label9"
Me.Label9.Size = New System.Drawing.Size(110, 17)
Me.Label9.Text = "Birth source"
Me.Text15.Location = New System.Drawing.Point(125, 246)
Me.Text15.Name = "Text15"
Me.Text15.Size = New System.Drawing.Size(250, 20)
Me.Text15.Text = ""
Me.Label10.Location = New System.Drawing.Point(10, 275)
Me.Label10.Name = "Label10"
Me.Label10.Size = New System.Drawing.Size(110, 17)
Me.Label10.Text = "Death date"
Me.Text5.Location = New System.Drawing.Point(125, 272)
Me.Text5.Name = "Text5"
Me.Text5.Size = New System.Drawing.Size(250, 20)
Me.Text5.Text = ""
Me.Label12.Location = New System.Drawing.Point(10, 301)
Me.Label12.Name = "Label12"
Me.Label12.Size = New System.Drawing.Size(110, 17)
Me.Label12.Text = "Death place"
Me.Text6.Location = New System.Drawing.Point(125, 298)
Me.Text6.Name = "Text6"
Me.Text6.Size = New System.Drawing.Size(250, 20)
Me.Text6.Text = ""
Me.cmddplrep.Location = New System.Drawing.Point(380, 297)
Me.cmddplrep.Name = "cmddplrep"
Me.cmddplrep.Size = New System.Drawing.Size(24, 22)
Me.cmddplrep.Text = "R"
Me.cmddplrep.UseVisualStyleBackColor = True
Me.cmddplrep.Enabled = False
Me.Label13.Location = New System.Drawing.Point(10, 327)
Me.Label13.Name = "Label13"
Me.Label13.Size = New System.Drawing.Size(110, 17)
Me.Label13.Text = "Death source"
Me.Text16.Location = New System.Drawing.Point(125, 324)
Me.Text16.Name = "Text16"
Me.Text16.Size = New System.Drawing.Size(250, 20)
Me.Text16.Text = ""
Me.Label14.Location = New System.Drawing.Point(10, 353)
Me.Label14.Name = "Label14"
Me.Label14.Size = New System.Drawing.Size(110, 17)
Me.Label14.Text = "Burial place"
Me.Text12.Location = New System.Drawing.Point(125, 350)
Me.Text12.Name = "Text12"
Me.Text12.Size = New System.Drawing.Size(250, 20)
Me.Text12.Text = ""
Me.cmdplarep.Location = New System.Drawing.Point(380, 349)
Me.cmdplarep.Name = "cmdplarep"
Me.cmdplarep.Size = New System.Drawing.Size(24, 22)
Me.cmdplarep.Text = "R"
Me.cmdplarep.UseVisualStyleBackColor = True
Me.cmdplarep.Enabled = False
Me.Label15.Location = New System.Drawing.Point(10, 379)
Me.Label15.Name = "Label15"
Me.Label15.Size = New System.Drawing.Size(110, 17)
Me.Label15.Text = "Address"
Me.Text11.Location = New System.Drawing.Point(125, 376)
Me.Text11.Name = "Text11"
Me.Text11.Size = New System.Drawing.Size(250, 20)
Me.Text11.Text = ""
Me.cmdaddrep.Location = New System.Drawing.Point(380, 375)
Me.cmdaddrep.Name = "cmdaddrep"
Me.cmdaddrep.Size = New System.Drawing.Size(24, 22)
Me.cmdaddrep.Text = "R"
Me.cmdaddrep.UseVisualStyleBackColor = True
Me.cmdaddrep.Enabled = False
Me.Label16.Location = New System.Drawing.Point(10, 405)
Me.Label16.Name = "Label16"
Me.Label16.Size = New System.Drawing.Size(110, 17)
Me.Label16.Text = "Phone"
Me.Text13.Location = New System.Drawing.Point(125, 402)
Me.Text13.Name = "Text13"
Me.Text13.Size = New System.Drawing.Size(250, 20)
Me.Text13.Text = ""
Me.cmdphorep.Location = New System.Drawing.Point(380, 401)
Me.cmdphorep.Name = "cmdphorep"
Me.cmdphorep.Size = New System.Drawing.Size(24, 22)
Me.cmdphorep.Text = "R"
Me.cmdphorep.UseVisualStyleBackColor = True
Me.cmdphorep.Enabled = False
Me.Label17.Location = New System.Drawing.Point(10, 431)
Me.Label17.Name = "Label17"
Me.Label17.Size = New System.Drawing.Size(110, 17)
Me.Label17.Text = "E-mail"
Me.Text17.Location = New System.Drawing.Point(125, 428)
Me.Text17.Name = "Text17"
Me.Text17.Size = New System.Drawing.Size(250, 20)
Me.Text17.Text = ""
Me.Label18.Location = New System.Drawing.Point(10, 457)
Me.Label18.Name = "Label18"
Me.Label18.Size = New System.Drawing.Size(110, 17)
Me.Label18.Text = "Tree note"
Me.Text7.Location = New System.Drawing.Point(125, 454)
Me.Text7.Name = "Text7"
Me.Text7.Size = New System.Drawing.Size(250, 20)
Me.Text7.Text = ""
Me.Label19.Location = New System.Drawing.Point(10, 483)
Me.Label19.Name = "Label19"
Me.Label19.Size = New System.Drawing.Size(110, 17)
Me.Label19.Text = "Hidden note"
Me.Text9.Location = New System.Drawing.Point(125, 480)
Me.Text9.Name = "Text9"
Me.Text9.Size = New System.Drawing.Size(250, 60)
Me.Text9.Text = ""
Me.Text9.Multiline = True
Me.Text9.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
Me.Label22.Location = New System.Drawing.Point(420, 12)
Me.Label22.Name = "Label22"
Me.Label22.Size = New System.Drawing.Size(200, 17)
Me.Label22.Text = "Birth Parents - Family No. . . . . "
Me.Label23.Location = New System.Drawing.Point(625, 12)
Me.Label23.Name = "Label23"
Me.Label23.Size = New System.Drawing.Size(50, 17)
Me.Label23.Text = ""
Me.Label26.Location = New System.Drawing.Point(420, 36)
Me.Label26.Name = "Label26"
Me.Label26.Size = New System.Drawing.Size(60, 17)
Me.Label26.Text = "Father"
Me.fatherlbl.Location = New System.Drawing.Point(480, 36)
Me.fatherlbl.Name = "fatherlbl"
Me.fatherlbl.Size = New System.Drawing.Size(230, 17)
Me.fatherlbl.Text = ""
Me.cmdfather.Location = New System.Drawing.Point(715, 32)
Me.cmdfather.Name = "cmdfather"
Me.cmdfather.Size = New System.Drawing.Size(100, 24)
Me.cmdfather.Text = "Show"
Me.cmdfather.UseVisualStyleBackColor = True
Me.Label28.Location = New System.Drawing.Point(420, 62)
Me.Label28.Name = "Label28"
Me.Label28.Size = New System.Drawing.Size(60, 17)
Me.Label28.Text = "Mother"
Me.motherlbl.Location = New System.Drawing.Point(480, 62)
Me.motherlbl.Name = "motherlbl"
Me.motherlbl.Size = New System.Drawing.Size(230, 17)
Me.motherlbl.Text = ""
Me.cmdmother.Location = New System.Drawing.Point(715, 58)
Me.cmdmother.Name = "cmdmother"
Me.cmdmother.Size = New System.Drawing.Size(100, 24)
Me.cmdmother.Text = "Show"
Me.cmdmother.UseVisualStyleBackColor = True
Me.Label30.Location = New System.Drawing.Point(420, 36)
Me.Label30.Name = "Label30"
Me.Label30.Size = New System.Drawing.Size(200, 17)
Me.Label30.Text = "No parents recorded"
Me.Label30.Visible = False
Me.cmdaddparents.Location = New System.Drawing.Point(625, 32)
Me.cmdaddparents.Name = "cmdaddparents"
Me.cmdaddparents.Size = New System.Drawing.Size(190, 24)
Me.cmdaddparents.Text = "Add Parents"
Me.cmdaddparents.UseVisualStyleBackColor = True
Me.siblist.Location = New System.Drawing.Point(420, 88)
Me.siblist.Name = "siblist"
Me.siblist.Size = New System.Drawing.Size(290, 56)
Me.cmdsib.Location = New System.Drawing.Point(715, 88)
Me.cmdsib.Name = "cmdsib"
Me.cmdsib.Size = New System.Drawing.Size(100, 26)
Me.cmdsib.Text = "Show Sibling"
Me.cmdsib.UseVisualStyleBackColor = True
Me.cmdaddsib.Location = New System.Drawing.Point(715, 118)
Me.cmdaddsib.Name = "cmdaddsib"
Me.cmdaddsib.Size = New System.Drawing.Size(100, 26)
Me.cmdaddsib.Text = "Add Sibling"
Me.cmdaddsib.UseVisualStyleBackColor = True
Me.Label24.Location = New System.Drawing.Point(420, 152)
Me.Label24.Name = "Label24"
Me.Label24.Size = New System.Drawing.Size(200, 17)
Me.Label24.AutoSize = True
Me.Label24.Text = "Adoptive Parents - Family No. . . . . "
Me.Label25.Location = New System.Drawing.Point(625, 152)
Me.Label25.Name = "Label25"
Me.Label25.Size = New System.Drawing.Size(50, 17)
Me.Label25.Text = ""
Me.Label27.Location = New System.Drawing.Point(420, 176)
Me.Label27.Name = "Label27"
Me.Label27.Size = New System.Drawing.Size(60, 17)
Me.Label27.Text = "Father"
Me.adopfatherlbl.Location = New System.Drawing.Point(480, 176)
Me.adopfatherlbl.Name = "adopfatherlbl"
Me.adopfatherlbl.Size = New System.Drawing.Size(230, 17)
Me.adopfatherlbl.Text = ""
Me.cmdadopfather.Location = New System.Drawing.Point(715, 172)
Me.cmdadopfather.Name = "cmdadopfather"
Me.cmdadopfather.Size = New System.Drawing.Size(100, 24)
Me.cmdadopfather.Text = "Show"
Me.cmdadopfather.UseVisualStyleBackColor = True
Me.Label29.Location = New System.Drawing.Point(420, 202)
Me.Label29.Name = "Label29"
Me.Label29.Size = New System.Drawing.Size(60, 17)
Me.Label29.Text = "Mother"
Me.adopmotherlbl.Location = New System.Drawing.Point(480, 202)
Me.adopmotherlbl.Name = "adopmotherlbl"
Me.adopmotherlbl.Size = New System.Drawing.Size(230, 17)
Me.adopmotherlbl.Text = ""
Me.cmdadopmother.Location = New System.Drawing.Point(715, 198)
Me.cmdadopmother.Name = "cmdadopmother"
Me.cmdadopmother.Size = New System.Drawing.Size(100, 24)
Me.cmdadopmother.Text = "Show"
Me.cmdadopmother.UseVisualStyleBackColor = True
Me.cmdaddadoptparents.Location = New System.Drawing.Point(420, 176)
Me.cmdaddadoptparents.Name = "cmdaddadoptparents"
Me.cmdaddadoptparents.Size = New System.Drawing.Size(150, 24)
Me.cmdaddadoptparents.Text = "Add Adoptive Parents"
Me.cmdaddadoptparents.UseVisualStyleBackColor = True
Me.cmdconvert.Location = New System.Drawing.Point(575, 176)
Me.cmdconvert.Name = "cmdconvert"
Me.cmdconvert.Size = New System.Drawing.Size(240, 24)
Me.cmdconvert.Text = "Convert birth parents to adoptive parents"
Me.cmdconvert.UseVisualStyleBackColor = True
Me.Label31.Location = New System.Drawing.Point(420, 262)
Me.Label31.Name = "Label31"
Me.Label31.Size = New System.Drawing.Size(200, 17)
Me.Label31.Text = "Partner Families"
Me.List1.Location = New System.Drawing.Point(420, 282)
Me.List1.Name = "List1"
Me.List1.Size = New System.Drawing.Size(290, 82)
Me.Command7.Location = New System.Drawing.Point(715, 282)
Me.Command7.Name = "Command7"
Me.Command7.Size = New System.Drawing.Size(100, 26)
Me.Command7.Text = "Show Family"
Me.Command7.Visible = False
Me.Command7.UseVisualStyleBackColor = True
Me.Label32.Location = New System.Drawing.Point(835, 12)
Me.Label32.Name = "Label32"
Me.Label32.Size = New System.Drawing.Size(70, 17)
Me.Label32.Text = "Family No."
Me.famlbl.Location = New System.Drawing.Point(905, 12)
Me.famlbl.Name = "famlbl"
Me.famlbl.Size = New System.Drawing.Size(50, 17)
Me.famlbl.Text = ""
Me.Label33.Location = New System.Drawing.Point(835, 36)
Me.Label33.Name = "Label33"
Me.Label33.Size = New System.Drawing.Size(60, 17)
Me.Label33.Text = "Partner"
Me.spouselbl.Location = New System.Drawing.Point(835, 54)
Me.spouselbl.Name = "spouselbl"
Me.spouselbl.Size = New System.Drawing.Size(255, 17)
Me.spouselbl.Text = ""
Me.cmdspouse.Location = New System.Drawing.Point(835, 74)
Me.cmdspouse.Name = "cmdspouse"
Me.cmdspouse.Size = New System.Drawing.Size(62, 24)
Me.cmdspouse.Text = "Show"
Me.cmdspouse.UseVisualStyleBackColor = True
Me.Command3.Location = New System.Drawing.Point(1010, 74)
Me.Command3.Name = "Command3"
Me.Command3.Size = New System.Drawing.Size(80, 24)
Me.Command3.Text = "Family Form"
Me.Command3.Enabled = False
Me.Command3.UseVisualStyleBackColor = True
Me.Command6.Location = New System.Drawing.Point(902, 74)
Me.Command6.Name = "Command6"
Me.Command6.Size = New System.Drawing.Size(103, 24)
Me.Command6.Text = "Change Partner"
Me.Command6.Enabled = False
Me.Command6.UseVisualStyleBackColor = True
Me.Command10.Location = New System.Drawing.Point(715, 312)
Me.Command10.Name = "Command10"
Me.Command10.Size = New System.Drawing.Size(100, 26)
Me.Command10.Text = "Add New Partner"
Me.Command10.UseVisualStyleBackColor = True
Me.cmdphotos.Location = New System.Drawing.Point(420, 380)
Me.cmdphotos.Name = "cmdphotos"
Me.cmdphotos.Size = New System.Drawing.Size(100, 26)
Me.cmdphotos.Text = "Photos"
Me.cmdphotos.UseVisualStyleBackColor = True
Me.Frame1.Location = New System.Drawing.Point(835, 104)
Me.Frame1.Name = "Frame1"
Me.Frame1.Size = New System.Drawing.Size(255, 92)
Me.Frame1.Text = "Married?"
Me._Optmar_0.Location = New System.Drawing.Point(8, 18)
Me._Optmar_0.Name = "_Optmar_0"
Me._Optmar_0.Size = New System.Drawing.Size(45, 20)
Me._Optmar_0.Text = "No"
Me._Optmar_1.Location = New System.Drawing.Point(8, 42)
Me._Optmar_1.Name = "_Optmar_1"
Me._Optmar_1.Size = New System.Drawing.Size(45, 20)
Me._Optmar_1.Text = "Yes"
Me.Label34.Location = New System.Drawing.Point(55, 20)
Me.Label34.Name = "Label34"
Me.Label34.Size = New System.Drawing.Size(45, 17)
Me.Label34.Text = "Date"
Me.mardatetxt.Location = New System.Drawing.Point(100, 16)
Me.mardatetxt.Name = "mardatetxt"
Me.mardatetxt.Size = New System.Drawing.Size(148, 20)
Me.mardatetxt.Text = ""
Me.Label35.Location = New System.Drawing.Point(55, 44)
Me.Label35.Name = "Label35"
Me.Label35.Size = New System.Drawing.Size(45, 17)
Me.Label35.Text = "Place"
Me.marplacetxt.Location = New System.Drawing.Point(100, 40)
Me.marplacetxt.Name = "marplacetxt"
Me.marplacetxt.Size = New System.Drawing.Size(148, 20)
Me.marplacetxt.Text = ""
Me.Label36.Location = New System.Drawing.Point(55, 68)
Me.Label36.Name = "Label36"
Me.Label36.Size = New System.Drawing.Size(45, 17)
Me.Label36.Text = "Source"
Me.marsourcetxt.Location = New System.Drawing.Point(100, 64)
Me.marsourcetxt.Name = "marsourcetxt"
Me.marsourcetxt.Size = New System.Drawing.Size(148, 20)
Me.marsourcetxt.Text = ""
Me.Frame2.Location = New System.Drawing.Point(835, 200)
Me.Frame2.Name = "Frame2"
Me.Frame2.Size = New System.Drawing.Size(255, 68)
Me.Frame2.Text = "Ended in Divorce?"
Me._Optdiv_0.Location = New System.Drawing.Point(8, 18)
Me._Optdiv_0.Name = "_Optdiv_0"
Me._Optdiv_0.Size = New System.Drawing.Size(45, 20)
Me._Optdiv_0.Text = "No"
Me._Optdiv_1.Location = New System.Drawing.Point(8, 42)
Me._Optdiv_1.Name = "_Optdiv_1"
Me._Optdiv_1.Size = New System.Drawing.Size(45, 20)
Me._Optdiv_1.Text = "Yes"
Me.Label37.Location = New System.Drawing.Point(55, 20)
Me.Label37.Name = "Label37"
Me.Label37.Size = New System.Drawing.Size(45, 17)
Me.Label37.Text = "Date"
Me.divdatetxt.Location = New System.Drawing.Point(100, 16)
Me.divdatetxt.Name = "divdatetxt"
Me.divdatetxt.Size = New System.Drawing.Size(148, 20)
Me.divdatetxt.Text = ""
Me.Label38.Location = New System.Drawing.Point(55, 44)
Me.Label38.Name = "Label38"
Me.Label38.Size = New System.Drawing.Size(45, 17)
Me.Label38.Text = "Source"
Me.divsourcetxt.Location = New System.Drawing.Point(100, 40)
Me.divsourcetxt.Name = "divsourcetxt"
Me.divsourcetxt.Size = New System.Drawing.Size(148, 20)
Me.divsourcetxt.Text = ""
Me.Label39.Location = New System.Drawing.Point(835, 276)
Me.Label39.Name = "Label39"
Me.Label39.Size = New System.Drawing.Size(45, 17)
Me.Label39.Text = "Notes"
Me.marnotetxt.Location = New System.Drawing.Point(880, 274)
Me.marnotetxt.Name = "marnotetxt"
Me.marnotetxt.Size = New System.Drawing.Size(210, 20)
Me.marnotetxt.Text = ""
Me.Label40.Location = New System.Drawing.Point(835, 302)
Me.Label40.Name = "Label40"
Me.Label40.Size = New System.Drawing.Size(100, 17)
Me.Label40.Text = "Children"
Me.childlist.Location = New System.Drawing.Point(835, 320)
Me.childlist.Name = "childlist"
Me.childlist.Size = New System.Drawing.Size(255, 121)
Me.cmdchild.Location = New System.Drawing.Point(835, 444)
Me.cmdchild.Name = "cmdchild"
Me.cmdchild.Size = New System.Drawing.Size(255, 24)
Me.cmdchild.Text = "Show Child's Details"
Me.cmdchild.UseVisualStyleBackColor = True
Me.cmdadd.Location = New System.Drawing.Point(835, 472)
Me.cmdadd.Name = "cmdadd"
Me.cmdadd.Size = New System.Drawing.Size(125, 24)
Me.cmdadd.Text = "Add Child"
Me.cmdadd.UseVisualStyleBackColor = True
Me.cmddelete.Location = New System.Drawing.Point(965, 472)
Me.cmddelete.Name = "cmddelete"
Me.cmddelete.Size = New System.Drawing.Size(125, 24)
Me.cmddelete.Text = "Detach Child"
Me.cmddelete.UseVisualStyleBackColor = True
Me.cmdreorder.Location = New System.Drawing.Point(835, 500)
Me.cmdreorder.Name = "cmdreorder"
Me.cmdreorder.Size = New System.Drawing.Size(125, 24)
Me.cmdreorder.Text = "Re-order Children"
Me.cmdreorder.UseVisualStyleBackColor = True
Me.cmdadopt.Location = New System.Drawing.Point(965, 500)
Me.cmdadopt.Name = "cmdadopt"
Me.cmdadopt.Size = New System.Drawing.Size(125, 24)
Me.cmdadopt.Text = "Adoption"
Me.cmdadopt.UseVisualStyleBackColor = True
Me.Frame5.Location = New System.Drawing.Point(830, 6)
Me.Frame5.Name = "Frame5"
Me.Frame5.Size = New System.Drawing.Size(265, 525)
Me.Frame5.Text = "No partner families"
Me.Frame5.Visible = False
Me.cmdok.Location = New System.Drawing.Point(880, 600)
Me.cmdok.Name = "cmdok"
Me.cmdok.Size = New System.Drawing.Size(100, 28)
Me.cmdok.Text = "OK"
Me.cmdok.UseVisualStyleBackColor = True
Me.cmdcancel.Location = New System.Drawing.Point(990, 600)
Me.cmdcancel.Name = "cmdcancel"
Me.cmdcancel.Size = New System.Drawing.Size(100, 28)
Me.cmdcancel.Text = "Cancel"
Me.cmdcancel.UseVisualStyleBackColor = True
Me.Label11.SetIndex(Me._Label11_1, CType(1, Short))
Me.Optmar.SetIndex(Me._Optmar_0, CType(0, Short))
Me.Optmar.SetIndex(Me._Optmar_1, CType(1, Short))
Me.Optdiv.SetIndex(Me._Optdiv_0, CType(0, Short))
Me.Optdiv.SetIndex(Me._Optdiv_1, CType(1, Short))
Me.Controls.Add(Me.Frame5)
Me.Controls.Add(Me.Label1)
Me.Controls.Add(Me.Label2)
Me.Controls.Add(Me.NumericUpDown1)
Me.Controls.Add(Me.Option1)
Me.Controls.Add(Me.Option2)
Me.Controls.Add(Me.Label3)
Me.Controls.Add(Me.Text1)
Me.Controls.Add(Me.Label4)
Me.Controls.Add(Me.Text2)
Me.Controls.Add(Me.cmdsurrep)
Me.Controls.Add(Me.Label5)
Me.Controls.Add(Me.Text8)
Me.Controls.Add(Me._Label11_1)
Me.Controls.Add(Me.Text14)
Me.Controls.Add(Me.Label6)
Me.Controls.Add(Me.Text10)
Me.Controls.Add(Me.Label7)
Me.Controls.Add(Me.Text3)
Me.Controls.Add(Me.Label8)
Me.Controls.Add(Me.Text4)
Me.Controls.Add(Me.cmdbplrep)
Me.Controls.Add(Me.Label9)
Me.Controls.Add(Me.Text15)
Me.Controls.Add(Me.Label10)
Me.Controls.Add(Me.Text5)
Me.Controls.Add(Me.Label12)
Me.Controls.Add(Me.Text6)
Me.Controls.Add(Me.cmddplrep)
Me.Controls.Add(Me.Label13)
Me.Controls.Add(Me.Text16)
Me.Controls.Add(Me.Label14)
Me.Controls.Add(Me.Text12)
Me.Controls.Add(Me.cmdplarep)
Me.Controls.Add(Me.Label15)
Me.Controls.Add(Me.Text11)
Me.Controls.Add(Me.cmdaddrep)
Me.Controls.Add(Me.Label16)
Me.Controls.Add(Me.Text13)
Me.Controls.Add(Me.cmdphorep)
Me.Controls.Add(Me.Label17)
Me.Controls.Add(Me.Text17)
Me.Controls.Add(Me.Label18)
Me.Controls.Add(Me.Text7)
Me.Controls.Add(Me.Label19)
Me.Controls.Add(Me.Text9)
Me.Controls.Add(Me.Label22)
Me.Controls.Add(Me.Label23)
Me.Controls.Add(Me.Label26)
Me.Controls.Add(Me.fatherlbl)
Me.Controls.Add(Me.cmdfather)
Me.Controls.Add(Me.Label28)
Me.Controls.Add(Me.motherlbl)
Me.Controls.Add(Me.cmdmother)
Me.Controls.Add(Me.Label30)
Me.Controls.Add(Me.cmdaddparents)
Me.Controls.Add(Me.siblist)
Me.Controls.Add(Me.cmdsib)
Me.Controls.Add(Me.cmdaddsib)
Me.Controls.Add(Me.Label24)
Me.Controls.Add(Me.Label25)
Me.Controls.Add(Me.Label27)
Me.Controls.Add(Me.adopfatherlbl)
Me.Controls.Add(Me.cmdadopfather)
Me.Controls.Add(Me.Label29)
Me.Controls.Add(Me.adopmotherlbl)
Me.Controls.Add(Me.cmdadopmother)
Me.Controls.Add(Me.cmdaddadoptparents)
Me.Controls.Add(Me.cmdconvert)
Me.Controls.Add(Me.Label31)
Me.Controls.Add(Me.List1)
Me.Controls.Add(Me.Command7)
Me.Controls.Add(Me.Label32)
Me.Controls.Add(Me.famlbl)
Me.Controls.Add(Me.Label33)
Me.Controls.Add(Me.spouselbl)
Me.Controls.Add(Me.cmdspouse)
Me.Controls.Add(Me.Command3)
Me.Controls.Add(Me.Command6)
Me.Controls.Add(Me.Command10)
Me.Controls.Add(Me.cmdphotos)
Me.Controls.Add(Me.Frame1)
Me.Frame1.Controls.Add(Me._Optmar_0)
Me.Frame1.Controls.Add(Me._Optmar_1)
Me.Frame1.Controls.Add(Me.Label34)
Me.Frame1.Controls.Add(Me.mardatetxt)
Me.Frame1.Controls.Add(Me.Label35)
Me.Frame1.Controls.Add(Me.marplacetxt)
Me.Frame1.Controls.Add(Me.Label36)
Me.Frame1.Controls.Add(Me.marsourcetxt)
Me.Controls.Add(Me.Frame2)
Me.Frame2.Controls.Add(Me._Optdiv_0)
Me.Frame2.Controls.Add(Me._Optdiv_1)
Me.Frame2.Controls.Add(Me.Label37)
Me.Frame2.Controls.Add(Me.divdatetxt)
Me.Frame2.Controls.Add(Me.Label38)
Me.Frame2.Controls.Add(Me.divsourcetxt)
Me.Controls.Add(Me.Label39)
Me.Controls.Add(Me.marnotetxt)
Me.Controls.Add(Me.Label40)
Me.Controls.Add(Me.childlist)
Me.Controls.Add(Me.cmdchild)
Me.Controls.Add(Me.cmdadd)
Me.Controls.Add(Me.cmddelete)
Me.Controls.Add(Me.cmdreorder)
Me.Controls.Add(Me.cmdadopt)
Me.Controls.Add(Me.cmdok)
Me.Controls.Add(Me.cmdcancel)
Me.CancelButton = Me.cmdcancel
Me.ClientSize = New System.Drawing.Size(1100, 640)
Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
Me.Name = "Form3exp"
Me.Text = "Full Details for Individual"
Me.ResumeLayout(False)
Me.PerformLayout()

End Sub
#End Region 
End Class
