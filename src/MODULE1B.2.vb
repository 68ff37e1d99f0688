Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Printing
Imports System.Text.RegularExpressions
Imports Microsoft.VisualBasic.Compatibility

Partial Module MODULE1B

    'dimensioning variables

    'arrays defined in module1

    'defining core location variables margins etc.

    'repeat variables ...fill from parameter file and substitute here

    ''' <summary>
    ''' Form9 is reused for every task, so each branch sets all captions and button states again. An
    ''' unrecognised task leaves the list empty.
    ''' </summary>
    Sub form9fill()
        'listbox is filled here with surname,firstname forename, birthdate, ifam
        ' if task=femalespouse , select all female wives and display

        Dim i As Short, a As String
        ' A failure on one person skips that statement only, so the loop continues and the cursor
        ' is still reset at the end.
        On Error Resume Next

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        Form9.List1.Items.Clear()
        ' Nothing in this routine enables it again.
        Form9.Command1.Enabled = False
        Form9.List1.Visible = True

        Select Case task
            Case "femalespouse", "femalespouse3", "amendfemale", "femalespouse from add parents", "femalespouse from newfamily"
                If task <> "amendfemale" Then
                    Form9.Command1.Text = "Woman is Individual Highlighted in List"
                    Form9.Text = "Select Female Partner/Wife" 'on option task
                Else
                    Form9.Command1.Text = "Exchange with Woman Highlighted in List"
                    Form9.Text = "Select Replacement Partner/Spouse" 'on option task

                End If
                Form9.cmdenterind.Text = "Woman NOT listed - enter person's details now"
                Form9.Command3.Text = "Woman's Name is Unknown"
                Form9.Command4.Text = "Woman is Assumed to Exist"
                ' This must follow the general captions above, because it overwrites them with
                ' mother wording.
                If task = "femalespouse from add parents" Then
                    Form9.Command1.Text = "Mother is Individual Highlighted in List"
                    Form9.Text = "Select Mother" 'on option task
                    Form9.cmdenterind.Text = "Mother NOT listed - enter person's details now"
                    Form9.Command3.Text = "Mother's Name is Unknown"
                    Form9.Command4.Text = "Mother is Assumed to Exist"


                End If
                Form9.Command3.Visible = True
                Form9.Command3.Enabled = True
                Form9.Command4.Enabled = True

                For i = 1 To ilast
                    If UCase(zsex(i)) = "F" Then
                        part1.Value = surfore(i)  'starts with surname so can sort
                        ' RTrim removes spaces only, so a field padded with Chr(0) still has
                        ' length. The Asc test rejects it. The birth date wins, and the death date
                        ' is shown only when there is no usable birth date.
                        If Len(RTrim(birthd(i))) > 0 AndAlso Asc(Left(birthd(i), 1)) > 0 Then
                            part2.Value = "b " & RTrim(birthd(i))
                        Else
                            If Len(RTrim(deathd(i))) > 0 AndAlso Asc(Left(deathd(i), 1)) > 0 Then
                                part2.Value = "d " & RTrim(deathd(i))
                            Else
                                part2.Value = ""
                            End If
                        End If

                        ' The record number i is always the last field of each row.
                        part3.Value = CStr(i)

                        a = part1.Value & " " & part2.Value & " " & part3.Value
                        Form9.List1.Items.Add((a))
                    End If 'female
                Next i
            Case "malespouse", "malespouse3", "amendmale", "malespouse from add parents", "malespouse from newfamily" 'task
                If task <> "amendmale" Then
                    Form9.Command1.Text = "Man is Individual Highlighted in List"
                    Form9.Text = "Select Male Partner/Husband" 'on option task
                Else
                    Form9.Command1.Text = "Exchange with Man Highlighted in List"
                    Form9.Text = "Select Replacement Partner/Spouse" 'on option task

                End If
                Form9.cmdenterind.Text = "Man NOT listed - enter person's details now"
                Form9.Command3.Text = "Man's Name is Unknown"
                Form9.Command4.Text = "Man is Assumed to Exist"
                If task = "malespouse from add parents" Then
                    Form9.Command1.Text = "Father is Individual Highlighted in List"
                    Form9.Text = "Select Father" 'on option task
                    Form9.cmdenterind.Text = "Father NOT listed - enter person's details now"
                    Form9.Command3.Text = "Father's Name is Unknown"
                    Form9.Command4.Text = "Father is Assumed to Exist"

                End If
                Form9.Command3.Visible = True
                Form9.Command3.Enabled = True
                Form9.Command4.Enabled = True

                For i = 1 To ilast
                    If UCase(zsex(i)) = "M" Then
                        part1.Value = surfore(i) 'starts with surname so can sort

                        If Len(RTrim(birthd(i))) > 0 AndAlso Asc(Left(birthd(i), 1)) > 0 Then
                            part2.Value = "b " & RTrim(birthd(i))
                        Else
                            If Len(RTrim(deathd(i))) > 0 AndAlso Asc(Left(deathd(i), 1)) > 0 Then
                                part2.Value = "d " & RTrim(deathd(i))
                            Else
                                part2.Value = ""
                            End If
                        End If

                        part3.Value = CStr(i)

                        a = part1.Value & " " & part2.Value & " " & part3.Value
                        Form9.List1.Items.Add((a))
                    End If 'male
                Next i

            Case "newchild", "child from add parents", "child from newfamily", "add sibling"
                If task = "add sibling" Then
                    Form9.Text = "Select Sibling to Be Added"
                    Form9.Command1.Text = "Sibling is Individual Highlighted in List"
                    Form9.Command3.Text = "Sibling's Name is Unknown"
                    Form9.cmdenterind.Text = "Sibling NOT listed - enter person's details now"
                Else
                    Form9.Text = "Select Child to Be Added"
                    Form9.Command1.Text = "Child is Individual Highlighted in List"
                    Form9.Command3.Text = "Child's Name is Unknown"
                    Form9.cmdenterind.Text = "Child NOT listed - enter person's details now"
                End If


                ' Command4 is hidden for children and siblings. The spouse branches enable it
                ' again but do not set Visible, so it stays hidden after one of these tasks.
                Form9.Command4.Enabled = False
                Form9.Command4.Visible = False


                For i = 1 To ilast

                    ' Only people whose famc is 0 or equals their fama are offered.
                    If famc(i) = 0 Or famc(i) = fama(i) Then
                        part1.Value = surfore(i)
                        If Len(RTrim(birthd(i))) > 0 AndAlso Asc(Left(birthd(i), 1)) > 0 Then
                            part2.Value = "b " & RTrim(birthd(i))
                        Else
                            If Len(RTrim(deathd(i))) > 0 AndAlso Asc(Left(deathd(i), 1)) > 0 Then
                                part2.Value = "d " & RTrim(deathd(i))
                            Else
                                part2.Value = ""
                            End If
                        End If
                        part3.Value = CStr(i)
                        a = part1.Value & " " & part2.Value & " " & part3.Value
                        Form9.List1.Items.Add((a))
                    End If 'not already child
                Next i
        End Select

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default


    End Sub

    ''' <summary>
    ''' Any failing step is skipped by Resume Next and the rest still runs. An undersized options
    ''' array therefore fails silently.
    ''' </summary>
    Sub initialoptions()
        On Error GoTo badinput
        ' Margins are stored in inches, in the order left, top, right, bottom, as setoptions reads
        ' them back.
        options(1) = (1.0)

        lmarg = 1 'INCHES
        options(2) = (1.0)

        tmarg = 1
        options(3) = (1.0)

        rmarg = 1
        options(4) = (1.0)

        bmarg = 1

        options(5) = ""
        options(5) = Form1.Font.Name ' if not a true font name, printer default will be used
        options(6) = (18)
        titlefontsize = 18

        options(7) = (10)
        textfontsize = 10
        'descendant report options default values at end of section - start 81

        options(11) = (10) 'form3print default level value

        'group 1 - titles  letters bold, italic underline = 1 for selected 0 otherwise
        'only ever appear - not currently available for older ancestors

        options(12) = (0.6)

        options(13) = 0 'surname
        options(14) = 0  'former surname
        options(15) = 0  'forenamM
        options(16) = 0  'maiden name
        options(17) = 1  'added record notice
        options(18) = 1  'added paragraph notice
        options(19) = 0 'generation
        options(20) = 1 'initial
        options(21) = 0  'pa's surname

        'group 2 = AUXILIARY details
        'can appear in short text for each person

        options(22) = 1  'info line
        options(23) = 0  'photo, link or link withinfo
        options(24) = 4 'full ages
        options(25) = 0 'combined marriage and divorce date/place
        options(26) = 1 'combined birth and baptism dates
        options(27) = "m" 'vessel marker

        'group 3 - DMAIN PERSONAL DETAILS
        'appear in all parts, but display will depend on prefered vers option

        options(79) = 0  'preferred display version

        options(31) = (6)
        options(32) = 0
        options(33) = 0
        options(34) = 0
        'end of group 3
        options(41) = 0

        'DESCENDANT REPORT DEFAULT OPTIONS

        Dim j As Short
        ' Option 79 set above is overwritten by the 70 to 79 loop below.
        options(81) = 0
        For j = 82 To 85
            options(j) = (1)
        Next
        For j = 86 To 90
            options(j) = (2) '20mm and 30mm left and right spacing
        Next
        For j = 91 To 100
            options(j) = ""
        Next
        ' user-defined repeat fields and parameters
        'Not set - extra blank lines
        For j = 51 To 69
            ' The favourites in 60 to 69 are cleared here as well, matching the emptied menu list
            ' at the end.
            options(j) = ""
        Next

        ' blank user-defined repeat fields, font and investigate flags, others
        For j = 70 To 79
            options(j) = 0
        Next

        ' This must come after the 91 to 100 loop, which would otherwise blank it.
        options(91) = "alefbet"

        'set page setting defaults
        PrintPageSettings.Margins.Left = CInt(lmarg * 100)
        ' Margins are in hundredths of an inch, so 1 inch becomes 100.
        PrintPageSettings.Margins.Right = CInt(rmarg * 100)
        PrintPageSettings.Margins.Top = CInt(tmarg * 100)
        ' The millimetre copies below use 25.4 mm per inch, so 1 inch gives 25.4.
        PrintPageSettings.Margins.Bottom = CInt(bmarg * 100)
        'initial conversion only
        lmargmm = 25.4 * lmarg : rmargmm = 25.4 * rmarg : tmargmm = 25.4 * tmarg : bmargmm = 25.4 * bmarg

        curname = PrintPageSettings.PaperSize.PaperName
        curprinter = PrintPageSettings.PrinterSettings.PrinterName
        curorient = "portrait"
        curorient = "portrait"
        ' PaperSize is also in hundredths of an inch. For example, 850 wide minus 100 and 100
        ' gives 650. Margins wider than the paper give a negative value.
        printablewidth = CShort(PrintPageSettings.PaperSize.Width - PrintPageSettings.Margins.Left - PrintPageSettings.Margins.Right)
        printableheight = CShort(PrintPageSettings.PaperSize.Height - PrintPageSettings.Margins.Top - PrintPageSettings.Margins.Bottom)
        Form1.mnufavcombo1.Items.Clear()
        Exit Sub
