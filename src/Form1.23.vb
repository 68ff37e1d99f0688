' Builds and draws a descendant chart in Grid3 for the person idsel, using GoTo labels in place of
' recursion. The walk that starts at tradc2 goes depth-first. It visits each person, then each of
' their spouses in turn, then each family's children, and adds one ids row per entry holding a
' generation, a family id and flag bits. temps counts people entered but not yet finished; when it
' reaches zero, control jumps to tradc1. There the chart is stored in the back/forward history,
' each row is given a column, and the result is mirrored into tradgrid and written into the grid
' cells as connector text and names. The arrays indexed by generation (k, l, fm, fl, famid,
' zchildid, surx) and g itself are shared form state.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class Form1
	Inherits System.Windows.Forms.Form
	
	
	Sub tradchart()
		Dim cm, h, mx, n2, px As Short
		Dim gfx As System.Drawing.Graphics = Grid3.CreateGraphics()
		Dim pad As String = ""
		Dim pad2, pad3, pad4, pad5 As String
		Dim str As Short
		Dim ids(,) As Short
		Dim dt() As Short
		Dim psd() As Short
		Dim sln() As Short
        Dim lensav() As Short
        Dim temps As Short
        Dim gr As System.Drawing.SizeF
        Dim g1 As Short
        Dim g2 As Short
		temps = 0
		' Errors in the grid reset and the first label update are ignored; the handler set after
		' them covers everything else.
		On Error Resume Next
		
		Grid3.RowCount = 1
		Grid3.ColumnCount = 1
		gmax = 2
		Label2.Text = "Processing data for tree starting with.. " & VB.RTrim(forenm(idsel)) & " " & VB.RTrim(surnm(idsel))
		On Error GoTo tradchart_err
		Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		' The per-generation arrays have 26 slots, enough because the walk stops going deeper past
		' generation 24.
		ReDim fl(25)
		ReDim fm(25)
		ReDim fs(25)
		ReDim lensav(25)
		ReDim validid(ilast)
		ReDim surx(25)
		ReDim validfam(flast)
		ReDim newfam(flast)
		' ids columns are: 1 person id, 2 generation, 3 family id (0 for a descendant's own row),
		' 4 flag bits, 5 column, 6 male flag, 7 marriage number, 8 flag shown as (a).
		ReDim ids(ilast + 50, 8)
		
        ' A value of 1 or less falls back to 10 generations.
        If Val(options(11)) > 1 Then
            maxdescgen = Val(options(11))
        Else
            maxdescgen = 10
        End If
		
		idcounter = 0
		famcounter = 0
		' The root is placed at the current value of the shared g, and temps becomes 1 for it.
		zchildid(g) = idsel
		Label2.Text = "Processing data for tree starting with.. " & VB.RTrim(forenm(idsel)) & " " & VB.RTrim(surnm(idsel))
		idseltree = idsel
		temps = temps + 1
        GoTo tradc2
		
