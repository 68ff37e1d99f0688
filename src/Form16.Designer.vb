<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form16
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
	Public WithEvents Text1 As System.Windows.Forms.TextBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container
Me.Text1 = New System.Windows.Forms.TextBox
Me.SuspendLayout()
Me.Text1.Dock = System.Windows.Forms.DockStyle.Fill
Me.Text1.Location = New System.Drawing.Point(0, 0)
Me.Text1.Name = "Text1"
Me.Text1.Size = New System.Drawing.Size(400, 550)
Me.Text1.Text = ""
Me.Text1.Multiline = True
Me.Text1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
Me.Text1.ReadOnly = True
Me.Controls.Add(Me.Text1)
Me.ClientSize = New System.Drawing.Size(400, 550)
Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
Me.MaximizeBox = False
Me.MinimizeBox = False
Me.ShowInTaskbar = False
Me.TopMost = True
Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
Me.Name = "Form16"
Me.Text = "QuickTutor"
Me.ResumeLayout(False)
Me.PerformLayout()

End Sub
#End Region 
End Class
