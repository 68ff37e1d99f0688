' Reads a GEDCOM-style genealogy file and lists the relatives of a chosen person. stringmake reads
' the file picked in CMDialog1Open, adds a type letter to numeric cross-reference IDs and collects
' individual and family IDs into indistring and famstring. stringfind turns an ID back into its
' array index. exclude runs listclick for the other people listed in List4 before running the
' comparison, and allrellist pairs the selected person with every individual to fill List5. The
' routines share form-level state such as idsel, ilast and the name and date arrays, and both
' loops overwrite idsel.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Friend Class Form1
	Inherits System.Windows.Forms.Form
    Public Sub stringmake(ByRef a As String)
        ' With Resume Next, any failing statement is skipped and reading carries on, so a bad line
        ' does not stop the scan.
        On Error GoTo ErrHandler
        ' Releases file number 1 before it is reused, since every read below goes through that
        ' number.
        FileClose(1)
        FileOpen(1, CMDialog1Open.FileName, OpenMode.Input)
        Do
            a = LineInput(1)

            a = Trim(a) 'strip off any leading/trailing spaces (which LOF doesn't like.)

            ' Example: "0 @12@ INDI" becomes "0 @I12@ INDI". Once the letter is added the line
            ' starts "0 @I", so the FAM and SUBM tests below cannot add a second letter.
            If (VB.Left(a, 4) = "0 @0" Or VB.Left(a, 4) = "0 @1" Or VB.Left(a, 4) = "0 @2" Or VB.Left(a, 4) = "0 @3" Or VB.Left(a, 4) = "0 @4" Or VB.Left(a, 4) = "0 @5" Or VB.Left(a, 4) = "0 @6" Or VB.Left(a, 4) = "0 @7" Or VB.Left(a, 4) = "0 @8" Or VB.Left(a, 4) = "0 @9") _
                And InStr(a, "INDI") > 0 Then
                a = VB.Left(a, 3) & "I" & Mid(a, 4)
            End If
            If (VB.Left(a, 4) = "0 @0" Or VB.Left(a, 4) = "0 @1" Or VB.Left(a, 4) = "0 @2" Or VB.Left(a, 4) = "0 @3" Or VB.Left(a, 4) = "0 @4" Or VB.Left(a, 4) = "0 @5" Or VB.Left(a, 4) = "0 @6" Or VB.Left(a, 4) = "0 @7" Or VB.Left(a, 4) = "0 @8" Or VB.Left(a, 4) = "0 @9") _
            And InStr(a, "FAM") > 0 Then
                a = VB.Left(a, 3) & "F" & Mid(a, 4)
            End If


            If (VB.Left(a, 4) = "0 @0" Or VB.Left(a, 4) = "0 @1" Or VB.Left(a, 4) = "0 @2" Or VB.Left(a, 4) = "0 @3" Or VB.Left(a, 4) = "0 @4" Or VB.Left(a, 4) = "0 @5" Or VB.Left(a, 4) = "0 @6" Or VB.Left(a, 4) = "0 @7" Or VB.Left(a, 4) = "0 @8" Or VB.Left(a, 4) = "0 @9") _
                And InStr(a, "SUBM") > 0 Then
                a = VB.Left(a, 3) & "S" & Mid(a, 4)
            End If

            ' Pointer lines keep their first 8 characters and get the letter at position 9, e.g.
            ' "1 FAMC @3@" becomes "1 FAMC @F3@", matching the renamed family records.
            If VB.Left(a, 9) = "1 FAMC @0" Or VB.Left(a, 9) = "1 FAMC @1" Or VB.Left(a, 9) = "1 FAMC @2" Or VB.Left(a, 9) = "1 FAMC @3" Or VB.Left(a, 9) = "1 FAMC @4" Or VB.Left(a, 9) = "1 FAMC @5" Or VB.Left(a, 9) = "1 FAMC @6" Or VB.Left(a, 9) = "1 FAMC @7" Or VB.Left(a, 9) = "1 FAMC @8" Or VB.Left(a, 9) = "1 FAMC @9" Then
                a = VB.Left(a, 8) & "F" & Mid(a, 9)
            End If
            If VB.Left(a, 9) = "1 FAMS @0" Or VB.Left(a, 9) = "1 FAMS @1" Or VB.Left(a, 9) = "1 FAMS @2" Or VB.Left(a, 9) = "1 FAMS @3" Or VB.Left(a, 9) = "1 FAMS @4" Or VB.Left(a, 9) = "1 FAMS @5" Or VB.Left(a, 9) = "1 FAMS @6" Or VB.Left(a, 9) = "1 FAMS @7" Or VB.Left(a, 9) = "1 FAMS @8" Or VB.Left(a, 9) = "1 FAMS @9" Then
                a = VB.Left(a, 8) & "F" & Mid(a, 9)
            End If

            ' HUSB, WIFE and CHIL point at individuals, so they get "I" like the INDI records.
            If VB.Left(a, 9) = "1 HUSB @0" Or VB.Left(a, 9) = "1 HUSB @1" Or VB.Left(a, 9) = "1 HUSB @2" Or VB.Left(a, 9) = "1 HUSB @3" Or VB.Left(a, 9) = "1 HUSB @4" Or VB.Left(a, 9) = "1 HUSB @5" Or VB.Left(a, 9) = "1 HUSB @6" Or VB.Left(a, 9) = "1 HUSB @7" Or VB.Left(a, 9) = "1 HUSB @8" Or VB.Left(a, 9) = "1 HUSB @9" Then
                a = VB.Left(a, 8) & "I" & Mid(a, 9)
            End If
            If VB.Left(a, 9) = "1 WIFE @0" Or VB.Left(a, 9) = "1 WIFE @1" Or VB.Left(a, 9) = "1 WIFE @2" Or VB.Left(a, 9) = "1 WIFE @3" Or VB.Left(a, 9) = "1 WIFE @4" Or VB.Left(a, 9) = "1 WIFE @5" Or VB.Left(a, 9) = "1 WIFE @6" Or VB.Left(a, 9) = "1 WIFE @7" Or VB.Left(a, 9) = "1 WIFE @8" Or VB.Left(a, 9) = "1 WIFE @9" Then
                a = VB.Left(a, 8) & "I" & Mid(a, 9)
            End If
            If VB.Left(a, 9) = "1 CHIL @0" Or VB.Left(a, 9) = "1 CHIL @1" Or VB.Left(a, 9) = "1 CHIL @2" Or VB.Left(a, 9) = "1 CHIL @3" Or VB.Left(a, 9) = "1 CHIL @4" Or VB.Left(a, 9) = "1 CHIL @5" Or VB.Left(a, 9) = "1 CHIL @6" Or VB.Left(a, 9) = "1 CHIL @7" Or VB.Left(a, 9) = "1 CHIL @8" Or VB.Left(a, 9) = "1 CHIL @9" Then
                a = VB.Left(a, 8) & "I" & Mid(a, 9)
            End If

            ' Reading stops at the trailer even if more lines follow it.
            If a = "0 TRLR" Then
                Exit Do
            End If

            ' Mid(a, 5) drops the level digit, space, "@" and type letter, then the text is cut at
            ' the next "@": "0 @I12@ INDI" leaves "12". Each ID fills the current top slot and the
            ' array then grows by one, so the last slot stays empty. Because of ElseIf, an INDI
            ' line is never also stored as a family.
            If VB.Left(a, 1) = "0" And InStr(a, "INDI") > 0 Then 'find all individuals
                a = Mid(a, 5)
                If InStr(a, "@") > 0 Then a = VB.Left(a, InStr(a, "@") - 1)
                indistring(UBound(indistring)) = a
                ReDim Preserve indistring(UBound(indistring) + 1)
            ElseIf VB.Left(a, 1) = "0" And InStr(a, "FAM") > 0 Then 'find all families
                a = Mid(a, 5)
                If InStr(a, "@") > 0 Then a = VB.Left(a, InStr(a, "@") - 1)
                famstring(UBound(famstring)) = a
                ReDim Preserve famstring(UBound(famstring) + 1)
            End If
        Loop Until EOF(1)

        FileClose(1)

        ' Clears famc for individuals 1 to ilast once the file has been read.
        For n = 1 To ilast
            famc(n) = 0 ' mark that family with individual ID of n, has not been done.
        Next n
        Exit Sub
