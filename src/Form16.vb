Option Strict Off
Option Explicit On
Friend Class Form16
	Inherits System.Windows.Forms.Form
	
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
