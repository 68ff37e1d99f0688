' Context-menu handlers on Form1 act on the selected individual `idsel` and on whichever view is
' showing, chosen through `listnumb`, `selectindex` and the visibility of the lists, grid and
' picture. The chart items reset shared arrays, set `ms`, and then redraw either through the
' active list's selection handler or by a direct chart call. The hide and highlight items flip
' bits in `param(idsel)` and rewrite only the affected list line or grid cell. Other views are
' redrawn through `mnustriprefresh_Click`, which re-fires the handler of the first visible view.
' The remaining items open forms, start a relationship search or launch the shell's default mail
' or web handler.
#Region "Imports statements"
Imports Microsoft.VisualBasic.Compatibility
Imports VB = Microsoft.VisualBasic
#End Region

Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cancels any pending edit, closes the open screen and resets the six arrays to indexes 0..25
    ''' with `g` = 1. If `listnumb` is 1 to 4, it re-fires that list's selection handler and exits,
    ''' so `descendchart` and the tutorial window are reached only when no list is active.
    ''' </summary>
    Public Sub mnustripdesc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnustripdesc.Click
        On Error Resume Next
        If cmdcancel.Visible = True Or cmdcancelfam.Visible = True Then cmdcancel_Click(cmdcancel, New System.EventArgs())
        ' `ReDim` without `Preserve` clears the arrays; `ms` is set again after
        ' `mnupafclosescreen_Click` so it is 26 whatever that call leaves.
        ms = 26 : mnupafclosescreen_Click(mnupafclosescreen, New System.EventArgs()) : ReDim k(25), famid(25), spouseid(25), zchildid(25), l(25), surx(25) : g = 1 : ms = 26
        If listnumb = 2 Then list2_SelectedIndexChanged(List2, New System.EventArgs()) : Exit Sub
        If listnumb = 3 Then list3_SelectedIndexChanged(List3, New System.EventArgs()) : Exit Sub
        If listnumb = 1 Then List1_SelectedIndexChanged(List1, New System.EventArgs()) : Exit Sub
        If listnumb = 4 Then List4_SelectedIndexChanged(List4, New System.EventArgs()) : Exit Sub
        Call descendchart()
        If tutor = 1 Then Form16.Show()
    End Sub

    ''' <summary>
    ''' `Form3exp` is disposed before filling so the next reference builds a fresh form; `(n)` in
    ''' extra parentheses passes a copy of `idsel` that the fill routines cannot change.
    ''' </summary>
    Private Sub mnuinidetail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnustripdetail.Click
        On Error Resume Next
        Dim n As Short
        n = idsel
        Form3exp.Dispose() : Call Form3fill((n))
        Form3exp.Command10.Enabled = True
        Call form4display(fams(1, n))
        On Error GoTo L0
        Form3exp.Show()
        If tutor = 1 Then
            ' Converts through twips so the tutorial window spans the main form's width minus the
            ' detail form's width, placed at the left edge beside it.
            Form16.Width = CInt(VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Me.Width) - VB6.PixelsToTwipsX((Form3exp.Width))))
            Form16.Left = 0
            Form16.Show()
        End If
        ' Sex "M" or "m" selects `Option1`; any other value, including blank, selects `Option2`.
        ' `Text1` is focused last so it keeps the focus.
        If zsex(n) = "M" Or zsex(n) = "m" Then
            Form3exp.Option1.Focus()
        Else
            Form3exp.Option2.Focus()
        End If
        Form3exp.Text1.Focus()
        Exit Sub
L0:
        Resume Next

    End Sub

    ''' <summary>
    ''' Closes list screens 2 or 3 and sets `ms` to 51. With an individual selected, `ms` becomes 52
    ''' and that person is stored in `firstp` and `searchp` as the first party; with `idsel` 0, `ms`
    ''' stays 51.
    ''' </summary>
    Public Sub mnustripfind_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnustripfind.Click
        On Error Resume Next
        If cmdcancel.Visible = True Or cmdcancelfam.Visible = True Then cmdcancel_Click(cmdcancel, New System.EventArgs())
        If listnumb = 2 Or listnumb = 3 Then mnupafclosescreen_Click(mnupafclosescreen, New System.EventArgs())
        ms = 51
        If idsel > 0 Then ms = ms + 1 : firstp = idsel : Label2.Text = "... relationship between " & Trim(forenm(idsel)) & " " & Trim(surnm(idsel)) & " and .. (click on second individual)" : searchp = idsel
    End Sub

    Public Sub mnustripgroup_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnustripgroup.Click
        On Error GoTo L0
        ' The wait cursor brackets `form18fill`; because errors resume at the next statement, the
        ' cursor is still restored after a failure.
        mnupafclosescreen_Click(mnupafclosescreen, New System.EventArgs()) : Dim m As Short : m = idsel
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor : Call form18fill((m)) : System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Exit Sub
L0:
        Resume Next
    End Sub

    Public Sub mnustriphide_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnustriphide.Click
        On Error GoTo L0
        ' Bit 0 (value 1) of `param` marks the entry with ">"; bit 1 (value 2), toggled by
        ' highlight, marks it with "****". For example, `param` 2 becomes 3, giving " ****>". The
        ' flag is toggled even when the exits below skip the repaint.
        param(idsel) = param(idsel) Xor 1
        If Panel1.Visible = True Then Exit Sub
        If List5.Visible = True Then Exit Sub
        If listnumb = 3 Then
            ' A name of 35 null characters is replaced with spaces so that `RTrim` yields an empty
            ' name.
            If forenm(idsel) = New String(Chr(0), 35) Then forenm(idsel) = New String(" ", 35)
            If surnm(idsel) = New String(Chr(0), 35) Then surnm(idsel) = New String(" ", 35)
            ' The marker overwrites characters at fixed positions 15 and 19 of "surname forename"
            ' rather than being appended, keeping the columns of the list line aligned.
            part1.Value = RTrim(surnm(idsel)) & " " & RTrim(forenm(idsel)) : If (param(idsel) And 3) = 2 Then Mid(part1.Value, 15, 6) = " **** "
            If (param(idsel) And 3) = 3 Then Mid(part1.Value, 15, 6) = " ****>"
            If (param(idsel) And 3) = 1 Then Mid(part1.Value, 19, 3) = " > "
            ' The date column shows the birth date when its first character is not null, otherwise
            ' the death date, otherwise nothing.
            If Len(RTrim(birthd(idsel))) > 0 And Asc(VB.Left(birthd(idsel), 1)) > 0 Then
                part2.Value = "b " & RTrim(birthd(idsel))
            ElseIf Len(RTrim(deathd(idsel))) > 0 And Asc(VB.Left(deathd(idsel), 1)) > 0 Then
                part2.Value = "d " & RTrim(deathd(idsel))
            Else
                part2.Value = ""
            End If
            ' `Str` puts a leading space before a positive number; for example, `Str(42)` gives "
            ' 42", which `Mid(..., 2)` turns into "42".
            part3.Value = Mid(Str(idsel), 2)
            Dim m As String
            m = part1.Value & " " & part2.Value & " " & part3.Value
            VB6.SetItemString(List3, selectindex, m)
            Exit Sub
        End If
        If listnumb = 2 Then
            If forenm(idsel) = New String(Chr(0), 35) Then forenm(idsel) = New String(" ", 35)
            If surnm(idsel) = New String(Chr(0), 35) Then surnm(idsel) = New String(" ", 35)
            Dim m As String
            m = ""
            ' A list 2 line is the id, then the name cut to 36 characters, then the marker
            ' appended at the end.
            m = Mid(Str(idsel), 2) & " " & VB.Left(RTrim(forenm(idsel)) & " " & RTrim(surnm(idsel)), 36)
            If (param(idsel) And 3) = 2 Then m = m & " **** "
            If (param(idsel) And 3) = 3 Then m = m & " ****> "
            If (param(idsel) And 3) = 1 Then m = m & " > "
            VB6.SetItemString(List2, selectindex, m)
            Exit Sub
        End If
        ' For other views the whole display is rebuilt, then the List1 selection is restored and
        ' the saved grid row and column are clamped to the grid's bounds.
        mnustriprefresh_Click(mnustriprefresh, New System.EventArgs())
        If listnumb = 1 Then List1.SelectedIndex = selectindex
        If Grid3.Visible = True Then
            If selectrow >= Grid3.RowCount Then selectrow = Grid3.RowCount - 1
            If selectcol >= Grid3.ColumnCount Then selectcol = Grid3.ColumnCount - 1
        End If
        Exit Sub
