' Lets the user build a new family group and save one or more family branches, with the shared
' mode code ms choosing the step. Below 21, famgroup collects the two partners in slots 1 and 2
' and the children from slot 3, and ms points one past the last filled slot. cmdcomp_Click then
' writes the group into the family tables: zsp/fams list each person's families, f holds partners
' in rows 1 and 2 and children from row 3, and ch counts children. Values 31 to 36 drive the
' multiple branch save, which branchsave walks before the save routine is called.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Friend Class Form1
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Walks the selected person's descendants depth first, over every partnership and child, and
	''' gives each person and family met a new sequential number (newid/newfam) plus the reverse map
	''' (reversid/reversfam). The arrays indexed by the shared level g hold each generation's state:
	''' zchildid is the person, k the partnership index, famid the family and l the child index.
	''' </summary>
	Private Sub branchsave()
        Dim ufam, ufile As Short
        Dim fp() As Short
        On Error GoTo ErrorHandler
        ' Tables are reset only when ms is 34 or less, so roots taken while ms is 35 or 36 add to
        ' the numbering already built for earlier roots.
        If ms <= 34 Then
            Cursor.Current = Cursors.WaitCursor
            ' The per-level arrays have slots 0 to 25, which is why descent stops once g passes
            ' 24.
            ReDim fl(25)
            ReDim fm(25)
            ReDim fs(25)
            ReDim fp(25)
            ' validid marks a person already numbered, newid maps an old id to its new number and
            ' reversid maps it back; the family arrays work the same way.
            ReDim validid(ilast)
            ReDim newid(ilast)
            ReDim validfam(flast)
            ReDim newfam(flast)
            ReDim reversid(ilast)
            ReDim reversfam(flast)
            ufile = 0 ' *** the highest number of sets of 'k' values in use
            idcounter = 0
            famcounter = 0
        End If

        ' The root goes in at whatever level g already holds, and its descendants are placed in
        ' the levels below it.
        zchildid((g)) = idsel
		If ms < 33 Then
			Label2.Text = "Processing data for branch starting with.. " & RTrim(forenm(idsel)) & " " & RTrim(surnm(idsel)) & ".  Click on a name or select from menu or toolbar"
		Else
			Label2.Text = "Processing data for branch starting with.. " & RTrim(forenm(idsel)) & " " & RTrim(surnm(idsel)) & ".  Click on next root name or on 'tick' to complete' or 'cross' to cancel'"
		End If
		idseltree = idsel
		On Error GoTo ErrorHandler
		' ufile counts the people whose partnerships and children are still being walked; the root
		' makes it 1, and each child entered adds 1.
		ufile = ufile + 1
		GoTo Enableufile_Label
' Reached once ufile falls back to 0, meaning the root's whole branch is done.
Userufile_Label: 
		surx = Nothing
		Cursor.Current = Cursors.Default
		' In multiple branch mode, 33 becomes 35 and 34 becomes 36, so the form waits for another
		' root; in single mode the save routine runs at once.
		If ms = 33 Or ms = 34 Then ms = ms + 2
		If ms > 32 Then
		Else
			mnuloadsavepaf_Click(mnuloadsavepaf, New System.EventArgs())
		End If
		Return
Enableufile_Label: 
		' A person reached through several paths keeps the number from the first visit, because
		' validid is checked first.
		ufam = zchildid((g))
		If validid(ufam) = 0 Then
			idcounter = idcounter + 1
			validid(ufam) = 1
			newid(ufam) = idcounter
			reversid(idcounter) = ufam
		End If
		' Someone with no partnerships has nothing to walk below them and is finished straight
		' away.
		If zsp(zchildid((g))) > 0 Then
			GoTo Nextspouse_Label
		Else
			GoTo Childset_Label
		End If
