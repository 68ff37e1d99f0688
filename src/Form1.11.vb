' Event handlers on the main form for the person grid, the ident control array, the two person
' lists and the toolbar images. They share form-level state: idsel holds the chosen person, ilast
' is the highest valid person number, param holds per-person flag bits, tutor controls whether
' Form16 is shown, and ms is a mode code that decides what a click does. A grid or ident click
' reads a person number from the clicked text and checks that it lies between 1 and ilast. When ms
' is 0 it prepares and shows the individual menu; otherwise it passes the person to the chart or
' list routine that matches ms. Toolbar images forward to the matching menu click handlers, and
' mouse-move handlers put a hint into Label3.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class Form1
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Handles a click in Grid3. Nothing happens while mnupaf is disabled. With ms at 0 and a valid
	''' person number in the cell, the individual menu is prepared and shown. In any other case the
	''' code falls through to the ms dispatch below, which includes ms 0 with no valid number, and
	''' that case reaches listclick in the final Else.
	''' </summary>
	Private Sub grid3_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grid3.CellClick
		' Errors skip the failing line instead of raising. If no cell is selected, cellText stays
		' Nothing, InStr returns 0 and no person number is parsed.
		On Error Resume Next
		Dim cellText As String
		Dim personIndex, childCount As Short
		Dim spouseNo As Short
		cellText = Grid3.SelectedCells(0).FormattedValue.ToString
		If mnupaf.Enabled = True Then
			If ms = 0 Then
				If VB.InStr(cellText, "[") > 0 Then
					' The person number follows the first "[" in the cell text. For "Smith, John
					' [123]", Mid returns "123]" and Val stops at the "]", giving 123.
					personIndex = Val(VB.Mid(cellText, InStr(cellText, "[") + 1))
					
					'   This section gets details of relatives if the individual has a relatives list
					
					
					If personIndex > 0 And personIndex <= ilast Then
						
						If ms = 0 Then
							idsel = personIndex
							selecti = personIndex
							' Set to 0 here, whereas ident_Click sets 5 before making the same
							' showindimenu call.
							listnumb = 0
							
							' The ancestry menu item is disabled only when the person has neither
							' a famc nor a fama entry.
							If famc(idsel) = 0 And fama(idsel) = 0 Then
								mnustripancest.Enabled = False
							End If
							' Sums children over every spouse family. For example, with zsp = 2,
							' fams(1, idsel) = 7 with ch(7) = 3 and fams(2, idsel) = 9 with ch(9)
							' = 0, the total is 3. Only a total of 0 disables the descendant and
							' traditional chart items.
							childCount = 0
							If zsp(idsel) > 0 Then
								For spouseNo = 1 To zsp(idsel)
									childCount = CShort(childCount + ch(fams(spouseNo, idsel)))
								Next spouseNo
							End If
                            If childCount = 0 Then
                                mnustripdesc.Enabled = False
                                mnustriptrad.Enabled = False
                            End If
                            ' Bit 2 of param drives the highlight wording and bit 1 the
                            ' hide-descendants wording. These are the same bits that idlist2 and
                            ' idlistsort turn into "****" and ">" markers.
                            If (param(idsel) And 2) = 2 Then
                                mnustriphigh.Text = "Remove highlight from individual"
                            Else
                                mnustriphigh.Text = "Highlight individual on printout"
                            End If
                            If (param(idsel) And 1) = 1 Then
                                mnustriphide.Text = "Show individual's descendants"
                            Else
                                mnustriphide.Text = "Hide individual's descendants"
                            End If
                            selecttext = cellText

							' Three photo slots are checked, 0 to 2. The picture menu item is
							' enabled if any of them is non-empty.
							If photoname(0, idsel) = "" And photoname(1, idsel) = "" And photoname(2, idsel) = "" Then
								mnustrippic.Enabled = False
							Else
								mnustrippic.Enabled = True
							End If
							' Exit Sub keeps the ms dispatch below from also running for this
							' click.
							showindimenu()
							Exit Sub
						End If
					End If
				End If
			End If
			
			
			
			
			
			' ms 24 and 25 lead to the ancestry chart, 26 and 27 to the descendants chart, and 29
			' and 21 to the traditional chart. In these cases the clicked cell text is not parsed,
			' so the chart uses whatever idsel already holds.
			If ms = 25 Or ms = 24 Then
				Call ascendchart()
				If tutor = 1 Then Form16.Show()
			ElseIf ms = 26 Or ms = 27 Then 
				Call descendchart()
				If tutor = 1 Then Form16.Show()
				
			ElseIf ms = 29 Or ms = 21 Then 
				Call tradchart()
				If tutor = 1 Then Form16.Show()
			ElseIf ms = 28 Then 
				' If the text has no "[", personIndex keeps its default of 0 and that value is
				' what form18fill receives.
				If VB.InStr(cellText, "[") > 0 Then personIndex = Val(VB.Mid(cellText, InStr(cellText, "[") + 1))
				Call form18fill(personIndex)
				' Resetting ms to 0 makes the next click take the individual-menu path again.
				ms = 0
				If tutor = 1 Then Form16.Show()
			Else
				
				'CLICK ON A MEMBER OF THE LIST BOX
				
				If VB.InStr(cellText, "[") > 0 Then
					personIndex = Val(VB.Mid(cellText, InStr(cellText, "[") + 1))
					
					
					
					' An out-of-range number leaves idsel unchanged, so listclick still runs with
					' the previous selection.
					If personIndex > 0 And personIndex <= ilast Then
						idsel = personIndex
					End If
				End If
				Call listclick()
				If tutor = 1 Then Form16.Show()
			End If
		End If
	End Sub
	
	
	''' <summary>
	''' Handles a click on one element of the ident control array. It reads the person number from
	''' the matching id entry and does nothing for element 0 or for a number outside 1 to ilast.
	''' With ms at 0 it shows the individual menu; otherwise it dispatches on ms like
	''' grid3_ClickEvent, but without the traditional chart or form18fill cases.
	''' </summary>
	Private Sub ident_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ident.Click
		Dim index As Short
        Dim personId As Short
		' GetIndex runs before On Error Resume Next, so an error here is still raised.
		index = ident.GetIndex(eventSender)
		On Error Resume Next
		'select from 2-d format (includes names of partners)
		If index > 0 Then
            ' The number is the text before the first space. For "57 Jones & Brown", Left keeps
            ' "57 " and Val gives 57. Text with no space is passed to Val whole.
            If InStr(Trim(id(index)), " ") > 0 Then
                personId = Val(VB.Left(Trim(id(index)), InStr(Trim(id(index)), " ")))
            Else
                personId = Val(id(index))
            End If

            ' Val returns 0 for text that does not start with a number, so such entries exit here.
            If personId > 0 And personId <= ilast Then
                idsel = personId
            Else
                Exit Sub
            End If


            If ms = 0 Then


                If ms = 0 Then
                    listnumb = 5
                    ' Set to -1 along with listnumb 5 before the individual menu is shown.
                    selectindex = -1
                    showindimenu()
                    Exit Sub
                End If
            End If

			
			
			
			
			If ms = 25 Or ms = 24 Then
				Call ascendchart()
				If tutor = 1 Then Form16.Show()
			ElseIf ms = 26 Or ms = 27 Then 
				Call descendchart()
                If tutor = 1 Then Form16.Show()
            Else
                Call listclick()
                If tutor = 1 Then Form16.Show()
			End If
		End If
	End Sub
	
	''' <summary>
	''' Fills List2 with one line per person in person-number order: the number, the name from
	''' foresur, and a marker taken from the low two bits of param. It then shows List2 and List4,
	''' hides List3, and sets validlist to 2.
	''' </summary>
	Sub idlist2()
		On Error Resume Next
		' This replaces the Resume Next above, so any error jumps to hell and leaves the routine
		' with no message.
		On Error GoTo hell
		Label2.Text = "Click on a name or ... select from the menu or toolbar"

		Picture1.Visible = False
		Text1.Visible = False
		System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
		List2.Items.Clear()
		List2.Visible = True
		List3.Visible = False
		List4.Visible = True
		Dim person As Short
		Dim entry As String
		
		For person = 1 To ilast
            ' A name field made entirely of 35 Chr(0) characters is rewritten as 35 spaces, and
            ' the change stays in forenm and surnm.
            If forenm(person) = New String(Chr(0), 35) Then forenm(person) = New String(" ", 35)
            If surnm(person) = New String(Chr(0), 35) Then surnm(person) = New String(" ", 35)
            entry = ""
            ' Persons whose name is "(person assumed to exist)" are left out of the list.
            If foresur(person) = "(person assumed to exist)" Then GoTo 3
            entry = CStr(person) & " " & foresur(person)
            ' Markers by (param And 3): 2 gives " **** ", 3 gives " ****> ", 1 gives " > ", and 0
            ' gives none. For person 12, "John Smith", with param 3, the line is "12 John Smith
            ' ****> ".
            If (param(person) And 3) = 2 Then entry = entry & " **** "
            If (param(person) And 3) = 3 Then entry = entry & " ****> "
            If (param(person) And 3) = 1 Then entry = entry & " > "
            List2.Items.Add(entry)
3:
        Next person

		

		List2.Focus()
		System.Windows.Forms.Cursor.Current = Cursors.Default
		' validlist records that List2 is the list now built. idlistsort sets it to 3 instead.
		validlist = 2
		Exit Sub
hell: 
	End Sub
	
	''' <summary>
	''' Fills List3 with lines of the form name text, then a birth or death date, then the person
	''' number. It shows List3, hides List2, refreshes List4 first through list4update, and sets
	''' validlist to 3.
	''' </summary>
	Sub idlistsort()
		On Error Resume Next
		'list in alphabetical order ("surname, forenames")

		Picture1.Visible = False
		Text1.Visible = False
		System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
		List3.Items.Clear()
		List2.Visible = False
		List3.Visible = True
		Call list4update()
		' Before this line errors are skipped. After it, any error goes to Hell, which reports the
		' error in Label2.
		On Error GoTo Hell
        Dim person As Short
        Dim entry As String

		For person = 1 To ilast
             If forenm(person) = New String(Chr(0), 35) Then forenm(person) = New String(" ", 35)
             If surnm(person) = New String(Chr(0), 35) Then surnm(person) = New String(" ", 35)
            If surfore(person) = "(person assumed to exist)" Then GoTo 3
            part1.Value = surfore(person)
             ' The Mid statement overwrites characters in place without changing the length. A
             ' marker therefore lands at a fixed column (15 to 20, or 19 to 21 for bit 1 alone)
             ' and replaces any name characters already there.
             If (param(person) And 3) = 2 Then Mid(part1.Value, 15, 6) = " **** "
             If (param(person) And 3) = 3 Then Mid(part1.Value, 15, 6) = " ****>"
             If (param(person) And 3) = 1 Then Mid(part1.Value, 19, 3) = " > "
             ' A date is used only if it is non-blank after RTrim and its first character is not
             ' Chr(0), so null-filled fields count as empty. The birth date takes precedence, so
             ' the death date appears only when there is no birth date.
             If Len(RTrim(birthd(person))) > 0 AndAlso Asc(VB.Left(birthd(person), 1)) > 0 Then
                 part2.Value = "b " & RTrim(birthd(person))
             ElseIf Len(RTrim(deathd(person))) > 0 AndAlso Asc(VB.Left(deathd(person), 1)) > 0 Then
                 part2.Value = "d " & RTrim(deathd(person))
             Else
                 part2.Value = ""
             End If
             part3.Value = CStr(person)

            ' For example, name text "Smith, John", birthd "1850" and person 12 give "Smith, John
            ' b 1850 12". The number is appended only when the name and date part is not blank.
            entry = part1.Value & " " & part2.Value
            If Len(Trim(entry)) > 0 Then
                entry = entry & " " & part3.Value
                List3.Items.Add(entry)
            End If