L0:
    End Sub

    Public Sub mnustriphigh_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnustriphigh.Click
        On Error GoTo L0
        ' Toggles bit 1; the List1 branch edits the displayed text instead of rebuilding it from
        ' the record.
        param(idsel) = param(idsel) Xor 2
        If listnumb = 1 And List6.Visible = True Then Exit Sub
        If Panel1.Visible Then Exit Sub
        If listnumb = 1 Then
            Dim n As Short
            ' If "****" is present, everything from it onward is cut, keeping a trailing ">".
            ' Otherwise "****" goes before a trailing ">" or is appended: "Smith John >" becomes
            ' "Smith John ****>".
            n = InStr(selecttext, "****")
            If n > 0 Then
                If VB.Right(Trim(selecttext), 1) = ">" Then VB6.SetItemString(List1, selectindex, VB.Left(selecttext, n - 1) & ">") Else VB6.SetItemString(List1, selectindex, VB.Left(selecttext, n - 1))
            Else
                If VB.Right(Trim(selecttext), 1) = ">" Then VB6.SetItemString(List1, selectindex, VB.Left(selecttext, InStr(selecttext, ">") - 1) & "****>") Else VB6.SetItemString(List1, selectindex, selecttext & " ****")
            End If
            Exit Sub
        End If
        If listnumb = 3 Then
            If forenm(idsel) = New String(Chr(0), 35) Then forenm(idsel) = New String(" ", 35)
            If surnm(idsel) = New String(Chr(0), 35) Then surnm(idsel) = New String(" ", 35)
            part1.Value = RTrim(surnm(idsel)) & " " & RTrim(forenm(idsel)) : If (param(idsel) And 3) = 2 Then Mid(part1.Value, 15, 6) = " **** "
            If (param(idsel) And 3) = 3 Then Mid(part1.Value, 15, 6) = " ****>"
            If (param(idsel) And 3) = 1 Then Mid(part1.Value, 19, 3) = " > "
            If Len(RTrim(birthd(idsel))) > 0 And Asc(VB.Left(birthd(idsel), 1)) > 0 Then
                part2.Value = "b " & RTrim(birthd(idsel))
            ElseIf Len(RTrim(deathd(idsel))) > 0 And Asc(VB.Left(deathd(idsel), 1)) > 0 Then
                part2.Value = "d " & RTrim(deathd(idsel))
            Else
                part2.Value = ""
            End If
            part3.Value = Mid(Str(idsel), 2)
            Dim n As String
            n = part1.Value & " " & part2.Value & " " & part3.Value
            VB6.SetItemString(List3, selectindex, n)
            Exit Sub
        End If
        If listnumb = 2 Then
            If forenm(idsel) = New String(Chr(0), 35) Then forenm(idsel) = New String(" ", 35)
            If surnm(idsel) = New String(Chr(0), 35) Then surnm(idsel) = New String(" ", 35)
            Dim m As String
            m = ""
            m = Mid(Str(idsel), 2) & " " & VB.Left(RTrim(forenm(idsel)) & " " & RTrim(surnm(idsel)), 36)
            If (param(idsel) And 3) = 2 Then m = m & " **** "
            If (param(idsel) And 3) = 3 Then m = m & " ****> "
            If (param(idsel) And 3) = 1 Then m = m & " > "
            VB6.SetItemString(List2, selectindex, m)
            Exit Sub
        End If
        If Grid3.Visible = True Then
            ' Any nonzero `param`, including the hide bit alone, colours the cell with the colour
            ' chosen by `options(24)`; codes outside 0..6 fall back to black.
            If param(idsel) Then
                Select Case options(24)
                    Case 0
                        Grid3.CurrentCell.Style.ForeColor = Color.Black
                    Case 1
                        Grid3.CurrentCell.Style.ForeColor = Color.Blue
                    Case 2
                        Grid3.CurrentCell.Style.ForeColor = Color.Green
                    Case 3
                        Grid3.CurrentCell.Style.ForeColor = Color.Cyan
                    Case 4
                        Grid3.CurrentCell.Style.ForeColor = Color.Red
                    Case 5
                        Grid3.CurrentCell.Style.ForeColor = Color.Purple
                    Case 6
                        Grid3.CurrentCell.Style.ForeColor = Color.Yellow
                    Case Else
                        Grid3.CurrentCell.Style.ForeColor = Color.Black
                End Select
            Else
                Grid3.CurrentCell.Style.ForeColor = Color.Black
            End If
            Grid3.CurrentCell.Selected = False
            Exit Sub
        End If
        mnustriprefresh_Click(mnustriprefresh, New System.EventArgs())