' Takes this person's next partnership; k counts from 1 up to zsp.
ChildExit_Label: 
		k((g)) = k((g)) + 1
		' fm records whether more partnerships follow; with zsp = 2 it is 1 after the first and 0
		' after the second.
		If k((g)) < zsp(zchildid((g))) Then
			fm((g)) = 1
		Else
			fm((g)) = 0
		End If
		famid((g)) = fams(k((g)), zchildid((g)))
        If validfam(famid(g)) = 0 Then
            validfam(famid(g)) = 1
            famcounter = famcounter + 1
            newfam(famid(g)) = famcounter
            reversfam(famcounter) = famid(g)
        End If
        ' The partner is whichever of f(1, family) and f(2, family) does not hold this person. cmdcomp puts
        ' the man first, so f(1) holds the man and f(2) the woman.
        If f(1, famid((g))) = zchildid((g)) Then
            spouseid((g)) = f(2, famid((g)))
        Else
            spouseid((g)) = f(1, famid((g)))
        End If
        ufam = spouseid(g)
        If validid(ufam) = 0 Then
            idcounter = idcounter + 1
            validid(ufam) = 1
            newid(ufam) = idcounter
            reversid(idcounter) = ufam
        End If
		' Goes down a level to walk this family's children, starting both counters at 0.
		If ch(famid((g))) > 0 Then
            g = g + 1
            ' Past level 24 the children are skipped and g is moved back up before the next
            ' partnership is tried.
            If g > 24 Then GoTo PastEnd_Label
            k((g)) = 0
			l((g)) = 0
			GoTo Static1
		Else
			GoTo Nextspouse_Label
		End If
' Takes the next child of the family held one level up; children start at row 3 of f, so l = 1
' reads f(3, family).
StaticExit: 
		l((g)) = l((g)) + 1
		If l((g)) < ch(famid(g - 1)) Then
			fl((g)) = 1
		Else
			fl((g)) = 0
		End If
		zchildid((g)) = f(l((g)) + 2, famid((g - 1)))
		ufile = ufile + 1
		GoTo Enableufile_Label
' When no child is left, control drops through to go back up a level.
Static1: 
        If l((g)) < ch(famid(g - 1)) Then GoTo StaticExit
PastEnd_Label: 
        g = g - 1
Nextspouse_Label: 
        ' More partnerships remain, so the next one is walked; otherwise k is reset so a later
        ' visit starts again at the first.
        If k((g)) < zsp(zchildid((g))) Then GoTo ChildExit_Label
        k((g)) = 0
Childset_Label: 
		' This person is finished; unless the root itself has just finished, the walk goes on with
		' the next sibling at the same level.
		ufile = ufile - 1
		If ufile = 0 Then GoTo Userufile_Label
		GoTo Static1