3:
        Next person

		List3.Focus()
		System.Windows.Forms.Cursor.Current = Cursors.Default
		validlist = 3
		Exit Sub
' Reached only from errors raised after the On Error GoTo above. It shows the error text and
' restores the cursor.
Hell: 
		Label2.Text = "Process Cancelled " & ErrorToString() & " ... please select from the menu or toolbar"
		System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' The toolbar quit button. It first cancels any operation whose cancel button is visible, then
    ''' runs the File Quit menu handler.
    ''' </summary>
    Private Sub Image1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image1.Click
        'ABBREVIATION FOR MENU Quit
		On Error Resume Next
		
		If cmdcancel.Visible = True Or cmdcancelfam.Visible = True Then Call cmdcancel_Click(cmdcancel, New System.EventArgs())
		Label3.Text = ""
		' Fixed3D gives the image a pressed look while the menu handler runs. The border is set
		' back to none afterwards.
		Image1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Call mnufilequit_Click(mnufilequit, New System.EventArgs())
		Image1.BorderStyle = System.Windows.Forms.BorderStyle.None
	End Sub
	
	''' <summary>
	''' Each MouseMove handler writes the hint for its image into Label3; the Click handlers clear
	''' it again. Button and Shift are the mouse button and modifier keys rescaled to small codes.
	''' </summary>
	Private Sub Image1_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Image1.MouseMove
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
		Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
		Label3.Text = "Quit program (with opportunity to save data if it has changed)"
	End Sub
	
	''' <summary>
	''' The Page Setup button. On an error it restores the cursor and the flat border.
	''' </summary>
	Private Sub Image10_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image10.Click
		'ABBREVIATION FOR MENU PAGE SETUP
		On Error GoTo Hell
		Label3.Text = ""
		Image10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Call mnusetpage_Click(mnusetpage, New System.EventArgs())
		Image10.BorderStyle = 0
		Exit Sub
Hell: 
		System.Windows.Forms.Cursor.Current = Cursors.Default
		Image10.BorderStyle = 0
    End Sub

    Private Sub Image10_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Image10.MouseMove
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
        Label3.Text = "Page Setup - Select Paper Size, Page Orientation, and Margins for printed output"
    End Sub

    ''' <summary>
    ''' The addresses button. It does nothing while mnupaf is disabled.
    ''' </summary>
    Private Sub image11_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image11.Click
        'ABBREVIATIONS FOR MENU ADDRESSES
        Label3.Text = ""
        On Error GoTo Hell

        Image11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        If mnupaf.Enabled = True Then Call mnupafaddr_Click(mnupafaddr, New System.EventArgs())
        Image11.BorderStyle = 0
        Exit Sub
