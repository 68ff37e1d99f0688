Option Strict Off
Option Explicit On

Imports System.IO
Imports System
Imports System.Drawing
Imports System.Drawing.Printing
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Class Form1
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
#End Region 
    Private Sub List2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles List2.Click
        '  clicking on original list arrives here. Can be anyone. Also occurs if drag list item from List3 to here

        On Error Resume Next
        ' The id is the number before the first space of the trimmed row. For example "  123
        ' Smith" gives Left("123 Smith", 4) = "123 ", and Val ignores the trailing space, so idsel
        ' becomes 123.
        If InStr(Trim(List2.Text), " ") > 0 Then idsel = Val(VB.Left(Trim(List2.Text), InStr(Trim(List2.Text), " ")))
        ' A row with no space is read whole by Val, so a bare "123" also gives 123.
        If InStr(Trim(List2.Text), " ") = 0 Then idsel = Val(List2.Text)

        If ms = 0 Then
            listnumb = 2
            selectindex = List2.SelectedIndex
            selecttext = List2.Text
            ' With options(75) = 1 a single click only records the selection. The menu then needs
            ' a double click or Enter.
            If options(75) = 0 Then showindimenu()      'show menu, occurs on right mouse click due to MouseUp event test
        Else                                            'not about to use it to display anything, come here to change left line 'before' type
        End If

    End Sub

    Private Sub list2_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List2.SelectedIndexChanged
        'either something has been clicked in this list or
        'a highlighted entry has been assigned, by name, to a global parameter by the main forms option settings code
        'if full menu in use and fast mode enabled with idsel>0 examine but don't update url, set listnumb, and don't display
        'If fast mode disabled any action will cause update, set listnumb, immediate display of all associated entries
        '  'widcol' on the form 1 'Window Colours' menu is now named List2.Text
        'in listing subs ss can never = -1 when mode=0, not true for add/edit
        Dim xx, zz, zzz As Short

        On Error Resume Next

        ' These two modes are checked before idsel is read, so a click here leaves idsel on the
        ' previously selected person.
        If ms = -31 Or ms = -32 Then
            zz = MsgBox("You can only exclude whole branches - by clicking on an entry in the list at the foot of the screen", 0, "Save Excluding Branch")
            Exit Sub
        End If

        ' With ms = -1 the selection change is ignored entirely, and idsel is not updated either.
        If ms = -1 Then Exit Sub

        If InStr(Trim(List2.Text), " ") > 0 Then idsel = Val(VB.Left(Trim(List2.Text), InStr(Trim(List2.Text), " ")))
        If InStr(Trim(List2.Text), " ") = 0 Then idsel = Val(List2.Text)

        If ms = 0 Then
            ' In fast mode only idsel changes. listnumb, selectindex and selecttext keep the
            ' values from the previous selection.
            If options(75) = 1 Then Exit Sub 'if fast mode and idsel>0 and not in editing or other mode then come here to examine and don't update screen. It is enough to change left line.
            listnumb = 2        'set so right mouse click will display menu
            mnustripancest.Enabled = True
            mnustripdesc.Enabled = True
            mnustriptrad.Enabled = True
            If famc(idsel) = 0 And fama(idsel) = 0 Then
                mnustripancest.Enabled = False
            Else
                mnustripancest.Enabled = True
            End If
            xx = 0
            If zsp(idsel) > 0 Then
                For zz = 1 To zsp(idsel)
                    xx = xx + ch(fams(zz, idsel))
                Next
            End If
            If xx = 0 Then
                mnustripdesc.Enabled = False
                mnustriptrad.Enabled = False
            End If
            ' param is a bit set per person: value 2 marks highlighting and value 1 marks hidden
            ' descendants, so param 3 has both. Each menu text offers the opposite of the current
            ' state.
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
            selectindex = List2.SelectedIndex
            selecttext = List2.Text                         'for drag purposes
            ' The picture item is enabled when any of the three photo slots, 0 to 2, holds a name.
            If photoname(0, idsel) = "" And photoname(1, idsel) = "" And photoname(2, idsel) = "" Then mnustrippic.Enabled = False Else mnustrippic.Enabled = True
            Exit Sub
        ElseIf ms = 23 Then
            On Error Resume Next
            ' zzz holds the id as it stood at the click. form3fill, form4display and the sex test
            ' all use this copy, even if idsel changes meanwhile.
            zzz = idsel
            form3exp.Dispose()
            ' form3exp is disposed before form3fill, so the form is filled for zzz after the
            ' earlier one has been released.
            form3fill(zzz)
            form3exp.Command10.Enabled = True   'choose parent, not visible at startup else
            ' form4display receives the person's first spouse family, fams(1, zzz).
            form4display(fams(1, zzz))          'force to index set above for current idsel
            form3exp.Show()
            If tutor = 1 Then
                ' Form16 gets the width left beside form3exp: the main form width minus the
                ' form3exp width, converted through twips. For example, 1000 px minus 400 px gives
                ' 600 px.
                Form16.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Me.Width) - VB6.PixelsToTwipsX(form3exp.Width))
                ' Left = 0 puts Form16 at the left edge, beside form3exp.
                Form16.Left = 0
                Form16.Show()
            End If
            ' A lower-case "m" counts as male too; any other value picks Option2.
            If zsex(zzz) = "M" Or zsex(zzz) = "m" Then form3exp.Option1.Focus() Else form3exp.Option2.Focus()
            ' Text1 is focused last, so it ends up holding the focus.
            form3exp.Text1.Focus()
            Exit Sub
        ElseIf ms = 25 Or ms = 24 Then  'user clicked on a name to view his ancestry chart

            ' Only famc is tested here, while the menu enables the ancestor item when either famc
            ' or fama is set.
            If famc(idsel) = 0 Then
                zz = MsgBox(foresur(idsel) & " has no ancestors, so there is no ancestry chart to display", MsgBoxStyle.Information, "No Ancestors")
                ' ms goes back to 0 before leaving, so the next click returns to the normal menu
                ' path.
                ms = 0
                Exit Sub
            End If
            '        ms = 25 displays ancestor family tree (1 page)
            '        ms = 24 displays ancestor chart (1 page)
            ascendchart()
            'this updates url

            If tutor = 1 Then Form16.Show()            'north indicates always relates to main form and shows its harddisk window on top of main screen
            Exit Sub

        ElseIf ms = 26 Or ms = 27 Then 'user clicked on a name to view family descendant chart
            ' fams(1, idsel) = 0 is taken to mean there is no family at all, and so no
            ' descendants.
            If fams(1, idsel) = 0 Then
                zz = MsgBox(foresur(idsel) & " has no descendants, so there is no descendants chart to display", MsgBoxStyle.Information, "No Descendants")
                ms = 0
                Exit Sub
            End If
            '     ms = 27 displays descendant family tree graphic
            '     ms = 26 displays descendant chart
            descendchart()              'this updates url
            If tutor = 1 Then
                Form16.Show()
            End If

            Exit Sub
        ElseIf ms = 29 Or ms = 21 Then  'user clicked on a name to view the full family tree
            If fams(1, idsel) = 0 Then
                zz = MsgBox(foresur(idsel) & " has no descendants, so there is no family tree to display", MsgBoxStyle.Information, "No Descendants")
                ms = 0
                Exit Sub
            End If
            '    letting ms=29 or =21 through will cause a graphic to be printed
            tradchart()                 'sets option(32) to choose driver
            If tutor = 1 Then Form16.Show()
            '       mode=36 displays full family tree, called from form 36. needs form 30 to display text list
            Exit Sub
        ElseIf ms = 28 Then         'full family menu option to see name's marrriages
            ' The group is refused only when both the first family and the parent family are
            ' absent; either one is enough to open it.
            If fams(1, idsel) = 0 And famc(idsel) = 0 Then
                zz = MsgBox(foresur(idsel) & " has no relatives, so there is no family group to display", MsgBoxStyle.Information, "No Relatives")
                ms = 0
                Exit Sub
            End If
            form18fill(idsel)                   'family creation menu for any marriage, however brief
            ' Unlike the chart branches, ms is reset here even after a successful fill.
            ms = 0
            If tutor = 1 Then Form16.Show()
            '       ms=18 original list name is partner, second is family. Use as guide for others where original name is a childwhose family it is
            '              for editing marriage details
            Exit Sub
        Else
            ' Every ms not handled above, including negative values other than -1, -31 and -32, is
            ' passed to listclick.
            listclick()           'comes here to do qa,nuds and other menu items. Only exception is those that need indi menu so get there by mouseup click on listbox
            If tutor = 1 Then Form16.Show()
        End If
    End Sub
    Public Sub list2_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List2.DoubleClick
        'Occurs on any doubleclick. This is the original list of top left
        '        selects list 1 entry by highlightling the bar
        '      finds index of selected surname and gets family
        '   as for singleclick

        On Error Resume Next

        If InStr(Trim(List2.Text), " ") > 0 Then idsel = Val(VB.Left(Trim(List2.Text), InStr(Trim(List2.Text), " ")))
        If InStr(Trim(List2.Text), " ") = 0 Then idsel = Val(List2.Text)
        If ms = 0 Then
            listnumb = 2
            selectindex = List2.SelectedIndex
            selecttext = List2.Text                         'used for drag drop
            ' Unlike the single click, this shows the menu whatever options(75) holds.
            showindimenu()      'show menu, occurs on right mouse click due to MouseUp event test
        Else                                            'not about to use it to display anything, come here to change left line 'before' type
        End If
    End Sub
    Private Sub List2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles List2.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Enter is handled as a double click, so the keyboard alone can open the menu.
        If KeyAscii = 13 Then list2_DoubleClick(List2, New System.EventArgs())
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub List3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles List3.Click
        ' this occurs if clicking on list3. Can even be same name as List2, or different name in same branch
        On Error Resume Next
        ' The id is read from the 36th character onward, so every List3 row must keep the person's
        ' id starting at that column.
        idsel = Val(VB.Mid(List3.Text, 36))

        If ms = 0 Then
            listnumb = 3
            selectindex = List3.SelectedIndex
            selecttext = List3.Text
            ' As in List2, the menu opens on a single click only when options(75) = 0.
            If options(75) = 0 Then showindimenu()          'show menu, MouseUp event called this, not for graphic from form36 ms<0
        Else
        End If
    End Sub
    Private Sub list3_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List3.SelectedIndexChanged
        'items can be selected in either list5 or list6
        'either something has been clicked in this list(3) or
        'a highlighted entry has been assigned, by name, to a global parameter by the main forms option settings code
              'top and bottom have different indicies
        'if mode = 0 and fast mode enabled with idsel>0 examine but don't update url, set listnumb, and don't display
        'If fast mode disabled any action will cause update, set listnumb, immediate display of all associated entries
        'mode = 0, user normal name, mode = 1 user oddname
        'if mode = 2 originally mode = 0, then it was set to 2 when QT button selected, then reset to zero and shows list again
        ' subs 32,33 reset back to zero after user generated update
        'in listing subs ss can never = -1 when mode=0, not true for add/edit
        Dim xx, zz As Short

        On Error Resume Next

        If ms = -31 Or ms = -32 Then
            xx = MsgBox("You can only exclude whole branches - by clicking on an entry in the list at the foot of the screen", 0, "Save Excluding Branch")
            Exit Sub
        End If

        If ms = -1 Then Exit Sub
        ' Read only after the mode checks, so ms of -1, -31 or -32 leaves idsel unchanged.
        idsel = Val(VB.Mid(List3.Text, 36))

        ' Unlike List2, no menu items are set up here; showindimenu sets them when the menu is
        ' opened.
        If ms = 0 Then
            If options(75) = 1 Then Exit Sub 'if fast mode and idsel>0 and not in editing or other mode then come here to examine and don't update screen. It is enough to change left line.
            listnumb = 3        'set so right mouse click will display menu
            selectindex = List3.SelectedIndex
            selecttext = List3.Text                         'for drag purposes
            Exit Sub
        ElseIf ms = 23 Then
            On Error Resume Next
            zz = idsel
            form3exp.Dispose()
            form3fill(zz)
            form3exp.Command10.Enabled = True   'choose parent, not visible at startup else
            form4display(fams(1, zz))          'force to index set above for current idsel
            form3exp.Show()
            If tutor = 1 Then
                Form16.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Me.Width) - VB6.PixelsToTwipsX(form3exp.Width))
                Form16.Left = 0
                Form16.Show()
            End If
            If zsex(zz) = "M" Or zsex(zz) = "m" Then form3exp.Option1.Focus() Else form3exp.Option2.Focus()
            form3exp.Text1.Focus()
            Exit Sub
        ElseIf ms = 25 Or ms = 24 Then  'user clicked on a name to view his ancestry chart

            If famc(idsel) = 0 Then
                zz = MsgBox(foresur(idsel) & " has no ancestors, so there is no ancestry chart to display", MsgBoxStyle.Information, "No Ancestors")
                ms = 0
                Exit Sub
            End If
            '        ms = 25 displays ancestor family tree (1 page)
            '        ms = 24 displays ancestor chart (1 page)
            ascendchart()
            'this updates url

            If tutor = 1 Then Form16.Show()            'north indicates always relates to main form and shows its harddisk window on top of main screen
            Exit Sub

        ElseIf ms = 26 Or ms = 27 Then 'user clicked on a name to view family descendant chart
            If fams(1, idsel) = 0 Then
                zz = MsgBox(foresur(idsel) & " has no descendants, so there is no descendants chart to display", MsgBoxStyle.Information, "No Descendants")
                ms = 0
                Exit Sub
            End If
            '     ms = 27 displays descendant family tree graphic
            '     ms = 26 displays descendant chart
            descendchart()              'this updates url
            If tutor = 1 Then Form16.Show()
            Exit Sub
        ElseIf ms = 29 Or ms = 21 Then      'user clicked on a name to view the full family tree
            If fams(1, idsel) = 0 Then
                zz = MsgBox(foresur(idsel) & " has no descendants, so there is no family tree to display", MsgBoxStyle.Information, "No Descendants")
                ms = 0
                Exit Sub
            End If
            '    letting ms=29 or =21 through will cause a graphic to be printed
            tradchart()                 'sets option(32) to choose driver
            If tutor = 1 Then Form16.Show()
            '       mode=36 displays full family tree, called from form 36. needs form 30 to display text list
            Exit Sub
        ElseIf ms = 28 Then         'full family menu option to see name's marrriages
            If fams(1, idsel) = 0 And famc(idsel) = 0 Then
                zz = MsgBox(foresur(idsel) & " has no relatives, so there is no family group to display", MsgBoxStyle.Information, "No Relatives")
                ms = 0
                Exit Sub
            End If
            form18fill(idsel)                   'family creation menu for any marriage, however brief
            ms = 0
            If tutor = 1 Then Form16.Show()
            '       ms=18 original list name is partner, second is family. Use as guide for others where original name is a childwhose family it is
            '              for editing marriage details
            Exit Sub
        Else
            listclick()           'comes here to do qa,nuds and other menu items. Only exception is those that need indi menu so get there by mouseup click on listbox
            If tutor = 1 Then Form16.Show()
        End If

    End Sub
    Public Sub list3_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List3.DoubleClick
        'any doubleclick is allowed on all three entries. 
        'doubleclick is easier than singleclick on touchscreens

        On Error Resume Next
        idsel = Val(VB.Mid(List3.Text, 36))
        If ms = 0 Then
            listnumb = 3
            selectindex = List3.SelectedIndex
            selecttext = List3.Text
            showindimenu()          'show menu, MouseUp event called this, not for graphic from form36 ms<0
        Else

        End If
    End Sub
    ''' <summary>
    ''' Sets up and shows the context menu for the person in idsel, so idsel must be set before
    ''' calling. Items with nothing to show are greyed out.
    ''' </summary>
    Sub showindimenu()          'menu for individual
        'this 'ContextMenuStrip1' is called instead of 'mnustrip' if user right clicks on a name within a list
        'set menuitems that don't apply to grey so no access. They are then shown in toolbar as an easy ref
        'if second menu clicked before first one has hopped the return stack and returned to no ms then ms = menu number directly. no need to return here
        ' first listclick has to be used to set ms AND mnu= menu item. sets url automatically
        '  if ms returns to zeoro the go to form1 and set back to zero as well when select from menus. occurs twice. fine.
        '       ms=51 marriage partners menu. this subroutine receives control on right mouse click 20 aug 03
        '       ms=52 as ms=51 except only if previous partners exist
        Dim ab, aa, zz, xx As Short
        ' Any failing line jumps to vb6errortrap, whose Resume Next carries on at the following
        ' line. One bad value skips only that step, and the menu is still shown.
        On Error GoTo vb6errortrap
        ' All three chart items are enabled first and then disabled as needed, so no state from
        ' the previous person carries over.
        mnustripancest.Enabled = True
        mnustripdesc.Enabled = True
        mnustriptrad.Enabled = True
        '  handle men items with nothing to display in greyed area
        If famc(idsel) = 0 And fama(idsel) = 0 Then
            mnustripancest.Enabled = False
        Else
            mnustripancest.Enabled = True
        End If
        zz = 0
        ' With no spouse families there are no descendants to chart, so the descendant and
        ' full-tree items are greyed out.
        If zsp(idsel) = 0 Then
            mnustripdesc.Enabled = False
            mnustriptrad.Enabled = False
        Else
            mnustripdesc.Enabled = True
            mnustriptrad.Enabled = True
        End If

        mnustripfav.Enabled = True
        ' The item defaults to Add; the loop below switches it to Remove when the person is
        ' already a favourite.
        mnustripfav.Text = "Add " & foresur(idsel) & " to favourites list"
        '    displayed menu already set to allow user to display ancestor and descendant charts
        'if part of favourites combo then text is different and second move will reset
        If mnufavcombo1.Items.Count > 0 Then
            ' Each pass moves the combo's selection. It is left on the matching entry, or on the
            ' last entry when none matches.
            For aa = 1 To mnufavcombo1.Items.Count
                mnufavcombo1.SelectedIndex = aa - 1
                ' Val reads the leading number of the entry's text, so each favourites entry must
                ' start with the person's id.
                If Val(mnufavcombo1.Text) = idsel Then
                    mnustripfav.Text = "Remove " & foresur(idsel) & " from favourites list"
                    Exit For
                End If
            Next aa
        End If

        ' Favourites are capped at 10. Adding is disabled at 10 or more entries, but removing
        ' stays enabled.
        If VB.Mid(mnustripfav.Text, 1, 3) = "Add" And mnufavcombo1.Items.Count >= 10 Then mnustripfav.Enabled = False
        If (param(idsel) And 2) = 2 Then mnustriphigh.Text = "Remove highlight from " & foresur(idsel) Else mnustriphigh.Text = "Highlight " & foresur(idsel) & " on printout"
        'hide 'n seek
        If (param(idsel) And 1) = 1 Then
            mnustriphide.Text = "Show " & foresur(idsel) & "'s descendants"
        Else
            mnustriphide.Text = "Hide " & foresur(idsel) & "'s descendants"
        End If
        If photoname(0, idsel) = "" And photoname(1, idsel) = "" And photoname(2, idsel) = "" Then mnustrippic.Enabled = False Else mnustrippic.Enabled = True
        mnustripdetail.Text = "Show " & foresur(idsel) & "'s details"
        mnustripallrel.Text = "Show ALL " & foresur(idsel) & "'s relatives"
        ' Hiding mnustrip leaves ContextMenuStrip1 as the only menu shown for the person.
        mnustrip.Visible = False        'remove this as way to display menu
        ' Cursor.Position is in screen coordinates. PointToClient turns it into this form's
        ' coordinates, which Show(Me, point) expects.
        ContextMenuStrip1.Show(Me, PointToClient(Cursor.Position))
        Exit Sub