tradc1: 

		Erase surx
		
		If gmax < 2 Then
			MsgBox(VB.Trim(forenm(idseltree)) & " " & VB.Trim(surnm(idseltree)) & " has no descendants!", MsgBoxStyle.Exclamation, "No tree to display or print!")
			ms = 0
			mnupafclosescreen_Click(mnupafclosescreen, New System.EventArgs())
			Cursor.Current = System.Windows.Forms.Cursors.Default
			Label2.Text = "Please click on a name or select from the menu or toolbar"
			gfx.Dispose()
			Exit Sub
		End If
		
		If ms = 29 Then
			tradp = idsel
		End If
		
		If ms = 21 Then
			tradp = idsel
		End If
		
		' Unless hflag is set, tradp is inserted after hpointer in a 30-slot history. If there is
		' room, later entries move up one; if it is full, all entries move down one, the first is
		' dropped, and the new entry lands at slot 30.
		If hflag = False Then
			If hpointer < 30 Then
				For px = 29 To hpointer + 1 Step -1
					history(px + 1, 1) = history(px, 1)
					history(px + 1, 2) = history(px, 2)
				Next 
			End If
			If hpointer = 30 Then
				For px = 1 To 29
					history(px, 1) = history(px + 1, 1)
					history(px, 2) = history(px + 1, 2)
				Next 
				hpointer = 29
			End If
			history(hpointer + 1, 1) = 1
			history(hpointer + 1, 2) = tradp
			hpointer = hpointer + 1
			' Forward is enabled only if an entry still follows the new one.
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
		
		ReDim dt(gmax)
		ReDim sln(gmax)
		ReDim psd(gmax)
		
		' Columns are counted from the right while ids is walked backwards, so children are placed
		' before the row above them. dt(g) is the last column used at generation g, sln(g) is the
		' near edge of the block of children below, and psd(g) is the first ids row of the subtree
		' being placed.
		idcount:  For cm = idcounter To 1 Step -1
            g1 = g
            g = ids(cm, 2)
			
			' The first row seen starts at column 1, and psd for every generation up to it points
			' at that row.
			If cm = idcounter Then
				
				ids(cm, 5) = 1
				dt(g) = 1
				For g2 = 1 To g
					psd(g2) = idcounter
				Next 
				
            ElseIf g = g1 Then
				
				' A row at the same generation takes the next column.
				ids(cm, 5) = dt(g) + 1
				dt(g) = dt(g) + 1
				
            ElseIf g < g1 Then
				
				'calculate columnid on grid for parent
				If g = 1 Or dt(g + 1) - sln(g + 1) < 3 Then
					' A row above its children is placed within their span. For example, with
					' sln(g+1)=4 and dt(g+1)=10 the span is 6, the 35% point is Int(2.1)+4=6 and
					' the 72% point is Int(4.32)+4=8. So dt(g)=2 gives column 6, dt(g)=7 gives 8,
					' and dt(g)=9 gives 8, which then collides. A centred row with sln 4 and dt 5
					' takes Int(4.5)=4.
					ids(cm, 5) = Int(0.5 * (sln(g + 1) + dt(g + 1)))
				ElseIf dt(g) < Int(0.35 * (dt(g + 1) - sln(g + 1))) + sln(g + 1) Then 
					ids(cm, 5) = Int(0.35 * (dt(g + 1) - sln(g + 1))) + sln(g + 1)
					
				ElseIf dt(g) < Int(0.72 * (dt(g + 1) - sln(g + 1))) + sln(g + 1) Then 
					ids(cm, 5) = dt(g) + 1
					
				Else
					
					ids(cm, 5) = Int(0.72 * (dt(g + 1) - sln(g + 1))) + sln(g + 1)
				End If
				
				'now calc difference between this (parent) position and spouse position
				
				If ids(cm, 5) <= dt(g) Then
					
					' On a collision, h is the overlap plus one; for dt(g)=9 and column 8, h=2.
					' Every ids row from psd(g) down to this one moves right by h, and dt for each
					' generation touched is raised to at least the new column.
					h = (dt(g) - ids(cm, 5)) + 1
					
					'shift self and all older siblings to right by h and increment all in dt() array by h
                    For j = psd(g) To cm Step -1

                        ids(j, 5) = ids(j, 5) + h
                        If dt(ids(j, 2)) < ids(j, 5) Then dt(ids(j, 2)) = ids(j, 5)

                    Next j
                    
                End If
				dt(g) = ids(cm, 5)
            ElseIf g > g1 Then
                'descendent

                ids(cm, 5) = dt(g) + 1
                ' Going one generation deeper marks this row as the start of the subtree for every
                ' generation from the previous one up to this one.
                dt(g) = dt(g) + 1
                For g2 = g1 To g
                    psd(g2) = cm
                Next g2


            End If

            ' Rows after the first that lack bit 4 (last-listed children, and every spouse row)
            ' set the block edge used when the row above is placed.
            If (ids(cm, 4) And 1) Then
                If (Not ids(cm, 4) And 4) Then
                    sln(g) = dt(g)
                End If
            End If

            		Next 
		maxcol = 1
		
		' maxcol becomes the widest generation's column count.
		For g = 1 To gmax
			If maxcol < dt(g) Then
				maxcol = dt(g)
			End If
		Next 
		
		ReDim tradgrid(maxcol, gmax, 6)
		
		For cm = 1 To idcounter
			' Columns are mirrored so the rightward count reads left to right; fields 4 to 6 take
			' the male flag, the marriage number and the (a) flag.
			tradgrid(maxcol + 1 - ids(cm, 5), ids(cm, 2), 1) = ids(cm, 1)
			tradgrid(maxcol + 1 - ids(cm, 5), ids(cm, 2), 2) = ids(cm, 3)
			tradgrid(maxcol + 1 - ids(cm, 5), ids(cm, 2), 3) = ids(cm, 4)
			tradgrid(maxcol + 1 - ids(cm, 5), ids(cm, 2), 4) = ids(cm, 6)
			tradgrid(maxcol + 1 - ids(cm, 5), ids(cm, 2), 5) = ids(cm, 7)
			tradgrid(maxcol + 1 - ids(cm, 5), ids(cm, 2), 6) = ids(cm, 8)
		Next 
		
		For cm = 2 To maxcol
			For j = 1 To gmax
				' Two kinds of cell slide left while the cell to their left holds no person:
				' spouse cells without children (16 set, 8 clear) and middle children without
				' spouses (2 and 4 set, 8 and 32 clear). All six fields move with them.
				If (tradgrid(cm, j, 3) And 24) = 16 Or (tradgrid(cm, j, 3) And 46) = 6 Then
					mx = cm
					Do While tradgrid(mx - 1, j, 1) = 0
						For n2 = 1 To 6
							tradgrid(mx - 1, j, n2) = tradgrid(mx, j, n2)
							tradgrid(mx, j, n2) = 0
						Next 
						mx = mx - 1
					Loop 
				End If
			Next 
		Next 
		
		'add vert left lines
		For cm = 1 To maxcol - 1
			For j = 1 To gmax
				
				' Bit 32 spreads 48 to the next cell, which draws a dotted link, unless that cell
				' is a spouse. Bit 4 spreads 6, which draws a full dash, unless the next cell
				' already has bit 2.
				If (tradgrid(cm, j, 3) And 32) Then
					If (Not tradgrid(cm + 1, j, 3) And 16) Then
						tradgrid(cm + 1, j, 3) = tradgrid(cm + 1, j, 3) Or 48
					End If
				End If
				If tradgrid(cm, j, 3) And 4 Then
					If (Not tradgrid(cm + 1, j, 3) And 2) Then
						tradgrid(cm + 1, j, 3) = tradgrid(cm + 1, j, 3) Or 6
					End If
				End If
			Next 
		Next 
		
		Grid3.Enabled = False
        Grid3.Enabled = True
        Grid3.Visible = True


		' options(5) names the font; every cell is 80 by 100 with wrapped, top-centred text.
		Grid3.Font = VB6.FontChangeName(Grid3.Font, options(5))
		Grid3.Font = VB6.FontChangeSize(Grid3.Font, 8.5)
		Picture3.Font = VB6.FontChangeName(Picture3.Font, options(5))
		Picture3.Font = VB6.FontChangeSize(Picture3.Font, 8.5)
		Grid3.ColumnCount = maxcol
		Grid3.RowCount = gmax
		Grid3.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
		Grid3.DefaultCellStyle.WrapMode = DataGridViewTriState.[True]
		Grid3.DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
		For cm = 0 To Grid3.ColumnCount - 1
            Dim myDataCol As DataGridViewColumn
            myDataCol = Grid3.Columns(cm)

            myDataCol.Width = 80
		Next 
        For j = 0 To Grid3.RowCount - 1
            Dim myDataRow As DataGridViewRow

            myDataRow = Grid3.Rows(j)

            myDataRow.Height = 100
		Next 
		gr = gfx.MeasureString("X", Grid3.Font)
		gfx.Dispose()
		pad2 = "------------------"
		pad3 = "----------          "
		pad4 = "          ----------"
		pad5 = ". . . . . . . . . . . ."
		
		For cm = 1 To maxcol
			For j = 1 To gmax
				pad = ""
				'horizontals
				If (tradgrid(cm, j, 3) And 6) = 6 Then
					' The first text line uses bits 2 and 4 for a full dash, 2 alone for the left
					' half, 4 alone for the right half, and bit 1 alone for a tick. The second
					' line is a tick whenever bit 1 is set.
					pad = pad & pad2 & ControlChars.Lf & ControlChars.Cr
				ElseIf (tradgrid(cm, j, 3) And 2) = 2 Then 
                    pad = pad & pad3 & " " & ControlChars.Lf & ControlChars.Cr
				ElseIf (tradgrid(cm, j, 3) And 4) = 4 Then 
                    pad = pad & " " & pad4 & ControlChars.Lf & ControlChars.Cr
				ElseIf (tradgrid(cm, j, 3) And 1) = 1 Then 
                    pad = pad & "|" & ControlChars.Lf & ControlChars.Cr
				Else
                    pad = pad & ControlChars.Lf & ControlChars.Cr
				End If
				If (tradgrid(cm, j, 3) And 1) = 1 Then
                    pad = pad & "|" & ControlChars.Lf & ControlChars.Cr
				Else
                    pad = pad & ControlChars.Lf & ControlChars.Cr
				End If
                'vertical spouse
                If (tradgrid(cm, j, 3) And 48) = 48 And tradgrid(cm, j, 1) = 0 Then pad = pad & pad5

                ' Spouse rows carry a family id and get options(27) plus any stored marriage
                ' number. With options(18)=1, a family whose f(0, ...) is 1 adds "m " unless
                ' options(27) is already m.
                If tradgrid(cm, j, 2) <> 0 Then
                    If tradgrid(cm, j, 5) <> 0 Then
                        pad = pad & ". ." & options(27) & tradgrid(cm, j, 5) & " "
                    Else
                        pad = pad & ". ." & options(27) & " "
                    End If
                    If options(27) <> "m" And options(18) = 1 Then
                        If f(0, tradgrid(cm, j, 2)) = 1 Then pad = pad & "m "
                    End If

				End If
                If tradgrid(cm, j, 1) <> 0 Then
                    pad = pad & VB.Trim(forenm(tradgrid(cm, j, 1)))
                    If options(73) = 0 Then
                        ' The surname is left out when bit 64 shows it matches the family surname
                        ' one generation up, unless options(13)=1; a non-zero options(73)
                        ' uppercases it.
                        If options(13) = 1 Or ((tradgrid(cm, j, 3) And 64) = 0) Then
                            pad = pad & " " & VB.Trim(surnm(tradgrid(cm, j, 1)))
                        End If
                    Else
                        If options(13) = 1 Or ((tradgrid(cm, j, 3) And 64) = 0) Then
                            pad = pad & " " & VB.UCase(VB.Trim(surnm(tradgrid(cm, j, 1))))
                        End If
                    End If
                    If tradgrid(cm, j, 6) = 1 Then pad = pad & "(a)"
                    pad = pad & " [" & CStr(tradgrid(cm, j, 1)) & "]"
                End If

                ' A person whose param is 2 or 3 gets a colour from options(24), 0 to 6; anything
                ' else is drawn in black.
                If param(tradgrid(cm, j, 1)) = 2 Or param(tradgrid(cm, j, 1)) = 3 Then
                    Select Case options(24)
                        Case 0
                            Grid3.Rows(j - 1).Cells(cm - 1).Style.ForeColor = Color.Black
                        Case 1
                            Grid3.Rows(j - 1).Cells(cm - 1).Style.ForeColor = Color.Blue
                        Case 2
                            Grid3.Rows(j - 1).Cells(cm - 1).Style.ForeColor = Color.Green
                        Case 3
                            Grid3.Rows(j - 1).Cells(cm - 1).Style.ForeColor = Color.Cyan
                        Case 4
                            Grid3.Rows(j - 1).Cells(cm - 1).Style.ForeColor = Color.Red
                        Case 5
                            Grid3.Rows(j - 1).Cells(cm - 1).Style.ForeColor = Color.Purple
                        Case 6
                            Grid3.Rows(j - 1).Cells(cm - 1).Style.ForeColor = Color.Yellow
                        Case Else
                            Grid3.Rows(j - 1).Cells(cm - 1).Style.ForeColor = Color.Black
                    End Select

                Else
                    Grid3.Rows(j - 1).Cells(cm - 1).Style.ForeColor = Color.Black
                End If

                ' Param bit 1 adds a V line; the same bit stopped the walk from following this
                ' person's families.
                If (param(tradgrid(cm, j, 1)) And 1) = 1 Then
                    pad = pad & ControlChars.Lf & ControlChars.Cr & "V"
                End If

                If (tradgrid(cm, j, 3) And 48) = 32 Then pad = pad & ". ."

                ' Bit 128 marks a family met earlier in this chart whose children were not
                ' repeated.
                If options(81) = 0 And (tradgrid(cm, j, 3) And 128) = 128 Then pad = pad & ControlChars.Lf & ControlChars.Cr & "(see elsewhere)"

				' Bit 8 adds three tick lines leading down to the children's row.
				If (tradgrid(cm, j, 3) And 8) Then pad = pad & ControlChars.Lf & ControlChars.Cr & " | " & ControlChars.Lf & ControlChars.Cr & " | " & ControlChars.Lf & ControlChars.Cr & " | "
                
                Grid3.Rows(j - 1).Cells(cm - 1).Value = pad
                ' Label1 collects the text of every cell.
                Label1.Text = Label1.Text & pad
			Next 
        Next 
        Picture1.Visible = False
        Grid3.Visible = True
        Grid3.BringToFront()
		btnchartclose.Visible = True
		Button30.Visible = False
		Button31.Visible = False
		Command9.Visible = True
		
		Label2.Text = "Family tree for ... " & VB.RTrim(forenm(idsel)) & " " & VB.RTrim(surnm(idsel)) & ".  Click on a name or select from menu or toolbar"
		Cursor.Current = System.Windows.Forms.Cursors.Default
		ms = 0
		mnupafclosescreen.Enabled = True
		Exit Sub
