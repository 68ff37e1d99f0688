<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form3mod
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
	Public WithEvents Option1 As System.Windows.Forms.RadioButton
	Public WithEvents Option2 As System.Windows.Forms.RadioButton
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Text1 As System.Windows.Forms.TextBox
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Text2 As System.Windows.Forms.TextBox
	Public WithEvents cmdsurrep As System.Windows.Forms.Button
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Text8 As System.Windows.Forms.TextBox
	Public WithEvents Label11 As System.Windows.Forms.Label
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
	Public WithEvents cmdok As System.Windows.Forms.Button
	Public WithEvents cmdcancel As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container
Me.Label1 = New System.Windows.Forms.Label
Me.Label2 = New System.Windows.Forms.Label
Me.Option1 = New System.Windows.Forms.RadioButton
Me.Option2 = New System.Windows.Forms.RadioButton
Me.Label3 = New System.Windows.Forms.Label
Me.Text1 = New System.Windows.Forms.TextBox
Me.Label4 = New System.Windows.Forms.Label
Me.Text2 = New System.Windows.Forms.TextBox
Me.cmdsurrep = New System.Windows.Forms.Button
Me.Label5 = New System.Windows.Forms.Label
Me.Text8 = New System.Windows.Forms.TextBox
Me.Label11 = New System.Windows.Forms.Label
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
Me.cmdok = New System.Windows.Forms.Button
Me.cmdcancel = New System.Windows.Forms.Button
Me.SuspendLayout()
Me.Label1.Location = New System.Drawing.Point(10, 12)
Me.Label1.Name = "Label1"
Me.Label1.Size = New System.Drawing.Size(90, 17)
Me.Label1.Text = "Individual No."
Me.Label2.Location = New System.Drawing.Point(105, 12)
Me.Label2.Name = "Label2"
Me.Label2.Size = New System.Drawing.Size(60, 17)
Me.Label2.Text = ""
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
Me.Label11.Location = New System.Drawing.Point(10, 145)
Me.Label11.Name = "Label11"
Me.Label11.Size = New System.Drawing.Size(110, 17)
Me.Label11.Text = "Religious/ Foreign Name"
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
Me.cmdok.Location = New System.Drawing.Point(215, 554)
Me.cmdok.Name = "cmdok"
Me.cmdok.Size = New System.Drawing.Size(75, 26)
Me.cmdok.Text = "OK"
Me.cmdok.UseVisualStyleBackColor = True
Me.cmdcancel.Location = New System.Drawing.Point(300, 554)
Me.cmdcancel.Name = "cmdcancel"
Me.cmdcancel.Size = New System.Drawing.Size(75, 26)
Me.cmdcancel.Text = "Cancel"
Me.cmdcancel.UseVisualStyleBackColor = True
Me.Controls.Add(Me.Label1)
Me.Controls.Add(Me.Label2)
Me.Controls.Add(Me.Option1)
Me.Controls.Add(Me.Option2)
Me.Controls.Add(Me.Label3)
Me.Controls.Add(Me.Text1)
Me.Controls.Add(Me.Label4)
Me.Controls.Add(Me.Text2)
Me.Controls.Add(Me.cmdsurrep)
Me.Controls.Add(Me.Label5)
Me.Controls.Add(Me.Text8)
Me.Controls.Add(Me.Label11)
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
Me.Controls.Add(Me.cmdok)
Me.Controls.Add(Me.cmdcancel)
Me.AcceptButton = Me.cmdok
Me.CancelButton = Me.cmdcancel
Me.ClientSize = New System.Drawing.Size(420, 590)
Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
Me.MaximizeBox = False
Me.MinimizeBox = False
Me.ShowInTaskbar = False
Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
Me.Name = "Form3mod"
Me.Text = "Enter Details for New Individual"
Me.ResumeLayout(False)
Me.PerformLayout()

End Sub
#End Region 
End Class