' Reports the error in Label2, resets the cursor and clears the pressed border.
Hell:
        Label2.Text = "Processing Cancelled " & ErrorToString() & " ... please select from the menu or toolbar"
        System.Windows.Forms.Cursor.Current = Cursors.Default
        Image11.BorderStyle = 0
    End Sub

    Private Sub Image11_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Image11.MouseMove
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
        Label3.Text = "Display list of addresses,phone numbers, and email addresses"
    End Sub

    ''' <summary>
    ''' The chart and tree options button. It forwards to mnusettree_Click with the same
    ''' pressed-border handling.
    ''' </summary>
    Private Sub Image12_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image12.Click
        Label3.Text = ""
        On Error GoTo Hell

        Image12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Call mnusettree_Click(mnusettree, New System.EventArgs())
        Image12.BorderStyle = 0
        Exit Sub
Hell:
        System.Windows.Forms.Cursor.Current = Cursors.Default
        Image12.BorderStyle = 0
    End Sub

    Private Sub Image12_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Image12.MouseMove
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
        Label3.Text = "Select items/options to be included on charts and trees"
    End Sub

    Private Sub image13_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image13.Click
        On Error GoTo Hell

        If cmdcancel.Visible = True Or cmdcancelfam.Visible = True Then Call cmdcancel_Click(cmdcancel, New System.EventArgs())
        Label3.Text = ""
        Image13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Image13.BorderStyle = 0
        Exit Sub