tradc2: 
		' tradc2 records zchildid(g) as a new row, and validid counts the rows per person. Bit 1
		' marks every row after the first, bit 2 a child after the first, and bit 4 a child with
		' more siblings to follow.
		str = zchildid(g)
		idcounter = idcounter + 1
		validid(str) = validid(str) + 1
		ids(idcounter, 1) = str
		ids(idcounter, 2) = g
		ids(idcounter, 3) = 0
		If UCase(zsex(str)) = "M" Then ids(idcounter, 6) = 1 Else ids(idcounter, 6) = 0
		If idcounter > 1 Then ids(idcounter, 4) = ids(idcounter, 4) Or 1
		If l(g) > 1 Then ids(idcounter, 4) = ids(idcounter, 4) Or 2
		If fl(g) = 1 Then ids(idcounter, 4) = ids(idcounter, 4) Or 4
		' Bit 64 is set when the surname matches surx for the generation above.
		If g > 1 And UCase(RTrim(surnm(str))) = RTrim(surx(g - 1)) Then ids(idcounter, 4) = ids(idcounter, 4) Or 64
		' A person with spouses and param bit 1 clear gets bit 32 and goes on to the spouses; any
		' other person finishes at tradc7.
		If Not ((param(zchildid(g)) And 1) = 1) And zsp(zchildid(g)) > 0 Then
			ids(idcounter, 4) = ids(idcounter, 4) Or 32
			GoTo tradc6
		Else
			GoTo tradc7
		End If
