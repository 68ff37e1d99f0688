' Normalises free-text dates and fills the family display forms from the shared person and family
' arrays. checkdates rewrites a date text in place and writes its normalised form to a second
' ByRef string. It works in up to three rounds, each reusing one TryDate block, and a pass value
' tells that block where to go when a try fails. form18fill builds Form1's wide family group panel
' by walking from one person out to partners, parents, grandparents and great-grandparents. It
' hands each group of relatives to sibchild, hsibchild and childgrandchild, which only append
' formatted lines to the ListBoxes they are given, so form18fill clears those lists first and must
' set wfgp before any hsibchild call. form3fill and form3modfill copy one person's fields into the
' detail forms Form3exp and Form3mod.
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Module MODULE21
    ''' <summary>
    ''' Reads olddate, changes it as the rounds go, and sets newdate to one of these: a full date as
    ''' day, short month and year; a month and year; or a year alone, each possibly led by "c ",
    ''' "Bef ", "Aft " or a quarter's month text. It can also set "?" for an unknown marker or "Not
    ''' recognised". The raw text is tried first, then a cleaned copy, then prefix and
    ''' trailing-slash handling, and the sub leaves as soon as newdate is set. Because olddate is
    ''' ByRef, the caller's variable holds the cleaned and stripped text afterwards.
    ''' </summary>
    Public Sub checkdates(ByRef olddate As String, ByRef newdate As String)
        ' A failure in any statement, for example CDate on text the parser cannot handle, carries
        ' on with the next statement instead of leaving the sub.
        On Error Resume Next
        Dim i As Short
        Dim j As Short
        Dim transtext As String = ""
        olddate = Trim(olddate)
        ' Every dot becomes a slash, so "Bef. 1850" reaches the prefix table as "Bef/ 1850" and
        ' "12.5.1850" becomes "12/5/1850". This is why the table below holds slash forms such as
        ' "BEF/", "C/" and "1Q/".
        Do While InStr(olddate, ".") > 0
            j = InStr(olddate, ".")
            olddate = Left(olddate, j - 1) & "/" & Mid(olddate, j + 1)
        Loop
        ' pass records which round is running. When the shared TryDate block fails, a value of 1
        ' sends control to CleanUp and a value of 2 sends it to Prefixes.
        Dim pass As Short = 1
        GoTo TryDate

CleanUp:
        ' A question mark alone, or UNKNOWN or UNK in any letter case, goes straight to "?"
        ' without any parsing.
        If olddate = "?" Or UCase(olddate) = "UNKNOWN" Or UCase(olddate) = "UNK." Or UCase(olddate) = "UNK" Then
            newdate = "?"
            Exit Sub
        End If
        ' A trailing question mark marks the date as approximate and only that one character is
        ' removed. For example, "May 1850?" is tried as "May 1850" and comes out as "c May 1850".
        If Right(olddate, 1) = "?" Then
            transtext = "c "
            olddate = Left(olddate, Len(olddate) - 1)
        End If
        ' Only the first X, in either case, is replaced by 5, and the date is marked "c ". "185x"
        ' becomes "1855" and gains the "c " qualifier once a later try parses it, while a second X
        ' stays in the text.
        If InStr(UCase(olddate), "X") > 0 Then
            transtext = "c "
            j = InStr(UCase(olddate), "X")
            olddate = Left(olddate, j - 1) & "5" & Mid(olddate, j + 1)
        End If
        ' Ordinal endings are removed so that "4th May 1850" becomes "4 May 1850". The same
        ' letters are removed anywhere they appear in the text, not only after a number, except
        ' that "ND" stays while "AROUND" appears.
        Do While InStr(UCase(olddate), "TH") > 0
            j = InStr(UCase(olddate), "TH")
            olddate = Left(olddate, j - 1) & Mid(olddate, j + 2)
        Loop
        Do While InStr(UCase(olddate), "RD") > 0
            j = InStr(UCase(olddate), "RD")
            olddate = Left(olddate, j - 1) & Mid(olddate, j + 2)
        Loop
        Do While InStr(UCase(olddate), "ND") > 0 And InStr(UCase(olddate), "AROUND") = 0
            j = InStr(UCase(olddate), "ND")
            olddate = Left(olddate, j - 1) & Mid(olddate, j + 2)
        Loop
        ' The whole loop is skipped when "UST" or "POST" appears anywhere in the text, so AUGUST
        ' and POST are never shortened. In that case any "st" ending elsewhere in the text also stays.
        Do While InStr(UCase(olddate), "ST") > 0 And InStr(UCase(olddate), "UST") = 0 And InStr(UCase(olddate), "POST") = 0
            j = InStr(UCase(olddate), "ST")
            olddate = Left(olddate, j - 1) & Mid(olddate, j + 2)
        Loop
        ' All cleanup steps have now run, so the tidied text is tried again, and a failure this
        ' time moves on to Prefixes. For example, "2nd Qtr 1850" has lost "nd" above and reaches
        ' the prefix table as "2 Qtr 1850", where "2 QTR" matches.
        pass = 2
        GoTo TryDate

