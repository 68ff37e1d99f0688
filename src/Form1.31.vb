' Handles menu, toolbar, list and favourites events on the main form, and most handlers pass the
' work on to other handlers of the same form. Form-level state links them: ms holds a screen mode
' that is set before handlers such as mnupafclosescreen_Click, form18fill or the chart routines
' are called, and idsel holds the chosen individual's number. hpointer indexes the history table
' that the back and forward buttons replay. The favourites combo stores "number name" strings that
' are read back with Val. Many handlers first call cmdcancel_Click when either cancel button is
' visible, so an open edit is dropped before another screen is shown.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class Form1
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Sets ms to 28 before closing the current screen, so the close handler runs with this mode in
	''' place. It sets ms again afterwards, so the mode is 28 whatever the close handler left in it.
	''' </summary>
	Private Sub mnupafwfg_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnupafwfg.Click
        ' With Resume Next, a failing step is skipped and the remaining steps still run.
        On Error Resume Next
        If cmdcancel.Visible = True Or cmdcancelfam.Visible = True Then cmdcancel_Click(cmdcancel, New System.EventArgs())
        ms = 28
        mnupafclosescreen_Click(mnupafclosescreen, New System.EventArgs())

        Label2.Text = "Display Wide Family Group for ..... (click on name)  "

            ms = 28

        ' One list is made visible only when neither is showing: List2 when validlist is 2, List3
        ' for any other value. List4 is shown in every case.
        If List2.Visible = False And List3.Visible = False Then
            If validlist = 2 Then
                List2.Visible = True
            Else
                List3.Visible = True
            End If
        End If

        List4.Visible = True

        ' When tutor is 1, Form16 is shown with each of these screens.
        If tutor = 1 Then Form16.Show()


    End Sub

    ''' <summary>
    ''' Toolbar image for the wide family group. The border is set to Fixed3D as a pressed look
    ''' while the work runs, and it is reset to None on both the normal path and the error path. The
    ''' screen changes only when mnupaf is enabled.
    ''' </summary>
    Private Sub imagewfg_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imagewfg.Click

        ' Any error jumps to L0, which reports ErrorToString in Label2 and restores the default
        ' cursor and the flat border.
        On Error GoTo L0
        If cmdcancel.Visible = True Or cmdcancelfam.Visible = True Then cmdcancel_Click(cmdcancel, New System.EventArgs())

        Label3.Text = ""
        imagewfg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        ' ms is cleared here; mnupafwfg_Click sets it to 28 again when it runs.
        ms = 0
        If mnupaf.Enabled = True Then

            mnupafclosescreen_Click(mnupafclosescreen, New System.EventArgs())
            mnupafwfg_Click(mnupafwfg, New System.EventArgs())

        End If
        imagewfg.BorderStyle = System.Windows.Forms.BorderStyle.None
        Exit Sub

L0:
        Label2.Text = "Processing Cancelled " & ErrorToString() & " ... please select from the menu or toolbar"
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        imagewfg.BorderStyle = System.Windows.Forms.BorderStyle.None
    End Sub

    ''' <summary>
    ''' On a double-click, the group for wfgp opens at once without a name being chosen first. For
    ''' example, wfgp = 15 sets idsel to 15 and calls form18fill(15). ms is 28 only while form18fill
    ''' runs, and nothing happens when wfgp is 0 or less.
    ''' </summary>
    Private Sub imagewfg_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imagewfg.DoubleClick

        On Error GoTo L0
        If cmdcancel.Visible = True Or cmdcancelfam.Visible = True Then cmdcancel_Click(cmdcancel, New System.EventArgs())
        Label3.Text = ""
        imagewfg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        If mnupaf.Enabled = True And wfgp > 0 Then
            ms = 28
            idsel = wfgp
            form18fill(idsel)
            ms = 0
        End If
        imagewfg.BorderStyle = System.Windows.Forms.BorderStyle.None
        Exit Sub