Hell:
        Label2.Text = "Printing Cancelled " & ErrorToString() & " ... please select from the menu or toolbar"
        System.Windows.Forms.Cursor.Current = Cursors.Default
        Image13.BorderStyle = 0
        Exit Sub

    End Sub

    ''' <summary>
    ''' A double click repeats the last ancestry chart for ascendpp, but only when mnupaf is enabled
    ''' and ascendpp is greater than 0.
    ''' </summary>
    Private Sub Image13_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image13.DoubleClick
        On Error GoTo Hell

        If cmdcancel.Visible = True Or cmdcancelfam.Visible = True Then Call cmdcancel_Click(cmdcancel, New System.EventArgs())
        Label3.Text = ""
        Image13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        If mnupaf.Enabled = True And ascendpp > 0 Then
            ' Setting ms to 24 puts the form in the same mode a grid click uses before it calls
            ' ascendchart.
            ms = 24
            idsel = ascendpp
            Call ascendchart()
        End If
        Image13.BorderStyle = 0
        Exit Sub
Hell:
        Label2.Text = "Printing Cancelled " & ErrorToString() & " ... please select from the menu or toolbar"
        System.Windows.Forms.Cursor.Current = Cursors.Default
        Image13.BorderStyle = 0
        Exit Sub
    End Sub

    Private Sub Image13_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Image13.MouseMove
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
        Label3.Text = "Print ancestry chart  (double click to re-print last chart)"
    End Sub

    ''' <summary>
    ''' A double click repeats the last descendants chart for descendpp, with ms set to 27 as in the
    ''' grid dispatch. It runs only when descendpp is greater than 0.
    ''' </summary>
    Private Sub Image14_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image14.DoubleClick
        On Error GoTo Hell
        If cmdcancel.Visible = True Or cmdcancelfam.Visible = True Then Call cmdcancel_Click(cmdcancel, New System.EventArgs())
        Label3.Text = ""
        Image14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        If mnupaf.Enabled = True And descendpp > 0 Then
            ms = 27
            idsel = descendpp
            Call descendchart()
        End If
        Image14.BorderStyle = 0
        Exit Sub
