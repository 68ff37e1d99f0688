' Settings form code that switches between three tabbed panels, shows multi-part help text from
' the help menu, and previews fonts for the additional name field. The tab buttons form one
' control array: the clicked index picks one panel to show and records a matching word in the
' shared variable task. The four foreign-name option buttons and the combo box all write to the
' Label3 preview, and the option buttons also enable or disable the same four dependent controls.
' Ticking or clearing any of the listed check boxes reruns dimensions(), and Cancel just closes
' the form.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Friend Class formsetup
	Inherits System.Windows.Forms.Form
	
#Region "Windows Form Designer generated code "
	''' <summary>
	''' Designer-declared controls; WithEvents is what lets the Handles clauses below attach
	''' handlers to them.
	''' </summary>
	Public WithEvents Label24 As System.Windows.Forms.Label
	''' <summary>
	''' Check3, Label42 and Label24 are enabled or disabled as a group, together with Check11, by
	''' the foreign-name option buttons.
	''' </summary>
	Public WithEvents Check3 As System.Windows.Forms.CheckBox
	Public WithEvents Label42 As System.Windows.Forms.Label
	''' <summary>
	''' tabframe1, tabframe2 and tabframe3 are the three tab panels, and cmdtab_Click keeps exactly
	''' one of them visible at a time.
	''' </summary>
	Public WithEvents tabframe3 As System.Windows.Forms.Panel
	''' <summary>
	''' Combo1 is hidden unless Option4f is chosen, and whatever name it holds is applied to the
	''' Label3 preview.
	''' </summary>
	Public WithEvents Combo1 As System.Windows.Forms.ComboBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	''' <summary>
	''' Label3 is the preview label whose font and sample text the option buttons and Combo1
	''' rewrite.
	''' </summary>
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents tabframe2 As System.Windows.Forms.Panel
	Public WithEvents Check14 As System.Windows.Forms.CheckBox
	Public WithEvents Label17 As System.Windows.Forms.Label
