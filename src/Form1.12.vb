' Toolbar images and the main list on Form1, wired to the form's menu handlers and chart routines.
' Each image's MouseMove puts help text in Label3, and a click or mouse-up clears that text. The
' click or mouse-up then cancels any operation whose cancel button is showing, shows the image
' pressed with a Fixed3D border, calls the matching menu handler and restores the border.
' Double-clicks on the chart images replay the last chart by putting its mode in ms and its stored
' subject in idsel. The List1 handlers read an individual's number from the "[" in the item text
' into idsel, and while ms is nonzero SelectedIndexChanged passes the selection to the chart
' routine for that mode instead.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class Form1
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Label3 is cleared under Resume Next, and then a real handler is set. Any error raised inside
	''' mnusethebrew_Click then lands at SELECTERROR, which puts back the default cursor and the
	''' flat border without writing a status message.
	''' </summary>
	Private Sub Image23_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image23.Click
		On Error Resume Next
		Label3.Text = ""
		On Error GoTo SELECTERROR
		Image23.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Call mnusethebrew_Click(mnusethebrew, New System.EventArgs())
		Image23.BorderStyle = System.Windows.Forms.BorderStyle.None
		Exit Sub
SELECTERROR: 
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		Image23.BorderStyle = System.Windows.Forms.BorderStyle.None
	End Sub
	Private Sub Image23_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Image23.MouseMove
		' Converts WinForms values to VB6 codes. MouseButtons.Left (&H100000) \ &H100000 gives 1
		' and Right (&H200000) gives 2. Keys.Shift (&H10000) \ &H10000 gives 1, Control gives 2
		' and Alt gives 4. X and Y are turned from pixels into twips. Every mouse handler below
		' repeats this preamble.
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		Dim X As Single = Microsoft.VisualBasic.Compatibility.VB6.PixelsToTwipsX(eventArgs.X)
		Dim Y As Single = Microsoft.VisualBasic.Compatibility.VB6.PixelsToTwipsY(eventArgs.Y)
		Label3.Text = "Choose font, font size, text colours and Select/Activate Foreign/Religious Name option"
	End Sub
	Private Sub Image24_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Image24.MouseMove
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		Dim X As Single = Microsoft.VisualBasic.Compatibility.VB6.PixelsToTwipsX(eventArgs.X)
		Dim Y As Single = Microsoft.VisualBasic.Compatibility.VB6.PixelsToTwipsY(eventArgs.Y)
		Label3.Text = "Open existing file and append to data already in memory"
	End Sub
	Private Sub Image24_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Image24.MouseUp
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		Dim X As Single = Microsoft.VisualBasic.Compatibility.VB6.PixelsToTwipsX(eventArgs.X)
		Dim Y As Single = Microsoft.VisualBasic.Compatibility.VB6.PixelsToTwipsY(eventArgs.Y)
		On Error Resume Next
		' Disabling the image stops a second mouse-up from starting another load while this one
		' runs. Because of Resume Next, the re-enable at the end still runs even if the load
		' fails.
		Image24.Enabled = False
		' Or evaluates both sides, so cmdcancel_Click runs even when only cmdcancelfam is showing.
		If cmdcancel.Visible Or cmdcancelfam.Visible Then Call cmdcancel_Click(cmdcancel, New System.EventArgs())
		Label3.Text = ""
		Image24.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		' The toolbar only acts when the matching menu item is enabled, so it follows the menu's
		' availability.
		If mnuloadpafapp.Enabled = True Then Call mnuloadpafapp_Click(mnuloadpafapp, New System.EventArgs())
		Image24.BorderStyle = System.Windows.Forms.BorderStyle.None
		Image24.Enabled = True
	End Sub
	Private Sub Image25_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Image25.MouseMove
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		Dim X As Single = Microsoft.VisualBasic.Compatibility.VB6.PixelsToTwipsX(eventArgs.X)
		Dim Y As Single = Microsoft.VisualBasic.Compatibility.VB6.PixelsToTwipsY(eventArgs.Y)
		Label3.Text = "Save data on a family branch to file on disk - you will be prompted for name of 'root' person"
	End Sub
	Private Sub Image25_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Image25.MouseUp
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		Dim X As Single = Microsoft.VisualBasic.Compatibility.VB6.PixelsToTwipsX(eventArgs.X)
		Dim Y As Single = Microsoft.VisualBasic.Compatibility.VB6.PixelsToTwipsY(eventArgs.Y)
		On Error Resume Next
		If cmdcancel.Visible Or cmdcancelfam.Visible Then Call cmdcancel_Click(cmdcancel, New System.EventArgs())
		Label3.Text = ""
		Image25.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		If mnupaf.Enabled = True Then
			' Button holds the VB6 code from the preamble. A left release (1) saves one branch,
			' and any other button, such as right (2), goes to the multiple-branch save.
			If Button = VB6.MouseButtonConstants.LeftButton Then
				Call mnuloadsavebrone_Click(mnuloadsavebrone, New System.EventArgs())
			Else
				Call mnuloadsavemultbrone_Click(mnuloadsavemultbrone, New System.EventArgs())
			End If
		End If
		Image25.BorderStyle = System.Windows.Forms.BorderStyle.None
	End Sub
	Private Sub Image26_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image26.Click
		On Error GoTo TRADERROR1
		If cmdcancel.Visible Or cmdcancelfam.Visible Then Call cmdcancel_Click(cmdcancel, New System.EventArgs())
		Label3.Text = ""
		Image26.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		' Clearing ms takes List1_SelectedIndexChanged out of any pending chart mode before the
		' current screen is closed and a new tree is requested.
		ms = 0
		If mnupaf.Enabled = True Then
			Call mnupafclosescreen_Click(mnupafclosescreen, New System.EventArgs())
			Call mnupaftrad_Click(mnupaftrad, New System.EventArgs())
		End If
		Image26.BorderStyle = System.Windows.Forms.BorderStyle.None
		Exit Sub
' Errors raised in the menu handlers called above arrive here. The message goes to Label2 with
' ErrorToString, and the cursor is reset in case a busy cursor was left showing.
TRADERROR1: 
		Label2.Text = "Processing Cancelled " & ErrorToString() & " ... please select from the menu or toolbar"
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		Image26.BorderStyle = System.Windows.Forms.BorderStyle.None
	End Sub
	Private Sub image26_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image26.DoubleClick
		On Error GoTo TRADERROR1
		If cmdcancel.Visible Or cmdcancelfam.Visible Then Call cmdcancel_Click(cmdcancel, New System.EventArgs())
		Label3.Text = ""
		Image26.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		' tradp holds the subject of the last traditional tree, so while it is zero a double-click
		' does nothing. Mode 29 is one of the two values that List1_SelectedIndexChanged sends to
		' tradchart.
		If mnupaf.Enabled And tradp > 0 Then
			ms = 29
			idsel = tradp
			Call tradchart()
		End If
		Image26.BorderStyle = System.Windows.Forms.BorderStyle.None
		Exit Sub
TRADERROR1: 
		Label2.Text = "Processing Cancelled " & ErrorToString() & " ... please select from the menu or toolbar"
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		Image26.BorderStyle = System.Windows.Forms.BorderStyle.None
	End Sub
	Private Sub Image26_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Image26.MouseMove
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		Dim X As Single = Microsoft.VisualBasic.Compatibility.VB6.PixelsToTwipsX(eventArgs.X)
		Dim Y As Single = Microsoft.VisualBasic.Compatibility.VB6.PixelsToTwipsY(eventArgs.Y)
		Label3.Text = "Display traditional family tree - you will be prompted for subject's name  (Double click to re-display last tree)"
	End Sub
	Private Sub Image27_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image27.DoubleClick
		On Error GoTo PRINTERROR1
		If cmdcancel.Visible Or cmdcancelfam.Visible Then Call cmdcancel_Click(cmdcancel, New System.EventArgs())
		Label3.Text = ""
		Image27.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		If mnupaf.Enabled And tradp > 0 Then
			' Same replay as Image26's double-click, but with mode 21 instead of 29.
			' List1_SelectedIndexChanged also sends 21 to tradchart.
			ms = 21
			idsel = tradp
			Call tradchart()
		End If
		Image27.BorderStyle = System.Windows.Forms.BorderStyle.None
		Exit Sub
PRINTERROR1: 
		Label2.Text = "Printing Cancelled " & ErrorToString() & " ... please select from the menu or toolbar"
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		Image27.BorderStyle = System.Windows.Forms.BorderStyle.None
	End Sub
	Private Sub Image27_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Image27.MouseMove
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		Dim X As Single = Microsoft.VisualBasic.Compatibility.VB6.PixelsToTwipsX(eventArgs.X)
		Dim Y As Single = Microsoft.VisualBasic.Compatibility.VB6.PixelsToTwipsY(eventArgs.Y)
		Label3.Text = "Print traditional family tree  (double click to re-print last tree)"
	End Sub
	Private Sub Image28_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image28.Click
		' Passes straight to the find menu, with no cancel, border or help-text handling.
		Call mnufind_Click(mnufind, New System.EventArgs())
	End Sub
	Private Sub Image28_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Image28.MouseMove
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		Dim X As Single = Microsoft.VisualBasic.Compatibility.VB6.PixelsToTwipsX(eventArgs.X)
		Dim Y As Single = Microsoft.VisualBasic.Compatibility.VB6.PixelsToTwipsY(eventArgs.Y)
		Label3.Text = "Find/Go To Individual ..."
	End Sub
	Private Sub Image3_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Image3.MouseMove
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		Dim X As Single = Microsoft.VisualBasic.Compatibility.VB6.PixelsToTwipsX(eventArgs.X)
		Dim Y As Single = Microsoft.VisualBasic.Compatibility.VB6.PixelsToTwipsY(eventArgs.Y)
		Label3.Text = "Open existing GEDCOM file"
	End Sub
	Private Sub Image3_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Image3.MouseUp
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		Dim X As Single = Microsoft.VisualBasic.Compatibility.VB6.PixelsToTwipsX(eventArgs.X)
		Dim Y As Single = Microsoft.VisualBasic.Compatibility.VB6.PixelsToTwipsY(eventArgs.Y)
		On Error Resume Next
		' Guards against re-entry the same way Image24's mouse-up does. Here the load handler is
		' called without checking whether its menu item is enabled.
		Image3.Enabled = False
		If cmdcancel.Visible Or cmdcancelfam.Visible Then Call cmdcancel_Click(cmdcancel, New System.EventArgs())
		Label3.Text = ""
		Image3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Call mnuloadpaf_Click(mnuloadpaf, New System.EventArgs())
		Image3.BorderStyle = System.Windows.Forms.BorderStyle.None
		Image3.Enabled = True
	End Sub
	Private Sub Image4_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Image4.MouseMove
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		Dim X As Single = Microsoft.VisualBasic.Compatibility.VB6.PixelsToTwipsX(eventArgs.X)
		Dim Y As Single = Microsoft.VisualBasic.Compatibility.VB6.PixelsToTwipsY(eventArgs.Y)
		Label3.Text = "Save data (and option selections) to GEDCOM file on disk"
	End Sub
	Private Sub Image4_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Image4.MouseUp
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		Dim X As Single = Microsoft.VisualBasic.Compatibility.VB6.PixelsToTwipsX(eventArgs.X)
		Dim Y As Single = Microsoft.VisualBasic.Compatibility.VB6.PixelsToTwipsY(eventArgs.Y)
		On Error Resume Next
		If cmdcancel.Visible Or cmdcancelfam.Visible Then Call cmdcancel_Click(cmdcancel, New System.EventArgs())
		Label3.Text = ""
		Image4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		If mnuloadsavepaf.Enabled = True Then Call mnuloadsavepaf_Click(mnuloadsavepaf, New System.EventArgs())
		Image4.BorderStyle = System.Windows.Forms.BorderStyle.None
	End Sub
	Private Sub Image5_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Image5.MouseMove
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		Dim X As Single = Microsoft.VisualBasic.Compatibility.VB6.PixelsToTwipsX(eventArgs.X)
		Dim Y As Single = Microsoft.VisualBasic.Compatibility.VB6.PixelsToTwipsY(eventArgs.Y)
		Label3.Text = "Printer setup - Choose Printer, Paper Size and Orientation"
	End Sub
	Private Sub image6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image6.Click
		On Error Resume Next
		' Form12 is closed first. Under Resume Next, any error from that is skipped.
		Form12.Close()
		Label3.Text = ""
		Image6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		If mnupaf.Enabled = True Then
			Call btnchartclose_Click(btnchartclose, New System.EventArgs())
			' The close-screen handler is used only when it is enabled and validlist is 2.
			' Otherwise mnupafid_Click builds the numeric list. Image7 pairs the same test with
			' the value 3.
			If mnupafclosescreen.Enabled = True And validlist = 2 Then
				Call mnupafclosescreen_Click(mnupafclosescreen, New System.EventArgs())
			Else
				Call mnupafid_Click(mnupafid, New System.EventArgs())
			End If
		End If
		' Runs whether or not data is loaded, because it sits outside the mnupaf test.
		Call list4update()
		Image6.BorderStyle = System.Windows.Forms.BorderStyle.None
	End Sub
	Private Sub Image6_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Image6.MouseMove
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		Dim X As Single = Microsoft.VisualBasic.Compatibility.VB6.PixelsToTwipsX(eventArgs.X)
		Dim Y As Single = Microsoft.VisualBasic.Compatibility.VB6.PixelsToTwipsY(eventArgs.Y)
		Label3.Text = "Display individuals in numeric order"
	End Sub
	Private Sub Image7_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Image7.MouseMove
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		Dim X As Single = Microsoft.VisualBasic.Compatibility.VB6.PixelsToTwipsX(eventArgs.X)
		Dim Y As Single = Microsoft.VisualBasic.Compatibility.VB6.PixelsToTwipsY(eventArgs.Y)
		Label3.Text = "List Individuals in Alphabetic Order (left button to screen, right button to printer)"
	End Sub
	Private Sub Image7_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Image7.MouseUp
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		Dim X As Single = Microsoft.VisualBasic.Compatibility.VB6.PixelsToTwipsX(eventArgs.X)
		Dim Y As Single = Microsoft.VisualBasic.Compatibility.VB6.PixelsToTwipsY(eventArgs.Y)
		On Error Resume Next
		Form12.Close()
		Label3.Text = ""
		Image7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		If mnupaf.Enabled = True Then
			' When data is loaded, a right-button release leaves here. No list call, no
			' list4update and no border reset follows it.
			If Button = VB6.MouseButtonConstants.RightButton Then Exit Sub
			Call btnchartclose_Click(btnchartclose, New System.EventArgs())
			If mnupafclosescreen.Enabled = True And validlist = 3 Then
				Call mnupafclosescreen_Click(mnupafclosescreen, New System.EventArgs())
			Else
				Call mnupafidalphord_Click(mnupafidalphord, New System.EventArgs())
			End If
		End If
		Call list4update()
		Image7.BorderStyle = System.Windows.Forms.BorderStyle.None
	End Sub
	Private Sub Image8_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image8.Click
		On Error GoTo ASCEROR1
		' scrn is cleared before any cancel or chart call in this handler can run.
		scrn = 0
		If cmdcancel.Visible Or cmdcancelfam.Visible Then Call cmdcancel_Click(cmdcancel, New System.EventArgs())
		Label3.Text = ""
		Image8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		If mnupaf.Enabled = True Then Call mnupafasc_Click(mnupafasc, New System.EventArgs())
		Image8.BorderStyle = System.Windows.Forms.BorderStyle.None
		Exit Sub
ASCEROR1: 
		Label2.Text = "Processing Cancelled " & ErrorToString() & " ... please select from the menu or toolbar"
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		Image8.BorderStyle = System.Windows.Forms.BorderStyle.None
	End Sub
	Private Sub image8_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image8.DoubleClick
		On Error GoTo ASCEROR1
		If cmdcancel.Visible Or cmdcancelfam.Visible Then Call cmdcancel_Click(cmdcancel, New System.EventArgs())
		Label3.Text = ""
		Image8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		' ascendp is the last ancestry subject, and zero means there is no chart to replay.
		' List1_SelectedIndexChanged sends mode 25 (and 24) to ascendchart.
		If mnupaf.Enabled And ascendp > 0 Then
			ms = 25
			idsel = ascendp
			Call ascendchart()
		End If
		Image8.BorderStyle = System.Windows.Forms.BorderStyle.None
		Exit Sub
ASCEROR1: 
		Label2.Text = "Processing Cancelled " & ErrorToString() & " ... please select from the menu or toolbar"
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		Image8.BorderStyle = System.Windows.Forms.BorderStyle.None
	End Sub
	Private Sub Image8_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Image8.MouseMove
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		Dim X As Single = Microsoft.VisualBasic.Compatibility.VB6.PixelsToTwipsX(eventArgs.X)
		Dim Y As Single = Microsoft.VisualBasic.Compatibility.VB6.PixelsToTwipsY(eventArgs.Y)
		' While Image8 has a FixedSingle border, the help text is left unchanged.
		If Image8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle Then Exit Sub
		Label3.Text = "Display ancestry chart - you will be prompted for subject's name (Double click to re-display last chart)"
	End Sub
	Private Sub Image9_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image9.Click
		On Error GoTo DESEROR1
		If cmdcancel.Visible Or cmdcancelfam.Visible Then Call cmdcancel_Click(cmdcancel, New System.EventArgs())
		Label3.Text = ""
		Image9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		If mnupaf.Enabled = True Then Call mnupafdesc_Click(mnupafdesc, New System.EventArgs())
		Image9.BorderStyle = System.Windows.Forms.BorderStyle.None
		Exit Sub
DESEROR1: 
		Label2.Text = "Processing Cancelled " & ErrorToString() & " ... please select from the menu or toolbar"
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		Image9.BorderStyle = System.Windows.Forms.BorderStyle.None
	End Sub
	Private Sub image9_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image9.DoubleClick
		On Error GoTo DESEROR1
		If cmdcancel.Visible Or cmdcancelfam.Visible Then Call cmdcancel_Click(cmdcancel, New System.EventArgs())
		Label3.Text = ""
		Image9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		' descendp is the last descendants subject. List1_SelectedIndexChanged sends modes 26 and
		' 27 to descendchart.
		If mnupaf.Enabled And descendp > 0 Then
			ms = 26
			idsel = descendp
			Call descendchart()
		End If
		Image9.BorderStyle = System.Windows.Forms.BorderStyle.None
		Exit Sub
DESEROR1: 
		Label2.Text = "Processing Cancelled " & ErrorToString() & " ... please select from the menu or toolbar"
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		Image9.BorderStyle = System.Windows.Forms.BorderStyle.None
	End Sub
	Private Sub Image9_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Image9.MouseMove
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		Dim X As Single = Microsoft.VisualBasic.Compatibility.VB6.PixelsToTwipsX(eventArgs.X)
		Dim Y As Single = Microsoft.VisualBasic.Compatibility.VB6.PixelsToTwipsY(eventArgs.Y)
		Label3.Text = "Display compact descendants chart - you will be prompted for subject's name  (Double click to re-display last tree)"
	End Sub
	Private Sub Label2_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Label2.MouseMove, Me.MouseMove
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		Dim X As Single = Microsoft.VisualBasic.Compatibility.VB6.PixelsToTwipsX(eventArgs.X)
		Dim Y As Single = Microsoft.VisualBasic.Compatibility.VB6.PixelsToTwipsY(eventArgs.Y)
		' Moving over the status labels, the list or the form clears the toolbar help text.
		Label3.Text = ""
	End Sub
	''' <summary>
	''' Moving over the help label itself clears it, so the text never stays visible under the
	''' pointer.
	''' </summary>
	Private Sub Label3_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Label3.MouseMove
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		Dim X As Single = Microsoft.VisualBasic.Compatibility.VB6.PixelsToTwipsX(eventArgs.X)
		Dim Y As Single = Microsoft.VisualBasic.Compatibility.VB6.PixelsToTwipsY(eventArgs.Y)
		Label3.Text = ""
	End Sub
	''' <summary>
	''' Acts only when data is loaded and no chart mode is pending. If options(75) is 0, a single
	''' click opens the individual's menu. Otherwise the menu waits for list1_DoubleClick.
	''' </summary>
	Private Sub List1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List1.Click
		On Error Resume Next
		If mnupaf.Enabled = False Then Exit Sub
		If ms <> 0 Then Exit Sub
		If InStr(List1.Text, "[") > 0 Then
			' Val reads the leading digits after the first "[". For example "Smith, John [42]"
			' gives Mid "42]", which gives 42. Text with no digits there gives 0. A number too big
			' for Short raises an error that Resume Next skips, leaving i at 0, so the range test
			' fails.
			Dim i As Short = Val(Mid(List1.Text, InStr(List1.Text, "[") + 1))
			' Valid numbers run from 1 to ilast. idsel, selectindex, selecttext and listnumb are
			' set together so the individual menu sees a matching selection.
			If i > 0 And i <= ilast Then
				If ms = 0 Then
					idsel = i
					selectindex = List1.SelectedIndex
					selecttext = List1.Text
					listnumb = 1
					If options(75) = 0 Then Call showindimenu()
				End If
			End If
		End If
	End Sub
	''' <summary>
	''' Under Resume Next, SELECTERROR3 is only reached by the GoTo below or by falling through,
	''' never by an error. A nonzero ms skips the menu preparation and goes straight to the chart
	''' dispatch.
	''' </summary>
	Private Sub List1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List1.SelectedIndexChanged
		On Error Resume Next
		Dim ptr As Short
		If mnupaf.Enabled = False Then Exit Sub
		If ms <> 0 Then GoTo SELECTERROR3
		' With options(75) = 1, a plain selection prepares nothing, and the menu is left to the
		' click handlers.
		If options(75) = 1 Then Exit Sub
		If InStr(List1.Text, "[") > 0 Then
			ptr = Val(Mid(List1.Text, InStr(List1.Text, "[") + 1))
			If ptr > 0 And ptr <= ilast Then
				If ms = 0 Then
					idsel = ptr
					' All three chart items are enabled first and then turned off case by case, so
					' the state from a previous selection never carries over.
					mnustripancest.Enabled = True
					mnustripdesc.Enabled = True
					mnustriptrad.Enabled = True
					' With no famc or fama link recorded, there are no ancestors to chart.
					If famc(idsel) = 0 And fama(idsel) = 0 Then mnustripancest.Enabled = False
					'perform test to check whether modtree needed to disable descendants
					Dim z As Short = 0
					' Adds up the children over each of the person's zsp(idsel) families, indexed
					' through fams(f, idsel). For example, zsp = 2 with ch values 3 and 0 gives z
					' = 3, and both descendant items stay enabled.
					If zsp(idsel) > 0 Then
						Dim f As Short
						For f = 1 To zsp(idsel)
							z = z + ch(fams(f, idsel))
						Next 
					End If
					If z = 0 Then
						mnustripdesc.Enabled = False
						mnustriptrad.Enabled = False
					End If
					listnumb = 1
					mnustripblank3.Visible = False
					' param is a bit set. Bit 2 marks highlighting and bit 1 hides descendants.
					' For example, param = 3 shows both "Remove highlight" and "Show individual's
					' descendants".
					If param(idsel) And 2 Then
						mnustriphigh.Text = "Remove highlight from individual"
					Else
						mnustriphigh.Text = "Highlight individual on printout"
					End If
					If param(idsel) And 1 Then
						mnustriphide.Text = "Show individual's descendants"
					Else
						mnustriphide.Text = "Hide individual's descendants"
					End If
					selectindex = List1.SelectedIndex
					selecttext = List1.Text
					' The picture item is enabled when at least one of the three photoname slots,
					' 0 to 2, is filled.
					If photoname(0, idsel) = "" And photoname(1, idsel) = "" And photoname(2, idsel) = "" Then
						mnustrippic.Enabled = False
					Else
						mnustrippic.Enabled = True
					End If
					mnustripblank3.Visible = True
					' Leaving here keeps a successful plain selection out of the dispatch below.
					Exit Sub
				End If
			End If
		End If
