Option Strict Off
Option Explicit On
Friend Class Form2
	Inherits System.Windows.Forms.Form
	
	Private Sub Form2_VisibleChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.VisibleChanged
		' c stays "" unless a character is inserted, so Cancel or the title-bar button leaves
		' Form4 nothing to insert. Nothing starts highlighted.
		If Not Me.Visible Then Exit Sub
		c = ""
		Text1.SelectionStart = 0
		Text1.SelectionLength = 0
	End Sub
	
	Public Sub cmdok_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdok.Click
		' The user highlights a character by dragging across it. Trim drops the spaces that
		' separate the characters if the highlight takes one in.
		c = Trim(Text1.SelectedText)
		' actform 4: Form4 asked, so its Repeat Last Selection can now insert c again.
		If actform = 4 Then Form4.mnuspeccharrep.Enabled = True
		Me.Close()
	End Sub
	
	Private Sub cmdcancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdcancel.Click
		Me.Close()
	End Sub
End Class
