' Writes the descendants chart held in Grid3 to a text file the user picks: a heading naming the
' selected person, every grid cell on one tab-separated line, then a footer naming the source file
' and save date. A default name is filled in and the save dialog is shown again whenever the user
' rejects the program folder, picks an 'Untitled' name or declines to overwrite. Errors jump to
' the handler at the end, which reports the failure, closes file number 1 and restores the cursor.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class Form1
	Inherits System.Windows.Forms.Form

    Private Sub command9_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command9.Click

        'make a text file containing data in the table
        'this file is an exact copy of the descendants chart, including blank rows for couples

        Dim a, b As Short
        Dim txtstr1, txtstr2 As String
        Dim flag As Short

        On Error GoTo 70
        If tutor = 1 Then Form16.Show()
        Command9.Visible = False
        Command9.Visible = True

        txtstr1 = Label2.Text
        Label2.Text = "Chart is being processed for saving as text file on disc"

10:     CMDialog1Save.Filter = "Text files|*.txt"    'to eliminate all other file types
30:     Dim savefile As String = Trim(forenm(idsel)) & " " & Trim(surnm(idsel))
        ' The default name is the selected person's trimmed names, e.g. 'John' and 'Smith' give
        ' 'John Smith.txt'. With both names blank the result is a single space, so the family file
        ' name is used with its last three characters replaced, e.g. 'tree.ged' becomes
        ' 'tree.TXT'.
        If Len(savefile) > 3 Then
            CMDialog1Save.FileName = savefile & ".txt"
        Else
            CMDialog1Save.FileName = Microsoft.VisualBasic.Left(family, Len(family) - 3) & "TXT"
        End If

40:     On Error GoTo 110
        ' A separate handler covers this check and resumes at the next step, so a failure here
        ' skips the check instead of cancelling the save. If the starting folder is the program's
        ' own folder, the Documents folder is used instead.
        If filedir = My.Application.Info.DirectoryPath Then filedir = My.Computer.FileSystem.SpecialDirectories.MyDocuments
50:     On Error GoTo 70
        CMDialog1Save.InitialDirectory = filedir
        ' The dialog's own overwrite prompt is off because the code asks its own Yes/No question
        ' after its other checks.
        CMDialog1Save.OverwritePrompt = False
        ' Check to see if the user hit the Cancel button.
        If CMDialog1Save.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            Label2.Text = "Saving Cancelled ... please select from the menu or toolbar"
            Exit Sub
        End If

60:     flag = 1

        'Do not save file under "My Computer" (i.e. C:\) or in Prog Files (default name directory)
        If CurDir() = initdir Then
            flag = MsgBox("Your are choosing to save your file in the same folder as the Teltaro program.   " & _
                "You are strongly advised NOT to do this, as you may lose your data if you update the program at a" & _
                " future date.   You are recommended to save your file in the '(My) Documents' folder (or a sub-folder inside that" & _
                " folder) - by clicking on 'Cancel' and choosing a different location (for example, by clicking on the '(My) " & _
                "Documents' icon when the 'save as' dialog box re-appears.   If you wish, nevertheless, to save your file in " & _
                "the program folder, click on OK", _
                MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2, _
                "File Save Location Advice")
        End If

        ' flag starts at 1 and becomes 2 only when Cancel is clicked in the folder warning. That
        ' sends the user back to the save dialog, as every rejection below does.
        If flag = 2 Then GoTo 10
        'Do not save file as "Untitled.FTW"
        If InStr(UCase(CMDialog1Save.FileName), "UNTITLED") > 0 Then
            MsgBox("Please choose a different name for your file", MsgBoxStyle.Exclamation, _
                   "'Untitled' file")
            GoTo 10
        End If
        ' A dot anywhere in the full path counts, so a folder name containing a dot stops '.txt'
        ' from being added. If the file already exists, a No answer also returns to the dialog.
        If InStr(CMDialog1Save.FileName, ".") = 0 Then CMDialog1Save.FileName = CMDialog1Save.FileName & ".txt"
61:     If My.Computer.FileSystem.FileExists(CMDialog1Save.FileName) Then
62:         flag = MsgBox("File already exists, O.K. to overwrite? ", MsgBoxStyle.Question + _
                   MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, _
                   "Overwrite warning")
        End If
63:     If flag = vbNo Then GoTo 10
86:     FileOpen(1, CMDialog1Save.FileName, OpenMode.Output)
        ' All cells of the tree, from row 0 and column 0, are joined with tabs into one line.
        Cursor.Current = (Windows.Forms.Cursors.WaitCursor)
90:     PrintLine(1, "Descendants chart for ... " & RTrim(forenm(idsel)) & " " & RTrim(surnm(idsel)))
92:     txtstr1 = ""
94:     For a = 0 To Grid3.RowCount - 1
96:         For b = 0 To Grid3.ColumnCount - 1
101:            txtstr1 = txtstr1 & Grid3(b, a).Value & Chr(9)
103:        Next b
106:    Next a
        txtstr2 = ""
108:    PrintLine(1, txtstr1)   'inserting the line above WRITES A LINE OF DATA ACROSS THE PAGE
114:    PrintLine(1)
        ' A blank line separates the single grid line from this two-line footer.
        PrintLine(1, "Chart produced from File " & family & " updated " & subdate)
        PrintLine(1, "This text file, " & CMDialog1Save.FileName & ", saved on " & VB6.Format(Now, "Medium Date") & " using Teltaro v5.02")
        FileClose(1)

        Label1.Text = "Gedcom format file " & family & " now in memory"
        Label2.Text = "Saving of text file complete ... please select from the menu or toolbar"

20:     Cursor.Current = (Windows.Forms.Cursors.Default)
        ' Leaving here keeps the successful path from falling into the error handler below.
        Exit Sub

70:     If Err.Number = 53 Then Resume 86
        ' Error 53 resumes at the FileOpen step. Any other error abandons the save: file number 1
        ' is closed, the cursor is reset and the reason is shown both on the label and in a
        ' message box.
        Label2.Text = "Saving Cancelled " & ErrorToString() & " ... please select from the menu or toolbar"
        FileClose(1)
        Cursor.Current = (Windows.Forms.Cursors.Default)
        MsgBox("Saving Cancelled ... " & ErrorToString() & " ...  Your chart has NOT been saved to disk", _
                   MsgBoxStyle.Exclamation, _
                   "Saving was unsuccessful")
        Exit Sub

110:    Resume 50
    End Sub
End Class
