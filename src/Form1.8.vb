' Handlers for the chart buttons on the main form. Hover handlers put a hint in Label3. Command16
' and Command8 save the shown descendants chart as HTML or plain text, Command17 scrolls the
' ascendants chart, and Command2 to Command4 hide the chart or list. Both save handlers use the
' same steps: a default name, CMDialog1Save, checks on the program folder, "untitled" names and
' overwrites, then output to file number 1. They share the form-wide values idsel, descendp,
' filedir, initdir, family and subdate.
Imports Microsoft.VisualBasic.Compatibility

Partial Friend Class Form1
	Inherits System.Windows.Forms.Form

	Private Sub Command15_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Command15.MouseMove
		' Dividing by &H100000 turns the .NET mouse flags into the old button codes: Left
		' (&H100000) becomes 1 and Right (&H200000) becomes 2.
		Dim Button As Short = eventArgs.Button \ &H100000
		' Dividing by &H10000 turns the modifier flags into the old shift mask: Shift (&H10000)
		' becomes 1, Control (&H20000) becomes 2 and Alt (&H40000) becomes 4.
		Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		' The pixel position is converted to twips to match the old coordinate units.
		Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
		Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
		Label3.Text = "Save displayed chart as a html web page file (.htm) on disk"
	End Sub

	''' <summary>
	''' Writes the HTML head, lets descendchart produce the body, then adds a footer and closes file
	''' 1. File 1 must still be open when descendchart returns, because the footer is printed to it
	''' afterwards.
	''' </summary>
	Private Sub Command16_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command16.Click
		Dim oldtext, newfile As String
		Dim spacepos As Short
		Dim userinput As Short
		newfile = ""
		' Any failure from here jumps to savewebpage_err, which reports the error and closes file
		' 1.
		On Error GoTo savewebpage_err
		If tutor = 1 Then Form16.Show()
		Command16.Visible = False
		Command16.Visible = True
		' For task "web2" the title is built without asking, and the dialog and FileOpen are
		' skipped, so the caller must already have file 1 open.
		If task = "web2" Then
			title = "Descendants chart for " & RTrim(forenm(idsel)) & " " & RTrim(surnm(idsel))
			GoTo use_given_id
		End If
		idsel = descendp
		oldtext = Label2.Text
		Label2.Text = "Chart is being processed for saving as an html file on disc"
		' InputBox returns an empty string both on Cancel and on a cleared entry, and both are
		' treated as a cancelled save.
		title = InputBox("Enter title for chart", "Chart Title", "Descendants chart for " & RTrim(forenm(idsel)) & " " & RTrim(surnm(idsel)))
		If title = "" Then
			Cursor.Current = Cursors.Default
			Label2.Text = "Save cancelled ... click on a name or choose from the menu/toolbar"
			Exit Sub
		End If
enterfile2:
		CMDialog1Save.Filter = "html files|*.htm"
		' The default name is forename, surname and "descend" joined together, so "Mary Ann"
		' "Smith" gives "Mary AnnSmithdescend" before the spaces are removed.
		newfile = Trim(forenm(idsel)) & Trim(surnm(idsel)) & "descend"
		' Each pass removes the first remaining space, so "Mary AnnSmithdescend" becomes
		' "MaryAnnSmithdescend".
		While InStr(newfile, " ") > 0
			spacepos = InStr(newfile, " ")
			newfile = Strings.Left(newfile, spacepos - 1) & Mid(newfile, spacepos + 1)
		End While
		If Len(newfile) > 3 Then
			CMDialog1Save.FileName = newfile & ".htm"
		Else
			' The last three characters of the family file name are replaced, so "tree.ged"
			' becomes "tree.htm".
			CMDialog1Save.FileName = Strings.Left(family, Len(family) - 3) & "htm"
		End If
		' If this folder check fails, savewebpage2_err resumes at enterfile3, and the dialog opens
		' with filedir unchanged.
		On Error GoTo savewebpage2_err
		' A last-used folder equal to the program folder is swapped for My Documents before the
		' dialog opens.
		If filedir = My.Application.Info.DirectoryPath Then filedir = My.Computer.FileSystem.SpecialDirectories.MyDocuments
enterfile3:
		On Error GoTo savewebpage_err
		CMDialog1Save.InitialDirectory = filedir
		' The dialog's own overwrite prompt is off because the Yes/No check below does that job.
		CMDialog1Save.OverwritePrompt = False
		If CMDialog1Save.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
			Label2.Text = "Saving Cancelled ... please select from the menu or toolbar"
			Exit Sub
		End If
		' userinput starts at 1 (OK), so a save outside the program folder passes straight through
		' the next two checks.
		userinput = 1
		If CurDir() = initdir Then 'Checks that the folder is NOT the c:\program files\teltaro folder
			userinput = MsgBox("Your are choosing to save your file in the same folder as the Teltaro program." & "   You are strongly advised NOT to do this, as you may lose your data if you update the program at a future date." & "   You are recommended to save your file in the '(My) Documents' folder (or a sub-folder inside that folder) - by clicking on 'Cancel' and choosing a different location (for example, by clicking on the '(My) Documents' icon when the 'save as' dialog box re-appears.   If you wish, nevertheless, to save your file in the program folder, click on OK", MsgBoxStyle.OkCancel + MsgBoxStyle.Exclamation + MsgBoxStyle.DefaultButton2, "File Save Location Advice")
		End If
		' MsgBox returns 2 for Cancel, which rebuilds the default name and reopens the dialog.
		If userinput = 2 Then GoTo enterfile2
		' Names containing "untitled" in any letter case are refused, and the dialog opens again.
		If InStr(UCase(CMDialog1Save.FileName), "UNTITLED") > 0 Then
			MsgBox("Please choose a different name for your file", MsgBoxStyle.DefaultButton1 + MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "'Untitled' file")
			GoTo enterfile2
		ElseIf InStr(CMDialog1Save.FileName, ".") = 0 Then
			' Only a name with no dot at all gets ".htm" appended.
			CMDialog1Save.FileName = CMDialog1Save.FileName & ".htm"
		End If
		If My.Computer.FileSystem.FileExists(CMDialog1Save.FileName) = True Then 'File already exists - check whether user wishes to overwrite it
			userinput = MsgBox("File already exists, O.K. to overwrite? ", MsgBoxStyle.DefaultButton2 + MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Overwrite warning")
		End If
		' MsgBox returns 6 for Yes and 7 for No. If the file does not exist, userinput keeps its
		' earlier value of 1 and the save goes ahead.
		If userinput = 7 Then  'This checks if the user does NOT want to over-write existing version
			GoTo enterfile2
		End If
openfile:
		' Output mode creates the file or empties an existing one.
		FileOpen(1, CMDialog1Save.FileName, OpenMode.Output)
use_given_id:
		Cursor.Current = Cursors.WaitCursor
		' The 26-slot arrays (0 to 25) are reset and g is set to 1 before every chart build, so
		' that leftovers from an earlier chart are cleared.
		ReDim k(25), famid(25), spouseid(25), zchildid(25), l(25), surx(25)
		g = 1 'initialise the global variables for descendantchart subroutine
		PrintLine(1, "<HTML>")
		PrintLine(1, "<HEAD>")
		PrintLine(1, "<TITLE>" & title & "</TITLE>")
		PrintLine(1, "</HEAD>")
		' Outside "web2", idsel is reset to descendp, and the chart starts from the shown
		' descendants root.
		If task <> "web2" Then idsel = descendp
		descendchart()
		' The "web2" caller gets file 1 back open and without a footer, so it must write its own
		' footer and close the file.
		If task = "web2" Then Exit Sub
		PrintLine(1, "</FONT>")
		PrintLine(1, "<P>")
		' The footer gives only the file name, not the full path, in the font set in options(5).
		PrintLine(1, "<FONT FACE=""" & options(5) & """><SMALL><SMALL>This page " & System.IO.Path.GetFileName(CMDialog1Save.FileName) & " produced on " & VB6.Format(Now(), "Medium Date") & " using Teltaro v5.02</SMALL></SMALL></FONT>")
		PrintLine(1, "<BR>")
		PrintLine(1, "<FONT FACE=""" & options(5) & """><SMALL><SMALL>from file " & family & " updated " & subdate & "</SMALL></SMALL></FONT>")
		PrintLine(1, "</BODY></HTML>")
		FileClose(1)
		Label1.Text = "Gedcom format file " & family & " now in memory"
		Label2.Text = "Saving of html file complete ... please select from the menu or toolbar"
		Cursor.Current = Cursors.Default
		Exit Sub
savewebpage_err:
		' Error 53 (file not found) resumes at openfile and retries the open. Any other error
		' closes file 1, restores the cursor and reports the message.
		If Err.Number = 53 Then Resume openfile
		Label2.Text = "Saving Cancelled " & ErrorToString() & " ... please select from the menu or toolbar"
		FileClose(1)
		Cursor.Current = Cursors.Default
		MsgBox("Saving Cancelled ... " & ErrorToString() & " ...  Your chart has NOT been saved to disk", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Saving was unsuccessful")
		Exit Sub
savewebpage2_err:
		' Reached only from the folder check, it continues at the dialog step.
		Resume enterfile3
	End Sub

	Private Sub Command16_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Command16.MouseMove
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
		Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
		Label3.Text = "Save displayed chart as an html web page file (.htm) on disk"
	End Sub

	Private Sub Command17_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command17.Click
		' Command17 is a control array, and the index tells which person's box was clicked.
		Dim index As Short = Command17.GetIndex(eventSender)
		Dim j As Short
		On Error Resume Next '** need to include this otherwise error message comes up when you click on roots after doing an ascendants chart - reason not questioned **
		' A non-zero index pushes the current root id(1) onto scrollps and moves to the clicked
		' person. Index 0 pops back. For example, with scrn 0, clicking index 3 stores id(1) in
		' scrollps(1), sets scrn to 1 and selects id(3). Clicking index 0 then restores
		' scrollps(1) and sets scrn back to 0.
		If index <> 0 Then 'scroll up from the roots towards the descendants
			scrollps(scrn + 1) = id(1) 'save screen positions to array for reversing the scroll up
			scrn = scrn + 1
			idsel = id(index)
		Else
			idsel = scrollps(scrn)
			scrn = scrn - 1
		End If
		' Only boxes 16 to 31 are hidden here, and ascendchart shows again the ones it fills.
		For j = 16 To 31	'Deletes all the old labels
			Command17(j).Visible = False
		Next j
		' All 33 sets of name labels and connecting lines are hidden before the redraw.
		For j = 0 To 32
			ident(j).Visible = False
			hline(j).Visible = False
			vline(j).Visible = False
		Next j
		' id and order are cleared to 129 empty slots, which ascendchart fills for the new root.
		ReDim id(128), order(128)
		ascendchart()
	End Sub

	Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		' Command2 and Command3 both hand off to the close-screen menu handler.
		mnupafclosescreen_Click(mnupafclosescreen, New System.EventArgs())
	End Sub

	Private Sub Command2_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
		Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
		Label3.Text = "Hide tree/chart display and show background list"
	End Sub

	Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		mnupafclosescreen_Click(mnupafclosescreen, New System.EventArgs())
	End Sub

	Private Sub Command3_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
		Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
		Label3.Text = "Hide current list and show background list"
	End Sub

	Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		'Displays the list after it has been removed

		On Error Resume Next
		' The grid and the chart-only buttons are hidden first, so the list underneath can show.
		Grid3.Visible = False
		Grid3.SendToBack()
		btnchartclose.Visible = False
		Command13.Visible = False
		Command9.Visible = False
		' When ms is 25 or 26 the lists are left hidden. Otherwise validlist 2 picks List2 and any
		' other value picks List3, but only if neither is already showing.
		If ms <> 26 And ms <> 25 Then
			If List2.Visible = False And List3.Visible = False Then
				If validlist = 2 Then
					List2.Visible = True
				Else
					List3.Visible = True
				End If
			End If
			List4.Visible = True
			Label2.Text = "Data now loaded ... Click on a name or ... select from the menu or toolbar"
		End If
		' The close-screen menu is disabled, since no chart is open any more.
		mnupafclosescreen.Enabled = False
		If tutor = 1 Then Form16.Show()
	End Sub

	Private Sub Command4_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
		Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
		Label3.Text = "Hide traditional family tree and show background list"
	End Sub

	Private Sub Command5_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
		Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
		Label3.Text = "Print compact descendants chart on selected printer"
	End Sub

	Private Sub Command6_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
		Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
		Label3.Text = "Print traditional family tree on selected printer"
	End Sub

	''' <summary>
	''' Uses the same dialog and checks as the HTML save, but writes the lines of List1 as a plain
	''' text file.
	''' </summary>
	Private Sub Command8_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command8.Click
		Dim newfile, oldtext As String
		Dim userinput As Short
		On Error GoTo savetext_err
		If tutor = 1 Then Form16.Show()
		Command8.Visible = False
		Command8.Visible = True
		idsel = descendp
		oldtext = Label2.Text
		Label2.Text = "Chart is being processed for saving as text file on disc"
enterfile4:
		CMDialog1Save.Filter = "Text files|*.txt"
		' Unlike the HTML save, spaces in the default name are kept.
		newfile = Trim(forenm(idsel)) & Trim(surnm(idsel)) & "descend"
		If Len(newfile) > 3 Then
			CMDialog1Save.FileName = newfile & ".txt"
		Else
			CMDialog1Save.FileName = Strings.Left(family, Len(family) - 3) & "TXT"
		End If
		' A failure here resumes at enterfile41 and skips to the dialog.
		On Error GoTo savetext2_err
		If filedir = My.Application.Info.DirectoryPath Then filedir = My.Computer.FileSystem.SpecialDirectories.MyDocuments
enterfile41:
		On Error GoTo savetext_err
		CMDialog1Save.InitialDirectory = filedir
		CMDialog1Save.OverwritePrompt = False
		If CMDialog1Save.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
			Label2.Text = "Saving Cancelled ... please select from the menu or toolbar"
			Exit Sub
		End If
		userinput = 1
		If CurDir() = initdir Then 'Checks that the folder is NOT the c:\program files\teltaro folder
			userinput = MsgBox("Your are choosing to save your file in the same folder as the Teltaro program." & "   You are strongly advised NOT to do this, as you may lose your data if you update the program at a future date." & "   You are recommended to save your file in the '(My) Documents' folder (or a sub-folder inside that folder) - by clicking on 'Cancel' and choosing a different location (for example, by clicking on the '(My) Documents' icon when the 'save as' dialog box re-appears.   If you wish, nevertheless, to save your file in the program folder, click on OK", MsgBoxStyle.OkCancel + MsgBoxStyle.Exclamation + MsgBoxStyle.DefaultButton2, "File Save Location Advice")
		End If
		If userinput = 2 Then GoTo enterfile4
		If InStr(UCase(CMDialog1Save.FileName), "UNTITLED") > 0 Then
			MsgBox("Please choose a different name for your file", MsgBoxStyle.DefaultButton1 + MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "'Untitled' file")
			GoTo enterfile4
		ElseIf InStr(CMDialog1Save.FileName, ".") = 0 Then
			CMDialog1Save.FileName = CMDialog1Save.FileName & ".txt"
		End If
		If My.Computer.FileSystem.FileExists(CMDialog1Save.FileName) = True Then 'File already exists - check whether user wishes to overwrite it
			userinput = MsgBox("File already exists, O.K. to overwrite? ", MsgBoxStyle.DefaultButton2 + MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Overwrite warning")
		End If
		If userinput = 7 Then  'This checks if the user does NOT want to over-write existing version
			GoTo enterfile4
		End If
openfile4:
		FileOpen(1, CMDialog1Save.FileName, OpenMode.Output)
		Cursor.Current = Cursors.WaitCursor
		PrintLine(1, "Descendants chart for ... " & RTrim(forenm(idsel)) & " " & RTrim(surnm(idsel)) & "")
		' Each List1 entry becomes one line of text, in the order shown.
		For n = 0 To List1.Items.Count - 1
			PrintLine(1, VB6.GetItemString(List1, n))
		Next n
		PrintLine(1)
		PrintLine(1, "Chart produced from File " & family & " updated " & subdate)
		' The text footer gives the full path, while the HTML footer gives only the file name.
		PrintLine(1, "This text file, " & CMDialog1Save.FileName & ", saved on " & VB6.Format(Now(), "Medium Date") & " using Teltaro v5.02")
		FileClose(1)
		Label1.Text = "Gedcom format file " & family & " now in memory"
		Label2.Text = "Saving of text file complete ... please select from the menu or toolbar"
		Cursor.Current = Cursors.Default
		Exit Sub
savetext_err:
		' Error 53 retries the open at openfile4. Any other error cancels the save and closes file
		' 1.
		If Err.Number = 53 Then Resume openfile4
		Label2.Text = "Saving Cancelled " & ErrorToString() & " ... please select from the menu or toolbar"
		FileClose(1)
		Cursor.Current = Cursors.Default
		MsgBox("Saving Cancelled ... " & ErrorToString() & " ...  Your chart has NOT been saved to disk", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Saving was unsuccessful")
		Exit Sub
savetext2_err:
		' Reached only from the folder check, it continues at the dialog step.
		Resume enterfile41
	End Sub

	Private Sub Command8_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Command8.MouseMove
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
		Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
		Label3.Text = "Save displayed chart as a text file (.txt) on disk"
	End Sub
End Class