SELECTERROR3: 
		' With a chart mode pending, the matching chart routine runs again and ms is left set. If
		' tutor is 1, Form16 is shown after each path.
		If ms = 25 Or ms = 24 Then
			Call ascendchart()
			If tutor = 1 Then Form16.Show()
			Exit Sub
		End If
		If ms = 26 Or ms = 27 Then
			Call descendchart()
			If tutor = 1 Then Form16.Show()
			Exit Sub
		End If
		If ms = 29 Or ms = 21 Then
			Call tradchart()
			If tutor = 1 Then Form16.Show()
			Exit Sub
		End If
		' Mode 28 passes the parsed number to form18fill without a range check. It stays 0 when
		' the text has no "[". This is the only mode this handler resets to 0.
		If ms = 28 Then
			If InStr(List1.Text, "[") > 0 Then ptr = Val(Mid(List1.Text, InStr(List1.Text, "[") + 1))
			Call form18fill(ptr)
			ms = 0
			If tutor = 1 Then Form16.Show()
			Exit Sub
		End If
		' Reached when ms is 0 but the text gave no valid number, or when ms holds a mode not
		' handled above. idsel changes only for a number in range before listclick runs.
		If InStr(List1.Text, "[") > 0 Then
			ptr = Val(Mid(List1.Text, InStr(List1.Text, "[") + 1))
			If ptr > 0 And ptr <= ilast Then idsel = ptr
		End If
		Call listclick()
		If tutor = 1 Then Form16.Show()
	End Sub
	''' <summary>
	''' Opens the individual menu whatever options(75) holds. It uses the same "[" parsing and range
	''' test as List1_Click.
	''' </summary>
	Private Sub list1_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List1.DoubleClick
		On Error Resume Next
		If mnupaf.Enabled = False Then Exit Sub
		If ms <> 0 Then Exit Sub
		If InStr(List1.Text, "[") > 0 Then
			Dim i As Short = Val(Mid(List1.Text, InStr(List1.Text, "[") + 1))
			If i > 0 And i <= ilast Then
				If ms = 0 Then
					idsel = i
					selectindex = List1.SelectedIndex
					selecttext = List1.Text
					listnumb = 1
					Call showindimenu()
				End If
			End If
		End If
	End Sub
	Private Sub List1_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles List1.MouseMove
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		Dim X As Single = Microsoft.VisualBasic.Compatibility.VB6.PixelsToTwipsX(eventArgs.X)
		Dim Y As Single = Microsoft.VisualBasic.Compatibility.VB6.PixelsToTwipsY(eventArgs.Y)
		Label3.Text = ""
	End Sub
End Class
