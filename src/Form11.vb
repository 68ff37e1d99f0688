Option Strict Off
Option Explicit On
Friend Class Form11
	Inherits System.Windows.Forms.Form

	' The save reads returntext and Text1 after this form closes: "retry" checks Text1 again,
	' "transfer" moves Text1 into the notes, "acceptall" and "transferall" answer every later
	' unrecognised date of that save, and any other value keeps Text1 as the date. Each button
	' closes the form, as one that is only hidden leaves Form1 disabled under Mono.
	Public Sub cmdok_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdok.Click
		returntext = "ok"
		Me.Close()
	End Sub

	Public Sub cmdretry_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdretry.Click
		returntext = "retry"
		Me.Close()
	End Sub

	Public Sub cmdtransfer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdtransfer.Click
		returntext = "transfer"
		Me.Close()
	End Sub

	Public Sub cmdacceptall_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdacceptall.Click
		returntext = "acceptall"
		Me.Close()
	End Sub

	Public Sub cmdtransferall_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdtransferall.Click
		returntext = "transferall"
		Me.Close()
	End Sub
End Class