#End Region 
	
	
	''' <summary>
	''' The index comes from the cmdtab control array: 0 shows tabframe1 and sets task to "page", 1
	''' shows tabframe2 with "foreign", and 2 shows tabframe3 with "options". Any other index falls
	''' through the Select and changes nothing.
	''' </summary>
	Private Sub cmdtab_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdtab.Click
		Dim Index As Integer = cmdtab.GetIndex(eventSender)
		
		Select Case Index
			Case 0
				tabframe1.Visible = True
				tabframe2.Visible = False
				tabframe3.Visible = False
				' BringToFront is called on top of setting Visible, so the chosen panel is drawn
				' above the others where the panels overlap.
				tabframe1.BringToFront()
				' task keeps the name of the tab last picked so that code outside this handler can
				' read it; each case exits straight after setting it.
				task = "page"
				Exit Sub
				
			Case 1
				tabframe1.Visible = False
				tabframe2.Visible = True
				tabframe3.Visible = False
				tabframe2.BringToFront()
				
				task = "foreign"
				Exit Sub
			Case 2
				tabframe1.Visible = False
				tabframe2.Visible = False
				tabframe3.Visible = True
				tabframe3.BringToFront()
				
				task = "options"
				Exit Sub
		End Select
		
	End Sub
	
	
	
	Private Sub HScroll2_Change()
		
	End Sub
	
	
	''' <summary>
	''' The help text is assembled from four strings and shown in two modal message boxes, so the
	''' second appears only after the first is dismissed.
	''' </summary>
	Public Sub mnuhelpfonts_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuhelpfonts.Click
		Dim s As String
		Dim z As String
		Dim w As String
		Dim y As String
		
		
		s = "To choose the fonts to be used on printed charts, click on the 'Fonts and Foreign Name Option' tab to display those options.   General Font information "
		s = s & "is dealt with in the left half of this form;  the right half sets up the Foreign/Religious Name option - see its own entry in the "
		s = s & "Help menu for more details.  As you change Font name, Size, and the Colours options, the 'Tree Title' and 'Family Member Names' text changes to show "
		s = s & "how the selected font, size, and colours will be used on the printed output."
		
		z = "The upper part of the form lists the fonts which are available on your computer.   Below the list the currently selected font is shown - and this will be reverted to "
		z = z & "if you choose 'Cancel'.   Just click on any of the fonts in the list to try them out - the text below changes to that font.   Note - some fonts are wider than others "
		z = z & "- so the number of names across a traditional family tree page may change when you choose a different font, even if you don't change the font size.   "
		
		w = "The up/down arrows in the middle section of the form allow you to vary the font size which will be used for the chart title, for the main body of your printed charts. "
		w = w & " Limits for the titles and main body are 12 to 32 points, and 6 to 20 points respectively."
		
		y = "The lower part of the form allows you to choose the colours to be used for the Title of the chart, and also the colour to use to highlight those people you have chosen "
		y = y & "to highlight.  (Highlighting is set by clicking on a name in the background list, and then on 'Highlight Individual').  You choose the colours to use by clicking "
		y = y & "on the blocks of colour - one in each row; the selected coloured block will be larger than its neighbours.   If you choose colours and use a monochrome "
		y = y & "printer, various shades of grey will be used."
		
		' Two vbLf characters put a blank line between the two paragraphs inside a single box.
		MsgBox(s & vbLf & vbLf & z, MsgBoxStyle.OkOnly, "Choosing Fonts, Font Sizes, and Font Colours   -   1")
		MsgBox(w & vbLf & vbLf & y, MsgBoxStyle.OkOnly, "Choosing Fonts, Font Sizes, and Font Colours   -   2")
		
	End Sub
	
	''' <summary>
	''' The foreign-name help is split into three strings, and each one gets its own message box,
	''' shown one after another.
	''' </summary>
	Public Sub mnuhelpforeign_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuhelpforeign.Click
		Dim y As String
		Dim x As String
		Dim v As String
		
		y = "To activate, or amend the Religious/Foreign Name Option, click on the 'Fonts and Foreign Name Option' tab to display those options.   General Font information "
		y = y & "is dealt with in the left half of this form;  the right half sets up the Foreign/Religious Name option. If activated, this additional name field can be used to store a further "
		y = y & "name (normally a religious or foreign name) for each individual.  The field will use either the same font as the rest of the file or any other available character set or "
		y = y & "font.  For example, provided you have correctly installed the Hebrew font, the additional field may be used to enter a person's Hebrew name - in Hebrew characters " 
		y = y & "typing from right to left."
		
		x = "If you click on omit, the facility will be disabled; clicking on any of the other options causes an additional name field to appear on the 'Add New Individual' and the "
		x = x & "'Show Individual's Details' forms.   If you click on 'Use Main Language/Font' the additional name field uses the same font as the rest of the display.  But you can choose to "
		x = x & "use a different font for this name field by clicking on either of the other two buttons.  ('Hebrew characters' will be greyed out if that font is not installed; if it is "
		x = x & "available clicking on it will choose Hebrew characters for the additional name field, typing from right to left.)   Clicking on the fourth option allows you to select "
		x = x & "a font from the list which appears."
		
		v = "If you enter Foreign/Religious Names, they will appear on printed descendants and ancestry charts (provided you choose this option in the Tree/Chart Options tab), "
		v = v & "and also when you print an individual's form."
		
		MsgBox(y, MsgBoxStyle.OkOnly, "The Foreign/Religious Name Facility  -  1")
		MsgBox(x, MsgBoxStyle.OkOnly, "The Foreign/Religious Name Facility  -  2")
		MsgBox(v, MsgBoxStyle.OkOnly, "The Foreign/Religious Name Facility  -  3")
	End Sub
	
	''' <summary>
	''' y, x and v are filled and shown once, then assigned new text for the later boxes. This reuse
	''' is safe only because each MsgBox call has already shown its text before the variable is
	''' overwritten.
	''' </summary>
	Public Sub mnuhelpoptions_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuhelpoptions.Click
		Dim y As String
		Dim x As String
		Dim v As String
		
		y = "The upper part of this form allows you to choose which items will appear on the printed descendants trees.  Some of the options also affect how trees are displayed "
		y = y & "on the screen (eg ID numbers always appear on the screen whether selected here or not).  You may also choose to limit the number of generations printed."
		x = "Where surnames are repeated from one generation to the next, these will be omitted from the printout, unless 'repeated names' is selected (ie ticked).  If cousins marry, "
		x = x & "their descendants will appear twice on the tree/chart - if 'repeated family branches' is ticked/checked.  The second appearance will be suppressed if this "
		x = x & "option is not selected.  Most of the other entries are self explanatory, except that you will not be able to select religious/foreign names unless this facility "
		x = x & "has been enabled on the Fonts and Foreign Name tab."
		
		MsgBox(y & vbLf & vbLf & x, MsgBoxStyle.OkOnly, "Choosing Content Options for Printed Trees and Charts -  1")
		
		v = "Teltaro automatically works out how much to indent one generation from the previous one for compact descendants charts, and how far apart to space individuals in traditional "
		v = v & "family tree listings, depending on the the width of your paper, the options selected, and your margin settings - if you wish, you can adjust the slider control (next "
		v = v & "to the OK and Cancel buttons) to fine tune the calculation to suit your personal preference.  Drag the square towards the left to compress the printout, or to the right "
		v = v & "to expand it.  Similarly, Teltaro calculates the height taken up by each generation on a traditional family tree, depending on the options selected (dates, places, etc), "
		v = v & "but you can fine-tune the height taken up by each generation, by adjusting the vertical slider.  The numbers by the sliders show you how many names and generations "
		v = v & "will appear on each page of a traditional family tree printout with the font and options you have selected."
		
		MsgBox(v, MsgBoxStyle.OkOnly, "Choosing Content Options for Printed Trees and Charts -  2")
		
		' The earlier value of y has already been displayed, so it is replaced here with the text
		' for the third box.
		y = "You may also change the symbol used to show a marriage or partnership from the default value of 'm' either to one of the other suggestions, or by typing a character (or "
		y = y & "string of characters, for example 'wed') in the right hand box.  If you choose any character other than 'm' marriage date (if selected) will be prefixed with an 'm' to make it "
		y = y & "clear what the date refers to."
		
		MsgBox(y, MsgBoxStyle.OkOnly, "Choosing Content Options for Printed Trees and Charts -  3")
		
		y = "The lower part of this form allows you to choose which items will appear on the printed ancestry trees.  Some of the options also affect how trees are displayed "
		y = y & "on the screen (eg ID numbers always appear on the screen whether selected here or not).  You may also choose to limit the number of generations printed (ancestry charts on "
		y = y & "screen always show 5 generations)."
		x = "You can only select religious/foreign names if that option has been enabled on the Fonts & Foreign Name tab."
		v = "Ancestry trees are always adjusted to fit onto a single page - you will need to use a very small font size to show more than six generations on an A4 or letter sheet."
		
		MsgBox(y & vbLf & vbLf & x & vbLf & vbLf & v, MsgBoxStyle.OkOnly, "Choosing Content Options for Printed Trees and Charts -  4")
	End Sub
	
	''' <summary>
	''' The overview text is shown as four consecutive boxes, one per string, each waiting for OK
	''' before the next one opens.
	''' </summary>
	Public Sub mnuhelpoverview_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuhelpoverview.Click
		
		Dim y As String
		Dim x As String
		Dim w As String
		Dim v As String
		
		
		y = "All of the 'customising' of Teltaro is carried out through the 'Settings' menu; and most of the changes which can be made are accessed through this form."
		x = "The Page Setup (from which Printer options can also be accessed), Font Selection, Foreign/Religious Name Option, and Tree/Chart Content Options are all accessed from this"
		x = x & " form.   These settings are located on three 'tabbed' displays within the form - you can transfer from one to another simply by clicking on each of the three tabs which run "
		x = x & "along the top of the main part of the form but, for convenience, the various items in the Settings menu (and the toolbar icons in the 'Options' box)) open this form with the "
		x = x & "relevant 'tab' showing - but all settings are available, irrespective of which menu item or icon was used to open the form."
		w = "Many of the settings on all three 'tabs' affect the number of names which will fit across the page on a printed Traditional Family Tree, and how many generations will fit into "
		w = w & "the page height, so these values are shown below the tabbed controls, next to the OK and Cancel buttons - as the user changes paper size, or font size, or content to "
		w = w & "include in trees, so the combined effect of these changes is shown at the foot of the form, allowing the user to review the impact of proposed changes before clicking on OK."
		v = "However, it is also possible for the user to deliberately spread names and generations out, or squeeze them closer together by using the sliders at the foot of the form.  Moving the "
		v = v & "slider to the right or upwards increases the space around each name and reduces the number of names and generations which will fit on a page; moving to the left or downwards "
		v = v & "increases the number of names and generations 'squeezed' onto the page, giving the user a high degree of control over the look of the output.   "
		v = v & "Note - the horizontal slider also changes the indent from one generation to the next for printed compact descendants charts."
		
		MsgBox(y, MsgBoxStyle.OkOnly, "Teltaro Program Settings - An Overview  -  1")
		MsgBox(x, MsgBoxStyle.OkOnly, "Teltaro Program Settings - An Overview  -  2")
		MsgBox(w, MsgBoxStyle.OkOnly, "Teltaro Program Settings - An Overview  -  3")
		MsgBox(v, MsgBoxStyle.OkOnly, "Teltaro Program Settings - An Overview  -  4")
		
	End Sub
	
	''' <summary>
	''' Page setup help joins two paragraphs into a single message box, with a blank line between
	''' them.
	''' </summary>
	Public Sub mnuhelppage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuhelppage.Click
		Dim s As String
		Dim x As String
		
		s = "To set the paper size and its orientation, and the size of margins, click on the 'Paper Size, Orientation, Margins' tab to display the current values of those options.   "
		s = s & "If you wish to modify any of these settings (or access the Printer settings dialog), please click on the 'Change Page Setup and Printer Selection' button, to cause the "
		s = s & "standard Windows Page Setup dialog to appear."
		x = "The paper sizes which you can choose from are those available for the current printer - if you have more than one printer you can click on the 'Printer' buttion to change printers "
		x = x & "or access any printer-specific properties.  If you modify any of the page settings, click on OK, and the new settings should be confirmed on the Teltaro options form."
		
		MsgBox(s & vbLf & vbLf & x, MsgBoxStyle.OkOnly, "Paper Size, Orientation, and Margins")
		
	End Sub
	
	''' <summary>
	''' CheckedChanged fires both for the button gaining its check and for the one losing it. The
	''' Checked test means only the newly selected button acts. This choice hides the font picker,
	''' blanks the preview, and disables the four dependent controls.
	''' </summary>
	Private Sub Option1f_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option1f.CheckedChanged
		If eventSender.Checked Then
			
			Combo1.Visible = False
			Label1.Visible = False
			Label3.Text = ""
			Check3.Enabled = False
			Label42.Enabled = False
			Check11.Enabled = False
			Label24.Enabled = False
			
		End If
	End Sub
	
	
	
	
	''' <summary>
	''' A failed font change here is skipped by Resume Next, which resumes at the statement after
	''' the failing one. So the sample text and the four enabled controls are still applied, even if
	''' the preview keeps its earlier font.
	''' </summary>
	Private Sub Option2f_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option2f.CheckedChanged
		If eventSender.Checked Then
			
			Combo1.Visible = False
			Label1.Visible = False
			On Error GoTo errhand
			' The preview font name is taken from options(5), so this choice shows whatever font
			' that setting holds.
			Label3.Font = VB6.FontChangeName(Label3.Font, options(5))
			Label3.Text = "abcdef"
			Check3.Enabled = True
			Label42.Enabled = True
			Check11.Enabled = True
			Label24.Enabled = True
			Exit Sub
			