' This is reached only after both the raw and the cleaned text failed to parse. A known leading
' word or code is stripped and turned into a qualifier, then the remainder is parsed. If no prefix
' leads to a date, trailing slash forms are tried, and failing those the answer is "Not
' recognised".
Prefixes:
        ' texttest and pretext are parallel tables, so entry n's leading text maps to entry n's
        ' qualifier. Only slots 1 to 37 are filled and read. The assignments are written out of
        ' order, but only the index matters, because the loop tests entries from index 1 upward.
        ReDim texttest(40), pretext(40)
        ' Each longer form has a lower index than any shorter form it begins with (CIRCA 1, CIRC/
        ' 2, CIRC 3, CIR/ 4, CIR 34, C/ 35, C 36). So "Circa 1850" is stripped as a whole word
        ' rather than leaving "a 1850" after CIRC. The same ordering puts BEFORE before BEF/ and
        ' BEF, PRE/ before PRE, and 1 QTR before 1 Q.
        texttest(1) = "CIRCA" : pretext(1) = "c "
        texttest(3) = "CIRC" : pretext(3) = "c "
        texttest(35) = "C/" : pretext(35) = "c "
        texttest(36) = "C" : pretext(36) = "c "
        texttest(5) = "BEFORE" : pretext(5) = "Bef "
        texttest(6) = "BEF/" : pretext(6) = "Bef "
        texttest(7) = "BEF" : pretext(7) = "Bef "
        texttest(8) = "PRE/" : pretext(8) = "Bef "
        texttest(9) = "AFTER" : pretext(9) = "Aft "
        texttest(10) = "AFT/" : pretext(10) = "Aft "
        texttest(11) = "AFT" : pretext(11) = "Aft "
        ' POST can match here only because the ST loop in CleanUp is skipped whenever POST
        ' appears; otherwise the text would arrive as "PO".
        texttest(12) = "POST" : pretext(12) = "Aft "
        texttest(13) = "ABOUT" : pretext(13) = "c "
        texttest(14) = "ABT/" : pretext(14) = "c "
        texttest(15) = "ABT" : pretext(15) = "c "
        ' Quarter codes give a qualifier that already holds the quarter's first month. A remainder
        ' that is a year alone and reaches the 1 JAN fallback therefore comes out as, for example,
        ' "c Apr 1850" for "2Q. 1850".
        texttest(16) = "1Q/" : pretext(16) = "c Jan "
        texttest(17) = "2Q/" : pretext(17) = "c Apr "
        texttest(18) = "3Q/" : pretext(18) = "c Jul "
        texttest(19) = "4Q/" : pretext(19) = "c Oct "
        texttest(20) = "PRE" : pretext(20) = "Bef "
        ' A leading question mark also means approximate, so "?1850" keeps "1850" and gets "c ". A
        ' question mark on its own never gets here, because CleanUp has already answered it.
        texttest(21) = "?" : pretext(21) = "c "
        texttest(22) = "1QTR" : pretext(22) = "c Jan "
        texttest(23) = "2QTR" : pretext(23) = "c Apr "
        texttest(24) = "3QTR" : pretext(24) = "c Jul "
        texttest(25) = "4QTR" : pretext(25) = "c Oct "
        texttest(26) = "1 QTR" : pretext(26) = "c Jan "
        texttest(27) = "2 QTR" : pretext(27) = "c Apr "
        texttest(28) = "3 QTR" : pretext(28) = "c Jul "
        texttest(29) = "4 QTR" : pretext(29) = "c Oct "
        texttest(30) = "1 Q" : pretext(30) = "c Jan "
        texttest(31) = "2 Q" : pretext(31) = "c Apr "
        texttest(32) = "3 Q" : pretext(32) = "c Jul "
        texttest(33) = "4 Q" : pretext(33) = "c Oct "
        texttest(2) = "CIRC/" : pretext(2) = "c "
        texttest(34) = "CIR" : pretext(34) = "c "
        texttest(4) = "CIR/" : pretext(4) = "c "
        ' AROUND is the last entry. The ND loop in CleanUp leaves all ND letters alone while
        ' AROUND is present, so the word still reads AROUND when it reaches this table.
        texttest(37) = "AROUND" : pretext(37) = "c "
        ' When an entry matches, its text and any following spaces are removed, and its qualifier
        ' replaces any set earlier, such as the "c " from a trailing question mark. If the
        ' remainder still does not parse, the loop goes on with the shortened text, so a later
        ' entry can strip a second prefix.
        For i = 1 To 37
            ' The upper-cased start of the text is compared, so "Bef", "bef" and "BEF" all match,
            ' since the table entries are already upper case.
            If UCase(Left(olddate, Len(texttest(i)))) = texttest(i) Then
                transtext = pretext(i)
                olddate = Trim(Mid(olddate, Len(texttest(i)) + 1))
                ' This makes the same decision as TryDate, using the matched prefix's qualifier. A
                ' parsed day 1 is shown as month and year unless the text itself states the day,
                ' and any other day is shown in full. For example, "Bef. May 1850" arrives as "May
                ' 1850", parses to 1 May 1850, names no day 1, and gives "Bef May 1850".
                If IsDate(olddate) Then
                    If Left(VB6.Format(CDate(olddate), "d mmm yyyy"), 2) = "1 " Then
                        If InStr(olddate, "1/1/") > 0 Or InStr(olddate, "01/01/") > 0 _
                        Or InStr(olddate, "1 1 ") > 0 Or InStr(olddate, "01 01 ") > 0 _
                        Or InStr(UCase(olddate), "1 JAN") > 0 Or InStr(UCase(olddate), "JAN 1 ") > 0 _
                        Or InStr(UCase(olddate), "JANUARY 1 ") > 0 Then
                            newdate = transtext & VB6.Format(CDate(olddate), "d MMM yyyy")
                            Exit Sub
                        ElseIf Left(olddate, 2) <> "1/" And Left(olddate, 2) <> "01" And Left(olddate, 2) <> "1 " And InStr(olddate, "/1/") = 0 And InStr(olddate, "/01/") = 0 And InStr(olddate, " 1 ") = 0 And InStr(olddate, " 01 ") = 0 Then
                            newdate = transtext & VB6.Format(CDate(olddate), "MMM yyyy")
                            Exit Sub
                        Else
                            newdate = transtext & VB6.Format(CDate(olddate), "d MMM yyyy")
                            Exit Sub
                        End If
                    Else
                        newdate = transtext & VB6.Format(CDate(olddate), "d MMM yyyy")
                        Exit Sub
                    End If
                Else
                    ' A remainder that is not a whole date gets a day, or a day and month, put in
                    ' front, as in TryDate. The first form that parses decides whether the output
                    ' is a year or a month and year.
                    If IsDate("1 JAN " & olddate) Then
                        newdate = transtext & VB6.Format(CDate("1 JAN " & olddate), "yyyy")
                        Exit Sub
                    ElseIf IsDate("1/" & olddate) Then
                        newdate = transtext & VB6.Format(CDate("1/" & olddate), "mmm yyyy")
                        Exit Sub
                    ElseIf IsDate("1-" & olddate) Then
                        newdate = transtext & VB6.Format(CDate("1-" & olddate), "mmm yyyy")
                        Exit Sub
                    ElseIf IsDate("1 " & olddate) Then
                        newdate = transtext & VB6.Format(CDate("1 " & olddate), "mmm yyyy")
                        Exit Sub
                    End If
                End If
            End If
        Next i
        ' This is the last fallback, used for texts longer than four characters. The final five
        ' characters are scanned from the end for a slash, and everything from that slash on is
        ' dropped before another try with "c ". For example, "1850/51" finds its slash at i = 3
        ' and is tried as "1850", and "May 1850/1" becomes "May 1850", giving "c May 1850".
        If Len(olddate) > 4 Then
            For i = 1 To 5
                ' Position Len + 1 - i walks backwards, so i = 1 is the last character and i = 5
                ' the fifth from last. Len(olddate) is read again on each pass, so after a cut
                ' that still fails, later i values look into the shortened text.
                If Mid(olddate, Len(olddate) + 1 - i, 1) = "/" Then
                    transtext = "c "
                    olddate = Left(olddate, Len(olddate) - i)
                    If IsDate(olddate) Then
                        If Left(VB6.Format(CDate(olddate), "d mmm yyyy"), 2) = "1 " Then
                            If InStr(olddate, "1/1/") > 0 Or InStr(olddate, "01/01/") > 0 _
                            Or InStr(olddate, "1 1 ") > 0 Or InStr(olddate, "01 01 ") > 0 _
                            Or InStr(UCase(olddate), "1 JAN") > 0 Or InStr(UCase(olddate), "JAN 1 ") > 0 _
                            Or InStr(UCase(olddate), "JANUARY 1 ") > 0 Then
                                newdate = transtext & VB6.Format(CDate(olddate), "d MMM yyyy")
                                Exit Sub
                            ElseIf Left(olddate, 2) <> "1/" And Left(olddate, 2) <> "01" And Left(olddate, 2) <> "1 " And InStr(olddate, "/1/") = 0 And InStr(olddate, "/01/") = 0 And InStr(olddate, " 1 ") = 0 And InStr(olddate, " 01 ") = 0 Then
                                newdate = transtext & VB6.Format(CDate(olddate), "MMM yyyy")
                                Exit Sub
                            Else
                                newdate = transtext & VB6.Format(CDate(olddate), "d MMM yyyy")
                                Exit Sub
                            End If
                        Else
                            newdate = transtext & VB6.Format(CDate(olddate), "d MMM yyyy")
                            Exit Sub
                        End If
                    Else
                        ' A cut remainder that is only a year or a month and year is completed
                        ' here as in TryDate, keeping the "c " qualifier.
                        If IsDate("1 JAN " & olddate) Then
                            newdate = transtext & VB6.Format(CDate("1 JAN " & olddate), "yyyy")
                            Exit Sub
                        ElseIf IsDate("1/" & olddate) Then
                            newdate = transtext & VB6.Format(CDate("1/" & olddate), "mmm yyyy")
                            Exit Sub
                        ElseIf IsDate("1-" & olddate) Then
                            newdate = transtext & VB6.Format(CDate("1-" & olddate), "mmm yyyy")
                            Exit Sub
                        ElseIf IsDate("1 " & olddate) Then
                            newdate = transtext & VB6.Format(CDate("1 " & olddate), "mmm yyyy")
                            Exit Sub
                        End If
                    End If
                End If
            Next i
        End If
        ' Every parse attempt has failed. newdate gets this fixed text, while olddate keeps
        ' whatever cleanup and stripping left in it.
        newdate = "Not recognised"
        Exit Sub