badinput:
        Resume Next
    End Sub

    Sub Main_Renamed()
        ' Start-up: every copy is the introductory version (nothing records a registration), the
        ' program's folder is the one saves warn against, then default options and recent files.
        intro = "true"
        initdir = My.Application.Info.DirectoryPath
        initialoptions()
        GetRecentFiles()
    End Sub

    Sub setoptions()
        On Error GoTo wrongfile

        'reset unused numbers to 0 so loops won't default to family tree
        'added 17-12-2006 for v401b
        Dim j As Short
        ' Val of a blank or non-numeric entry is 0, so such entries become a true numeric 0.
        For j = 70 To 79
            If VB.Val(options(j)) = 0 Then options(j) = 0
        Next
        For j = 21 To 25
            If VB.Val(options(j)) = 0 Then options(j) = 0
        Next
        'end of v401b additions
        'check for case where all the boxes unchecked ?? desc report and ext biography not selected
        If options(22) = 0 And options(23) = 0 And options(24) = 0 Then
            options(22) = 1 : options(24) = 4
        End If

        ' Option Strict is off, so non-numeric text here raises a conversion error. The wrongfile
        ' handler then falls back to defaults.
        lmarg = options(1)
        tmarg = options(2)
        rmarg = options(3)
        bmarg = options(4)
        titlefontsize = options(6)
        textfontsize = options(7)

        'reset the printing margins, now that the values have been set
        PrintPageSettings.Margins.Left = CInt(lmarg * 100)
        PrintPageSettings.Margins.Right = CInt(rmarg * 100)
        PrintPageSettings.Margins.Top = CInt(tmarg * 100)
        PrintPageSettings.Margins.Bottom = CInt(bmarg * 100)
        'initial conversion only
        lmargmm = 25.4 * lmarg : rmargmm = 25.4 * rmarg : tmargmm = 25.4 * tmarg : bmargmm = 25.4 * bmarg
        curname = PrintPageSettings.PaperSize.PaperName
        curprinter = PrintPageSettings.PrinterSettings.PrinterName
        curorient = "portrait"  'later

        printablewidth = CShort(PrintPageSettings.PaperSize.Width - PrintPageSettings.Margins.Left - PrintPageSettings.Margins.Right)
        printableheight = CShort(PrintPageSettings.PaperSize.Height - PrintPageSettings.Margins.Top - PrintPageSettings.Margins.Bottom)

        Dim mattchk As Boolean
        mattchk = False
        Dim foo As System.Drawing.FontFamily
        ' The name comparison is case-sensitive.
        For Each foo In System.Drawing.FontFamily.Families
            If foo.Name = "Alefbet" Then mattchk = True : Exit For
        Next
        ' The missing font is reported only when option 41 is 2. Options 15 and 34 are cleared
        ' with it.
        If mattchk = False Then If options(41) = 2 Then MsgBox("The hebrew name facility has been disabled, as the hebrew font is not installed on this computer", MsgBoxStyle.Information, "Hebrew font missing") : options(41) = 0 : options(15) = 0 : options(34) = 0

        'else try to set the language fonts