Hell:
        Label2.Text = "Printing Cancelled " & ErrorToString() & " ... please select from the menu or toolbar"
        System.Windows.Forms.Cursor.Current = Cursors.Default
        Image14.BorderStyle = 0
        Exit Sub
    End Sub

    Private Sub Image14_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Image14.MouseMove
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
        Label3.Text = "Print compact descendants chart (double click to re-print last chart)"
    End Sub

    ''' <summary>
    ''' The toolbar help button. It forwards to mnuhelptoolbar_Click.
    ''' </summary>
    Private Sub Image16_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image16.Click
        'ABBREVIATION FOR MENU INFO
        Label3.Text = ""
        Image16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Call mnuhelptoolbar_Click(mnuhelptoolbar, New System.EventArgs())
        Image16.BorderStyle = 0
    End Sub

    Private Sub Image16_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Image16.MouseMove
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
        Label3.Text = "Help about the toolbar icons"
    End Sub

    ''' <summary>
    ''' The add-person button. It cancels any pending operation, then opens the add form only when
    ''' mnupaf is enabled.
    ''' </summary>
    Private Sub Image17_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image17.Click
        'ABBREVIATION FOR MENU Add New Person
        On Error Resume Next

        If cmdcancel.Visible = True Or cmdcancelfam.Visible = True Then Call cmdcancel_Click(cmdcancel, New System.EventArgs())
        Label3.Text = ""
        Image17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        If mnupaf.Enabled = True Then Call mnupafadd_Click(mnupafadd, New System.EventArgs())
        Image17.BorderStyle = 0
    End Sub

    Private Sub Image17_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Image17.MouseMove
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
        Label3.Text = "Add details of a new individual to database"
    End Sub

    Private Sub Image18_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim counter As Short
        For counter = 1 To 100

        Next counter
    End Sub

    Private Sub Image18_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
        Label3.Text = "Save list of all names to file (left button text file, right button html file)"
    End Sub

    ''' <summary>
    ''' Dividing MouseButtons by &amp;H100000 gives Left &amp;H100000 as 1, Right &amp;H200000 as 2
    ''' and Middle &amp;H400000 as 4. Likewise, ModifierKeys divided by &amp;H10000 gives Shift as
    ''' 1, Control as 2 and Alt as 4.
    ''' </summary>
    Private Sub Image18_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
        'ABBREVIATION FOR MENU List names
        On Error GoTo Hell
        Label3.Text = ""
        If mnupaf.Enabled = True Then
            Dim fileType As Short
            ' The left button passes file type 0 and the right button file type 1 to savenames.
            ' Any other button does nothing.
            If Button = 1 Then
                fileType = 0
                Call savenames(fileType)
            ElseIf Button = 2 Then
                fileType = 1
                Call savenames(fileType)
            End If
        End If
        Exit Sub