L0:
    End Sub

    ''' <summary>
    ''' Any error from the dialog restores the normal cursor and hides the photo form.
    ''' </summary>
    Public Sub mnustrippic_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnustrippic.Click
        On Error GoTo L0
        Form13.Text = "Photo Information for Individual No. " & idsel & " " & foresur(idsel)
        Form13.ShowDialog()
        Exit Sub
L0:
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Form13.Hide()
    End Sub

    Public Sub mnustriprefresh_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnustriprefresh.Click
        On Error Resume Next
        ' Views are checked in a fixed order (`Grid3`, `Picture1`, `List1`, `List2`, `List3`,
        ' `List6`), and only the first visible one is redrawn through its own handler; with none
        ' visible, nothing happens.
        If Grid3.Visible = True Then
            If cmdcancel.Visible = True Or cmdcancelfam.Visible = True Then cmdcancel_Click(cmdcancel, New System.EventArgs())
            mnupafclosescreen_Click(mnupafclosescreen, New System.EventArgs()) : ReDim k(25), famid(25), spouseid(25), zchildid(25), l(25), surx(25)
            g = 1
            image26_DoubleClick(Image26, New System.EventArgs())
            Exit Sub
        End If
        If Picture1.Visible = True Then
            image8_DoubleClick(Image8, New System.EventArgs())
            Exit Sub
        End If
        If List1.Visible = True Then
            ms = 26
            ' The descendant list is redrawn from `descendp`, not from the current selection,
            ' which resets `idsel`.
            idsel = descendp
            ReDim k(25), famid(25), spouseid(25), zchildid(25), l(25), surx(25) : g = 1
            Call descendchart()
            Exit Sub
        End If
        If List2.Visible = True Then
            image6_Click(Image6, New System.EventArgs())
            Exit Sub
        End If
        If List3.Visible = True Then
            ' The `List3` redraw goes through the image's mouse-up handler with no button and zero
            ' coordinates.
            Image7_MouseUp(Image7, New System.Windows.Forms.MouseEventArgs(System.Windows.Forms.MouseButtons.None, 0, 0, 0, 0))
            Exit Sub
        End If
        If List6.Visible = True Then
            image11_Click(Image11, New System.EventArgs())
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Follows the same path as the descendant item, with `ms` set to 29 and `tradchart` as the
    ''' direct chart call.
    ''' </summary>
    Public Sub mnustriptrad_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnustriptrad.Click
        On Error Resume Next
        If cmdcancel.Visible = True Or cmdcancelfam.Visible = True Then cmdcancel_Click(cmdcancel, New System.EventArgs())
        ms = 29 : mnupafclosescreen_Click(mnupafclosescreen, New System.EventArgs()) : ReDim k(25), famid(25), spouseid(25), zchildid(25), l(25), surx(25) : g = 1 : ms = 29
        If listnumb = 2 Then list2_SelectedIndexChanged(List2, New System.EventArgs()) : Exit Sub
        If listnumb = 3 Then list3_SelectedIndexChanged(List3, New System.EventArgs()) : Exit Sub
        If listnumb = 1 Then List1_SelectedIndexChanged(List1, New System.EventArgs()) : Exit Sub
        If listnumb = 4 Then List4_SelectedIndexChanged(List4, New System.EventArgs()) : Exit Sub
        Call tradchart()
        If tutor = 1 Then Form16.Show()
    End Sub

    Public Sub mnuintemail_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuintemail.Click
        On Error Resume Next
        ' Hands a mail URI to the shell so the default mail client opens; any failure is ignored.
        System.Diagnostics.Process.Start("mailto:help@vendor.example")
    End Sub

    Public Sub mnuinthome_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuinthome.Click
        On Error Resume Next
        ' Opens a fixed web page in the default browser through the shell; errors are ignored, as
        ' in the next two handlers.
        System.Diagnostics.Process.Start("http://www.vendor.example")
    End Sub

    Public Sub mnuintsearch_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuintsearch.Click
        On Error Resume Next
        System.Diagnostics.Process.Start("http://www.vendor.example/page4.htm")
    End Sub

    Public Sub mnuintupdate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuintupdate.Click
        On Error Resume Next
        System.Diagnostics.Process.Start("http://www.vendor.example/update.htm")
    End Sub

    ''' <summary>
    ''' Prepares a search for all relatives: it makes sure a name list and `List4` are visible, sets
    ''' `ms` to 53 and prompts for the subject.
    ''' </summary>
    Public Sub mnulistallrel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnulistallrel.Click
        On Error Resume Next
        If cmdcancel.Visible = True Or cmdcancelfam.Visible = True Then cmdcancel_Click(cmdcancel, New System.EventArgs())
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        On Error GoTo L1
        List6.Visible = False
        If List2.Visible = False And List3.Visible = False Then
            ' When neither name list is showing, `List2` is used if `validlist` is 2, otherwise
            ' `List3`.
            If validlist = 2 Then List2.Visible = True Else List3.Visible = True
        End If
        List4.Visible = True : ms = 53 : Label2.Text = "Search for all relatives of ... - click on name of subject"
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        If tutor = 1 Then Form16.Show()
L0:
        Exit Sub
' Any error after the handler switches to `L1` is reported on `Label2`; the pending edit is
' cancelled, `ms` is reset to 0 and the cursor is restored before leaving through `L0`.
L1:     Label2.Text = "Process cancelled " & ErrorToString() & " ... Please select from the menu or toolbar"
        If cmdcancel.Visible = True Or cmdcancelfam.Visible = True Then cmdcancel_Click(cmdcancel, New System.EventArgs())
        ms = 0 : System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default : Resume L0
    End Sub

End Class