L0:
        Label2.Text = "Processing Cancelled " & ErrorToString() & " ... please select from the menu or toolbar"
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        imagewfg.BorderStyle = System.Windows.Forms.BorderStyle.None
    End Sub

    ''' <summary>
    ''' Repeats the steps of imagewfg_DoubleClick for the mouse double-click event; the mouse
    ''' details are not read.
    ''' </summary>
    Private Sub imagewfg_MouseDoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imagewfg.MouseDoubleClick

        On Error GoTo L0
        If cmdcancel.Visible = True Or cmdcancelfam.Visible = True Then cmdcancel_Click(cmdcancel, New System.EventArgs())
        Label3.Text = ""
        imagewfg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        If mnupaf.Enabled = True And wfgp > 0 Then
            ms = 28
            idsel = wfgp
            form18fill(idsel)
            ms = 0
        End If
        imagewfg.BorderStyle = System.Windows.Forms.BorderStyle.None
        Exit Sub
L0:
        Label2.Text = "Processing Cancelled " & ErrorToString() & " ... please select from the menu or toolbar"
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        imagewfg.BorderStyle = System.Windows.Forms.BorderStyle.None
    End Sub

    ''' <summary>
    ''' Closes Form12 and any open chart before the list is rebuilt.
    ''' </summary>
    Private Sub mnupafidalphord_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnupafidalphord.Click

        On Error Resume Next
        Form12.Close()
        Label2.Text = "List of individuals with identification numbers ....  "
        btnchartclose_Click(btnchartclose, New System.EventArgs())
        ' msord is 2 here and 1 in mnupafid_Click. It records which list order was asked for
        ' before the list routine runs.
        msord = 2
        Label2.Text = "Click on a name or ... select from the menu or toolbar"
        idlistsort()

        If tutor = 1 Then
            ' Places Form16 so its right edge sits at 90% of the main form's width. The twip
            ' conversions cancel out apart from rounding. For example, a 1000-pixel form and a
            ' 200-pixel Form16 give Left = 0.9 × 1000 − 200 = 700.
            Form16.Left = VB6.TwipsToPixelsX(0.9 * VB6.PixelsToTwipsX(Me.Width) - VB6.PixelsToTwipsX(Form16.Width))
            Form16.Show()
        End If
    End Sub
    Private Sub mnupafid_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnupafid.Click

        On Error Resume Next
        Form12.Close()
        Label2.Text = "List of individuals in identification number order ....  "
        btnchartclose_Click(btnchartclose, New System.EventArgs())
        msord = 1
        idlist2()
        If tutor = 1 Then
            Form16.Left = VB6.TwipsToPixelsX(0.9 * VB6.PixelsToTwipsX(Me.Width) - VB6.PixelsToTwipsX(Form16.Width))
            Form16.Show()
        End If

    End Sub
    ''' <summary>
    ''' The menu text decides the action: text starting with "Add" appends an entry, and any other
    ''' text removes one. An entry is "number name", built from idsel and foresur(idsel). Adding
    ''' does not check for duplicates and does nothing when idsel is 0.
    ''' </summary>
    Private Sub mnustripfav_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnustripfav.Click


        If Mid(mnustripfav.Text, 1, 3) = "Add" Then
            If idsel <> 0 Then
                mnufavcombo1.Items.Add(CStr(idsel) & " " & foresur(idsel))
                mnufav.Visible = True
            End If

        Else
            ' Each item is selected in turn so that the combo's Text becomes that item, and Val
            ' reads its leading number. For example, "42 John Smith" gives 42. The loop ends after
            ' the first match, so the shrinking list is never indexed past its end.
            For i1 As Short = 1 To mnufavcombo1.Items.Count
                mnufavcombo1.SelectedIndex = i1 - 1
                If Val(mnufavcombo1.Text) = idsel Then
                    mnufavcombo1.Items.Remove(mnufavcombo1.SelectedItem)
                    Exit For
                End If
            Next i1
            ' The favourites menu is hidden once the list is empty.
            If mnufavcombo1.Items.Count = 0 Then mnufav.Visible = False
        End If
        ' savepafflag is set to 1 on every call, in both branches.
        savepafflag = 1

    End Sub

    ''' <summary>
    ''' The chosen entry's leading number becomes idsel. For example, "42 John Smith" gives 42. With
    ''' no item selected, Text is empty, Val returns 0, and no menu is shown.
    ''' </summary>
    Private Sub mnufavcombo1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnufavcombo1.Click
        mnufavcombo1.Text = mnufavcombo1.SelectedItem
        idsel = Val(mnufavcombo1.Text)
        ' No list line is chosen, so the menu's commands act on idsel, not on a list selection.
        listnumb = 0

        If idsel > 0 Then showindimenu()
    End Sub
    Private Sub mnufav_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnufav.Click

        On Error GoTo L0
        ' Clears any text left in the favourites box when the menu is clicked. L0 ends the handler
        ' without a message.
        mnufavcombo1.Text = ""
        Exit Sub
