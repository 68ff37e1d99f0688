<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form9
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
	Public WithEvents mnuhelp9paf As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuhelp9 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
	Public WithEvents cmdenterind As System.Windows.Forms.Button
    Public WithEvents Command4 As System.Windows.Forms.Button
    Public WithEvents Command3 As System.Windows.Forms.Button
	Public WithEvents Command2 As System.Windows.Forms.Button
	Public WithEvents Command1 As System.Windows.Forms.Button
	Public WithEvents List1 As System.Windows.Forms.ListBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container
Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
Me.MainMenu1 = New System.Windows.Forms.MenuStrip
Me.mnuhelp9 = New System.Windows.Forms.ToolStripMenuItem
Me.mnuhelp9paf = New System.Windows.Forms.ToolStripMenuItem
Me.cmdenterind = New System.Windows.Forms.Button
Me.Command4 = New System.Windows.Forms.Button
Me.Command3 = New System.Windows.Forms.Button
Me.Command2 = New System.Windows.Forms.Button
Me.Command1 = New System.Windows.Forms.Button
Me.List1 = New System.Windows.Forms.ListBox
Me.Label1 = New System.Windows.Forms.Label
Me.Label2 = New System.Windows.Forms.Label
Me.Label3 = New System.Windows.Forms.Label
Me.MainMenu1.SuspendLayout()
Me.SuspendLayout()
Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuhelp9})
Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
Me.MainMenu1.Name = "MainMenu1"
Me.MainMenu1.Size = New System.Drawing.Size(342, 24)
Me.MainMenu1.TabIndex = 6
Me.mnuhelp9.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuhelp9paf})
Me.mnuhelp9.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.mnuhelp9.Name = "mnuhelp9"
Me.mnuhelp9.Size = New System.Drawing.Size(45, 20)
Me.mnuhelp9.Text = "&Help"
Me.mnuhelp9paf.Name = "mnuhelp9paf"
Me.mnuhelp9paf.ShortcutKeys = System.Windows.Forms.Keys.F1
Me.mnuhelp9paf.Size = New System.Drawing.Size(294, 22)
Me.mnuhelp9paf.Text = "&Adding Individuals to a Family Group"
Me.cmdenterind.BackColor = System.Drawing.Color.White
Me.cmdenterind.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdenterind.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
Me.cmdenterind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
Me.cmdenterind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(255, Byte), Integer))
Me.cmdenterind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
Me.cmdenterind.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdenterind.Location = New System.Drawing.Point(2, 336)
Me.cmdenterind.Name = "cmdenterind"
Me.cmdenterind.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdenterind.Size = New System.Drawing.Size(277, 24)
Me.cmdenterind.TabIndex = 2
Me.cmdenterind.Text = "Partner NOT listed - enter person's details now"
Me.cmdenterind.UseVisualStyleBackColor = False
Me.Command4.BackColor = System.Drawing.Color.White
Me.Command4.Cursor = System.Windows.Forms.Cursors.Default
Me.Command4.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
Me.Command4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
Me.Command4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(255, Byte), Integer))
Me.Command4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
Me.Command4.ForeColor = System.Drawing.SystemColors.ControlText
Me.Command4.Location = New System.Drawing.Point(2, 438)
Me.Command4.Name = "Command4"
Me.Command4.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Command4.Size = New System.Drawing.Size(277, 24)
Me.Command4.TabIndex = 4
Me.Command4.Text = "Spouse/Partner is Assumed to Exist"
Me.Command4.UseVisualStyleBackColor = False
Me.Command4.Visible = False
Me.Command3.BackColor = System.Drawing.Color.White
Me.Command3.Cursor = System.Windows.Forms.Cursors.Default
Me.Command3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
Me.Command3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
Me.Command3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(255, Byte), Integer))
Me.Command3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
Me.Command3.ForeColor = System.Drawing.SystemColors.ControlText
Me.Command3.Location = New System.Drawing.Point(2, 402)
Me.Command3.Name = "Command3"
Me.Command3.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Command3.Size = New System.Drawing.Size(277, 24)
Me.Command3.TabIndex = 3
Me.Command3.Text = "Spouse/Partner's Name is Unknown"
Me.Command3.UseVisualStyleBackColor = False
Me.Command2.BackColor = System.Drawing.Color.White
Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
Me.Command2.DialogResult = System.Windows.Forms.DialogResult.Cancel
Me.Command2.FlatAppearance.BorderColor = System.Drawing.Color.Black
Me.Command2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
Me.Command2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(255, Byte), Integer))
Me.Command2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
Me.Command2.Location = New System.Drawing.Point(282, 316)
Me.Command2.Name = "Command2"
Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Command2.Size = New System.Drawing.Size(57, 33)
Me.Command2.TabIndex = 5
Me.Command2.Text = "Cancel"
Me.Command2.UseVisualStyleBackColor = False
Me.Command1.BackColor = System.Drawing.Color.White
Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
Me.Command1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
Me.Command1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
Me.Command1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(255, Byte), Integer))
Me.Command1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
Me.Command1.ForeColor = System.Drawing.Color.Black
Me.Command1.Location = New System.Drawing.Point(2, 270)
Me.Command1.Name = "Command1"
Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Command1.Size = New System.Drawing.Size(277, 24)
Me.Command1.TabIndex = 1
Me.Command1.Text = "Partner is Individual Highlighted in above List"
Me.Command1.UseVisualStyleBackColor = False
Me.List1.BackColor = System.Drawing.SystemColors.Window
Me.List1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.List1.Cursor = System.Windows.Forms.Cursors.Default
Me.List1.ForeColor = System.Drawing.SystemColors.WindowText
Me.List1.Location = New System.Drawing.Point(0, 70)
Me.List1.Name = "List1"
Me.List1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.List1.Size = New System.Drawing.Size(341, 197)
Me.List1.Sorted = True
Me.List1.TabIndex = 0
Me.Label1.Location = New System.Drawing.Point(-1, 26)
Me.Label1.Name = "Label1"
Me.Label1.Size = New System.Drawing.Size(342, 50)
Me.Label1.TabIndex = 7
Me.Label1.Text = "If the person needed is already included in the file you MUST click on their name " & _
"in the list below, and then on the button immediately below the list (or just dou" & _
"ble-click the name). "
Me.Label2.Location = New System.Drawing.Point(2, 305)
Me.Label2.Name = "Label2"
Me.Label2.Size = New System.Drawing.Size(277, 34)
Me.Label2.TabIndex = 8
Me.Label2.Text = "If the person needed is NOT already included in the file, click on the button bel" & _
"ow, to add the person."
Me.Label3.Location = New System.Drawing.Point(2, 372)
Me.Label3.Name = "Label3"
Me.Label3.Size = New System.Drawing.Size(277, 31)
Me.Label3.TabIndex = 9
Me.Label3.Text = "Alternatively, if the person's name and details are unknown, click on the button " & _
"below."
Me.AcceptButton = Me.Command1
Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer))
Me.CancelButton = Me.Command2
Me.ClientSize = New System.Drawing.Size(342, 433)
Me.ControlBox = False
Me.Controls.Add(Me.Command3)
Me.Controls.Add(Me.cmdenterind)
Me.Controls.Add(Me.List1)
Me.Controls.Add(Me.Label3)
Me.Controls.Add(Me.Label2)
Me.Controls.Add(Me.Label1)
Me.Controls.Add(Me.Command4)
Me.Controls.Add(Me.Command2)
Me.Controls.Add(Me.Command1)
Me.Controls.Add(Me.MainMenu1)
Me.Cursor = System.Windows.Forms.Cursors.Default
Me.ForeColor = System.Drawing.SystemColors.WindowText
Me.Location = New System.Drawing.Point(4, 80)
Me.MaximizeBox = False
Me.MinimizeBox = False
Me.Name = "Form9"
Me.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
Me.Text = "Form9"
Me.MainMenu1.ResumeLayout(False)
Me.MainMenu1.PerformLayout()
Me.ResumeLayout(False)
Me.PerformLayout()

End Sub
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label3 As System.Windows.Forms.Label
#End Region 
End Class
