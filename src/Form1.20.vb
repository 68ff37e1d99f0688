' Writes the family data held in memory to a GEDCOM file, and writes a parameter file with the
' same base name and an "ftr" extension. The mode in ms selects the behaviour: -2 saves in place
' with no dialog, -1 renumbers people and families consecutively, -30 masks the people flagged in
' validid, 31 and 32 export only the flagged people and families, and any other value is a plain
' save-as. The path runs from choosing the target file, through an optional renumbering pass and a
' temporary file holding the header, submitter, people, families and trailer, to the parameter
' file, a backup copy of any existing file and a final copy of the temporary file over the target.
' Date checks along the way can rewrite the stored birth, death and marriage dates, move them into
' notes, and set a stored gender, so saving also changes the data in memory.
Imports System.IO
Imports Microsoft.VisualBasic.Compatibility

Partial Friend Class Form1
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' The mode in ms drives nearly every branch. It is reset to 0 after a successful save in the
    ''' export modes and in -1 and -2, and after any error handled by SaveErr16.
    ''' </summary>
    Public Sub mnuloadsavepaf_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuloadsavepaf.Click
        Dim noteline As Short
        Dim znote, bakfile, htabname As String
        Dim shortdate, firstname As String
        Dim addspacenow, c, i, nextid, nextifam As Short
        Dim cmax, fcmax As Short
        Dim newpafnumber(), nexti() As Short
        Dim z, y, zz As Short
        Dim deathprompt As String
        Dim proceed As Short
        Dim zzz As Short
        Dim gedate As String = ""

        bakfile = ""
        ' Only indexes 1 to ilast and 1 to flast are used, so slot 0 of each map stays unused.
        ReDim newpafnumber(ilast)
        ReDim nexti(flast)
        ' validid is grown with Preserve so that modes 31, 32 and -30 can index every person up to
        ' ilast. Errors are ignored only while this is done and while any pending edit is
        ' cancelled.
        On Error Resume Next
        ReDim Preserve validid(ilast)
        ' A visible cancel button shows that an edit is in progress, and that edit is cancelled
        ' through its own handler before any data is read.
        If cmdcancel.Visible = True Or cmdcancelfam.Visible = True Then
            cmdcancel_Click(cmdcancel, New System.EventArgs())
        End If
        ' From here, runtime errors go to SaveErr16. It resumes at SaveWarn4A for error 53 and
        ' otherwise closes file 1, reports the error and gives up.
        On Error GoTo SaveErr16
        returntext = ""
        If tutor = 1 Then Form16.Show()
        Label2.Text = "Data is being processed for saving to file on disc"
        If ms = -1 Then
            Label2.Text = "Data is being processed for saving - renumbering to minimise file size"
        End If
' Control returns to this label whenever the location warning is cancelled, an overwrite is
' declined or an "untitled" name is chosen, and the dialog is then shown again.
startsavepaf:
        If filedir = "" Then filedir = CurDir()
        If ms = -2 Then

        Else
            ' If checking the program folder fails, SaveErr4 resumes at setdialog, so filedir is
            ' used unchanged.
            On Error GoTo SaveErr4
            ' A save-as dialog never opens in the program's own folder, because it is redirected
            ' to the user's Documents folder.
            If filedir = My.Application.Info.DirectoryPath Then
                filedir = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            End If
        End If