vb6errortrap:
        Resume Next
    End Sub
    Private Sub List3_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles List3.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Enter is handled as a double click, as in List2.
        If KeyAscii = 13 Then list3_DoubleClick(List3, New System.EventArgs())
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Dispatches by ms: 31 to 36 save a branch, 51 and 52 go to their own handlers, and every
    ''' other value goes to listclicka. ms must be set before the call.
    ''' </summary>
    Private Sub listclick()
        ' mode or mod will come from list6 as menu is being used, in which case use them to preserve that value, mod is then set to show list 6 and its command button caption
        'if coming from left list and no menu use mode which can be -8 if cmd1 is pressed and put into command mode which does nothing except show menu
        'essentially this sub handles every thing for mode = 0 which is not a direct concern of the two main forms (2, 3)
        ' which essentially deal with mode = 1, which is normal fam dadta input, & it also deals with mode = 19,20, original and partner for name change
        'see this code for deeper explanation of mode values.
        'it also branches off if BD1_Click of the MultiFunction button with mode = 13,14 for inserting, editing sources
        'so the if block lists each mode in turn, then the else section sorts which of the remaining modes are to be sorted and provides the sort and returns a value
        'also edits name of DATABASE in toolbar form if DATABASE is active
        Dim xx, zz, zzz, re1 As Short
        'note that mode value MUST BE SET FIRST before handling them as they will otherwise affect decisions

        ' all of the menuselect messages must be in the proper sequence, as each once processed leads to a goto which bypasses all those before it
        'parameters defining what happens to mode are given in each block
        On Error GoTo L0

        If ms = 31 Or ms = 32 Or ms = 33 Or ms = 34 Or ms = 35 Or ms = 36 Then    'come here if cntmod chosen from list5 3.5.7 path. goes immediately to 
            branchsave()
            Exit Sub
            'if ms echoes that ms chosen from top list (ms>10 and <20  then bypass this and go to foot of sub for later code)
        ElseIf ms = 51 Then  'actually done from list3 not list4 in this system. ('top' list).
            'new spouse/mate for original individual has been chosen. Now select birth location
            listclickb()
            Exit Sub
        ElseIf ms = 52 Then  'actually done from list3 not list4 in this system. ('top' list).
            'new spouse/mate for original individual has been chosen. Now select birth location
            listclickpre2()
            'this is used for image transfer i.e. the select images selection
            Exit Sub
        Else    'all other options
            listclicka()
            Exit Sub
        End If
' Reached only on an error, since every branch above exits first. It reports the error in Label2,
' resets ms to 0 and restores the default cursor.
L0:
        Label2.Text = "Process cancelled " & ErrorToString() & " ... Please select from the menu or toolbar"
        ms = 0
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub
End Class
