Option Strict Off
Option Explicit On
Friend Class Form7
	Inherits System.Windows.Forms.Form

	Private Sub cmdok_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdok.Click
		' The save reads Text1-Text4 into the SUBM record after this form closes. Close, not Hide:
		' a modal form that is only hidden leaves Form1 disabled under Mono.
		Me.Close()
	End Sub
End Class
