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
	Public WithEvents Text1 As System.Windows.Forms.TextBox
	Public WithEvents cmdok As System.Windows.Forms.Button
	Public WithEvents cmdcancel As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container
Me.Text1 = New System.Windows.Forms.TextBox
Me.cmdok = New System.Windows.Forms.Button
Me.cmdcancel = New System.Windows.Forms.Button
Me.SuspendLayout()
Me.Text1.Font = New System.Drawing.Font("Arial", 14!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Text1.Location = New System.Drawing.Point(10, 12)
Me.Text1.Multiline = True
Me.Text1.Name = "Text1"
Me.Text1.ReadOnly = True
Me.Text1.Size = New System.Drawing.Size(400, 190)
Me.Text1.Text = "À Á Â Ã Ä Å Æ Ç È É Ê Ë" & vbCrLf & "Ì Í Î Ï Ð Ñ Ò Ó Ô Õ Ö Ø" & vbCrLf & "Ù Ú Û Ü Ý Þ Š Œ Ž Ÿ" & vbCrLf & "à á â ã ä å æ ç è é ê ë" & vbCrLf & "ì í î ï ð ñ ò ó ô õ ö ø" & vbCrLf & "ù ú û ü ý þ ÿ ß š œ ž" & vbCrLf & "£ € ¢ ¥ § ° ½ ¼ ¾ © « » ¡ ¿"
Me.cmdok.Location = New System.Drawing.Point(165, 212)
Me.cmdok.Name = "cmdok"
Me.cmdok.Size = New System.Drawing.Size(160, 26)
Me.cmdok.Text = "Insert Special Character"
Me.cmdok.UseVisualStyleBackColor = True
Me.cmdcancel.Location = New System.Drawing.Point(330, 212)
Me.cmdcancel.Name = "cmdcancel"
Me.cmdcancel.Size = New System.Drawing.Size(80, 26)
Me.cmdcancel.Text = "Cancel"
Me.cmdcancel.UseVisualStyleBackColor = True
Me.Controls.Add(Me.Text1)
Me.Controls.Add(Me.cmdok)
Me.Controls.Add(Me.cmdcancel)
Me.AcceptButton = Me.cmdok
Me.CancelButton = Me.cmdcancel
Me.ClientSize = New System.Drawing.Size(420, 248)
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
