Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports System
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing

Partial Module MODULE1B

    ''' <summary>
    ''' Writes an information page for every listed person who passes the name filter, separated by
    ''' horizontal rules. When task is "web" or "web2" it skips the prompt, save dialog and HTML
    ''' header and appends to file number 1 as already open, then returns without writing a footer
    ''' or closing the file. Otherwise it creates, heads, fills, footers and closes its own file.
    ''' </summary>
    Public Sub completehtmlpages()   '**Feb06
        'complete version

        On Error GoTo htmlerror

        Dim filetype As String
        Dim answer As Short
        Dim k As Short
        Dim i As Short

        If task = "web" Or task = "web2" Then GoTo savept

        answer = MsgBox("Save Information Page for All Individuals as an html file (web page)? ", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.Question, "Save All Pages")
        If answer = MsgBoxResult.No Then
            Form1.Label2.Text = "Saving of Names List cancelled ....  Please select from menu or toolbar"
            task = ""
            Exit Sub
        End If

        If tutor = 1 Then Form16.Show()

        filetype = "htm"
        Form1.Label2.Text = "All Information Pages are being processed for saving as an " & filetype & " file on disc"

getname:
        Form1.CMDialog1Save.Filter = ("html files|*.htm")
        ' Assumes family ends in a four-character extension, so "smith.ged" suggests
        ' "smithpages.htm"; a shorter family makes Left fail and control jumps to htmlerror.
        Form1.CMDialog1Save.FileName = VB.Left(family, VB.Len(family) - 4) & "pages." & filetype
        ' The dialog's own overwrite prompt is off because the check below asks instead, with No
        ' as the default button.
        Form1.CMDialog1Save.OverwritePrompt = False
        If Form1.CMDialog1Save.ShowDialog() = Windows.Forms.DialogResult.Cancel Then

            Form1.Label2.Text = "Saving Cancelled ... please select from the menu or toolbar"
            task = ""
            Cursor.Current = Cursors.Default
            Exit Sub
        End If

        ' Any name containing "untitled" in any letter case sends the user back to the dialog
        ' until another name is chosen.
        If InStr(UCase(Form1.CMDialog1Save.FileName), "UNTITLED") > 0 Then
            MsgBox("Please choose a different name for your file", MsgBoxStyle.Exclamation, "'Untitled' file")
            GoTo getname
        End If

        ' A dot anywhere in the full path counts, including one in a folder name, so an extension
        ' is added only when the path has no dot at all.
        If InStr(Form1.CMDialog1Save.FileName, ".") = (0) Then
            Form1.CMDialog1Save.FileName = (Form1.CMDialog1Save.FileName) & ".htm"
        End If

        If My.Computer.FileSystem.FileExists(Form1.CMDialog1Save.FileName) Then
            answer = MsgBox("File already exists, O.K. to overwrite? ", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "Overwrite warning")
            If answer = MsgBoxResult.No Then GoTo getname
        End If

saveit:
        ' Output mode replaces any existing content of the chosen file.
        FileOpen(1, Form1.CMDialog1Save.FileName, OpenMode.Output)
        Cursor.Current = Cursors.WaitCursor      'hourglass 

        title = "Information Pages for file " & family
        PrintLine(1, "<HTML>")
        PrintLine(1, "<HEAD>")
        PrintLine(1, "<TITLE>" & title & "</TITLE>")
        PrintLine(1, "</HEAD>")

