' Menu handlers on the main form switch it between display modes, start person and family entry,
' save name lists, show tutorial text and reload recent files. Each chart or search mode sets the
' shared mode number ms, then calls mnupafclosescreen_Click, which reads ms to decide which
' controls stay visible. The handler then shows one name list and a prompt asking the user to
' click a name. The shared flag tutor, set to 1 by the QuickTutor handlers, makes most other
' handlers bring the Form16 tutor window back to the front. The task string and the arrays resized
' here are module state that other routines read after these handlers return.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6.Support
Partial Friend Class Form1
	Inherits System.Windows.Forms.Form
	
	Public Sub mnuloadweb_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuloadweb.Click
		On Error Resume Next
		' The task flag is set before savenames runs so that routine can tell this save came from
		' the web menu; argument 1 is the same value the list-to-html handler passes.
		task = "web"
		Call savenames((1))
		' task is checked again after the call because savenames may empty it; an empty task means
		' the save did not finish, so the handler exits without the completion message.
		If task = "" Then Exit Sub
		' Clearing task here stops a later routine from treating a new action as a web save.
		task = ""
		Label2.Text = "Saving of html file complete ... please select from the menu or toolbar"
	End Sub
	
	Public Sub mnupafadd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnupafadd.Click
		On Error Resume Next
		' Any open chart is closed first, so its controls do not stay on screen behind the
		' new-person form.
		mnupafclosescreen_Click(mnupafclosescreen, New System.EventArgs())
		
		' A visible cancel button means another operation is still waiting for a name click; it is
		' cancelled before a new one starts.
		If cmdcancel.Visible Or cmdcancelfam.Visible Then
			cmdcancel_Click(cmdcancel, New System.EventArgs())
		End If
		
		' A True result from introlimit ends the handler before any form is opened or task is
		' changed.
		If introlimit() Then Exit Sub
		
		' One of the two name lists is shown, picked by validlist: 2 shows List2, any other value
		' shows List3. Nothing changes if either list is already visible.
		If Not (List2.Visible) And Not (List3.Visible) Then
			If validlist = 2 Then
				List2.Visible = True
			Else
				List3.Visible = True
			End If
		End If
		
		List4.Visible = True
		
		Dim mi As Short
		' The new person goes into the slot after ilast. If ilast is -1, mi is 0 and the handler
		' exits before task is set.
		mi = ilast + 1
		If mi = 0 Then Exit Sub
		task = "newperson"
		' form3moddisplay fills Form3mod for slot mi while task is "newperson".
		Call form3moddisplay((mi))
		
		Form3mod.Show()
		If tutor = 1 Then
			' The tutor's width is set to the main form's width minus Form3exp's width, worked out
			' in twips and converted back to pixels. Its Left is then set to 0 to pin it to the
			' left edge.
			Form16.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Me.Width) - VB6.PixelsToTwipsX(Form3exp.Width))
			Form16.Left = 0
			Form16.Show()
		End If
		If tutor = 1 Then Form16.Show()
		' Focus goes to the first text box so the user can type at once.
		Form3mod.Text1.Focus()
		
	End Sub
	
	''' <summary>
	''' There is no Handles clause, so this runs only when other code calls it.
	''' </summary>
	Public Sub mnupafaddressscreen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		On Error Resume Next
		
		If cmdcancel.Visible Or cmdcancelfam.Visible Then
			cmdcancel_Click(cmdcancel, New System.EventArgs())
		End If
		
		' screenaddress produces the address display once any pending operation has been
		' cancelled.
		Call screenaddress()
		If tutor = 1 Then Form16.Show()
	End Sub
	
	Public Sub mnupafalphord_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		On Error Resume Next
		' Form12 is closed and any chart removed before the identification list is rebuilt.
		Form12.Close()
		Label2.Text = "List of identification numbers ....  "
		btnchartclose_Click(btnchartclose, New System.EventArgs())
		' msord 2 goes with idlistsort; the numeric-order handler uses msord 1 with idlist2.
		msord = 2
		Label2.Text = "Click on a name or ... select from the menu or toolbar"
		Call idlistsort()
		If tutor = 1 Then
			' The tutor is placed so its right edge sits at 90% of the main form's width. For
			' example, with a form 10000 twips wide and a tutor 3000 twips wide, Left = 9000 -
			' 3000 = 6000 twips.
			Form16.Left = VB6.TwipsToPixelsX(0.9 * VB6.PixelsToTwipsX(Me.Width) - VB6.PixelsToTwipsX(Form16.Width))
			Form16.Show()
		End If
	End Sub
	
	''' <summary>
	''' This has the same body as mnupafasc_Click but no Handles clause.
	''' </summary>
	Public Sub mnupafascscreen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		
		On Error Resume Next
		
		If cmdcancel.Visible Or cmdcancelfam.Visible Then
			cmdcancel_Click(cmdcancel, New System.EventArgs())
		End If
		
		' ms must be 25 before the close routine runs: with 25, that routine leaves Picture1
		' visible and skips its own list restore and prompt.
		ms = 25
		scrn = 0
		mnupafclosescreen_Click(mnupafclosescreen, New System.EventArgs())
		' id and order are resized to indices 0..128 and their old contents are discarded, so the
		' next ancestry chart starts from empty arrays.
		ReDim id(128)
		ReDim order(128)
		Label2.Text = "Display of Ancestry Chart for ......(click on name)"
		ms = 25
		If Not (List2.Visible) And Not (List3.Visible) Then
			If validlist = 2 Then
				List2.Visible = True
			Else
				List3.Visible = True
			End If
		End If
		List4.Visible = True
		If tutor = 1 Then Form16.Show()
	End Sub
	
	Public Sub mnupafasc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnupafasc.Click
		
		On Error Resume Next
		
		If cmdcancel.Visible Or cmdcancelfam.Visible Then
			cmdcancel_Click(cmdcancel, New System.EventArgs())
		End If
		
		' Mode 25 is set before the close routine for the same reason as in mnupafascscreen_Click.
		ms = 25
		scrn = 0
		mnupafclosescreen_Click(mnupafclosescreen, New System.EventArgs())
		' ReDim without Preserve clears any earlier chart's id and order entries.
		ReDim id(128)
		ReDim order(128)
		Label2.Text = "Display of Ancestry Chart for ......(click on name)"
		ms = 25
		If Not (List2.Visible) And Not (List3.Visible) Then
			If validlist = 2 Then
				List2.Visible = True
			Else
				List3.Visible = True
			End If
		End If
		List4.Visible = True
		If tutor = 1 Then Form16.Show()
	End Sub
	
	''' <summary>
	''' Most handlers call this as their first step, with ms already holding the new mode. It hides
	''' chart controls and restores the name lists only for modes other than 25, 26 and 29.
	''' </summary>
	Public Sub mnupafclosescreen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnupafclosescreen.Click
		On Error Resume Next
		
		List5.Visible = False
		List6.Visible = False
		Panel1.Visible = False
		' In mode 26, List1 is emptied and kept visible for the descendants chart; in every other
		' mode it is hidden.
		If ms <> 26 Then
			List1.Visible = False
		Else
			List1.Items.Clear()
			List1.Visible = True
		End If
		' Picture1 survives only in mode 25, and Grid3 only in mode 29, so each chart mode keeps
		' the one surface it draws on.
		If ms <> 25 Then Picture1.Visible = False
		btnchartclose.Visible = False
		Command13.Visible = False
		Command13.Visible = False
		Command8.Visible = False
		Command16.Visible = False
		Command10.Visible = False
		Command15.Visible = False
		Command11.Visible = False
		Command9.Visible = False
		Button30.Visible = True
		Button31.Visible = True
		If ms <> 29 Then Grid3.Visible = False
		Dim a As Short
		' Elements 1 to 32 of the ident, hline and vline control arrays are hidden. Element 0, if
		' present, is left unchanged.
		For a = 1 To 32
			ident(a).Visible = False
			hline(a).Visible = False
			vline(a).Visible = False
		Next a
		' Outside the three chart modes no caller restores the name lists, so this routine shows
		' them and sets the general prompt itself.
		If ms <> 26 And ms <> 25 And ms <> 29 Then
			If Not (List2.Visible) And Not (List3.Visible) Then
				If validlist = 2 Then
					List2.Visible = True
				Else
					List3.Visible = True
				End If
			End If
			List4.Visible = True
			Label2.Text = "Please click on a name or ... select from the menu or toolbar"
		End If
		mnustrip.Visible = False
		' The close item is disabled once the chart screen has been cleared.
		mnupafclosescreen.Enabled = False
		If tutor = 1 Then Form16.Show()
	End Sub
	
	Public Sub mnupafdescgedone_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		' This forwards to the branch-save handler with a new EventArgs; no Handles clause is
		' attached.
		Call mnuloadsavebrone_Click(mnuloadsavebrone, New System.EventArgs())
	End Sub
	
	Public Sub mnupafdescgedret_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		' Like the handler above, this forwards to a save handler and passes no data of its own.
		Call mnuloadsavebrret_Click(mnuloadsavebrret, New System.EventArgs())
	End Sub
	
	Public Sub mnupafdescscreen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		On Error Resume Next
		
		If cmdcancel.Visible Or cmdcancelfam.Visible Then
			cmdcancel_Click(cmdcancel, New System.EventArgs())
		End If
		
		' With ms at 26, the close routine clears List1 and leaves it visible for the compact
		' descendants chart.
		ms = 26
		mnupafclosescreen_Click(mnupafclosescreen, New System.EventArgs())
		' The six working arrays are resized to indices 0..25 and emptied, and g is reset to 1, so
		' each new chart starts with a fresh counter and empty slots.
		ReDim k(25)
		ReDim famid(25)
		ReDim spouseid(25)
		ReDim zchildid(25)
		ReDim l(25)
		ReDim surx(25)
		g = 1
		Label2.Text = "Display of Compact Descendants Chart for ..... (click on name)  "
		
		ms = 26
		
		If Not (List2.Visible) And Not (List3.Visible) Then
			If validlist = 2 Then
				List2.Visible = True
			Else
				List3.Visible = True
			End If
		End If
		List4.Visible = True
		If tutor = 1 Then Form16.Show()
	End Sub
	
	Public Sub mnupafdesc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnupafdesc.Click
		On Error Resume Next
		
		If cmdcancel.Visible Or cmdcancelfam.Visible Then
			cmdcancel_Click(cmdcancel, New System.EventArgs())
		End If
		
		' The menu-bar version of the compact descendants handler; its steps and mode value match
		' mnupafdescscreen_Click.
		ms = 26
		
		mnupafclosescreen_Click(mnupafclosescreen, New System.EventArgs())
		
		' Without this reset, entries from an earlier chart would remain in k, famid, spouseid,
		' zchildid, l and surx.
		ReDim k(25)
		ReDim famid(25)
		ReDim spouseid(25)
		ReDim zchildid(25)
		ReDim l(25)
		ReDim surx(25)
		g = 1
		
		Label2.Text = "Display of Compact Descendants Chart for ..... (click on name)  "
		
		ms = 26
		
		If Not (List2.Visible) And Not (List3.Visible) Then
			If validlist = 2 Then
				List2.Visible = True
			Else
				List3.Visible = True
			End If
		End If
		List4.Visible = True
		If tutor = 1 Then Form16.Show()
	End Sub
	
	Public Sub mnupafdesctrad_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		On Error Resume Next
		
		If cmdcancel.Visible Or cmdcancelfam.Visible Then
			cmdcancel_Click(cmdcancel, New System.EventArgs())
		End If
		
		' Mode 29 makes the close routine keep Grid3, the surface used for the traditional tree.
		ms = 29
		mnupafclosescreen_Click(mnupafclosescreen, New System.EventArgs())
		' The traditional tree uses the same six 0..25 arrays and the g = 1 start as the
		' descendants chart.
		ReDim k(25)
		ReDim famid(25)
		ReDim spouseid(25)
		ReDim zchildid(25)
		ReDim l(25)
		ReDim surx(25)
		g = 1
		Label2.Text = "Display Traditional Family Tree for ..... (click on name)  "
		ms = 29
		If Not (List2.Visible) And Not (List3.Visible) Then
			If validlist = 2 Then
				List2.Visible = True
			Else
				List3.Visible = True
			End If
		End If
		List4.Visible = True
		If tutor = 1 Then Form16.Show()
	End Sub
	
	Public Sub mnupaftrad_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnupaftrad.Click
		On Error Resume Next
		
		If cmdcancel.Visible Or cmdcancelfam.Visible Then
			cmdcancel_Click(cmdcancel, New System.EventArgs())
		End If
		
		' The menu-bar version of the traditional tree handler, with the same mode value and array
		' resets.
		ms = 29
		
		mnupafclosescreen_Click(mnupafclosescreen, New System.EventArgs())
		ReDim k(25)
		ReDim famid(25)
		ReDim spouseid(25)
		ReDim zchildid(25)
		ReDim l(25)
		ReDim surx(25)
		g = 1
		Label2.Text = "Display Traditional Family Tree for ..... (click on name)  "
		
		ms = 29
		
		If Not (List2.Visible) And Not (List3.Visible) Then
			If validlist = 2 Then
				List2.Visible = True
			Else
				List3.Visible = True
			End If
		End If
		List4.Visible = True
		If tutor = 1 Then Form16.Show()
	End Sub
	
	Public Sub mnupafgroup_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnupafgroup.Click
		
		On Error Resume Next
		If cmdcancel.Visible Or cmdcancelfam.Visible Then
			cmdcancel_Click(cmdcancel, New System.EventArgs())
		End If
		
		' Mode 1 is not a chart mode, so the close routine restores the name lists and the general
		' prompt; the family-group prompt set below replaces that prompt.
		ms = 1
		
		mnupafclosescreen_Click(mnupafclosescreen, New System.EventArgs())
		
		' The wait cursor is shown during setup and put back to the default before the handler
		' ends.
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		If Not (List2.Visible) And Not (List3.Visible) Then
			If validlist = 2 Then
				List2.Visible = True
			Else
				List3.Visible = True
			End If
		End If
		List4.Visible = True
		Dim a As Short
		' famgroup slots 1 to 20 are zeroed so no member from a previous group carries over; slot
		' 0 is not touched.
		For a = 1 To 20
			famgroup(a) = 0
		Next a
		Text2.Visible = True
		ms = 1
		Label2.Text = "Form a family group - first click on name of one member of partnership or marriage"
		' Showing cmdcancelfam lets the user abandon the group. While it is visible, the other
		' handlers call cmdcancel_Click before starting their own work.
		cmdcancelfam.Visible = True
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		
		If tutor = 1 Then Form16.Show()
	End Sub
	
	Public Sub mnupafgroupform_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnupafgroupform.Click
		On Error Resume Next
		Dim mi As Short
		' task is set before Form4 is cleared and filled, so those routines see that a new family
		' is being created.
		task = "newfamily"
		Call form4clear()
		' ch is enlarged when the next family index would reach its upper bound. For example,
		' flast = 99 and UBound(ch) = 100 gives 100 >= 100, so enlargech runs before slot 100 is
		' used.
		If flast + 1 >= UBound(ch) Then enlargech()
		mi = flast + 1
		' form4fill loads slot mi; the labels set next replace its text with prompts for an empty
		' group.
		Call form4fill(mi)
		Form4.Text = "Create a New Family Group"
		Form4.Label9.Text = "Click button to add man/husband  >"
		Form4.spouselbl.Text = "Click button to add woman/wife  >"
		' The counter stays disabled while the buttons for picking the two partners are enabled,
		' so a group begins with its partners.
		Form4.NumericUpDown1.Enabled = False
		Form4.Command6.Enabled = True
		Form4.cmdspouse.Enabled = True
		Form4.childlist.Items.Clear()
		' The family number shown is flast + 1, the same value as mi.
		Form4.famlbl.Text = CStr(flast + 1)
		Form4.mardatetxt.Text = ""
		Form4.divdatetxt.Text = ""
		Form4.marplacetxt.Text = ""
		' Fixed defaults are set for the option arrays: index 1 of optmar and index 0 of Optdiv.
		Form4.optmar.Item(1).Checked = True
		Form4.Optdiv.Item(0).Checked = True
		Form4.Show()
	End Sub
	
	Public Sub mnupafidord_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		On Error Resume Next
		Form12.Close()
		Label2.Text = "List of identification numbers ....  "
		btnchartclose_Click(btnchartclose, New System.EventArgs())
		' msord 1 selects the list built by idlist2, matching the alphabetical handler's use of
		' msord 2.
		msord = 1
		Call idlist2()
		If tutor = 1 Then
			Form16.Left = VB6.TwipsToPixelsX(0.9 * VB6.PixelsToTwipsX(Me.Width) - VB6.PixelsToTwipsX(Form16.Width))
			Form16.Show()
		End If
	End Sub
	
	Public Sub mnupaflisthtm_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnupaflisthtm.Click
		' Argument 1 is the value the web-save handler passes before reporting an html file; the
		' text-list handler below passes 0.
		Call savenames((1))
	End Sub
	
	Public Sub mnupaflisttxt_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnupaflisttxt.Click
		Call savenames((0))
	End Sub
	
	Public Sub mnupafrel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnupafrel.Click
		On Error Resume Next
		' Mode 51 is set without calling the close routine, so any chart on screen stays visible
		' while the first name is chosen.
		ms = 51
		Label2.Text = "Search for relationship between - click on name of one individual"
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		If tutor = 1 Then Form16.Show()
		Exit Sub
