Option Strict Off
Option Explicit On
Friend Class Form5
	Inherits System.Windows.Forms.Form

	Public Sub cmdok_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdok.Click
		' welcome reads Text5, Text1 and Text4 into the welcome page after this form closes. Close,
		' not Hide: a modal form that is only hidden leaves Form1 disabled under Mono.
		Me.Close()
	End Sub
End Class
