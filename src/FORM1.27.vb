' Form1 lays out its controls when resized, opens an individual's menu when a grid cell is
' double-clicked, records page-setup choices, and prints whichever view is visible. Print and
' setup share module-level state: PrintPageSettings, the margin variables in inches and
' millimetres, the options array, the ms flag and the current title. btnsetup_Click derives
' printablewidth and printableheight, which the tree branch of btnprint_Click reads.
' btnprint_Click picks its branch from which control is visible, asks for a title, and passes
' PrintDocument1 to the print dialog; an empty title ends it without printing.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Friend Class Form1
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Stacks the layout from the top down: Picture2 is a 100-pixel strip, Label2 sits below it,
	''' the views share the space below Label2, List4 sits just above Label1, and Label1 is pinned
	''' to the bottom. Label1.Top and List4.Top are set before the heights that are measured from
	''' them.
	''' </summary>
	Private Sub Form1_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
		
		
		
		Label1.Width = Me.Width
		Label1.Top = Me.Height - Label1.Height
		Label2.Width = Me.Width
		Picture2.Height = 100
		Label3.Height = 20
		' The twips round trip only scales the form width, so Label3 spans 98% of it from a 2%
		' inset; a 500-pixel form gives width 490 and left 10.
		Label3.Width = VB6.TwipsToPixelsX(0.98 * VB6.PixelsToTwipsX(Me.Width))
		Label3.Left = VB6.TwipsToPixelsX(0.02 * VB6.PixelsToTwipsX(Me.Width))
		Label2.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Picture2.Top) + VB6.PixelsToTwipsY(Picture2.Height))
		' Label3's bottom lines up with Picture2's bottom, so it overlays the strip, while Label2
		' starts just below it.
		Label3.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Picture2.Top) + VB6.PixelsToTwipsY(Picture2.Height) - VB6.PixelsToTwipsY(Label3.Height))
		
		List1.Width = Me.Width - 6
		List6.Width = List1.Width
		List2.Width = Me.Width - 6
		List3.Width = Me.Width - 6
		List4.Width = Me.Width - 6
		Grid3.Width = Me.Width - 6
		Panel1.Width = Me.Width - 6
		List1.Top = Picture2.Top + Picture2.Height + Label2.Height
		List6.Top = List1.Top
		List2.Top = Picture2.Top + Picture2.Height + Label2.Height
		List3.Top = Picture2.Top + Picture2.Height + Label2.Height
		Grid3.Top = Picture2.Top + Picture2.Height + Label2.Height
		Panel1.Top = Picture2.Top + Picture2.Height + Label2.Height
		' A Static local is initialised only once, so it keeps List4's height from the first
		' resize; each later resize scales from that base instead of compounding 15% (base 80
		' always gives 92).
		Static list4base As Integer = List4.Height
		List4.Height = VB6.TwipsToPixelsY(1.15 * VB6.PixelsToTwipsY(list4base))
		List4.Top = Me.Height - Label1.Height - List4.Height
		' List2 and List3 stop at List4, whereas List1, List6, Grid3 and Panel1 run down to Label1
		' and so cover List4's area.
		List2.Height = List4.Top - List2.Top
		List3.Height = List4.Top - List2.Top
		List1.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Label1.Top) - VB6.PixelsToTwipsY(List1.Top))
		List6.Height = List1.Height
		Grid3.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Label1.Top) - VB6.PixelsToTwipsY(List1.Top))
		Panel1.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Label1.Top) - VB6.PixelsToTwipsY(List1.Top))
		
		' Text2 exactly overlays List4.
		Text2.Left = List4.Left
		Text2.Width = List4.Width
		Text2.Top = List4.Top
		Text2.Height = List4.Height
		
		
		' List5 takes List3's position and width but List1's taller height.
		List5.Top = List3.Top
		List5.Height = List1.Height
		List5.Left = List3.Left
		List5.Width = List3.Width
		
		Picture1.Width = Me.Width - 6
		Picture1.Height = List1.Height
		Picture1.Top = List1.Top
		
	End Sub
	
	''' <summary>
	''' Takes the number after the first "[" in the selected cell as a person index, so "Smith [12]"
	''' gives Val("12]") = 12. Any failure, such as an empty selection, falls through On Error
	''' Resume Next, leaving gen at 0 and exiting.
	''' </summary>
	Private Sub grid3_DblClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Grid3.CellDoubleClick
		
		Dim grid3text As String
		Dim gen, x As Short
		
		On Error Resume Next
		
		grid3text = Grid3.SelectedCells.Item(0).FormattedValue.ToString
		
		If mnupaf.Enabled = False Then
			Exit Sub
		End If
		If ms <> 0 Then
			Exit Sub
		End If
		gen = 0
		x = InStr(grid3text, "[")
		If x > 0 Then
			gen = Val(Mid(grid3text, x + 1))
		End If
		
		' Only indices from 1 to ilast reach the menu.
		If gen <= 0 Or gen > ilast Then
			Exit Sub
		End If
		
		If ms <> 0 Then
			Exit Sub
		End If
		' showindimenu runs with idsel holding the chosen index.
		idsel = gen
		
		Call showindimenu()

	End Sub
	
	''' <summary>
	''' Page setup stores its result back in PrintPageSettings and derives margins and printable
	''' area from it.
	''' </summary>
	Sub btnsetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsetup.Click
		
		
		
		Try
			PageSetupDialog1.PageSettings = PrintPageSettings
			With PageSetupDialog1
				.Document = PrintDocument1
				.PageSettings = PrintPageSettings
			End With
			PageSetupDialog1.ShowDialog()
			PrintPageSettings = PageSetupDialog1.PageSettings
			Form3exp.PrintDialog1.PrinterSettings = PrintDialog1.PrinterSettings
			Form3exp.PrintDialog1.PrinterSettings = PrintDialog1.PrinterSettings
			curprinter = PrintPageSettings.PrinterSettings.PrinterName
			' PageSettings margins are in hundredths of an inch, so Margins.Left = 100 gives lmarg
			' 1 inch and lmargmm 25.4.
			lmarg = PrintPageSettings.Margins.Left / 100
			rmarg = PrintPageSettings.Margins.Right / 100
			tmarg = PrintPageSettings.Margins.Top / 100
			bmarg = PrintPageSettings.Margins.Bottom / 100
			lmargmm = 25.4 * lmarg
			rmargmm = 25.4 * rmarg
			tmargmm = 25.4 * tmarg
			bmargmm = 25.4 * bmarg
			' options(1) to (4) keep the margins in the .FTR, and setoptions reads them back.
			options(1) = lmarg : options(2) = tmarg : options(3) = rmarg : options(4) = bmarg
			
			curname = PrintPageSettings.PaperSize.PaperName
			curorient = "portrait"
			
			' PaperSize always gives portrait dimensions, so landscape swaps them: Letter (850 ×
			' 1100) with 100 margins gives 650 × 900 in portrait and 900 × 650 in landscape.
			If PrintPageSettings.Landscape = True Then
				
				curorient = "landscape"
				printableheight = PrintPageSettings.PaperSize.Width - PrintPageSettings.Margins.Top - PrintPageSettings.Margins.Bottom
				printablewidth = PrintPageSettings.PaperSize.Height - PrintPageSettings.Margins.Left - PrintPageSettings.Margins.Right
				
			Else
				curorient = "portrait"
				printablewidth = PrintPageSettings.PaperSize.Width - PrintPageSettings.Margins.Left - PrintPageSettings.Margins.Right
				printableheight = PrintPageSettings.PaperSize.Height - PrintPageSettings.Margins.Top - PrintPageSettings.Margins.Bottom
			End If
			
		Catch ex As Exception
			MessageBox.Show(ex.Message)
		End Try
		
	End Sub
	
	Private Sub btnprint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnprint.Click
		
		
		'----------------------------------------------------------------
		' /// Description:
		'    Prints a report without the use of Crystal 
		'    or other Report writing package.
		' /// Notes:
		'    Font sizes are overridden to achieve the longest line
		'    possible on a single page.
		'----------------------------------------------------------------
		
		
		Try
			If Panel1.Visible = True Then
				
				' Defaults to a one-page-wide family group with ms cleared; the search below may
				' change wfgtype to 2.
				wfgtype = 1
				ms = 0
				Dim pennsr As System.Drawing.Font = New Font(CStr(options(5)), textfontsize)
				Dim penitsr As System.Drawing.Font = New Font(CStr(options(5)), textfontsize, FontStyle.Italic)
				Dim penit As System.Drawing.Font = New Font(CStr(options(5)), titlefontsize, FontStyle.Italic)
				Dim pengr As System.Drawing.Graphics = CreateGraphics()
				pennsr.Dispose() : penitsr.Dispose() : penit.Dispose() : pengr.Dispose()
				Dim gh As Single
				' The eight relative groups go through arrangecols before widthneeded measures the
				' layout.
				arrangecols(lstpatcousins, lstpatcousins1, lstpatcousins2)
				arrangecols(lstmatcousins, lstmatcousins1, lstmatcousins2)
				arrangecols(lstnephews, lstnephews1, lstnephews2)
				arrangecols(lstgtnephews, lstgtnephews1, lstgtnephews2)
				arrangecols(lstgtgtnephews, lstgtgtnephews1, lstgtgtnephews2)
				arrangecols(lstspnephews, lstspnephews1, lstspnephews2)
				arrangecols(lstspgtnephews, lstspgtnephews1, lstspgtnephews2)
				arrangecols(lstspgtgtnephews, lstspgtgtnephews1, lstspgtgtnephews2)
				
				' Adjust fontsize to maximize length of lines - based on single column eg source details as longest lines
				widthneeded(textfontsize, 1)
				Dim ans As String
				' The user's orientation is saved as a string because the fit search overwrites
				' PrintPageSettings.Landscape; every exit path below uses ans to restore it.
				If PrintPageSettings.Landscape = True Then
					ans = "True"
				Else
					ans = "false"
				End If
				
				Dim pennsr2 As System.Drawing.Font
				Dim penitsr2 As System.Drawing.Font
				Dim i As Integer
				
				'wfgfontsize is initialised to textfontsize for use later, and in case the wfg is not printable
				wfgfontsize = textfontsize
				Dim pgwidth As Int16
				' Tries layouts in this order: one page portrait, one page landscape, two pages
				' portrait (against halfwidth), two pages landscape, then a smaller font.
				PrintPageSettings.Landscape = False
				pgwidth = PrintPageSettings.PaperSize.Width - PrintPageSettings.Margins.Left - PrintPageSettings.Margins.Right
				
				If pgwidth > reqwidth Then
					wfgtype = 1
				Else
					PrintPageSettings.Landscape = True
					pgwidth = PrintPageSettings.PaperSize.Height - PrintPageSettings.Margins.Left - PrintPageSettings.Margins.Right
					
					If pgwidth > reqwidth Then
						wfgtype = 1
					Else
						PrintPageSettings.Landscape = False
						pgwidth = PrintPageSettings.PaperSize.Width - PrintPageSettings.Margins.Left - PrintPageSettings.Margins.Right
						If pgwidth > halfwidth Then
							
							wfgtype = 2
							MsgBox("The Wide Family Group Listing will be Two Pages Wide", MsgBoxStyle.Exclamation, "Wide Family Group Listing")
							
						Else
							
							PrintPageSettings.Landscape = True
							pgwidth = PrintPageSettings.PaperSize.Height - PrintPageSettings.Margins.Left - PrintPageSettings.Margins.Right
							
							If pgwidth > halfwidth Then
								wfgtype = 2
								MsgBox("The Wide Family Group Listing will be Two Pages Wide", MsgBoxStyle.Exclamation, "Wide Family Group Listing")
							Else
								'width/halfwidth represents average number of characters per column (based on textfontsize)
								gh = Int(((pgwidth / halfwidth) * textfontsize) - 0.2)
								'If the specific page width allows more than 6 characters per column under the standard 2 page wide print format, we use that information
								'to set a new font size for the wfg
								If gh >= 6 Then
									wfgfontsize = gh
									MsgBox(" A font size of " & Int(gh) & " and two page width has been selected to fit the Wide Family group printout.", MsgBoxStyle.Exclamation, "Reduced Font Size selected")
									Cursor.Current = Cursors.Default 'back to nornal cursor
									wfgtype = 2
								Else
									'alerted to large size paper or small font size, but it the paper cannot accommodate the wfg
									Dim sysreq As Single = halfwidth + PrintPageSettings.Margins.Left + PrintPageSettings.Margins.Right
									' sysreq is in hundredths of an inch: halfwidth 1000 plus
									' margins of 200 reports Int(12) + 1 = 13 inches and
									' Int(305.8) = 305 mm.
									MsgBox("Paper width insufficient to print a Wide Family Group even with a font size of 6; width required is " & Int(sysreq / 100) + 1 & " inches (" & Int(25.4 * (sysreq / 100) + 1) & " mm) ", MsgBoxStyle.Exclamation, "Paper Too Narrow")
									If ans = "True" Then
										PrintPageSettings.Landscape = True
									Else
										PrintPageSettings.Landscape = False
										ms = 0
									End If
									Cursor.Current = Cursors.Default 'back to nornal cursor
									Exit Sub
								End If
							End If
						End If
					End If
				End If
				' The fonts and column widths are rebuilt at the size the search chose.
				pennsr2 = New Font(CStr(options(5)), wfgfontsize)
				penitsr2 = New Font(CStr(options(5)), wfgfontsize, FontStyle.Italic)
				widthneeded(wfgfontsize, 1)
				If wfgtype = 2 Then
					
					'initialise the coledge and colcentre for col 5 (if at all)
					wgcoledge(4) = wgcolwidth(4) + (lmarg * 100)
					wgcolcentre(4) = 0.5 * ((lmarg * 100) + wgcoledge(4))
					
					'get remaining column edges and centres
					For i = 5 To 8
						wgcoledge(i) = wgcoledge(i - 1) + wgcolwidth(i)
						wgcolcentre(i) = 0.5 * (wgcoledge(i - 1) + wgcoledge(i))
						reqwidth = reqwidth + wgcolwidth(i)
					Next i
				End If
				
				
				' Pagenumber must be set to 1 here so that a proper header
				' is printed for the first page since the decision not to 
				' print the header is based upon pagenumber <> 1.   
				title = InputBox("Enter title for chart", "Chart Title", "Family Group for " & RTrim(forenm(Val(lblsubject.Text))) & " " & RTrim(surnm(Val(lblsubject.Text))))
				pagenumber = 1
				linecounter = 0
				' A cancelled InputBox returns an empty string, so the orientation is restored and
				' nothing prints.
				If title = "" Then
					If ans = "True" Then
						PrintPageSettings.Landscape = True
					Else
						PrintPageSettings.Landscape = False
					End If
					Exit Sub
				End If
				
				' The settings, including any orientation the search picked, become the document
				' defaults before the dialog opens.
				PrintDocument1.DefaultPageSettings = PrintPageSettings
				
				PrintDialog1.Document = PrintDocument1
				Dim printresult As DialogResult = PrintDialog1.ShowDialog()
				
				' If the result is OK then print the document.
				If (printresult = DialogResult.OK) Then
					' A printing controller of its own: under Mono a preview leaves its controller here.
					PrintDocument1.PrintController = New System.Drawing.Printing.StandardPrintController()
					PrintDocument1.Print()
				End If
				
				
				' Orientation goes back to the user's choice once printing is over.
				If ans = "True" Then
					PrintPageSettings.Landscape = True
				Else
					PrintPageSettings.Landscape = False
				End If
				Exit Sub
			ElseIf Grid3.Visible = True Then
				Dim pengrsmall As System.Drawing.Font = New Font(CStr(options(5)), textfontsize)
				Dim penitsmall As System.Drawing.Font = New Font(CStr(options(5)), textfontsize, FontStyle.Italic)
				Dim penit As System.Drawing.Font = New Font(CStr(options(5)), titlefontsize, FontStyle.Italic)
				Dim pengr As System.Drawing.Graphics = CreateGraphics()
				Dim avail As Single
				' Vertical budget: toppage starts one small line below the top margin, and avail
				' is the printable height less the title line plus two small lines.
				toppage = tmarg * 100
				avail = printableheight
				avail = avail - penit.Height
				toppage = toppage + pengrsmall.Height
				'take account of first 2 lines
				avail = avail + (2 * pengrsmall.Height)
				lines = 1 * (pengrsmall.Height * (4.02 - options(70) + options(17) + options(18) + options(15) + options(14) + options(20) + options(25)))
				gens = Int(avail / lines)
				response = 0
				If gens < Grid3.RowCount Then
					response = MsgBox("Paper size, font size, and tree options selected will allow only " & gens & " generations to be printed." & _
					"  Do you wish to reduce the number of generations printed?" & vbLf & vbCr & "Choose: YES - to preview a " & gens & " generation tree; " & _
					"NO - to retain a (compressed) " & Grid3.RowCount & " generation tree; CANCEL - to cancel preview and modify your settings" _
					, MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Information, "Paper too short for generations displayed")
					
				End If
				If response = MsgBoxResult.No Then
					' Answering No squeezes every row into the page: 900 / 20 gives 45 per
					' generation.
					lines = avail / Grid3.RowCount 'spread the lines over all the generations
				End If
				' Cancel releases the fonts and graphics and clears ms before leaving.
				If response = MsgBoxResult.Cancel Then
					ms = 0
					Cursor.Current = Cursors.Default 'back to nornal cursor
					Label2.Text = "Tree preparation cancelled ... please select from menu or toolbar"
					pengrsmall.Dispose() : penitsmall.Dispose() : penit.Dispose() : pengr.Dispose()
					Exit Sub
				End If
				' Yes rebuilds the tree with only gens generations from tradp, using ms = 29 and
				' options(11).
				If response = MsgBoxResult.Yes Then
					options(11) = gens
					ms = 29 'if we are traditional tree, tree is easy, just number of lines
					idsel = tradp
					g = 1
					Call tradchart()
				End If
				Dim traritems As Short
				' A name slot is a sample name width, scaled by options(82) only when that lies
				' between 0.5 and 1.5, plus an index width times options(16).
				traritems = printablewidth
				If options(82) > 0.5 And options(82) < 1.5 Then
					ww = 1 * ((options(82) * (pengr.MeasureString("Ggggggggg GGGGGGGGGG", pengrsmall).Width)) + (pengr.MeasureString("[999]", pengrsmall).Width * options(16)))
				Else
					ww = 1 * ((pengr.MeasureString("Ggggggggg GGGGGGGGGG", pengrsmall).Width) + (pengr.MeasureString("[999]", pengrsmall).Width * options(16)))
				End If
				pengrsmall.Dispose() : penitsmall.Dispose() : penit.Dispose() : pengr.Dispose()
				' Columns per page are rounded down, then ww is stretched to fill the width: 900 /
				' 200 gives 4 columns of 225.
				columns = Int(traritems / ww)
				ww = traritems / columns
				Dim totwidth As Int16
				' Adding 0.98 rounds up unless the division is exact: maxcol 10 with 4 columns
				' gives 3 pages, and maxcol 8 gives 2.
				totwidth = Int(0.98 + maxcol / columns)
				response = 0
				If totwidth > 1 Then
					response = MsgBox("Family Tree printout will be " & totwidth & " pages wide (" & columns & " name-widths per page)." & "  OK to continue to preview?", _
					MsgBoxStyle.Information Or MsgBoxStyle.YesNo, "Width of Printout")
				End If
				' Only an explicit No stops; when the printout fits one page, response stays 0 and
				' the flow continues.
				If response = MsgBoxResult.No Then
					ms = 0
					Cursor.Current = Cursors.Default 'back to nornal cursor
					Exit Sub
				End If
				
				
				title = InputBox("Enter title for tree", "Tree Title", "Family Tree for " & RTrim(forenm(tradp)) & " " & RTrim(surnm(tradp)))
				pagenumber = 1
				
			ElseIf Picture1.Visible Then
				
				title = InputBox("Enter title for tree", "Tree Title", "Ancestry chart for " & RTrim(forenm(ascendp)) & " " & RTrim(surnm(ascendp)))
				pagenumber = 1
			Else
				'List
				If List6.Visible = True Then
					title = InputBox("Enter title for listing", "Listing Title", "Address listing for file " & family)
					pagenumber = 1
					descendstart = 1
				ElseIf List1.Visible = True Then
					title = InputBox("Enter title for tree", "Tree Title", "Descendants chart for " & RTrim(forenm(descendp)) & " " & RTrim(surnm(descendp)))
					pagenumber = 1
					descendstart = 1
				ElseIf List5.Visible Then
					title = InputBox("Enter title for listing", "Listing Title", "List of relatives of " & RTrim(forenm(firstp)) & " " & RTrim(surnm(firstp)))
					pagenumber = 1
					descendstart = 1
				ElseIf List2.Visible = True Or List3.Visible = True Then
					
					title = InputBox("Enter title for listing", "Listing Title", "List of People included in file " & family)
					pagenumber = 1
					descendstart = 1
				End If
				
			End If
			' One empty-title check covers every branch after the family group branch.
			If title = "" Then Exit Sub
			
			PrintDocument1.DefaultPageSettings = PrintPageSettings
			
			PrintDialog1.Document = PrintDocument1
			Dim result As DialogResult = PrintDialog1.ShowDialog()
			
			' If the result is OK then print the document.
			If (result = DialogResult.OK) Then
				' A StandardPrintController is set again here, as in the family group branch.
				PrintDocument1.PrintController = New System.Drawing.Printing.StandardPrintController()
				PrintDocument1.Print()
			End If
			
			
			
		Catch ex As Exception
			' Any exception in setup or printing is shown to the user instead of propagating.
			MessageBox.Show(ex.Message)
		End Try
		
	End Sub
	
End Class
