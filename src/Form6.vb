Option Strict Off
Option Explicit On
Friend Class Form6
	Inherits System.Windows.Forms.Form
	
	Private Sub Form6_VisibleChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.VisibleChanged
		' Each box shows its option as it stands each time the form opens: 1 ticks it, and 0 or
		' an option never set leaves it clear.
		If Not Me.Visible Then Exit Sub
		Check1.Checked = (options(73) = 1)
		Check2.Checked = (options(74) = 1)
		Check3.Checked = (options(75) = 1)
		Check4.Checked = (options(76) = 1)
		Check5.Checked = (options(77) = 1)
		Check6.Checked = (options(78) = 1)
	End Sub
	
	Public Sub cmdok_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdok.Click
		' Stored as 0 or 1, the values the readers of these options test and the .FTR file holds.
		options(73) = CShort(Check1.CheckState)
		options(74) = CShort(Check2.CheckState)
		options(75) = CShort(Check3.CheckState)
		options(76) = CShort(Check4.CheckState)
		options(77) = CShort(Check5.CheckState)
		options(78) = CShort(Check6.CheckState)
		Me.Close()
	End Sub
	
	Private Sub cmdcancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdcancel.Click
		Me.Close()
	End Sub
End Class
