' Handles a group of toolbar buttons on the main form. Mouse-over handlers put a one-line hint
' into Label3, and click handlers either pass the work to menu handlers and helpers or save the
' current chart or list to disk. The two save handlers share one pattern: pick a default name and
' folder, show CMDialog1Save, then write the file. They jump back to the dialog through a label
' whenever the user turns down the program folder, an 'Untitled' name or an overwrite. Both report
' progress and outcome in Label1 and Label2 and route runtime errors through On Error labels,
' where file-not-found errors resume straight at the write step.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class Form1
	Inherits System.Windows.Forms.Form
	Private Sub cmdunknown_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmdunknown.MouseMove
		' Dividing by &H100000 turns the MouseButtons flags into small button codes: Left
		' (&H100000) gives 1, Right (&H200000) gives 2 and Middle (&H400000) gives 4. The modifier
		' keys are scaled the same way on the next line (Shift 1, Control 2, Alt 4), and the
		' pointer position is converted from pixels to twips.
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim Control1 As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
		Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
		Label3.Text = "Click if the name of the first family member's spouse/partner is not known"
	End Sub
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        ' Calls the menu handler directly so that the button and the menu item behave alike,
        ' passing a fresh EventArgs because there is no real menu event.
        mnupafclosescreen_Click(mnupafclosescreen, New System.EventArgs())
    End Sub
    Private Sub Command1_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Control1 As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
        Label3.Text = "Hide chart/tree/list and show background list of individuals"
    End Sub

    Private Sub Command10_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command10.Click
        Dim r As Short
        Dim texty As String
        Dim file2save As String
        Dim bitmap1 As System.Drawing.Bitmap

        'records and saves a bitmap of the chart
        On Error GoTo hereload2


        If tutor = 1 Then
            Form16.Show()
        End If
        Command10.Visible = False
        Command10.Visible = True

        ' The chart's subject, ascendp, becomes idsel, which supplies both the default file name
        ' and the caption drawn onto the saved image.
        idsel = ascendp
        texty = Label2.Text
        Label2.Text = "Chart is being processed for saving as bitmap file on disc"
subsaver:

        CMDialog1Save.Filter = "Bitmap files|*.bmp" 'choosing a directory
        ' Any error while checking or replacing filedir jumps to hereload3, which resumes at
        ' nextload3, so the dialog still opens with whatever filedir already holds.
        On Error GoTo hereload3

        If filedir = My.Application.Info.DirectoryPath Then 'filedir may not originally be set
            filedir = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        End If
nextload3:
        On Error GoTo hereload2 'capture any errors
        CMDialog1Save.InitialDirectory = filedir
        ' Default name is forename, surname and 'ancest', each part trimmed, e.g. 'John ' and
        ' 'Smith' give JohnSmithancest.bmp.
        file2save = Trim(forenm(idsel)) & Trim(surnm(idsel)) & "ancest"
        If Len(file2save) > 3 Then
            CMDialog1Save.FileName = file2save & ".bmp"
        Else
            ' Uses the loaded family file name with its last three characters replaced by 'bmp',
            ' e.g. smith.ged becomes smith.bmp.
            CMDialog1Save.FileName = VB.Left(family, Len(family) - 3) & "bmp"
        End If
        CMDialog1Save.InitialDirectory = filedir
        ' The dialog's own overwrite prompt is switched off because the existence check further
        ' down asks the user instead.
        CMDialog1Save.OverwritePrompt = False
        If CMDialog1Save.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            Label2.Text = "Saving Cancelled ... please select from the menu or toolbar"
        Else
            ' r starts at 1 so that, when no warning box is shown, it equals neither Cancel (2)
            ' nor No (7) in the checks below.
            r = 1
            ' The current directory is compared with the program folder, initdir; choosing Cancel
            ' in the warning returns 2 and sends the user back to the dialog.
            If CurDir() = initdir Then
                r = MsgBox("Your are choosing to save your file in the same folder as the Teltaro program.   You are strongly advised NOT to do this, as you may lose your data if you update the program at a future date.   You are recommended to save your file in the '(My) Documents' folder (or a sub-folder inside that folder) - by clicking on 'Cancel' and choosing a different location (for example, by clicking on the '(My) Documents' icon when the 'save as' dialog box re-appears.   If you wish, nevertheless, to save your file in the program folder, click on OK", MsgBoxStyle.Question + MsgBoxStyle.OKCancel + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Critical, "File Save Location Advice")
            End If
            If r = 2 Then
                GoTo subsaver
            End If
            ' The test runs on the whole upper-cased path, so 'untitled' appearing in a folder
            ' name also sends the user back.
            If InStr(UCase(CMDialog1Save.FileName), "UNTITLED") > 0 Then
                MsgBox("Please choose a different name for your file", MsgBoxStyle.Exclamation, "'Untitled' file")
                GoTo subsaver
            End If
            ' Only a path with no dot anywhere gets .bmp appended; a dot in any folder name leaves
            ' the name as typed.
            If InStr(CMDialog1Save.FileName, ".") = 0 Then
                CMDialog1Save.FileName = CMDialog1Save.FileName & ".bmp"
            End If
            If My.Computer.FileSystem.FileExists(CMDialog1Save.FileName) Then
                r = MsgBox("File already exists, O.K. to overwrite? ", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question, "Overwrite warning")
            End If
            ' r now holds Yes (6) or No (7) if the file existed, otherwise still 1, so only an
            ' explicit No reopens the dialog.
            If r = MsgBoxResult.No Then
                GoTo subsaver
            End If
