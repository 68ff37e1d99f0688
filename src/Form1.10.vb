' Builds an indented descendants chart for the person idsel: when ms is 26 the rows go into List1,
' otherwise they are written as HTML to file number 1 (ms = 27 writes no page header). The tree
' walk is a GoTo state machine over the generation index g: zchildid(g) is the person being shown,
' k(g) counts that person's families already shown, l(g) counts children already taken from the
' parent family, and famid(g) is the current family. Each row is built in pendline and printed
' only when the next row starts, so output lags one row and statement0 flushes the last one. Every
' person row and every spouse row also gets one entry in the descend* arrays.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports Microsoft.Win32
Imports System

Partial Friend Class Form1
	Inherits System.Windows.Forms.Form
	
	
	Sub descendchart()
		
		' Counts rows that are still open: it starts at 1 for the subject, goes up by one for each
		' child entered and down by one each time a person's families are exhausted; the walk ends
		' when it returns to 0.
		Dim blankline As Short
		Dim adopted As Short
		
		Dim i, j As Short
		Dim m As Short
		Dim hloop As Short
		Dim startline As String = ""
		Dim pendline As String
		blankline = 0
		descendcounter = 0
		
		Dim gpnt As Short
		
		Dim genflags() As Short
		Dim xsex As String

		Dim marr As String
		Dim komma As String

		On Error GoTo err_Renamed
		
		pendline = ""
		
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		
		' In list mode the other panels are hidden so that only the chart list shows.
		If ms = 26 Then
			List2.Visible = False
			List3.Visible = False
			List4.Visible = False
			List1.Visible = False
			List6.Visible = False
			btnchartclose.Visible = False
			Command13.Visible = False
			Command8.Visible = False
			Command16.Visible = False
			Picture1.Visible = False
			Text1.Visible = False
			
		End If
		
		' Per-generation flags are rebuilt on each call, so the walk can go at most 25 generations
		' deep. fl(g) = 1 draws a vertical bar (more children follow at that level), and fm(g) = 1
		' draws a dot (more families follow).
		MODULE1B.fl = New Short(25) {}
		MODULE1B.fm = New Short(25) {}
		MODULE1B.fs = New Short(25) {}
		ReDim genflags(25)
		
		' validfam is reset to zero for every family on each run, so the see-above check below
		' only counts visits made during this chart.
		ReDim validfam(flast)
		ReDim surx(25)
		
		' The walk starts at the current value of g with the selected person as its root.
		zchildid(g) = idsel
		If ms = 26 Then
			descendp = idsel
		End If
		
		' Records this chart as a history entry (kind 2, person descendp) unless hflag is set. The
		' history list holds 30 slots. When hpointer is below 30, later entries are shifted up one
		' slot so the new entry is inserted after the current one. When hpointer is 30, every
		' entry moves down one slot and the oldest is dropped.
		If Not hflag Then
			If hpointer < 30 Then
				For hloop = 29 To hpointer + 1 Step -1
					history(hloop + 1, 1) = history(hloop, 1)
					history(hloop + 1, 2) = history(hloop, 2)
				Next 
			End If
			If hpointer = 30 Then
				For hloop = 1 To 29
					history(hloop, 1) = history(hloop + 1, 1)
					history(hloop, 2) = history(hloop + 1, 2)
				Next 
				hpointer = 29
			End If
			history(hpointer + 1, 1) = 2
			history(hpointer + 1, 2) = descendp
			hpointer = hpointer + 1
			' After the insert, forward stays enabled only if a shifted entry now follows the new
			' one.
			If history(hpointer + 1, 1) = 0 Then
				btnhfwd.Enabled = False
			Else
				btnhfwd.Enabled = True
			End If
			
			If hpointer > 1 Then
				btnhback.Enabled = True
			Else
				btnhback.Enabled = False
			End If
			
		End If
		
		If ms <> 26 And ms <> 27 Then
			PrintLine(1, "<BODY BGCOLOR=#ffffcc>")
			PrintLine(1, "<P>")
			' For the web2 task an anchor named "d" plus the id is written, so the page can link
			' to this chart.
			If task = "web2" Then
				Print(1, "<A NAME = " & Chr(34) & "d" & VB.Trim(Str(idsel)) & Chr(34) & "><!-- --></A>")
			End If
			
			PrintLine(1, "<FONT FACE=""" & options(5) & """><BIG><BIG><I><B>" & title & "</B></I></BIG></BIG></FONT>")
			PrintLine(1, "<FONT FACE=""" & options(5) & """>")
			PrintLine(1, "<P>")
			PrintLine(1, "|- <I>subject</I><BR>")
			PrintLine(1, "&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp; |- <I>children</I><BR>")
			PrintLine(1, "&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp; |- <I>grandchildren</I><BR>")
			PrintLine(1, "&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp; |- <I>greatgrandchildren ....</I><BR>")
			PrintLine(1, "<P>")
		End If
		
		Label2.Text = "Descendants chart for ... " & RTrim(forenm(idsel)) & " " & RTrim(surnm(idsel)) & ".  Click on a name or select from menu or toolbar"
		idseltree = idsel
		
		On Error GoTo err_Renamed
		
		' Any options(11) value of 1 or less (including an empty string, which Val reads as 0)
		' gives the default depth of 10 generations.
		If Val(options(11)) > 1 Then maxdescgen = Val(options(11)) Else maxdescgen = 10
		
		If ms = 26 Then
			List1.Items.Clear()
		End If
		If options(5) <> "" Then
			List1.Font = VB6.FontChangeName(List1.Font, options(5))
		End If
		List1.Visible = True
		
		' Enters the state machine at statement1 to print the root person.
		blankline = 1
		GoTo statement1
' End of the walk: flushes the last pending row, then restores the cursor and the chart controls
' and resets ms to 0.
statement0: 
		If ms = 26 Then
			List1.Items.Add((pendline))
		Else
			PrintLine(1, pendline & "<BR>")
		End If
		surx = Nothing
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		ms = 0
		btnchartclose.Visible = True
		Button30.Visible = False
		Button31.Visible = False
		Command8.Visible = True
		Command16.Visible = True
		mnupafclosescreen.Enabled = True
		Exit Sub

' Builds the person row for zchildid(g).
statement1: 
		'*** print line (or set of lines before moving to next line
		i = zchildid(g)
		' The surname is omitted when it matches surx(g-1), the surname stored for the parent
		' family, unless options(13) is 1. The root compares against surx(g-1) as well, which is
		' empty after the ReDim.
		If surnm(i) <> surx(g - 1) Or options(13) = 1 Then
			If options(73) = 0 Then
				childname = RTrim(forenm(i)) & " " & RTrim(surnm(i))
			Else
				childname = RTrim(forenm(i)) & " " & UCase(RTrim(surnm(i)))
			End If
		Else
			childname = RTrim(forenm(i))
		End If
		If ms <> 26 Then
			namelink3((i))
		End If
		' The adopted flag is set by statement13 for the child now being printed and is cleared
		' once the "(a)" mark is used.
		If adopted = 1 Then
			childname = childname & "(a)"
			adopted = 0
		End If
		
		
		descendcounter = descendcounter + 1
		' The seven descend arrays grow together by 200 slots, so one index always describes one
		' row across all of them.
		If descendcounter + 1 > UBound(descendid) Then
			ReDim Preserve descendid(descendcounter + 200)
			ReDim Preserve descendtype(descendcounter + 200)
			ReDim Preserve descendline(descendcounter + 200)
			ReDim Preserve descendgen(descendcounter + 200)
			ReDim Preserve descendfam(descendcounter + 200)
			ReDim Preserve descendspnum(descendcounter + 200)
			ReDim Preserve descendseeabove(descendcounter + 200)
		End If
		
		descendid(descendcounter) = i
		descendtype(descendcounter) = "main"
		descendgen(descendcounter) = g
		
		If ms = 26 Or options(16) = 1 Then
			childname = childname & " [" & Mid(Str(i), 2) & "]"
		End If
		If (Len(Trim(hname(i))) > 0 And options(41) = 1) And options(15) = 1 Then
			childname = childname & " " & Trim(hname(i))
		End If
		If (Len(Trim(alias1(i))) > 0 And options(14) = 1) Then
			childname = childname & " " & Trim(alias1(i))
		End If
		If options(25) = 1 And Len(Trim(occu(i))) > 0 Then
			childname = childname & " (" & Trim(occu(i)) & ")"
		End If
		' options(17) adds dates and options(19) adds places. Example: birth 1850 at York and
		' death 1910 with no place gives "1850 (York)-1910". A death date with a birth place but
		' no birth date gives "(b York) d 1910".
		If options(17) <> 0 Then
			startline = ""
			If options(19) = 0 Or Len(Trim((fbplac(i) & fdplac(i)))) = 0 Then
				' The Asc test treats a value whose first character is code 0 as empty, in the
				' same way as a blank string.
				If Len(RTrim(birthd(i))) > 0 AndAlso Asc(VB.Left(birthd(i), 1)) > 0 Then
					startline = RTrim(birthd(i)) & "-"
					If Len(RTrim(deathd(i))) > 0 AndAlso Asc(VB.Left(deathd(i), 1)) > 0 Then
						startline = startline & RTrim(deathd(i))
					End If
				ElseIf Len(RTrim(deathd(i))) > 0 AndAlso Asc(VB.Left(deathd(i), 1)) > 0 Then 
					startline = "d " & RTrim(deathd(i))
				Else
					startline = ""
				End If
			Else
				If Len(RTrim(birthd(i))) > 0 AndAlso Asc(VB.Left(birthd(i), 1)) > 0 Then
					If Len(Trim(fbplac(i))) = 0 Then
						startline = RTrim(birthd(i)) & "-"
					Else
						startline = RTrim(birthd(i)) & " (" & Trim(fbplac(i)) & ")-"
					End If
					If Len(RTrim(deathd(i))) > 0 AndAlso Asc(VB.Left(deathd(i), 1)) > 0 Then
						If Len(Trim(fdplac(i))) = 0 Then
							startline = startline & RTrim(deathd(i))
						Else
							startline = startline & RTrim(deathd(i)) & " (" & Trim(fdplac(i)) & ")"
						End If
					End If
				ElseIf Len(RTrim(deathd(i))) > 0 AndAlso Asc(VB.Left(deathd(i), 1)) > 0 Then 
					If Len(Trim(fbplac(i))) = 0 Then
						startline = "d " & RTrim(deathd(i))
					Else
						startline = "(b " & Trim(fbplac(i)) & ") d " & RTrim(deathd(i))
					End If
					If Len(Trim(fdplac(i))) > 0 Then
						startline = startline & " (" & Trim(fdplac(i)) & ")"
					End If
				Else
					' With no dates, only the places remain, e.g. "(b York) (d Leeds)"; the Trim
					' removes the leading space when there is no birth place.
					startline = ""
					
					If Len(Trim(fbplac(i))) > 0 Then
						startline = startline & "(b " & Trim(fbplac(i)) & ")"
					End If
					If Len(Trim(fdplac(i))) > 0 Then
						startline = Trim(startline & " (d " & Trim(fdplac(i)) & ")")
					End If
				End If
			End If
		End If
		' Places only, with no dates. A birth place alone leaves a trailing space.
		If options(19) <> 0 And options(17) = 0 Then
			startline = ""
			If Len(Trim(fbplac(i))) > 0 Then startline = "(b " & Trim(fbplac(i)) & ") "
			If Len(Trim(fdplac(i))) > 0 Then startline = startline & "(d " & Trim(fdplac(i)) & ")"
		End If
		If ms <> 26 Then
			startline = "<I>" & startline & "</I>"
		End If
		
		' Printing the previous pending row here is what makes the output lag one row behind the
		' row being built.
		If ms = 26 Then
			List1.Items.Add((pendline))
		Else
			PrintLine(1, pendline & "<BR>")
		End If
		
		pendline = ""
		descendline(descendcounter) = ""
		' Indent for generations 1 to g-1: each level is six characters wide, a bar or two spaces
		' followed by a dot or four spaces. Example: g = 3 with fm(1) = 1 and fl(2) = 1 gives "  .
		' |     " and then "|- ".
		If g > 1 Then
			If ms = 26 Then
				For j = 1 To g - 1
					If fl(j) = 1 Then
						pendline = pendline & "| "
					Else
						pendline = pendline & "  "
					End If
					If fm(j) = 1 Then
						pendline = pendline & ".   "
					Else
						pendline = pendline & "    "
					End If
				Next 
			Else
				For j = 1 To g - 1
					If fl(j) = 1 Then
						pendline = pendline & "|&nbsp;"
					Else
						pendline = pendline & "&nbsp;&nbsp;"
					End If
					If fm(j) = 1 Then
						pendline = pendline & ".&nbsp;&nbsp;&nbsp;"
					Else
						pendline = pendline & "&nbsp;&nbsp;&nbsp;&nbsp;"
					End If
				Next 
			End If
		End If
		
		pendline = pendline & "|- "
		' descendline stores only the indent and branch mark, not the name text.
		descendline(descendcounter) = pendline
		
		' note lines
		pendline = pendline & childname & " " & startline
		' The low two bits of param choose the trailing marker: 1 gives " > ", 2 gives " **** ", 3
		' gives " ****> ".
		If (param(i) And 3) = 2 Then pendline = pendline & " **** "
		If (param(i) And 3) = 3 Then pendline = pendline & " ****> "
		If (param(i) And 3) = 1 Then pendline = pendline & " > "
		
		' When options(20) is 1, the first 70 characters of the notes go on a separate row under
		' the name. That row uses the same indent plus a bar if fl(g) shows more siblings follow.
		If Len(notes1(i)) > 0 And options(20) = 1 Then
			If ms = 26 Then
				List1.Items.Add((pendline))
			Else
				PrintLine(1, pendline & "<BR>")
			End If
			pendline = ""
			
			If g > 1 Then
				If ms = 26 Then
					For j = 1 To g - 1
						If fl(j) = 1 Then
							pendline = pendline & "| "
						Else
							pendline = pendline & "  "
						End If
						If fm(j) = 1 Then
							pendline = pendline & ".   "
						Else
							pendline = pendline & "    "
						End If
					Next 
				Else
					For j = 1 To g - 1
						If fl(j) = 1 Then
							pendline = pendline & "|&nbsp;"
						Else
							pendline = pendline & "&nbsp;&nbsp;"
						End If
						If fm(j) = 1 Then
							pendline = pendline & ".&nbsp;&nbsp;&nbsp;"
						Else
							pendline = pendline & "&nbsp;&nbsp;&nbsp;&nbsp;"
						End If
					Next 
				End If
			End If
			
			If fl(g) = 1 Then
				If ms = 26 Then
					pendline = pendline & "|  "
				Else
					pendline = pendline & "| &nbsp;"
				End If
			Else
				If ms = 26 Then
					pendline = pendline & "  "
				Else
					pendline = pendline & "&nbsp;&nbsp;"
				End If
			End If
			pendline = pendline & VB.Left(notes1(i), 70)
		End If
		
		' Bit 1 of param stops expansion. Otherwise a person who has families goes on to
		' statement3 to list spouses; anyone else closes the row at statement21.
		If ((param(zchildid(g)) And 1) <> 1) And zsp(zchildid(g)) > 0 Then GoTo statement3
		GoTo statement21
		
' Shows the next family of zchildid(g). fm(g) stays 1 while more families follow this one.
statement19: 
		k(g) = k(g) + 1
		
		If k(g) < zsp(zchildid(g)) Then
			fm(g) = 1
		Else
			fm(g) = 0
		End If
		famid(g) = fams(k(g), zchildid(g))
		xsex = UCase(zsex(zchildid(g)))
		' Counts how often this family has been reached in this chart; a second visit triggers
		' "(see above)".
		validfam(famid(g)) = validfam(famid(g)) + 1
		
		' For a person whose zsex is M, the spouse is read from f(2, family); for any other value
		' it is read from f(1, family). surx(g) is always taken from the f(1, ...) person, for the
		' surname test on this family's children.
		If xsex = "M" Then
			spouseid(g) = f(2, famid(g))
		Else
			spouseid(g) = f(1, famid(g))
		End If
		surx(g) = RTrim(surnm(f(1, famid(g))))
		j = spouseid(g)
		If options(73) = 0 Then
			spousename = RTrim(forenm(j)) & " " & RTrim(surnm(j))
		Else
			spousename = RTrim(forenm(j)) & " " & UCase(RTrim(surnm(j)))
		End If
		
		If options(17) <> 0 Then
			startline = ""
			If options(19) = 0 Or Len(Trim((fbplac(j) & fdplac(j)))) = 0 Then
				If Len(RTrim(birthd(j))) > 0 AndAlso Asc(VB.Left(birthd(j), 1)) > 0 Then
					startline = RTrim(birthd(j)) & "-"
					If Len(RTrim(deathd(j))) > 0 AndAlso Asc(VB.Left(deathd(j), 1)) > 0 Then
						startline = startline & RTrim(deathd(j))
					End If
				ElseIf Len(RTrim(deathd(j))) > 0 AndAlso Asc(VB.Left(deathd(j), 1)) > 0 Then 
					startline = "d " & RTrim(deathd(j))
				Else
					startline = ""
				End If
			Else
				If Len(RTrim(birthd(j))) > 0 AndAlso Asc(VB.Left(birthd(j), 1)) > 0 Then
					If Len(Trim(fbplac(j))) = 0 Then
						startline = RTrim(birthd(j)) & "-"
					Else
						startline = RTrim(birthd(j)) & " (" & Trim(fbplac(j)) & ")-"
					End If
					If Len(RTrim(deathd(j))) > 0 AndAlso Asc(VB.Left(deathd(j), 1)) > 0 Then
						If Len(Trim(fdplac(j))) = 0 Then
							startline = startline & RTrim(deathd(j))
						Else
							startline = startline & RTrim(deathd(j)) & " (" & Trim(fdplac(j)) & ")"
						End If
					End If
				ElseIf Len(RTrim(deathd(j))) > 0 AndAlso Asc(VB.Left(deathd(j), 1)) > 0 Then 
					If Len(Trim(fbplac(j))) = 0 Then
						startline = "d " & RTrim(deathd(j))
					Else
						startline = "(b " & Trim(fbplac(j)) & ") d " & RTrim(deathd(j))
					End If
					If Len(Trim(fdplac(j))) > 0 Then
						startline = startline & " (" & Trim(fdplac(j)) & ")"
					End If
				Else
					startline = ""
					
					If Len(Trim(fbplac(j))) > 0 Then
						startline = startline & "(b " & Trim(fbplac(j)) & ")"
					End If
					If Len(Trim(fdplac(j))) > 0 Then
						startline = Trim(startline & " (d " & Trim(fdplac(j)) & ")")
					End If
				End If
			End If
		End If
		If options(19) <> 0 And options(17) = 0 Then
			startline = ""
			If Len(Trim(fbplac(j))) > 0 Then startline = "(b " & Trim(fbplac(j)) & ") "
			If Len(Trim(fdplac(j))) > 0 Then startline = startline & "(d " & Trim(fdplac(j)) & ")"
		End If
		
		namelink3((j))
		If ms <> 26 Then startline = "<I>" & startline & "</I>"
		
		' Marriage text. If options(27) is "m", the prefix itself already gives the "m", so only
		' the date is added. Otherwise " m " is written, and with no date it appears only when
		' f(0, family) is 1.
		gpnt = Len(Trim(fmarrd(famid(g))))
		
		marr = " "
		If options(18) = 1 Then
			If gpnt = 0 Then
				If options(27) <> "m" And f(0, famid(g)) = 1 Then marr = " m "
			Else
				If options(27) = "m" Then
					If ms = 26 Then
						marr = " " & RTrim(fmarrd(famid(g))) & " "
					Else
						marr = " <I>" & RTrim(fmarrd(famid(g))) & "</I> "
					End If
				Else
					If ms = 26 Then
						marr = " m " & RTrim(fmarrd(famid(g))) & " "
					Else
						marr = " m <I>" & RTrim(fmarrd(famid(g))) & "</I> "
					End If
				End If
			End If
		End If
		
		' options(79) adds the marriage place. With dates on, it is appended after them. With
		' dates off, it replaces the marriage text, following the same rule for the "m" prefix.
		If options(79) = 1 Then
			If options(18) = 1 Then
				If Len(Trim(fmplac(famid(g)))) > 0 Then
					If ms <> 26 Then
						If Len(Trim(marr)) > 0 Then
							marr = marr & "<I>(" & Trim(fmplac(famid(g))) & ")</I> "
						Else
							marr = " <I>(" & Trim(fmplac(famid(g))) & ")</I> "
						End If
					Else
						If Len(Trim(marr)) > 0 Then
							marr = marr & "(" & Trim(fmplac(famid(g))) & ") "
						Else
							marr = " (" & Trim(fmplac(famid(g))) & ") "
						End If
					End If
				End If
				
			Else
				If Len(Trim(fmplac(famid(g)))) = 0 Then
					If options(27) <> "m" And f(0, famid(g)) = 1 Then marr = " m "
				Else
					If options(27) = "m" Then
						If ms = 26 Then
							marr = " (" & RTrim(fmplac(famid(g))) & ") "
						Else
							marr = " <I>(" & RTrim(fmplac(famid(g))) & ")</I> "
						End If
					Else
						If ms = 26 Then
							marr = " m (" & RTrim(fmplac(famid(g))) & ") "
						Else
							marr = " m <I>(" & RTrim(fmplac(famid(g))) & ")</I> "
						End If
					End If
				End If
			End If
		End If
		
		
		komma = ""
		' A divorce shows as " (div)", with its date added when options(18) shows dates.
		If divyn(famid(g)) = 1 Then
			If options(18) = 1 Then
				If Len(Trim(fdivd(famid(g)))) > 0 Then
					komma = " (div " & Trim(fdivd(famid(g))) & ")"
				Else
					komma = " (div)"
				End If
			Else
				komma = " (div)"
			End If
		End If
		If ms <> 26 Then
			komma = "<I>" & komma & "</I>"
		End If
		
		If ms = 26 Then
			List1.Items.Add((pendline))
		Else
			PrintLine(1, pendline & "<BR>")
		End If
		
		pendline = ""
		
		' Spouse indent covers levels 1 to g: a bar or two spaces and then a single dot or space
		' per level, with three spaces between levels but not after the last one. For g = 1 the
		' loop is skipped and three spaces are used instead.
		If g > 1 Then
			If ms = 26 Then
				For m = 1 To g
					If fl(m) = 1 Then
						pendline = pendline & "| "
					Else
						pendline = pendline & "  "
					End If
					
					If fm(m) = 1 Then
						pendline = pendline & "."
					Else
						pendline = pendline & " "
					End If
					
					If m < g Then
						pendline = pendline & "   "
					End If
				Next 
			Else
				For m = 1 To g
					If fl(m) = 1 Then
						pendline = pendline & "|&nbsp;"
					Else
						pendline = pendline & "&nbsp;&nbsp;"
					End If
					
					If fm(m) = 1 Then
						pendline = pendline & "."
					Else
						pendline = pendline & "&nbsp;"
					End If
					
					If m < g Then
						pendline = pendline & "&nbsp;&nbsp;&nbsp;"
					End If
				Next 
			End If
		End If
		
		If g = 1 Then
			If ms = 26 Then
				pendline = pendline & "   "
			Else
				pendline = pendline & "&nbsp;&nbsp;&nbsp;"
			End If
		End If
		
		descendcounter = descendcounter + 1
		If descendcounter + 1 > UBound(descendid) Then
			ReDim Preserve descendid(descendcounter + 200)
			ReDim Preserve descendtype(descendcounter + 200)
			ReDim Preserve descendline(descendcounter + 200)
			ReDim Preserve descendgen(descendcounter + 200)
			ReDim Preserve descendfam(descendcounter + 200)
			ReDim Preserve descendspnum(descendcounter + 200)
			ReDim Preserve descendseeabove(descendcounter + 200)
		End If
		
		descendid(descendcounter) = j
		descendtype(descendcounter) = "spouse"
		descendgen(descendcounter) = g
		descendline(descendcounter) = pendline
		descendfam(descendcounter) = famid(g)
		' The family number is shown only when the person has more than one family. Example: the
		' second of three families with options(27) = "m" gives "m2" before the marriage text.
		If k(g) = 1 And zsp(zchildid(g)) = 1 Then
			descendspnum(descendcounter) = ""
		Else
			descendspnum(descendcounter) = Mid(Str(k(g)), 2)
		End If
		If ms = 26 Or options(16) = 1 Then
			spousename = spousename & " [" & Mid(Str(j), 2) & "]"
		End If
		If (Len(Trim(hname(j))) > 0 And options(41) = 1) And options(15) = 1 Then
			spousename = spousename & " " & Trim(hname(j))
		End If
		If (Len(Trim(alias1(j))) > 0 And options(14) = 1) Then
			spousename = spousename & " " & Trim(alias1(j))
		End If
		If options(25) = 1 And Len(Trim(occu(j))) > 0 Then
			spousename = spousename & " (" & Trim(occu(j)) & ")"
		End If
		
		If k(g) = 1 And zsp(zchildid(g)) = 1 Then
			pendline = pendline & options(27) & marr & spousename & komma & " " & startline
		Else
			pendline = pendline & options(27) & Mid(Str(k(g)), 2) & marr & spousename & komma & " " & startline
		End If
		
		If (param(j) And 3) = 2 Then pendline = pendline & " **** "
		If (param(j) And 3) = 3 Then pendline = pendline & " ****> "
		If (param(j) And 3) = 1 Then pendline = pendline & " > "
		If Len(notes1(j)) > 0 And options(20) = 1 Then
			If ms = 26 Then
				List1.Items.Add((pendline))
			Else
				PrintLine(1, pendline & "<BR>")
			End If
			
			pendline = ""
			If g > 1 Then
				If ms = 26 Then
					For m = 1 To g
						If fl(m) = 1 Then
							pendline = pendline & "| "
						Else
							pendline = pendline & "  "
						End If
						If fm(m) = 1 Then
							pendline = pendline & "."
						Else
							pendline = pendline & " "
						End If
						If m < g Then
							pendline = pendline & "   "
						End If
					Next 
				Else
					For m = 1 To g
						If fl(m) = 1 Then
							pendline = pendline & "|&nbsp;"
						Else
							pendline = pendline & "&nbsp;&nbsp;"
						End If
						If fm(m) = 1 Then
							pendline = pendline & "."
						Else
							pendline = pendline & "&nbsp;"
						End If
						If m < g Then
							pendline = pendline & "&nbsp;&nbsp;&nbsp;"
						End If
					Next 
				End If
			End If
			
			descendline(descendcounter) = pendline
			
			' For g = 1 the notes row uses three spaces of indent, as the spouse row does.
			If g = 1 Then
				If ms = 26 Then
					pendline = pendline & "   "
				Else
					pendline = pendline & "&nbsp;&nbsp;&nbsp;"
				End If
			End If
			pendline = pendline & VB.Left(notes1(j), 70)
			
		End If
		' determine whether the family "shown above"
		descendseeabove(descendcounter) = 0
		' A family reached twice (for example, when both spouses descend from the subject) is
		' marked "(see above)" unless options(81) is 1. Its children are not repeated: g is raised
		' and statement2 lowers it again, so the walk continues with the next family at the same
		' level.
		If validfam(famid(g)) > 1 And options(81) = 0 Then
			pendline = pendline & " (see above)"
			descendseeabove(descendcounter) = 1
			g = g + 1
			GoTo statement2
		End If
		
		' Children are entered only when the spouse's param bit 1 is clear and ch(family) is above
		' 0. Beyond maxdescgen, statement2 steps straight back up, so the deeper generations are
		' skipped.
		If ((param(j) And 1) <> 1) And ch(famid(g)) > 0 Then
			g = g + 1
			If g > maxdescgen Then GoTo statement2
			k(g) = 0
			l(g) = 0
			GoTo statement16
		End If
		GoTo statement3
		
' Takes the next child of famid(g-1). Children are read from f(3, ...) onward, and fl(g) stays 1
' while more children follow.
statement13: 
		l(g) = l(g) + 1
		
		If l(g) < ch(famid(g - 1)) Then
			fl(g) = 1
		Else
			fl(g) = 0
		End If
		zchildid(g) = f(l(g) + 2, famid(g - 1))
		' The child is marked adopted when its fama entry equals the family being walked.
		If fama(zchildid(g)) = famid(g - 1) Then
			adopted = 1
		Else
			adopted = 0
		End If
		blankline = blankline + 1
		
		GoTo statement1
		
' If the parent family has more children, the next one is shown. Otherwise statement2 moves back
' up one generation and the parent's next family is tried.
statement16: 
		If l(g) < ch(famid(g - 1)) Then GoTo statement13
statement2: 
		g = g - 1
		
statement3: 
		If k(g) < zsp(zchildid(g)) Then GoTo statement19
		
		k(g) = 0
' Closes one open row. When the root row closes, blankline reaches 0 and the chart is finished.
statement21: 
		blankline = blankline - 1
		If blankline = 0 Then GoTo statement0
		GoTo statement16
		
' Shows the error and resumes at the statement after the one that failed, so the chart continues
' with whatever that statement left behind.
err_Renamed: 
		MsgBox("Error" & CStr(Err.Number) & " " & Err.Description, MsgBoxStyle.Exclamation, "Error")
		Resume Next
		If Err.Number = 380 Then
			Resume Next
		End If
		If Err.Number = 7 Then
			MsgBox("Not enough memory to display complete tree!", MsgBoxStyle.Exclamation, "Insufficient Memory")
			
		End If
		surx = Nothing
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		ms = 0
		mnupafclosescreen.Enabled = True
		
	End Sub

End Class