20:
        ' Handlers 30 and 31 resume here with option 41 set to 0, so Case 0 hides the name field.
        Select Case options(41)
            Case 0 ' english
                Form3exp.Label11(1).Visible = False
                Form3exp.Text14.Visible = False
                options(34) = 0

            Case 1
                Form3exp.Label11(1).Visible = True
                Form3exp.Text14.Visible = True
                Form3exp.Label11(1).Text = "Religious/ Foreign Name"
                Form3exp.Text14.Font = VB6.FontChangeName(Form3exp.Text14.Font, "MS Sans Serif")
                Form3exp.Text14.Font = VB6.FontChangeSize(Form3exp.Text14.Font, 8.25)

            Case 2
                'hebrew
                Form3exp.Label11(1).Visible = True
                Form3exp.Text14.Visible = True
                Form3exp.Label11(1).Text = "Hebrew Name"
                ' This handler covers only the two font changes and is switched back straight
                ' after them.
                On Error GoTo 30  'added due to intermitant error due to label bold
                Form3exp.Text14.Font = VB6.FontChangeName(Form3exp.Text14.Font, "Alefbet")
                Form3exp.Text14.Font = VB6.FontChangeSize(Form3exp.Text14.Font, 12)
                On Error GoTo wrongfile
                Exit Select


            Case 3
                Form3exp.Label11(1).Visible = True
                Form3exp.Text14.Visible = True
                Form3exp.Label11(1).Text = "Religious/ Foreign Name"
                On Error GoTo 31
                ' Option 91 holds the font name for this case.
                Form3exp.Text14.Font = VB6.FontChangeName(Form3exp.Text14.Font, options(91))
                Form3exp.Text14.Font = VB6.FontChangeSize(Form3exp.Text14.Font, 8.25)
                On Error GoTo wrongfile


        End Select


        'Setup of the repeat field buttons

        'blank field will be ignored, not set equal 
        If Trim(options(51)) <> "" Then surrepeat = Trim(options(51)) : Form3exp.cmdsurrep.Enabled = True
        ' As with option 51, a blank entry leaves the previous repeat value and button state
        ' unchanged.
        If Trim(options(52)) <> "" Then addrepeat = Trim(options(52)) : Form3exp.cmdaddrep.Enabled = True
        If Trim(options(53)) <> "" Then phorepeat = Trim(options(53)) : Form3exp.cmdphorep.Enabled = True
        If Trim(options(54)) <> "" Then plarepeat = Trim(options(54)) : Form3exp.cmdplarep.Enabled = True
        If Trim(options(55)) <> "" Then dplrepeat = Trim(options(55)) : Form3exp.cmddplrep.Enabled = True
        If Trim(options(56)) <> "" Then bplrepeat = Trim(options(56)) : Form3exp.cmdbplrep.Enabled = True

        'displays the favourites
        Form1.mnufavcombo1.Items.Clear()
        Form1.mnufav.Visible = False
        ' Only entries with a numeric value above 0 are listed. All ten are blanked after reading,
        ' so a second call does not list them again.
        For j = 60 To 69
            If VB.Val(options(j)) > 0 Then
                Form1.mnufavcombo1.Items.Add((options(j)))
            End If
            options(j) = ""
        Next
        If Form1.mnufavcombo1.Items.Count > 0 Then Form1.mnufav.Visible = True
        Form1.Label2.Text = "Data and option parameters now loaded ... Click on a name or ... select from the menu or toolbar"

        Exit Sub

