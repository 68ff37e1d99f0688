' Loads a GEDCOM file chosen in an open dialog into the form's shared arrays. It either replaces
' what is in memory or, when ms is 44, adds the new people and families after those already held
' by offsetting every id by the old ilast and flast. The handler first tidies the screen and
' history, then reads the file line by line, gives numeric cross-reference ids an I, F or U
' letter, and dispatches on each line's first four characters, using carr, ea and nnn to remember
' the current record, event and record kind. Source and note records are gathered into the local
' tables t2 and t, whose pointers are swapped for their text once the file ends; family links are
' then rebuilt from the individual side if any family has no husband, wife or first child. Finally
' an optional settings file named after the data file is read and the menus are enabled, with
' labelled error handlers sending each failing step on to the next one.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class Form1
    Inherits System.Windows.Forms.Form


    Public Sub mnuloadpaf_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuloadpaf.Click
        Dim firstch As String
        Dim carr As String = ""
        Dim ndivde As String = ""
        Dim m3 As Short
        Dim nnn As Short
        Dim nm As Short
        Dim mk As Short
        Dim idx As Short
        Dim nc As Short
        Dim mmarrd As String = ""
        Dim s As String
        Dim gmnotes As String = ""
        Dim nmplac As String = ""
        Dim nz3 As Short
        Dim minitype As String
        Dim b As String
        Dim ea As String = ""
        ' t holds note records and t2 source records: row 1 keeps the record line used as the key,
        ' and row 2 keeps the text gathered under it.
        Dim t(,) As String
        Dim t2(,) As String
        Dim gmsource As String = ""
        Dim lenf, leni As Short
        Dim nm3 As Short
        Dim nvers As Single
        Dim newdate As String = ""
        Dim stypes As String = ""
        Dim savefile As String

        ' Until the dialog is set up, any error here is passed over and the next statement runs.
        On Error Resume Next
        savedalready = False
        Form12.Close()
        Label69.Visible = False
        ' Any edit that still shows a cancel button is cancelled before the data behind it is
        ' replaced.
        If cmdcancel.Visible = True Or cmdcancelfam.Visible = True Then cmdcancel_Click(cmdcancel, New System.EventArgs())
        ' Pending work flagged by referflag and savepafflag runs before the arrays are
        ' overwritten; refmaker runs once and its flag is then cleared.
        If referflag = 1 Then
            refmaker()
            referflag = 0
        End If
        If savepafflag = 1 Then pafsave()
        If tutor = 1 Then Form16.Show()
        ' DoEvents lets the form repaint after the windows above are closed or shown; the empty
        ' loop that follows only spends time.
        System.Windows.Forms.Application.DoEvents()
        For nm = 1 To 10000
        Next nm
        For idx = 1 To 30 'reset memory in history array
            history(idx, 1) = 0
            history(idx, 2) = 0
        Next idx
        ' With every history slot zeroed, the pointer returns to 0 and both history buttons are
        ' disabled, since there is nothing to step back or forward to.
        hpointer = 0 : btnhback.Enabled = False : btnhfwd.Enabled = False
        mnupafclosescreen_Click(mnupafclosescreen, New System.EventArgs())
        ' When ms is 44 the prompt speaks of appending; the same value later selects offset
        ' numbering and skips the array reset.
        If ms = 44 Then Label2.Text = "Select file to be appended ...  then wait while file loads and is processed!!" Else Label2.Text = "Select file for loading  ...  then wait while file is loaded and processed!"
        List1.Visible = False
        List6.Visible = False
        btnchartclose.Visible = False
        Command13.Visible = False
        Command8.Visible = False
        Command16.Visible = False
        List2.Visible = False
        List3.Visible = False
        List4.Visible = False
        Text1.Visible = False
        Picture1.Visible = False
        ' stringfile 0 is the only state in which a non-numeric id triggers the restart through
        ' stringmake.
        On Error GoTo L76
        stringfile = 0
        System.Windows.Forms.Application.DoEvents()
