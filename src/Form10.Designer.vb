<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form10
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
	Public WithEvents Option1 As System.Windows.Forms.RadioButton
	Public WithEvents Option2 As System.Windows.Forms.RadioButton
	Public WithEvents cmdok As System.Windows.Forms.Button
	Public WithEvents cmdcancel As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container
Me.Label1 = New System.Windows.Forms.Label
Me.Option1 = New System.Windows.Forms.RadioButton
Me.Option2 = New System.Windows.Forms.RadioButton
Me.cmdok = New System.Windows.Forms.Button
Me.cmdcancel = New System.Windows.Forms.Button
Me.SuspendLayout()
Me.Label1.Location = New System.Drawing.Point(10, 12)
Me.Label1.Name = "Label1"
Me.Label1.Size = New System.Drawing.Size(380, 34)
Me.Label1.Text = "Was this child adopted by this family?"
Me.Option1.Location = New System.Drawing.Point(10, 50)
Me.Option1.Name = "Option1"
Me.Option1.Size = New System.Drawing.Size(380, 20)
Me.Option1.Text = "Yes, adopted by this family"
Me.Option2.Location = New System.Drawing.Point(10, 74)
Me.Option2.Name = "Option2"
Me.Option2.Size = New System.Drawing.Size(380, 20)
Me.Option2.Text = "No, born to this family"
Me.cmdok.Location = New System.Drawing.Point(225, 108)
Me.cmdok.Name = "cmdok"
Me.cmdok.Size = New System.Drawing.Size(80, 26)
Me.cmdok.Text = "OK"
Me.cmdok.UseVisualStyleBackColor = True
Me.cmdcancel.Location = New System.Drawing.Point(310, 108)
Me.cmdcancel.Name = "cmdcancel"
Me.cmdcancel.Size = New System.Drawing.Size(80, 26)
Me.cmdcancel.Text = "Cancel"
Me.cmdcancel.UseVisualStyleBackColor = True
Me.Controls.Add(Me.Label1)
Me.Controls.Add(Me.Option1)
Me.Controls.Add(Me.Option2)
Me.Controls.Add(Me.cmdok)
Me.Controls.Add(Me.cmdcancel)
Me.AcceptButton = Me.cmdok
Me.CancelButton = Me.cmdcancel
Me.ClientSize = New System.Drawing.Size(400, 144)
Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
Me.MaximizeBox = False
Me.MinimizeBox = False
Me.ShowInTaskbar = False
Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
Me.Name = "Form10"
Me.Text = "Adoption"
Me.ResumeLayout(False)
Me.PerformLayout()

End Sub
#End Region 
End Class
