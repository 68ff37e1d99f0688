<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form6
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
	Public WithEvents Check1 As System.Windows.Forms.CheckBox
	Public WithEvents Check2 As System.Windows.Forms.CheckBox
	Public WithEvents Check3 As System.Windows.Forms.CheckBox
	Public WithEvents Check4 As System.Windows.Forms.CheckBox
	Public WithEvents Check5 As System.Windows.Forms.CheckBox
	Public WithEvents Check6 As System.Windows.Forms.CheckBox
	Public WithEvents cmdok As System.Windows.Forms.Button
	Public WithEvents cmdcancel As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container
Me.Check1 = New System.Windows.Forms.CheckBox
Me.Check2 = New System.Windows.Forms.CheckBox
Me.Check3 = New System.Windows.Forms.CheckBox
Me.Check4 = New System.Windows.Forms.CheckBox
Me.Check5 = New System.Windows.Forms.CheckBox
Me.Check6 = New System.Windows.Forms.CheckBox
Me.cmdok = New System.Windows.Forms.Button
Me.cmdcancel = New System.Windows.Forms.Button
Me.SuspendLayout()
Me.Check1.Location = New System.Drawing.Point(10, 12)
Me.Check1.Name = "Check1"
Me.Check1.Size = New System.Drawing.Size(440, 20)
Me.Check1.Text = "Surnames in capitals on screen"
Me.Check2.Location = New System.Drawing.Point(10, 36)
Me.Check2.Name = "Check2"
Me.Check2.Size = New System.Drawing.Size(440, 20)
Me.Check2.Text = "Surnames in upper case in the GEDCOM NAME line"
Me.Check3.Location = New System.Drawing.Point(10, 60)
Me.Check3.Name = "Check3"
Me.Check3.Size = New System.Drawing.Size(440, 20)
Me.Check3.Text = "A single click opens no person menu"
Me.Check4.Location = New System.Drawing.Point(10, 84)
Me.Check4.Name = "Check4"
Me.Check4.Size = New System.Drawing.Size(440, 20)
Me.Check4.Text = "Adoptive parents first in the ancestry chart"
Me.Check5.Location = New System.Drawing.Point(10, 108)
Me.Check5.Name = "Check5"
Me.Check5.Size = New System.Drawing.Size(440, 20)
Me.Check5.Text = "Leave hidden notes out of information pages"
Me.Check6.Location = New System.Drawing.Point(10, 132)
Me.Check6.Name = "Check6"
Me.Check6.Size = New System.Drawing.Size(440, 20)
Me.Check6.Text = "Show half-siblings in the wide family view"
Me.cmdok.Location = New System.Drawing.Point(285, 166)
Me.cmdok.Name = "cmdok"
Me.cmdok.Size = New System.Drawing.Size(80, 26)
Me.cmdok.Text = "OK"
Me.cmdok.UseVisualStyleBackColor = True
Me.cmdcancel.Location = New System.Drawing.Point(370, 166)
Me.cmdcancel.Name = "cmdcancel"
Me.cmdcancel.Size = New System.Drawing.Size(80, 26)
Me.cmdcancel.Text = "Cancel"
Me.cmdcancel.UseVisualStyleBackColor = True
Me.Controls.Add(Me.Check1)
Me.Controls.Add(Me.Check2)
Me.Controls.Add(Me.Check3)
Me.Controls.Add(Me.Check4)
Me.Controls.Add(Me.Check5)
Me.Controls.Add(Me.Check6)
Me.Controls.Add(Me.cmdok)
Me.Controls.Add(Me.cmdcancel)
Me.AcceptButton = Me.cmdok
Me.CancelButton = Me.cmdcancel
Me.ClientSize = New System.Drawing.Size(460, 202)
Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
Me.MaximizeBox = False
Me.MinimizeBox = False
Me.ShowInTaskbar = False
Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
Me.Name = "Form6"
Me.Text = "Miscellaneous Options"
Me.ResumeLayout(False)
Me.PerformLayout()

End Sub
#End Region 
End Class