L0: 
		Exit Sub
		Label2.Text = "Process cancelled " & ErrorToString() & " ... Please select from the menu or toolbar"
		
		If cmdcancel.Visible Or cmdcancelfam.Visible Then
			cmdcancel_Click(cmdcancel, New System.EventArgs())
		End If
		
		ms = 0
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		Resume L0
	End Sub
	
	Public Sub mnuquick1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuquick1.Click
		On Error Resume Next
		
		
		' The tutor is hidden before its title and text change, then shown again at the end with
		' the new session.
		Form16.Hide()
		Dim cr, tutorial As String
		Dim tlf, tlf2, tlf3, tlf4, tlf5, tlf6, tlf7, tlf8 As String
		tlf = "Note - If the tutor becomes hidden behind other forms, you can usually move or resize either the tutor or the other form by dragging the title bar or the edge of the form with the mouse."
		tlf2 = "1   Start a new Gedcom file - click on the 'New' icon (in the 'Start/Stop' box) with the left mouse button. A  form for an individual appears on the right side of the screen."
		tlf3 = "2   Fill in information about yourself in the white boxes (including selecting your gender by clicking on Male or Female) - use the Tab key or mouse to move from one box to another  (Note - the surname entered should be the name at birth or prior to marriage).  When you have finished entering your details click on OK."
		tlf4 = "3   A new individual form appears.  Fill in your spouse/partner's details (if you have one), and details of your children (if any) on subsequent forms.  Next you could enter information about your parents, brothers and sisters, cousins, grandparents, etc.  Clicking on the 'R' (repeat) button next to a field will copy information from a previous record to save you having to type surnames or addresses etc twice."
		tlf5 = "4   When you want to break off, click the 'cancel' button to stop more forms appearing."
		tlf6 = "5   If you need to re-display a person's form to add or correct information, just click on their name in the background list, and click on 'show details'."
		tlf7 = "6   If you need to add more individuals, just click on the '+' icon (in the 'Add / Link' box)."
		tlf8 = "7   Now save your data.  Click on the Save As.. 'disk' icon (in the 'Save Data' box), and the save as dialog will appear.  The initial default setting is for Teltaro to save your data in your '(My) Documents' folder.  Change 'untitled.ged' to a suitable filename - such as 'myfamily.ged', and click on Save.  Enter your name in the 'Originator' Form, and click on OK."
		Dim tlf9 As String
		tlf9 = "8   Time to end the first session - so click on the 'STOP' icon (in the 'Start / Stop' box), and then on 'Yes' to finish this session."
		' Each step becomes a paragraph because the pieces are joined with two CrLf pairs.
		cr = ControlChars.CrLf & ControlChars.CrLf
		tutorial = tlf & cr & tlf2 & cr & tlf3 & cr & tlf4 & cr & tlf5 & cr & tlf6 & cr & tlf7 & cr & tlf8 & cr & tlf9
		Form16.Text = "QuickTutor - Session 1 - Starting Off and Entering Data on Individuals"
		Form16.Text1.Text = tutorial
		' Setting tutor to 1 makes the other handlers in this form re-show Form16 after they
		' change the screen.
		tutor = 1
		Form16.Show()
	End Sub
	
	Public Sub mnuquick2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuquick2.Click
		On Error Resume Next
		
		' Session 2 uses the same hide, fill and show sequence as session 1, with steps 9 to 16.
		Form16.Hide()
		Dim cr, tutorial As String
		Dim tlf, tlf2, tlf3, tlf4, tlf5, tlf6, tlf7, tlf8 As String
		tlf = "Note - If the tutor becomes hidden behind other forms, you can usually move or resize either the tutor or the other form by dragging the title bar or the edge of the form with the mouse."
		tlf2 = "9    Load your saved file - click on the 'My Files' icon at the top of the 'Start/Stop' box on the toolbar, then click on 'myfamily.ged' (or whatever name you used for your file), and your file will load."
		tlf3 = "10   Individuals must now be linked into family groups so the program can work.  This is the most important part of the program, and you will use the Family Group form for each family group you make. A family group consists of a marriage (or partnership) between a man and a woman, and their children (if any)."
		tlf4 = "11   You could start with the family group which consists of your father, your mother, and you (and any siblings you may have).  Click on the 'Family Group' icon (in the 'Add / Link' box) to display the family group form.  Click on the first Add/Select button to show a list of men in the file;  if necessary, scroll down the list to find your father.  Double-click on your father's name, and your father's name will transfer onto the family form.  Now click on the other 'Add/Select' button to display a list of women - similarly, find your mother in the list, and double-click on her name, to transfer her name to the family form.   Next fill in any information you have about the relationship in the white boxes - whether, when and where they were married; if the marriage ended in divorce; and the source of your information. "
		tlf5 = "12   Finally (for this group), for each of you and your siblings (if any) click on the 'Add Child' button, and then double-click on the names (one at a time) in the list of people which appears .   You should click on 'Add Child' button and then double click the names in the order of their births (oldest first).   Once the family group is complete, click on 'OK'.   If you make a mistake you can click on 'Add/Select' to choose a different parent; or highlight a child's name and click on 'Detach Child' if you add a child in error.  Refer to the Help file if you get the order of childen incorrect."
		tlf6 = "13   You must now repeat steps 11 and 12 for every other family group - you and your partner and your children would be one group; your paternal grandparents and your father (and his siblings) would be another, and so on.    Keep on repeating steps 11 and 12 until all the individuals you have entered have been linked."
		tlf7 = "14   If you find you have missed out entering an individual during Session 1 you can, of course, just click on the '+' icon to add that person to the database.  If you find that you have got a family group wrong, you will need to see 'Help' or the manual to work out how to amend or re-order partners, or how to re-order, add, or delete children from an existing family group."
		tlf8 = "15   Now save your data again.  Click on the Save Now 'disk' icon (in the 'Save Data' box) if you are content to keep your original file name , alternatively, if you want to change or check the file name, click on the 'Save As..' disc icon and the save as dialog will appear.  Make sure the file box indicates 'myfamily.ged', and click on OK.  Click on 'Yes' to overwrite.  Click on 'OK' on the originator's form."
		Dim tlf9 As String
		tlf9 = "16   Time to end the second session - so click on the 'STOP' icon, and then on 'Yes' to finish this session."
		cr = ControlChars.CrLf & ControlChars.CrLf
		tutorial = tlf & cr & tlf2 & cr & tlf3 & cr & tlf4 & cr & tlf5 & cr & tlf6 & cr & tlf7 & cr & tlf8 & cr & tlf9
		Form16.Text = "QuickTutor - Session 2 - Linking People into Family Groups"
		Form16.Text1.Text = tutorial
		' tutor stays 1 after this, so later menu actions keep bringing the tutor window forward.
		tutor = 1
		Form16.Show()
	End Sub
	
	Public Sub mnuquick3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuquick3.Click
		On Error Resume Next
		
		' Session 3 joins eleven paragraphs, steps 17 to 26 after the note, using the same
		' separator.
		Form16.Hide()
		
		Dim cr, tutorial As String
		Dim tlf, tlf2, tlf3, tlf4, tlf5, tlf6, tlf7, tlf8 As String
		tlf = "Note - If the tutor becomes hidden behind other forms, you can usually move or resize either the tutor or the other form by dragging the title bar or the edge of the form with the mouse."
		tlf2 = "17   Load your saved file - click on 'File' on the Menu, and then on your file name at the bottom of the file menu.  Now we are going to use the program's functions, but first, we must set up some options for printed output."
		tlf3 = "18   The group of icons in the 'Options' box is used to set various options.  Click the page setup icon (at the top of the 'Options' box).  The current paper size, orientation and margins are shown; to chnage these, click on the 'Change Page Setup and Printer Selection' button in the middle of the form to display the standard Windows page setup form and adjust paper size, orientation, and margins (if necessary).   The 'Printer' button on the form opens a further Windows dialog box which allows printer choice and options to be accessed.  Close these forms, then click on fonts icon (middle right in the 'Options' box) to look through the various font names from the list until you find the one you want, then click on OK."
		tlf4 = "19   The 'Select items' icon (middle left in the 'Options' box) allows you to select the items to be included in printed charts and trees.  Whenever you save your data, these settings are saved as well, and are re-loaded when you next load your file."
		tlf5 = "20   Finding relationships - The search icon (men with question mark - in the middle of the 'Display, Save, and Print ...' box) allows you to find out how two people are related (if at all).  You can use it out of curiosity, or to test that you have entered family groups correctly.  Click on the icon, then on your name in the background list, then on the name of a second person.  (Alternatively, click on your name, then on 'Find relationship ..', then on a second name).  If you are related to that second person the program will display the relationship."
		tlf6 = "21   Ancestry Charts - Click on the 'A-chart' icon (in the 'Display, Save, and Print ...' box), then on your name in the background list.  (Alteratively, just click on your name and then on 'Show ancestry chart').  The screen will show your ancestry chart - your parents, grandparents, great grandparents  etc (provided they have been entered into the database and linked in family groups correctly).  If you want a printed version of the chart, just click on the 'Preview' button at the right end of the 'Display, Save, and Print ...' box; you will be shown a preview of the printed chart, and given the option to print it out (printer button at top left of preview window). "
		tlf7 = "22   Traditional Family Trees - Click on the 'FT-tree' icon (in the 'Display, Save, and Print ...' box), and then on a name in the background list.  (Alternatively, just click on a name on any display, and then on 'Show traditional family tree').  The screen will show a simplified family tree - the selected person and all their known descendants.  For a printed version just click on the 'Preview' button, as described above.  Traditional family trees can use a lot of paper, so the program also offers a more compact version, known as compact descendants charts.  Please note that you can click on any name in a displayed list or chart or tree, and display further charts for the selected person."
		tlf8 = "23   Compact Descendants Charts - Click on the 'CD-chart' icon (in the 'Display, Save, and Print ...' box), and then click on the name of one of your ancestors in the background list.  (Alternatively, just click on your ancestor's name and then on 'Show descendants chart').  The screen will display their descendants in a more compact form than the traditional family tree - their partners/spouses and their children with their partners/spouses and their children, etc.  If you want a printed version of the tree just click on the 'Preview' button, etc. Note that you can highlight individuals on charts by clicking on their names and then on 'Highlight individual' on the menu which appears."
		Dim tlf9 As String
		tlf9 = "24   Wide Family Group Display - Click on the 'FG-chart' icon (in the 'Display, Save, and Print ...' box).  A form will appear with the clicked-on person in the centre, surrounded by family members from the same generation and the three previous and the three following generations.  The chart can be printed (with preview) by selecting Preview button.  Click on the 'close chart' button to return to the main display."
		Dim tlf10 As String
		tlf10 = "25   Information Sheets - Click on a person's name in the background list, and then on 'show details'.  Their individual form will appear.  Click on the 'Print Page' button on the form, and then on 'OK'.  An information sheet for that person, including information on that person's parents, partners, and children will be print previewed.   Similar information can be saved as a text file or as an html file (web page) by clicking on the relevant buttons on the Full Details form."
		Dim tlf11 As String
		tlf11 = "26   In addition to saving your data as a gedcom file, you can also save your data as a complete website - click on 'globe/disk' icon (left/centre in the 'Save Data' box).   You will be asked to confirm that you want to produce a website file (click on OK); a Save file dialog box will appear.   You can accept or change the suggested file name, then click on 'Save'.   The saved file can be read by a web browser (such as Internet Explorer), or uploaded to a website (using appropriate FTP software).  Other menu items and icons allow you to print or save Address Lists and Index Lists.  That concludes the tutorial; the Help menus and the manual give more information on how to use the program, including aspects not included in the tutorial.  Enjoy using Teltaro.  Click on the 'STOP' icon, and then on 'Yes' when you want to finish this session."
		cr = ControlChars.CrLf & ControlChars.CrLf
		tutorial = tlf & cr & tlf2 & cr & tlf3 & cr & tlf4 & cr & tlf5 & cr & tlf6 & cr & tlf7 & cr & tlf8 & cr & tlf9 & cr & tlf10 & cr & tlf11
		Form16.Text = "QuickTutor - Session 3 - Using the Program's Functions"
		Form16.Text1.Text = tutorial
		tutor = 1
		Form16.Show()
	End Sub
	
	Public Sub mnurecentfile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnurecentfile.Click
		' ndx identifies which item of the recent-file menu array raised the click.
		Dim ndx As Short = mnurecentfile.GetIndex(eventSender)
		' Any error after this jumps to L0, which still tries the load but skips the
		' working-directory change.
		On Error GoTo L0
		' The Then branch is empty; only a missing file leads to the message and early exit.
		If My.Computer.FileSystem.FileExists(mnurecentfile(ndx).Text) Then
		Else
			MsgBox("File " & mnurecentfile(ndx).Text & " not found; the file may have been moved to another location or deleted.  Please choose a different file to load.", MsgBoxStyle.Exclamation, "File not found")
			Exit Sub
		End If
		Dim i As Short
		filedir = ""
		' The path is scanned backwards, down to position 2, for the last backslash, and filedir
		' takes the text before it. For example, "C:\fam\my.ged" finds "\" at position 7 and gives
		' "C:\fam".
		For i = Len(mnurecentfile(ndx).Text) To 2 Step -1
			If Mid(mnurecentfile(ndx).Text, i, 1) = "\" Then
				filedir = Mid(mnurecentfile(ndx).Text, 1, i - 1)
				Exit For
			End If
		Next
		
		' A path with no backslash after its first character leaves filedir empty, so the current
		' directory is used instead.
		If filedir = "" Then filedir = CurDir()
		System.IO.Directory.SetCurrentDirectory(filedir)
		' Both dialogs are given the chosen path, so the load reads it and a later save suggests
		' the same file.
		CMDialog1Open.FileName = mnurecentfile(ndx).Text
		CMDialog1Save.FileName = mnurecentfile(ndx).Text
		' ms is set to -44 just before the load handler is called.
		ms = -44
		Call mnuloadpaf_Click(mnuloadpaf, New System.EventArgs())
		Exit Sub
' Reached only after an error: the load runs with the same path and mode value but without setting
' the directory.
L0: 
		CMDialog1Open.FileName = mnurecentfile(ndx).Text
		CMDialog1Save.FileName = mnurecentfile(ndx).Text
		ms = -44
		Call mnuloadpaf_Click(mnuloadpaf, New System.EventArgs())
	End Sub
End Class
