<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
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
	Public WithEvents List1 As System.Windows.Forms.ListBox
	Public WithEvents cmdok As System.Windows.Forms.Button
	Public WithEvents cmdcancel As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container
Me.List1 = New System.Windows.Forms.ListBox
Me.cmdok = New System.Windows.Forms.Button
Me.cmdcancel = New System.Windows.Forms.Button
Me.SuspendLayout()
Me.List1.Location = New System.Drawing.Point(10, 12)
Me.List1.Name = "List1"
Me.List1.Size = New System.Drawing.Size(400, 160)
Me.cmdok.Location = New System.Drawing.Point(245, 186)
Me.cmdok.Name = "cmdok"
Me.cmdok.Size = New System.Drawing.Size(80, 26)
Me.cmdok.Text = "Insert"
Me.cmdok.UseVisualStyleBackColor = True
Me.cmdcancel.Location = New System.Drawing.Point(330, 186)
Me.cmdcancel.Name = "cmdcancel"
Me.cmdcancel.Size = New System.Drawing.Size(80, 26)
Me.cmdcancel.Text = "Cancel"
Me.cmdcancel.UseVisualStyleBackColor = True
Me.Controls.Add(Me.List1)
Me.Controls.Add(Me.cmdok)
Me.Controls.Add(Me.cmdcancel)
Me.AcceptButton = Me.cmdok
Me.CancelButton = Me.cmdcancel
Me.ClientSize = New System.Drawing.Size(420, 222)
Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
Me.MaximizeBox = False
Me.MinimizeBox = False
Me.ShowInTaskbar = False
Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
Me.Name = "Form2"
Me.Text = "Special Characters"
Me.ResumeLayout(False)
Me.PerformLayout()

End Sub
#End Region 
End Class
