' Works out how two chosen people, firstp and secondp, are linked through marriage. When ms is 52
' it reports the link in a message box; otherwise it appends a label for nameitem to List5. For
' each marriage of the first person it builds matfirstpsp, a heap-ordered table of that spouse's
' ancestors (slot 1 the spouse, the parents of slot i at 2i and 2i+1). It compares this table with
' matsecondp, which it reads but never fills and treats with the same generation bands. Passes run
' in a fixed order: step relations, then in-laws, then shared ancestors, then a comparison of both
' people's spouses. The first link found ends the routine after ms, the status label and the
' cursor are reset; the error handler ends it the same way.
Option Strict Off
Option Explicit On
Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Generation is encoded only by table position: slot 1 is the spouse, 2-3 parents, 4-7
    ''' grandparents, 8-15 great-grandparents, and so on up to 128-255. Every Select Case below maps
    ''' one of these index bands to a kinship word. The routine returns nothing: it reads firstp,
    ''' secondp, ms, nameitem and matsecondp from the form and writes only to a dialog, List5,
    ''' Label2, the cursor and ms. Every exit sets ms back to 0, so a later call runs in list mode
    ''' unless the caller sets 52 again.
    ''' </summary>
    Private Sub listclick2()
        'step 4 of search to see if connection exists between two names
        'takes just 5 places in list box to resolve
        Dim fsp, ssp As Short
        ' fsp1 and ssp1 hold the two table positions of a shared ancestor. They are ordered so
        ' that fsp1 is never greater than ssp1, and the nested cousin tables below rely on that
        ' order.
        Dim fsp1, ssp1 As Short
        ' swexp and swexp1 end up holding the sex letters of the people in firstp and secondp
        ' after any swap. They choose the uncle/aunt and nephew/niece words.
        Dim swexp1 As String
        Dim swexp As String

        Dim response As Short
        ' Names are built with a trailing space because the messages concatenate them directly
        ' before words such as "and " or "are".
        Dim firstname, secondname As String
        Dim fathername1 As String
        Dim i As Short
        ' fsp2 is only scratch space for exchanging firstp and secondp. ssp2 is the spouse of the
        ' second person for the current marriage in the last pass.
        Dim fsp2, ssp2 As Short
        ' fsptemp is the spouse of the first person for the current marriage in the last pass,
        ' taken with the same partner-slot rule as matfirstpsp(1).
        Dim fsptemp As Short
        ' exty and newex describe the common ancestor's relation to each side, for example
        ' "parent" and "grandparent". They are overwritten by whichever Case matches.
        Dim exty, newex As String
        ' In the shared-ancestor pass, spousename holds matsecondp(j), which equals the common
        ' ancestor matfirstpsp(ssp). The messages present it as "Common ancestor".
        Dim spousename As String

        ' nowteleordaughter carries the final pair phrase, such as "first cousins" or "uncle and
        ' nephew", that follows "are thus" in the message.
        Dim nowteleordaughter As String = ""
        newex = "" 'extra comment for direct ancestors for grand and great grand children
        exty = ""
        ' inlawtext is the suffix appended to nameitem in List5. Only the sibling-in-law branches
        ' set it, so in list mode any other shared-ancestor result adds no row.
        Dim inlawtext As String = ""

        ' Any runtime error in the passes below jumps to errorhandler, which resets the search
        ' state and leaves through endsearch.
        On Error GoTo errorhandler

        '*****************************************************************************
        'test for directly related spouse (direct ancestor or descendant by marriage
        If zsp(firstp) > 0 Then
            'loop for each marriage of first name in list
            For fsp = 1 To zsp(firstp)
                'initialise parents matrix to be set for all parents of the first name (2 for each marriage
                For i = 1 To 255
                    ' The table is cleared for each marriage so that ancestors of an earlier
                    ' spouse cannot match the second person while the next spouse is tested.
                    ' zsp(firstp) is used as the first person's number of marriages, and fams(fsp,
                    ' firstp) as the family of marriage fsp.
                    matfirstpsp(i) = 0
                Next
                'get first parent of first name of each marriage
                If UCase(zsex(firstp)) = "M" Then
                    ' The spouse is read from the partner slot opposite the first person's sex:
                    ' slot 2 of the marriage family when the sex is M, slot 1 for anything else,
                    ' including a blank code. It becomes slot 1, the root of the ancestor heap.
                    matfirstpsp(1) = f(2, fams(fsp, firstp))
                Else
                    ' Non-M sex codes take this branch, so the first partner slot of the family is
                    ' treated as the spouse.
                    matfirstpsp(1) = f(1, fams(fsp, firstp))
                End If
                'get parents of each of parents of first name this gets all parents of first name
                For i = 1 To 127
                    ' The heap is filled in place. The parents of slot i come from famc(slot i),
                    ' the family in which that person is a child, and go to 2i and 2i+1. Stopping
                    ' at 127 keeps the children within the table, since 127*2+1 = 255. Because i
                    ' rises, each slot is written before the loop reaches it, so one pass climbs
                    ' up to eight generations. Example: spouse at 1, spouse's parents at 2 and 3,
                    ' the parents of slot 2 at 4 and 5, the parents of slot 3 at 6 and 7. An empty
                    ' slot, or a person whose famc is 0, leaves that whole branch at 0.
                    If matfirstpsp(i) Then
                        'find parents of first parent
                        If famc(matfirstpsp(i)) Then
                            'get first parent of first parent (if exists)
                            If f(1, famc(matfirstpsp(i))) Then matfirstpsp(i * 2) = f(1, famc(matfirstpsp(i)))
                            'get second parent of first parent (if exists)
                            If f(2, famc(matfirstpsp(i))) Then matfirstpsp(i * 2 + 1) = f(2, famc(matfirstpsp(i)))
                        End If
                    End If
                Next
                'test also for connection via marriage of one of parents of first name
                For ssp = 1 To 255
                    ' Pass 1 asks whether the spouse (slot 1) appears anywhere in the second
                    ' person's table. If so, the spouse is a direct ancestor of the second person
                    ' and the first person is a step-relation of them. The band containing ssp
                    ' gives the number of generations between the spouse and the second person.
                    If matsecondp(ssp) > 0 Then
                        'direct test for direct ancestor via marriage (not via siblings in laws)
                        If matsecondp(ssp) = matfirstpsp(1) Then
                            'yes is a direct ancestor by marriage
                            'establish which generation group second name falls in
                            secondname = Trim(forenm(secondp)) & " " & Trim(surnm(secondp)) & " "
                            firstname = Trim(forenm(firstp)) & " " & Trim(surnm(firstp)) & " "
                            ' fathername1 is the spouse's name whatever the spouse's sex. The
                            ' messages for the grandparent bands and above put it in the ancestor
                            ' role.
                            fathername1 = Trim(forenm(matfirstpsp(1))) & " " & Trim(surnm(matfirstpsp(1))) & " "

                            ' Example: the spouse is found at matsecondp(5), which falls in Case 4
                            ' To 7, so the spouse and the second person are grandparent and
                            ' grandchild and the first person is named as the spouse's partner.
                            ' Only the 2-3 band writes to List5. The higher bands show nothing in
                            ' list mode but still end the search below.
                            Select Case ssp
                                Case 2 To 3
                                    ' Stepfather or stepmother is chosen from the first person's
                                    ' sex, and stepson or stepdaughter from the second person's
                                    ' sex. Any code other than M counts as female.
                                    If UCase(zsex(firstp)) = "M" Then
                                        If UCase(zsex(secondp)) = "M" Then
                                            If ms = 52 Then
                                                response = MsgBox(firstname + "and " + secondname + "are stepfather and stepson" + vbLf + vbCr + vbLf + vbCr, vbInformation, "Direct ancestor by marriage")
                                            Else
                                                List5.Items.Add(nameitem & " - stepson")
                                            End If
                                        Else
                                            If ms = 52 Then
                                                response = MsgBox(firstname + "and " + secondname + "are stepfather and stepdaughter" + vbLf + vbCr + vbLf + vbCr, vbInformation, "Direct ancestor by marriage")
                                            Else
                                                List5.Items.Add(nameitem & " - stepdaughter")
                                            End If
                                        End If
                                    Else
                                        If UCase(zsex(secondp)) = "M" Then
                                            If ms = 52 Then
                                                response = MsgBox(firstname + "and " + secondname + "are stepmother and stepson" + vbLf + vbCr + vbLf + vbCr, vbInformation, "Direct ancestor by marriage")
                                            Else
                                                List5.Items.Add(nameitem & " - stepson")
                                            End If
                                        Else
                                            If ms = 52 Then
                                                response = MsgBox(firstname + "and " + secondname + "are stepmother and stepdaughter" + vbLf + vbCr + vbLf + vbCr, vbInformation, "Direct ancestor by marriage")
                                            Else
                                                List5.Items.Add(nameitem & " - stepdaughter")
                                            End If
                                        End If
                                    End If
                                ' From here up, one generation band per Case. Each band doubles
                                ' the index range of the one before, matching one more generation
                                ' in the heap.
                                Case 4 To 7
                                    If ms = 52 Then
                                        response = MsgBox(fathername1 & "- spouse/partner of " & firstname & "- and " & secondname & "are grandparent and grandchild" & vbLf & vbCr & vbLf & vbCr, vbInformation, "Direct ancestor by marriage")
                                    End If
                                Case 8 To 15
                                    If ms = 52 Then
                                        response = MsgBox(fathername1 & "- spouse/partner of " & firstname & "- and " & secondname & "are great-grandparent and great-grandchild" & vbLf & vbCr & vbLf & vbCr, vbInformation, "Direct ancestor by marriage")
                                    End If
                                Case 16 To 31
                                    If ms = 52 Then
                                        response = MsgBox(fathername1 & "- spouse/partner of " & firstname & "- and " & secondname & "are great-great-grandparent and great-great-grandchild" & vbLf & vbCr & vbLf & vbCr, vbInformation, "Direct ancestor by marriage")
                                    End If
                                Case 32 To 63
                                    If ms = 52 Then
                                        response = MsgBox(fathername1 & "- spouse/partner of " & firstname & "- and " & secondname & "are 3-greats-grandparent and 3 greats-grandchild" & vbLf & vbCr & vbLf & vbCr, vbInformation, "Direct ancestor by marriage")
                                    End If
                                Case 64 To 127
                                    If ms = 52 Then
                                        response = MsgBox(fathername1 & "- spouse/partner of " & firstname & "- and " & secondname & "are 4-greats-grandparent and 4 greats-grandchild" & vbLf & vbCr & vbLf & vbCr, vbInformation, "Direct ancestor by marriage")
                                    End If
                                Case 128 To 255
                                    If ms = 52 Then
                                        response = MsgBox(fathername1 & "- spouse/partner of " & firstname & "- and " & secondname & "are 5-greats-grandparent and 5 greats-grandchild" & vbLf & vbCr & vbLf & vbCr, vbInformation, "Direct ancestor by marriage")
                                    End If
                            End Select

                            ' This is the shared exit for a match. It resets ms, the status text
                            ' and the wait cursor. Leaving here also skips the remaining marriages
                            ' and passes, so only the first link found is ever reported.
                            ms = 0
                            Label2.Text = "Search complete - please click on a name or select from menu or toolbar"
                            Cursor.Current = System.Windows.Forms.Cursors.Default
                            Exit Sub
                        End If
                    End If
                Next

                'secondname is the ancestor of firstname

                For ssp = 1 To 255
                    ' Pass 2 is the reverse test: the second person appears among the spouse's
                    ' ancestors, which makes them an ancestor-in-law of the first person. Slots
                    ' 2-3 mean the second person is a parent of the spouse, giving the
                    ' parent-in-law wording. The > 0 test stops empty slots from matching an empty
                    ' secondp.
                    If matfirstpsp(ssp) > 0 And matfirstpsp(ssp) = secondp Then
                        'yes, secondname is a direct ancestor by marriage
                        'establish which generation group, secondname falls in
                        secondname = Trim(forenm(secondp)) & " " & Trim(surnm(secondp)) & " "
                        firstname = Trim(forenm(firstp)) & " " & Trim(surnm(firstp)) & " "
                        fathername1 = Trim(forenm(matfirstpsp(1))) & " " & Trim(surnm(matfirstpsp(1))) & " "
                        'fathername1 is spouse of generation1

                        Select Case ssp
                            Case 2 To 3
                                ' Father-in-law or mother-in-law follows the second person's sex.
                                ' Son-in-law or daughter-in-law follows the first person's sex. In
                                ' list mode only the in-law word for the second person is
                                ' recorded.
                                If UCase(zsex(firstp)) = "M" Then
                                    If UCase(zsex(secondp)) = "M" Then
                                        If ms = 52 Then
                                            response = MsgBox(secondname + "and " + firstname + "are father-in-law and son-in-law" + vbLf + vbCr + vbLf + vbCr, vbInformation, "Direct ancestor by marriage")
                                        Else
                                            List5.Items.Add(nameitem & " - father-in-law")
                                        End If
                                    Else
                                        If ms = 52 Then
                                            response = MsgBox(secondname + "and " + firstname + "are mother-in-law and son-in-law" + vbLf + vbCr + vbLf + vbCr, vbInformation, "Direct ancestor by marriage")
                                        Else
                                            List5.Items.Add(nameitem & " - mother-in-law")
                                        End If
                                    End If
                                Else
                                    If UCase(zsex(secondp)) = "M" Then
                                        If ms = 52 Then
                                            response = MsgBox(secondname + "and " + firstname + "are father-in-law and daughter-in-law" + vbLf + vbCr + vbLf + vbCr, vbInformation, "Direct ancestor by marriage")
                                        Else
                                            List5.Items.Add(nameitem & " - father-in-law")
                                        End If
                                    Else
                                        If ms = 52 Then
                                            response = MsgBox(secondname + "and " + firstname + "are mother-in-law and daughter-in-law" + vbLf + vbCr + vbLf + vbCr, vbInformation, "Direct ancestor by marriage")
                                        Else
                                            List5.Items.Add(nameitem & " - mother-in-law")
                                        End If
                                    End If
                                End If
                            ' For the grandparent bands and above, only message mode produces
                            ' output. List mode exits below without adding a row.
                            Case 4 To 7
                                If ms = 52 Then
                                    response = MsgBox(secondname + "and " + fathername1 + "- spouse/partner of " + firstname + "- are grandparent and grandchild" + vbLf + vbCr + vbLf + vbCr, vbInformation, "Direct ancestor by marriage")
                                End If
                            Case 8 To 15
                                If ms = 52 Then
                                    response = MsgBox(secondname + "and " + fathername1 + "- spouse/partner of " + firstname + "- are great-grandparent and great-grandchild" + vbLf + vbCr + vbLf + vbCr, vbInformation, "Direct ancestor by marriage")
                                End If
                            Case 16 To 31
                                If ms = 52 Then
                                    response = MsgBox(secondname + "and " + fathername1 + "- spouse/partner of " + firstname + "- are great-great-grandparent and great-great-grandchild" + vbLf + vbCr + vbLf + vbCr, vbInformation, "Direct ancestor by marriage")
                                End If
                            Case 32 To 63
                                If ms = 52 Then
                                    response = MsgBox(secondname + "and " + fathername1 + "- spouse/partner of " + firstname + "- are 3-greats-grandparent and 3 greats-grandchild" + vbLf + vbCr + vbLf + vbCr, vbInformation, "Direct ancestor by marriage")
                                End If
                            Case 64 To 127
                                If ms = 52 Then
                                    response = MsgBox(secondname + "and " + fathername1 + "- spouse/partner of " + firstname + "- are 4-greats-grandparent and 4 greats-grandchild" + vbLf + vbCr + vbLf + vbCr, vbInformation, "Direct ancestor by marriage")
                                End If
                            Case 128 To 255
                                If ms = 52 Then
                                    response = MsgBox(secondname + "and " + fathername1 + "- spouse/partner of " + firstname + "- are 5-greats-grandparent and 5 greats-grandchild" + vbLf + vbCr + vbLf + vbCr, vbInformation, "Direct ancestor by marriage")
                                End If
                        End Select

                        ' Same exit as in pass 1: the reset runs before leaving so the form is
                        ' ready for the next click.
                        ms = 0
                        Label2.Text = "Search complete - please click on a name or select from menu or toolbar"
                        Cursor.Current = System.Windows.Forms.Cursors.Default
                        Exit Sub
                    End If
                Next

                'no direct ancestor link by marriage
                'so step through parents matrix to see if any sibling-in-law connections
                For ssp = 1 To 255
                    'loop for all non-empty elements of parents matrix
                    If matfirstpsp(ssp) > 0 Then
                        ' Pass 3 checks every non-empty spouse ancestor against every slot of
                        ' matsecondp, and the first equal pair is taken as the common ancestor.
                        ' Pass 1 has already ruled out any match with slot 1, so a hit here links
                        ' the two people through side branches of the family. j is not declared in
                        ' this routine, so its value is shared beyond it.
                        For j = 1 To 255
                            '(if first name) (found) assume a sibling via marriage exists
                            'determine whether half-siblings or not via father
                            If matfirstpsp(ssp) = matsecondp(j) Then
                                ' These reads happen before any swap. In the swapping branch they
                                ' therefore already describe the people who end up in firstp and
                                ' secondp; the other branch reassigns them to the same effect.
                                swexp = UCase(zsex(secondp))
                                swexp1 = UCase(zsex(firstp))
                                ' This orders the pair so the nearer generation is on the first
                                ' side. When j >= ssp, the second person is as far as or farther
                                ' from the ancestor than the spouse, so fsp1 = ssp and ssp1 = j.
                                ' Otherwise the two people are swapped so the same ordering holds
                                ' with fsp1 = j. Example: ssp = 5 and j = 9 give fsp1 = 5 and ssp1
                                ' = 9.
                                If j >= ssp Then
                                    'secondname is partner of sibling
                                    fsp1 = ssp
                                    ssp1 = j
                                    secondname = Trim(forenm(secondp)) & " " & Trim(surnm(secondp)) & " "
                                    firstname = Trim(forenm(firstp)) & " " & Trim(surnm(firstp)) & " "
                                    fathername1 = Trim(forenm(matfirstpsp(1))) & " " & Trim(surnm(matfirstpsp(1))) & " "
                                    ' Despite its name, spousename here names the common ancestor,
                                    ' the person stored at both matfirstpsp(ssp) and
                                    ' matsecondp(j).
                                    spousename = Trim(forenm(matsecondp(j))) & " " & Trim(surnm(matsecondp(j))) & " "
                                    ' After reassignment, swexp is the first person's sex and
                                    ' swexp1 the second person's, the same meaning these variables
                                    ' have after the swap in the other branch.
                                    swexp = UCase(zsex(firstp))
                                    swexp1 = UCase(zsex(secondp))

                                Else
                                    'firstname is partner of sibling
                                    ssp1 = ssp
                                    fsp1 = j
                                    'switch secondp with firstp
                                    fsp2 = firstp 'name sequence number
                                    firstp = secondp
                                    secondp = fsp2
                                    secondname = Trim(forenm(secondp)) & " " & Trim(surnm(secondp)) & " "
                                    firstname = Trim(forenm(firstp)) & " " & Trim(surnm(firstp)) & " "
                                    fathername1 = Trim(forenm(matfirstpsp(1))) & " " & Trim(surnm(matfirstpsp(1))) & " "
                                    'fathername1 = spouse of siblings
                                    spousename = Trim(forenm(matsecondp(j))) & " " & Trim(surnm(matsecondp(j))) & " "
                                    'spousename = spouse of firstp

                                End If

                                ' Cleared for each match so that list mode reports only when a
                                ' sibling-in-law branch below sets a suffix.
                                inlawtext = ""
                                ' The outer Select is on fsp1 and the inner one on ssp1. Because
                                ' fsp1 <= ssp1, each inner Select lists only bands at or beyond
                                ' the outer band. Equal bands give cousins of that degree, and
                                ' each band further on the second side adds one "removed".
                                ' Example: fsp1 = 5 and ssp1 = 9 give grandparent and
                                ' great-grandparent, that is first cousins once removed.
                                Select Case fsp1
                                    Case 2 To 3
                                        Select Case ssp1
                                            ' When both positions are in 2-3, the common ancestor
                                            ' is a parent of the spouse and also of the second
                                            ' person, so the two people are siblings-in-law. exty
                                            ' and newex swap roles between the two branches, so
                                            ' the message "exty of second, newex of first" stays
                                            ' correct whichever person was moved.
                                            Case 2 To 3
                                                '3
                                                If j >= ssp Then
                                                    ' Brother-in-law or sister-in-law follows the second
                                                    ' person's sex. The pair phrase combines both sexes,
                                                    ' second person first.
                                                    If UCase(zsex(secondp)) = "M" Then
                                                        inlawtext = " - brother-in-law" 'comment about else for extra comments in foot of msgbox
                                                        If UCase(zsex(firstp)) = "M" Then
                                                            exty = "parent"
                                                            newex = "parent-in-law"
                                                            nowteleordaughter = "brothers-in-law"
                                                        Else
                                                            exty = "parent"
                                                            newex = "parent-in-law"
                                                            nowteleordaughter = "brother-in-law and sister-in-law"
                                                        End If
                                                    Else
                                                        inlawtext = " - sister-in-law" 'comment about else for extra comments in foot of msgbox
                                                        If UCase(zsex(firstp)) = "M" Then
                                                            exty = "parent"
                                                            newex = "parent-in-law"
                                                            nowteleordaughter = "sister-in-law and brother-in-law"
                                                        Else
                                                            exty = "parent"
                                                            newex = "parent-in-law"
                                                            nowteleordaughter = "sisters-in-law"
                                                        End If
                                                    End If

                                                ElseIf UCase(zsex(secondp)) = "M" Then
                                                    inlawtext = " - brother-in-law" 'comment about else for extra comments in foot of msgbox
                                                    If UCase(zsex(firstp)) = "M" Then
                                                        exty = "parent-in-law"
                                                        newex = "parent"

                                                        nowteleordaughter = "brothers-in-law"
                                                    Else
                                                        exty = "parent-in-law"
                                                        newex = "parent"

                                                        nowteleordaughter = "brother-in-law and sister-in-law"
                                                    End If
                                                Else
                                                    inlawtext = " - sister-in-law"
                                                    If UCase(zsex(firstp)) = "M" Then
                                                        exty = "parent-in-law"
                                                        newex = "parent"
                                                        nowteleordaughter = "sister-in-law and brother-in-law"
                                                    Else
                                                        exty = "parent-in-law"
                                                        newex = "parent"

                                                        nowteleordaughter = "sisters-in-law"
                                                    End If
                                                End If

                                            ' The ancestor is a parent on the nearer side and a
                                            ' grandparent on the other, so the nearer person is an
                                            ' uncle or aunt and the other a nephew or niece. swexp
                                            ' picks uncle or aunt, and swexp1 picks nephew or
                                            ' niece.
                                            Case 4 To 7
                                                '4
                                                If swexp = "M" Then
                                                    If swexp1 = "M" Then
                                                        exty = "parent"

                                                        newex = "grandparent"
                                                        nowteleordaughter = "uncle and nephew"

                                                    Else
                                                        exty = "parent"

                                                        newex = "grandparent"
                                                        nowteleordaughter = "uncle and neice"

                                                    End If
                                                Else
                                                    If swexp1 = "M" Then
                                                        exty = "parent"

                                                        newex = "grandparent"
                                                        nowteleordaughter = "aunt and nephew"
                                                    Else
                                                        exty = "parent"

                                                        newex = "grandparent"
                                                        nowteleordaughter = "aunt and neice"
                                                    End If
                                                End If

                                            ' Each band further from the ancestor on the second
                                            ' side adds one "great-" to both words of the pair and
                                            ' one generation to newex.
                                            Case 8 To 15
                                                '5
                                                If swexp = "M" Then
                                                    If swexp1 = "M" Then
                                                        exty = "parent"

                                                        newex = "great-grandparent"
                                                        nowteleordaughter = "great-uncle and great-nephew"
                                                    Else
                                                        exty = "parent"

                                                        newex = "great-grandparent"
                                                        nowteleordaughter = "great-uncle and great-neice"
                                                    End If
                                                Else
                                                    If swexp1 = "M" Then
                                                        exty = "parent"

                                                        newex = "great-grandparent"
                                                        nowteleordaughter = "great-aunt and great-nephew"
                                                    Else
                                                        exty = "parent"

                                                        newex = "great-grandparent"
                                                        nowteleordaughter = "great-aunt and great-neice"
                                                    End If
                                                End If

                                            Case 16 To 31
                                                '6
                                                If swexp = "M" Then
                                                    If swexp1 = "M" Then
                                                        exty = "parent"

                                                        newex = "great-great-grandparent"
                                                        nowteleordaughter = "great-great-uncle and great-great-nephew"
                                                    Else
                                                        exty = "parent"

                                                        newex = "great-great-grandparent"
                                                        nowteleordaughter = "great-great-uncle and great-great-neice"
                                                    End If
                                                Else
                                                    If swexp1 = "M" Then
                                                        exty = "parent"

                                                        newex = "great-great-grandparent"
                                                        nowteleordaughter = "great-great-aunt and great-great-nephew"
                                                    Else
                                                        exty = "parent"

                                                        newex = "great-great-grandparent"
                                                        nowteleordaughter = "great-great-aunt and great-great-neice"
                                                    End If
                                                End If

                                            Case 32 To 63
                                                '7
                                                If swexp = "M" Then
                                                    If swexp1 = "M" Then
                                                        exty = "parent"

                                                        newex = "3-greats-grandparent"
                                                        nowteleordaughter = "3-greats-uncle and 3-greats-nephew"
                                                    Else
                                                        exty = "parent"

                                                        newex = "3-greats-grandparent"
                                                        nowteleordaughter = "3-greats-uncle and 3-greats-neice"
                                                    End If
                                                Else
                                                    If swexp1 = "M" Then
                                                        exty = "parent"

                                                        newex = "3-greats-grandparent"
                                                        nowteleordaughter = "3-greats-aunt and 3-greats-nephew"
                                                    Else
                                                        exty = "parent"

                                                        newex = "3-greats-grandparent"
                                                        nowteleordaughter = "3-greats-aunt and 3-greats-neice"
                                                    End If
                                                End If

                                            Case 64 To 127
                                                '8
                                                If swexp = "M" Then
                                                    If swexp1 = "M" Then
                                                        exty = "parent"

                                                        newex = "4-greats-grandparent"
                                                        nowteleordaughter = "4-greats-uncle and 4-greats-nephew"
                                                    Else
                                                        exty = "parent"

                                                        newex = "4-greats-grandparent"
                                                        nowteleordaughter = "4-greats-uncle and 4-greats-neice"
                                                    End If
                                                Else
                                                    If swexp1 = "M" Then
                                                        exty = "parent"

                                                        newex = "4-greats-grandparent"
                                                        nowteleordaughter = "4-greats-aunt and 4-greats-nephew"
                                                    Else
                                                        exty = "parent"

                                                        newex = "4-greats-grandparent"
                                                        nowteleordaughter = "4-greats-aunt and 4-greats-neice"
                                                    End If
                                                End If

                                            Case 128 To 255
                                                '9
                                                If swexp = "M" Then
                                                    If swexp1 = "M" Then
                                                        exty = "parent"

                                                        newex = "5-greats-grandparent"
                                                        nowteleordaughter = "5-greats-uncle and 5-greats-nephew"
                                                    Else
                                                        exty = "parent"

                                                        newex = "5-greats-grandparent"
                                                        nowteleordaughter = "5-greats-uncle and 5-greats-neice"
                                                    End If
                                                Else
                                                    If swexp1 = "M" Then
                                                        exty = "parent"

                                                        newex = "5-greats-grandparent"
                                                        nowteleordaughter = "5-greats-aunt and 5-greats-nephew"
                                                    Else
                                                        exty = "parent"

                                                        newex = "5-greats-grandparent"
                                                        nowteleordaughter = "5-greats-aunt and 5-greats-neice"
                                                    End If
                                                End If
                                        End Select

                                    ' The ancestor is a grandparent on the nearer side. Matching
                                    ' bands give first cousins; each band further on the second
                                    ' side adds one more "removed".
                                    Case 4 To 7
                                        Select Case ssp1

                                            Case 4 To 7
                                                '10
                                                exty = "grandparent"
                                                newex = "grandparent"
                                                nowteleordaughter = "first cousins"

                                            Case 8 To 15
                                                '11
                                                exty = "grandparent"
                                                newex = "great-grandparent"
                                                nowteleordaughter = "first cousins once removed"

                                            Case 16 To 31
                                                '12
                                                exty = "grandparent"
                                                newex = "great-great-grandparent"
                                                nowteleordaughter = "first cousins twice removed"

                                            Case 32 To 63
                                                '13
                                                exty = "grandparent"
                                                newex = "3-greats-grandparent"
                                                nowteleordaughter = "first cousins three-times removed"

                                            Case 64 To 127
                                                '14
                                                exty = "grandparent"
                                                newex = "4-greats-grandparent"
                                                nowteleordaughter = "first cousins four-times removed"

                                            Case 128 To 255
                                                '15
                                                exty = "grandparent"
                                                newex = "5-greats-grandparent"
                                                nowteleordaughter = "first cousins five-times removed"

                                        End Select

                                    ' The ancestor is a great-grandparent on the nearer side, so
                                    ' the base relation is second cousins.
                                    Case 8 To 15
                                        Select Case ssp1

                                            Case 8 To 15
                                                '11
                                                exty = "great-grandparent"
                                                newex = "great-grandparent"
                                                nowteleordaughter = "second cousins"

                                            Case 16 To 31
                                                '12
                                                exty = "great-grandparent"
                                                newex = "great-great-grandparent"
                                                nowteleordaughter = "second cousins once removed"

                                            Case 32 To 63
                                                '13
                                                exty = "great-grandparent"
                                                newex = "3-greats-grandparent"
                                                nowteleordaughter = "second cousins twice removed"

                                            Case 64 To 127
                                                '14
                                                exty = "great-grandparent"
                                                newex = "4-greats-grandparent"
                                                nowteleordaughter = "second cousins three-times removed"

                                            Case 128 To 255
                                                '15
                                                exty = "great-grandparent"
                                                newex = "5-greats-grandparent"
                                                nowteleordaughter = "second cousins four-times removed"
                                        End Select

                                    ' The ancestor is a great-great-grandparent on the nearer
                                    ' side, so the base relation is third cousins.
                                    Case 16 To 31
                                        Select Case ssp1

                                            Case 16 To 31
                                                '12
                                                exty = "great-great-grandparent"
                                                newex = "great-great-grandparent"
                                                nowteleordaughter = "third cousins"

                                            Case 32 To 63
                                                '13
                                                exty = "great-great-grandparent"
                                                newex = "3-greats-grandparent"
                                                nowteleordaughter = "third cousins once removed"

                                            Case 64 To 127
                                                '14
                                                exty = "great-great-grandparent"
                                                newex = "4-greats-grandparent"
                                                nowteleordaughter = "third cousins twice removed"

                                            Case 128 To 255
                                                '15
                                                exty = "great-great-grandparent"
                                                newex = "5-greats-grandparent"
                                                nowteleordaughter = "third cousins three-times removed"

                                        End Select

                                    ' The base relation here is fourth cousins. Only the bands
                                    ' that fit below 256 remain on the second side.
                                    Case 32 To 63
                                        Select Case ssp1

                                            Case 32 To 63
                                                '13
                                                exty = "3-greats-grandparent"
                                                newex = "3-greats-grandparent"
                                                nowteleordaughter = "fourth cousins"

                                            Case 64 To 127
                                                '14
                                                exty = "3-greats-grandparent"
                                                newex = "4-greats-grandparent"
                                                nowteleordaughter = "fourth cousins once removed"

                                            Case 128 To 255
                                                exty = "3-greats-grandparent"
                                                newex = "5-greats-grandparent"
                                                nowteleordaughter = "fourth cousins twice removed"

                                        End Select

                                    ' The base relation here is fifth cousins, with one further
                                    ' band for once removed.
                                    Case 64 To 127
                                        Select Case ssp1

                                            Case 64 To 127
                                                '14
                                                exty = "4-greats-grandparent"
                                                newex = "4-greats-grandparent"
                                                nowteleordaughter = "fifth cousins"

                                            Case 128 To 255
                                                '15
                                                exty = "4-greats-grandparent"
                                                newex = "5-greats-grandparent"
                                                nowteleordaughter = "fifth cousins once removed"

                                        End Select

                                    ' Both positions in the top band give sixth cousins, the
                                    ' deepest relation the 255-slot table can express.
                                    Case 128 To 255
                                        Select Case ssp1

                                            Case 128 To 255
                                                '15
                                                exty = "5-greats-grandparent"
                                                newex = "5-greats-grandparent"
                                                nowteleordaughter = "sixth cousins"

                                        End Select

                                End Select

                                ' Message mode has three wordings. When both positions are in 2-3,
                                ' one sentence names the ancestor's relation to each person
                                ' directly. Otherwise, the unswapped branch gives exty to the
                                ' spouse of the first person and newex to the second person. The
                                ' swapped branch gives exty to the new firstp and newex to
                                ' fathername1, described as the spouse of secondname.
                                If ms = 52 Then
                                    '}if direct result is just one parent then record is copied into list box for each name
                                    'if two7 then direct result into one message box (ie in 4 to 7 range)
                                    If fsp1 < 4 And ssp1 < 4 Then
                                        response = MsgBox("Common ancestor " + spousename + "is " + exty + " of " + secondname + "and " + newex + " of " + firstname + vbLf + vbCr + vbLf + vbCr + secondname + "and " + firstname + "are thus " + nowteleordaughter + "." + vbLf + vbCr + vbLf + vbCr, vbInformation, "Family link by marriage")
                                    Else
                                        If j >= ssp Then
                                            'partner of first name is sibling
                                            response = MsgBox("Common ancestor " + spousename + "is " + exty + " of " + fathername1 + "- spouse of " + firstname + "- and " + newex + " of " + secondname + vbLf + vbCr + vbLf + vbCr + firstname + "and " + secondname + "are thus " + nowteleordaughter + " (by marriage)." + vbLf + vbCr + vbLf + vbCr, vbInformation, "Family link by marriage")
                                        Else
                                            response = MsgBox("Common ancestor " + spousename + "is " + exty + " of " + firstname + "and " + newex + " of " + fathername1 + "- spouse of " + secondname + vbLf + vbCr + vbLf + vbCr + firstname + "and " + secondname + "are thus " + nowteleordaughter + " (by marriage)." + vbLf + vbCr + vbLf + vbCr, vbInformation, "Family link by marriage")
                                        End If
                                    End If
                                Else
                                    '}if direct result is just one parent then record is copied into list box for each name
                                    ' currently only dealing with total sibling relationship here
                                    If inlawtext <> "" Then
                                        ' Because inlawtext is set only by the sibling-in-law
                                        ' branches, other shared-ancestor links end the search
                                        ' here without a List5 row.
                                        List5.Items.Add(nameitem & inlawtext)
                                    End If
                                End If

                                ' Same exit as in the earlier passes. A common-ancestor match
                                ' stops all remaining marriages and the spouse-to-spouse pass.
                                ms = 0
                                Label2.Text = "Search complete - please click on a name or select from menu or toolbar"
                                Cursor.Current = System.Windows.Forms.Cursors.Default
                                Exit Sub
                            End If
                        Next

                    End If 'if matfirstpsp - loops for all parents of first name
                Next 'next parent in matrix
            Next 'next marriage
        End If

        '###################################################################################
        'step through both family matrices to see if commonf ancestor exists between the two names

        If zsp(firstp) > 0 And zsp(secondp) > 0 Then
            ' Pass 4 runs only when passes 1 to 3 found nothing for any marriage and both people
            ' have at least one marriage. It compares each spouse of the first person with each
            ' spouse of the second, looking only one generation up from the spouses.
            For fsp = 1 To zsp(firstp)
                '}loop for each marriage of first name
                If UCase(zsex(firstp)) = "M" Then
                    ' This uses the same partner-slot rule as for matfirstpsp(1): slot 2 for a
                    ' first person coded M, slot 1 otherwise.
                    fsptemp = f(2, fams(fsp, firstp))
                Else
                    fsptemp = f(1, fams(fsp, firstp))
                End If
                For ssp = 1 To zsp(secondp)

                    If UCase(zsex(secondp)) = "M" Then
                        ' The second person's spouse is chosen by the same rule, using the second
                        ' person's own sex code.
                        ssp2 = f(2, fams(ssp, secondp))
                    Else
                        ssp2 = f(1, fams(ssp, secondp))
                    End If

                    ' The same person is married to both people. The > 0 test keeps two empty
                    ' partner slots from counting as a shared spouse.
                    If fsptemp = ssp2 And fsptemp > 0 Then

                        If ms = 52 Then
                            response = MsgBox(Trim(forenm(firstp)) & " " & Trim(surnm(firstp)) & " and " & Trim(forenm(secondp)) & " " & Trim(surnm(secondp)) & " are/were both partners/spouses of " & Trim(forenm(fsptemp)) & " " & Trim(surnm(fsptemp)), vbInformation, "Link via two marriages")
                        Else
                            ' List mode uses foresur to name the first person and the shared
                            ' spouse, while the dialog builds the names from forenm and surnm.
                            List5.Items.Add(nameitem & " and " & foresur(firstp) & " are/were both partners or spouses of " & foresur(fsptemp))
                        End If

                        ms = 0
                        Cursor.Current = System.Windows.Forms.Cursors.Default
                        Label2.Text = "Search complete - please click on a name or select from the menu or toolbar"
                        Exit Sub
                    End If
                    ' The two spouses are children of the same family, so they are siblings. This
                    ' test comes before the parent test so that full siblings are reported as
                    ' siblings rather than as half-siblings.
                    If famc(fsptemp) = famc(ssp2) And famc(fsptemp) > 0 Then

                        'YES A spouse/partner to a sibling-in-law found
                        'step up the matrix to get the two siblings

                        If ms = 52 Then
                            response = MsgBox(Trim(forenm(fsptemp)) & " " & Trim(surnm(fsptemp)) & " (spouse/partner of " & Trim(forenm(firstp)) & " " & Trim(surnm(firstp)) & ") and " & Trim(forenm(ssp2)) & " " & Trim(surnm(ssp2)) & " (spouse/partner of " & Trim(forenm(secondp)) & " " & Trim(surnm(secondp)) & ") are siblings", vbInformation, "Link via two marriages")
                        Else
                            List5.Items.Add(nameitem & " - partner/spouse of sibling-in law")
                        End If

                        ms = 0
                        Cursor.Current = System.Windows.Forms.Cursors.Default
                        Label2.Text = "Search complete - please click on a name or select from the menu or toolbar"
                        Exit Sub

                    End If

                    ' Otherwise a match on only the first parent slot, or only the second, of the
                    ' spouses' childhood families counts as half-siblings. Example: the famc
                    ' values differ but f(1, ...) of both families is the same nonzero person.
                    ' Each side requires a nonzero parent so that two unknown parents do not
                    ' match.
                    If (f(1, famc(fsptemp)) = f(1, famc(ssp2)) And f(1, famc(ssp2)) > 0) Or (f(2, famc(fsptemp)) = f(2, famc(ssp2)) And f(2, famc(ssp2)) > 0) Then

                        'YES a partner/spouse of a half-sibling-in-law found

                        If ms = 52 Then
                            response = MsgBox(Trim(forenm(fsptemp)) & " " & Trim(surnm(fsptemp)) & " (spouse/partner of " & Trim(forenm(firstp)) & " " & Trim(surnm(firstp)) & ") and " & Trim(forenm(ssp2)) & " " & Trim(surnm(ssp2)) & " (spouse/partner of " & Trim(forenm(secondp)) & " " & Trim(surnm(secondp)) & ") are half-siblings", vbInformation, "Link via two marriages")
                        Else
                            List5.Items.Add(nameitem & " - partner/spouse to a half-sibling-in-law")

                        End If
                        ms = 0
                        Cursor.Current = System.Windows.Forms.Cursors.Default
                        Label2.Text = "Search complete - please click on a name or select from the menu or toolbar"
                        Exit Sub

                    End If
                Next
            Next
        End If

        ' This point is reached only when every pass found nothing. Only message mode tells the
        ' user; list mode adds no row.
        If ms = 52 Then
            MsgBox("No link found after searching up to 10 generations", MsgBoxStyle.Exclamation, "No link found")
        End If

        ' The normal no-link exit resets the same state as the match exits.
        Label2.Text = "Search completed - please click on a name or select from menu or toolbar"
        Cursor.Current = System.Windows.Forms.Cursors.Default

        ms = 0
' endsearch is the return point the error handler resumes to, so the error path also leaves
' through a single Exit Sub.
endsearch:
        Exit Sub

errorhandler:
        ' ErrorToString returns the message of the error being handled, which is shown in the
        ' status bar.
        Label2.Text = "Process cancelled " + ErrorToString() + " ... Please select from the menu or toolbar"

        ' When either cancel button is showing, the cancel button's Click handler is run directly,
        ' with cmdcancel as the sender and empty event arguments.
        If cmdcancel.Visible = True Or cmdcancelfam.Visible = True Then cmdcancel_Click(cmdcancel, New System.EventArgs())
        ms = 0
        Cursor.Current = System.Windows.Forms.Cursors.Default
        ' Resume clears the pending error and continues at endsearch, which leaves the routine.
        Resume endsearch
    End Sub
End Class