wrongfile:
        ' Error 380 shows the message and continues after the failing statement. The message names
        ' the font in option 5, even when another font caused the error.
        If Err.Number = 380 Then
            MsgBox(options(5) & " font, specified in your parameter file, is not available - your printer default font will be used instead", MsgBoxStyle.Information, "Missing printer font") : Resume Next
        End If
        ' Error 482, a printer error, is passed over and the next statement runs. .NET raises it as
        ' InvalidPrinterException, for example when no printer is installed.
        If Err.Number = 482 Or TypeOf Err.GetException() Is System.Drawing.Printing.InvalidPrinterException Then Resume Next
        ' Any other error replaces every option with the defaults. The label text then leaves out
        ' the option parameters.
        MsgBox("An error was detected in your parameter file - Teltaro will use default settings", MsgBoxStyle.Information, "Parameter file error")
        initialoptions()
        Form1.Label2.Text = "Data now loaded ... Click on a name or ... select from the menu or toolbar"
        Err.Clear()


        ' Handlers 30 and 31 below turn off the foreign-name field and its options before
        ' rerunning the Select from label 20.
        Exit Sub
30:     MsgBox("The hebrew name facility has been disabled, as the hebrew font is not installed", MsgBoxStyle.Information, "Hebrew font missing") : options(41) = 0 : options(15) = 0 : options(34) = 0 : Resume 20
31:     If Err.Number = 482 Then Resume Next
        ' Error 482 during the font change continues. Any other error disables the field.
        MsgBox(options(91) & " screen/printer font, specified in your parameter file, is not available - so the religious/foreign name option has been disabled", MsgBoxStyle.Information, "Missing font") : options(41) = 0 : options(15) = 0 : options(34) = 0 : Resume 20

    End Sub

    Sub widths()


    End Sub

End Module
