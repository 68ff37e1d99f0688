' Saves the ancestry chart of the person in ascendp as a standalone HTML page. The Command15 click
' handler asks for a title, suggests a file name built from that person's forenm and surnm, and
' runs the save dialog. The labels name1, name2 and name3 let it return to the dialog when the
' user declines a location, an 'Untitled' name or an overwrite, and let it retry the file open. It
' then writes a seven-column table whose 31 person cells come from asct(order(4)) through
' asct(order(124)) in steps of 4. Slash, backslash and bar cells draw the links between
' generations. Status text goes to Label2, and the values title, filedir, idsel, family, subdate
' and options(5), none declared here, are read or set along the way.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class Form1
	Inherits System.Windows.Forms.Form
	
	
	''' <summary>
	''' Err_Handler covers the whole procedure except the filedir adjustment just before name2,
	''' where Err_Resume applies instead. Every GoTo back to name1 rebuilds the suggested file name
	''' before the dialog opens again.
	''' </summary>
	Private Sub Command15_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command15.Click
		On Error GoTo Err_Handler
		
		' Show() does not wait for Form16 to close, so the save goes on whether or not tutor is 1.
		If tutor = 1 Then
			Form16.Show()
		End If
		Command15.visible = False
		Command15.visible = True
		
		' idsel is not declared here, so setting it to ascendp changes a value that outlives this
		' handler. The default title and file name below both look up this person.
		idsel = ascendp
		
		Dim Msgt As String
		
		Msgt = Label2.Text
		Label2.Text = "Chart is being processed for saving as an html file on disc"
		' InputBox returns an empty string both on Cancel and when the box is cleared, so either
		' way the next test stops the save. The title is kept in title for the page's <TITLE> and
		' heading.
		title = InputBox("Enter title for chart", "Chart Title", "Ancestry chart for " & RTrim(forenm(idsel)) & " " & RTrim(surnm(idsel)))
		If title = "" Then
			Cursor.Current = Cursors.Default
			Label2.Text = "Save cancelled ... click on a name or choose from the menu/toolbar"
			Exit Sub
		End If
		
' name1 is the restart point after a declined location warning, a declined overwrite or an
' 'Untitled' name. The file name is re-suggested each time, so a name typed in the dialog earlier
' is replaced.
name1: 
		CMDialog1Save.Filter = "html files|*.htm"
		
		Dim pos, retval As Short
		Dim name_Renamed As String
		
		' For example, forenm "A B " and surnm "C" trim and join to "A BCancest". The loop then
		' removes each space, first found first, giving "ABCancest" and the suggestion
		' "ABCancest.htm".
		name_Renamed = Trim(forenm(idsel)) & Trim(surnm(idsel)) & "ancest"
		
		Do While InStr(name_Renamed, " ") > 0
			pos = InStr(name_Renamed, " ")
			name_Renamed = Strings.Left(name_Renamed, pos - 1) & Mid(name_Renamed, pos + 1)
		Loop 
		
		If Len(name_Renamed) > 3 Then
			CMDialog1Save.FileName = name_Renamed & ".htm"
		Else
			CMDialog1Save.FileName = Strings.Left(family, Len(family) - 3) & "htm"
		End If
		
		' While filedir is checked, an error goes to Err_Resume, which resumes at name2, so a
		' failure here leaves filedir unchanged and the dialog still opens.
		On Error GoTo Err_Resume
		
		' A filedir equal to the program folder is replaced by the user's Documents folder. This
		' only changes where the dialog starts.
		If filedir = My.Application.Info.DirectoryPath Then filedir = My.Computer.FileSystem.SpecialDirectories.MyDocuments
		
name2: 
		On Error GoTo Err_Handler
		
		CMDialog1Save.InitialDirectory = filedir
		
		' The dialog's own overwrite prompt is turned off because the existence check below asks
		' its own Yes/No question.
		CMDialog1Save.OverwritePrompt = False
		If CMDialog1Save.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
			Label2.Text = "Saving Cancelled ... please select from the menu or toolbar"
			Exit Sub
		End If
		
		' retval starts at 1 so that, when neither message box is shown, neither the Cancel test
		' (2) nor the No test (7) sends control back to name1.
		retval = 1
		
		' The location test compares the process's current directory from CurDir() exactly with
		' initdir. Cancel is the default button, and choosing it returns 2.
		If CurDir() = initdir Then
			
			retval = MsgBox("Your are choosing to save your file in the same folder as the Teltaro program.   You are strongly advised NOT to do this, as you may lose your data if you update the program at a future date.   You are recommended to save your file" & " in the '(My) Documents' folder (or a sub-folder inside that folder) - by clicking on 'Cancel' and choosing a different location (for example" & ", by clicking on the '(My) Documents' icon when the 'save as' dialog box re-appears.   If you wish, nevertheless, to save your file in the program folder, click on OK", MsgBoxStyle.OKCancel + MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2, "File Save Location Advice")
		End If
		
		If retval = 2 Then GoTo name1
		
		' The match ignores case and looks at the whole path in FileName, folder names included.
		If InStr(UCase(CMDialog1Save.FileName), "UNTITLED") > 0 Then
			MsgBox("Please choose a different name for your file", MsgBoxStyle.Exclamation, "'Untitled' file")
			GoTo name1
		End If
		
		' .htm is appended only when there is no dot anywhere in the path.
		If InStr(CMDialog1Save.FileName, ".") = 0 Then
			CMDialog1Save.FileName = CMDialog1Save.FileName & ".htm"
		End If
		
		
		' No is the default here. No returns 7 and goes back to name1, while Yes returns 6 and
		' lets the output open below replace the file.
		If My.Computer.FileSystem.FileExists(CMDialog1Save.FileName) Then
			retval = MsgBox("File already exists, O.K. to overwrite? ", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Overwrite warning")
		End If
		
		If retval = 7 Then GoTo name1
		
name3: 
		' name3 is where Err_Handler resumes on error 53. Opening for output creates the file or
		' truncates an existing one, and file number 1 must not already be open elsewhere when
		' this runs.
		FileOpen(1, CMDialog1Save.FileName, OpenMode.Output)
		
		Cursor.Current = Cursors.WaitCursor
		
		' options(5) sets the font family both for every table cell, through the TD style rule,
		' and for the heading's FONT tag.
		PrintLine(1, "<HTML>")
		PrintLine(1, "<HEAD>")
		PrintLine(1, "<TITLE>" & title & "</TITLE>")
		PrintLine(1, "<STYLE>")
		PrintLine(1, "<!--")
		PrintLine(1, "   TD {font-family:" & options(5) & "}")
		PrintLine(1, "-->")
		PrintLine(1, "</STYLE>")
		PrintLine(1, "</HEAD>")
		PrintLine(1, "<BODY>")
		PrintLine(1, "<P>")
		PrintLine(1, "<FONT FACE=""" & options(5) & """><BIG><BIG><I><B>" & title & "</B></I></BIG></BIG></FONT>")
		PrintLine(1, "<P>")
		' The spacer row that follows fixes seven equal columns of 10%. The header row gives each
		' of the five generations a colour that its person cells reuse: subject #00ff00, parents
		' #00ff40, grandparents #80ff00, great-grandparents #ffffcc and great-great-grandparents
		' #ffff80.
		PrintLine(1, "<TABLE BORDER=0 CELLSPACING=1 CELLPADDING= 2 WIDTH= 95% HEIGHT = 95%>")
		PrintLine(1, "  <TR>")
		PrintLine(1, "   <TD bgcolor=#00ff00><SMALL><SMALL>subject</SMALL></SMALL></TD>")
		PrintLine(1, "   <TD bgcolor=#00ff40><SMALL><SMALL>parents</SMALL></SMALL></TD>")
		PrintLine(1, "   <TD bgcolor=#80ff00><SMALL><SMALL>grandparents</SMALL></SMALL></TD>")
		PrintLine(1, "   <TD bgcolor=#ffffcc><SMALL><SMALL>greatgrandparents</SMALL></SMALL></TD>")
		PrintLine(1, "   <TD COLSPAN=3 nowrap  bgcolor=#ffff80><SMALL><SMALL>greatgreatgrandparents</SMALL></SMALL></TD>")
		PrintLine(1, " </TR>")
		PrintLine(1, "  <TR>")
		PrintLine(1, "   <TD width= 10%></TD>")
		PrintLine(1, "   <TD width= 10%></TD>")
		PrintLine(1, "   <TD width= 10%></TD>")
		PrintLine(1, "   <TD width= 10%></TD>")
		PrintLine(1, "   <TD width= 10%></TD>")
		PrintLine(1, "   <TD width= 10%></TD>")
		PrintLine(1, "   <TD width= 10%></TD>")
		PrintLine(1, " </TR>")
		' Each row from here holds one person, asct(order(4 * k)), for k = 1 to 31 from top to
		' bottom. Odd k is a great-great-grandparent in column 5, and k = 2, 6, 10 and so on is a
		' great-grandparent in column 4. k = 4, 12, 20 and 28 are grandparents in column 3, k = 8
		' and 24 are parents in column 2, and k = 16 is the subject in column 1.
		PrintLine(1, " <TR>")
		PrintLine(1, "   <TD COLSPAN=3></TD>")
		PrintLine(1, "   <TD><P ALIGN=Right>")
		PrintLine(1, "     /</TD>")
		' To the left of a person, a right-aligned slash is the link rising from its child below,
		' and a backslash is the link falling from a child above. A bar carries a longer link
		' through rows that belong to other people. Person cells span three columns so that names
		' run to the right.
		PrintLine(1, "   <TD COLSPAN=3 nowrap  bgcolor=#ffff80>" & asct(order(4)) & "</TD>")
		PrintLine(1, " </TR>")
		PrintLine(1, " <TR>")
		PrintLine(1, "   <TD COLSPAN=3></TD>")
		' A person in row k and column c has parents in rows k - 2^(4-c) and k + 2^(4-c). Here
		' order(8) is in row 2, column 4, so its parents are order(4) and order(12).
		PrintLine(1, "   <TD COLSPAN=3 bgcolor=#ffffcc>" & asct(order(8)) & "</TD>")
		PrintLine(1, "   <TD></TD>")
		PrintLine(1, " </TR>")
		PrintLine(1, " <TR>")
		PrintLine(1, "   <TD COLSPAN=2></TD>")
		PrintLine(1, "   <TD><P Align=Right>")
		PrintLine(1, "     /</TD>")
		PrintLine(1, "   <TD><P Align=Right>")
		PrintLine(1, "     \</TD>")
		PrintLine(1, "   <TD COLSPAN=3 nowrap  bgcolor=#ffff80 >" & asct(order(12)) & "</TD>")
		PrintLine(1, " </TR>")
		PrintLine(1, " <TR>")
		PrintLine(1, "   <TD COLSPAN=2></TD>")
		PrintLine(1, "   <TD COLSPAN=3 bgcolor=#80ff00>" & asct(order(16)) & "</TD>")
		PrintLine(1, "   <TD></TD>")
		PrintLine(1, "   <TD></TD>")
		PrintLine(1, " </TR>")
		PrintLine(1, " <TR>")
		PrintLine(1, "   <TD></TD>")
		PrintLine(1, "   <TD><P Align=Right>")
		PrintLine(1, "     /</TD>")
		PrintLine(1, "   <TD><P Align=Right>")
		PrintLine(1, "     \</TD>")
		PrintLine(1, "   <TD><P Align=Right>")
		PrintLine(1, "     /</TD>")
		PrintLine(1, "   <TD COLSPAN=3 nowrap  bgcolor=#ffff80>" & asct(order(20)) & "</TD>")
		PrintLine(1, " </TR>")
		PrintLine(1, " <TR>")
		PrintLine(1, "   <TD></TD>")
		PrintLine(1, "   <TD><P Align=Right>")
		PrintLine(1, "     |</TD>")
		PrintLine(1, "   <TD></TD>")
		PrintLine(1, "   <TD COLSPAN=3 bgcolor=#ffffcc>" & asct(order(24)) & "</TD>")
		PrintLine(1, "   <TD></TD>")
		PrintLine(1, " </TR>")
		PrintLine(1, " <TR>")
		PrintLine(1, "   <TD></TD>")
		PrintLine(1, "   <TD><P Align=Right>")
		PrintLine(1, "     /</TD>")
		PrintLine(1, "   <TD COLSPAN=2><P Align=Right>")
		PrintLine(1, "     \</TD>")
		PrintLine(1, "   <TD COLSPAN=3 nowrap  bgcolor=#ffff80>" & asct(order(28)) & "</TD>")
		PrintLine(1, " </TR>")
		PrintLine(1, " <TR>")
		PrintLine(1, "   <TD></TD>")
		' order(32), in row 8, is the parent heading the upper half. Its parents are order(16) and
		' order(48), four rows away on each side.
		PrintLine(1, "   <TD COLSPAN=3 bgcolor=#00ff40>" & asct(order(32)) & "</TD>")
		PrintLine(1, "   <TD></TD>")
		PrintLine(1, "   <TD></TD>")
		PrintLine(1, "   <TD></TD>")
		PrintLine(1, " </TR>")
		PrintLine(1, " <TR>")
		PrintLine(1, "   <TD><P Align=Right>")
		PrintLine(1, "     /</TD>")
		PrintLine(1, "   <TD><P Align=Right>")
		PrintLine(1, "     \</TD>")
		PrintLine(1, "   <TD COLSPAN=2><P Align=Right>")
		PrintLine(1, "     /</TD>")
		PrintLine(1, "   <TD COLSPAN=3 nowrap  bgcolor=#ffff80>" & asct(order(36)) & "</TD>")
		PrintLine(1, " </TR>")
		PrintLine(1, " <TR>")
		PrintLine(1, "   <TD><P Align=Right>")
		PrintLine(1, "     |</TD>")
		PrintLine(1, "   <TD><P Align=Right>")
		PrintLine(1, "     |</TD>")
		PrintLine(1, "   <TD></TD>")
		PrintLine(1, "   <TD COLSPAN=3 bgcolor=#ffffcc>" & asct(order(40)) & "</TD>")
		PrintLine(1, "   <TD></TD>")
		PrintLine(1, " </TR>")
		PrintLine(1, " <TR>")
		PrintLine(1, "   <TD><P Align=Right>")
		PrintLine(1, "     |</TD>")
		PrintLine(1, "   <TD><P Align=Right>")
		PrintLine(1, "     \</TD>")
		PrintLine(1, "   <TD><P Align=Right>")
		PrintLine(1, "     /</TD>")
		PrintLine(1, "   <TD><P Align=Right>")
		PrintLine(1, "     \</TD>")
		PrintLine(1, "   <TD COLSPAN=3 nowrap  bgcolor=#ffff80>" & asct(order(44)) & "</TD>")
		PrintLine(1, " </TR>")
		PrintLine(1, " <TR>")
		PrintLine(1, "   <TD><P Align=Right>")
		PrintLine(1, "     |</TD>")
		PrintLine(1, "   <TD></TD>")
		PrintLine(1, "   <TD COLSPAN=3 bgcolor=#80ff00>" & asct(order(48)) & "</TD>")
		PrintLine(1, "   <TD></TD>")
		PrintLine(1, "   <TD></TD>")
		PrintLine(1, " </TR>")
		PrintLine(1, " <TR>")
		PrintLine(1, "   <TD><P Align=Right>")
		PrintLine(1, "     |</TD>")
		PrintLine(1, "   <TD COLSPAN=2><P Align=Right>")
		PrintLine(1, "     \</TD>")
		PrintLine(1, "   <TD><P Align=Right>")
		PrintLine(1, "     /</TD>")
		PrintLine(1, "   <TD COLSPAN=3 nowrap  bgcolor=#ffff80>" & asct(order(52)) & "</TD>")
		PrintLine(1, " </TR>")
		PrintLine(1, " <TR>")
		PrintLine(1, "   <TD><P Align=Right>")
		PrintLine(1, "     |</TD>")
		PrintLine(1, "   <TD COLSPAN=2></TD>")
		PrintLine(1, "   <TD COLSPAN=3 bgcolor=#ffffcc>" & asct(order(56)) & "</TD>")
		PrintLine(1, "   <TD></TD>")
		PrintLine(1, " </TR>")
		PrintLine(1, " <TR>")
		PrintLine(1, "   <TD><P Align=Right>")
		PrintLine(1, "     /</TD>")
		PrintLine(1, "   <TD COLSPAN=3><P Align=Right>")
		PrintLine(1, "     \</TD>")
		PrintLine(1, "   <TD COLSPAN=3 nowrap  bgcolor=#ffff80>" & asct(order(60)) & "</TD>")
		PrintLine(1, " </TR>")
		PrintLine(1, " <TR>")
		' The subject sits in the middle row, 16th of 31. The fifteen rows on each side hold one
		' parent's side of the tree: order(32) above and order(96) below.
		PrintLine(1, "   <TD COLSPAN=3 bgcolor=#00ff00>" & asct(order(64)) & "</TD>")
		PrintLine(1, "   <TD COLSPAN=3 ></TD>")
		PrintLine(1, "   <TD></TD>")
		PrintLine(1, " </TR>")
		PrintLine(1, " <TR>")
		PrintLine(1, "   <TD><P ALIGN=Right>")
		PrintLine(1, "     \</TD>")
		PrintLine(1, "   <TD></TD>")
		PrintLine(1, "   <TD></TD>")
		PrintLine(1, "   <TD><P ALIGN=Right>")
		PrintLine(1, "     /</TD>")
		PrintLine(1, "   <TD COLSPAN=3 nowrap  bgcolor=#ffff80>" & asct(order(68)) & "</TD>")
		PrintLine(1, " </TR>")
		PrintLine(1, " <TR>")
		PrintLine(1, "   <TD><P ALIGN=Right>")
		PrintLine(1, "     |</TD>")
		PrintLine(1, "   <TD></TD>")
		PrintLine(1, "   <TD></TD>")
		PrintLine(1, "   <TD COLSPAN=3 bgcolor=#ffffcc>" & asct(order(72)) & "</TD>")
		PrintLine(1, "   <TD></TD>")
		PrintLine(1, " </TR>")
		PrintLine(1, " <TR>")
		PrintLine(1, "   <TD><P ALIGN=Right>")
		PrintLine(1, "     |</TD>")
		PrintLine(1, "   <TD></TD>")
		PrintLine(1, "   <TD><P Align=Right>")
		PrintLine(1, "     /</TD>")
		PrintLine(1, "   <TD><P Align=Right>")
		PrintLine(1, "     \</TD>")
		PrintLine(1, "   <TD COLSPAN=3 nowrap  bgcolor=#ffff80 >" & asct(order(76)) & "</TD>")
		PrintLine(1, " </TR>")
		PrintLine(1, " <TR>")
		PrintLine(1, "   <TD><P ALIGN=Right>")
		PrintLine(1, "     |</TD>")
		PrintLine(1, "   <TD></TD>")
		PrintLine(1, "   <TD COLSPAN=3 bgcolor=#80ff00>" & asct(order(80)) & "</TD>")
		PrintLine(1, "   <TD></TD>")
		PrintLine(1, "   <TD></TD>")
		PrintLine(1, " </TR>")
		PrintLine(1, " <TR>")
		PrintLine(1, "   <TD><P ALIGN=Right>")
		PrintLine(1, "     |</TD>")
		PrintLine(1, "   <TD><P Align=Right>")
		PrintLine(1, "     /</TD>")
		PrintLine(1, "   <TD><P Align=Right>")
		PrintLine(1, "     \</TD>")
		PrintLine(1, "   <TD><P Align=Right>")
		PrintLine(1, "     /</TD>")
		PrintLine(1, "   <TD COLSPAN=3 nowrap  bgcolor=#ffff80>" & asct(order(84)) & "</TD>")
		PrintLine(1, " </TR>")
		PrintLine(1, " <TR>")
		PrintLine(1, "   <TD><P ALIGN=Right>")
		PrintLine(1, "     |</TD>")
		PrintLine(1, "   <TD><P Align=Right>")
		PrintLine(1, "     |</TD>")
		PrintLine(1, "   <TD></TD>")
		PrintLine(1, "   <TD COLSPAN=3 bgcolor=#ffffcc>" & asct(order(88)) & "</TD>")
		PrintLine(1, "   <TD></TD>")
		PrintLine(1, " </TR>")
		PrintLine(1, " <TR>")
		PrintLine(1, "   <TD><P ALIGN=Right>")
		PrintLine(1, "     \</TD>")
		PrintLine(1, "   <TD><P Align=Right>")
		PrintLine(1, "     /</TD>")
		PrintLine(1, "   <TD COLSPAN=2><P Align=Right>")
		PrintLine(1, "     \</TD>")
		PrintLine(1, "   <TD COLSPAN=3 nowrap  bgcolor=#ffff80>" & asct(order(92)) & "</TD>")
		PrintLine(1, " </TR>")
		PrintLine(1, " <TR>")
		PrintLine(1, "   <TD></TD>")
		PrintLine(1, "   <TD COLSPAN=3 bgcolor=#00ff40>" & asct(order(96)) & "</TD>")
		PrintLine(1, "   <TD></TD>")
		PrintLine(1, "   <TD></TD>")
		PrintLine(1, "   <TD></TD>")
		PrintLine(1, " </TR>")
		PrintLine(1, " <TR>")
		PrintLine(1, "   <TD></TD>")
		PrintLine(1, "   <TD><P Align=Right>")
		PrintLine(1, "     \</TD>")
		PrintLine(1, "   <TD COLSPAN=2><P Align=Right>")
		PrintLine(1, "     /</TD>")
		PrintLine(1, "   <TD COLSPAN=3 nowrap  bgcolor=#ffff80>" & asct(order(100)) & "</TD>")
		PrintLine(1, " </TR>")
		PrintLine(1, " <TR>")
		PrintLine(1, "   <TD></TD>")
		PrintLine(1, "   <TD><P Align=Right>")
		PrintLine(1, "     |</TD>")
		PrintLine(1, "   <TD></TD>")
		PrintLine(1, "   <TD COLSPAN=3 bgcolor=#ffffcc>" & asct(order(104)) & "</TD>")
		PrintLine(1, "   <TD></TD>")
		PrintLine(1, " </TR>")
		PrintLine(1, " <TR>")
		PrintLine(1, "   <TD></TD>")
		PrintLine(1, "   <TD><P Align=Right>")
		PrintLine(1, "     \</TD>")
		PrintLine(1, "   <TD><P Align=Right>")
		PrintLine(1, "     /</TD>")
		PrintLine(1, "   <TD><P Align=Right>")
		PrintLine(1, "     \</TD>")
		PrintLine(1, "   <TD COLSPAN=3 nowrap  bgcolor=#ffff80>" & asct(order(108)) & "</TD>")
		PrintLine(1, " </TR>")
		PrintLine(1, " <TR>")
		PrintLine(1, "   <TD></TD>")
		PrintLine(1, "   <TD></TD>")
		PrintLine(1, "   <TD COLSPAN=3 bgcolor=#80ff00>" & asct(order(112)) & "</TD>")
		PrintLine(1, "   <TD></TD>")
		PrintLine(1, "   <TD></TD>")
		PrintLine(1, " </TR>")
		PrintLine(1, " <TR>")
		PrintLine(1, "   <TD></TD>")
		PrintLine(1, "   <TD COLSPAN=2><P Align=Right>")
		PrintLine(1, "     \</TD>")
		PrintLine(1, "   <TD><P Align=Right>")
		PrintLine(1, "     /</TD>")
		PrintLine(1, "   <TD COLSPAN=3 nowrap  bgcolor=#ffff80>" & asct(order(116)) & "</TD>")
		PrintLine(1, " </TR>")
		PrintLine(1, " <TR>")
		PrintLine(1, "   <TD></TD>")
		PrintLine(1, "   <TD COLSPAN=2></TD>")
		PrintLine(1, "   <TD COLSPAN=3 bgcolor=#ffffcc>" & asct(order(120)) & "</TD>")
		PrintLine(1, "   <TD></TD>")
		PrintLine(1, " </TR>")
		PrintLine(1, " <TR>")
		PrintLine(1, "   <TD></TD>")
		PrintLine(1, "   <TD COLSPAN=3><P Align=Right>")
		PrintLine(1, "     \</TD>")
		' The last row, order(124), needs only the backslash from its child order(120) in the row
		' above.
		PrintLine(1, "   <TD COLSPAN=3 nowrap  bgcolor=#ffff80>" & asct(order(124)) & "</TD>")
		PrintLine(1, " </TR>")
		PrintLine(1, "</TABLE>")
		PrintLine(1, "<P>")
		' The footer names the file picked in the dialog.
		PrintLine(1, "<SMALL><SMALL>This page " & System.IO.Path.GetFileName(CMDialog1Save.FileName) & " produced on " & VB6.Format(Now, "Medium Date") & " using Teltaro v5.02</SMALL></SMALL>")
		PrintLine(1, "<BR>")
		' The second footer line records family and subdate as they stand in memory when the page
		' is written.
		PrintLine(1, "<SMALL><SMALL>from file " & family & " updated " & subdate & "</SMALL></SMALL>")
		PrintLine(1, "</FONT></BODY></HTML>")
		
		' Once file number 1 is closed, the labels report that the Gedcom file family is still
		' loaded and that the save finished.
		FileClose(1)
		Label1.Text = "Gedcom format file " & family & " now in memory"
		Label2.Text = "Saving of html file complete ... please select from the menu or toolbar"
		Cursor.Current = Cursors.Default
		Exit Sub
' Error 53 (file not found) from any statement this handler covers resumes at name3, so the open
' and all of the page writing run again from the start. Any other error closes file number 1,
' restores the cursor and reports ErrorToString() in Label2 and in a message box, leaving the
' chart unsaved.
Err_Handler: 
		If Err.Number = 53 Then
			Resume name3
		End If
		Label2.Text = "Saving Cancelled " & ErrorToString() & " ... please select from the menu or toolbar"
		FileClose(1)
		Cursor.Current = Cursors.Default
		MsgBox("Saving Cancelled ... " & ErrorToString() & " ...  Your chart has NOT been saved to disk", MsgBoxStyle.Exclamation, "Saving was unsuccessful")
		Exit Sub
' Err_Resume is reached only from the filedir adjustment. Resume name2 clears the error and
' carries on with the dialog setup.
Err_Resume: 
		Resume name2
	End Sub
End Class