errhand: 
			Resume Next
			
		End If
	End Sub
	
	''' <summary>
	''' This uses the fixed font name "Alefbet". Unlike Option2f, its error path has no Resume: it
	''' warns, clears the preview text and falls out of the If. That skips the enabling statements,
	''' so the four dependent controls keep the enabled state they had before.
	''' </summary>
	Private Sub option3f_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option3f.CheckedChanged
		If eventSender.Checked Then
			
			Combo1.Visible = False
			Label1.Visible = False
			On Error GoTo errhand
			Label3.Font = VB6.FontChangeName(Label3.Font, "Alefbet")
			Label3.Text = "YUIOP}"
			Check3.Enabled = True
			Label42.Enabled = True
			Check11.Enabled = True
			Label24.Enabled = True
			Exit Sub
errhand: 
			MsgBox("Selected font is not available for screen display")
			Label3.Text = ""
			
		End If
	End Sub
	
	''' <summary>
	''' This choice shows Combo1 so another font can be picked. The label reads "choose from:"
	''' unless options(41) equals 3, in which case the font named in Label4 is tried and the label
	''' changes to "change to:".
	''' </summary>
	Private Sub Option4f_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option4f.CheckedChanged
		If eventSender.Checked Then
			Combo1.Visible = True
			Label1.Text = "choose from:"
			Label1.Visible = True
			On Error GoTo errhand
			' Both statements after Then belong to the single-line If and run only when
			' options(41) equals 3.
			If options(41) = 3 Then Label3.Font = VB6.FontChangeName(Label3.Font, Label4.Text) : Label1.Text = "change to:"
			On Error GoTo errhand
			' This assignment runs whatever options(41) holds, so the font from options(91)
			' replaces any font set just above, unless this call itself fails.
			Label3.Font = VB6.FontChangeName(Label3.Font, options(91))
			Label3.Text = "abcdef"
			Check3.Enabled = True
			Label42.Enabled = True
			Check11.Enabled = True
			Label24.Enabled = True
			Exit Sub
