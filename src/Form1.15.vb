' Handles mouse and selection events on the person lists of the main form, plus several menu
' commands. Each list line carries a person number after a "[", and the handlers parse it into the
' shared idsel, then check it against the range 1 to ilast. What happens next depends on the
' shared mode value ms: at 0 the strip menu is set up or showindimenu is called, while other
' values send the chosen person to an edit form, a chart routine, exclude or form18fill. The menu
' handlers convert partnership flags in f, save and quit, open the search dialog, and show about
' and adoption help text. The partnership conversions set savepafflag, which the quit handler
' checks before it saves.
#Region "Imports"
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports System.IO
#End Region

Partial Friend Class Form1
	Inherits System.Windows.Forms.Form

	Private Sub List3_MouseMove(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles List3.MouseMove
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
        ' Moving the pointer over this list clears whatever hint text Label3 is showing.
        Label3.Text = ""
    End Sub
	Private Sub List4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles List4.Click
        On Error Resume Next

        ' Val reads digits up to the first non-digit, so a line such as "Name [37]" gives Mid =
        ' "37]" and idsel = 37. A line with no bracket leaves idsel at 0, and the handler then
        ' exits.
        If InStr(List4.Text, "[") > 0 Then
            idsel = Val(Mid(List4.Text, InStr(List4.Text, "[") + 1))
        Else
            idsel = 0
        End If

        If idsel = 0 Then Exit Sub
        ' Only acts while mnupaf is enabled and no mode is pending (ms = 0). Person numbers
        ' outside 1 to ilast are ignored.
        If mnupaf.Enabled = True Then
            If ms = 0 Then
                If InStr(List4.Text, "[") > 0 Then
                    Dim m As Short
                    m = Val(Mid(List4.Text, InStr(List4.Text, "[") + 1))
                    If m > 0 And m <= ilast Then
                        If ms = 0 Then
                            idsel = m
                            ' listnumb records which list the selection came from: 4 here, 6 for
                            ' List5 and 1 for List6.
                            listnumb = 4
                            selectindex = List4.SelectedIndex
                            selecttext = List4.Text
                            ' When options(75) is 0 a single click opens the individual menu.
                            ' Otherwise the menu needs a double click, and the selection-change
                            ' handler returns early.
                            If options(75) = 0 Then showindimenu()
                        End If
                    End If
                End If
            End If
        End If
	End Sub
	Private Sub List4_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles List4.SelectedIndexChanged
        On Error Resume Next

        If InStr(List4.Text, "[") > 0 Then
            idsel = Val(Mid(List4.Text, InStr(List4.Text, "[") + 1))
        Else
            idsel = 0
        End If

        If idsel = 0 Then Exit Sub

        ' A pending ms of -31 or -32 is checked before mnupaf. The selected row index, not the
        ' person number, is passed to exclude, and ms goes back to 0 so later clicks select
        ' normally again.
        If ms = -31 Or ms = -32 Then
            n2 = List4.SelectedIndex
            exclude(n2)
            ms = 0
            Exit Sub
        End If

        Dim m As Short
        If mnupaf.Enabled = True Then
            If ms = 0 Then
                ' With options(75) set to 1, plain selection changes do nothing in idle mode;
                ' List4_DoubleClick still opens the menu.
                If options(75) = 1 Then Exit Sub
                If InStr(List4.Text, "[") > 0 Then
                    m = Val(Mid(List4.Text, InStr(List4.Text, "[") + 1))
                    If m > 0 And m <= ilast Then
                        If ms = 0 Then
                            idsel = m
                            listnumb = 4
                            mnustripblank4.Visible = True
                            mnustriphigh.Visible = False
                            mnustriphide.Visible = False
                            mnustripancest.Visible = False
                            mnustripdescp.Visible = True
                            mnustriptradp.Visible = True
                            mnustripbranch.Visible = True
                            selectindex = List4.SelectedIndex
                            selecttext = List4.Text
                            ' The picture item is enabled only when at least one of the three
                            ' photoname slots for this person is non-empty.
                            If photoname(0, idsel) = "" And photoname(1, idsel) = "" And photoname(2, idsel) = "" Then
                                mnustrippic.Enabled = False
                            Else
                                mnustrippic.Enabled = True
                            End If

                            ' These assignments decide the menu's final state. blank4, descp,
                            ' tradp and branch are hidden; blank3, high, hide and ancest are
                            ' shown.
                            mnustripblank4.Visible = False
                            mnustripblank3.Visible = True
                            mnustriphigh.Visible = True
                            mnustriphide.Visible = True
                            mnustripancest.Visible = True
                            mnustripdescp.Visible = False
                            mnustriptradp.Visible = False
                            mnustripbranch.Visible = False
                            Exit Sub
                        End If
                    End If

                End If
            End If


            ' On Error Resume Next is in force, so a failure in any step below is skipped and the
            ' rest of the edit setup still runs.
            If ms = 23 Then 'chosen for edit
                On Error Resume Next
                m = idsel
                ' Disposes the edit form before form3fill loads person m into it. The form is then
                ' shown with the first fams entry for m passed to form4display.
                Form3exp.Dispose()
                form3fill((m))
                Form3exp.Command10.Enabled = True
                form4display(fams(1, m))
                Form3exp.Show()
                If tutor = 1 Then
                    ' Places Form16 at the left edge with the width left over beside the edit
                    ' form. For example, a 1000-pixel main form and a 600-pixel edit form give
                    ' Form16 a width of about 400 pixels after the twip round trip.
                    Form16.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Me.Width) - VB6.PixelsToTwipsX(Form3exp.Width))
                    Form16.Left = 0
                    Form16.Show()
                End If
                ' Focus goes to Option1 for a person whose zsex is "M" or "m" and to Option2
                ' otherwise; Text1 then takes focus last.
                If zsex(m) = "M" Or zsex(m) = "m" Then
                    Form3exp.Option1.Focus()
                Else
                    Form3exp.Option2.Focus()
                End If
                Form3exp.Text1.Focus()
                Exit Sub
            End If

            If ms = 24 Or ms = 25 Then  'ascend chart
                ' famc of 0 means the person has no parent family here. The message is shown and
                ' ms is reset so the chart request is cancelled.
                If famc(idsel) = 0 Then
                    MsgBox(foresur(idsel) & " has no ancestors, so there is no ancestry chart to display", MsgBoxStyle.Information, "No Ancestors")
                    ms = 0
                    Exit Sub
                End If
                ' Chart modes leave ms unchanged after drawing, unlike mode 28 below, which resets
                ' it to 0.
                ascendchart()
                If tutor = 1 Then Form16.Show()
                Exit Sub
            End If

            If ms = 26 Or ms = 27 Then
                descendchart()
                If tutor = 1 Then Form16.Show()
                Exit Sub
            End If

            If ms = 29 Or ms = 21 Then
                tradchart()
                If tutor = 1 Then Form16.Show()
                Exit Sub
            End If

            If ms = 28 Then
                form18fill(idsel)
                ms = 0
                If tutor = 1 Then Form16.Show()
                Exit Sub
            End If


            ' Any other pending mode re-reads the person number, keeping the earlier idsel if the
            ' number is out of range, and passes it on to listclick.
            If InStr(List4.Text, "[") > 0 Then
                m = Val(Mid(List4.Text, InStr(List4.Text, "[") + 1))
                If m > 0 And m <= ilast Then
                    idsel = m
                End If
            End If
            listclick()
            If tutor = 1 Then Form16.Show()
        End If
	End Sub
	Private Sub List4_DoubleClick(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles List4.DoubleClick
        On Error Resume Next

        If InStr(List4.Text, "[") > 0 Then
            idsel = Val(Mid(List4.Text, InStr(List4.Text, "[") + 1))
        Else
            idsel = 0
        End If

        ' Same parse as List4_Click, but the individual menu opens whatever options(75) holds.
        If idsel = 0 Then Exit Sub
        If mnupaf.Enabled = True Then
            If ms = 0 Then
                If InStr(List4.Text, "[") > 0 Then
                    Dim m As Short
                    m = Val(Mid(List4.Text, InStr(List4.Text, "[") + 1))
                    If m > 0 And m <= ilast Then
                        If ms = 0 Then
                            idsel = m
                            listnumb = 4
                            selectindex = List4.SelectedIndex
                            selecttext = List4.Text
                            showindimenu()
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    Private Sub mnucurrentfile_Click()
        On Error Resume Next
        ' Leaves ms at -44 for the whole call, so the load handler runs with that mode set.
        ms = -44
        mnuloadpaf_Click(mnuloadpaf, New System.EventArgs())
    End Sub
	Private Sub List4_MouseMove(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles List4.MouseMove
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
        Label3.Text = ""
    End Sub
	Private Sub List5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles List5.Click
        If mnupaf.Enabled = True Then

            If ms = 0 Then
                ' Same as List4_Click but for List5, with listnumb 6. This handler has no On Error
                ' Resume Next, so a failure here is not suppressed.
                If InStr(List5.Text, "[") > 0 Then
                    Dim m As Short
                    m = Val(Mid(List5.Text, InStr(List5.Text, "[") + 1))
                    If m > 0 And m <= ilast Then
                        If ms = 0 Then
                            idsel = m
                            selectindex = List5.SelectedIndex
                            selecttext = List5.Text
                            listnumb = 6
                            If options(75) = 0 Then showindimenu()
                        End If
                    End If
                End If
            End If

        End If

    End Sub
	Private Sub List5_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles List5.SelectedIndexChanged, List6.SelectedIndexChanged
        On Error Resume Next
        ' The address list (List6) selects its person the same way; it counts as list 1.
        Dim lst As ListBox = eventSender
        Dim m As Short
        If mnupaf.Enabled = True Then
            If ms = 0 Then
                If options(75) = 1 Then Exit Sub
                If InStr(lst.Text, "[") > 0 Then
                    m = Val(Mid(lst.Text, InStr(lst.Text, "[") + 1))
                    Dim n As Short
                    Dim i As Short
                    If m > 0 And m <= ilast Then
                        If ms = 0 Then
                            idsel = m
                            ' The ancestor item is disabled when the person has neither a famc nor
                            ' a fama family.
                            If famc(m) = 0 And fama(m) = 0 Then mnustripancest.Enabled = False
                            n = 0
                            ' n totals ch over each of the zsp(idsel) partnerships listed in fams.
                            ' For example, two partnerships with 0 and 3 children give n = 3; n =
                            ' 0 disables the descendant and traditional chart items.
                            If zsp(idsel) > 0 Then
                                For i = 1 To zsp(idsel)
                                    n = n + ch(fams(i, idsel))
                                Next i
                            End If
                            If n = 0 Then
                                mnustripdesc.Enabled = False
                                mnustriptrad.Enabled = False
                            End If
                            ' The same handler serves List6, which is recorded as list 1, while
                            ' List5 is list 6.
                            listnumb = IIf(lst Is List6, 1, 6)
                            mnustripblank3.Visible = True
                            ' Bit 2 of param marks a highlighted person and bit 1 a person whose
                            ' descendants are hidden. For example, param = 3 gives "Remove
                            ' highlight" and "Show individual's descendants".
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
                            selectindex = lst.SelectedIndex
                            selecttext = lst.Text
                            If photoname(0, idsel) = "" And photoname(1, idsel) = "" And photoname(2, idsel) = "" Then
                                mnustrippic.Enabled = False
                            Else
                                mnustrippic.Enabled = True
                            End If
                            ' These assignments decide the final state of the descendant,
                            ' traditional and ancestor items, which end up enabled whatever the
                            ' checks above found.
                            mnustripdesc.Enabled = True
                            mnustriptrad.Enabled = True
                            mnustripancest.Enabled = True
                            mnustripblank3.Visible = True
                            Exit Sub
                        End If
                    End If
                End If
            End If


            ' Unlike List4, there is no famc check here, so the ancestor chart is drawn even for a
            ' person with no parents.
            If ms = 24 Or ms = 25 Then  'ascend chart
                ascendchart()
                If tutor = 1 Then Form16.Show()
                Exit Sub
            End If

            If ms = 26 Or ms = 27 Then
                descendchart()
                If tutor = 1 Then Form16.Show()
                Exit Sub
            End If

            If ms = 29 Or ms = 21 Then
                tradchart()
                If tutor = 1 Then Form16.Show()
                Exit Sub
            End If

            If ms = 28 Then
                ' m is set here only when the text contains "["; otherwise form18fill receives
                ' whatever value m already holds.
                If InStr(lst.Text, "[") > 0 Then m = Val(Mid(lst.Text, InStr(lst.Text, "[") + 1))
                form18fill(m)
                ms = 0
                If tutor = 1 Then Form16.Show()
                Exit Sub
            End If

            If InStr(lst.Text, "[") > 0 Then
                m = Val(Mid(lst.Text, InStr(lst.Text, "[") + 1))
                If m > 0 And m <= ilast Then
                    idsel = m
                End If
            End If
            listclick()
            If tutor = 1 Then Form16.Show()
        End If
    End Sub
	Private Sub list5_DoubleClick(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles List5.DoubleClick
        If mnupaf.Enabled = True Then
            If ms = 0 Then
                If InStr(List5.Text, "[") > 0 Then
                    Dim m As Short
                    m = Val(Mid(List5.Text, InStr(List5.Text, "[") + 1))
                    If m > 0 And m <= ilast Then
                        If ms = 0 Then
                            idsel = m
                            selectindex = List5.SelectedIndex
                            selecttext = List5.Text
                            listnumb = 6
                            showindimenu()
                        End If
                    End If
                End If
            End If
        End If

    End Sub
    Public Sub mnuallpages_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuallpages.Click
        On Error Resume Next


        ' task is set to "web3" before completehtmlpages runs. If the call leaves task empty, the
        ' handler stops without the completion message; otherwise task is cleared and the status
        ' label is updated.
        task = "web3"
        completehtmlpages()

        If task = "" Then Exit Sub
        task = ""

        Label2.Text = "Saving of file complete ... please select from the menu or toolbar"

    End Sub
    Public Sub mnuconvpartall_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuconvpartall.Click
        On Error Resume Next
        Dim answer As Short
        answer = MsgBox("This process will mark all partnerships as marriages; confirm OK to continue", MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel, "Confirm Convert to Marriages")
        ' MsgBox returns 2 for Cancel, which aborts before any entry changes.
        If answer = 2 Then Exit Sub
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        For j = 1 To flast
            ' f(0, j) = 0 marks an unmarried partnership. Setting it to 1 turns it into a
            ' marriage, and savepafflag makes the quit handler save the file.
            If f(0, j) = 0 Then
                f(0, j) = 1
                savepafflag = 1
            End If
        Next j
        Cursor.Current = System.Windows.Forms.Cursors.Default
        answer = MsgBox("Conversions complete!", MsgBoxStyle.OkOnly, "Partnership Conversion")
    End Sub
    Public Sub mnuconvpartsel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuconvpartsel.Click
        On Error Resume Next
        Dim j As Short
        Dim answer As Short
        answer = MsgBox("This process will display 'unmarried' partnerships and allow them to be marked as marriages; confirm OK to continue", MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel, "Confirm Select Conversions to Marriages")
        If answer = 2 Then Exit Sub
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        For j = 1 To flast
            If f(0, j) = 0 Then
                ' AbortRetryIgnore (2) plus OkCancel (1) adds up to style 3, so the prompt shows
                ' Yes, No and Cancel. f(1, j) and f(2, j) are the two partners named through
                ' foresur.
                answer = MsgBox("Mark the partnership No " & j & " between " & foresur(f(1, j)) & " and " & foresur(f(2, j)) & " as a marriage?", MsgBoxStyle.Question + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.OkCancel, "Select Partnership for 'Conversion'")
                ' Cancel (2) stops the loop, but conversions already accepted stay changed, along
                ' with savepafflag.
                If answer = 2 Then
                    answer = MsgBox("Conversion process halted", MsgBoxStyle.OkOnly, "Conversion process")
                    Cursor.Current = System.Windows.Forms.Cursors.Default
                    Exit Sub
                End If
                ' Yes (6) converts this partnership; No (7) leaves it and moves on to the next
                ' one.
                If answer = 6 Then
                    f(0, j) = 1
                    savepafflag = 1
                End If
            End If
        Next j
        Cursor.Current = System.Windows.Forms.Cursors.Default
        answer = MsgBox("Conversions complete!", MsgBoxStyle.OkOnly, "Partnership Conversion")
    End Sub


    Public Sub mnufilequit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnufilequit.Click
        On Error Resume Next

        Dim response As Short
        ' Rebuilding with refmaker and saving with pafsave both happen before the confirmation.
        ' Answering No still leaves the data saved and referflag cleared.
        If referflag = 1 Then  'has data been changed at all?
            refmaker()
            referflag = 0
        End If
        If savepafflag = 1 Then
            pafsave()
        End If
        response = MsgBox("Are you sure you want to quit??", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Last chance")
        ' MsgBox returns 7 for No, which keeps the program running.
        If response = 7 Then Exit Sub
        ' Form16 is closed before End stops the whole process without further form events.
        Form16.Close()
        End
    End Sub

    Public Sub mnufind_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnufind.Click
        ' Runs the close-screen handler first. The modal search dialog Form12 then opens only if
        ' List3 or List2 is still visible afterwards.
        mnupafclosescreen_Click(mnupafclosescreen, New System.EventArgs())
        If List3.Visible = True Or List2.Visible = True Then
            Form12.ShowDialog()
        End If

    End Sub

    Public Sub mnuhelpabout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuhelpabout.Click
        On Error Resume Next

        Dim m1, m2, m3, m4, m5, m6, m7, m8, m9, m10, m11, m12, m13, m14 As String

        ' intro equal to "true" selects the introductory text; any other value selects the
        ' registered text. Both branches set newload to 1.
        If intro = "true" Then
            newload = 1
            m11 = "Welcome to Teltaro " & vbLf & vbCr & vbCr & "Data editing is limited to files with less than 40 names until you register your copy of Teltaro." & vbLf & vbCr & vbCr
            m13 = "To register on-line, please visit www.family-charts.example, click on the 'Register Now!' button, and follow the on-screen instructions for secure payment - your password will arrive by email as soon as your card details have been verified." & vbLf & vbCr
            m13 = m13 & vbLf & vbCr & vbCr
            m14 = "Please also let me know how you obtained the introductory version of Teltaro (how you found the homepage, or where you downloaded it from), the version number, and which version of Windows you are using" & vbLf & vbCr & vbCr
            m6 = "Teltaro v5.02 r1.01    Copyright Sam Carter   1995 - 2011"
            m10 = "For more information visit - www.family-charts.example" & vbLf & vbLf & " or email me at - help@family-charts.example"
            m8 = "Click on OK and then select from the Toolbar or the File, Help, or QuickTutor menus"

            m1 = "Welcome to TELTARO                       "
            m2 = "Data editing is limited to files with less than 40 names until you register your copy of Teltaro.  If you find TELTARO useful, then please register"
            m4 = "     Sam Carter" & vbLf & vbLf & "     email:  help@family-charts.example"
            m5 = ""
            m9 = "Teltaro v5.02 r1.01  Copyright Sam Carter   1995 - 2011"
            m7 = "For more information visit - www.family-charts.example " & vbLf & vbLf & "or email me at - help@family-charts.example"
            m3 = "The complete installation disc may be freely distributed"
            m12 = "Click on OK and then select from the Toolbar or Menus"
            ' The introductory box is built from m1, m2, m13, m6 and m7, and Form16 reappears
            ' afterwards when tutor is 1.
            MsgBox(m1 & vbLf & vbLf & m2 & vbLf & vbLf & m13 & vbLf & vbLf & m6 & vbLf & vbLf & m7, MsgBoxStyle.OkOnly, "About .... Teltaro v5.02")
            If tutor = 1 Then Form16.Show()
        Else

            newload = 1
            m1 = "                           Welcome to TELTARO"
            m2 = "Thank you for registering your copy of TELTARO, please forward any suggestions for improvements to:"
            m4 = "     Sam Carter" & vbLf & vbLf & "     email:  help@family-charts.example"
            m5 = ""
            m6 = "Teltaro v5.02 r1.01   Copyright Sam Carter   1995 - 2011"
            m7 = ""
            m10 = "For more information visit - www.family-charts.example"
            m11 = "Download the latest version from - www.family-charts.example/update.htm"
            m8 = "Click on OK and then select from the Toolbar or File or Help menus"

            ' The registered box joins m1, m2, m4, m6, m7, m10 and m11 with line breaks. Because
            ' m7 is empty, a run of blank lines appears in its place.
            MsgBox(m1 & vbLf & vbLf & m2 & vbLf & vbLf & m4 & vbLf & vbLf & vbLf & m6 & vbLf & vbLf & m7 & vbLf & vbLf & m10 & vbLf & vbLf & m11, MsgBoxStyle.OkOnly, "About .... Teltaro v5.02")
        End If

    End Sub

    Public Sub mnuhelpadopt_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuhelpadopt.Click
        On Error Resume Next
        Dim m1, m2, m3, m4, m5, m6 As String
        m1 = "Teltaro will allow you to indicate that a person is an adopted member of a family, and will also allow you to enter information (if available) about an adopted person's birth parents.  To avoid errors, Teltaro will not normally allow a person to be attached to more than one set of parents - except where adoption is concerned."
        m2 = "An adopted person's details should be entered in the normal way.  The adopted person should be added into his adoptive parents' family as if he/she was a 'birth' child.  As the individual is being linked to his adopted parents, you can click on the 'Adoption' button on the 'Make New Family' form and flag the person as being adopted by this family.  Alternatively, (or if you find out later that the person was adopted); click on the person's name in the background list, and then on 'Show Details'.   When their details are displayed, just click on the 'Convert birth parents to adoptive parents' button. "
        m3 = "Once a person has been flagged as adopted, then Teltaro will allow you to add that person as a child of a second family - their birth family.  If you have the inforamtion, add the birth parents as new individuals (if they are not already in your file), and then (if necessary) make a new family group - including their (subsquently adopted by others) child.  When you subsequently display this individual's form, the buttons leading to both birth and adoptive parents will be active."
        m4 = ""
        m5 = "If you link a person to his/her adoptive and birth parents, then that person will appear in both sets of parents' descendants charts, but the person's ancestry chart will show only their birth parents, UNLESS YOU USE THE 'MISCELLANEOUS OPTIONS' FORM TO CHOOSE TO SHOW ADOPTIVE PARENTS, EVEN WHEN BIRTH PARENTS ARE KNOWN."
        m6 = "If no birth parents are entered, then the adoptive parents will appear in the individual's ancestry chart (irrespective of option chosen).  The suffix (a) is used to show linkage by adoption in trees."
        ' The help is split across three modal boxes shown in order, each waiting for OK before
        ' the next one appears.
        MsgBox(m1 & vbLf & vbLf & m2, MsgBoxStyle.OkOnly, "How to Deal with Adoptions in Teltaro - 1")
        MsgBox(m3, MsgBoxStyle.OkOnly, "How to Deal with Adoptions in Teltaro - 2")
        MsgBox(m5 & vbLf & vbLf & m6, MsgBoxStyle.OkOnly, "How to Deal with Adoptions in Teltaro - 3")
        ' With tutor set to 1, Form16 is shown again after the last help box closes.
        If tutor = 1 Then Form16.Show()

    End Sub


End Class