' This parse step is shared by all three rounds. On success it sets newdate and leaves the sub; on
' failure it falls through to the pass switch at its end.
TryDate:
        If IsDate(olddate) Then
            ' Text such as "May 1850" parses with day 1 filled in by the parser, so a parsed day
            ' of 1 needs a second look at the text to tell a stated first of the month from a
            ' missing day. The check reads the first two characters of the formatted result, so
            ' only day 1 matches; days 10 to 19 start "1" followed by a digit.
            If Left(VB6.Format(CDate(olddate), "d mmm yyyy"), 2) = "1 " Then
                ' Text that spells out the first of January in one of these forms keeps its day,
                ' so "1/1/1850" and "1 Jan 1850" both give "1 Jan 1850".
                If InStr(olddate, "1/1/") > 0 Or InStr(olddate, "01/01/") > 0 _
                Or InStr(olddate, "1 1 ") > 0 Or InStr(olddate, "01 01 ") > 0 _
                Or InStr(UCase(olddate), "1 JAN") > 0 Or InStr(UCase(olddate), "JAN 1 ") > 0 _
                Or InStr(UCase(olddate), "JANUARY 1 ") > 0 Then
                    newdate = transtext & VB6.Format(CDate(olddate), "d MMM yyyy")
                    Exit Sub
                ElseIf Left(olddate, 2) <> "1/" And Left(olddate, 2) <> "01" And Left(olddate, 2) <> "1 " And InStr(olddate, "/1/") = 0 And InStr(olddate, "/01/") = 0 And InStr(olddate, " 1 ") = 0 And InStr(olddate, " 01 ") = 0 Then
                    newdate = transtext & VB6.Format(CDate(olddate), "MMM yyyy")
                    Exit Sub
                Else
                    ' The text shows a 1 or 01 where a day would be, as in "1 May 1850", so the
                    ' full date is kept.
                    newdate = transtext & VB6.Format(CDate(olddate), "d MMM yyyy")
                    Exit Sub
                End If
            Else
                ' Any day other than 1 cannot have been filled in by the parser, so the date is
                ' shown in full. For example, "12/5/1850" gives "12 May 1850" under a culture that
                ' reads the day first.
                newdate = transtext & VB6.Format(CDate(olddate), "d MMM yyyy")
                Exit Sub
            End If
        Else
            ' The text is not a date on its own, so missing parts are supplied and tried in turn.
            ' A year alone such as "1850" becomes "1 JAN 1850", and only the year is output.
            If IsDate("1 JAN " & olddate) Then
                newdate = transtext & VB6.Format(CDate("1 JAN " & olddate), "yyyy")
                Exit Sub
            ElseIf IsDate("1/" & olddate) Then
                newdate = transtext & VB6.Format(CDate("1/" & olddate), "mmm yyyy")
                Exit Sub
            ElseIf IsDate("1-" & olddate) Then
                newdate = transtext & VB6.Format(CDate("1-" & olddate), "mmm yyyy")
                Exit Sub
            ElseIf IsDate("1 " & olddate) Then
                newdate = transtext & VB6.Format(CDate("1 " & olddate), "mmm yyyy")
                Exit Sub
            End If
        End If
        ' After a failed try, pass 1 continues at CleanUp and pass 2 at Prefixes. Prefixes never
        ' comes back here, because it ends with its own "Not recognised" and Exit Sub.
        Select Case pass
            Case 1
                GoTo CleanUp
            Case 2
                GoTo Prefixes
        End Select

    End Sub



    ''' <summary>
    ''' Appends the members of family famidd to box1 and, when box1 and box2 have different names,
    ''' the next generation to box2. For three particular box2 names it goes two generations
    ''' further, into fixed Form1 lists. Each person shows as number, forename and surname, and each
    ''' partner line puts options(27) between the number and the name. Nothing is cleared here, so
    ''' callers empty the boxes beforehand.
    ''' </summary>
    Public Sub childgrandchild(ByRef famidd As Short, ByRef box1 As ListBox, ByRef box2 As ListBox)
        ' Any error jumps to L0, whose Resume Next continues with the statement after the failing
        ' one. One bad index therefore skips a single step rather than the whole listing.
        On Error GoTo L0
        Dim n As Short
        Dim o As Short
        Dim p As Short
        Dim q As Short
        Dim r As Short
        Dim s As Short
        Dim t As Short
        Dim m As Short
        Dim j As Short
        Dim k As Short
        Dim i As Short
        Dim dispst As String
        Dim traceisp As Short
        ' The people listed are f(3, famidd) through f(ch(famidd) + 2, famidd), so rows 1 and 2 of
        ' f are not part of this list. When ch(famidd) is 0 the loop does not run.
        For i = 1 To ch(famidd)
            p = f(i + 2, famidd)
            ' When options(73) is 0 the surname is shown as stored; otherwise it is upper-cased.
            ' form18fill, sibchild, hsibchild and childgrandchild all use this same switch for
            ' every name they build.
            If options(73) = 0 Then
                dispst = p & " " & Trim(forenm(p)) & " " & Trim(surnm(p))
            Else
                dispst = p & " " & Trim(forenm(p)) & " " & UCase(Trim(surnm(p)))
            End If
            ' "(a)" is appended when the person's fama value is nonzero and equal to this family.
            ' fama is the number form3fill shows under its adoptive parents caption.
            If fama(p) > 0 And fama(p) = famidd Then dispst = dispst & "(a)"
            box1.Items.Add(dispst)
            ' Each of the person's zsp(p) families in fams is visited. The partner is taken from
            ' f(2, q) when zsex is M in either case, and from f(1, q) otherwise.
            If zsp(p) > 0 Then
                For j = 1 To zsp(p)
                    q = fams(j, p)
                    If UCase(zsex(p)) = "M" Then
                        If options(73) = 0 Then
                            dispst = f(2, q) & " " & options(27) & " " & Trim(forenm(f(2, q))) & " " & Trim(surnm(f(2, q)))
                        Else
                            dispst = f(2, q) & " " & options(27) & " " & Trim(forenm(f(2, q))) & " " & UCase(Trim(surnm(f(2, q))))
                        End If
                    Else
                        If options(73) = 0 Then
                            dispst = f(1, q) & " " & options(27) & " " & Trim(forenm(f(1, q))) & " " & Trim(surnm(f(1, q)))
                        Else
                            dispst = f(1, q) & " " & options(27) & " " & Trim(forenm(f(1, q))) & " " & UCase(Trim(surnm(f(1, q))))
                        End If
                    End If
                    ' Val reads the leading number of the text, so a partner number of 0 gives 0
                    ' and the line is not added. A family with no second person still has its
                    ' children listed below.
                    If Val(dispst) <> 0 Then box1.Items.Add(dispst)
                    ' Callers pass the same box twice to stop after one generation: with
                    ' lstfatcousins as both box1 and box2, the cousins are listed but none of
                    ' their children. The comparison uses the boxes' Name values.
                    If ch(q) > 0 And box1.Name <> box2.Name Then
                        For k = 1 To ch(q)
                            n = f(k + 2, q)
                            If options(73) = 0 Then
                                dispst = n & " " & Trim(forenm(n)) & " " & Trim(surnm(n))
                            Else
                                dispst = n & " " & Trim(forenm(n)) & " " & UCase(Trim(surnm(n)))
                            End If
                            If fama(n) > 0 And fama(n) = q Then dispst = dispst & "(a)"
                            box2.Items.Add(dispst)
                            ' Only for these three box2 names are the grandchildren's partners and
                            ' their children followed. Every other box stops at the grandchildren.
                            If zsp(n) > 0 And (box2.Name = "lstgrchildren" Or box2.Name = "lstgtnephews" Or box2.Name = "lstspgtnephews") Then
                                For m = 1 To zsp(n)
                                    o = fams(m, n)
                                    If UCase(zsex(n)) = "M" Then
                                        If options(73) = 0 Then
                                            dispst = f(2, o) & " " & options(27) & " " & Trim(forenm(f(2, o))) & " " & Trim(surnm(f(2, o)))
                                        Else
                                            dispst = f(2, o) & " " & options(27) & " " & Trim(forenm(f(2, o))) & " " & UCase(Trim(surnm(f(2, o))))
                                        End If
                                    Else
                                        If options(73) = 0 Then
                                            dispst = f(1, o) & " " & options(27) & " " & Trim(forenm(f(1, o))) & " " & Trim(surnm(f(1, o)))
                                        Else
                                            dispst = f(1, o) & " " & options(27) & " " & Trim(forenm(f(1, o))) & " " & UCase(Trim(surnm(f(1, o))))
                                        End If
                                    End If
                                    ' The grandchild's partners are placed in box2 directly after
                                    ' the grandchild, subject to the same Val test.
                                    If Val(dispst) <> 0 Then box2.Items.Add(dispst)
                                    If ch(o) > 0 Then
                                        For r = 1 To ch(o)
                                            s = f(r + 2, o)
                                            If options(73) = 0 Then
                                                dispst = s & " " & Trim(forenm(s)) & " " & Trim(surnm(s))
                                            Else
                                                dispst = s & " " & Trim(forenm(s)) & " " & UCase(Trim(surnm(s)))
                                            End If
                                            If fama(s) > 0 And fama(s) = o Then dispst = dispst & "(a)"
                                            ' The fourth-generation list is chosen by box2's name.
                                            ' lstgrchildren feeds lstgtgrchildren, lstspgtnephews
                                            ' feeds lstspgtgtnephews, and lstgtnephews, the only
                                            ' other name allowed this deep, feeds lstgtgtnephews.
                                            If box2.Name = "lstgrchildren" Then
                                                Form1.lstgtgrchildren.Items.Add(dispst)
                                            ElseIf box2.Name = "lstspgtnephews" Then
                                                Form1.lstspgtgtnephews.Items.Add(dispst)
                                            Else
                                                Form1.lstgtgtnephews.Items.Add(dispst)
                                            End If
                                            ' Partners at this depth go into the same
                                            ' fourth-generation list, and their children are not
                                            ' followed.
                                            If zsp(s) > 0 Then
                                                For t = 1 To zsp(s)
                                                    traceisp = fams(t, s)
                                                    If UCase(zsex(s)) = "M" Then
                                                        If options(73) = 0 Then
                                                            dispst = f(2, traceisp) & " " & options(27) & " " & Trim(forenm(f(2, traceisp))) & " " & Trim(surnm(f(2, traceisp)))
                                                        Else
                                                            dispst = f(2, traceisp) & " " & options(27) & " " & Trim(forenm(f(2, traceisp))) & " " & UCase(Trim(surnm(f(2, traceisp))))
                                                        End If
                                                    Else
                                                        If options(73) = 0 Then
                                                            dispst = f(1, traceisp) & " " & options(27) & " " & Trim(forenm(f(1, traceisp))) & " " & Trim(surnm(f(1, traceisp)))
                                                        Else
                                                            dispst = f(1, traceisp) & " " & options(27) & " " & Trim(forenm(f(1, traceisp))) & " " & UCase(Trim(surnm(f(1, traceisp))))
                                                        End If
                                                    End If
                                                    If Val(dispst) <> 0 Then
                                                        If box2.Name = "lstgrchildren" Then
                                                            Form1.lstgtgrchildren.Items.Add(dispst)
                                                        ElseIf box2.Name = "lstspgtnephews" Then
                                                            Form1.lstspgtgtnephews.Items.Add(dispst)
                                                        Else
                                                            Form1.lstgtgtnephews.Items.Add(dispst)
                                                        End If
                                                    End If
                                                Next t
                                            End If
                                        Next r
                                    End If
                                Next m
                            End If
                        Next k
                    End If
                Next j
            End If
        Next i
        Exit Sub

' This is reached only through the error handler and resumes at the statement after the one that
' failed.
L0:
        Resume Next
    End Sub

    ''' <summary>
    ''' Fills Form1's wide family group panel for person i. It shows the subject, siblings, partners
    ''' and their children, and the partners' parents and siblings. Then, on each side, it shows the
    ''' parents, grandparents and great-grandparents, each with their siblings and descendants. wfgp
    ''' is set to i first, because hsibchild uses it to leave the subject out. Unless hflag is True,
    ''' the visit is recorded in the history table. When options(78) is 1, children from ancestors'
    ''' other families are added through hsibchild.
    ''' </summary>
    Public Sub form18fill(ByRef i As Short)
        On Error GoTo L0
        Dim e As Control
        Dim m As Short
        Dim h As Short
        Dim k As Short
        Dim p As Short
        Dim n As Short
        Dim q As Short
        Dim grface As Short
        Dim grmace As Short
        Dim answer As String
        ' Only controls whose names start with lbl are blanked, so a label left over from the
        ' previous person cannot stay visible when the new person lacks that relative.
        For Each e In Form1.Panel1.Controls
            If Left(e.Name, 3) = "lbl" Then
                e.Text = ""
            End If
        Next
        ' wfgp must hold the subject before the hsibchild calls below, which skip that number. It
        ' is also read at the end for the caption.
        wfgp = i
        ' history holds 30 (type, id) pairs, with hpointer at the current slot. The new pair, type
        ' 4 with wfgp, is inserted after the current slot, and later entries move up one place
        ' rather than being dropped.
        If hflag = False Then
            If hpointer < 30 Then
                ' Walking from 29 down to hpointer + 1 copies each pair one slot higher before its
                ' old slot is overwritten, so only what was in slot 30 is lost. For example, with
                ' hpointer at 3 and slots 1 to 5 in use, slots 4 and 5 move to 5 and 6, freeing
                ' slot 4.
                For p = 29 To hpointer + 1 Step -1
                    history(p + 1, 1) = history(p, 1)
                    history(p + 1, 2) = history(p, 2)
                Next
            End If
            ' When the table is full, slot 1 is discarded and every pair moves down one, with
            ' hpointer set to 29 so the insert below lands in slot 30.
            If hpointer = 30 Then
                For p = 1 To 29
                    history(p, 1) = history(p + 1, 1)
                    history(p, 2) = history(p + 1, 2)
                Next
                hpointer = 29
            End If
            history(hpointer + 1, 1) = 4
            history(hpointer + 1, 2) = wfgp
            hpointer = hpointer + 1
            ' Forward stays enabled when the slot after the new entry still holds a pair, as in
            ' the example above where the old slot 4 now sits at 5. An empty slot has type 0.
            If history(hpointer + 1, 1) = 0 Then
                Form1.btnhfwd.Enabled = False
            Else
                Form1.btnhfwd.Enabled = True
            End If
            ' Back is enabled only when there is an earlier slot to return to.
            If hpointer > 1 Then
                Form1.btnhback.Enabled = True
            Else
                Form1.btnhback.Enabled = False
            End If
        End If
        ' Every list is emptied here because sibchild, hsibchild and childgrandchild only ever
        ' append.
        Form1.lstchildren.Items.Clear()
        Form1.lstfatcousins.Items.Clear()
        Form1.lstffatcousins.Items.Clear()
        Form1.lstfmatgruncles.Items.Clear()
        Form1.lstfmatgtgrparents.Items.Clear()
        Form1.lstfmotcousins.Items.Clear()
        Form1.lstfpatgruncles.Items.Clear()
        Form1.lstfpatgtgrparents.Items.Clear()
        Form1.lstgrchildren.Items.Clear()
        Form1.lstgtgrchildren.Items.Clear()
        Form1.lstgtgtnephews.Items.Clear()
        Form1.lstgtgtnephews1.Items.Clear()
        Form1.lstgtgtnephews2.Items.Clear()
        Form1.lstgtnephews.Items.Clear()
        Form1.lstgtnephews1.Items.Clear()
        Form1.lstgtnephews2.Items.Clear()
        Form1.lstmatcousins.Items.Clear()
        Form1.lstmatcousins1.Items.Clear()
        Form1.lstmatcousins2.Items.Clear()
        Form1.lstmatgruncles.Items.Clear()
        Form1.lstmatremcousins.Items.Clear()
        Form1.lstmatuncles.Items.Clear()
        Form1.lstmfatcousins.Items.Clear()
        Form1.lstmmatgruncles.Items.Clear()
        Form1.lstmmatgtgrparents.Items.Clear()
        Form1.lstmmotcousins.Items.Clear()
        Form1.lstmotcousins.Items.Clear()
        Form1.lstmpatgruncles.Items.Clear()
        Form1.lstmpatgtgrparents.Items.Clear()
        Form1.lstnephews.Items.Clear()
        Form1.lstnephews1.Items.Clear()
        Form1.lstnephews2.Items.Clear()
        Form1.lstpartners.Items.Clear()
        Form1.lstpatcousins.Items.Clear()
        Form1.lstpatcousins1.Items.Clear()
        Form1.lstpatcousins2.Items.Clear()
        Form1.lstpatgruncles.Items.Clear()
        Form1.lstpatremcousins.Items.Clear()
        Form1.lstpatuncles.Items.Clear()
        Form1.lstsiblings.Items.Clear()
        Form1.lstspgtgtnephews.Items.Clear()
        Form1.lstspgtgtnephews1.Items.Clear()
        Form1.lstspgtgtnephews2.Items.Clear()
        Form1.lstspgtnephews.Items.Clear()
        Form1.lstspgtnephews1.Items.Clear()
        Form1.lstspgtnephews2.Items.Clear()
        Form1.lstspnephews.Items.Clear()
        Form1.lstspnephews1.Items.Clear()
        Form1.lstspnephews2.Items.Clear()
        Form1.lstspparents.Items.Clear()
        Form1.lstspsiblings.Items.Clear()
        ' The panel stays hidden while the lists fill and is shown again at the end.
        Form1.Panel1.Visible = False
        If options(73) = 0 Then
            ' The subject gets "(a)" when fama and famc hold the same nonzero family.
            If fama(i) > 0 And fama(i) = famc(i) Then
                Form1.lblsubject.Text = i & " " & Trim(forenm(i)) & " " & Trim(surnm(i)) & "(a)"
            Else
                Form1.lblsubject.Text = i & " " & Trim(forenm(i)) & " " & Trim(surnm(i))
            End If
        Else
            If fama(i) > 0 And fama(i) = famc(i) Then
                Form1.lblsubject.Text = i & " " & Trim(forenm(i)) & " " & UCase(Trim(surnm(i))) & "(a)"
            Else
                Form1.lblsubject.Text = i & " " & Trim(forenm(i)) & " " & UCase(Trim(surnm(i)))
            End If
        End If
        'Siblings and partners
        If ch(famc(i)) > 1 Then sibchild(i, Form1.lstsiblings, Form1.lstnephews, Form1.lstgtnephews)  'sibling and their children
        ' Partners come from each family in fams. m is whichever of f(1, k) and f(2, k) is not the
        ' subject.
        If zsp(i) > 0 Then   'partners and their children
            For h = 1 To zsp(i)
                k = fams(h, i)
                If f(1, k) = i Then m = f(2, k) Else m = f(1, k)
                If options(73) = 0 Then
                    answer = m & " " & Trim(forenm(m)) & " " & Trim(surnm(m))
                Else
                    answer = m & " " & Trim(forenm(m)) & " " & UCase(Trim(surnm(m)))
                End If
                Form1.lstpartners.Items.Add(answer)
                ' The family's children go to lstchildren and grandchildren to lstgrchildren.
                ' Because of that box name, childgrandchild also fills lstgtgrchildren.
                If ch(k) > 0 Then  'children
                    childgrandchild(k, Form1.lstchildren, Form1.lstgrchildren)
                End If
                ' Both parents of the partner go into the one lstspparents list, first f(1) and
                ' then f(2), each only when nonzero.
                If famc(m) <> 0 Then  'parents of partner
                    If f(1, famc(m)) <> 0 Then 'face
                        p = f(1, famc(m))
                        If options(73) = 0 Then
                            answer = f(1, famc(m)) & " " & Trim(forenm(f(1, famc(m)))) & " " & Trim(surnm(f(1, famc(m))))
                        Else
                            answer = f(1, famc(m)) & " " & Trim(forenm(f(1, famc(m)))) & " " & UCase(Trim(surnm(f(1, famc(m)))))
                        End If
                        Form1.lstspparents.Items.Add(answer)
                    End If
                    If f(2, famc(m)) <> 0 Then 'mace
                        p = f(2, famc(m))
                        If options(73) = 0 Then
                            answer = f(2, famc(m)) & " " & Trim(forenm(f(2, famc(m)))) & " " & Trim(surnm(f(2, famc(m))))
                        Else
                            answer = f(2, famc(m)) & " " & Trim(forenm(f(2, famc(m)))) & " " & UCase(Trim(surnm(f(2, famc(m)))))
                        End If
                        Form1.lstspparents.Items.Add(answer)
                    End If
                End If
                ' The partner's siblings, nephews and great-nephews come through sibchild. Using
                ' lstspgtnephews as box2 lets childgrandchild add one more generation, into
                ' lstspgtgtnephews.
                If ch(famc(m)) > 1 Then   'siblings of partner and their children
                    sibchild(m, Form1.lstspsiblings, Form1.lstspnephews, Form1.lstspgtnephews)
                End If
            Next h
        End If

        'Extended family
        If famc(i) <> 0 Then
            ' This starts the side shown in lblfather. p is set to f(1, famc(i)) and acts as the
            ' reference point for the grandparent lookups below. The block from lblmother onward
            ' repeats this with p = f(2, famc(i)).
            If f(1, famc(i)) <> 0 Then 'face
                p = f(1, famc(i))
                If options(73) = 0 Then
                    answer = f(1, famc(i)) & " " & Trim(forenm(f(1, famc(i)))) & " " & Trim(surnm(f(1, famc(i))))
                Else
                    answer = f(1, famc(i)) & " " & Trim(forenm(f(1, famc(i)))) & " " & UCase(Trim(surnm(f(1, famc(i)))))
                End If
                ' "(a)" is added under the same fama = famc test used for the subject.
                If fama(p) > 0 And fama(p) = famc(p) Then answer = answer & "(a)"
                Form1.lblfather.Text = answer
                ' When options(78) is 1, children from the father's other families join the
                ' subject's siblings, tagged "(h)" by hsibchild. Those families are every fams
                ' entry except famc(i) that has children, and they can exist only when zsp(p)
                ' exceeds 1.
                If options(78) = 1 Then
                    If zsp(p) > 1 Then  'siblings of father partners and their children
                        For n = 1 To zsp(p)
                            q = fams(n, p)
                            If q <> famc(i) And ch(q) > 0 Then
                                hsibchild(q, Form1.lstsiblings, Form1.lstnephews, Form1.lstgtnephews)
                            End If
                        Next n
                    End If
                End If

                ' The father's siblings go to lstpatuncles, their children to lstpatcousins, and
                ' the children's children to lstpatremcousins. childgrandchild does not go deeper
                ' for that last box name.
                If ch(famc(p)) > 1 Then  'siblings of father and their children
                    sibchild(p, Form1.lstpatuncles, Form1.lstpatcousins, Form1.lstpatremcousins)
                End If
                ' Grandparents are found through famc(p), and the same pattern then repeats one
                ' generation up for each of them.
                If famc(p) <> 0 Then  'Granfather and his parents, siblings and their children
                    If f(1, famc(p)) <> 0 Then ' granface
                        grface = f(1, famc(p))
                        If options(73) = 0 Then
                            answer = f(1, famc(p)) & " " & Trim(forenm(f(1, famc(p)))) & " " & Trim(surnm(f(1, famc(p))))
                        Else
                            answer = f(1, famc(p)) & " " & Trim(forenm(f(1, famc(p)))) & " " & UCase(Trim(surnm(f(1, famc(p)))))
                        End If
                        If fama(grface) > 0 And fama(grface) = famc(grface) Then answer = answer & "(a)"
                        Form1.lblpatgrfather.Text = answer
                        If options(78) = 1 Then
                            If zsp(grface) > 1 Then  'siblings of grandfather partners and their children
                                For n = 1 To zsp(grface)
                                    q = fams(n, grface)
                                    If q <> famc(p) And ch(q) > 0 Then
                                        hsibchild(q, Form1.lstpatuncles, Form1.lstpatcousins, Form1.lstpatremcousins)
                                    End If
                                Next n
                            End If
                        End If
                        ' The grandfather's siblings are listed twice: into the shared
                        ' lstpatgruncles and into lstfpatgruncles. Each call uses one box as both
                        ' box1 and box2, so the siblings' children are listed and nothing below
                        ' them.
                        If ch(famc(grface)) > 1 Then  'siblings of grandfather and their children
                            sibchild(grface, Form1.lstpatgruncles, Form1.lstfatcousins, Form1.lstfatcousins)
                            sibchild(grface, Form1.lstfpatgruncles, Form1.lstffatcousins, Form1.lstffatcousins)
                        End If
                        ' Great-grandparents are only named, in lstfpatgtgrparents, and their own
                        ' siblings are not looked up. With options(78) set, children from each
                        ' great-grandparent's other families are added to the same great-uncle and
                        ' cousin lists as the grandfather's siblings.
                        If famc(grface) <> 0 Then  'great grandfather and parents etc.
                            If f(1, famc(grface)) <> 0 Then
                                If options(73) = 0 Then
                                    answer = f(1, famc(grface)) & " " & Trim(forenm(f(1, famc(grface)))) & " " & Trim(surnm(f(1, famc(grface))))
                                Else
                                    answer = f(1, famc(grface)) & " " & Trim(forenm(f(1, famc(grface)))) & " " & UCase(Trim(surnm(f(1, famc(grface)))))
                                End If
                                Form1.lstfpatgtgrparents.Items.Add(answer)
                                If options(78) = 1 Then
                                    If zsp(f(1, famc(grface))) > 1 Then  'siblings of great grandfather and their children
                                        For n = 1 To zsp(f(1, famc(grface)))
                                            q = fams(n, f(1, famc(grface)))
                                            If q <> famc(grface) And ch(q) > 0 Then
                                                hsibchild(q, Form1.lstpatgruncles, Form1.lstfatcousins, Form1.lstfatcousins)
                                                hsibchild(q, Form1.lstfpatgruncles, Form1.lstffatcousins, Form1.lstffatcousins)
                                            End If
                                        Next n
                                    End If
                                End If
                            End If
                            If f(2, famc(grface)) <> 0 Then
                                If options(73) = 0 Then
                                    answer = f(2, famc(grface)) & " " & Trim(forenm(f(2, famc(grface)))) & " " & Trim(surnm(f(2, famc(grface))))
                                Else
                                    answer = f(2, famc(grface)) & " " & Trim(forenm(f(2, famc(grface)))) & " " & UCase(Trim(surnm(f(2, famc(grface)))))
                                End If
                                Form1.lstfpatgtgrparents.Items.Add(answer)
                                If options(78) = 1 Then
                                    If zsp(f(2, famc(grface))) > 1 Then  'siblings of great grandmother and their children
                                        For n = 1 To zsp(f(2, famc(grface)))
                                            q = fams(n, f(2, famc(grface)))
                                            If q <> famc(grface) And ch(q) > 0 Then
                                                hsibchild(q, Form1.lstpatgruncles, Form1.lstfatcousins, Form1.lstfatcousins)
                                                hsibchild(q, Form1.lstfpatgruncles, Form1.lstffatcousins, Form1.lstffatcousins)
                                            End If
                                        Next n
                                    End If
                                End If
                            End If
                        End If
                    End If
                    ' The grandmother block mirrors the grandfather block. Her siblings go to
                    ' lstpatgruncles and lstmpatgruncles, and her parents to lstmpatgtgrparents.
                    If f(2, famc(p)) <> 0 Then ' granmace
                        grmace = f(2, famc(p))
                        If options(73) = 0 Then
                            answer = f(2, famc(p)) & " " & Trim(forenm(f(2, famc(p)))) & " " & Trim(surnm(f(2, famc(p))))
                        Else
                            answer = f(2, famc(p)) & " " & Trim(forenm(f(2, famc(p)))) & " " & UCase(Trim(surnm(f(2, famc(p)))))
                        End If
                        If fama(grmace) > 0 And fama(grmace) = famc(grmace) Then answer = answer & "(a)"
                        Form1.lblpatgrmother.Text = answer
                        If options(78) = 1 Then
                            If zsp(grmace) > 1 Then  'partners of grandmother(narrow) siblings of grandmother partners and their children
                                For n = 1 To zsp(grmace)
                                    q = fams(n, grmace)
                                    If q <> famc(p) And ch(q) > 0 Then
                                        hsibchild(q, Form1.lstpatuncles, Form1.lstpatcousins, Form1.lstpatremcousins)
                                    End If
                                Next n
                            End If
                        End If
                        If ch(famc(grmace)) > 1 Then   'siblings of grand mother and their children
                            sibchild(grmace, Form1.lstpatgruncles, Form1.lstfatcousins, Form1.lstfatcousins)
                            sibchild(grmace, Form1.lstmpatgruncles, Form1.lstmfatcousins, Form1.lstmfatcousins)
                        End If
                        ' Her parents are named in lstmpatgtgrparents. As before, with options(78)
                        ' set, only their other families' children are added, here to
                        ' lstpatgruncles and lstmpatgruncles.
                        If famc(grmace) <> 0 Then
                            If f(1, famc(grmace)) <> 0 Then  'great grandfather and partners and their siblings and children
                                If options(73) = 0 Then
                                    answer = f(1, famc(grmace)) & " " & Trim(forenm(f(1, famc(grmace)))) & " " & Trim(surnm(f(1, famc(grmace))))
                                Else
                                    answer = f(1, famc(grmace)) & " " & Trim(forenm(f(1, famc(grmace)))) & " " & UCase(Trim(surnm(f(1, famc(grmace)))))
                                End If
                                Form1.lstmpatgtgrparents.Items.Add(answer)
                                If options(78) = 1 Then
                                    If zsp(f(1, famc(grmace))) > 1 Then  'partners of great grandfather (narrow) and their siblings and children
                                        For n = 1 To zsp(f(1, famc(grmace)))
                                            q = fams(n, f(1, famc(grmace)))
                                            If q <> famc(grmace) And ch(q) > 0 Then
                                                hsibchild(q, Form1.lstpatgruncles, Form1.lstfatcousins, Form1.lstfatcousins)
                                                hsibchild(q, Form1.lstmpatgruncles, Form1.lstmfatcousins, Form1.lstmfatcousins)
                                            End If
                                        Next n
                                    End If
                                End If
                            End If
                            If f(2, famc(grmace)) <> 0 Then  'great grandmother and partners and their siblings and children
                                If options(73) = 0 Then
                                    answer = f(2, famc(grmace)) & " " & Trim(forenm(f(2, famc(grmace)))) & " " & Trim(surnm(f(2, famc(grmace))))
                                Else
                                    answer = f(2, famc(grmace)) & " " & Trim(forenm(f(2, famc(grmace)))) & " " & UCase(Trim(surnm(f(2, famc(grmace)))))
                                End If
                                Form1.lstmpatgtgrparents.Items.Add(answer)
                                If options(78) = 1 Then
                                    If zsp(f(2, famc(grmace))) > 1 Then  'partners of great grandmother (narrow) and their siblings and children
                                        For n = 1 To zsp(f(2, famc(grmace)))
                                            q = fams(n, f(2, famc(grmace)))
                                            If q <> famc(grmace) And ch(q) > 0 Then
                                                hsibchild(q, Form1.lstpatgruncles, Form1.lstfatcousins, Form1.lstfatcousins)
                                                hsibchild(q, Form1.lstmpatgruncles, Form1.lstmfatcousins, Form1.lstmfatcousins)
                                            End If
                                        Next n
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If

            ' This side repeats the blocks above using the mat list names. lstsiblings again
            ' receives children of this parent's other families, so both parents' other families
            ' feed the subject's sibling list.
            If f(2, famc(i)) <> 0 Then ' mace
                p = f(2, famc(i))
                If options(73) = 0 Then
                    answer = f(2, famc(i)) & " " & Trim(forenm(f(2, famc(i)))) & " " & Trim(surnm(f(2, famc(i))))
                Else
                    answer = f(2, famc(i)) & " " & Trim(forenm(f(2, famc(i)))) & " " & UCase(Trim(surnm(f(2, famc(i)))))
                End If
                If fama(p) > 0 And fama(p) = famc(p) Then answer = answer & "(a)"
                Form1.lblmother.Text = answer
                If options(78) = 1 Then
                    If zsp(p) > 1 Then  'siblings of mother partners and their children
                        For n = 1 To zsp(p)
                            q = fams(n, p)
                            If q <> famc(i) And ch(q) > 0 Then
                                hsibchild(q, Form1.lstsiblings, Form1.lstnephews, Form1.lstgtnephews)
                            End If
                        Next n
                    End If
                End If

                ' The mother's siblings and their descendants go to lstmatuncles, lstmatcousins
                ' and lstmatremcousins.
                If ch(famc(p)) > 1 Then  'siblings of mother and their children
                    sibchild(p, Form1.lstmatuncles, Form1.lstmatcousins, Form1.lstmatremcousins)
                End If
                If famc(p) <> 0 Then  'Granmother and her parents, siblings and their children
                    If f(1, famc(p)) <> 0 Then ' granface
                        grface = f(1, famc(p))
                        If options(73) = 0 Then
                            answer = f(1, famc(p)) & " " & Trim(forenm(f(1, famc(p)))) & " " & Trim(surnm(f(1, famc(p))))
                        Else
                            answer = f(1, famc(p)) & " " & Trim(forenm(f(1, famc(p)))) & " " & UCase(Trim(surnm(f(1, famc(p)))))
                        End If
                        If fama(grface) > 0 And fama(grface) = famc(grface) Then answer = answer & "(a)"
                        Form1.lblmatgrfather.Text = answer
                        If options(78) = 1 Then
                            If zsp(grface) > 1 Then  'siblings of grandfather partners and their children
                                For n = 1 To zsp(grface)
                                    q = fams(n, grface)
                                    If q <> famc(p) And ch(q) > 0 Then
                                        hsibchild(q, Form1.lstmatuncles, Form1.lstmatcousins, Form1.lstmatremcousins)
                                    End If
                                Next n
                            End If
                        End If
                        ' As on the other side, the grandfather's siblings go to both
                        ' lstmatgruncles and lstfmatgruncles, one generation deep.
                        If ch(famc(grface)) > 1 Then  'siblings of grandfather and their children
                            sibchild(grface, Form1.lstmatgruncles, Form1.lstmotcousins, Form1.lstmotcousins)
                            sibchild(grface, Form1.lstfmatgruncles, Form1.lstfmotcousins, Form1.lstfmotcousins)
                        End If
                        If famc(grface) <> 0 Then  'great grandfather and parents etc.
                            If f(1, famc(grface)) <> 0 Then
                                If options(73) = 0 Then
                                    answer = f(1, famc(grface)) & " " & Trim(forenm(f(1, famc(grface)))) & " " & Trim(surnm(f(1, famc(grface))))
                                Else
                                    answer = f(1, famc(grface)) & " " & Trim(forenm(f(1, famc(grface)))) & " " & UCase(Trim(surnm(f(1, famc(grface)))))
                                End If
                                Form1.lstfmatgtgrparents.Items.Add(answer)
                                If options(78) = 1 Then
                                    If zsp(f(1, famc(grface))) > 1 Then  'siblings of great grandfather and their children
                                        For n = 1 To zsp(f(1, famc(grface)))
                                            q = fams(n, f(1, famc(grface)))
                                            If q <> famc(grface) And ch(q) > 0 Then
                                                hsibchild(q, Form1.lstmatgruncles, Form1.lstmotcousins, Form1.lstmotcousins)
                                                hsibchild(q, Form1.lstfmatgruncles, Form1.lstfmotcousins, Form1.lstfmotcousins)
                                            End If
                                        Next n
                                    End If
                                End If
                            End If
                            If f(2, famc(grface)) <> 0 Then
                                If options(73) = 0 Then
                                    answer = f(2, famc(grface)) & " " & Trim(forenm(f(2, famc(grface)))) & " " & Trim(surnm(f(2, famc(grface))))
                                Else
                                    answer = f(2, famc(grface)) & " " & Trim(forenm(f(2, famc(grface)))) & " " & UCase(Trim(surnm(f(2, famc(grface)))))
                                End If
                                Form1.lstfmatgtgrparents.Items.Add(answer)
                                If options(78) = 1 Then
                                    If zsp(f(2, famc(grface))) > 1 Then  'siblings of great grandmother and their children
                                        For n = 1 To zsp(f(2, famc(grface)))
                                            q = fams(n, f(2, famc(grface)))
                                            If q <> famc(grface) And ch(q) > 0 Then
                                                hsibchild(q, Form1.lstmatgruncles, Form1.lstmotcousins, Form1.lstmotcousins)
                                                hsibchild(q, Form1.lstfmatgruncles, Form1.lstfmotcousins, Form1.lstfmotcousins)
                                            End If
                                        Next n
                                    End If
                                End If
                            End If
                        End If
                    End If
                    If f(2, famc(p)) <> 0 Then 'granmace
                        grmace = f(2, famc(p))
                        If options(73) = 0 Then
                            answer = f(2, famc(p)) & " " & Trim(forenm(f(2, famc(p)))) & " " & Trim(surnm(f(2, famc(p))))
                        Else
                            answer = f(2, famc(p)) & " " & Trim(forenm(f(2, famc(p)))) & " " & UCase(Trim(surnm(f(2, famc(p)))))
                        End If
                        If fama(grmace) > 0 And fama(grmace) = famc(grmace) Then answer = answer & "(a)"
                        Form1.lblmatgrmother.Text = answer
                        If options(78) = 1 Then
                            If zsp(grmace) > 1 Then  'siblings of grandmother Partners and their children
                                For n = 1 To zsp(grmace)
                                    q = fams(n, grmace)
                                    If q <> famc(p) And ch(q) > 0 Then
                                        hsibchild(q, Form1.lstmatuncles, Form1.lstmatcousins, Form1.lstmatremcousins)
                                    End If
                                Next n
                            End If
                        End If
                        ' The grandmother's siblings go to lstmatgruncles and lstmmatgruncles,
                        ' again one generation deep.
                        If ch(famc(grmace)) > 1 Then  'siblings of grand mother and their children
                            sibchild(grmace, Form1.lstmatgruncles, Form1.lstmotcousins, Form1.lstmotcousins)
                            sibchild(grmace, Form1.lstmmatgruncles, Form1.lstmmotcousins, Form1.lstmmotcousins)
                        End If
                        If famc(grmace) <> 0 Then
                            If f(1, famc(grmace)) <> 0 Then  'great grandfather and partners and their siblings and children
                                If options(73) = 0 Then
                                    answer = f(1, famc(grmace)) & " " & Trim(forenm(f(1, famc(grmace)))) & " " & Trim(surnm(f(1, famc(grmace))))
                                Else
                                    answer = f(1, famc(grmace)) & " " & Trim(forenm(f(1, famc(grmace)))) & " " & UCase(Trim(surnm(f(1, famc(grmace)))))
                                End If
                                Form1.lstmmatgtgrparents.Items.Add(answer)
                                If options(78) = 1 Then
                                    If zsp(f(1, famc(grmace))) > 1 Then  'partners of great grandmother narrow and their siblings and children
                                        For n = 1 To zsp(f(1, famc(grmace)))
                                            q = fams(n, f(1, famc(grmace)))
                                            If q <> famc(grmace) And ch(q) > 0 Then
                                                hsibchild(q, Form1.lstmatgruncles, Form1.lstmotcousins, Form1.lstmotcousins)
                                                hsibchild(q, Form1.lstmmatgruncles, Form1.lstmmotcousins, Form1.lstmmotcousins)
                                            End If
                                        Next n
                                    End If
                                End If
                            End If
                            If f(2, famc(grmace)) <> 0 Then  'great grandmother and partners and their siblings and children
                                If options(73) = 0 Then
                                    answer = f(2, famc(grmace)) & " " & Trim(forenm(f(2, famc(grmace)))) & " " & Trim(surnm(f(2, famc(grmace))))
                                Else
                                    answer = f(2, famc(grmace)) & " " & Trim(forenm(f(2, famc(grmace)))) & " " & UCase(Trim(surnm(f(2, famc(grmace)))))
                                End If
                                Form1.lstmmatgtgrparents.Items.Add(answer)
                                If options(78) = 1 Then
                                    If zsp(f(2, famc(grmace))) > 1 Then  'partners of great grandmother and their siblings and children
                                        For n = 1 To zsp(f(2, famc(grmace)))
                                            q = fams(n, f(2, famc(grmace)))
                                            If q <> famc(grmace) And ch(q) > 0 Then
                                                hsibchild(q, Form1.lstmatgruncles, Form1.lstmotcousins, Form1.lstmotcousins)
                                                hsibchild(q, Form1.lstmmatgruncles, Form1.lstmmotcousins, Form1.lstmmotcousins)
                                            End If
                                        Next n
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
        ' The caption uses wfgp, which equals i here, and shows the surname as stored whatever
        ' options(73) holds.
        Form1.Label2.Text = "Wide Family Group Display for " & Trim(forenm(wfgp)) & " " & Trim(surnm(wfgp)) & "       Click on a name or ... select from the menu or toolbar"
        Cursor.Current = Cursors.Default
        ' The panel is revealed only now, so the whole group appears at once after every list is
        ' complete.
        Form1.Panel1.Visible = True
        Form1.btnchartclose.Visible = True
        Form1.Button30.Visible = False
        Form1.Button31.Visible = False
        Exit Sub
' Any error in form18fill resumes at the following statement, so one missing relative or bad index
' skips only that step.
L0:
        Resume Next

    End Sub
    ''' <summary>
    ''' Appends the siblings of person i, that is, the other entries of family famc(i), to sibbox,
    ''' each followed by its partners. Each sibling's families with children are passed to
    ''' childgrandchild with box1 and box2, so nephews go to box1 and great-nephews to box2.
    ''' </summary>
    Public Sub sibchild(ByRef i As Short, ByRef sibbox As System.Windows.Forms.ListBox, ByRef box1 As System.Windows.Forms.ListBox, ByRef box2 As System.Windows.Forms.ListBox)
        On Error Resume Next
        Dim j As Short
        Dim k As Short
        Dim m As Short
        Dim p As Short
        Dim dispst As String
        ' Entries run from f(3, famc(i)) to f(ch(famc(i)) + 2, famc(i)), the same span
        ' childgrandchild walks.
        For j = 1 To ch(famc(i))
            ' i itself is skipped by jumping to the Next. A family with a single child therefore
            ' adds nothing, and callers check that its ch value exceeds 1 before calling.
            If f(2 + j, famc(i)) = i Then GoTo L1
            If options(73) = 0 Then
                dispst = f(2 + j, famc(i)) & " " & Trim(forenm(f(2 + j, famc(i)))) & " " & Trim(surnm(f(2 + j, famc(i))))
            Else
                dispst = f(2 + j, famc(i)) & " " & Trim(forenm(f(2 + j, famc(i)))) & " " & UCase(Trim(surnm(f(2 + j, famc(i)))))
            End If
            ' "(a)" is appended when the sibling's fama is this same family.
            If fama(f(2 + j, famc(i))) > 0 And fama(f(2 + j, famc(i))) = famc(i) Then dispst = dispst & "(a)"
            If TypeOf sibbox Is ListBox Then
                sibbox.Items.Add(dispst)
            Else
                sibbox.Text = dispst
            End If
            p = f(2 + j, famc(i))
            ' Each sibling's partner lines follow that sibling in sibbox, formatted as in
            ' childgrandchild with options(27) after the number. A partner numbered 0 is left out
            ' by the Val test.
            If zsp(p) > 0 Then
                For k = 1 To zsp(p)
                    m = fams(k, p)
                    If UCase(zsex(p)) = "M" Then
                        If options(73) = 0 Then
                            dispst = f(2, m) & " " & options(27) & " " & Trim(forenm(f(2, m))) & " " & Trim(surnm(f(2, m)))
                        Else
                            dispst = f(2, m) & " " & options(27) & " " & Trim(forenm(f(2, m))) & " " & UCase(Trim(surnm(f(2, m))))
                        End If
                    Else
                        If options(73) = 0 Then
                            dispst = f(1, m) & " " & options(27) & " " & Trim(forenm(f(1, m))) & " " & Trim(surnm(f(1, m)))
                        Else
                            dispst = f(1, m) & " " & options(27) & " " & Trim(forenm(f(1, m))) & " " & UCase(Trim(surnm(f(1, m))))
                        End If
                    End If
                    If Val(dispst) <> 0 Then
                        If TypeOf sibbox Is ListBox Then
                            sibbox.Items.Add(dispst)
                        Else
                            sibbox.Text = sibbox.Text & vbCr & dispst
                        End If
                    End If
                    ' Only families with at least one child are passed on. box1 and box2 carry
                    ' through unchanged, so their names decide how deep childgrandchild goes.
                    If ch(m) > 0 Then childgrandchild(m, box1, box2)
                Next k
            End If