errhand: 
			' The warning is only shown when Combo1 holds a non-blank name, so a failure with an
			' empty combo is passed over silently before Resume Next goes on.
			If Len(Trim(Combo1.Text)) > 0 Then MsgBox("Selected font is not available for screen display", MsgBoxStyle.Information, "Missing screen font")
			Resume Next
			
		End If
	End Sub
	
	''' <summary>
	''' Typing into or selecting in Combo1 reapplies the preview. On failure the message is shown
	''' and Resume Next still sets the sample text, which then appears in the previous font.
	''' </summary>
	Private Sub Combo1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo1.TextChanged
		On Error GoTo errhand
		Label3.Font = VB6.FontChangeName(Label3.Font, Combo1.Text)
		Label3.Text = "ABCDEF"
		Exit Sub
errhand: 
		MsgBox("Selected font is not available for screen display")
		Resume Next
	End Sub
	
	''' <summary>
	''' Same preview logic as Combo1_TextChanged. Picking a list item can change the text as well as
	''' the index, so the preview may be applied by both handlers.
	''' </summary>
	Private Sub Combo1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo1.SelectedIndexChanged
		On Error GoTo errhand
		Label3.Font = VB6.FontChangeName(Label3.Font, Combo1.Text)
		Label3.Text = "ABCDEF"
		Exit Sub