setdialog:
        On Error GoTo SaveErr16
        CMDialog1Save.InitialDirectory = filedir

        CMDialog1Save.Filter = "Gedcom files|*.ged"
        ' The default name replaces the last three characters of family, so "smith.ged" stays
        ' "smith.ged". Modes -30 and -1 cut four characters (the dot as well) and give
        ' "smithliving.ged" and "smithcompact.ged".
        CMDialog1Save.FileName = Microsoft.VisualBasic.Left(family, Len(family) - 3) & "ged"
        If ms = -30 Then
            CMDialog1Save.FileName = Microsoft.VisualBasic.Left(family, Len(family) - 4) & "living.ged"
        End If
        If ms = -1 Then
            CMDialog1Save.FileName = Microsoft.VisualBasic.Left(family, Len(family) - 4) & "compact.ged"
        End If
        If ms = 31 Or ms = 32 Then
            CMDialog1Save.FileName = "untitled.ged"
        End If

        ' The dialog's own overwrite prompt is turned off because the code below asks the question
        ' itself and makes a backup.
        CMDialog1Save.OverwritePrompt = False
        If ms <> -2 Then
            If CMDialog1Save.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then
                Label2.Text = "Saving Cancelled ... please select from the menu or toolbar"
                Exit Sub
            End If
            ' Mono's dialog gives "/" between folders, and the code below splits the name on "\".
            CMDialog1Save.FileName = Replace(CMDialog1Save.FileName, "/", "\")
            proceed = 1
            ' proceed starts at 1. The warning returns 1 for OK, which carries on, and 2 for
            ' Cancel, which goes back to the dialog.
            If CurDir() = initdir Then
                proceed = MsgBox("You are choosing to save your file in the same folder as the Teltaro program.   You are strongly advised NOT to do this, as you may lose your data if you update the program at a future date.   You are recommended to save your file in the '(My) Documents' folder (or a sub-folder inside that folder) - by clicking on 'Cancel' and choosing a different location (for example, by clicking on the '(My) Documents' icon) when the 'save as' dialog box re-appears.   If you wish, nevertheless, to save your file in the program folder, click on OK",
                    MsgBoxStyle.Exclamation + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.OkCancel, "File Save Location Advice")
            End If
            If proceed = 2 Then
                GoTo startsavepaf
            End If
        Else
            ' Mode -2 saves to the current family path without any dialog, and backs up the file
            ' that is there.
            CMDialog1Save.FileName = filedir & "\" & family
        End If
        ' A name containing "untitled" in any letter case is refused. This includes the
        ' "untitled.ged" default that modes 31 and 32 offer, so an export always needs a real
        ' name.
        If InStr(UCase(CMDialog1Save.FileName), "UNTITLED") > 0 Then
            MsgBox("Please choose a different name for your file", MsgBoxStyle.Exclamation, "'untitled' file")
            GoTo startsavepaf
        End If
        ' The extension is added only when the name has no dot at all, so "C:\data\smith" becomes
        ' "C:\data\smith.ged".
        If InStr(CMDialog1Save.FileName, ".") = 0 Then CMDialog1Save.FileName = CMDialog1Save.FileName + ".ged"

        If ms <> -2 Then
            ' MsgBox returns 6 for Yes and 7 for No. No goes back to the dialog, while Yes marks
            ' the old file for backup below.
            If My.Computer.FileSystem.FileExists(CMDialog1Save.FileName) Then
                proceed = MsgBox("File already exists, OK to overwrite? (existing file will be converted to a back-up 'bkg' file)", MsgBoxStyle.DefaultButton2 + MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Overwrite Warning")
            End If

            If proceed = 7 Then
                GoTo startsavepaf
            End If
        Else
            ' In mode -2 an existing file counts as confirmed without asking, so it is still
            ' backed up.
            If My.Computer.FileSystem.FileExists(CMDialog1Save.FileName) Then proceed = 6
        End If

        addspacenow = 0
        ' The backup name replaces the last three characters with "bkg", so "smith.ged" becomes
        ' "smith.bkg". The copy itself is made only after the new data is fully written.
        If proceed = 6 Then
            addspacenow = 1 : bakfile = Microsoft.VisualBasic.Left(CMDialog1Save.FileName, Len(CMDialog1Save.FileName) - 3) + "bkg"
        End If
        ' Scans back to the last "\" and keeps the folder part, so "C:\a\smith.ged" gives "C:\a".
        ' When there is no separator, filedir keeps its earlier value.
        For i = Len(CMDialog1Save.FileName) To 2 Step -1
            If Mid(CMDialog1Save.FileName, i, 1) = "\" Then
                filedir = Mid(CMDialog1Save.FileName, 1, i - 1)
                Exit For
            End If
        Next i
        If filedir = "" Then filedir = CurDir()
        ' Making this folder current puts the relative temporary file "famtged.tmp" next to the
        ' target file.
        Directory.SetCurrentDirectory(filedir)
SaveWarn4A:
        ' Compact mode renumbers people and families consecutively. People without sex M or F get
        ' 0 and are skipped, as are their places in families; for example, sexes M, blank, F map
        ' to 1, 0, 2. Families with no husband, wife or first child get 0.
        If ms = -1 Then
            ' Both counters start at 1, so the new numbers have no gaps. For example, families
            ' whose slots read (5,6,7), (0,0,0), (8,0,0) get 1, 0, 2.
            nextid = 1
            nextifam = 1
            For n = 1 To ilast
                If zsex(n) = "M" Or zsex(n) = "F" Then
                    newpafnumber(n) = nextid
                    nextid = nextid + 1
                Else
                    newpafnumber(n) = 0
                End If
            Next n
            For n = 1 To flast
                ' Slots 1, 2 and 3 of f hold the husband, wife and first child, as the HUSB, WIFE
                ' and CHIL records below show. A family with all three empty is dropped from the
                ' output.
                If f(1, n) = 0 And f(2, n) = 0 And f(3, n) = 0 Then
                    nexti(n) = 0
                Else
                    nexti(n) = nextifam
                    nextifam = nextifam + 1
                End If
            Next n
        End If

        ' Everything is written to the temporary file first. The target is replaced only by the
        ' copy near the end, so an error before then leaves any existing file as it was.
        FileOpen(1, "famtged.tmp", OpenMode.Output)
        Cursor.Current = Cursors.WaitCursor
        Cursor.Current = System.Windows.Forms.Cursors.Default

        ' The submitter details are loaded into Form7, where the user may edit them except in mode
        ' -2. The values are read back after the header is written and kept for the next save.
        Form7.Text1.Text = subname
        Form7.Text2.Text = subaddr
        Form7.Text3.Text = subphon
        Form7.Text4.Text = subemail

        If ms <> -2 Then Form7.ShowDialog()

        Cursor.Current = Cursors.WaitCursor
        ' The header records come first in the fixed order the file needs, and the submitter
        ' record that they point to as @SUBM@ follows them.
        PrintLine(1, "0 HEAD")
        PrintLine(1, "1 SOUR FAM")
        PrintLine(1, "2 VERS 5.01")
        PrintLine(1, "2 NAME TELTARO")
        PrintLine(1, "3 ADDR AB1 2CD UK")
        PrintLine(1, "1 DEST PAF")
        ' The same medium-format date is also kept in subdate.
        PrintLine(1, "1 DATE " & VB6.Format(Now, "medium date"))
        subdate = VB6.Format(Now, "medium date")
        PrintLine(1, "1 CHAR IBMPC")
        PrintLine(1, "1 SUBM @SUBM@")
        ' The FILE line names the current family file with its extension changed to "GED". Exports
        ' name the chosen file instead.
        If ms <> 31 And ms <> 32 Then
            PrintLine(1, "1 FILE " & Microsoft.VisualBasic.Left(family, Len(family) - 3) & "GED")
        Else
            PrintLine(1, "1 FILE " & Microsoft.VisualBasic.Left(CMDialog1Save.FileName, Len(CMDialog1Save.FileName) - 3) & "GED")
        End If

        PrintLine(1, "1 GEDC")
        PrintLine(1, "2 VERS 5.5")
        PrintLine(1, "0 @SUBM@ SUBM")
        PrintLine(1, "1 NAME " & Form7.Text1.Text)
        PrintLine(1, "1 ADDR " & Form7.Text2.Text)
        PrintLine(1, "2 PHON " & Form7.Text3.Text)
        PrintLine(1, "2 EMAI " & Form7.Text4.Text)
        subname = Form7.Text1.Text : subaddr = Form7.Text2.Text : subphon = Form7.Text3.Text : subemail = Form7.Text4.Text

        ' Mode 31 walks idcounter positions and maps each one through reversid to a stored person.
        ' The output id zzz is therefore consecutive in selection order, while other modes use the
        ' stored number directly.
        If ms = 31 Then
            cmax = idcounter
        Else
            cmax = ilast
        End If
        For zzz = 1 To cmax
            If ms = 31 Then
                n = reversid(zzz)
            Else
                n = zzz
            End If
            ' Modes 31 and 32 write only people whose validid is 1.
            If ms <> 31 And ms <> 32 Then
            ElseIf (ms = 31 Or ms = 32) And validid(n) <> 1 Then
                GoTo Savepaf5
            End If
            If ms = -1 Then
                If newpafnumber(n) = 0 Then GoTo Savepaf5
            End If
            ' A person without M or F is skipped when they have no name. Otherwise the user is
            ' asked for the gender, and the answer is stored in zsex, so it persists after the
            ' save.
            If zsex(n) <> "M" And zsex(n) <> "F" Then
                If Len(Trim(forenm(n)) + Trim(surnm(n))) = 0 Then GoTo Savepaf5
                If Len(Trim(forenm(n)) + Trim(surnm(n))) > 0 And Asc(Trim(forenm(n)) + Trim(surnm(n))) <> 0 Then
                    proceed = MsgBox("Gender is missing for individual " + CStr(n) + " " + Trim(forenm(n)) + " " + Trim(surnm(n)) + " - if male click 'Yes'; if female click 'No'", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Gender Missing")
                    If proceed = MsgBoxResult.Yes Then zsex(n) = "M" Else zsex(n) = "F"
                Else
                    GoTo Savepaf5
                End If
            End If
            ' When options(74) is 1, the surname is written in upper case, so "John" and "Smith"
            ' give "John /SMITH/".
            If options(74) = 1 Then
                znam = RTrim(forenm(n)) & " /" & UCase(RTrim(surnm(n))) & "/"
            Else
                znam = RTrim(forenm(n)) & " /" & RTrim(surnm(n)) & "/"
            End If
            ' In mode -30, people with validid 1 get the forename "living", for example
            ' "living/Smith/", and lose their other details.
            If ms = -30 And validid(n) = 1 Then znam = "living/" & RTrim(surnm(n)) & "/"
            ' " //" is what a blank forename and surname produce. Such a person is omitted only
            ' when they also have no spouse family and no parent family.
            If znam = " //" And zsp(n) = 0 And famc(n) = 0 Then
                GoTo Savepaf5
            End If
            ' The output id is the loop position zzz, which equals the stored number except in
            ' mode 31. Mode -1 writes the compact number instead.
            If ms <> -1 Then
                PrintLine(1, "0 @I" & Mid(Str(zzz), 2) & "@ INDI")
            End If
            If ms = -1 Then PrintLine(1, "0 @I" & Mid(Str(newpafnumber(zzz)), 2) & "@ INDI")
            PrintLine(1, "1 NAME " + RTrim(znam))
            ' Masked people in mode -30 also lose their alias and NAMR lines.
            If ms = -30 And validid(n) = 1 Then
            Else
                If Len(alias1(n)) > 0 Then
                    PrintLine(1, "1 ALIA " + Trim(alias1(n)))
                End If
                If Len(hname(n)) > 0 Then
                    PrintLine(1, "1 NAMR " + Trim(hname(n)))
                End If
            End If
            PrintLine(1, "1 SEX " + zsex(n))
            ' Masked people skip straight past occupation, contact details, photos, events and
            ' notes to their family links.
            If ms = -30 And validid(n) = 1 Then GoTo Savepaf4A
            If Len(occu(n)) > 0 Then
                PrintLine(1, "1 OCCU " + RTrim(occu(n)))
            End If
            If Len(addr(n)) > 0 Then
                PrintLine(1, "1 ADDR " + RTrim(addr(n)))
            End If
            If Len(phon(n)) > 0 Then
                PrintLine(1, "2 PHON " + RTrim(phon(n)))
            End If
            If Len(email(n)) > 0 Then
                PrintLine(1, "2 EMAI " + RTrim(email(n)))
            End If
            ' Each person has three photo slots, 0 to 2, and each filled slot becomes its own OBJE
            ' record.
            For z = 0 To 2
                If Len(photoname(z, n)) > 0 Then
                    PrintLine(1, "1 OBJE")
                    If photocap(z, n) <> "" Then PrintLine(1, "2 TITL " + Trim(photocap(z, n)))
                    PrintLine(1, "2 FILE " + Trim(photoname(z, n)))
                End If
            Next z
            shortdate = RTrim(birthd(n))
            ' A leading Chr(0) marks an unset field, so it is treated as empty.
            If Len(shortdate) > 0 And Microsoft.VisualBasic.Left(shortdate, 1) = Chr(0) Then shortdate = ""
checkbirth2b:
            If Len(Trim(shortdate)) > 0 Then
                ' checkdates sets gedate either to the GEDCOM form of the date or to "Not
                ' recognised".
                checkdates(Trim(shortdate), gedate) 'will return date only if it can interpret it and converts it to gedcom format - gedate can have value of 'Not recognised'
                If gedate = "Not recognised" Then
                    ' returntext is cleared once at the start of the save and keeps the last
                    ' choice made in Form11. After "acceptall", every later unrecognised date is
                    ' written as it stands, and after "transferall", every later one is moved into
                    ' the notes, with no further prompts.
                    If returntext = "acceptall" Then
                        GoTo okbirth2b
                    ElseIf returntext = "transferall" Then
                        ' A moved date is appended to notes1 after " b ", so "spring 1850" adds "
                        ' b spring 1850" and later appears in the NOTE record.
                        notes1(n) = notes1(n) & " b " & Trim(shortdate)
                        shortdate = ""
                        birthd(n) = ""
                        GoTo okbirth2b
                    End If
                    Cursor.Current = Cursors.Default
                    Form11.Label1.Text = "Birth date " & vbCrLf & vbLf & Trim(shortdate) & vbCrLf & vbLf & " for " + znam + " not recognisable!!"
                    Form11.Text1.Text = Trim(shortdate)
                    Form11.ShowDialog()
                    ' "retry" rechecks the edited text. "transfer" and "transferall" move it into
                    ' the notes and blank the date. Any other choice keeps the edited text as the
                    ' date, recognised or not.
                    If returntext = "retry" Then
                        shortdate = Form11.Text1.Text
                        GoTo checkbirth2b
                    End If
                    If returntext = "transfer" Or returntext = "transferall" Then
                        notes1(n) = notes1(n) & " b " & Trim(Form11.Text1.Text)
                        shortdate = ""
                        birthd(n) = ""
                    Else
                        shortdate = Trim(Form11.Text1.Text)
                        birthd(n) = shortdate
                    End If
okbirth2b:
                Else
                    ' A recognised date is stored back in its converted form, so saving normalises
                    ' the stored birth date.
                    shortdate = gedate
                    birthd(n) = shortdate
                End If
            End If

            ' The death date goes through the same check as the birth date. Moved text is prefixed
            ' " d ".
            deathprompt = RTrim(deathd(n))
            If Len(deathprompt) > 0 And Microsoft.VisualBasic.Left(deathprompt, 1) = Chr(0) Then deathprompt = ""
checkdeath2c:
            If Len(Trim(deathprompt)) > 0 Then
                checkdates(Trim(deathprompt), gedate) 'will return date only if it can interpret it and converts it to gedcom format - gedate can have value of 'Not recognised'
                If gedate = "Not recognised" Then
                    If returntext = "acceptall" Then
                        GoTo okdeath2c
                    ElseIf returntext = "transferall" Then
                        notes1(n) = notes1(n) & " d " & Trim(deathprompt)
                        deathprompt = ""
                        deathd(n) = ""
                        GoTo okdeath2c
                    End If
                    Cursor.Current = Cursors.Default
                    Form11.Label1.Text = "Death date " & vbCrLf & vbLf & Trim(deathprompt) & vbCrLf & vbLf & " for " + znam + " not recognisable!!"
                    Form11.Text1.Text = Trim(deathprompt)
                    Form11.ShowDialog()
                    If returntext = "retry" Then
                        deathprompt = Form11.Text1.Text
                        GoTo checkdeath2c
                    End If
                    If returntext = "transfer" Or returntext = "transferall" Then
                        notes1(n) = notes1(n) & " d " & Trim(Form11.Text1.Text)
                        deathprompt = ""
                        deathd(n) = ""
                    Else
                        deathprompt = Trim(Form11.Text1.Text)
                        deathd(n) = deathprompt
                    End If
okdeath2c:
                Else
                    deathprompt = gedate
                    deathd(n) = deathprompt
                End If
            End If

            ' A BIRT record is written when there is a date or a place. The source is written only
            ' inside such a record.
            If shortdate <> "" Or Len(fbplac(n)) > 0 Then
                PrintLine(1, "1 BIRT")
                If shortdate <> "" Then PrintLine(1, "2 DATE " + shortdate)
                If Len(fbplac(n)) > 0 Then
                    PrintLine(1, "2 PLAC " + RTrim(fbplac(n)))
                End If
                If Len(fbsour(n)) > 0 Then
                    PrintLine(1, "2 SOUR " + Trim(fbsour(n)))
                End If
            End If
            ' A DEAT record follows the same rule, with the death place and source.
            If deathprompt <> "" Or Len(fdplac(n)) > 0 Then
                PrintLine(1, "1 DEAT")
                If deathprompt <> "" Then PrintLine(1, "2 DATE " + deathprompt)
                If Len(fdplac(n)) > 0 Then
                    PrintLine(1, "2 PLAC " + RTrim(fdplac(n)))
                End If
                If Len(fdsour(n)) > 0 Then
                    PrintLine(1, "2 SOUR " + Trim(fdsour(n)))
                End If
            End If
            If Len(fburp(n)) > 0 Then
                PrintLine(1, "1 BURI ")
                PrintLine(1, "2 PLAC " + RTrim(fburp(n)))
            End If
            znote = ""
            ' notes1 and notes2 are joined with "//" between them. The "//" is still added when
            ' notes2 is empty.
            If Len(notes1(n)) > 0 Then znote = Trim(notes1(n)) & "//"
            If Len(notes2(n)) > 0 Then znote = znote & Trim(notes2(n))
            If Len(znote) > 0 Then
                ' The note is written one character at a time, and noteline tracks the column,
                ' starting at 8 after "1 NOTE ".
                Print(1, "1 NOTE ")
                noteline = 8
                ' Text beyond 32000 characters is dropped.
                If Len(znote) > 32000 Then
                    znote = Mid(znote, 1, 32000)
                End If
                ' A CR starts a new "2 CONT" line. Past column 79, the next non-space character
                ' ends the line and the text carries on in a "2 CONC" line, so a line is never
                ' split just before a space.
                For c = 1 To Len(znote)
                    If Mid(znote, c, 1) = Chr(13) Then
                        PrintLine(1) : Print(1, "2 CONT ") : noteline = 8

                    ElseIf noteline > 79 And Mid(znote, c, 1) <> " " Then
                        PrintLine(1, Mid(znote, c, 1)) : Print(1, "2 CONC ") : noteline = 8

                    Else
                        Print(1, Mid(znote, c, 1)) : noteline = noteline + 1
                    End If
                Next c : PrintLine(1)
            End If

Savepaf4A:
            ' Each nonzero spouse-family slot from 1 to zsp(n) gives a FAMS link. The stored
            ' number is used normally and in mode 32, nexti in mode -1 and newfam in mode 31.
            ' Modes 31 and 32 link only families whose validfam is 1.
            If zsp(n) > 0 Then
                For z = 1 To zsp(n)
                    If fams(z, n) <> 0 Then
                        If ms <> 31 And ms <> 32 Then
                            If ms <> -1 Then
                                PrintLine(1, "1 FAMS @F" & Mid(Str(fams(z, n)), 2) & "@")
                                Continue For
                            End If
                        End If
                        If ms <> 31 And ms <> 32 Then
                            If ms = -1 Then
                                PrintLine(1, "1 FAMS @F" & Mid(Str(nexti(fams(z, n))), 2) & "@")
                                Continue For
                            End If
                        End If
                        If ms = 31 And validfam(fams(z, n)) = 1 Then
                            PrintLine(1, "1 FAMS @F" & Mid(Str(newfam(fams(z, n))), 2) & "@")
                        End If
                        If ms = 32 And validfam(fams(z, n)) = 1 Then
                            PrintLine(1, "1 FAMS @F" & Mid(Str(fams(z, n)), 2) & "@")
                        End If
                    End If
                Next z
            End If
            ' The birth-family link follows the same numbering per mode. The GoTo skips the later
            ' alternatives once one has been written.
            If famc(n) <> 0 Then
                If ms <> 31 And ms <> 32 Then
                    If ms <> -1 Then
                        PrintLine(1, "1 FAMC @F" & Mid(Str(famc(n)), 2) & "@")
                        GoTo Savepaf4
                    End If
                End If
                If ms <> 31 And ms <> 32 Then
                    If ms = -1 Then
                        PrintLine(1, "1 FAMC @F" & Mid(Str(nexti(famc(n))), 2) & "@")
                        GoTo Savepaf4
                    End If
                End If
                If ms = 32 And newid(n) <> 1 And validfam(famc(n)) > 0 Then
                    PrintLine(1, "1 FAMC @F" & Mid(Str(famc(n)), 2) & "@")
                End If
                If ms = 31 And zzz <> 1 And validfam(famc(n)) > 0 Then
                    PrintLine(1, "1 FAMC @F" & Mid(Str(newfam(famc(n))), 2) & "@")
                End If
            End If
Savepaf4:
            ' An adoptive family is written as a FAMC link marked "PEDI Adopted", plus an ADOP
            ' event that points to the same family. The numbering per mode is the same as above.
            If fama(n) <> 0 Then
                If ms <> 31 And ms <> 32 Then
                    If ms <> -1 Then
                        PrintLine(1, "1 FAMC @F" & Mid(Str(fama(n)), 2) & "@")
                        PrintLine(1, "2 PEDI Adopted")
                        PrintLine(1, "1 ADOP Yes")
                        PrintLine(1, "2 FAMC @F" & Mid(Str(fama(n)), 2) & "@")
                        GoTo Savepaf5
                    End If
                End If
                If ms <> 31 And ms <> 32 Then
                    If ms = -1 Then
                        PrintLine(1, "1 FAMC @F" & Mid(Str(nexti(fama(n))), 2) & "@")
                        PrintLine(1, "2 PEDI Adopted")
                        PrintLine(1, "1 ADOP Yes")
                        PrintLine(1, "2 FAMC @F" & Mid(Str(nexti(fama(n))), 2) & "@")
                        GoTo Savepaf5
                    End If
                End If
                If ms = 32 And newid(n) <> 1 And validfam(fama(n)) > 0 Then
                    PrintLine(1, "1 FAMC @F" & Mid(Str(fama(n)), 2) & "@")
                    PrintLine(1, "2 PEDI Adopted")
                    PrintLine(1, "1 ADOP Yes")
                    PrintLine(1, "2 FAMC @F" & Mid(Str(fama(n)), 2) & "@")
                End If
                If ms = 31 And zzz <> 1 And validfam(fama(n)) > 0 Then
                    PrintLine(1, "1 FAMC @F" & Mid(Str(newfam(fama(n))), 2) & "@")
                    PrintLine(1, "2 PEDI Adopted")
                    PrintLine(1, "1 ADOP Yes")
                    PrintLine(1, "2 FAMC @F" & Mid(Str(newfam(fama(n))), 2) & "@")
                End If
            End If
Savepaf5:
        Next zzz

        ' The family loop mirrors the person loop. Mode 31 walks famcounter positions through
        ' reversfam, and the loop position zz becomes the output id.
        If ms = 31 Then
            fcmax = famcounter
        Else
            fcmax = flast
        End If
        For zz = 1 To fcmax
            If ms = 31 Then
                y = reversfam(zz)
            Else
                y = zz
            End If
            If ms <> 31 And ms <> 32 Then
            ElseIf (ms = 31 Or ms = 32) And validfam(y) <> 1 Then
                GoTo Savepaf6
            End If
            ' This skips the same families that the renumbering pass gave 0.
            If f(1, y) = 0 And f(2, y) = 0 And f(3, y) = 0 Then
                GoTo Savepaf6
            End If
            If ms <> -1 Then
                PrintLine(1, "0 @F" & Mid(Str(zz), 2) & "@ FAM")
            End If
            If ms = -1 Then
                PrintLine(1, "0 @F" & Mid(Str(nexti(zz)), 2) & "@ FAM")
            End If
            If f(1, y) <> 0 Then
                If ms <> 31 Then
                    If ms <> -1 Then
                        PrintLine(1, "1 HUSB @I" & Mid(Str(f(1, y)), 2) & "@")
                    End If
                End If
                If ms <> 31 Then
                    ' In mode -1, members whose compact number is 0 (no M or F) are left out of
                    ' the family record.
                    If ms = -1 And newpafnumber(f(1, y)) > 0 Then
                        PrintLine(1, "1 HUSB @I" & Mid(Str(newpafnumber(f(1, y))), 2) & "@")
                    End If
                End If
                If ms = 31 Then
                    PrintLine(1, "1 HUSB @I" & Mid(Str(newid(f(1, y))), 2) & "@")
                End If
            End If
            If f(2, y) <> 0 Then
                If ms <> 31 Then
                    If ms <> -1 Then
                        PrintLine(1, "1 WIFE @I" & Mid(Str(f(2, y)), 2) & "@")
                    End If
                End If
                If ms <> 31 Then
                    If ms = -1 And newpafnumber(f(2, y)) > 0 Then
                        PrintLine(1, "1 WIFE @I" & Mid(Str(newpafnumber(f(2, y))), 2) & "@")
                    End If
                End If
                If ms = 31 Then
                    PrintLine(1, "1 WIFE @I" & Mid(Str(newid(f(2, y))), 2) & "@")
                End If
            End If
            ' Children occupy slots 3 to 22 of f, up to 20 per family, and empty slots are
            ' skipped.
            For z = 1 To 20
                If f(z + 2, y) <> 0 Then
                    If ms <> 31 Then
                        If ms <> -1 Then
                            PrintLine(1, "1 CHIL @I" & Mid(Str(f(z + 2, y)), 2) & "@")
                        End If
                    End If
                    If ms <> 31 Then
                        If ms = -1 And newpafnumber(f(z + 2, y)) > 0 Then
                            PrintLine(1, "1 CHIL @I" & Mid(Str(newpafnumber(f(z + 2, y))), 2) & "@")
                        End If
                    End If
                    If ms = 31 Then
                        PrintLine(1, "1 CHIL @I" & Mid(Str(newid(f(z + 2, y))), 2) & "@")
                    End If
                End If
            Next z

            ' In mode -30, a family with a masked spouse keeps its member links but loses its
            ' marriage details, notes and divorce details.
            If ms = -30 And (validid(f(1, y)) = 1 Or validid(f(2, y)) = 1) Then
                GoTo Savepaf6
            End If
            firstname = RTrim(fmarrd(y))
            If Microsoft.VisualBasic.Left(firstname, 1) = Chr(0) Then firstname = ""
            ' f(0, y) = 1 marks a marriage. "MARR Y" asserts the event when there is no date,
            ' place or source to go under it.
            If f(0, y) = 1 Then
                If Len(firstname) + Len(fmplac(y)) + Len(fmsour(y)) > 0 Then
                    PrintLine(1, "1 MARR") 'added from v1.81 since must output marr if any data exists (except notes)
                Else
                    PrintLine(1, "1 MARR Y")
                End If
            End If
checkdate3c:
            ' The marriage date goes through the same check as the other dates. Moved text goes
            ' into fmnotes, prefixed " m ".
            If Len(Trim(firstname)) > 0 Then
                checkdates(Trim(firstname), gedate) 'will return date only if it can interpret it and converts it to gedcom format - gedate can have value of 'Not recognised'
                If gedate = "Not recognised" Then
                    If returntext = "acceptall" Then
                        GoTo okdate3c
                    ElseIf returntext = "transferall" Then
                        fmnotes(y) = fmnotes(y) & " m " & Trim(firstname)
                        firstname = ""
                        fmarrd(y) = ""
                        GoTo okdate3c
                    End If
                    Cursor.Current = Cursors.Default
                    Form11.Label1.Text = "Marriage date " & vbCrLf & vbLf & Trim(firstname) & vbCrLf & vbLf & " not recognisable!!"
                    Form11.Text1.Text = Trim(firstname)
                    Form11.ShowDialog()
                    If returntext = "retry" Then
                        firstname = Form11.Text1.Text
                        GoTo checkdate3c
                    End If
                    If returntext = "transfer" Or returntext = "transferall" Then
                        fmnotes(y) = fmnotes(y) & " m " & Trim(Form11.Text1.Text)
                        firstname = ""
                        fmarrd(y) = ""
                    Else
                        firstname = Trim(Form11.Text1.Text)
                        fmarrd(y) = firstname
                    End If
okdate3c:
                Else
                    firstname = gedate
                    fmarrd(y) = firstname
                End If
            End If

            If Len(firstname) > 0 Then PrintLine(1, "2 DATE " + firstname)
            If Len(fmplac(y)) > 0 Then
                PrintLine(1, "2 PLAC " + Trim(fmplac(y)))
            End If
            If Len(fmsour(y)) > 0 Then
                PrintLine(1, "2 SOUR " + Trim(fmsour(y)))
            End If
            If Len(fmnotes(y)) > 0 Then
                PrintLine(1, "1 NOTE " + Trim(fmnotes(y)))
            End If
            ' divyn = 1 adds a DIV record with any divorce date and source. The divorce date is
            ' written as it stands, without the date check.
            If divyn(y) = 1 Then
                PrintLine(1, "1 DIV ")
                If Len(Trim(fdivd(y))) > 0 Then PrintLine(1, "2 DATE " + Trim(fdivd(y)))
                If Len(Trim(fdivs(y))) > 0 Then
                    PrintLine(1, "2 SOUR " + Trim(fdivs(y)))
                End If
            End If
Savepaf6:
        Next zz
        PrintLine(1, "0 TRLR")
        FileClose(1)
        ' Only a plain save in mode 0 sets savedalready.
        If ms = 0 Then savedalready = True
        If filedir = "" Then filedir = CurDir()
        ' Plain saves make the chosen file the current family. Exports and modes -30 and -1 leave
        ' family unchanged, but still name the parameter file after the chosen file.
        If ms <> 31 And ms <> 32 And ms <> -30 And ms <> -1 Then
            family = CMDialog1Save.FileName
            htabname = Microsoft.VisualBasic.Left(family, Len(family) - 3) & "ftr"
        Else
            htabname = Microsoft.VisualBasic.Left(CMDialog1Save.FileName, Len(CMDialog1Save.FileName) - 3) & "ftr"
        End If

        If ms <> -2 Then
            ' The recent-files menu is updated with the chosen file except in mode -2.
            UpdateFileMenu(CMDialog1Save.FileName)
        End If
        ' The parameter file holds a signature line and 100 option lines, then the people with
        ' param bit 2, then those with bit 1. options(71) and (72) hold those two counts, so a
        ' reader can split the lists. A param of 3 counts in both.
        FileOpen(1, htabname, OpenMode.Output)
        PrintLine(1, "Teltaroparameterfile")
        options(71) = 0
        options(72) = 0
        For z = 1 To ilast
            If (param(z) And 2) = 2 Then options(71) = options(71) + 1
            If (param(z) And 1) = 1 Then options(72) = options(72) + 1
        Next z

        ' Reading each item needs it to be selected, so the last item is left selected. Items with
        ' a numeric value fill options(60) upward, after favourites removed since the last save
        ' are cleared from options(60) to (69).
        For y = 60 To 69 : options(y) = "" : Next y
        If mnufavcombo1.Items.Count > 0 Then
            y = 60
            For z = 0 To mnufavcombo1.Items.Count - 1
                mnufavcombo1.SelectedIndex = z
                If Val(mnufavcombo1.Text) > 0 Then
                    options(y) = mnufavcombo1.Text : y = y + 1
                End If
            Next z
        End If
        For z = 1 To 100
            PrintLine(1, options(z))
        Next z

        For z = 1 To ilast
            ' In mode -1 the listed numbers are the compact numbers, so they match the renumbered
            ' people in the GEDCOM file.
            If ms <> -1 Then
                If (param(z) And 2) = 2 Then
                    PrintLine(1, z)
                End If
            End If
            If ms = -1 Then
                If (param(z) And 2) = 2 Then
                    PrintLine(1, newpafnumber(z))
                End If
            End If
        Next z

        For z = 1 To ilast
            If ms <> -1 Then
                If (param(z) And 1) = 1 Then
                    PrintLine(1, z)
                End If
            End If
            If ms = -1 Then
                If (param(z) And 1) = 1 Then
                    PrintLine(1, newpafnumber(z))
                End If
            End If
        Next z
        FileClose(1)
        ' The old file is copied to the backup name first, and only then is the temporary file
        ' copied over the target.
        If addspacenow = 1 Then FileCopy(CMDialog1Save.FileName, bakfile) : addspacenow = 0
        FileCopy("famtged.tmp", CMDialog1Save.FileName)
        ' Only the part after the last "\" is kept, so "C:\a\smith.ged" becomes "smith.ged" for
        ' the label and for later default names.
        Do While InStr(family, "\") > 0
            family = Mid(family, InStr(family, "\") + 1)
        Loop
        Label1.Text = "Gedcom format file " + family + " now in memory"
        Label2.Text = "Saving of Gedcom file complete ... please select from the menu or toolbar"
        Cursor.Current = System.Windows.Forms.Cursors.Default
        ' savepafflag is cleared except in the export modes 31 and 32.
        If ms <> 31 And ms <> 32 Then savepafflag = 0
        ' The export modes, -30 among them, return to 0 here.
        If ms = 31 Or ms = 32 Or ms = -1 Or ms = -2 Or ms = -30 Then ms = 0
        Exit Sub

SaveErr16:
        ' Error 53 (file not found) resumes at SaveWarn4A, after the folder is set up. Any other
        ' error closes file 1, tells the user nothing was saved and resets ms.
        If Err.Number = 53 Then Resume SaveWarn4A
        Label2.Text = "Saving cancelled " + ErrorToString() + " ... please select from the menu or toolbar"
        FileClose(1)
        Cursor.Current = System.Windows.Forms.Cursors.Default
        MsgBox("Saving cancelled ... " + ErrorToString() + " ...  your file has not been saved", MsgBoxStyle.Exclamation, "Saving was unsuccessful")
        ms = 0
        Exit Sub
SaveErr4:
        ' Resuming at setdialog skips the change to the Documents folder and opens the dialog with
        ' filedir as it was.
        Resume setdialog
    End Sub
End Class