nextsave2:
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            ' Title and footer labels are shown only for the capture so that they appear in the
            ' image, and are hidden again after the save.
            labeltop.Text = "Ancestry chart for ... " & RTrim(forenm(idsel)) & " " & RTrim(surnm(idsel))
            labelbottom.Text = "Saved on " & VB6.Format(Now, "Medium Date") & " using Teltaro v5.02"
            labeltop.Visible = True
            labelbottom.Visible = True
            ' The bitmap takes the panel's size, and each child's Bounds are relative to the
            ' panel, so every child is drawn at its on-screen position within the image.
            bitmap1 = New Bitmap(Picture1.Width, Picture1.Height)
            Picture1.DrawToBitmap(bitmap1, New Rectangle(0, 0, Picture1.Width, Picture1.Height))
            ' Mono draws the panel without the names and lines on it, so each is drawn over it,
            ' backmost first.
            For r = Picture1.Controls.Count - 1 To 0 Step -1
                If Picture1.Controls(r).Visible Then Picture1.Controls(r).DrawToBitmap(bitmap1, Picture1.Controls(r).Bounds)
            Next r
            bitmap1.Save(CMDialog1Save.FileName, Imaging.ImageFormat.Bmp) 'save a bitmap
            labeltop.Visible = False
            labelbottom.Visible = False
            Label1.Text = "Gedcom format file " & family & " now in memory"
            Label2.Text = "Saving of bitmap file complete ... please select from the menu or toolbar"
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
        Exit Sub

hereload2:
        ' Error 53 (file not found) resumes at nextsave2, going straight to drawing and saving
        ' without repeating the name checks; any other error ends the save and reports that
        ' nothing was written.
        If Err.Number = 53 Then
            Resume nextsave2
        End If
        Label2.Text = "Saving Cancelled " & ErrorToString() & " ... please select from the menu or toolbar"
        FileClose(1)
        System.Windows.Forms.Cursor.Current = Cursors.Default
        MsgBox("Saving Cancelled ... " & ErrorToString() & " ...  Your chart has NOT been saved to disk", MsgBoxStyle.Exclamation, "Saving was unsuccessful")
        Exit Sub

hereload3:
        Resume nextload3
    End Sub

    Private Sub Command10_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Command10.MouseMove
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Control1 As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
        Label3.Text = "Save displayed chart as a bitmap file (.bmp) on disk"
    End Sub

    Private Sub Command11_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command11.Click
        Dim r As Short
        Dim texty, file2save As String

        On Error GoTo hereload
        If tutor = 1 Then
            Form16.Show()
        End If
        Command11.Visible = False
        Command11.Visible = True
        'records and saves a list of individuals into a text file
        texty = Label2.Text
        Label2.Text = "List is being processed for saving as text file on disc"

subsave:
        CMDialog1Save.Filter = "Text files|*.txt" 'choosing a directory
        ' Whether List5 is visible decides both the default name and which list is written later:
        ' List5 as 'relatives', otherwise List6 as 'address'.
        If List5.Visible Then
            file2save = "relatives"
        Else
            file2save = "address"
        End If
        ' The default name is reset on every pass through subsave, so a rejected name is replaced
        ' when the dialog reopens.
        CMDialog1Save.FileName = file2save & ".txt"
        ' As in the chart save, an error around the filedir check resumes at nextload3 and the
        ' dialog still opens.
        On Error GoTo hereload3

        If filedir = My.Application.Info.DirectoryPath Then 'filedir may not originally be set
            filedir = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        End If