ErrorHandler: 
        ' Error 380 lets the walk go on; any other error stops the save, gives a message for error
        ' 7 and resets ms to 0.
        If Err.Number = 380 Then Resume Next
        If Err.Number = 7 Then
            MsgBox("Not enough memory to complete calculations!", MsgBoxStyle.Exclamation, "Insufficient Memory")
        End If
        surx = Nothing
        Cursor.Current = Cursors.Default
        ms = 0
        mnupafclosescreen.Enabled = True
    End Sub

    ''' <summary>
    ''' Two people are partners if any family number in one person's fams list is also in the
    ''' other's. The search stops at the first match; the j loop counter is shared with other code.
    ''' </summary>
    Private Sub checkspouse()
        'PRECAUTION IN CASE PARTNERS (ELSEWHERE) ARE SELECTED AS PARENTS
        On Error Resume Next
        Dim message As String
        Dim zk As Short
        If zsp(firstp) > 0 And zsp(secondp) > 0 Then
            For zk = 1 To zsp(firstp)
                For j = 1 To zsp(secondp)
                    If fams(zk, firstp) = fams(j, secondp) Then
                        message = Trim(forenm(firstp)) & " " & Trim(surnm(firstp)) & " and " & Trim(forenm(secondp)) & " " & Trim(surnm(secondp)) & " are/were married/partners."
                        ' When ms is 52 the search ends with a message. Otherwise the match is
                        ' added to List5.
                        If ms = 52 Then
                            MsgBox(message, MsgBoxStyle.Information, "Selections are/were married/partners")
                            ms = 0
                            Label2.Text = "Search completed - please click on a name or select from the menu or toolbar"
                            Cursor.Current = Cursors.Default
                        Else
                            List5.Items.Add(nameitem & " - partner or spouse")
                        End If
                        Exit Sub
                    End If
                Next j
            Next zk
        End If
    End Sub
	
	''' <summary>
	''' Below 21 the family group entry is cancelled and its 20 slots are cleared; otherwise a
	''' multiple branch save is cancelled. Either way, ms returns to 0.
	''' </summary>
	Private Sub cmdcancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdcancel.Click
        Dim jt As Short
        On Error Resume Next
        Label3.Text = ""
        If ms < 21 Then
            ms = 0
            For jt = 1 To 20
                famgroup(jt) = 0
            Next jt
            Label2.Text = "Family group cancelled - please select from menu or toolbar ..."
        Else
            ms = 0
            Label2.Text = "Multiple branch save cancelled - please select from menu or toolbar ..."
        End If
        cmdundo.Visible = False
        cmdcomp.Visible = False
        cmdcancel.Visible = False
        cmdcancelfam.Visible = False
        cmdcompfam.Visible = False
        Text2.Visible = False
        cmdunknown.Visible = False
        If tutor = 1 Then
            Form16.Show()
        End If
    End Sub
	
	Private Sub cmdcancel_MouseMove(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmdcancel.MouseMove
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
        ' When ms is between 21 and 30, neither hint is shown and the label keeps its text.
        If ms < 21 Then
            Label3.Text = "Cancel all enties for this grouping"
        End If
        If ms > 30 Then
            Label3.Text = "Cancel multiple branch save"
        End If
    End Sub
	
	''' <summary>
	''' Below 21 this confirms the family group and creates a new family. Otherwise it closes a
	''' multiple branch save and calls the save routine.
	''' </summary>
	Private Sub cmdcomp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdcomp.Click
		Dim ji, inewfam As Short
        Dim dispmessage As String
        Dim dfam As Short
        On Error Resume Next
        If ms < 21 Then
            Label3.Text = ""
            ' The man is put in slot 1 so that f(1, family) always holds him when a woman was
            ' picked first.
            If UCase(zsex(famgroup(1))) = "F" Then 'if reversed (F first) switch round
                dfam = famgroup(1)
                famgroup(1) = famgroup(2)
                famgroup(2) = dfam
            End If
            dispmessage = "Confirm selections for new family group" & vbLf & vbCr & vbLf & vbCr
            dispmessage = dispmessage & "Partners -" & vbLf & vbCr
            If famgroup(1) > 0 Then
                dispmessage = dispmessage & "  " & Trim(forenm(famgroup(1))) & " " & Trim(surnm(famgroup(1))) & vbLf & vbCr
            Else
                dispmessage = dispmessage & "  (Unknown person) and " & vbLf & vbCr
            End If
            If famgroup(2) > 0 Then
                dispmessage = dispmessage & "  " & Trim(forenm(famgroup(2))) & " " & Trim(surnm(famgroup(2))) & vbLf & vbCr
            Else
                dispmessage = dispmessage & "  (and unknown person)" & vbLf & vbCr
            End If
            ' Children fill slots 3 to ms-1; for example, ms = 5 means two children, in slots 3
            ' and 4.
            If ms > 3 Then
                dispmessage = dispmessage & vbLf & vbCr & "Children -" & vbLf & vbCr
                For ji = 3 To ms - 1
                    dispmessage = dispmessage & "  " & Trim(forenm(famgroup(ji))) & " " & Trim(surnm(famgroup(ji))) & vbLf & vbCr
                Next ji
            End If
            ' OkCancel returns 2 when Cancel is pressed.
            inewfam = MsgBox(dispmessage, MsgBoxStyle.OkCancel + MsgBoxStyle.Question, "Confirm Selections")
            If inewfam = 2 Then
                cmdcancel_Click(cmdcancel, New System.EventArgs())
                Exit Sub
            End If 'CANCEL
            Cursor.Current = Cursors.WaitCursor
            Label2.Text = "Family group now being processed - add date and place of marriage (if known) when form is displayed"
            cmdundo.Visible = False
            cmdcancel.Visible = False
            cmdcancelfam.Visible = False
            cmdcompfam.Visible = False
            Text2.Visible = False
            cmdcomp.Visible = False

            'ADD PARTNERSHIP DETAILS INTO FAMILY
            'RECORD FIRST SET idsel INTO FAMILY FILE
            idsel = famgroup(2)
            'each partner may be an additional partner with existing partner(s) or new partners
            'however up till now, either partner may be a child (not an IDDES)
            subj = famgroup(1)
            ' An unknown partner has id 0, so slot 0 of zsp and fams also records the new family.
            zsp(subj) = zsp(subj) + 1 'additional partner record "zsp" for existing partner
            fams(zsp(subj), subj) = flast + 1 'now in use - create next family number in the partner's partner file
            zsp(idsel) = zsp(idsel) + 1
            fams(zsp(idsel), idsel) = flast + 1
            ' ch is enlarged before flast moves, so the new family number always has a slot.
            If flast + 1 >= UBound(ch) Then enlargech()
            flast = flast + 1 'point to the 'new' partnership
            f(1, flast) = subj 'place in([partner 1 idnumber],[partnership number]) matrix
            f(2, flast) = idsel 'place in([partner 2 idnumber],[partnership number]) matrix
            savepafflag = 1
            If ms > 3 Then 'Add children, if any, into family
                subj = flast 'which family the children belong to
                For ji = 3 To ms - 1 'record added child
                    idsel = famgroup(ji)
                    ch(subj) = ch(subj) + 1 'count number of children in family
                    famc(idsel) = subj 'point from the child file to the parent file (J)
                    ' The row is the child count plus 2, so the first child goes in row 3 and the
                    ' second in row 4.
                    f(ch(subj) + 2, subj) = idsel ' J = parent family, [ji,J] = ID number of ch. #ji
                Next ji
            End If
            ms = 0
            Cursor.Current = Cursors.Default
            ' j is shared; form4fill reads the family number from it.
            j = flast
            Form4.famlbl.Text = CStr(j)
            form4fill(j)
            Form4.mardatetxt.Text = ""
            Form4.marplacetxt.Text = ""
            Form4.divdatetxt.Text = ""
            Form4.optmar(1).Checked = True
            Form4.Optdiv(0).Checked = True

            ' Shown as the other family displays show it: under Mono, a Form4 shown before and then
            ' hidden opens disabled as a modal dialog, and nothing can then be clicked.
            Form4.Show()
            If tutor = 1 Then
                Form16.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Form4.Left) + VB6.PixelsToTwipsX(Form4.Width))
                Form16.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Me.Width) - VB6.PixelsToTwipsX(Form16.Left))
                Form16.Show()
            End If
        Else
            ' Both tests run in turn, so 35 and 33 both end at 31, and 36 and 34 both end at 32,
            ' before the save is called.
            If ms = 35 Or ms = 36 Then ms = ms - 2
            If ms = 33 Or ms = 34 Then ms = ms - 2
            Label2.Text = "Branch family data now being processed ... "
            cmdundo.Visible = False
            cmdcancel.Visible = False
            cmdcancelfam.Visible = False
            cmdcompfam.Visible = False
            Text2.Visible = False
            cmdcomp.Visible = False
            mnuloadsavepaf_Click(mnuloadsavepaf, New System.EventArgs())
        End If
	End Sub
	
	Private Sub cmdcomp_MouseMove(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmdcomp.MouseMove
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
        If ms < 21 Then
            Label3.Text = "All names are now entered - display Family form for the new group"
        End If
        If ms > 30 Then
            Label3.Text = "All root names are now entered - process data and save branch file"
        End If
    End Sub
	
	Private Sub cmdprintcancel_MouseMove(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
		Label3.Text = "Cancel current print job .... you will be asked to confirm"
	End Sub
	
	Private Sub cmdundo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdundo.Click
		On Error Resume Next
		Label3.Text = ""
		'erase last entry
		If ms > 0 Then ms = ms - 1
		famgroup(ms) = 0
		Select Case ms
			Case 1
				Label2.Text = "entry cancelled - click on first member of partnership/marriage"
				cmdundo.Visible = False
				cmdunknown.Visible = False
			Case 2
				Label2.Text = "entry cancelled - click on second member/spouse of partnership/marriage (or on partner unknown)"
				cmdcomp.Visible = False
				cmdunknown.Visible = True
			Case 3
				Label2.Text = "entry cancelled - click on first child in family, or on complete"
			' For example, ms = 5 after undo leaves children in slots 3 and 4, so the prompt asks
			' for child no. 3.
			Case 4 To 20
				Label2.Text = "entry cancelled - click on child no. " & CStr(ms - 2) & " in family, or on complete"
		End Select
		If tutor = 1 Then
			Form16.Show()
		End If
	End Sub
	
	Private Sub cmdundo_MouseMove(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmdundo.MouseMove
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
        Label3.Text = "Cancel the last name and try again"
	End Sub
	
	''' <summary>
	''' Records an unknown partner as id 0 in the next slot. If the first partner already has a
	''' family with an unknown partner, the user is asked how to go on.
	''' </summary>
	Private Sub cmdunknown_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdunknown.Click
        Dim jz As Short
        Dim yvar, jfam, womanmannotdes As Short
        Dim djxfam, message As String
        On Error Resume Next
        cmdunknown.Visible = False
        idsel = 0
        ms = ms + 1
        cmdundo.Visible = True
        famgroup(ms - 1) = idsel

        ' Because the unknown partner is id 0, this looks for a family that both the first partner
        ' and id 0 list.
        If zsp(famgroup(1)) > 0 And zsp(famgroup(2)) > 0 Then
            For jfam = 1 To zsp(famgroup(1))
                For j = 1 To zsp(famgroup(2))
                    If fams(jfam, famgroup(1)) = fams(j, famgroup(2)) Then
                        message = Trim(forenm(famgroup(1))) & " " & Trim(surnm(famgroup(1))) & " already has an unknown spouse/partner.  Do you want to link him/her with another unknown spouse/partner?" & vbLf & vbCr & vbLf & vbCr
                        message = message & "Yes    -   there was more than one unknown spouse/partner" & vbLf & vbCr & vbLf & vbCr
                        message = message & "No     -   display the existing marriage/partnership, for viewing, modification, or adding children" & vbLf & vbCr & vbLf & vbCr
                        message = message & "Cancel -   individuals selected in error - cancel new family group"
                        ' OkCancel (1) plus AbortRetryIgnore (2) give the value of YesNoCancel, so
                        ' the box shows Yes, No and Cancel, with No as the default; Cancel returns
                        ' 2.
                        yvar = MsgBox(message, MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "Individuals already linked")
                        If yvar = 2 Then
                            cmdcancel_Click(cmdcancel, New System.EventArgs())
                            Exit Sub
                        End If 'CANCEL
                        ' No opens the existing family in Form4 and ends group entry. Yes lets the
                        ' loop go on, so any further shared family asks again, and then entry
                        ' continues.
                        If yvar = MsgBoxResult.No Then
                            Label2.Text = "Edit date and place of marriage or add children"
                            cmdundo.Visible = False
                            cmdcancel.Visible = False
                            cmdcancelfam.Visible = False
                            cmdcompfam.Visible = False
                            Text2.Visible = False
                            cmdcomp.Visible = False
                            cmdunknown.Visible = False
                            womanmannotdes = fams(jfam, famgroup(1))
                            Form4.famlbl.Text = CStr(womanmannotdes)
                            Form4.Label9.Text = CStr(f(1, womanmannotdes)) & "    " & RTrim(forenm(f(1, womanmannotdes))) & "    " & RTrim(surnm(f(1, womanmannotdes)))
                            Form4.spouselbl.Text = CStr(f(2, womanmannotdes)) & "    " & RTrim(forenm(f(2, womanmannotdes))) & "    " & RTrim(surnm(f(2, womanmannotdes)))
                            ' Row 0 of f holds the index of the marriage option to tick.
                            Form4.optmar(f(0, womanmannotdes)).Checked = True
                            Form4.mardatetxt.Text = fmarrd(womanmannotdes)
                            Form4.marplacetxt.Text = fmplac(womanmannotdes)
                            Form4.marsourcetxt.Text = fmsour(womanmannotdes)
                            Form4.marnotetxt.Text = Trim(fmnotes(womanmannotdes))
                            If divyn(womanmannotdes) = 1 Then
                                Form4.Optdiv(1).Checked = True
                            Else
                                Form4.Optdiv(0).Checked = True
                            End If
                            Form4.childlist.Items.Clear()
                            If ch(womanmannotdes) > 0 Then
                                For jz = 1 To ch(womanmannotdes)
                                    ' Children are read from row 3 onwards, matching how
                                    ' cmdcomp_Click stores them.
                                    djxfam = CStr(f(jz + 2, womanmannotdes)) & "    "
                                    djxfam = djxfam & RTrim(forenm(f(jz + 2, womanmannotdes))) & " " & RTrim(surnm(f(jz + 2, womanmannotdes)))
                                    Form4.childlist.Items.Add(djxfam)
                                Next jz
                            End If
                            Form4.Show()
                            If tutor = 1 Then
                                Form16.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Form4.Left) + VB6.PixelsToTwipsX(Form4.Width))
                                Form16.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Me.Width) - VB6.PixelsToTwipsX(Form16.Left))
                                Form16.Show()
                            End If
                            ms = 0
                            Cursor.Current = Cursors.Default
                            Label2.Text = "Please select from the menu or toolbar"
                            Exit Sub
                        End If
                    End If
                Next j
            Next jfam
        End If
        Label2.Text = "Family group - partner/spouse is unknown; now click on first child or on Complete"
        cmdundo.Visible = True
        cmdcompfam.Visible = True
        cmdunknown.Visible = False
    End Sub
End Class