tradc3: 
		' Takes the person's next family, with fm(g) set to 1 while more remain. The partner is
		' whichever of f(1, ...) and f(2, ...) is not the person.
		k(g) = k(g) + 1
		If k(g) < zsp(zchildid(g)) Then fm(g) = 1 Else fm(g) = 0
		famid(g) = fams(k(g), zchildid(g))
		validfam(famid(g)) = validfam(famid(g)) + 1
		If f(1, famid(g)) = zchildid(g) Then spouseid(g) = f(2, famid(g)) Else spouseid(g) = f(1, famid(g))
		' surx(g) holds the uppercased surname of the family's first partner, which the next
		' generation compares against.
		surx(g) = UCase(RTrim(surnm(f(1, famid(g)))))
		str = spouseid(g)
		
		'spouse
		If str = 0 Then
			' With no partner, the most recent row at this generation loses bit 32, so no spouse
			' link is drawn.
			For px = idcounter To 1 Step -1
				If ids(px, 2) = g Then Exit For
			Next
			ids(px, 4) = ids(px, 4) And Not 32
		Else
            idcounter = idcounter + 1
			validid(str) = validid(str) + 1
			ids(idcounter, 1) = str
			ids(idcounter, 2) = g
			ids(idcounter, 3) = famid(g)
			' The marriage number is stored from the second family on, or for the first when more
			' follow.
			If k(g) > 1 Then ids(idcounter, 7) = k(g)
			If k(g) = 1 And fm(g) = 1 Then ids(idcounter, 7) = k(g)
			If UCase(zsex(str)) = "M" Then ids(idcounter, 6) = 1 Else ids(idcounter, 6) = 0
			If fm(g) = 1 Then ids(idcounter, 4) = ids(idcounter, 4) Or 32
			ids(idcounter, 4) = ids(idcounter, 4) Or 16
		End If
		
		' Children are followed only if the family has some and the partner's param bit 1 is
		' clear. Past generation 24 or maxdescgen, the walk steps back instead.
		If Not ((param(str) And 1) = 1) And ch(famid(g)) > 0 Then
			g = g + 1
			If g > 24 Or g > maxdescgen Then GoTo tradc5
			
			' A family already seen, when options(81)=0, gets bit 128 and its children are
			' skipped; otherwise the row gets bit 8.
			If validfam(famid(g - 1)) > 1 And options(81) = 0 Then
				ids(idcounter, 4) = ids(idcounter, 4) Or 128
                GoTo tradc5
				
			Else
				ids(idcounter, 4) = ids(idcounter, 4) Or 8
			End If
			If g > gmax Then gmax = g
			k(g) = 0
			l(g) = 0
            GoTo tradc4a
        End If
        GoTo tradc6