L0:
    End Sub
    Private Sub mnufav_DropDownOpening(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnufav.DropDownOpening

        On Error GoTo L0
        ' The same clearing runs when the drop-down opens, so the box starts empty.
        mnufavcombo1.Text = ""
        Exit Sub
L0:
    End Sub

    ''' <summary>
    ''' history is indexed by slot: column 1 holds the screen kind, 1 to 4, and column 2 holds the
    ''' individual's number. Forward moves the pointer up one slot and always re-enables Back.
    ''' </summary>
    Private Sub btnhfwd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnhfwd.Click

        On Error Resume Next

        hpointer = CShort(hpointer + 1)
        btnhback.Enabled = True

        ' Slot 30 is the last slot, so Forward is disabled there. Because of ElseIf, slot 31 is
        ' never read. Below 30, Forward is disabled when the next slot's kind is 0.
        If hpointer = 30 Then
            btnhfwd.Enabled = False
        ElseIf history(hpointer + 1, 1) = 0 Then
            btnhfwd.Enabled = False
        End If


        mnupafclosescreen_Click(mnupafclosescreen, New System.EventArgs())
        ' hflag is True only while the stored screen is rebuilt below, and is reset to False after
        ' it.
        hflag = True


        ' Replays the stored screen. Kind 1 runs tradchart with ms 29, kind 2 runs descendchart
        ' with ms 26, kind 3 runs ascendchart with ms 25, and kind 4 runs form18fill with ms 28,
        ' passing the stored number directly without setting idsel. For example, history(5,1)=2
        ' and history(5,2)=17 give idsel 17 and the descendant chart. Any other kind leaves the
        ' screen closed.
        Select Case history(hpointer, 1)
            Case 1
                idsel = history(hpointer, 2)
                ms = 29
                g = 1
                tradchart()
            Case 2
                idsel = history(hpointer, 2)
                ms = 26
                g = 1
                descendchart()

            Case 3
                idsel = history(hpointer, 2)
                ms = 25
                ascendchart()
            Case 4
                ms = 28
                form18fill(history(hpointer, 2))
        End Select

        hflag = False

    End Sub

    ''' <summary>
    ''' Back moves the pointer down one slot and disables itself on reaching slot 1. Nothing here
    ''' stops the pointer going below 1, so the handler relies on the button already being disabled
    ''' at slot 1.
    ''' </summary>
    Private Sub btnhback_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnhback.Click
        On Error Resume Next

        hpointer = CShort(hpointer - 1)

        If hpointer = 1 Then
            btnhback.Enabled = False
        End If
        ' Forward is re-enabled when the slot just left holds a number greater than 0. Here column
        ' 2 is checked, while the forward handler checks column 1. For example, stepping from 4 to
        ' 3 with history(4,2)=9 enables Forward.
        If history(hpointer + 1, 2) > 0 Then
            btnhfwd.Enabled = True
        Else
            btnhfwd.Enabled = False
        End If


        mnupafclosescreen_Click(mnupafclosescreen, New System.EventArgs())
        hflag = True


        ' Uses the same kind-to-screen mapping as btnhfwd_Click.
        Select Case history(hpointer, 1)
            Case 1
                idsel = history(hpointer, 2)
                ms = 29
                g = 1
                tradchart()
            Case 2
                idsel = history(hpointer, 2)
                ms = 26
                g = 1
                descendchart()
            Case 3
                idsel = history(hpointer, 2)
                ms = 25
                ascendchart()
            Case 4
                ms = 28
                form18fill(history(hpointer, 2))
        End Select

        hflag = False


    End Sub

    Private Sub mnuclearfav_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuclearfav.Click
        ' 32 + 256 + 4 gives a question icon, a second default button and Yes/No buttons. The
        ' result 6 means Yes, and only Yes clears the list and hides the menu.
        response = MsgBox("Do you wish to clear the favourites list?", 32 + 256 + 4, "Clear Favourites List?")
        If response = 6 Then
            mnufavcombo1.Items.Clear()
            mnufav.Visible = False
        End If
    End Sub

    Private Sub mnupafaddr_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnupafaddr.Click

        On Error Resume Next
        ' Drops any open edit before the address screen is shown.
        If cmdcancel.Visible = True Or cmdcancelfam.Visible = True Then cmdcancel_Click(cmdcancel, New System.EventArgs())
        screenaddress()
        If tutor = 1 Then Form16.Show()


    End Sub
    ''' <summary>
    ''' A single click selects an individual only when mnupaf is enabled and ms is 0. The
    ''' individual's number is the value that follows the first "[" in the line. For example,
    ''' "Smith, John [42]" leads Mid to give "42]" and Val to give 42.
    ''' </summary>
    Private Sub List6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List6.Click
        Dim flag As Short

        On Error Resume Next

        If mnupaf.Enabled = True Then
            If ms = 0 Then
                If InStr(List6.Text, "[") > 0 Then
                    flag = CShort(Val(Mid(List6.Text, InStr(List6.Text, "[") + 1)))
                    ' Numbers outside 1 to ilast are ignored, as are lines with no "[", which give
                    ' 0.
                    If flag > 0 And flag <= ilast Then
                        If ms = 0 Then
                            idsel = flag
                            selectindex = CShort(List6.SelectedIndex)
                            selecttext = List6.Text
                            ' listnumb 1 marks a selection made from this list; the favourites
                            ' handler sets it to 0.
                            listnumb = 1
                            ' The menu opens on a single click only when options(75) is 0; a
                            ' double-click always opens it.
                            If options(75) = 0 Then
                                showindimenu()
                            End If
                        End If
                    End If
                End If
            End If
        End If


    End Sub
    ''' <summary>
    ''' Uses the same parsing and range check as List6_Click, but always shows the individual menu.
    ''' </summary>
    Private Sub List6_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List6.DoubleClick
        Dim flag As Short

        On Error Resume Next

        If mnupaf.Enabled = True Then
            If ms = 0 Then
                If InStr(List6.Text, "[") > 0 Then
                    flag = CShort(Val(Mid(List6.Text, InStr(List6.Text, "[") + 1)))
                    If flag > 0 And flag <= ilast Then
                        If ms = 0 Then
                            idsel = flag
                            selectindex = CShort(List6.SelectedIndex)
                            selecttext = List6.Text
                            listnumb = 1
                            showindimenu()
                        End If
                    End If
                End If
            End If
        End If

    End Sub

    Private Sub mnupafdetails_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnupafdetails.Click

        On Error Resume Next


        If cmdcancel.Visible = True Or cmdcancelfam.Visible = True Then cmdcancel_Click(cmdcancel, New System.EventArgs())
        ' ms 23 is in place before mnupafclosescreen_Click runs.
        ms = 23
        mnupafclosescreen_Click(mnupafclosescreen, New System.EventArgs())

    End Sub


    Private Sub mnupafprpreview_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnupafprpreview.Click

        ' Menu print preview and print pass Me as the sender to the toolbar print handlers.
        btnpreview_Click(Me, eventArgs)

    End Sub

    Private Sub mnupafprint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnupafprint.Click
        btnprint_Click(Me, eventArgs)


    End Sub


    ''' <summary>
    ''' This handler is empty; Image3's action runs through Image3_MouseUp, which btnopen and
    ''' btnrecent call.
    ''' </summary>
    Private Sub Image3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image3.Click

    End Sub

    ' A toolbar button's Click is a left click; under Mono it carries no mouse details, so the
    ' image handlers below are given one.
    Private Sub Button1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnopen.Click
        Image3_MouseUp(Me, New System.Windows.Forms.MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))

    End Sub

    Private Sub Button2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button2.Click
        Image4_MouseUp(Me, New System.Windows.Forms.MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))

    End Sub

    Private Sub btnnew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnnew.Click
        Image2_MouseUp(Me, New System.Windows.Forms.MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))

    End Sub

    Private Sub btnfind_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnfind.Click
        mnufind_Click(Me, eventArgs)

    End Sub

    Private Sub Image27_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image27.Click

    End Sub

    ''' <summary>
    ''' The buttons from here down mostly do no work of their own. Each passes Me and its own event
    ''' arguments to the handler of a matching image or menu item.
    ''' </summary>
    Private Sub Button11_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button11.Click
        Image1_Click(Me, eventArgs)

    End Sub

    Private Sub Button10_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button10.Click
        Image24_MouseUp(Me, New System.Windows.Forms.MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))

    End Sub

    Private Sub Button1_Click_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click
        Image10_Click(Me, eventArgs)

    End Sub

    Private Sub Button4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button4.Click
        Image23_Click(Me, eventArgs)

    End Sub

    Private Sub Button5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button5.Click
        Image12_Click(Me, eventArgs)

    End Sub

    Private Sub Button3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button3.Click
        btnpreview_Click(Me, eventArgs)

    End Sub

    Private Sub Button6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button6.Click
        btnprint_Click(Me, eventArgs)

    End Sub

    ''' <summary>
    ''' Despite its name, this handles cmdcompfam, so that button runs cmdcomp_Click.
    ''' </summary>
    Private Sub Button8_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdcompfam.Click
        cmdcomp_Click(Me, eventArgs)

    End Sub

    ''' <summary>
    ''' cmdcancelfam also runs cmdcancel_Click, which is why other handlers check whether either
    ''' cancel button is visible before calling it.
    ''' </summary>
    Private Sub Button9_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdcancelfam.Click
        cmdcancel_Click(Me, eventArgs)

    End Sub

    Private Sub mnusaveexc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnusaveexc.Click

    End Sub

    Private Sub Button13_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button13.Click
        Image26_Click(Me, eventArgs)

    End Sub

    Private Sub Button14_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button14.Click
        Image9_Click(Me, eventArgs)

    End Sub

    Private Sub Button15_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button15.Click
        Image8_Click(Me, eventArgs)

    End Sub

    Private Sub Button16_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button16.Click
        imagewfg_Click(Me, eventArgs)

    End Sub

    Private Sub Button18_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button18.Click
        image11_Click(Me, eventArgs)

    End Sub

    Private Sub Button17_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button17.Click
        ' The current screen is closed before the list of all relations is shown.
        mnupafclosescreen_Click(Me, eventArgs)
        mnulistallrel_Click(Me, eventArgs)
    End Sub

    ''' <summary>
    ''' On hover, the box and each of its direct child controls take the menu strip's background
    ''' colour. Controls nested deeper keep their own colour.
    ''' </summary>
    Private Sub GroupBox1_MouseHover(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles GroupBox1.MouseHover
        Dim a As Short
        GroupBox1.BackColor = MainMenu1.BackColor

        For a = 0 To GroupBox1.Controls.Count - 1
            GroupBox1.Controls(a).BackColor = MainMenu1.BackColor
        Next a
    End Sub
    ''' <summary>
    ''' On leaving, Picture2's background colour is restored to the box and its direct children.
    ''' </summary>
    Private Sub GroupBox1_MouseLeave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles GroupBox1.MouseLeave
        Dim a As Short
        GroupBox1.BackColor = Picture2.BackColor

        For a = 0 To GroupBox1.Controls.Count - 1
            GroupBox1.Controls(a).BackColor = Picture2.BackColor
        Next a
    End Sub


    Private Sub Button21_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button21.Click
        Image17_Click(Me, eventArgs)

    End Sub

    Private Sub Button7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button7.Click
        mnuloadsavemultbrone_Click(Me, eventArgs)

    End Sub

    Private Sub Button12_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button12.Click
        ' ms -1 is set before mnuloadsavepaf_Click runs. The quick-save handler sets -2 or 0
        ' instead.
        ms = -1
        mnuloadsavepaf_Click(mnuloadsavepaf, New System.EventArgs())
    End Sub

    Private Sub Button9_Click_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button9.Click
        mnuloadsaveliving_Click(Me, eventArgs)

    End Sub

    Private Sub Button8_Click_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button8.Click
        mnuloadsavebrone_Click(Me, eventArgs)

    End Sub

    Private Sub Button25_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button25.Click


    End Sub

    ''' <summary>
    ''' This button acts on MouseUp rather than Click, so the real mouse arguments, including which
    ''' button was used, reach Image18_MouseUp.
    ''' </summary>
    Private Sub Button25_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Button25.MouseUp
        Image18_MouseUp(Me, eventArgs)

    End Sub

    ''' <summary>
    ''' GroupBox2, 3, 4, 5 and 7 use the same hover and leave colouring as GroupBox1.
    ''' </summary>
    Private Sub GroupBox2_MouseHover(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles GroupBox2.MouseHover
        Dim a As Short
        GroupBox2.BackColor = MainMenu1.BackColor

        For a = 0 To GroupBox2.Controls.Count - 1
            GroupBox2.Controls(a).BackColor = MainMenu1.BackColor
        Next a
    End Sub
    Private Sub GroupBox3_MouseHover(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles GroupBox3.MouseHover
        Dim a As Short
        GroupBox3.BackColor = MainMenu1.BackColor

        For a = 0 To GroupBox3.Controls.Count - 1
            GroupBox3.Controls(a).BackColor = MainMenu1.BackColor
        Next a
    End Sub
    Private Sub GroupBox4_MouseHover(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles GroupBox4.MouseHover
        Dim a As Short
        GroupBox4.BackColor = MainMenu1.BackColor

        For a = 0 To GroupBox4.Controls.Count - 1
            GroupBox4.Controls(a).BackColor = MainMenu1.BackColor
        Next a
    End Sub
    Private Sub GroupBox5_MouseHover(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles GroupBox5.MouseHover
        Dim a As Short
        GroupBox5.BackColor = MainMenu1.BackColor

        For a = 0 To GroupBox5.Controls.Count - 1
            GroupBox5.Controls(a).BackColor = MainMenu1.BackColor
        Next a
    End Sub

    Private Sub GroupBox7_MouseHover(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles GroupBox7.MouseHover
        Dim a As Short
        GroupBox7.BackColor = MainMenu1.BackColor

        For a = 0 To GroupBox7.Controls.Count - 1
            GroupBox7.Controls(a).BackColor = MainMenu1.BackColor
        Next a
    End Sub
    Private Sub GroupBox2_MouseLeave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles GroupBox2.MouseLeave
        Dim a As Short
        GroupBox2.BackColor = Picture2.BackColor

        For a = 0 To GroupBox2.Controls.Count - 1
            GroupBox2.Controls(a).BackColor = Picture2.BackColor
        Next a
    End Sub
    Private Sub GroupBox3_MouseLeave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles GroupBox3.MouseLeave
        Dim a As Short
        GroupBox3.BackColor = Picture2.BackColor

        For a = 0 To GroupBox3.Controls.Count - 1
            GroupBox3.Controls(a).BackColor = Picture2.BackColor
        Next a
    End Sub
    Private Sub GroupBox4_MouseLeave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles GroupBox4.MouseLeave
        Dim a As Short
        GroupBox4.BackColor = Picture2.BackColor

        For a = 0 To GroupBox4.Controls.Count - 1
            GroupBox4.Controls(a).BackColor = Picture2.BackColor
        Next a
    End Sub
    Private Sub GroupBox5_MouseLeave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles GroupBox5.MouseLeave
        Dim a As Short
        GroupBox5.BackColor = Picture2.BackColor

        For a = 0 To GroupBox5.Controls.Count - 1
            GroupBox5.Controls(a).BackColor = Picture2.BackColor
        Next a
    End Sub
    Private Sub GroupBox7_MouseLeave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles GroupBox7.MouseLeave
        Dim a As Short
        GroupBox7.BackColor = Picture2.BackColor

        For a = 0 To GroupBox7.Controls.Count - 1
            GroupBox7.Controls(a).BackColor = Picture2.BackColor
        Next a
    End Sub

    Private Sub Button23_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button23.Click
        mnusaveweb2_Click(Me, eventArgs)

    End Sub

    Private Sub Button24_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button24.Click
        mnuallpages_Click(Me, eventArgs)

    End Sub

    Private Sub Button27_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button27.Click
        image6_Click(Me, eventArgs)

    End Sub

    Private Sub Image7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image7.Click

    End Sub

    Private Sub Button26_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button26.Click
        ' Image7 has an empty Click handler, so this button calls Image7_MouseUp with a left-click
        ' argument.
        Image7_MouseUp(Me, New System.Windows.Forms.MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))

    End Sub

    Private Sub Button28_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button28.Click

        On Error GoTo L0
        ' The favourites drop-down opens only when it has entries; otherwise a message explains
        ' how to add one. On error, Resume Next carries on at the next statement.
        If mnufavcombo1.Items.Count > 0 Then
            mnufav.ShowDropDown()
        Else
            MsgBox("You have not yet added anyone to your favourites list.  To add someone, just click on their name in the background list, and then on 'Add to Favourites'.  Use the favourites list to access frequently viewed charts and details more easily.", MsgBoxStyle.Information, "Favourites List is Empty")
        End If
        Exit Sub
L0:
        Resume Next

    End Sub

    Private Sub Button20_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button20.Click
        ' Form6 is shown modally, so this handler waits until it closes.
        Form6.ShowDialog()
    End Sub

    Private Sub Button19_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button19.Click
        mnuset.ShowDropDown()
    End Sub

    Private Sub Button29_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button29.Click

        Image22_Click(Me, eventArgs)


    End Sub

    Private Sub Button22_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Button22.MouseUp
        ' Passes the button's own mouse arguments on to Image21_MouseUp.
        Image21_MouseUp(Me, eventArgs)

    End Sub

    Private Sub Button29_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button29.DoubleClick
        Image22_DoubleClick(Me, eventArgs)

    End Sub

    Private Sub mnuhelpmanualon_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuhelpmanualon.Click
        On Error Resume Next
        ' The online manual is opened with the system's default handler, and any error is ignored.
        System.Diagnostics.Process.Start("http://www.pedigreeviewer.example/manual5.pdf")
    End Sub


    Private Sub mnuhelpmanualoff_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuhelpmanualoff.Click

        On Error GoTo L0
        ' The current directory is saved before the file in the application folder is opened, and
        ' restored afterwards. On error, a message is shown and Resume Next continues, so the
        ' restore still runs.
        Dim str As String = VB.CurDir
        System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath & "\manual5.pdf")
        System.IO.Directory.SetCurrentDirectory(str)
        Exit Sub
L0:
        MsgBox("Error " & ErrorToString(), MsgBoxStyle.Exclamation, "Error")
        Resume Next
    End Sub

    Private Sub mnuhelpreadme_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuhelpreadme.Click
        On Error GoTo L0
        ' The readme is opened the same way as the local manual, with the same directory save and
        ' restore.
        Dim str As String = VB.CurDir
        System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath & "\readme.txt")
        System.IO.Directory.SetCurrentDirectory(str)
        Exit Sub
L0:
        MsgBox("Error " & ErrorToString(), MsgBoxStyle.Exclamation, "Error")
        Resume Next
    End Sub

    Private Sub mnuloadsavequick_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuloadsavequick.Click
        ' ms becomes -2 when family does not contain "untitled" and 0 when it does. InStr compares
        ' case-sensitively here, so "Untitled" counts as not matching.
        If InStr(family, "untitled") = 0 Then
            ms = -2
        Else
            ms = 0
        End If

        mnuloadsavepaf_Click(Me, eventArgs)
    End Sub

    Private Sub Button31_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button31.Click
        ' Button31 calls savenames(0) and Button30 calls savenames(1), and both act only while
        ' mnupaf is enabled.
        If mnupaf.Enabled = True Then savenames(0)

    End Sub

    Private Sub Button30_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button30.Click
        If mnupaf.Enabled = True Then savenames(1)
    End Sub

    Private Sub Button32_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Button32.MouseUp
        ' The mouse arguments are passed on as plain EventArgs.
        mnuloadsavequick_Click(Me, eventArgs)

    End Sub

    Private Sub btnrecent_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnrecent.Click
        On Error Resume Next
        ' When the first recent-file entry no longer reads "myfile1", the recent-files menu opens
        ' at the cursor, converted to form coordinates. Otherwise the open-file path through
        ' Image3_MouseUp runs.
        If mnumyfiles(1).Text <> "myfile1" Then
            ContextMenuStrip2.Show(Me, PointToClient(Cursor.Position))

        Else
            Image3_MouseUp(Me, New System.Windows.Forms.MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))

        End If

    End Sub

    Public Sub mnumyfiles_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnumyfiles.Click
        ' Index is the position of the clicked item within the mnumyfiles menu array.
        Dim Index As Short = mnumyfiles.GetIndex(eventSender)
        Dim a As Short
        On Error GoTo L0
        ' A missing file stops the load with a message, before any state is changed.
        If My.Computer.FileSystem.FileExists(mnumyfiles(Index).Text) = True Then
        Else
            MsgBox("File " & mnumyfiles(Index).Text & " not found; the file may have been moved to another location or deleted.  Please choose a different file to load.", MsgBoxStyle.Exclamation, "File not found")
            Exit Sub
        End If

        filedir = ""
        ' The folder is the text before the last backslash, found by scanning from the end down to
        ' position 2. For example, "C:\trees\one.dat" has its last "\" at position 9, so filedir
        ' is "C:\trees". A path whose only backslash is at position 1, or that has none, falls
        ' back to the current directory.
        For a = Len(mnumyfiles(Index).Text) To 2 Step -1
            If Mid(mnumyfiles(Index).Text, a, 1) = "\" Then
                filedir = Mid(mnumyfiles(Index).Text, 1, a - 1)
                Exit For
            End If
        Next a
        If filedir = "" Then
            filedir = VB.CurDir
        End If
        System.IO.Directory.SetCurrentDirectory(filedir)
        CMDialog1Open.FileName = mnumyfiles(Index).Text
        CMDialog1Save.FileName = mnumyfiles(Index).Text
        ' Both dialogs get the file name and ms is set to -44 before mnuloadpaf_Click runs.
        ms = -44
        mnuloadpaf_Click(mnuloadpaf, New System.EventArgs())
        Exit Sub
L0:
        ' If any earlier step raises an error, L0 repeats the load steps without the directory
        ' change.
        CMDialog1Open.FileName = mnumyfiles(Index).Text
        CMDialog1Save.FileName = mnumyfiles(Index).Text
        ms = -44
        mnuloadpaf_Click(mnuloadpaf, New System.EventArgs())
    End Sub


End Class
