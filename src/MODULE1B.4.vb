Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Partial Module MODULE1B

    ''' <summary>
    ''' Writes the people list to disk: a tab-aligned text file when listtype is 0, or an HTML page
    ''' when it is 1. A task of "web" or "web2" also adds the welcome section and the full linked
    ''' pages.
    ''' </summary>
    Sub savenames(ByRef listtype As Short)
        'Saves names file - straight or together with descendancy charts and information if these have been loaded and created

        Dim cnt As Short 'a count of the number of surnames are in the index

        On Error GoTo err1

        Dim a1 As String, rcd As Short, ans2 As Short, ans1 As Short

        'Establishing the name of the file to be saved and the extension to be used
        If task = "web" Then
            ans1 = MsgBox("Save entire file as a web file (.htm) consisting of surname index linked to name index linked to information pages? ", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.Question, "Save as Linked Web File")
        ElseIf task = "web2" Then
            ans1 = MsgBox("Save entire file as a web file (.htm) consisting of surname index linked to name index linked to descendants charts linked to information pages? ", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.Question, "Save as Linked Web File")
        ElseIf listtype = 0 Then
            ans1 = MsgBox("Save List of Names as a Text File (.txt)? ", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.Question, "List Saving")
        Else
            ans1 = MsgBox("Save Surname List and Index of Names as a Web Page (html file)? ", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.Question, "List Saving")
        End If

        ' 7 is the No button, which cancels the save before any file is touched.
        If ans1 = 7 Then
            Form1.Label2.Text = "Saving of Names List cancelled ....  Please select from menu or toolbar"
            task = ""
            Exit Sub
        End If

        If tutor = 1 Then
            Form16.Show()
        End If

        If task = "web" Or task = "web2" Then
            a1$ = "htm"
            Form1.Label2.Text = "Complete file is being processed for saving as an html file on disc"
        Else
            If listtype = 0 Then
                a1 = "txt"
            Else
                a1 = "htm"
            End If
            Form1.Label2.Text = "Names List is being processed for saving as a " & a1$ & " file on disc"
        End If

        'Establishing whether file to be saved completely or filtered
saveit:
        If task = "web" Then
            Form1.CMDialog1Save.Filter = "html files|*.htm"
            ' Drops the last four characters of family (its extension), so "smith.ged" becomes
            ' "smithwebsite.htm". If family is shorter than four characters, Left raises an error
            ' and the save is cancelled through err1.
            Form1.CMDialog1Save.FileName = Microsoft.VisualBasic.Left(family, Len(family) - 4) & "website." & a1$
        ElseIf task = "web2" Then
            Form1.CMDialog1Save.Filter = "html files|*.htm"
            Form1.CMDialog1Save.FileName = Microsoft.VisualBasic.Left(family, Len(family) - 4) & "website2." & a1$
        Else
            If listtype = 1 Then
                Form1.CMDialog1Save.Filter = "html files|*.htm"
            Else
                Form1.CMDialog1Save.Filter = "text files|*.txt"
            End If
            Form1.CMDialog1Save.FileName = Microsoft.VisualBasic.Left(family, Len(family) - 4) & "names." & a1$
        End If

        ' With the dialog's own prompt turned off, the FileExists check further down is the only
        ' overwrite warning.
        Form1.CMDialog1Save.OverwritePrompt = False 'to overcome better XP dialogs

        If filedir = "" Then filedir = CurDir()

        'To overcome problems of certain settings (eg office 2000) - which sets current directory to program folder rather than documents folder
        On Error GoTo err2
        ' If the Documents folder cannot be looked up, err2 resumes at dobox and filedir stays
        ' unchanged.
        If filedir = My.Application.Info.DirectoryPath Then filedir = My.Computer.FileSystem.SpecialDirectories.MyDocuments

        'Carrying out the dialog box and seeing if a 'cancel' arises
dobox:
        On Error GoTo err1

        Form1.CMDialog1Save.InitialDirectory = filedir
        Form1.CMDialog1Save.OverwritePrompt = False    'to overcome worse XP dialogs
        If Form1.CMDialog1Save.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then
            Form1.Label2.Text = "Saving Cancelled ... please select from the menu or toolbar"
            task = ""
            Cursor.Current = Cursors.Default
            Exit Sub
        End If

        'Checking that file not being saved in the same folder as the TeltaRo program

        ans1 = 1
        If CurDir() = initdir Then 'Saving in program directory - BAD!
            ans1 = MsgBox("You are choosing to save your file in the same folder as the Teltaro program.   You are strongly advised NOT to do this, as you may lose your data if you update the program at a future date.   You are recommended to save your file in the '(My) Documents' folder (or a sub-folder inside that folder) - by clicking on 'Cancel' and choosing a different location (for example, by clicking on the '(My) Documents' icon) when the 'save as' dialog box re-appears.   If you wish, nevertheless, to save your file in the program folder, click on OK", MsgBoxStyle.OkCancel + MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "File Save Location Advice")
        End If

        ' 2 is Cancel, which shows the save dialog again.
        If ans1 = 2 Then
            GoTo saveit
        End If

        ' Checking that 'Untitled' is not the title of the file to be saved
        If InStr(UCase(Form1.CMDialog1Save.FileName), "UNTITLED") > 0 Then
            MsgBox("Please choose a different name for your file", MsgBoxStyle.Exclamation, "'Untitled' file")
            GoTo saveit
        End If

        ' Checking that a '.' is present in the file name and if not adding '.htm'
        If InStr(Form1.CMDialog1Save.FileName, ".") = 0 Then
            Form1.CMDialog1Save.FileName = Form1.CMDialog1Save.FileName & ".htm"
        End If

        ' Checking if the file already exists and, if so, whether it is OK to overwrite it or not
        If My.Computer.FileSystem.FileExists(Form1.CMDialog1Save.FileName) Then
            ans1 = MsgBox("File already exists, O.K. to overwrite? ", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "Overwrite warning")
        End If
        ' ans1 may still hold 1 or the OK result from the location warning, so only an explicit No
        ' goes back to the dialog.
        If ans1 = 7 Then
            GoTo saveit
        End If

        'If an accepable file name is present, then carry on and save the file
saveitnow:
        FileOpen(1, Form1.CMDialog1Save.FileName, OpenMode.Output)
        Cursor.Current = Cursors.WaitCursor

        ' Inside this procedure this local string hides the module-level id array. It holds the
        ' last surname written.
        Dim id As String, itemtext As String
        Dim index As Short, colwidth As Short, datewidth As Short
        ' TAB columns for the text list: id at 1, name at 10, born at 46 (10+36) and died at 61
        ' (46+15).
        index = 10 : colwidth = 36 : 'Positions for data on screen
        datewidth = 15 'Space to allow between columns

        'Creating headings for the file
        title = "Individuals included in file " + family
        If listtype = 1 Then
            PrintLine(1, "<HTML>")
            PrintLine(1, "<HEAD>")
            PrintLine(1, "<TITLE>" & title & "</TITLE>")
            PrintLine(1, "</HEAD>")
            PrintLine(1, "<BODY BGCOLOR=#ffffcc>")

            If task = "web" Or task = "web2" Then
                welcome()
            End If

            PrintLine(1, "<P>")
            ' topsurname, topname and the per-surname anchors are the targets of the in-page links
            ' written below.
            PrintLine(1, "<A NAME=" & Chr(34) & "topsurname" & Chr(34) & "><!-- --></A>")
            PrintLine(1, "<FONT FACE=""" & options(5) & """><BIG><BIG><I><B>" & "Index of Surnames included in this file" & "</B></I></BIG></BIG></FONT>")

            PrintLine(1, "<FONT FACE=""" & options(5) & """>")


            PrintLine(1, "<P>")
            Print(1, "<A HREF=" & Chr(34) & "#topname" & Chr(34) & ">go to top of individual names list</A>")
            PrintLine(1, "<P>")

            ' Each item is compared with the next one, so a surname is printed at the last row of
            ' its run. This relies on List3 being in surname order; the last row is compared with
            ' an empty one.
            cnt = 1
            For rcd = 0 To Form1.List3.Items.Count - 1
                ' Surnames of one character or less after trimming are left out of the index, but
                ' their rows still add to cnt.
                If Len(Trim(surnm(Val(Mid(VB6.GetItemString(Form1.List3, rcd), 36))))) > 1 Then 'If surname blank, don't bother
                    If surnm(Val(Mid(VB6.GetItemString(Form1.List3, rcd), 36))) <> surnm((Val(Mid(If(rcd + 1 < Form1.List3.Items.Count, VB6.GetItemString(Form1.List3, rcd + 1), ""), 36)))) Then 'only print non-repeating surnames
                        If listtype = 1 Then
                            Print(1, "<A HREF=" & Chr(34) & "#" & Trim(surnm(Val(Mid(VB6.GetItemString(Form1.List3, rcd), 36)))))
                            PrintLine(1, Chr(34))
                            Print(1, ">")

                            Print(1, Trim(surnm(Val(Mid(VB6.GetItemString(Form1.List3, rcd), 36)))))
                            ' The count printed is the number of rows stepped over since the
                            ' previous surname was printed.
                            PrintLine(1, "</A>  (" & cnt & "), ")
                        Else
                            Print(1, Trim(surnm(Val(Mid(VB6.GetItemString(Form1.List3, rcd), 36)))) & "(" & cnt & "), ")
                        End If
                        cnt = 0
                    End If
                End If
                cnt = cnt + 1
            Next rcd
            PrintLine(1, "<P>")
            PrintLine(1, "<A HREF=" & Chr(34) & "#topsurname" & Chr(34) & ">return to top of surname index</A>")
            If task = "web" Or task = "web2" Then
                PrintLine(1, "&nbsp; &nbsp; <A HREF=" & Chr(34) & "#welcome" & Chr(34) & ">return to Welcome</A>")
            End If

            PrintLine(1, "<P>")
            PrintLine(1, "<HR>")
            PrintLine(1, "<P>")
            PrintLine(1, "<A NAME=" & Chr(34) & "topname" & Chr(34) & "><!-- --></A>")
            PrintLine(1, "<FONT FACE=""" & options(5) & """><BIG><BIG><I><B>" & "Index of Individuals included in this file" & "</B></I></BIG></BIG></FONT>")
            PrintLine(1, "<FONT FACE=""" & options(5) & """>")

            PrintLine(1, "<P>")
            PrintLine(1, "<A HREF=" & Chr(34) & "#topsurname" & Chr(34) & ">return to top of surname index</A>")
            If task = "web" Or task = "web2" Then
                PrintLine(1, "&nbsp; &nbsp; <A HREF=" & Chr(34) & "#welcome" & Chr(34) & ">return to Welcome</A>")
            End If
            PrintLine(1, "<P>")
        Else
            PrintLine(1, title)
            PrintLine(1)
            PrintLine(1, "id no.", TAB(index), "Name", TAB(index + colwidth), "Born", TAB(index + colwidth + datewidth), "Died")
            PrintLine(1)
        End If

        'Creating the actual information to be saved

        id$ = ""
        ' DoEvents keeps the form responsive while long lists are written.
        For ans2 = 0 To Form1.List3.Items.Count - 1 'for each id
            System.Windows.Forms.Application.DoEvents()
            On Error GoTo err1
            itemtext = VB6.GetItemString(Form1.List3, ans2)
            ' Val reads the record number from the text starting at column 35 of the list item and
            ' stops at the first non-numeric character.
            rcd = CShort(Val(Mid$(itemtext, 35)))

            ' Rows whose trimmed forename and surname total three characters or fewer are skipped
            ' entirely.
            If Len(Trim(forenm(rcd))) + Len(Trim(surnm(rcd))) > 3 Then 'If both firstname and surname blank then bypass
                If listtype = 1 Then
                    'Getting details on surname and name to mark onto page
                    PrintLine(1, "<BR>")
                    ' Only one anchor is written per run of equal surnames. Its name matches the
                    ' #surname links in the surname index.
                    If Trim(surnm(rcd)) <> id$ Then 'For repeated surnames only one 'top of a surname' place is marked
                        Print(1, "<A Name = " & Chr(34))
                        Print(1, Trim(surnm(rcd)))
                        PrintLine(1, Chr(34))
                        PrintLine(1, "><!-- --></A>")
                    End If

                    'Getting info on where individual page stored
                    If task = "web" Then
                        ' A forename of exactly "living" is written as plain text with no link.
                        If Len(Trim(forenm(rcd))) + Len(Trim(surnm(rcd))) > 3 And Trim(forenm(rcd)) <> "living" Then
                            Print(1, "<A HREF=")
                            Print(1, Chr(34))
                            ' Str$ puts a leading space before positive numbers, hence the Trim:
                            ' record 42 gives "#i42".
                            Print(1, "#i" & Trim(Str$(rcd)))
                            PrintLine(1, Chr(34))
                            Print(1, ">")
                            Print(1, Trim(forenm(rcd)) & " " & Trim(surnm(rcd)))
                            Print(1, "</A>")
                        Else
                            Print(1, Trim(forenm(rcd)) & " " & Trim(surnm(rcd)))
                        End If
                    ElseIf task = "web2" Then
                        Print(1, "<A HREF=")
                        Print(1, Chr(34))
                        Print(1, "#d" & Trim(Str$(rcd)))
                        PrintLine(1, Chr(34))
                        Print(1, ">")
                        Print(1, Trim(forenm(rcd)) & " " & Trim(surnm(rcd)))
                        Print(1, "</A>")
                    Else
                        Print(1, Trim(forenm(rcd)) & " " & Trim(surnm(rcd)))
                    End If
                Else
                    Print(1, rcd, TAB(index), Trim(forenm(rcd)) & " " & Trim(surnm(rcd)), TAB(index + colwidth))
                End If
                id$ = Trim(surnm(rcd))
                ' A leading Chr(0) marks an unset date. It is cleared in the shared array itself,
                ' so the change outlasts this save.
                If Left(birthd(rcd), 1) = Chr(0) Then birthd(rcd) = ""
                If Left(deathd(rcd), 1) = Chr(0) Then deathd(rcd) = ""
                If listtype = 1 Then
                    ' Gives, for example, "&nbsp; &nbsp; 1900-1970", or just "-" when both dates
                    ' are empty.
                    Print(1, "&nbsp; &nbsp; " & Trim(birthd(rcd)) & "-" & Trim(deathd(rcd)))
                Else
                    PrintLine(1, Trim(birthd(rcd)), TAB(index + colwidth + datewidth), Trim(deathd(rcd)))
                End If
            End If
        Next ans2

        If listtype = 1 Then
            PrintLine(1, "<P>")
            PrintLine(1, "<P>")
            Print(1, "<A HREF=" & Chr(34) & "#topsurname" & Chr(34) & ">return to top of surname index</A> &nbsp; &nbsp; <A HREF=" & Chr(34) & "#topname" & Chr(34) & ">return to top of names list</A>")
            If task = "web" Or task = "web2" Then
                PrintLine(1, "&nbsp; &nbsp; <A HREF=" & Chr(34) & "#welcome" & Chr(34) & ">return to Welcome</A>")
            End If
            PrintLine(1, "<P>")
            PrintLine(1, "<HR>")
            PrintLine(1, "<P>")
        End If

        If task = "web" Or task = "web2" Then
            completehtmlpages()
        End If

        If task = "web2" Then
            Exit Sub
        End If
        PrintLine(1)
        PrintLine(1, "File " & Form1.CMDialog1Save.FileName & " from file " & family & " updated " & subdate)
        PrintLine(1, "Saved on " & VB6.Format(Now, "Medium Date") & " using Teltaro v5.02")
        If listtype = 1 Then
            PrintLine(1, "</FONT>")
            PrintLine(1, "</BODY></HTML>")
        End If
        FileClose(1)

        Form1.Label1.Text = "Gedcom format file " & family & " now in memory"
        Form1.Label2.Text = "Saving of file complete ... please select from the menu or toolbar"

        Cursor.Current = Cursors.Default
        Exit Sub

        'Error handlers for process

err1:
        ' Error 53 (file not found) resumes at the file open instead of cancelling the save.
        If Err.Number = 53 Then
            Resume saveitnow
        End If

        task = ""
        Form1.Label2.Text = "Saving Cancelled " & ErrorToString() & " ... please select from the menu or toolbar"
        FileClose(1)
        Cursor.Current = Cursors.Default

        MsgBox("Saving Cancelled ... " & ErrorToString() & " ...  Your names list file has NOT been saved to disk", MsgBoxStyle.Exclamation, "Saving was unsuccessful")

        Exit Sub

err2:
        ' Only reached from the Documents folder lookup; the dialog is shown with the current
        ' filedir.
        Resume dobox


    End Sub

End Module