' The dialog is shown again from here when the chosen file would be appended to itself. When ms is
' -44 the dialog is skipped and the name already in CMDialog1Open.FileName is reloaded.
L550:
        If ms <> -44 Then
            ' filedir is remembered between loads; on the first load the current directory seeds
            ' both dialogs.
            If filedir = "" Then filedir = CurDir()
            CMDialog1Open.InitialDirectory = filedir
            CMDialog1Save.InitialDirectory = filedir
            CMDialog1Open.Filter = "Gedcom files|*.ged;*.paf|Gedcom backup files|*.bkg|all files (*.*)|*.*"
            CMDialog1Open.FilterIndex = 1
            ' Cancelling leaves the arrays as they are; the Gedcom screen is closed only when
            ' Label1 shows that a Gedcom file is in memory.
            If CMDialog1Open.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then
                Label2.Text = "File opening cancelled ... please select from the menu or toolbar"
                If Strings.Left(Label1.Text, 6) = "Gedcom" Then mnupafclosescreen_Click(mnupafclosescreen, New System.EventArgs())
                Exit Sub
            End If
            ' Mono's dialog gives "/" between folders, and the code below splits the name on "\".
            CMDialog1Open.FileName = Replace(CMDialog1Open.FileName, "/", "\")
        End If
        Label2.Text = "Data is being loaded .... Please wait!"

        ' The view and list pointers go back to 0 before the arrays they index are changed.
        searchp = 0
        ascendp = 0
        ascendpp = 0
        tradp = 0
        wfgp = 0
        descendp = 0
        descendpp = 0
        mry = 0
        mry2 = 0 'reflist
        nselpart = "one"
        ' The file is opened before the self-append test, so a rejected choice has to close number
        ' 1 again before the dialog reappears.
        FileOpen(1, CMDialog1Open.FileName, OpenMode.Input)
        ' family still holds the bare name of the file in memory, so the test asks whether that
        ' name appears anywhere in the chosen path.
        If ms = 44 And InStr(CMDialog1Open.FileName, family) > 0 Then
            MsgBox("You have selected the same file name as the file in memory - you cannot append a file to itself! - Please choose a different file", MsgBoxStyle.Exclamation, "Append Error")
            FileClose(1)
        Else
            GoTo L551
        End If
        GoTo L550
L551:
        ' From here family holds the full path; it is cut down to the bare name only after
        ' savefile has been built from it.
        family = CMDialog1Open.FileName
        ' A reload (ms -44) resets ms to 0 and only recomputes filedir, leaving the current
        ' directory alone; errors in this scan are ignored.
        If ms = -44 Then 'reloaded
            ms = 0
            On Error Resume Next
            For idx = Len(CMDialog1Open.FileName) To 2 Step -1
                If Mid(CMDialog1Open.FileName, idx, 1) = "\" Then
                    filedir = Mid(CMDialog1Open.FileName, 1, idx - 1)
                    Exit For
                End If
            Next idx
            On Error GoTo L76
        Else 'not reloaded
            filedir = ""
            ' Scans back from the end for the last backslash: for C:\data\tree.ged the backslash
            ' at position 8 gives filedir C:\data. The loop stops at 2, so a name without a
            ' backslash leaves filedir empty and the current directory is used.
            For idx = Len(CMDialog1Open.FileName) To 2 Step -1 'extract filedir
                If Mid(CMDialog1Open.FileName, idx, 1) = "\" Then
                    filedir = Mid(CMDialog1Open.FileName, 1, idx - 1)
                    Exit For
                End If
            Next idx

            If filedir = "" Then filedir = CurDir()
            ' The process's current directory becomes filedir, so relative paths opened afterwards
            ' resolve there.
            System.IO.Directory.SetCurrentDirectory(filedir)
        End If
        ' This is built before family loses its directories. The last three characters, the
        ' extension, are replaced: "tree.ged" gives "tree.ftr", the name the save writes.
        savefile = Strings.Left(family, Len(family) - 3) & "ftr"

        ' Removes everything up to each backslash in turn: C:\data\tree.ged becomes data\tree.ged,
        ' then tree.ged.
        While InStr(family, "\") > 0 'strip off directories
            family = Mid(family, InStr(family, "\") + 1)
        End While

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' Appending keeps the arrays and counters. Ids from the new file are offset by the current
        ' flast and ilast, and the jump to L1 skips both the ReDim block and the counter reset at
        ' L0.
        If ms = 44 Then
            m3 = 1 'birth number counter
            nnn = 0
            lenf = flast 'first number for ftree numbers
            leni = ilast 'first number for indi numbers
            GoTo L1
        End If
        '0 @1@ INDI
        '1 NAME ll/ff/
        '1 ALIA ll/ff/
        '1 SEX M
        '1 BIRT
        '2 DATE dd mmm yyyy
        '2 PLAC town twpid
        '2 DIV Y
        '1 DEAT
        '2 DATE dd mmm yyyy
        '2 PLAC town twpid
        '1 BAPL
        '2 DATE dd mmm yyyy
        '1 CHR
        '2 DATE dd mmm yyyy
        'SOUR source parameters
        'NOTE
        '2 PAGE
        '1 COMM paf comment
        '1 FAMS
        '0 @1@ FAM
        '1 HUSB @
        '1 WIFE @
        '1 CHIL @

        ReDim t(2, 1)
        ' A fresh load sizes the per-person arrays to 800 and the per-family arrays to 400; ids at
        ' or above those bounds make the record readers call enlargefamc or enlargech. t and t2
        ' start with one usable column, at index 1.
        ReDim t2(2, 1)
        ReDim f(26, 400)
        ReDim fmarrd(400)
        ReDim divyn(400)
        ReDim fdivd(400)
        ReDim fdivs(400)
        ReDim fams(11, 800)
        ReDim famc(800)
        ReDim fama(800)
        ReDim fzname(400)
        ReDim zsp(800)
        ReDim ch(400)
        ReDim forenm(800)
        ReDim surnm(800)
        ReDim birthd(800)
        ReDim zsex(800)
        ReDim occu(800)
        ReDim photoname(2, 800)
        ReDim photocap(2, 800)
        ReDim param(800)
        ReDim addr(800)
        ReDim phon(800)
        ReDim email(800)
        ReDim notes2(800)
        ReDim christd(800)
        ReDim deathd(800)
        ReDim alias1(800)
        ReDim hname(800)
        ReDim notes1(800)
        ReDim fmnotes(400)
        ReDim fbplac(800)
        ReDim fdplac(800)
        ReDim fbsour(800)
        ReDim fdsour(800)
        ReDim fburp(800)
        ReDim fmplac(400)
        ReDim fmsour(400)
        ReDim indistring(1)
        ReDim famstring(1)
        m3 = 1
' Restart point after stringmake: the record kind, counters and header-derived settings go back to
' their starting values, while the arrays keep whatever was already stored in them.
L0:     '//
        nnn = 0
        ilast = 1
        flast = 0
        nvers = 0
        newdate = ""
' Append mode enters here with nnn 0 and m3 1 set beforehand, and ilast and flast keep their
' current values.
L1:
        '//
        firstch = ""
        minitype = "normal"
        ' The first line is only a probe and is never parsed. If reading it reaches the end of
        ' file, or the text returned still holds a line feed, the file is reopened in abnormal
        ' mode, where each line is built one character at a time.
        s = LineInput(1)
        If EOF(1) = 1 Or InStr(s, Chr(10)) > 0 Then
            minitype = "abnormal"
            FileClose(1)
            FileOpen(1, CMDialog1Open.FileName, OpenMode.Input)
        End If
        While 1
            If minitype = "abnormal" Then
                ' Builds a line from single characters: carriage returns are dropped and a line
                ' feed ends the line, so 0 HEAD followed by CR LF yields 0 HEAD.
                While 1
                    b = InputString(1, 1)
                    If b = Chr(13) Then Continue While
                    If b = Chr(10) Then Exit While
                    firstch = firstch & b
                End While
                s = firstch
                firstch = ""
            Else
                s = LineInput(1)
            End If
            s = Trim(s)
            ' Parsing stops at the end of file or at the 0 TRLR line and jumps past the loop to
            ' the cleanup at L552.
            If EOF(1) = 1 Or s = "0 TRLR" Then GoTo L552
            ' Numeric cross-reference ids get a type letter after the @, so the later tests can
            ' rely on @I, @F or @U: 0 @12@ INDI becomes 0 @I12@ INDI, and 0 @3@ FAM becomes 0 @F3@
            ' FAM. Only ids whose first character is a digit are changed.
            If (Strings.Left(s, 4) = "0 @0" Or Strings.Left(s, 4) = "0 @1" Or Strings.Left(s, 4) = "0 @2" Or Strings.Left(s, 4) = "0 @3" Or Strings.Left(s, 4) = "0 @4" Or Strings.Left(s, 4) = "0 @5" Or Strings.Left(s, 4) = "0 @6" Or Strings.Left(s, 4) = "0 @7" Or Strings.Left(s, 4) = "0 @8" Or Strings.Left(s, 4) = "0 @9") And InStr(s, "INDI") > 0 Then s = Strings.Left(s, 3) & "I" & Mid(s, 4)
            If (Strings.Left(s, 4) = "0 @0" Or Strings.Left(s, 4) = "0 @1" Or Strings.Left(s, 4) = "0 @2" Or Strings.Left(s, 4) = "0 @3" Or Strings.Left(s, 4) = "0 @4" Or Strings.Left(s, 4) = "0 @5" Or Strings.Left(s, 4) = "0 @6" Or Strings.Left(s, 4) = "0 @7" Or Strings.Left(s, 4) = "0 @8" Or Strings.Left(s, 4) = "0 @9") And InStr(s, "FAM") > 0 Then s = Strings.Left(s, 3) & "F" & Mid(s, 4)
            If (Strings.Left(s, 4) = "0 @0" Or Strings.Left(s, 4) = "0 @1" Or Strings.Left(s, 4) = "0 @2" Or Strings.Left(s, 4) = "0 @3" Or Strings.Left(s, 4) = "0 @4" Or Strings.Left(s, 4) = "0 @5" Or Strings.Left(s, 4) = "0 @6" Or Strings.Left(s, 4) = "0 @7" Or Strings.Left(s, 4) = "0 @8" Or Strings.Left(s, 4) = "0 @9") And InStr(s, "SUBM") > 0 Then s = Strings.Left(s, 3) & "U" & Mid(s, 4)
            ' Pointer lines get the same letter: 1 FAMC @5@ becomes 1 FAMC @F5@, and 1 HUSB, WIFE
            ' and CHIL ids get I. The field readers take the id from position 10, just after that
            ' letter.
            If Strings.Left(s, 9) = "1 FAMC @0" Or Strings.Left(s, 9) = "1 FAMC @1" Or Strings.Left(s, 9) = "1 FAMC @2" Or Strings.Left(s, 9) = "1 FAMC @3" Or Strings.Left(s, 9) = "1 FAMC @4" Or Strings.Left(s, 9) = "1 FAMC @5" Or Strings.Left(s, 9) = "1 FAMC @6" Or Strings.Left(s, 9) = "1 FAMC @7" Or Strings.Left(s, 9) = "1 FAMC @8" Or Strings.Left(s, 9) = "1 FAMC @9" Then s = Strings.Left(s, 8) & "F" & Mid(s, 9)
            If Strings.Left(s, 9) = "1 FAMS @0" Or Strings.Left(s, 9) = "1 FAMS @1" Or Strings.Left(s, 9) = "1 FAMS @2" Or Strings.Left(s, 9) = "1 FAMS @3" Or Strings.Left(s, 9) = "1 FAMS @4" Or Strings.Left(s, 9) = "1 FAMS @5" Or Strings.Left(s, 9) = "1 FAMS @6" Or Strings.Left(s, 9) = "1 FAMS @7" Or Strings.Left(s, 9) = "1 FAMS @8" Or Strings.Left(s, 9) = "1 FAMS @9" Then s = Strings.Left(s, 8) & "F" & Mid(s, 9)
            If Strings.Left(s, 9) = "1 HUSB @0" Or Strings.Left(s, 9) = "1 HUSB @1" Or Strings.Left(s, 9) = "1 HUSB @2" Or Strings.Left(s, 9) = "1 HUSB @3" Or Strings.Left(s, 9) = "1 HUSB @4" Or Strings.Left(s, 9) = "1 HUSB @5" Or Strings.Left(s, 9) = "1 HUSB @6" Or Strings.Left(s, 9) = "1 HUSB @7" Or Strings.Left(s, 9) = "1 HUSB @8" Or Strings.Left(s, 9) = "1 HUSB @9" Then s = Strings.Left(s, 8) & "I" & Mid(s, 9)
            If Strings.Left(s, 9) = "1 WIFE @0" Or Strings.Left(s, 9) = "1 WIFE @1" Or Strings.Left(s, 9) = "1 WIFE @2" Or Strings.Left(s, 9) = "1 WIFE @3" Or Strings.Left(s, 9) = "1 WIFE @4" Or Strings.Left(s, 9) = "1 WIFE @5" Or Strings.Left(s, 9) = "1 WIFE @6" Or Strings.Left(s, 9) = "1 WIFE @7" Or Strings.Left(s, 9) = "1 WIFE @8" Or Strings.Left(s, 9) = "1 WIFE @9" Then s = Strings.Left(s, 8) & "I" & Mid(s, 9)
            If Strings.Left(s, 9) = "1 CHIL @0" Or Strings.Left(s, 9) = "1 CHIL @1" Or Strings.Left(s, 9) = "1 CHIL @2" Or Strings.Left(s, 9) = "1 CHIL @3" Or Strings.Left(s, 9) = "1 CHIL @4" Or Strings.Left(s, 9) = "1 CHIL @5" Or Strings.Left(s, 9) = "1 CHIL @6" Or Strings.Left(s, 9) = "1 CHIL @7" Or Strings.Left(s, 9) = "1 CHIL @8" Or Strings.Left(s, 9) = "1 CHIL @9" Then s = Strings.Left(s, 8) & "I" & Mid(s, 9)
            ' nnn holds the kind of the last level-0 record and stays set for all of its
            ' sub-lines: 1 for @I, @P, @F and @M, 2 for @S other than @SU, 5 for @N, 7 for @U and
            ' 9 for @R. A line matching none keeps the previous value, so header lines before the
            ' first record see nnn 0.
            If Strings.Left(s, 4) = "0 @I" Or Strings.Left(s, 4) = "0 @i" Or Strings.Left(s, 4) = "0 @F" Or Strings.Left(s, 4) = "0 @f" Or Strings.Left(s, 4) = "0 @M" Or Strings.Left(s, 4) = "0 @m" Then nnn = 1
            If Strings.Left(s, 4) = "0 @P" Or Strings.Left(s, 4) = "0 @p" Then nnn = 1
            If (Strings.Left(s, 4) = "0 @S" Or Strings.Left(s, 4) = "0 @s") And Strings.Left(s, 5) <> "0 @SU" And Strings.Left(s, 5) <> "0 @su" Then nnn = 2
            If Strings.Left(s, 4) = "0 @N" Or Strings.Left(s, 4) = "0 @n" Then nnn = 5
            If Strings.Left(s, 4) = "0 @U" Or Strings.Left(s, 4) = "0 @u" Then nnn = 7
            If Strings.Left(s, 4) = "0 @R" Or Strings.Left(s, 4) = "0 @r" Then nnn = 9

            ' Record bodies are dispatched on their first four characters, level digit included,
            ' and Mid separates tags that share a prefix. Values start at position 8, after a
            ' four-letter tag and a space.
            If nnn = 1 Then
                Select Case Strings.Left(s, 4)
                    ' An @P record takes the id between @P and the next @ as its number; a
                    ' negative numeric id is made positive before the range test.
                    Case "0 @P", "0 @p"
                        carr = "I"
                        s = Mid(s, 5) '//indi number
                        If InStr(s, "@") > 0 Then s = Strings.Left(s, InStr(s, "@") - 1)
                        If s = "0" Then stringfile = 2
                        If stringfile = 1 Then Call stringfind(s, indistring)
                        If IsNumeric(s) And Val(s) < 0 Then s = -s
                        ' An id that is not a number from 1 to 32000 triggers a single restart:
                        ' stringfile becomes 1, stringmake is given the id, nnn is cleared and the
                        ' file is opened again from L0. Once stringfile is non-zero, later
                        ' failures fall through to Val.
                        If Not IsNumeric(s) Or Val(s) = 0 Or Val(s) > 32000 Then
                            If stringfile = 0 Then
                                stringfile = 1
                                Call stringmake(s)
                                nnn = 0
                                FileOpen(1, CMDialog1Open.FileName, OpenMode.Input) : GoTo L0
                            End If
                        End If
                        If Val(s) < 0 Then s = 1
                        ' When appending, the id is shifted past the people already held: with
                        ' ilast 120, id 5 lands in slot 125.
                        If ms = 44 Then n = Val(s) + leni Else n = Val(s)
                        ' stringfile 2 is set once an individual id of 0 has been seen; every
                        ' individual id then moves up by one, so id 0 uses slot 1, and the CHIL,
                        ' HUSB and WIFE readers add the same one.
                        If stringfile = 2 Then n = n + 1 'increment if string file stores zero.
                        ' Calls enlargefamc until n is below UBound(famc), which is the only bound
                        ' this loop tests.
                        While n >= UBound(famc)
                            enlargefamc()
                        End While
                        ' nz3 counts this person's FAMS lines and restarts for each record; zsp(n)
                        ' starts from zero.
                        nz3 = 0
                        zsp(n) = 0
                        ' ilast tracks the highest individual slot seen, and it bounds the
                        ' post-processing loops.
                        If n >= ilast Then ilast = n
                    Case "0 @I", "0 @i"
                        carr = "I"
                        s = Mid(s, 5) '//indi number
                        If InStr(s, "@") > 0 Then s = Strings.Left(s, InStr(s, "@") - 1)
                        If s = "0" Then stringfile = 2
                        If stringfile = 1 Then Call stringfind(s, indistring)
                        ' Same restart rule as for @P records, without the sign change.
                        If Not IsNumeric(s) Or Val(s) = 0 Or Val(s) > 32000 Then
                            If stringfile = 0 Then
                                stringfile = 1
                                Call stringmake(s)
                                nnn = 0
                                FileOpen(1, CMDialog1Open.FileName, OpenMode.Input) : GoTo L0
                            End If
                        End If
                        If ms = 44 Then n = Val(s) + leni Else n = Val(s)
                        If stringfile = 2 Then n = n + 1 'increment if string file stores zero.
                        While n >= UBound(famc)
                            enlargefamc()
                        End While
                        nz3 = 0
                        zsp(n) = 0
                        If n >= ilast Then ilast = n
                    ' Family records (@F or @M) set carr to F and pick nm3 the same way, offset by
                    ' lenf when appending and raised by one once stringfile is 3.
                    Case "0 @F", "0 @f", "0 @M", "0 @m"
                        carr = "F"
                        s = Mid(s, 5)
                        If InStr(s, "@") > 0 Then s = Strings.Left(s, InStr(s, "@") - 1)
                        If s = "0" Then stringfile = 3
                        If stringfile = 1 Then Call stringfind(s, famstring)
                        If Not IsNumeric(s) Or Val(s) = 0 Or Val(s) > 32000 Then
                            If stringfile = 0 Then
                                stringfile = 1
                                Call stringmake(s)
                                nnn = 0
                                FileOpen(1, CMDialog1Open.FileName, OpenMode.Input) : GoTo L0
                            End If
                        End If
                        If ms = 44 Then nm3 = Val(s) + lenf Else nm3 = Val(s)
                        If stringfile = 3 Then nm3 = nm3 + 1 'increment if string file stores zero.
                        While nm3 >= UBound(ch)
                            enlargech()
                        End While
                        ' mk counts this family's CHIL lines and restarts at 0, and ch(nm3) is
                        ' cleared so the count is rebuilt from them.
                        mk = 0
                        ch(nm3) = 0
                        ' flast tracks the highest family slot seen.
                        If nm3 >= flast Then flast = nm3
                    ' Lines starting 1 SU and 1 GI replace the name parts only once an individual
                    ' slot exists (n not 0).
                    Case "1 SU", "1 su"
                        s = Mid(s, 8)
                        If n <> 0 Then surnm(n) = Trim(s)
                    Case "1 GI", "1 gi"
                        s = Mid(s, 8)
                        If n <> 0 Then forenm(n) = Trim(s)
                    ' A 1 CE line opens event ce: its text goes into notes2, and the DATE and PLAC
                    ' lines under it are appended there as well.
                    Case "1 CE", "1 ce"
                        ea = "ce"
                        s = Mid(s, 8)
                        notes2(n) = notes2(n) & "Census " & Trim(s) & " "
                    ' 1 RE sets event re so that a following 2 PL line is stored as the address.
                    Case "1 RE", "1 re"
                        ea = "re"
                    Case "1 NA", "1 na"
                        ' 1 NAME and 1 NAMR share the prefix 1 NA and are told apart by the four
                        ' letters from position 3.
                        Select Case Mid(s, 3, 4)
                            Case "name", "NAME"
                                ea = "na"
                                s = Mid(s, 8)
                                ' Slash form: for John Henry/Smith/ the first slash, at 11, gives
                                ' forename John Henry and the next slash gives surname Smith;
                                ' without a closing slash the rest of the text becomes the
                                ' surname.
                                nm = InStr(s, "/")

                                If nm > 0 Then
                                    If n <> 0 Then forenm(n) = Strings.Left(s, nm - 1)
                                    j = InStr(Mid(s, nm + 1), "/")
                                    If j > 0 Then
                                        If n <> 0 Then surnm(n) = Mid(s, nm + 1, j - 1)
                                    Else
                                        If n <> 0 Then surnm(n) = Mid(s, nm + 1)
                                    End If
                                Else
                                    ' Without slashes the text splits at its first space, John
                                    ' Smith giving John and Smith; a single word becomes the
                                    ' forename with an empty surname.
                                    nm = InStr(s, " ")
                                    If nm > 0 Then
                                        If n <> 0 Then forenm(n) = Strings.Left(s, nm - 1)
                                        If n <> 0 Then surnm(n) = Mid(s, nm + 1)
                                    Else
                                        If n <> 0 Then forenm(n) = s
                                        If n <> 0 Then surnm(n) = ""
                                    End If
                                End If
                                ' An empty forename is stored as ?.
                                If n <> 0 And Trim(forenm(n)) = "" Then forenm(n) = "?"
                            Case "namr", "NAMR"
                                ea = "nr"
                                ' The NAMR value keeps its text minus trailing spaces, then
                                ' trailing slashes; the Len test keeps at least one character.
                                hname(n) = Mid(s, 8)
                                While Strings.Right(hname(n), 1) = " " And Len(hname(n)) > 1
                                    hname(n) = Strings.Left(hname(n), Len(hname(n)) - 1)
                                End While
                                While Strings.Right(hname(n), 1) = "/" And Len(hname(n)) > 1
                                    hname(n) = Strings.Left(hname(n), Len(hname(n)) - 1)
                                End While
                        End Select
                    ' Level-1 alias and level-1 or level-2 nickname lines overwrite alias1, so the
                    ' last one wins; trailing spaces and then trailing slashes are removed.
                    Case "1 AL", "1 al", "1 NI", "1 ni", "2 NI", "2 ni"
                        alias1(n) = Mid(s, 8)
                        While Strings.Right(alias1(n), 1) = " " And Len(alias1(n)) > 1
                            alias1(n) = Strings.Left(alias1(n), Len(alias1(n)) - 1)
                        End While
                        While Strings.Right(alias1(n), 1) = "/" And Len(alias1(n)) > 1
                            alias1(n) = Strings.Left(alias1(n), Len(alias1(n)) - 1)
                        End While
                    Case "1 SE", "1 se"
                        ' Sex is taken from the last character when that is M or F; any other
                        ' value ends as F, so 1 SEX U gives F.
                        If UCase(Strings.Right(Trim(s), 1)) = "M" Or UCase(Strings.Right(Trim(s), 1)) = "F" Then
                            zsex(n) = Strings.Right(Trim(s), 1)
                        Else
                            zsex(n) = UCase(Trim(Strings.Left(s, 7)))
                        End If
                        zsex(n) = UCase(zsex(n))
                        If zsex(n) <> "M" Then zsex(n) = "F"
                    ' An occupation line opens event oc, so a following 2 PL line is added to it.
                    Case "1 OC", "1 oc"
                        occu(n) = Mid(s, 8)
                        While Strings.Right(occu(n), 1) = " " And Len(occu(n)) > 1
                            occu(n) = Strings.Left(occu(n), Len(occu(n)) - 1)
                        End While
                        ea = "oc"
                    Case "1 AD", "1 ad"
                        ea = "ad"
                        ' Only an ADDR line is the address; an ADOP line leaves it as it is.
                        If UCase(Mid(s, 3, 4)) = "ADDR" Then addr(n) = Mid(s, 8)
                        While Strings.Right(addr(n), 1) = " " And Len(addr(n)) > 1
                            addr(n) = Strings.Left(addr(n), Len(addr(n)) - 1)
                        End While
                    ' Phone and email lines write into the current person's slot n, whatever event
                    ' they follow.
                    Case "2 PH", "2 ph"
                        phon(n) = Mid(s, 8)
                        While Strings.Right(phon(n), 1) = " " And Len(phon(n)) > 1
                            phon(n) = Strings.Left(phon(n), Len(phon(n)) - 1)
                        End While
                    Case "2 EM", "2 em", "2 _E", "2 _e", "1 _E", "1 _e", "3 _E", "3 _e"
                        email(n) = Mid(s, 8)
                        While Strings.Right(email(n), 1) = " " And Len(email(n)) > 1
                            email(n) = Strings.Left(email(n), Len(email(n)) - 1)
                        End While
                    ' The note text is taken from position 7 and trimmed, and lines holding http
                    ' skip straight to L549. A note after an address switches ea to xx, so later
                    ' continuation lines stop extending the address.
                    Case "1 NO", "1 no", "NOTE", "2 no", "2 NO", "4 TE", "4te", "3 no", "3 NO", "4 no", "4 NO", "1 TE", "1te", "2 TE", "2te", "3 TE", "3te", "2 PA", "2pa", "3 PA", "3pa"
                        If ea = "ad" Then ea = "xx"
                        If InStr(s, "http") > 0 Then GoTo L549
                        Select Case carr
                            Case "I"
                                ' A note already contained in notes2 is not added again. Under a
                                ' marriage event (ea ma) the text goes to the notes of family nm3;
                                ' while no family record has been read (nm3 0) it is also held in
                                ' gmnotes until a FAMS line names the family.
                                If InStr(notes2(n), Trim(Mid(s, 7))) < 1 Then
                                    If ea = "ma" Then
                                        fmnotes(nm3) = Trim(fmnotes(nm3) & " " & Trim(Mid(s, 7)))
                                        If nm3 = 0 Then gmnotes = Trim(gmnotes & " " & Trim(Mid(s, 7))) Else gmnotes = ""
                                    Else
                                        notes2(n) = notes2(n) & " " & Trim(Mid(s, 7)) & " "
                                    End If
                                End If
                                While Strings.Right(notes2(n), 1) = " " And Len(notes2(n)) > 1
                                    notes2(n) = Strings.Left(notes2(n), Len(notes2(n)) - 1)
                                End While
                                ' With newdate old, the text before the first slash, when within
                                ' the first 49 characters, moves to notes1: Smith/born at sea
                                ' gives notes1 Smith and notes2 born at sea. With newdate new the
                                ' divider is //.
                                If newdate = "old" Then
                                    If InStr(notes2(n), "/") > 0 And InStr(notes2(n), "/") < 50 Then
                                        notes1(n) = Trim(Strings.Left(notes2(n), InStr(notes2(n), "/") - 1))
                                        notes2(n) = Trim(Mid(notes2(n), InStr(notes2(n), "/") + 1))
                                    End If
                                End If
                                If newdate = "new" Then
                                    If InStr(notes2(n), "//") > 0 Then
                                        notes1(n) = Trim(Strings.Left(notes2(n), InStr(notes2(n), "//") - 1))
                                        notes2(n) = Trim(Mid(notes2(n), InStr(notes2(n), "//") + 2))
                                    End If
                                End If
                            Case "F"
                                fmnotes(nm3) = Trim(fmnotes(nm3) & " " & Trim(Mid(s, 7)))
                                If nm3 = 0 Then gmnotes = Trim(gmnotes & " " & Trim(Mid(s, 7))) Else gmnotes = ""
                        End Select
                    ' Continuation lines extend the address while ea is ad, and otherwise extend
                    ' the notes of the current person or family.
                    Case "CONT", "2 co", "2 CO", "CONC", "1 co", "1 CO", "3 co", "3 CO"
                        If InStr(s, "http") > 0 Then GoTo L549
                        If ea = "ad" Then
                            addr(n) = addr(n) & " " & Mid(s, 8)
                            While Strings.Right(addr(n), 1) = " " And Len(addr(n)) > 1
                                addr(n) = Strings.Left(addr(n), Len(addr(n)) - 1)
                            End While
                        Else

                            Select Case carr
                                Case "I"
                                    ' With stypes new, a CONT line starts a new line in notes2
                                    ' with a carriage return and the text joins without a space,
                                    ' while CONC adds no break; in the old style each piece is
                                    ' joined with a space.
                                    If InStr(s, "CONC") = 0 And stypes = "new" Then notes2(n) = notes2(n) & Chr(13)
                                    If stypes = "new" Then
                                        notes2(n) = notes2(n) & RTrim(Mid(s, 8))
                                    Else
                                        notes2(n) = notes2(n) & " " & RTrim(Mid(s, 8))
                                    End If
                                    While Strings.Right(notes2(n), 1) = " " And Len(notes2(n)) > 1
                                        notes2(n) = Strings.Left(notes2(n), Len(notes2(n)) - 1)
                                    End While
                                    ' The same split is repeated after each continuation, because
                                    ' the divider may only arrive in a later line.
                                    If newdate = "old" Then
                                        If InStr(notes2(n), "/") > 0 And InStr(notes2(n), "/") < 50 Then
                                            notes1(n) = Trim(Strings.Left(notes2(n), InStr(notes2(n), "/") - 1))
                                            notes2(n) = Trim(Mid(notes2(n), InStr(notes2(n), "/") + 1))
                                        End If
                                    End If
                                    If newdate = "new" Then
                                        If InStr(notes2(n), "//") > 0 Then
                                            notes1(n) = Trim(Strings.Left(notes2(n), InStr(notes2(n), "//") - 1))
                                            notes2(n) = Trim(Mid(notes2(n), InStr(notes2(n), "//") + 2))
                                        End If
                                    End If
                                Case "F"
                                    fmnotes(nm3) = fmnotes(nm3) & " " & Trim(Mid(s, 7))
                            End Select
                        End If

                    ' 1 DIV flags the current family in both f(0, nm3) and divyn, and opens event
                    ' di for its DATE and SOUR lines.
                    Case "1 DI", "1 di"
                        f(0, nm3) = 1
                        divyn(nm3) = 1
                        ea = "di"
                    Case "1 BI", "1 bi"
                        ea = "bi"
                    Case "1 CH", "1 ch"
                        ' 1 CHR, 1 CHIL and 1 CHAN share the prefix and are told apart by three
                        ' letters from position 3; CHAN sets ea to blanks so that its sub-lines
                        ' are ignored.
                        Select Case Mid(s, 3, 3)
                            Case "chr", "CHR"
                                ea = "ch"
                            Case "chi", "CHI"
                                ' For 1 CHIL @I7@ the text from position 10 is 7@, giving child 7.
                                ' It is stored at f(3 + mk, nm3) and ch(nm3) becomes the count, so
                                ' a family's third child goes to f(5, nm3) with ch 3.
                                s = Mid(s, 10)
                                If InStr(s, "@") > 0 Then s = Strings.Left(s, InStr(s, "@") - 1)
                                If stringfile = 2 Then s = Str(Val(s) + 1) 'increment if string file stores zero.
                                If stringfile = 1 Then Call stringfind(s, indistring)
                                If Not IsNumeric(s) Or Val(s) = 0 Or Val(s) > 32000 Then Call stringfind(s, indistring)
                                If ms = 44 Then f(3 + mk, nm3) = Val(s) + leni Else f(3 + mk, nm3) = Val(s)
                                ch(nm3) = mk + 1
                                mk = mk + 1
                            Case "cha", "CHA"
                                ea = "  "
                        End Select
                    ' 1 OBJE opens event ob; its 2 FILE and 2 TITL lines fill the first empty one
                    ' of three photo and caption slots, and any beyond three are dropped.
                    Case "1 OB", "1 ob"
                        ea = "ob"
                    Case "2 FI", "2 fi"
                        If ea = "ob" Then
                            If photoname(0, n) = "" Then
                                photoname(0, n) = Mid(s, 8)
                            Else
                                If photoname(1, n) = "" Then
                                    photoname(1, n) = Mid(s, 8)
                                Else
                                    If photoname(2, n) = "" Then photoname(2, n) = Mid(s, 8)
                                End If
                            End If
                        End If
                    Case "2 TI", "2 ti"
                        If ea = "ob" Then
                            If photocap(0, n) = "" Then
                                photocap(0, n) = Mid(s, 8)
                            Else
                                If photocap(1, n) = "" Then
                                    photocap(1, n) = Mid(s, 8)
                                Else
                                    If photocap(2, n) = "" Then photocap(2, n) = Mid(s, 8)
                                End If
                            End If
                        End If
                    Case "1 DE", "1 de"
                        ea = "de"
                    Case "1 BU", "1 bu"
                        ea = "bu"
                    Case "1 AD", "1 ad"
                        ea = "ad"
                    ' A 2 FAMC line counts only while ea is ad, which lines starting 1 AD set, and
                    ' it goes to fama(n) with the same id handling as the level-1 pointers.
                    Case "2 FA", "2 fa"
                        Select Case Mid(s, 5, 2)
                            Case "mc", "MC"
                                If ea = "ad" Then
                                    s = Mid(s, 10)
                                    If InStr(s, "@") > 0 Then s = Strings.Left(s, InStr(s, "@") - 1)
                                    If stringfile = 3 Then s = Str(Val(s) + 1) 'increment if string file stores zero.
                                    If stringfile = 1 Then Call stringfind(s, famstring)
                                    If Not IsNumeric(s) Or Val(s) = 0 Or Val(s) > 32000 Then Call stringfind(s, famstring)
                                    If ms = 44 Then fama(n) = Val(s) + lenf Else fama(n) = Val(s)
                                End If
                        End Select
                    ' 1 FAMS and 1 FAMC share the prefix and are told apart by characters 5 and 6.
                    Case "1 FA", "1 fa"
                        Select Case Mid(s, 5, 2)
                            Case "ms", "MS"
                                ' 1 FAMS @F4@ gives family 4 from position 10. It fills this
                                ' person's next free fams slot, and zsp(n) holds how many slots
                                ' are used.
                                s = Mid(s, 10)
                                If InStr(s, "@") > 0 Then s = Strings.Left(s, InStr(s, "@") - 1)
                                If stringfile = 3 Then s = Str(Val(s) + 1) 'increment if string file stores zero.
                                If stringfile = 1 Then Call stringfind(s, famstring)
                                If Not IsNumeric(s) Or Val(s) = 0 Or Val(s) > 32000 Then Call stringfind(s, famstring)
                                ' Marriage date, place, source, note and divorce date values met
                                ' while nm3 was still 0 were parked in mmarrd, nmplac, gmsource,
                                ' gmnotes and ndivde; the first FAMS line hands each one to the
                                ' family it names, clears it and sets the same flags the family
                                ' lines set.
                                If ms = 44 Then
                                    fams(nz3 + 1, n) = Val(s) + lenf
                                    If nm3 = 0 And gmnotes <> "" Then
                                        fmnotes(Val(s) + lenf) = gmnotes
                                        gmnotes = ""
                                        f(0, Val(s) + lenf) = 1
                                    End If
                                    If nm3 = 0 And gmsource <> "" Then
                                        fmsour(Val(s) + lenf) = gmsource
                                        gmsource = ""
                                        f(0, Val(s) + lenf) = 1
                                    End If
                                    If nm3 = 0 And mmarrd <> "" Then
                                        fmarrd(Val(s) + lenf) = mmarrd
                                        mmarrd = ""
                                        f(0, Val(s) + lenf) = 1
                                    End If
                                    If nm3 = 0 And nmplac <> "" Then
                                        fmplac(Val(s) + lenf) = nmplac
                                        nmplac = ""
                                        f(0, Val(s) + lenf) = 1
                                    End If
                                    If nm3 = 0 And ndivde <> "" Then
                                        fdivd(Val(s) + lenf) = ndivde
                                        ndivde = ""
                                        divyn(Val(s) + lenf) = 1
                                    End If
                                Else
                                    fams(nz3 + 1, n) = Val(s)
                                    If nm3 = 0 And gmnotes <> "" Then
                                        fmnotes(Val(s)) = gmnotes
                                        gmnotes = ""
                                        f(0, Val(s)) = 1
                                    End If
                                    If nm3 = 0 And gmsource <> "" Then
                                        fmsour(Val(s)) = gmsource
                                        gmsource = ""
                                        f(0, Val(s)) = 1
                                    End If
                                    If nm3 = 0 And mmarrd <> "" Then
                                        fmarrd(Val(s)) = mmarrd
                                        mmarrd = ""
                                        f(0, Val(s)) = 1
                                    End If
                                    If nm3 = 0 And nmplac <> "" Then
                                        fmplac(Val(s)) = nmplac
                                        nmplac = ""
                                        f(0, Val(s)) = 1
                                    End If
                                    If nm3 = 0 And ndivde <> "" Then
                                        fdivd(Val(s)) = ndivde
                                        ndivde = ""
                                        divyn(Val(s)) = 1
                                    End If
                                End If
                                zsp(n) = nz3 + 1
                                nz3 = nz3 + 1
                            ' Only the first 1 FAMC of a person is kept; later ones leave famc(n)
                            ' unchanged.
                            Case "mc", "MC"
                                s = Mid(s, 10)
                                If InStr(s, "@") > 0 Then s = Strings.Left(s, InStr(s, "@") - 1)
                                If stringfile = 3 Then s = Str(Val(s) + 1) 'increment if string file stores zero.
                                If stringfile = 1 Then Call stringfind(s, famstring)
                                If Not IsNumeric(s) Or Val(s) = 0 Or Val(s) > 32000 Then Call stringfind(s, famstring)
                                If famc(n) = 0 Then If ms = 44 Then famc(n) = Val(s) + lenf Else famc(n) = Val(s)
                        End Select
                    ' Husband and wife ids are read from position 10 like CHIL ids, and an id of 0
                    ' is skipped. The person's sex is forced to match the role, and the family
                    ' takes the husband's current surname, which is blank if his record comes
                    ' later in the file.
                    Case "1 HU", "1 hu"
                        s = Mid(s, 10)
                        If InStr(s, "@") > 0 Then s = Strings.Left(s, InStr(s, "@") - 1)
                        If stringfile = 2 Then s = Str(Val(s) + 1) 'increment if string file stores zero.
                        If stringfile = 1 Then Call stringfind(s, indistring)
                        If s <> "0" Then
                            If Not IsNumeric(s) Or Val(s) = 0 Or Val(s) > 32000 Then Call stringfind(s, indistring)
                            If ms = 44 Then f(1, nm3) = Val(s) + leni Else f(1, nm3) = Val(s)
                            zsex(f(1, nm3)) = "M"
                            fzname(nm3) = surnm(f(1, nm3))
                        End If
                    Case "1 WI", "1 wi"
                        s = Mid(s, 10)
                        If InStr(s, "@") > 0 Then s = Strings.Left(s, InStr(s, "@") - 1)
                        If stringfile = 2 Then s = Str(Val(s) + 1) 'increment if string file stores zero.
                        If stringfile = 1 Then Call stringfind(s, indistring)
                        If s <> "0" Then
                            If Not IsNumeric(s) Or Val(s) = 0 Or Val(s) > 32000 Then Call stringfind(s, indistring)
                            If ms = 44 Then f(2, nm3) = Val(s) + leni Else f(2, nm3) = Val(s)
                            zsex(f(2, nm3)) = "F"
                        End If
                    ' 1 MARR opens event ma. A Y after position 7, as in 1 MARR Y, flags the
                    ' family; lines longer than 9 characters add their text from position 8 to the
                    ' family notes and, before any family record, to gmnotes.
                    Case "1 ma", "1 MA"
                        ea = "ma"
                        If InStr(Trim(s), "Y") > 7 Or InStr(Trim(s), "y") > 7 Then f(0, nm3) = 1
                        gmnotes = ""
                        If Len(Trim(s)) > 9 Then
                            fmnotes(nm3) = fmnotes(nm3) & Trim(Mid(s, 8))
                            If nm3 = 0 Then gmnotes = Trim(Mid(s, 8)) Else gmnotes = ""
                        End If
                    ' 2 DATE goes to the field of the open event: 2 DATE 12 MAR 1900 under 1 BIRT
                    ' sets birthd to 12 MAR 1900. Marriage and divorce dates are also parked in
                    ' mmarrd or ndivde while nm3 is 0.
                    Case "2 da", "2 DA"
                        s = Mid(s, 8)
                        Select Case ea
                            Case "bi"
                                birthd(n) = LTrim(s)
                            Case "ce"
                                notes2(n) = notes2(n) & Trim(s) & " "
                            Case "ch"
                                christd(n) = LTrim((s))
                                If Asc(birthd(n)) = 0 Then birthd(n) = LTrim(s)
                            Case "de"
                                deathd(n) = LTrim(s)
                            Case "di"
                                fdivd(nm3) = Trim(s)
                                If nm3 = 0 Then ndivde = Trim(s) Else ndivde = ""
                            Case "ma"
                                fmarrd(nm3) = LTrim(s)
                                If nm3 = 0 Then mmarrd = Trim(s) Else mmarrd = ""
                                f(0, nm3) = 1
                        End Select
                    ' 2 PLAC is routed the same way; a christening place fills the birth place
                    ' only when that is empty, and an occupation place is appended to the
                    ' occupation.
                    Case "2 pl", "2 PL"
                        s = Mid(s, 8)
                        Select Case ea
                            Case "bi"
                                fbplac(n) = s
                            Case "ce"
                                notes2(n) = notes2(n) & Trim(s) & " "
                            Case "ch"
                                If Trim(fbplac(n)) = "" Then fbplac(n) = LTrim(s)
                            Case "de"
                                fdplac(n) = s
                            Case "bu"
                                fburp(n) = s
                            Case "ma"
                                fmplac(nm3) = s
                                If nm3 = 0 Then nmplac = Trim(s) Else nmplac = ""
                                f(0, nm3) = 1
                            Case "oc"
                                occu(n) = Trim(occu(n) & " " & Trim(s))
                            Case "re"
                                addr(n) = s
                        End Select
                    ' 2 SOUR is routed by event: a death source holding @S replaces the stored
                    ' one, other death sources are appended, and burial sources also go to fdsour.
                    ' Pointers such as @S3@ are swapped for text after the file ends.
                    Case "2 so", "2 SO"
                        s = Mid(s, 8)
                        Select Case ea
                            Case "bi"
                                fbsour(n) = s
                            Case "de"
                                If InStr(s, "@S") > 0 Then
                                    fdsour(n) = s
                                Else
                                    fdsour(n) = fdsour(n) & s
                                End If
                            Case "bu"
                                fdsour(n) = fdsour(n) & s
                            Case "di"
                                fdivs(nm3) = fdivs(nm3) & s
                            Case "ma"
                                fmsour(nm3) = s
                                f(0, nm3) = 1
                                If nm3 = 0 Then gmsource = s Else gmsource = ""
                        End Select
                        ' notes1 loses trailing spaces on every SOUR line, keeping at least one
                        ' character.
                        While Strings.Right(notes1(n), 1) = " " And Len(notes1(n)) > 1
                            notes1(n) = Strings.Left(notes1(n), Len(notes1(n)) - 1)
                        End While
                    ' Any other level-1 line clears ea, so its level-2 lines are not taken as
                    ' belonging to the event before it.
                    Case Else
                        If Strings.Left(s, 1) = "1" Then ea = "  "
                End Select
            End If

' Header lines (nnn 0) and @U record lines (nnn 7) fill subdate, subname, subaddr, subphon and
' subemail, and set nvers from 2 VERS.
L549:
            If nnn < 1 Or nnn = 7 Then
                If Strings.Left(s, 4) = "1 DA" Or Strings.Left(s, 4) = "1 da" Then subdate = Mid(s, 8)
                If Strings.Left(s, 4) = "1 NA" Or Strings.Left(s, 4) = "1 na" Then subname = Mid(s, 8)
                If Strings.Left(s, 4) = "1 AD" Or Strings.Left(s, 4) = "1 ad" Then subaddr = Mid(s, 8)
                If Strings.Left(s, 4) = "2 PH" Or Strings.Left(s, 4) = "2 ph" Then subphon = Mid(s, 8)
                If Strings.Left(s, 4) = "2 EM" Or Strings.Left(s, 4) = "2 em" Then subemail = Mid(s, 8)
                If Strings.Left(s, 4) = "2 VE" Or Strings.Left(s, 4) = "2 ve" Then nvers = Val(Mid(s, 8))
                '1 SOUR PAF
                '2 VERS 3.0b2
                If UCase(Strings.Left(s, 14)) = "2 NAME TELTARO" Then
                    If nvers <= 4.21 Then newdate = "old"
                    If nvers >= 4.22 Then newdate = "new"
                    If nvers <= 4.4 Then stypes = "old"
                    If nvers >= 4.41 Then stypes = "new"
                End If
            End If

            ' TITL, RFN and PAGE lines add to the text of the newest source, which sits in the
            ' column before the spare one. This test runs before the nnn 2 block, so the record
            ' line itself is not taken as text.
            If nnn = 3 Then
                If InStr(s, "1 TITL") > 0 Or InStr(s, "1 RFN") > 0 Or InStr(s, "1 PAGE") > 0 Then
                    s = Trim(Mid(s, 8))

                    t2(2, UBound(t2, 2) - 1) = t2(2, UBound(t2, 2) - 1) & " " & s
                    nnn = 3
                End If
            End If

            ' The source record line, such as @S3@ SOUR, becomes the key in the spare column, t2
            ' grows by one column to keep it, and nnn 3 takes the lines that follow.
            If nnn = 2 Then 'sources
                s = Trim(Mid(s, 3))

                t2(1, UBound(t2, 2)) = s
                t2(2, UBound(t2, 2)) = ""
                nnn = 3
                ReDim Preserve t2(2, UBound(t2, 2) + 1)
            End If
            ' Every later line of a note record adds its text from position 8 to the newest note;
            ' as with sources, this runs before the nnn 5 block.
            If nnn = 6 Then 'notes
                s = Trim(Mid(s, 8))

                t(2, UBound(t, 2) - 1) = t(2, UBound(t, 2) - 1) & " " & s
                nnn = 6
            End If
            ' The note's own line, such as @N2@ NOTE text, is kept whole as the key, so text on
            ' that line is not part of the gathered note.
            If nnn = 5 Then
                s = Trim(Mid(s, 3))

                t(1, UBound(t, 2)) = s
                nnn = 6
                ReDim Preserve t(2, UBound(t, 2) + 1)
            End If
        End While
L552:
        ' With the file closed, the favourites menu is cleared and its menu and strip are hidden.
        FileClose(1)
        mnufavcombo1.Items.Clear()
        mnufav.Visible = False
        mnustrip.Visible = False
        ' Errors while swapping source pointers go to L79, which reports them and moves on to the
        ' notes.
        On Error GoTo L79
        ' Each pointer is replaced by the first source whose key contains it: fbsour @S3@ matches
        ' the key @S3@ SOUR and takes that source's text. Only values holding @S are looked up,
        ' and columns 1 to UBound - 1 hold the sources, the last one being spare.
        If UBound(t2, 2) > 1 Then
            For nm = 1 To ilast
                If Len(fbsour(nm)) > 0 Then
                    If InStr(fbsour(nm), "@S") > 0 Then
                        For j = 1 To UBound(t2, 2) - 1 'check string file
                            If InStr(t2(1, j), fbsour(nm)) > 0 Then
                                fbsour(nm) = Trim(t2(2, j))
                                Exit For
                            End If
                        Next j
                    End If
                End If
                If Len(fdsour(nm)) > 0 Then
                    If InStr(fdsour(nm), "@S") > 0 Then
                        For j = 1 To UBound(t2, 2) - 1 'check string file
                            If InStr(t2(1, j), fdsour(nm)) > 0 Then
                                fdsour(nm) = Trim(t2(2, j))
                                Exit For
                            End If
                        Next j
                    End If
                End If
            Next nm
            ' Family marriage and divorce sources get the same lookup over slots 1 to flast.
            For nm = 1 To flast
                If Len(fmsour(nm)) > 0 Then
                    If InStr(fmsour(nm), "@S") > 0 Then
                        For j = 1 To UBound(t2, 2) - 1 'check string file
                            If InStr(t2(1, j), fmsour(nm)) > 0 Then
                                fmsour(nm) = Trim(t2(2, j))
                                Exit For
                            End If
                        Next j
                    End If
                End If
                If Len(fdivs(nm)) > 0 Then
                    If InStr(fdivs(nm), "@S") > 0 Then
                        For j = 1 To UBound(t2, 2) - 1 'check string file
                            If InStr(t2(1, j), fdivs(nm)) > 0 Then
                                fdivs(nm) = Trim(t2(2, j))
                                Exit For
                            End If
                        Next j
                    End If
                End If
            Next nm
        End If
L553:
        ' Note pointers holding @N are swapped the same way; a failure goes to L80, which skips to
        ' the link rebuild.
        On Error GoTo L80
        If UBound(t, 2) > 1 Then
            For nm = 1 To ilast
                If Len(notes2(nm)) > 0 Then
                    If InStr(notes2(nm), "@N") > 0 Then
                        For j = 1 To UBound(t, 2) - 1 'check string file
                            If InStr(t(1, j), notes2(nm)) > 0 Then
                                ' The replacement is the gathered text untrimmed, so it begins
                                ' with the space each added line brings.
                                notes2(nm) = t(2, j)
                                Exit For
                            End If
                        Next j
                    End If
                End If
            Next nm
            For nm = 1 To flast
                If Len(fmnotes(nm)) > 0 Then
                    If InStr(fmnotes(nm), "@N") > 0 Then
                        For j = 1 To UBound(t, 2) - 1 'check string file
                            If InStr(t(1, j), fmnotes(nm)) > 0 Then
                                fmnotes(nm) = t(2, j)
                                Exit For
                            End If
                        Next j
                    End If
                End If
            Next nm
        End If
L554:
        On Error Resume Next
        ' Finds the first family with no husband, wife or first child. If one exists among 1 to
        ' flast, the links are rebuilt from the individual side; if none exists, the rebuild is
        ' skipped.
        For nm3 = 1 To flast
            If f(1, nm3) = 0 And f(2, nm3) = 0 And f(3, nm3) = 0 Then Exit For
        Next nm3
        If nm3 < flast + 1 Then
            For n = 1 To ilast
                ' Each FAMS family of a person gets that person as husband if the sex is M, and
                ' otherwise as wife.
                If zsp(n) > 0 Then
                    For nm = 1 To zsp(n)
                        If UCase(zsex(n)) = "M" Then f(1, fams(nm, n)) = n Else f(2, fams(nm, n)) = n
                    Next nm
                End If
                ' A FAMC family gains the person as a child unless already listed: with ch 2 and
                ' children 7 and 9, person 9 stops the scan at nc 2, while person 11 runs it to nc
                ' 3, which becomes the new count with f(5, …) set to 11.
                If famc(n) <> 0 Then
                    If ch(famc(n)) = 0 Then
                        ch(famc(n)) = 1
                        f(3, famc(n)) = n
                    Else
                        For nc = 1 To ch(famc(n))
                            If f(2 + nc, famc(n)) = n Then Exit For
                        Next nc
                        If nc = ch(famc(n)) + 1 Then
                            ch(famc(n)) = nc
                            f(2 + nc, famc(n)) = n
                        End If
                    End If
                End If
            Next n
        End If
        ' The full path goes to UpdateFileMenu; errors from here on go to L78, which closes the
        ' file and jumps to the final enabling steps.
        Call UpdateFileMenu((CMDialog1Open.FileName))
        On Error GoTo L78
        ' Only a fresh load clears options 51 to 60, disables the Form3exp buttons and reads the
        ' settings file; appending keeps the current settings.
        If ms <> 44 Then
            For nm = 51 To 60
                options(nm) = ""
            Next nm
            Form3exp.cmdsurrep.Enabled = False
            Form3exp.cmdaddrep.Enabled = False
            Form3exp.cmdphorep.Enabled = False
            Form3exp.cmdplarep.Enabled = False
            Form3exp.cmddplrep.Enabled = False
            Form3exp.cmdbplrep.Enabled = False
            ' savefile is the name built earlier, with ftr in place of the extension.
            If My.Computer.FileSystem.FileExists(savefile) Then
                FileOpen(1, savefile, OpenMode.Input)
                s = LineInput(1)
                ' The settings file is used only if its first line contains
                ' "Teltaroparameterfile". It then holds 100 option lines, followed by options(71)
                ' individual numbers that each add 2 to param and options(72) numbers that each
                ' add 1. A person listed in both gets 3.
                If InStr(s, "Teltaroparameterfile") > 0 Then
                    For nm = 1 To 100
                        options(nm) = LineInput(1)
                    Next nm
                    ' param is cleared for every loaded person before the listed numbers add to
                    ' it.
                    For nm = 1 To ilast
                        param(nm) = 0
                    Next nm
                    If Val(options(71)) > 0 Then
                        For nm = 1 To CShort(options(71))
                            ' Input reads the next number into j, which picks the param slot.
                            Input(1, j)
                            param(j) = param(j) + 2
                        Next nm
                    End If
                    If Val(options(72)) > 0 Then
                        For nm = 1 To CShort(options(72))
                            Input(1, j)
                            param(j) = param(j) + 1
                        Next nm
                    End If
                    FileClose(1)
                    ' setoptions runs only after options and param hold the file's values.
                    setoptions()
                    Label2.Text = "Data and option parameters now loaded ... Click on a name or ... select from the menu or toolbar"
                Else
                    FileClose(1) : Label2.Text = "Data now loaded ... Click on a name or ... select from the menu or toolbar"
                End If
            Else
                Label2.Text = "Data now loaded ... Click on a name or ... select from the menu or toolbar"
            End If
        Else
            Label2.Text = "Data now loaded ... Click on a name or ... select from the menu or toolbar"
        End If
        'graphics loading
        If ilast > 1 Then
            For n = 1 To ilast
                If photoname(0, n) <> "" Then
                    For nm3 = Len(photoname(0, n)) To 2 Step -1
                        If Mid(photoname(0, n), nm3, 1) = "\" Then
                            picdir = Strings.Left(photoname(0, n), nm3 - 1)
                            Exit For
                        End If
                    Next nm3
                End If
            Next n
        End If
' Final steps, also reached from L78: the id list is sorted, the cursor is restored and the menus
' and panels that need data are enabled.
L555:
        idlistsort()
        If tutor = 1 Then Form16.Show()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        mnupaf.Enabled = True
        GroupBox2.Enabled = True
        GroupBox3.Enabled = True
        GroupBox4.Enabled = True
        GroupBox5.Enabled = True
        GroupBox7.Enabled = True
        mnuloadsavepaf.Enabled = True
        mnuloadsavequick.Enabled = True
        mnuloadsavecomp.Enabled = True
        mnuloadsaveliving.Enabled = True
        mnusaveindex.Enabled = True
        mnuweb.Enabled = True
        mnuallpages.Enabled = True
        mnuloadsavebr.Enabled = True
        mnuloadsavemultbr.Enabled = True
        mnusaveexc.Enabled = True
        mnuloadpafapp.Enabled = True
        ' After appending, ms returns to 0 and the data is named untitled.ged with savepafflag
        ' set, so the next load calls pafsave first.
        If ms = 44 Then ms = 0 : family = "untitled.ged" : savepafflag = 1
        Label1.Text = "Gedcom format file " & family & " now in memory"
        Exit Sub
L76:
        ' Input past end of file (error 62; Mono's run-time raises it as error 5, an
        ' EndOfStreamException): parsing ends and processing continues at L552. Any
        ' other error resumes at the statement after the one that failed, and loading goes on.
        If Err.Number = 62 Or TypeOf Err.GetException() Is System.IO.EndOfStreamException Then Resume L552
        Resume Next
        FileClose(1)
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        If Err.Number = 32755 Then
            Label2.Text = "Load Cancelled ... " & ErrorToString() & " ... please select from the menu or toolbar"
            If Label1.Text <> "No file currently in memory" Then mnupafclosescreen_Click(mnupafclosescreen, New System.EventArgs())
            Exit Sub
        End If
        Label2.Text = "Data Error ... " & ErrorToString() & " ... file may not load, please select from the menu or toolbar"
        MsgBox("Data Error ... " & ErrorToString() & " ... file may not load completely, if at all ... please select from the menu or toolbar", MsgBoxStyle.Exclamation, "Loading Error")
        Image7_MouseUp(Image7, New System.Windows.Forms.MouseEventArgs(System.Windows.Forms.MouseButtons.None, 0, 0, 0, 0))
' Reached on errors in the file menu or settings steps: the settings file is closed and loading
' finishes at L555.
L78:
        FileClose(1)
        Label2.Text = "Data now loaded ... Click on a name or ... select from the menu or toolbar"
        Resume L555
' Reached on a source lookup error: the cursor is reset, the message notes it, and note
' translation still runs.
L79:
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Label2.Text = "Data now loaded (source translation errors)... Click on a name or ... select from the menu or toolbar"
        Resume L553
' Reached on a note lookup error: the cursor is reset and the link rebuild still runs.
L80:
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Label2.Text = "Data now loaded (note translation errors)... Click on a name or ... select from the menu or toolbar"
        Resume L554
    End Sub
End Class
