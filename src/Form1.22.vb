' Menu handlers and helpers on the main form of a family-tree program: they arm the
' branch-exclusion save modes, write the body and footer of a multi-person HTML page, open the
' family and individual scroll windows and setup dialogs, clear per-person marker bits, rebuild
' row reference labels and list addresses. Handlers talk through shared form-level state rather
' than arguments. The `task` string tells shared routines such as opensetup and savenames what to
' do and is cleared afterwards, `ms` records a pending click mode, and `param(n)` holds bit flags
' for person n. Most handlers run under On Error Resume Next, so a failing step is skipped instead
' of stopping the handler.
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
#Region "skinning"
#End Region
Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This handler saves nothing itself: it resets the working arrays, sets g to 1 and stores -31
    ''' in ms, and the save waits until a name is clicked in the lower list.
    ''' </summary>
    Public Sub mnusaveexcone_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnusaveexcone.Click
        On Error Resume Next
        ' A List4 with 0, 1 or 2 items is treated as a single branch, and the handler stops before
        ' any shared state is touched.
        If List4.Items.Count < 3 Then
            Dim Ansx As Short
            Ansx = MsgBox("File includes only one branch, so cannot be excluded", MsgBoxStyle.OkOnly, "Save excluding branch")
            Exit Sub
        End If

        ' Any operation whose cancel button is showing is cancelled through cmdcancel_Click before
        ' the arrays are reset.
        If cmdcancel.Visible Or cmdcancelfam.Visible Then
            cmdcancel_Click(cmdcancel, New System.EventArgs())
        End If
        ' ReDim without Preserve throws away the previous contents; each array gets indices 0 to
        ' 25.
        ReDim k(25), famid(25), spouseid(25), zchildid(25), l(25), surx(25)
        g = 1
        Label2.Text = "Save a GEDCOM file EXCLUDING branch family descended from .. (click on name on lowest section of screen)"
        If tutor = 1 Then
            Form16.Show()
        End If
        ms = -31

    End Sub
    ''' <summary>
    ''' Same steps as mnusaveexcone_Click, but ms is set to -32, so code that reads ms can tell the
    ''' two menu items apart.
    ''' </summary>
    Public Sub mnusaveexcret_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnusaveexcret.Click
        On Error Resume Next
        If List4.Items.Count < 3 Then
            Dim Ansx As Short
            Ansx = MsgBox("File includes only one branch, so cannot be excluded", MsgBoxStyle.OkOnly, "Save excluding branch")
            Exit Sub
        End If

        If cmdcancel.Visible Or cmdcancelfam.Visible Then
            cmdcancel_Click(cmdcancel, New System.EventArgs())
        End If
        ReDim k(25), famid(25), spouseid(25), zchildid(25), l(25), surx(25)
        g = 1
        Label2.Text = "Save a GEDCOM file EXCLUDING branch family descended from .. (click on name on lowest section of screen)"
        If tutor = 1 Then
            Form16.Show()
        End If
        ms = -32

    End Sub
    Public Sub mnusaveindex_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnusaveindex.Click
        mnupaflisthtm_Click(mnupaflisthtm, New System.EventArgs())
    End Sub

    ''' <summary>
    ''' savenames runs while task is "web2"; if it clears task, the handler returns at once. Later
    ''' lines write to file number 1, which this handler closes on success or on most errors.
    ''' </summary>
    Public Sub mnusaveweb2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnusaveweb2.Click
        Dim n As Short
        task = "web2"
        On Error GoTo err_cancel
        savenames(1)
        If task = "" Then Exit Sub

        ' Item 0 of List4 is skipped. The id is the number after the first "[", so "Smith John
        ' [42]" gives Val("42]") = 42, because Val stops at the first non-numeric character.
        ' Entries with no bracket, or with id 0, add nothing to the page.
        For n = 1 To List4.Items.Count - 1
            If InStr(VB6.GetItemString(List4, n), "[") > 0 Then
                idsel = Val(Mid(VB6.GetItemString(List4, n), InStr(VB6.GetItemString(List4, n), "[") + 1))
            Else
                idsel = 0
            End If
            If idsel <> 0 Then
                ' Command16_Click runs with idsel set for this person, and a return link and rule
                ' follow each person's section.
                Command16_Click(Command16, New System.EventArgs())
                PrintLine(1, "<P>")
                If task = "web" Or task = "web2" Then PrintLine(1, "<A HREF=""#welcome"">return to Welcome</A>")
                PrintLine(1, "<HR>")
            End If
        Next
        ' task is cleared before the footer, so later calls do not see "web2".
        task = ""
        PrintLine(1, "</FONT>")
        PrintLine(1, "<P>")
        ' The footer uses options(5) as the font face and shows only the file name of the save
        ' path, without its folder.
        PrintLine(1, "<FONT FACE=""" & options(5) & """><SMALL><SMALL>This page " & System.IO.Path.GetFileName(CMDialog1Save.FileName) & " produced on " & VB6.Format(Now, "Medium Date") & " using Teltaro v5.02 </SMALL></SMALL></FONT>")
        PrintLine(1, "<BR>")
        PrintLine(1, "<FONT FACE=""" & options(5) & """><SMALL><SMALL>from file " & family & " updated " & subdate & "</SMALL></SMALL></FONT>")
        PrintLine(1, "</BODY></HTML>")

        FileClose(1)
        Label1.Text = "Gedcom format file " & family & " now in memory"
        Cursor.Current = Cursors.Default
        If btnchartclose.Visible Then
            btnchartclose_Click(btnchartclose, New System.EventArgs())
        End If
        Label2.Text = "Saving of html file complete ... please select from the menu or toolbar"
        Exit Sub
' Error 53 (file not found) resumes at the next statement. Error 32755 exits with no message and
' without closing file 1. Any other error closes the file and reports that nothing was saved.
err_cancel:
        If Err.Number = 53 Then
            Resume Next
        End If
        If Err.Number = 32755 Then
            Exit Sub
        End If
        Label2.Text = "Saving Cancelled " & ErrorToString() & " ... please select from the menu or toolbar"
        FileClose(1)
        Cursor.Current = Cursors.Default
        MsgBox("Saving Cancelled ... " & ErrorToString() & " ...  Your chart has NOT been saved to disk", MsgBoxStyle.Exclamation, "Saving was unsuccessful")
    End Sub

    ''' <summary>
    ''' flast = 0 means there are no families to show, so the window is not opened.
    ''' </summary>
    Public Sub mnuscrollfam_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuscrollfam.Click
        On Error Resume Next
        If flast = 0 Then Exit Sub
        form4fill(1)
        form4buttons()
        ' form4clear turns re-ordering off while a new family is made; saved families may use it.
        Form4.cmdreorder.Enabled = True
        Form4.Show()
    End Sub

    ''' <summary>
    ''' Form3exp is hidden before form3fill(1) runs.
    ''' </summary>
    Public Sub mnuscrollindi_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuscrollindi.Click
        On Error Resume Next
        Form3exp.Hide()
        form3fill(1)
    End Sub
    ''' <summary>
    ''' opensetup reads task to decide what to set up, and task is reset straight after so later
    ''' code does not inherit "foreign".
    ''' </summary>
    Public Sub mnusethebrew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnusethebrew.Click
        On Error Resume Next
        task = "foreign"
        opensetup()
        task = ""
    End Sub
    Public Sub mnusetpage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnusetpage.Click
        On Error Resume Next
        task = "page"
        opensetup()
        task = ""
    End Sub
    ''' <summary>
    ''' Fewer than two people exits without a message. Only the first person with a photo path that
    ''' contains a backslash is used. The folder is the text before the last backslash, so
    ''' "C:\pics\a.jpg" gives "C:\pics".
    ''' </summary>
    Public Sub mnusetpic_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnusetpic.Click
        On Error Resume Next
        Dim i As Short
        If ilast < 2 Then Exit Sub
        For n = 1 To ilast
            If photoname(0, n) <> "" Then
                ' The scan stops at position 2, so a backslash in position 1 is never used as the
                ' split point.
                For i = Len(photoname(0, n)) To 2 Step -1
                    If Mid(photoname(0, n), i, 1) = "\" Then
                        oldpath = VB.Left(photoname(0, n), i - 1)
                        Form17.Text1.Text = oldpath
                        Form17.ShowDialog()
                        Exit Sub
                    End If
                Next
            End If
        Next
        ' Reached only when no photo path held a backslash after its first character.
        MsgBox("There are no photographs associated with your file", MsgBoxStyle.Question, "No folder to change")
    End Sub

    ''' <summary>
    ''' Bit 1 of param(n) is the hide-descendants marker. Subtracting 1 only when that bit is set
    ''' clears it and leaves the other bits alone, so a value of 3 becomes 2.
    ''' </summary>
    Public Sub mnusetremhide_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnusetremhide.Click
        On Error Resume Next
        Dim Ansx As Short
        Dim n As Short
        Ansx = MsgBox("Allow descendants of all individuals to be displayed?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Remove all 'hide descendants' markers")
        If Ansx = MsgBoxResult.No Then Exit Sub
        For n = 1 To ilast
            If (param(n) And 1) = 1 Then
                param(n) -= 1
            End If
        Next
        mnustriprefresh_Click(mnustriprefresh, New System.EventArgs())
    End Sub

    ''' <summary>
    ''' Bit 2 of param(n) is the highlight marker, cleared the same way: 3 becomes 1 and 1 is left
    ''' unchanged. A strip refresh follows, as for hide markers.
    ''' </summary>
    Public Sub mnusetremhigh_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnusetremhigh.Click
        On Error Resume Next
        Dim Ansx As Short
        Dim n As Short
        Ansx = MsgBox("Remove highlighting from all individuals currently highlighted?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Remove all 'highlight individual' markers")
        If Ansx = MsgBoxResult.No Then Exit Sub
        For n = 1 To ilast
            If (param(n) And 2) = 2 Then
                param(n) -= 2
            End If
        Next
        mnustriprefresh_Click(mnustriprefresh, New System.EventArgs())
    End Sub

    Public Sub mnusetreset_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnusetreset.Click
        Dim Ansx As Short
        Ansx = MsgBox("Confirm OK to reset all program settings back to default values", MsgBoxStyle.OkCancel + MsgBoxStyle.Question, "Confirm Default Settings")
        ' Cancel leaves all current settings as they are.
        If Ansx = MsgBoxResult.Cancel Then Exit Sub
        initialoptions()
        If tutor = 1 Then
            Form16.Show()
        End If
    End Sub

    Public Sub mnusetsurname_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnusetsurname.Click
        Form6.ShowDialog()
    End Sub
    Public Sub mnusettree_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnusettree.Click
        task = "options"
        opensetup()
        task = ""
    End Sub
    ''' <summary>
    ''' Yes runs the normal save handler. No sets savepafflag to 0, so the changes are treated as
    ''' given up, and on Yes the flag is left to the save handler.
    ''' </summary>
    Private Sub pafsave()
        On Error Resume Next
        Dim Ansx As Short
        Label2.Text = "Last chance to save your changes!!!"
        Ansx = MsgBox("Data has been changed; Save now? ", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.Critical, "SAVE NOW (or lose your changes)!!!")
        If Ansx = MsgBoxResult.Yes Then
            mnuloadsavepaf_Click(mnuloadsavepaf, New System.EventArgs())
        End If
        If Ansx = MsgBoxResult.No Then
            savepafflag = 0
        End If
        Label2.Text = "Please select an item from the menu or toolbar"
    End Sub
    Private Sub Picture2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Picture2.Click
        If tutor = 1 Then
            Form16.Show()
        End If

    End Sub

    ''' <summary>
    ''' Moving the mouse over Picture2 only clears Label3; the button, shift and twip position
    ''' values are computed but not read.
    ''' </summary>
    Private Sub Picture2_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Picture2.MouseMove
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
        Label3.Text = ""
    End Sub
    ''' <summary>
    ''' Builds a reference label in refer(n) for rows 1 to last-2, using gener, ztype and famcode.
    ''' Letters come from a count plus 96, so 1 gives "a" and 2 gives "b". Counters are kept per
    ''' generation, so gener must stay within 0 to 25.
    ''' </summary>
    Private Sub refmaker()
        On Error Resume Next
        Dim n As Short
        Dim Refcntr(25) As Short
        Dim refcntsp(25) As Short
        Dim refskip(25) As String
        Dim refskip3(25) As String
        Dim refskip2(25) As Short
        Label2.Text = "Record references are being updated .... please wait"
        ' Each label starts as 20 spaces, so the RTrim test below can tell whether the scan gave
        ' it a value.
        For n = 1 To last - 2
            refer(n) = Space(20)
            Select Case ztype(n)
                Case "main  "
                    Refcntr(gener(n)) = Refcntr(gener(n)) + 1
                    refskip2(gener(n)) = Refcntr(gener(n))
                    For j = n + 1 To last - 1
                        ' "/" marks that another main row of the same generation and family
                        ' follows. Example: the second main row, when a third comes next, gets
                        ' "b/". The final row, last-1, never counts as a following row.
                        If gener(j) = gener(n) And famcode(n) = famcode(j) And ztype(j) = "main  " And j <> last - 1 Then
                            refer(n) = Chr(Refcntr(gener(n)) + 96) & "/"
                            Exit For

                        ElseIf gener(j) < gener(n) Or famcode(j) <> famcode(n) Then
                            refer(n) = Chr(Refcntr(gener(n)) + 96)
                            Refcntr(gener(n)) = 0
                            Exit For
                        End If
                    Next j
                    ' If the scan ended with no deciding row, the row is treated as the last of
                    ' its group.
                    If RTrim(refer(n)) = "" Then
                        refer(n) = Chr(Refcntr(gener(n)) + 96)
                        Refcntr(gener(n)) = 0
                    End If
                Case "spouse"
                    refcntsp(gener(n)) = refcntsp(gener(n)) + 1
                    For j = n + 1 To last - 1
                        If gener(j) < gener(n) Or gener(n) = gener(j) And ztype(j) = "main  " Or famcode(j) <> famcode(n) Then
                            ' A spouse label is the letter of the latest main row in that
                            ' generation plus the spouse count. Mid(Str(x),2,1) skips the leading
                            ' space Str puts before a positive number, so the first spouse of main
                            ' row "b" gets "b1". Counts of 10 or more keep only the first digit.
                            refer(n) = Chr(refskip2(gener(n)) + 96) & Mid(Str(refcntsp(gener(n))), 2, 1) & refskip(gener(n))
                            refcntsp(gener(n)) = 0
                            refskip(gener(n)) = ""
                            Exit For
                        ElseIf gener(j) = gener(n) And ztype(j) = "spouse" Then
                            ' "*" marks that another spouse of the same generation follows before
                            ' the group ends.
                            refer(n) = Chr(refskip2(gener(n)) + 96) & Mid(Str(refcntsp(gener(n))), 2, 1) & "*" & refskip(gener(n))
                            refskip(gener(n)) = ""
                            Exit For
                        ElseIf gener(j) = gener(n) And ztype(j) = "supp  " Then
                            ' When a supp row comes before the spouse's group ends, "$" is added
                            ' to the spouse label and the supp rows get the spouse label plus "z",
                            ' such as "b1z".
                            refskip(gener(n)) = "$"
                            refskip3(gener(n)) = Chr(refskip2(gener(n)) + 96) & Mid(Str(refcntsp(gener(n))), 2, 1) & "z"
                        End If
                    Next j
                    If RTrim(refer(n)) = "" Then
                        refer(n) = Chr(refskip2(gener(n)) + 96) & Mid(Str(refcntsp(gener(n))), 2, 1)
                        refcntsp(gener(n)) = 0
                    End If
                Case "supp  "
                    refer(n) = refskip3(gener(n))
            End Select
        Next
        ' The row after the last labelled one gets the fixed label "xxx".
        refer(last - 1) = "xxx"
        Label2.Text = "Please select from the menu or toolbar"
    End Sub
    ''' <summary>
    ''' Closes the current screen, sorts the id list if List3 is hidden, then fills List6 in List3
    ''' order with two lines per person: name, id, phone and email, then the address.
    ''' </summary>
    Private Sub screenaddress()
        On Error Resume Next
        Dim zq As String
        Dim n As Short
        Dim j As Short
        Label2.Text = "Data is being processed for display ... please be patient!"
        Cursor.Current = Cursors.WaitCursor
        ' From here, errors jump to err_cancel instead of being skipped.
        On Error GoTo err_cancel
        mnupafclosescreen_Click(mnupafclosescreen, New System.EventArgs())
        If List3.Visible = False Then
            Call idlistsort()
        End If
        Cursor.Current = Cursors.WaitCursor
        Label2.Text = "Data is being processed for display ... please be patient!"
        Picture1.Visible = False
        List2.Visible = False
        List3.Visible = False
        List4.Visible = False
        List6.Items.Clear()
        If options(5) <> "" Then
            List6.Font = VB6.FontChangeName(List6.Font, options(5))
        End If
        Text1.Visible = False
        List6.Visible = True
        For n = 0 To List3.Items.Count - 1
            zq = VB6.GetItemString(List3, n)
            ' The person id is read as a number starting at character 35 of the List3 entry.
            j = Val(Mid(zq, 35))
            ' A person is listed only if name and surname together have more than 3 characters and
            ' address plus phone have more than 3 characters.
            If Len(Trim(forenm(j) & surnm(j))) > 3 And Len(Trim(addr(j) & phon(j))) > 3 Then
                zq = ""

                ' Phone and email are shown only when they have more than 2 characters after
                ' trimming.
                If Len(Trim(phon(j))) > 2 Then
                    zq = Trim(forenm(j)) & " " & Trim(surnm(j)) & " [" & j & "]   Phone " & phon(j)
                Else
                    zq = Trim(forenm(j)) & " " & Trim(surnm(j)) & " [" & j & "]"
                End If
                If Len(Trim(email(j))) > 2 Then
                    zq = zq & "   email " & email(j)
                End If

                List6.Items.Add(zq)
                zq = ""
                zq = "     " & addr(j)
                List6.Items.Add(zq)

            End If
        Next
        Label2.Text = "Address listing complete ... Click on a name or select from menu or toolbar"
        Cursor.Current = Cursors.Default
        mnupafclosescreen.Enabled = True
        btnchartclose.Visible = True
        Button30.Visible = False
        Button31.Visible = False
        Command11.Visible = True
        ' An empty listing gives a message and closes the screen straight away.
        If List6.Items.Count < 1 Then
            MsgBox("Your file does not include any address information!", MsgBoxStyle.Exclamation, "No addresses to display")
            btnchartclose_Click(btnchartclose, New System.EventArgs())
        End If
        Exit Sub
err_cancel:
        ' Error 380 (invalid property value) resumes at the next statement. Any other error stops
        ' the listing, leaving the rows added so far in List6.
        If Err.Number = 380 Then
            Resume Next
        End If
        Label2.Text = "Processing Cancelled " & ErrorToString() & " ... please select from the menu or toolbar"
        Cursor.Current = Cursors.Default
    End Sub

End Class
