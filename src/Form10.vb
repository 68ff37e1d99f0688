Option Strict Off
Option Explicit On
Friend Class Form10
	Inherits System.Windows.Forms.Form
	
	Private Sub Form10_VisibleChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.VisibleChanged
		' Form4 sets idsel (the child) and idfam (the family) before it opens this form, which
		' shows the child's present status.
		If Not Me.Visible Then Exit Sub
		If fama(idsel) = idfam Then
			Option1.Checked = True
		Else
			Option2.Checked = True
		End If
	End Sub
	
	Public Sub cmdok_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdok.Click
		' fama marks the family that adopted the child. famc stays on the family that lists the
		' child, as a loaded file has it (fama = famc), so the ancestry chart still finds the
		' parents and shows "(a)". As when Form4 detaches a child, one no longer adopted here
		' keeps this family as its famc if it has no other.
		If Option1.Checked Then
			fama(idsel) = idfam
		ElseIf fama(idsel) = idfam Then
			fama(idsel) = 0
			If famc(idsel) = 0 Then famc(idsel) = idfam
		End If
		savepafflag = 1
		Me.Close()
	End Sub
	
	Private Sub cmdcancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdcancel.Click
		Me.Close()
	End Sub
End Class