L1:
        Next j

    End Sub
    ''' <summary>
    ''' Works like sibchild but takes a family number instead of a person. It lists the children of
    ''' family i, appends "(h)" to each, and skips the person held in wfgp. form18fill calls it for
    ''' an ancestor's other families, so wfgp must already hold the subject or the subject could
    ''' appear in the list.
    ''' </summary>
    Public Sub hsibchild(ByRef i As Short, ByRef sibbox As System.Windows.Forms.ListBox, ByRef box1 As System.Windows.Forms.ListBox, ByRef box2 As System.Windows.Forms.ListBox)
        On Error Resume Next
        Dim j As Short
        Dim k As Short
        Dim m As Short
        Dim p As Short
        Dim dispst As String
        For j = 1 To ch(i)
            If f(2 + j, i) = wfgp Then GoTo L1
            If options(73) = 0 Then
                dispst = f(2 + j, i) & " " & Trim(forenm(f(2 + j, i))) & " " & Trim(surnm(f(2 + j, i)))
            Else
                dispst = f(2 + j, i) & " " & Trim(forenm(f(2 + j, i))) & " " & UCase(Trim(surnm(f(2 + j, i))))
            End If
            If fama(f(2 + j, i)) > 0 And fama(f(2 + j, i)) = i Then dispst = dispst & "(a)"
            ' "(h)" comes after any "(a)", so an entry can end "(a) (h)".
            dispst = dispst & " (h)"
            If TypeOf sibbox Is ListBox Then
                sibbox.Items.Add(dispst)
            Else
                sibbox.Text = dispst
            End If
            p = f(2 + j, i)
            If zsp(p) > 0 Then
                For k = 1 To zsp(p)
                    m = fams(k, p)
                    If UCase(zsex(p)) = "M" Then
                        If options(73) = 0 Then
                            dispst = f(2, m) & " " & options(27) & " " & Trim(forenm(f(2, m))) & " " & Trim(surnm(f(2, m)))
                        Else
                            dispst = f(2, m) & " " & options(27) & " " & Trim(forenm(f(2, m))) & " " & UCase(Trim(surnm(f(2, m))))
                        End If
                    Else
                        If options(73) = 0 Then
                            dispst = f(1, m) & " " & options(27) & " " & Trim(forenm(f(1, m))) & " " & Trim(surnm(f(1, m)))
                        Else
                            dispst = f(1, m) & " " & options(27) & " " & Trim(forenm(f(1, m))) & " " & UCase(Trim(surnm(f(1, m))))
                        End If
                    End If
                    If Val(dispst) <> 0 Then
                        If TypeOf sibbox Is ListBox Then
                            sibbox.Items.Add(dispst)
                        Else
                            sibbox.Text = sibbox.Text & vbCr & dispst
                        End If
                    End If
                    ' Descendants of each listed child's families go to box1 and box2 exactly as
                    ' in sibchild.
                    If ch(m) > 0 Then childgrandchild(m, box1, box2)
                Next k
            End If