ErrHandler: 'User pressed Cancel button
        Resume Next
    End Sub

    ''' <summary>
    ''' Linear search from index 1; index 0 is never checked. On a match the loop leaves ineery at
    ''' that index, otherwise it ends at UBound + 1. Str adds a leading space, so a match at 2 gives
    ''' " 2" and a miss on a 3-slot array gives " 4".
    ''' </summary>
    Public Sub stringfind(ByRef a As String, ByRef param1() As String)
        Dim ineery As Short
        For ineery = 1 To UBound(param1)
            If param1(ineery) = a Then Exit For
        Next ineery
        a = Str(ineery)
    End Sub

    Public Sub exclude(ByRef n2 As Short)
        Dim I As Short

        ' ms becomes 33 only when it was -31; any other value gives 34.
        If ms = -31 Then

            ms = 33
        Else
            ms = 34
        End If

        ' Starts at item 1, so item 0 is never processed, and skips the caller's item n2.
        For I = 1 To List4.Items.Count - 1
            If I <> n2 Then
                If InStr(VB6.GetItemString(List4, I), "[") > 0 Then
                    ' Val reads the digits after "[" and stops at the first non-digit: "Smith,
                    ' John [42] (b 1900)" gives 42. The result becomes idsel, which listclick then
                    ' works on.
                    idsel = Val(Mid(VB6.GetItemString(List4, I), InStr(VB6.GetItemString(List4, I), "[") + 1))


                    listclick()
                End If
            End If
        Next I
        ' Runs the comparison after every other listed person has been passed to listclick, then
        ' selects n2 again in List4.
        cmdcomp_Click(cmdcomp, New System.EventArgs())
        List4.SelectedIndex = n2
    End Sub

    Public Sub allrellist()
        Dim first As Short
        Dim I As Short
        Dim incomplete As Boolean

        On Error GoTo ErrHandler

        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor


        Label2.Text = "Data is being processed for display ... please be patient!"

        List5.Items.Clear()

        Picture1.Visible = False
        List2.Visible = False
        List3.Visible = False
        List4.Visible = False
        List1.Visible = False
        List6.Visible = False

        ' The font is changed only when options(5) names one; otherwise List5 keeps its current
        ' font.
        If options(5) <> "" Then List5.Font = VB6.FontChangeName(List5.Font, CStr(options(5)))

        Text1.Visible = False

        Dim myFullName, myBirth, myIDnumber As String

        'this is the text for the heading of the printed list
        myFullName = Trim(forenm(idsel)) & " " & Trim(surnm(idsel))
        ' The heading shows the birth date if there is one, else the death date, else nothing.
        If Len(Trim(birthd(idsel))) > 0 Then
            myBirth = "(b " & Trim(birthd(idsel)) & ")"
        ElseIf Len(Trim(deathd(idsel))) > 0 Then
            myBirth = "(d " & Trim(deathd(idsel)) & ")"
        Else
            myBirth = ""
        End If
        myIDnumber = " [" & CStr(idsel) & "] "
        nameitem = myFullName & " " & myIDnumber & " " & myBirth
        List5.Items.Add("  List of Relatives of " & nameitem)

        ' first keeps the selected person, because idsel and firstp are overwritten inside the
        ' loop.
        firstp = idsel
        first = firstp


        For I = 1 To ilast

            Label2.Text = "Data is being processed for display ... please be patient!"

            ' Placeholder entries whose names start "spouse", "child ", "(unkno" or "(perso" are
            ' skipped by jumping to the loop end.
            If VB.Left(foresur(I), 6) = "spouse" Or VB.Left(foresur(I), 6) = "child " Or VB.Left(foresur(I), 6) = "(unkno" Or VB.Left(foresur(I), 6) = "(perso" Then _
            GoTo 992

            ' firstp is set back to the selected person on every pass, so each listclickpre2 call
            ' pairs that same person with I.
            firstp = first
            If I <> firstp Then
                secondp = I
                ' idsel now follows the loop, so afterwards it holds the last person processed,
                ' not the one originally selected.
                idsel = secondp
                myFullName = Trim(surnm(I)) & ", " & Trim(forenm(I))
                ' In this loop a date must be longer than one character to show, while the heading
                ' accepts any non-empty date.
                If Len(Trim(birthd(I))) > 1 Then
                    myBirth = "(b " & Trim(birthd(I)) & ")"
                ElseIf Len(Trim(deathd(I))) > 1 Then
                    myBirth = "(d " & Trim(deathd(I)) & ")"
                Else
                    myBirth = ""
                End If
                myIDnumber = " [" & CStr(I) & "] "
                nameitem = myFullName & " " & myIDnumber & " " & myBirth
                ' nameitem is set just before this call, so it holds the "Surname, Forename [I] (b
                ' ...)" line for this person.
                listclickpre2()

            End If

992:

        Next I

        ' Uses first because idsel no longer holds the selected person.
        Label2.Text = "List of relatives of " & foresur(first)
        If incomplete Then Label2.Text = Label2.Text & " (some entries could not be processed)"

        List5.BringToFront()

        Cursor.Current = System.Windows.Forms.Cursors.Default


        btnchartclose.Visible = True
        Button30.Visible = False
        Button31.Visible = False
        Command11.Visible = True
        List5.Visible = True

        Exit Sub
' Any error sets incomplete and resumes at the next statement, so processing goes on and the label
' reports that some entries failed.
ErrHandler:
        'User pressed Cancel button
        incomplete = True
        Resume Next
    End Sub
End Class