Hell:
        Label2.Text = "Saving Cancelled " & ErrorToString() & " ... please select from the menu or toolbar"
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub Image19_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image19.DoubleClick
        Dim counter As Short
        For counter = 1 To 100

        Next counter
    End Sub

    Private Sub Image19_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Image19.MouseMove
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
        Label3.Text = "Print list of addresses, phone numbers, and email addresses"
    End Sub

    Private Sub Image2_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Image2.MouseMove
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
        Label3.Text = "Start Data Input for a New File"
    End Sub

    ''' <summary>
    ''' Opens new-file input only for the left button (Button = 1), after cancelling any pending
    ''' operation.
    ''' </summary>
    Private Sub Image2_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Image2.MouseUp
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
        On Error Resume Next

        If cmdcancel.Visible = True Or cmdcancelfam.Visible = True Then Call cmdcancel_Click(cmdcancel, New System.EventArgs())
        Label3.Text = ""
        Image2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        If Button = 1 Then Call mnuloadnewpaf_Click(mnuloadnewpaf, New System.EventArgs())
        Image2.BorderStyle = 0
    End Sub

    ''' <summary>
    ''' The family-group button. It has no error trap, so an error raised by a handler it calls is
    ''' not caught here.
    ''' </summary>
    Private Sub Image21_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Image21.MouseUp
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
        Label3.Text = ""
        Image21.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        ' The left button opens the group form; any other button runs the plain group menu
        ' handler. Both require mnupaf to be enabled.
        If Button = 1 Then
            If mnupaf.Enabled = True Then Call mnupafgroupform_Click(mnupafgroupform, New System.EventArgs())
        Else
            If mnupaf.Enabled = True Then Call mnupafgroup_Click(mnupafgroup, New System.EventArgs())
        End If
        Image21.BorderStyle = 0
    End Sub

    Private Sub Image21_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Image21.MouseMove
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
        Label3.Text = "Link individuals to form a new family group"
    End Sub

    ''' <summary>
    ''' The relationship-search button. It forwards to mnupafrel_Click while mnupaf is enabled.
    ''' </summary>
    Private Sub Image22_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image22.Click
        On Error Resume Next
        Label3.Text = ""
        Image22.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        If mnupaf.Enabled = True Then Call mnupafrel_Click(mnupafrel, New System.EventArgs())
        Image22.BorderStyle = 0
    End Sub

    ''' <summary>
    ''' A double click repeats a search from searchp. It sets ms to 51 and idsel to searchp, then
    ''' calls listclick, but only when searchp is greater than 0.
    ''' </summary>
    Private Sub Image22_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image22.DoubleClick
        On Error Resume Next
        Label3.Text = ""
        Image22.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        If mnupaf.Enabled = True And searchp > 0 Then
            ms = 51
            idsel = searchp
            Call listclick()
        End If
        Image22.BorderStyle = 0
    End Sub

    Private Sub Image22_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Image22.MouseMove
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
        Label3.Text = "Search for relationship between individuals (Double click to search from same first person as last search)"
    End Sub

End Class