savept:   'label to go to when doing partial save

        '  CRITICAL SECTION

        For k = 0 To Form1.List3.Items.Count - 1
            ' Lets the form repaint and respond during long exports.
            System.Windows.Forms.Application.DoEvents()

            Dim myvar As String = VB6.GetItemString(Form1.List3, k)
            ' The person's index is read from character 35 of the list entry onward; Val takes the
            ' leading number, so "  12" there gives 12.
            i = Val(VB.Mid(myvar, 35))

            ' Entries whose trimmed forename and surname total three characters or fewer, or whose
            ' forename is exactly "living", get no page. For example "Jo" plus "Li" totals 4 and
            ' is kept, "A" plus "B" totals 2 and is skipped.
            If VB.Len(Trim(forenm(i))) + VB.Len(Trim(surnm(i))) > 3 And Trim(forenm(i)) <> "living" Then
                ' htmlpage writes the person's page to file number 1, which must already be open.
                htmlpage(i)
                PrintLine(1, "<P>")
                PrintLine(1, "<HR>")
                PrintLine(1, "<P>")
            End If

        Next k

        ' end of critical section

        If task = "web" Or task = "web2" Then Exit Sub

        ' add a bit of information, and close the file

        PrintLine(1)
        PrintLine(1, "File " & Form1.CMDialog1Save.FileName & " from file " & family & " updated " & subdate)
        PrintLine(1, "Saved on " & VB6.Format(Now, "Medium Date") & " using Teltaro v5.02")
        PrintLine(1, "</BODY></HTML>")
        FileClose(1)

        Form1.Label1.Text = "Gedcom format file " & family & " now in memory"
        Form1.Label2.Text = "Saving of file complete ... please select from the menu or toolbar"
        Cursor.Current = Cursors.Default

        Exit Sub

