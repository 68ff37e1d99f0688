' Routes selection changes in the relative list boxes to one shared handler, and splits a long
' list into two columns. Each SelectedIndexChanged handler passes its own list to controlclick.
' controlclick reads a numeric id from the list's text and, depending on the form-level value ms,
' either hands off to listclick or updates the picture menu and calls showindimenu. arrangecols
' copies a source list into two target lists and uses options(27) to decide where the column break
' may fall. Both routines run under On Error Resume Next, so errors inside them are passed over
' without notice.
#Region "Imports Statements"
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System
Imports Microsoft.VisualBasic.Compatibility
Imports System.Drawing.Printing
Imports System.Data.Oledb
#End Region
Partial Friend Class Form1
Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
#End Region
	
	''' <summary>
	''' Every list handler below does the same thing: it forwards its own list box to controlclick.
	''' </summary>
	Private Sub lstmpatgtgrparents_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstmpatgtgrparents.SelectedIndexChanged
		controlclick(lstmpatgtgrparents)
	End Sub
	
	Private Sub lstnephews_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstnephews.SelectedIndexChanged
		controlclick(lstnephews)
	End Sub
	
	Private Sub lstpartners_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstpartners.SelectedIndexChanged
		controlclick(lstpartners)
	End Sub
	
	Private Sub lstpatcousins_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstpatcousins.SelectedIndexChanged
		controlclick(lstpatcousins)
	End Sub
	
	Private Sub lstpatgruncles_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstpatgruncles.SelectedIndexChanged
		controlclick(lstpatgruncles)
	End Sub
	
	Private Sub lstpatremcousins_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstpatremcousins.SelectedIndexChanged
		controlclick(lstpatremcousins)
	End Sub
	
	Private Sub lstpatuncles_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstpatuncles.SelectedIndexChanged
		controlclick(lstpatuncles)
	End Sub
	
	Private Sub lstsiblings_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstsiblings.SelectedIndexChanged
		controlclick(lstsiblings)
	End Sub
	
	Private Sub lstspgtgtnephews_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstspgtgtnephews.SelectedIndexChanged
		controlclick(lstspgtgtnephews)
	End Sub
	
	Private Sub lstspgtnephews_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstspgtnephews.SelectedIndexChanged
		controlclick(lstspgtnephews)
	End Sub
	
	Private Sub lstspnephews_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstspnephews.SelectedIndexChanged
		controlclick(lstspnephews)
	End Sub
	
	Private Sub lstspparents_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstspparents.SelectedIndexChanged
		controlclick(lstspparents)
	End Sub
	
	Private Sub lstspsiblings_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstspsiblings.SelectedIndexChanged
		controlclick(lstspsiblings)
	End Sub
	
	Sub controlclick(ByRef ctl As System.Windows.Forms.Control)
		On Error Resume Next
		' listnumb is reset to 0 on every call, even when the routine then returns early.
		listnumb = 0
		' Val stops at the first character that cannot be part of a number, so text such as "42
		' Name" gives 42. Empty text, or text starting with a letter, gives 0 and ends the
		' routine.
		idsel = Val(Trim(ctl.Text))
		If idsel = 0 Then
			exit sub
		End If


		' When ms is 51 or 52, listclick handles the selection instead, and the picture menu and
		' showindimenu are left untouched.
		If ms = 52 Or ms = 51 Then
			listclick()
            Exit Sub
		End If

		' The picture menu item is enabled if any of the three photoname slots for idsel holds a
		' name.
		If photoname(0, idsel) = "" And photoname(1, idsel) = "" And photoname(2, idsel) = "" Then
			mnustrippic.Enabled = False
		Else
			mnustrippic.Enabled = True
		End If
		showindimenu()
	End Sub
	
    Private Sub btnchartclose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnchartclose.Click
		' Closing reuses the close-screen menu handler, then brings Form3exp back to normal size
		' if it is visible.
		mnupafclosescreen_Click(mnupafclosescreen, New System.EventArgs())
		If Form3exp.Visible = True Then Form3exp.WindowState = System.Windows.Forms.FormWindowState.Normal
	End Sub
	
	''' <summary>
	''' Clears box1 and box2 and refills them from box0, putting the first part of box0 in box1 and
	''' the rest in box2.
	''' </summary>
	Sub arrangecols(ByRef box0 As System.Windows.Forms.ListBox, ByRef box1 As System.Windows.Forms.ListBox, ByRef box2 As System.Windows.Forms.ListBox)
		On Error Resume Next
		box1.Items.Clear()
		box2.Items.Clear()
		' A single item goes to box1 alone and box2 stays empty.
		If box0.Items.Count = 1 Then
			Compatibility.VB6.Support.SetItemString(box1, 0, Compatibility.VB6.Support.GetItemString(box0, 0))
			Exit Sub
		End If
		' The break starts near the middle, with the extra item going to the first column: 5 items
		' give Int(6 / 2) = 3, and 4 items give Int(5 / 2) = 2.
		splitps = VB.Int((box0.Items.Count + 1) / 2)
		' The break moves down past each line containing options(27) with a space on both sides,
		' so no such line starts the second column.
		Do While splitps < box0.Items.Count AndAlso InStr(Compatibility.VB6.Support.GetItemString(box0, splitps), " " & options(27) & " ") > 0
			splitps = splitps + 1
		Loop 
		' If every remaining line contains that text, the break runs off the end and the whole
		' list goes into box1.
		If splitps >= box0.Items.Count Then
			For i As Short = 0 To box0.Items.Count - 1
				Compatibility.VB6.Support.SetItemString(box1, i, Compatibility.VB6.Support.GetItemString(box0, i))
			Next 
		Else
			For i As Short = 0 To splitps - 1
				Compatibility.VB6.Support.SetItemString(box1, i, Compatibility.VB6.Support.GetItemString(box0, i))
			Next 
			For i As Short = splitps To box0.Items.Count - 1
				Compatibility.VB6.Support.SetItemString(box2, i - splitps, Compatibility.VB6.Support.GetItemString(box0, i))
			Next 
		End If
	End Sub
End Class
