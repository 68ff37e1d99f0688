<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form7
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
	Public WithEvents Text1 As System.Windows.Forms.TextBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Text2 As System.Windows.Forms.TextBox
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Text3 As System.Windows.Forms.TextBox
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Text4 As System.Windows.Forms.TextBox
	Public WithEvents cmdok As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container
Me.Label1 = New System.Windows.Forms.Label
Me.Text1 = New System.Windows.Forms.TextBox
Me.Label2 = New System.Windows.Forms.Label
Me.Text2 = New System.Windows.Forms.TextBox
Me.Label3 = New System.Windows.Forms.Label
Me.Text3 = New System.Windows.Forms.TextBox
Me.Label4 = New System.Windows.Forms.Label
Me.Text4 = New System.Windows.Forms.TextBox
Me.cmdok = New System.Windows.Forms.Button
Me.SuspendLayout()
Me.Label1.Location = New System.Drawing.Point(10, 15)
Me.Label1.Name = "Label1"
Me.Label1.Size = New System.Drawing.Size(120, 17)
Me.Label1.Text = "Name"
Me.Text1.Location = New System.Drawing.Point(135, 12)
Me.Text1.Name = "Text1"
Me.Text1.Size = New System.Drawing.Size(275, 20)
Me.Text1.Text = ""
Me.Label2.Location = New System.Drawing.Point(10, 43)
Me.Label2.Name = "Label2"
Me.Label2.Size = New System.Drawing.Size(120, 17)
Me.Label2.Text = "Address"
Me.Text2.Location = New System.Drawing.Point(135, 40)
Me.Text2.Name = "Text2"
Me.Text2.Size = New System.Drawing.Size(275, 20)
Me.Text2.Text = ""
Me.Label3.Location = New System.Drawing.Point(10, 71)
Me.Label3.Name = "Label3"
Me.Label3.Size = New System.Drawing.Size(120, 17)
Me.Label3.Text = "Phone"
Me.Text3.Location = New System.Drawing.Point(135, 68)
Me.Text3.Name = "Text3"
Me.Text3.Size = New System.Drawing.Size(275, 20)
Me.Text3.Text = ""
Me.Label4.Location = New System.Drawing.Point(10, 99)
Me.Label4.Name = "Label4"
Me.Label4.Size = New System.Drawing.Size(120, 17)
Me.Label4.Text = "E-mail"
Me.Text4.Location = New System.Drawing.Point(135, 96)
Me.Text4.Name = "Text4"
Me.Text4.Size = New System.Drawing.Size(275, 20)
Me.Text4.Text = ""
Me.cmdok.Location = New System.Drawing.Point(330, 130)
Me.cmdok.Name = "cmdok"
Me.cmdok.Size = New System.Drawing.Size(80, 26)
Me.cmdok.Text = "OK"
Me.cmdok.UseVisualStyleBackColor = True
Me.Controls.Add(Me.Label1)
Me.Controls.Add(Me.Text1)
Me.Controls.Add(Me.Label2)
Me.Controls.Add(Me.Text2)
Me.Controls.Add(Me.Label3)
Me.Controls.Add(Me.Text3)
Me.Controls.Add(Me.Label4)
Me.Controls.Add(Me.Text4)
Me.Controls.Add(Me.cmdok)
Me.AcceptButton = Me.cmdok
Me.ClientSize = New System.Drawing.Size(420, 166)
Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
Me.MaximizeBox = False
Me.MinimizeBox = False
Me.ShowInTaskbar = False
Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
Me.Name = "Form7"
Me.Text = "Originator (submitter) of this file"
Me.ResumeLayout(False)
Me.PerformLayout()

End Sub
#End Region 
End Class