nextload3:
        On Error GoTo hereload 'capture any errors
        CMDialog1Save.InitialDirectory = filedir
        CMDialog1Save.OverwritePrompt = False
        If CMDialog1Save.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            Label2.Text = "Saving Cancelled ... please select from the menu or toolbar"
        Else
            r = 1
            If CurDir() = initdir Then
                r = MsgBox("Your are choosing to save your file in the same folder as the Teltaro program.   You are strongly advised NOT to do this, as you may lose your data if you update the program at a future date.   You are recommended to save your file in the '(My) Documents' folder (or a sub-folder inside that folder) - by clicking on 'Cancel' and choosing a different location (for example, by clicking on the '(My) Documents' icon when the 'save as' dialog box re-appears.   If you wish, nevertheless, to save your file in the program folder, click on OK", MsgBoxStyle.Question + MsgBoxStyle.OKCancel + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Critical, "File Save Location Advice")
            End If
            If r = 2 Then
                GoTo subsave
            End If
            If InStr(UCase(CMDialog1Save.FileName), "UNTITLED") > 0 Then
                MsgBox("Please choose a different name for your file", MsgBoxStyle.Exclamation, "'Untitled' file")
                GoTo subsave
            End If

            If InStr(CMDialog1Save.FileName, ".") = 0 Then
                CMDialog1Save.FileName = CMDialog1Save.FileName & ".txt"
            End If

            If My.Computer.FileSystem.FileExists(CMDialog1Save.FileName) Then
                r = MsgBox("File already exists, O.K. to overwrite? ", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question, "Overwrite warning")
            End If
            ' Same rule as the chart save: r is 6 or 7 only if the file existed, so only an
            ' explicit No returns to the dialog.
            If r = MsgBoxResult.No Then
                GoTo subsave
            End If

nextsave:
            ' OpenMode.Output creates or truncates the file, so an accepted overwrite replaces the
            ' old contents; file number 1 is also the one the error handler closes.
            FileOpen(1, CMDialog1Save.FileName, OpenMode.Output)
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            If List5.Visible Then
                For n = 0 To List5.Items.Count - 1
                    PrintLine(1, VB6.GetItemString(List5, n))
                Next n
            Else
                ' Only the address listing gets a header line; each list item becomes one output
                ' line, in list order.
                PrintLine(1, "Address listing for file " & family)
                For n = 0 To List6.Items.Count - 1
                    PrintLine(1, VB6.GetItemString(List6, n))
                Next n
            End If
            ' Footer: a blank line, then the source family file with its subdate, then the saved
            ' path and today's date.
            PrintLine(1)
            PrintLine(1, "List produced from File " & family & " updated " & subdate)
            PrintLine(1, "This text file, " & CMDialog1Save.FileName & ", saved on " & VB6.Format(Now, "Medium Date") & " using Teltaro v5.02")
            FileClose(1)
            Label1.Text = "Gedcom format file " & family & " now in memory"
            Label2.Text = "Saving of text file complete ... please select from the menu or toolbar"
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If

        Exit Sub

hereload:
        ' Error 53 resumes at nextsave, reopening the file without the dialog checks; other errors
        ' close file 1 and report in Label2 and a message box that nothing was saved.
        If Err.Number = 53 Then
            Resume nextsave
        End If
        Label2.Text = "Saving Cancelled " & ErrorToString() & " ... please select from the menu or toolbar"
        FileClose(1)
        System.Windows.Forms.Cursor.Current = Cursors.Default
        MsgBox("Saving Cancelled ... " & ErrorToString() & " ...  Your list has NOT been saved to disk", MsgBoxStyle.Exclamation, "Saving was unsuccessful")
        Exit Sub


hereload3:
        Resume nextload3
    End Sub

    Private Sub Command11_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Command11.MouseMove
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Control1 As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
        Label3.Text = "Save list as a text file (.txt) on disk"
    End Sub
    Private Sub Command12_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Control1 As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
        Label3.Text = "Print list on selected printer"
    End Sub
	Private Sub command13_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command13.Click
        ' Runs the refresh menu handler first, then hides this button.
        mnustriprefresh_Click(mnustriprefresh, New System.EventArgs())
		Command13.Visible = False
	End Sub
	Private Sub Command14_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command14.Click
        ' All the work is done by list4update; the button adds nothing of its own.
        list4update()
	End Sub
End Class
