Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility

Partial Friend Class Form1
	Inherits System.Windows.Forms.Form
    Public Sub ascendchart()
        Dim tw2, th2, tw3, th3 As Short
        Dim buff6, buff7 As String
        Dim str1 As New SizeF(0, 0) 'holder for character size of font
        Dim gscale As New SizeF(0, 0)
        Dim w As Short 'width of the chart area
        Dim tw As Single
        Dim th As Single
        Dim wt As Single 'width of the chart area in twips
        Dim w4 As Single
        Dim i, l3, j As Short
        Dim pen1 As New System.Drawing.Pen(Color.Black)
        Dim g As Graphics = Me.Picture1.CreateGraphics()
        ' Any runtime error resumes at the statement after the one that failed, so the chart
        ' carries on with whatever that statement would have set.
        On Error GoTo ascf1
        ' adflag is only ever set in the loop below, never cleared, so it must be reset for each
        ' new chart.
        For i = 0 To 255
            adflag(i) = 0
        Next i
        For i = 16 To 31
            Me.Command17(i).Visible = False
        Next i
        If scrn = 0 Then
            Me.Command17(0).Visible = False
        Else
            Me.Command17(0).Visible = True
        End If
        If ms = 25 Then
            Text1.Visible = False
            List2.Visible = False
            List3.Visible = False
            List4.Visible = False
            List1.Visible = False
            List6.Visible = False
            btnchartclose.Visible = False
            Command13.Visible = False
            Command8.Visible = False
            Command16.Visible = False
        End If
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        'popup window instead
        If ms = 25 Then ascendp = idsel
        'store history
        If hflag = False Then
            ' History holds slots 1-30 and hpointer is the current one. The new entry is inserted
            ' after it, and later entries move up one with slot 30 dropped. Worked: at hpointer=5,
            ' entries 6-29 move to 7-30, the chart goes into 6 and hpointer becomes 6.
            If hpointer < 30 Then
                For l3 = 29 To hpointer + 1 Step -1
                    history(l3 + 1, 1) = history(l3, 1)
                    history(l3 + 1, 2) = history(l3, 2)
                Next l3
            End If
            ' When the list is full the oldest entry is dropped and everything moves down to make
            ' room at slot 30.
            If hpointer = 30 Then
                For l3 = 1 To 29
                    history(l3, 1) = history(l3 + 1, 1)
                    history(l3, 2) = history(l3 + 1, 2)
                Next l3
                hpointer = 29
            End If
            ' Entry type 3 with the person id lets the back/forward buttons rebuild this chart.
            history(hpointer + 1, 1) = 3
            history(hpointer + 1, 2) = ascendp
            hpointer = hpointer + 1
            ' Forward is offered only when an entry still exists past the current one. A zero type
            ' marks an empty slot.
            If history(hpointer + 1, 1) = 0 Then
                Me.btnhfwd.Enabled = False
            Else
                Me.btnhfwd.Enabled = True
            End If
            If hpointer > 1 Then
                Me.btnhback.Enabled = True
            Else
                Me.btnhback.Enabled = False
            End If
        End If
        'initialize ancestor array
        'id(0) is a flag to signify whether Mac rin is in force
        'id(1) is the selected id, id(2) is father, id(3) mother etc
        'adflag is an array to keep track of whether id used
        'array ancestor may be used more than once because of overlap
        For i = 1 To 127
            id(i) = 0
        Next i
        id(1) = idsel
        ' Ancestor numbering keeps father of slot i at 2i and mother at 2i+1, so filling slots
        ' 1-63 reaches slot 127. Worked: mother in 3 gives her parents 6 and 7. A slot with no
        ' person stays at 0.
        For i = 1 To 63
            If id(i) Then
                ' With options(76)=0 the birth family (famc) is tried before the adoptive family
                ' (fama). Otherwise the adoptive family is tried first. Only the first family
                ' found supplies the parents.
                If options(76) = 0 Then
                    'famc first, depends if first in fam
                    If famc(id(i)) Then
                        ' Marked as adopted when the birth family is also recorded as the adoptive
                        ' one.
                        If fama(id(i)) = famc(id(i)) Then adflag(i) = 1
                        If f(1, famc(id(i))) Then id(i * 2) = f(1, famc(id(i)))
                        If f(2, famc(id(i))) Then id(i * 2 + 1) = f(2, famc(id(i)))
                    ElseIf fama(id(i)) Then
                        adflag(i) = 1
                        If f(1, fama(id(i))) Then id(i * 2) = f(1, fama(id(i)))
                        If f(2, fama(id(i))) Then id(i * 2 + 1) = f(2, fama(id(i)))
                    End If
                Else
                    'fama first, depends if first in fam
                    If fama(id(i)) Then
                        ' Parents taken from the adoptive family always mark the child with "(a)".
                        adflag(i) = 1
                        If f(1, fama(id(i))) Then id(i * 2) = f(1, fama(id(i)))
                        If f(2, fama(id(i))) Then id(i * 2 + 1) = f(2, fama(id(i)))
                    ElseIf famc(id(i)) Then
                        If fama(id(i)) = famc(id(i)) Then adflag(i) = 1
                        If f(1, famc(id(i))) Then id(i * 2) = f(1, famc(id(i)))
                        If f(2, famc(id(i))) Then id(i * 2 + 1) = f(2, famc(id(i)))
                    End If
                End If
            End If
        Next i
        'set up standard predraw table
        order(2) = 32
        ' Slots run top to bottom over 128 rows, and this table (begun with order(2)=32 above)
        ' gives the person drawn at each row. Person n in generation g, with 2^g <= n < 2^(g+1),
        ' sits at row (2*(n-2^g)+1)*64/2^g, the midpoint of its parent's half. Worked: 1 at 64, 2
        ' at 32, 3 at 96, 5 at 48.
        order(4) = 16
        order(6) = 33
        order(8) = 8
        order(10) = 34
        order(12) = 17
        order(14) = 35
        order(16) = 4
        order(18) = 36
        order(20) = 18
        order(22) = 37
        order(24) = 9
        order(26) = 38
        order(28) = 19
        order(30) = 39
        order(32) = 2
        order(34) = 40
        order(36) = 20
        order(38) = 41
        order(40) = 10
        order(42) = 42
        order(44) = 21
        order(46) = 43
        order(48) = 5
        order(50) = 44
        order(52) = 22
        order(54) = 45
        order(56) = 11
        order(58) = 46
        order(60) = 23
        order(62) = 47
        order(64) = 1
        order(66) = 48
        order(68) = 24
        order(70) = 49
        order(72) = 12
        order(74) = 50
        order(76) = 25
        order(78) = 51
        order(80) = 6
        order(82) = 52
        order(84) = 26
        order(86) = 53
        order(88) = 13
        order(90) = 54
        order(92) = 27
        order(94) = 55
        order(96) = 3
        order(98) = 56
        order(100) = 28
        order(102) = 57
        order(104) = 14
        order(106) = 58
        order(108) = 29
        order(110) = 59
        order(112) = 7
        order(114) = 60
        order(116) = 30
        order(118) = 61
        order(120) = 15
        order(122) = 62
        order(124) = 31
        order(126) = 63
        ' Odd rows get numbers 64-127, which the order(i) < 32 test below never draws, so they
        ' only keep every row of the table filled.
        order(1) = 64
        order(3) = 65
        order(5) = 66
        order(7) = 67
        order(9) = 68
        order(11) = 69
        order(13) = 70
        order(15) = 71
        order(17) = 72
        order(19) = 73
        order(21) = 74
        order(23) = 75
        order(25) = 76
        order(27) = 77
        order(29) = 78
        order(31) = 79
        order(33) = 80
        order(35) = 81
        order(37) = 82
        order(39) = 83
        order(41) = 84
        order(43) = 85
        order(45) = 86
        order(47) = 87
        order(49) = 88
        order(51) = 89
        order(53) = 90
        order(55) = 91
        order(57) = 92
        order(59) = 93
        order(61) = 94
        order(63) = 95
        order(65) = 96
        order(67) = 97
        order(69) = 98
        order(71) = 99
        order(73) = 100
        order(75) = 101
        order(77) = 102
        order(79) = 103
        order(81) = 104
        order(83) = 105
        order(85) = 106
        order(87) = 107
        order(89) = 108
        order(91) = 109
        order(93) = 110
        order(95) = 111
        order(97) = 112
        order(99) = 113
        order(101) = 114
        order(103) = 115
        order(105) = 116
        order(107) = 117
        order(109) = 118
        order(111) = 119
        order(113) = 120
        order(115) = 121
        order(117) = 122
        order(119) = 123
        order(121) = 124
        order(123) = 125
        order(125) = 126
        order(127) = 127
        ' The designer holds elements 0 and 1 only; 2 to 32 are made once here, like element 1.
        For i = ident.Count To 32
            ident.SetIndex(New Label With {.AutoSize = True, .BackColor = ident(1).BackColor}, i)
            hline.SetIndex(New Label With {.BackColor = hline(1).BackColor, .Size = hline(1).Size}, i)
            vline.SetIndex(New Label With {.BackColor = vline(1).BackColor, .Size = vline(1).Size}, i)
            Me.Picture1.Controls.AddRange(New Control() {ident(i), hline(i), vline(i)})
        Next i
        ' Every label and line is hidden first, so slots without an ancestor stay blank.
        For i = 0 To 32
            Me.ident(i).Visible = False
            Me.hline(i).Visible = False
            Me.vline(i).Visible = False
        Next i
        g.Clear(Me.Picture1.BackColor)
        ' An empty options(5) keeps the panel's current font.
        If options(5) <> "" Then Me.Picture1.Font = VB6.FontChangeName(Me.Picture1.Font, CStr(options(5)))
        Me.Picture1.Visible = True
        Me.btnchartclose.Visible = True
        Me.Button30.Visible = False
        Me.Button31.Visible = False
        Command10.Visible = True
        Command15.Visible = True
        ' 'QBColor commands needed as need to use these not System.Drawing.Color easy to convert after
        str1 = g.MeasureString("X", Me.Picture1.Font)
        ' About 30 character widths are held back so names in the outermost column have room.
        w = Me.Picture1.Width - 30 * str1.Width
        wt = VB6.PixelsToTwipsX(Me.Picture1.ClientRectangle.Width)
        Label2.Text = "Ancestry chart for ... " & RTrim(forenm(idsel)) & " " & RTrim(surnm(idsel)) & ".  Click on a name, or select from menu/toolbar"


        'does real id maybe out of date due to switch?
        idseltree = idsel
        'label and boxes positioned top down in y 
        'and use 5 x positions of 0,0.5,0.75,0.875,0.9375 thus four points along line
        'commenced with y divisions of 128,x of 4,8,16,32
        Dim xcoord, ycoord As Short
        ' y = row * (H - 1.2 * character height) / 128, truncated to Short. Worked: H=640 and
        ' height 20 give 4.8 per row, so row 64 lands at 307.
        For i = 1 To 127
            'start postions
            'y positions like 63:4:62:2:8:10:16:20:32:34:40:36
            'so treat as tree divided into 128 numbered 0-127, ordered in the table as
            'thus y = (order(i)*(H-1.2*th2)/128) where H is height of the picture box
            'x positions like 63:3:31:5:31:30:15:27:31:31:31:31
            ycoord = (i * (Me.Picture1.Height - 1.2 * str1.Height) / 128)
            'now have to center boxes at the right x position
            'so all centers at w/4,w/4*2,w/4*3,w/4*4,w/4*5,w/4*6
            'so positions like..63:w/4:w/4*7/4:w/4*10/4 etc
            If id(order(i)) > 0 Then
                'name boxes
                If order(i) > 1 Then
                    ' The column follows the generation: 2-3 at w/4, 4-7 at w/2, 8-15 at 3w/4,
                    ' 16-31 at w.
                    If order(i) < 4 Then xcoord = CShort(w / 4)
                    If order(i) >= 4 And order(i) < 8 Then xcoord = CShort(w / 4 * 2)
                    If order(i) >= 8 And order(i) < 16 Then xcoord = CShort(w / 4 * 3)
                    If order(i) >= 16 And order(i) < 32 Then xcoord = CShort(w / 4 * 4)
                    If order(i) < 32 Then
                        tw = xcoord
                        th = ycoord
                        tw2 = xcoord - 0.5 * str1.Width
                        th2 = ycoord + 0.5 * str1.Height
                        'hline
                        'draw hline from an x of w/4, w/4*2,w/4*3,....
                        'first line is therefore from 2*w/4 to 3*w/4 at y of 1*(H-1.2*th2)/128
                        tw3 = xcoord - w / 6
                        th3 = th2
                        hline(order(i)).SetBounds(tw3, th3, tw2 - tw3, 1)
                        xcoord = tw
                        ycoord = th
                    End If
                    'labels
                Else
                    'no labels relevant to order=1, and not drawn yet, so draw hline and name
                    'hlines
                    xcoord = CShort(0 + Me.Command17(0).Width + 2 * str1.Width)
                End If
                'end of ordering
                If order(i) < 32 Then
                    ' Only people numbered below 32, five generations, get a label and lines.
                    ident(order(i)).Visible = True
                    ident(order(i)).Location = New Point(xcoord, ycoord)
                    hline(order(i)).Visible = True
                    vline(order(i)).Visible = True
                    'redraw in bold if marked, else normal
                    'param=1 normal
                    'param=2 personal note
                    'param=3 postal
                    If Not System.Drawing.ColorTranslator.ToOle(Me.Picture1.BackColor) = 16777215 And (param(id(order(i))) And 2) = 2 Then
                        Me.Picture1.ForeColor = System.Drawing.ColorTranslator.FromOle(QBColor(9))
                        Me.Picture1.Font = VB6.FontChangeBold(Me.Picture1.Font, True)
                    End If
                    'add clicks etc
                    If order(i) > 15 Then
                        ' The outermost column shows its button only for people who have a birth
                        ' or adoptive family recorded. The loop near the top hid all of 16-31.
                        If famc(id(order(i))) > 0 Or fama(id(order(i))) > 0 Then
                            Me.Command17(order(i)).Visible = True
                        Else
                            Me.Command17(order(i)).Visible = False
                        End If
                    End If
                    'color for first two points * 63
                    If param(id(order(i))) = 2 Or param(id(order(i))) = 3 Then
                        ' Tagged people (param 2 or 3) take the colour chosen in options(24). Any
                        ' value outside 0-6 falls back to black.
                        Select Case options(24)
                            Case 0
                                Me.ident(order(i)).ForeColor = System.Drawing.Color.Black
                            Case 1
                                Me.ident(order(i)).ForeColor = System.Drawing.Color.Blue
                            Case 2
                                Me.ident(order(i)).ForeColor = System.Drawing.Color.Green
                            Case 3
                                Me.ident(order(i)).ForeColor = System.Drawing.Color.Cyan
                            Case 4
                                Me.ident(order(i)).ForeColor = System.Drawing.Color.Red
                            Case 5
                                Me.ident(order(i)).ForeColor = System.Drawing.Color.Purple
                            Case 6
                                Me.ident(order(i)).ForeColor = System.Drawing.Color.Yellow
                            Case Else
                                Me.ident(order(i)).ForeColor = System.Drawing.Color.Black
                        End Select
                    Else
                        Me.ident(order(i)).ForeColor = System.Drawing.Color.Black
                    End If


                    If options(73) = 0 Then
                        ident(order(i)).Text = RTrim(forenm(id(order(i)))) & " " & RTrim(surnm(id(order(i))))
                    Else
                        ident(order(i)).Text = RTrim(forenm(id(order(i)))) & " " & UCase(RTrim(surnm(id(order(i)))))
                    End If

                    'add a indentation marker *) if adflag is set
                    If adflag(order(i)) = 1 Then ident(order(i)).Text = ident(order(i)).Text & "(a)"
                    ' Str puts a leading space before a positive number, so Mid from 2 removes it:
                    ' Str(42) is " 42", which gives "[42]".
                    ident(order(i)).Text = ident(order(i)).Text & " [" & Mid(Str(id(order(i))), 2) & "] "

                    If Len(hname(id(order(i)))) > 0 And (options(41) > 1) And (options(34) = 1) Then
                        buff6 = Me.Picture1.Font.Name
                        w4 = Me.Picture1.Font.SizeInPoints
                        Me.Picture1.Font = VB6.FontChangeName(Me.Picture1.Font, CStr(options(91)))
                        Me.Picture1.Font = VB6.FontChangeSize(Me.Picture1.Font, 12)
                        Me.Picture1.Font = VB6.FontChangeName(Me.Picture1.Font, CStr(buff6))
                        Me.Picture1.Font = VB6.FontChangeSize(Me.Picture1.Font, w4)
                    End If
                    'add her name after his if options(41)=1
                    If Len(hname(id(order(i)))) > 0 And (options(41) = 1) And (options(34) = 1) Then
                        ' The extra name is appended only when options(41)=1 and options(34)=1.
                        ident(order(i)).Text = ident(order(i)).Text & " " & Trim(hname(id(order(i))))
                    End If
                    If Len(alias1(id(order(i)))) > 0 And (options(32) = 1) Then
                        ident(order(i)).Text = ident(order(i)).Text & " " & Trim(alias1(id(order(i))))
                    End If
                    'now add dates
                    j = id(order(i))
                    ' A date counts only when it is non-blank and does not start with Chr(0).
                    ' Worked: "1820" and "1881" give "1820-1881", birth only gives "1820-", and
                    ' death only gives "d 1881".
                    If Len(RTrim(birthd(j))) > 0 AndAlso Asc(VB.Left(birthd(j), 1)) > 0 Then
                        If Len(RTrim(deathd(j))) > 0 AndAlso Asc(VB.Left(deathd(j), 1)) > 0 Then
                            buff7 = RTrim(birthd(j)) & "-" & RTrim(deathd(j))
                        Else
                            buff7 = RTrim(birthd(j)) & "-"
                        End If
                    ElseIf Len(RTrim(deathd(j))) > 0 AndAlso Asc(VB.Left(deathd(j), 1)) > 0 Then
                        buff7 = "d " & RTrim(deathd(j))
                    Else
                        buff7 = ""
                    End If
                    ident(order(i)).Text = ident(order(i)).Text & " " & buff7
                    If order(i) > 15 Then Me.Command17(order(i)).Location = New Point(ident(order(i)).Right, ycoord)
                    Me.Picture1.ForeColor = System.Drawing.ColorTranslator.FromOle(QBColor(0))
                    Me.Picture1.Font = VB6.FontChangeBold(Me.Picture1.Font, False)
                End If
            End If
        Next i
        ' Each parent's vline runs from the start of its hline to the middle of its child's name.
        For i = 2 To 31
            j = ident(i \ 2).Top + 0.5 * str1.Height
            vline(i).SetBounds(hline(i).Left, Math.Min(hline(i).Top, j), 1, Math.Abs(hline(i).Top - j))
        Next i
        'end for drawing on screen
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        ' ms is reset so the next chart is not drawn in popup mode.
        ms = 0
        'enable page close
        Me.mnupafclosescreen.Enabled = True
        g.Dispose()
        pen1.Dispose()
        Exit Sub
ascf1:
        Resume Next
    End Sub
End Class
