<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form11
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
	Public WithEvents Text1 As System.Windows.Forms.TextBox
	Public WithEvents cmdok As System.Windows.Forms.Button
	Public WithEvents cmdretry As System.Windows.Forms.Button
	Public WithEvents cmdtransfer As System.Windows.Forms.Button
	Public WithEvents cmdacceptall As System.Windows.Forms.Button
	Public WithEvents cmdtransferall As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container
Me.Label1 = New System.Windows.Forms.Label
Me.Label2 = New System.Windows.Forms.Label
Me.Text1 = New System.Windows.Forms.TextBox
Me.cmdok = New System.Windows.Forms.Button
Me.cmdretry = New System.Windows.Forms.Button
Me.cmdtransfer = New System.Windows.Forms.Button
Me.cmdacceptall = New System.Windows.Forms.Button
Me.cmdtransferall = New System.Windows.Forms.Button
Me.SuspendLayout()
Me.Label1.Location = New System.Drawing.Point(10, 10)
Me.Label1.Name = "Label1"
Me.Label1.Size = New System.Drawing.Size(540, 80)
Me.Label1.Text = ""
Me.Label2.Location = New System.Drawing.Point(10, 99)
Me.Label2.Name = "Label2"
Me.Label2.Size = New System.Drawing.Size(120, 17)
Me.Label2.Text = "Date"
Me.Text1.Location = New System.Drawing.Point(135, 96)
Me.Text1.Name = "Text1"
Me.Text1.Size = New System.Drawing.Size(415, 20)
Me.Text1.Text = ""
Me.cmdok.Location = New System.Drawing.Point(130, 130)
Me.cmdok.Name = "cmdok"
Me.cmdok.Size = New System.Drawing.Size(80, 26)
Me.cmdok.Text = "Use Date"
Me.cmdok.UseVisualStyleBackColor = True
Me.cmdretry.Location = New System.Drawing.Point(215, 130)
Me.cmdretry.Name = "cmdretry"
Me.cmdretry.Size = New System.Drawing.Size(80, 26)
Me.cmdretry.Text = "Check Again"
Me.cmdretry.UseVisualStyleBackColor = True
Me.cmdtransfer.Location = New System.Drawing.Point(300, 130)
Me.cmdtransfer.Name = "cmdtransfer"
Me.cmdtransfer.Size = New System.Drawing.Size(80, 26)
Me.cmdtransfer.Text = "To Notes"
Me.cmdtransfer.UseVisualStyleBackColor = True
Me.cmdacceptall.Location = New System.Drawing.Point(385, 130)
Me.cmdacceptall.Name = "cmdacceptall"
Me.cmdacceptall.Size = New System.Drawing.Size(80, 26)
Me.cmdacceptall.Text = "Accept All"
Me.cmdacceptall.UseVisualStyleBackColor = True
Me.cmdtransferall.Location = New System.Drawing.Point(470, 130)
Me.cmdtransferall.Name = "cmdtransferall"
Me.cmdtransferall.Size = New System.Drawing.Size(80, 26)
Me.cmdtransferall.Text = "All to Notes"
Me.cmdtransferall.UseVisualStyleBackColor = True
Me.Controls.Add(Me.Label1)
Me.Controls.Add(Me.Label2)
Me.Controls.Add(Me.Text1)
Me.Controls.Add(Me.cmdok)
Me.Controls.Add(Me.cmdretry)
Me.Controls.Add(Me.cmdtransfer)
Me.Controls.Add(Me.cmdacceptall)
Me.Controls.Add(Me.cmdtransferall)
Me.AcceptButton = Me.cmdok
Me.ClientSize = New System.Drawing.Size(560, 166)
Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
Me.MaximizeBox = False
Me.MinimizeBox = False
Me.ShowInTaskbar = False
Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
Me.Name = "Form11"
Me.Text = "Date Format"
Me.ResumeLayout(False)
Me.PerformLayout()

End Sub
#End Region 
End Class