htmlerror:

        ' Error 53 is the runtime's file-not-found error; execution resumes at saveit and the file
        ' is opened again.
        If Err.Number = 53 Then
            Resume saveit
        End If

        Form1.Label2.Text = "Saving Cancelled " & ErrorToString() & " ... please select from the menu or toolbar"
        ' Closes file 1 whatever stage failed, so partial output is left on disk.
        FileClose(1)
        task = "" 'flag
        Cursor.Current = Cursors.Default
        MsgBox("Saving Cancelled ... " & ErrorToString() & " ...  Your informaion pages file has NOT been saved to disk", MsgBoxStyle.Exclamation, "Saving was unsuccessful")
    End Sub

    Public Sub namelink(ByRef i As Short)     '**Feb06

        ' On web output, kept names become links to the anchor "#i" plus the index. Filtered names
        ' and plain output are written as text only.
        If task = "web" Or task = "web2" Or task = "web3" Then
            If VB.Len(Trim(forenm(i))) + VB.Len(Trim(surnm(i))) > 3 And Trim(forenm(i)) <> "living" Then
                Print(1, "<A HREF=")
                Print(1, """")
                ' Str gives a leading space for positive numbers, which Trim removes, so index 12
                ' gives "#i12".
                Print(1, "#i" & Trim(Str(i)))
                ' PrintLine ends the line inside the tag after the closing quote; browsers treat
                ' that line break as whitespace.
                PrintLine(1, """")
                Print(1, ">")
                Print(1, System.Net.WebUtility.HtmlEncode(Trim(forenm(i)) & " " & Trim(surnm(i))))
                Print(1, "</A>")
            Else
                Print(1, System.Net.WebUtility.HtmlEncode(Trim(forenm(i)) & " " & Trim(surnm(i))))
            End If
        Else
            ' Non-web output writes the name without HTML encoding.
            Print(1, Trim(forenm(i)) & " " & Trim(surnm(i)))
        End If

    End Sub

    Public Sub namelink2(ByRef i As Short)     '**Feb06

        ' Index 0 is treated as no person and prints a placeholder instead of reading the name
        ' arrays.
        If i = 0 Then
            Print(1, "name not known")
            Exit Sub
        End If

        If task = "web" Or task = "web2" Or task = "web3" Then
            If VB.Len(Trim(forenm(i))) + VB.Len(Trim(surnm(i))) > 3 And Trim(forenm(i)) <> "living" Then
                Print(1, "<A HREF=")
                Print(1, """")
                Print(1, "#i" & Trim(Str(i)))
                PrintLine(1, """")
                Print(1, ">")
                Print(1, System.Net.WebUtility.HtmlEncode(Trim(forenm(i)) & " " & Trim(surnm(i))))
                Print(1, "</A>")
            Else
                ' Unlike namelink, names that fail the filter are written from foresur rather than
                ' from the trimmed forename and surname.
                Print(1, System.Net.WebUtility.HtmlEncode(foresur(i)))
            End If
        Else
            Print(1, foresur(i))
        End If

    End Sub

    ''' <summary>
    ''' Builds the name text into childname instead of writing to the file. In "web2" it first adds
    ''' an empty anchor named "d" plus the index, then a link when the name passes the same filter
    ''' as namelink.
    ''' </summary>
    Public Sub namelink3(ByRef i As Short)   '**Feb06

        If task = "web2" Then

            childname = "<A NAME = " & """" & "d" & Trim(Str(i)) & """" & "><!-- --></A>"
            If VB.Len(Trim(forenm(i))) + VB.Len(Trim(surnm(i))) > 3 And Trim(forenm(i)) <> "living" Then

                childname = (childname & "<A HREF=" & """" & "#i" & Trim(Str(i)) & """" & ">" & System.Net.WebUtility.HtmlEncode(Trim(forenm(i)) & " " & Trim(surnm(i))) & "</A>")
            Else
                childname = childname & System.Net.WebUtility.HtmlEncode(Trim(forenm(i)) & " " & Trim(surnm(i)))
            End If
        Else

            childname = (Trim(forenm(i)) & " " & Trim(surnm(i)))
        End If

        ' Both childname and spousename end up holding the same text, so a caller can read either
        ' one.
        spousename = childname

    End Sub

    Public Sub welcome()     '**May07

        ' Any error in the rest of this routine is skipped and the next statement runs, so a
        ' failed write does not stop the page.
        On Error Resume Next

        ' Drops the last four characters of family to suggest the site name, matching the
        ' extension assumption in completehtmlpages.
        Form5.Text5.Text = Mid(family, 1, Len(family) - 4)
        Form5.Text1.Text = subname
        Form5.Text4.Text = subemail

        ' pop up a window to ask for personal details

        Cursor.Current = Cursors.Default
        ' The dialog is modal; whatever the user leaves in its boxes is read back below. The
        ' cursor is normal while it is open and the wait cursor is shown again afterwards.
        Form5.ShowDialog()
        Cursor.Current = Cursors.WaitCursor

        ' build the welcome page

        PrintLine(1, "<A NAME=""welcome""><!-- --></A>")
        ' options(5) supplies the font face for the heading and for the text that follows.
        PrintLine(1, "<FONT FACE=""" & options(5) & """><BIG><BIG><I><B>" & "Welcome to the " & Form5.Text5.Text & " Genealogy Web Site" & "</B></I></BIG></BIG></FONT>")
        PrintLine(1, "<FONT FACE=""" & options(5) & """>")

        PrintLine(1, "<P>")

        ' The author line and the contact line are written only when their boxes are not blank
        ' after trimming.
        If Trim(Form5.Text1.Text) <> "" Then
            Print(1, "The site has been prepared by " & Form5.Text1.Text & " and was last updated on " & VB6.Format(Now, "medium date"))
            PrintLine(1, "<P>")
        End If

        If Trim(Form5.Text4.Text) <> "" Then
            Print(1, "If you would like to make contact, please email ")
            PrintLine(1, "<A HREF= " & """" & "mailto:" & Form5.Text4.Text & """" & ";")
            Print(1, ">" & Form5.Text4.Text & "</A>")
            PrintLine(1, "<P>")
        End If


        Print(1, "This site starts with an index of surnames which appear in the file (it also shows the number of persons with each surname).   Clicking on a surname takes you to the first person with that surname in the list of names of all persons in the file. ")
        ' The navigation text differs by task. "web" sends a name click straight to the
        ' information page, and every other task describes the descendants-chart route. Only
        ' "web2" adds the "find on tree" sentence.
        If task = "web" Then
            PrintLine(1, "Clicking on a name displays that person's 'Information Page' - showing all the information known about that person, including spouses, children, siblings, parents and grandparents. ")
        Else
            PrintLine(1, "Clicking on a name takes you to that person's position in a family tree (descendants chart);  from there you can scroll up and down the tree to see how the family fits together, or click on a name to be taken to that person's Information Page. ")

        End If
        PrintLine(1, "Clicking on any name on an information page takes you to their information page. ")
        If task = "web2" Then
            PrintLine(1, "Clicking on 'find on tree' in the heading of an information page takes you to that person on a family tree (descendants chart)- from where you can click on a name to view another person's Individual Page. ")
        End If

        PrintLine(1, "<P>")
        PrintLine(1, "This web site was produced using Teltaro Software - for more information, please visit <A HREF=""http://www.pedigree-charts.example"">www.pedigree-charts.example</A>")
        PrintLine(1, "<P>")
        PrintLine(1, "<HR>")

    End Sub
End Module