L1:
        Next j

    End Sub

    '_________________________________________________________________________________________________


    Public Sub form3fill(ByRef i As Short)

        ' Loads person i into Form3exp: the text fields, the birth parents and their other
        ' children, the adoptive parents, and the families in which the person has a partner. The
        ' form is then shown. Errors on any statement are passed over, so a failing assignment
        ' leaves that one control unchanged.
        On Error Resume Next
        Form3exp.Text = "Full Details for Individual No. " & i & " " & Trim(forenm(i)) & " " & Trim(surnm(i))
        Form3exp.Label2.Text = i
        Form3exp.NumericUpDown1.Value = i
        Form3exp.Label23.Text = famc(i)
        ' Trim is applied to names, dates, notes, alias and hname. Places, sources, address,
        ' email, phone, fburp and occupation are copied as stored.
        Form3exp.Text1.Text = Trim(forenm(i)) : Form3exp.Text2.Text = Trim(surnm(i)) : Form3exp.Text3.Text = Trim(birthd(i)) : Form3exp.Text4.Text = fbplac(i) : Form3exp.Text5.Text = Trim(deathd(i))
        Form3exp.Text6.Text = fdplac(i) : Form3exp.Text15.Text = fbsour(i) : Form3exp.Text16.Text = fdsour(i)

        Form3exp.Text7.Text = Trim(notes1(i)) : Form3exp.Text8.Text = Trim(alias1(i)) : Form3exp.Text14.Text = Trim(hname(i)) : Form3exp.Text9.Text = Trim(notes2(i))
        Form3exp.Text11.Text = addr(i) : Form3exp.Text17.Text = email(i) : Form3exp.Text13.Text = phon(i) : Form3exp.Text12.Text = fburp(i)
        Form3exp.Text10.Text = occu(i)
        ' With a nonzero famc, the parent labels, their buttons and the sibling list are shown.
        ' Otherwise they are hidden and cmdaddparents is offered instead.
        If famc(i) <> 0 Then
            Form3exp.Label22.Visible = True
            Form3exp.Label23.Visible = True
            Form3exp.fatherlbl.Text = f(1, famc(i)) & " " & Trim(forenm(f(1, famc(i)))) & " " & Trim(surnm(f(1, famc(i))))
            Form3exp.motherlbl.Text = f(2, famc(i)) & " " & Trim(forenm(f(2, famc(i)))) & " " & Trim(surnm(f(2, famc(i))))
            Form3exp.fatherlbl.Visible = True
            Form3exp.motherlbl.Visible = True
            ' Val reads the parent number at the start of the label. A 0 means no person is
            ' recorded in that slot, so the label asks for a double-click and the button that
            ' opens the parent is disabled.
            If Val(Form3exp.fatherlbl.Text) = 0 Then
                Form3exp.fatherlbl.Text = "0 assumed person, dbl click to amend"
                Form3exp.cmdfather.Enabled = False
            Else
                Form3exp.cmdfather.Enabled = True
            End If
            If Val(Form3exp.motherlbl.Text) = 0 Then
                Form3exp.motherlbl.Text = "0 assumed person, dbl click to amend"
                Form3exp.cmdmother.Enabled = False
            Else
                Form3exp.cmdmother.Enabled = True
            End If

            Form3exp.cmdaddparents.Visible = False

            Form3exp.Label26.Visible = True
            Form3exp.Label28.Visible = True
            Form3exp.cmdfather.Visible = True
            Form3exp.cmdmother.Visible = True
            Form3exp.siblist.Items.Clear()

            Form3exp.cmdsib.Enabled = True
            Form3exp.siblist.Visible = True
            ' Siblings are the other entries of famc(i), listed as number, four spaces, then
            ' names, with i itself left out.
            If ch(famc(i)) > 0 Then
                For n = 1 To ch(famc(i))

                    If f(2 + n, famc(i)) <> i Then Form3exp.siblist.Items.Add(f(2 + n, famc(i)) & "    " & Trim(forenm(f(2 + n, famc(i)))) & " " & Trim(surnm(f(2 + n, famc(i)))))
                Next n
            End If
            Form3exp.Label30.Visible = False
        Else
            Form3exp.cmdaddparents.Visible = True

            Form3exp.Label22.Visible = False
            Form3exp.Label23.Visible = False
            Form3exp.fatherlbl.Visible = False
            Form3exp.motherlbl.Visible = False
            Form3exp.Label26.Visible = False
            Form3exp.Label28.Visible = False
            Form3exp.cmdfather.Visible = False
            Form3exp.cmdmother.Visible = False
            Form3exp.siblist.Items.Clear()

            Form3exp.Label30.Visible = True
            Form3exp.cmdsib.Enabled = False
            Form3exp.siblist.Visible = False
        End If
        ' A nonzero fama gets the same layout as the birth parents, including the 0 check on each
        ' label, and hides cmdconvert.
        If fama(i) <> 0 Then
            Form3exp.Label24.Visible = True
            Form3exp.Label25.Visible = True
            Form3exp.Label25.Text = fama(i)
            Form3exp.Label24.Text = "Adoptive Parents - Family No. . . . . "
            Form3exp.adopfatherlbl.Text = f(1, fama(i)) & " " & Trim(forenm(f(1, fama(i)))) & " " & Trim(surnm(f(1, fama(i))))
            Form3exp.adopmotherlbl.Text = f(2, fama(i)) & " " & Trim(forenm(f(2, fama(i)))) & " " & Trim(surnm(f(2, fama(i))))
            Form3exp.adopfatherlbl.Visible = True
            Form3exp.adopmotherlbl.Visible = True
            If Val(Form3exp.adopfatherlbl.Text) = 0 Then
                Form3exp.adopfatherlbl.Text = "0 assumed person, dbl click to amend"
                Form3exp.cmdadopfather.Enabled = False
            Else
                Form3exp.cmdadopfather.Enabled = True
            End If
            If Val(Form3exp.adopmotherlbl.Text) = 0 Then
                Form3exp.adopmotherlbl.Text = "0 assumed person, dbl click to amend"
                Form3exp.cmdadopmother.Enabled = False
            Else
                Form3exp.cmdadopmother.Enabled = True
            End If

            Form3exp.cmdaddadoptparents.Visible = False
            Form3exp.Label27.Visible = True
            Form3exp.Label29.Visible = True
            Form3exp.cmdadopfather.Visible = True
            Form3exp.cmdadopmother.Visible = True
            Form3exp.cmdconvert.Visible = False
        Else
            ' Without an adoptive family the caption invites adding one, and cmdconvert is offered
            ' only when a birth family exists.
            Form3exp.Label24.Text = "If person above was adopted you may . . ."
            Form3exp.Label24.Visible = True
            Form3exp.Label25.Visible = False
            If famc(i) <> 0 Then
                Form3exp.cmdconvert.Visible = True
            Else
                Form3exp.cmdconvert.Visible = False
            End If

            Form3exp.cmdaddadoptparents.Visible = True

            Form3exp.adopfatherlbl.Visible = False
            Form3exp.adopmotherlbl.Visible = False
            Form3exp.Label27.Visible = False
            Form3exp.Label29.Visible = False
            Form3exp.cmdadopfather.Visible = False
            Form3exp.cmdadopmother.Visible = False
        End If
        Dim trace1 As String
        Form3exp.List1.Items.Clear()
        ' List1 holds one line per family in fams: the family number, four spaces, then the other
        ' person's name. The name comes from f(2, ...) when zsex is M in either case and from f(1,
        ' ...) otherwise, right-trimmed.
        If zsp(i) > 0 Then
            For j = 1 To zsp(i)
                If UCase(zsex(i)) = "M" Then
                    trace1 = fams(j, i) & "    " & RTrim(forenm(f(2, fams(j, i)))) & " " & RTrim(surnm(f(2, fams(j, i))))
                Else
                    trace1 = fams(j, i) & "    " & RTrim(forenm(f(1, fams(j, i)))) & " " & RTrim(surnm(f(1, fams(j, i))))
                End If
                Form3exp.List1.Items.Add(trace1)


            Next j
        End If
        form3familybuttons()
        Form3exp.Command10.Enabled = True

        ' Unless task is "newchild2", the sex option buttons follow zsex: M or m selects Option1,
        ' and anything else selects Option2.
        If task <> "newchild2" Then
            If zsex(i) = "M" Or zsex(i) = "m" Then
                Form3exp.Option1.Checked = True
            Else
                Form3exp.Option2.Checked = True
            End If
        End If
        ' The first List1 line is selected, matching the fams(1, i) family passed to form4display
        ' next.
        If Form3exp.List1.Items.Count > 0 Then Form3exp.List1.SelectedIndex = 0
        form4display(fams(1, i))

        Form3exp.WindowState = FormWindowState.Normal
        Form3exp.Show()

        If tutor = 1 Then
            ' Form16 is sized to the width of Form1 left over beside Form3exp, worked out in twips
            ' and converted back to pixels, then placed at the left edge.
            Form16.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Form1.Width) - VB6.PixelsToTwipsX(Form3exp.Width))
            Form16.Left = 0
            Form16.Show()
        End If
        ' Focus goes to the forename box once the form is visible.
        Form3exp.Text1.Focus()



    End Sub



    ''' <summary>
    ''' Copies person i into Form3mod's text fields and opens the form as a modal dialog. Unlike
    ''' form3fill, forename, surname and the birth and death texts go in untrimmed, while notes,
    ''' alias and hname are trimmed.
    ''' </summary>
    Public Sub form3modfill(ByRef i As Short)

        On Error Resume Next

        Form3mod.Label2.Text = i
        Form3mod.Text1.Text = forenm(i) : Form3mod.Text2.Text = surnm(i) : Form3mod.Text3.Text = birthd(i) : Form3mod.Text4.Text = fbplac(i) : Form3mod.Text5.Text = deathd(i) : Form3mod.Text6.Text = fdplac(i)
        Form3mod.Text15.Text = fbsour(i) : Form3mod.Text16.Text = fdsour(i)
        Form3mod.Text7.Text = Trim(notes1(i)) : Form3mod.Text8.Text = Trim(alias1(i)) : Form3mod.Text14.Text = Trim(hname(i)) : Form3mod.Text9.Text = Trim(notes2(i))
        Form3mod.Text11.Text = addr(i) : Form3mod.Text13.Text = phon(i) : Form3mod.Text17.Text = email(i)
        Form3mod.Text12.Text = fburp(i)
        Form3mod.Text10.Text = occu(i)
        ' ShowDialog blocks until the dialog closes, so the Form16 sizing and the focus calls
        ' below run only after that.
        Form3mod.ShowDialog()
        If tutor = 1 Then
            Form16.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Form1.Width) - VB6.PixelsToTwipsX(Form3mod.Width))
            Form16.Left = 0
            Form16.Show()
        End If
        ' Unless task is "newchild2", focus goes to Option1 for zsex M or m and to Option2
        ' otherwise. Text1 then takes the focus in every case.
        If task <> "newchild2" Then
            If zsex(i) = "M" Or zsex(i) = "m" Then
                Form3mod.Option1.Focus()
            Else
                Form3mod.Option2.Focus()
            End If
        End If

        Form3mod.Text1.Focus()

    End Sub


End Module