errhand: 
		MsgBox("Selected font is not available for screen display")
		Resume Next
	End Sub
	
	''' <summary>
	''' Each of these check box handlers does nothing except rerun dimensions(), so any tick or
	''' untick leads to a new call. Changing a box's Enabled state from the option buttons does not
	''' change its check state and so does not trigger this.
	''' </summary>
	Private Sub Check13_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Check13.CheckStateChanged
		dimensions()
	End Sub
	
	Private Sub Check2_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Check2.CheckStateChanged
		dimensions()
	End Sub
	
	Private Sub Check3_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Check3.CheckStateChanged
		dimensions()
	End Sub
	
	Private Sub Check4_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Check4.CheckStateChanged
		dimensions()
	End Sub
	
	Private Sub Check5_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Check5.CheckStateChanged
		dimensions()
	End Sub
	
	Private Sub Check6_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Check6.CheckStateChanged
		dimensions()
	End Sub
	
	Private Sub Check7_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Check7.CheckStateChanged
		dimensions()
	End Sub
	
	Private Sub Check8_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Check8.CheckStateChanged
		dimensions()
	End Sub
	
	''' <summary>
	''' Any error raised while closing is ignored because of On Error Resume Next, so Cancel never
	''' shows an error dialog.
	''' </summary>
	Private Sub cmdcancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdcancel.Click
		
		On Error Resume Next
		
		Me.Close()
		
	End Sub
	
	
End Class