tradc4: 
		l(g) = l(g) + 1
		' Children are stored in f from index 3 on, and fl(g) is 1 while more remain. Field 8 of
		' the row about to be created is 1 when the child's fama is this family.
		If l(g) < ch(famid(g - 1)) Then fl(g) = 1 Else fl(g) = 0
		zchildid(g) = f(l(g) + 2, famid(g - 1))
		If fama(zchildid(g)) > 0 And fama(zchildid(g)) = famid(g - 1) Then ids(idcounter + 1, 8) = 1 Else ids(idcounter + 1, 8) = 0
		
        temps = temps + 1
        GoTo tradc2
tradc4a: 
		' tradc4a moves to the next child. When none remain, tradc5 returns to the parent's
		' generation, tradc6 tries the parent's next spouse, and tradc7 closes the person.
		If l(g) < ch(famid(g - 1)) Then GoTo tradc4
tradc5: 
		g = g - 1
tradc6: 
		If k(g) < zsp(zchildid(g)) Then GoTo tradc3
		k(g) = 0
tradc7:  temps = temps - 1
        ' When the root finishes, temps is zero and layout begins; otherwise the parent's next
        ' child is tried.
        If temps = 0 Then GoTo tradc1
        GoTo tradc4a
tradchart_err: 
		' Error 380 is skipped, and error 7 shows a warning and then continues. Any other error
		' resets the cursor and state and leaves.
		If Err.Number = 380 Then 'form wasn not available
			Resume Next
		ElseIf Err.Number = 7 Then 
            MsgBox("Not enough memory to complete calculations!", 48, "Insufficient Memory")
            Resume Next
		End If
		'Fatal error has occurred
		Erase surx
		gfx.Dispose()
		Cursor.Current = System.Windows.Forms.Cursors.Default
		ms = 0
		mnupafclosescreen.Enabled = True
		Exit Sub

    End Sub
	
End Class
