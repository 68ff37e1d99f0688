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
		' As Form4 does when adoptive parents are added, a birth link to this family becomes the
		' adoption link. As when a child is detached, a child no longer adopted here keeps this
		' family as its birth family if it has no other.
		If Option1.Checked Then
			If famc(idsel) = idfam Then famc(idsel) = 0
			fama(idsel) = idfam
		ElseIf fama(idsel) = idfam Then
			fama(idsel) = 0
			If famc(idsel) = 0 Then famc(idsel) = idfam
		End If
		savepafflag = 1
		Me.Hide()
	End Sub
	
	Private Sub cmdcancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdcancel.Click
		Me.Hide()
	End Sub
End Class
