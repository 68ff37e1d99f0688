Option Strict Off
Option Explicit On
Friend Class Form16
	Inherits System.Windows.Forms.Form
	
	Private Sub Form16_VisibleChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.VisibleChanged
		' The session text opens at its start with nothing highlighted.
		If Not Me.Visible Then Exit Sub
		Text1.SelectionStart = 0
		Text1.SelectionLength = 0
	End Sub
	
	Private Sub Form16_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		' The title-bar button ends the tutor. The window is only hidden, so it keeps its session
		' text, and tutor = 0 stops the other commands showing it again until a session is chosen.
		If eventArgs.CloseReason = System.Windows.Forms.CloseReason.UserClosing Then
			eventArgs.Cancel = True
			Me.Hide()
			tutor = 0
		End If
	End Sub
End Class
