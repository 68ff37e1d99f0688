' Works out the column widths for a nine-column workgroup sheet by measuring heading captions and
' the names held in the form's relative list boxes and labels. Each column starts at the width of
' its italic heading text. Each name in the column's lists can only widen it. The widths are then
' turned into cumulative right edges and centres that start at the left margin. A total width and
' the larger of two half-sheet widths are also computed. All results go into fields outside this
' method, along with toppage.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Friend Class Form1
    Inherits System.Windows.Forms.Form
#Region "Workgroup sheet"
    Public Sub widthneeded(ByRef textfontsize As Single, Optional ByRef Ratio As Double = 1)
        Dim wgwidth, ratiox, wpage As Single
        Dim i As Short
        ' Every width below is measured with this form's Graphics object, so the widths are in its
        ' units. The object is disposed at the end along with the fonts.
        Dim dc As System.Drawing.Graphics = Me.CreateGraphics
        Dim size As System.Drawing.SizeF
        Dim wid, wid1, maxwid, spwid, spcouine, maxspwid As Single
        Dim partnerwid, spousewid, titlewid, wid2 As Single
        ' Names are measured in the regular face of the font family named by options(5). Headings
        ' are measured in the italic face of the same family at the same size.
        Dim namefont As New Font(CStr(options(5)), textfontsize)
        Dim ActualFont As System.Drawing.Font
        ActualFont = New Drawing.Font(CStr(options(5)), textfontsize, FontStyle.Italic)
        Dim titlefont As New Font(CStr(options(5)), CSng(titlefontsize), FontStyle.Italic)
        '
        On Error Resume Next
        wpage = printableheight
        ' The margins are multiplied by 100, the same scaling used for the left margin when the
        ' column edges are built below.
        toppage = tmarg * 100
        wgwidth = lmarg * 100
        'start of code to find column widths
        wgcolwidth(0) = dc.MeasureString("Grandfather's Side ", ActualFont).Width 'patrs gr fathers workgroup names
        wgcolwidth(1) = dc.MeasureString("Grandmother's Side ", ActualFont).Width
        wgcolwidth(2) = dc.MeasureString("none or none known ", ActualFont).Width
        wgcolwidth(3) = dc.MeasureString("Grandmother's Side ", ActualFont).Width
        wgcolwidth(4) = dc.MeasureString("Gt Grandsons/daughters", ActualFont).Width
        wgcolwidth(5) = dc.MeasureString("Partners' Parents", ActualFont).Width
        wgcolwidth(6) = dc.MeasureString("Uncles and Aunts ", ActualFont).Width
        wgcolwidth(7) = dc.MeasureString("Grandfather's Side ", ActualFont).Width 'matr gr fathers workgroup names
        wgcolwidth(8) = dc.MeasureString("Grandmother's Side ", ActualFont).Width
        'patr first cousins
        If lstfpatgruncles.Items.Count > 0 Then
            For i = 1 To lstfpatgruncles.Items.Count
                ' Only the text after the first space of each item is measured. For "12 John
                ' Smith", InStr gives 3, so "John Smith" is measured. If an item has no space,
                ' InStr gives 0 and Mid starts at 1, so the whole item is measured. Unused slots
                ' of max are padded with 1.
                wgcolwidth(0) = max(wgcolwidth(0), dc.MeasureString(Mid(VB6.GetItemString(lstfpatgruncles, i - 1), InStr(VB6.GetItemString(lstfpatgruncles, i - 1), " ") + 1), namefont).Width, 1, 1, 1)
            Next
        End If
        If lstffatcousins.Items.Count > 0 Then
            For i = 1 To lstffatcousins.Items.Count
                wgcolwidth(0) = max(wgcolwidth(0), dc.MeasureString(Mid(VB6.GetItemString(lstffatcousins, i - 1), InStr(VB6.GetItemString(lstffatcousins, i - 1), " ") + 1), namefont).Width, 1, 1, 1)
            Next
        End If
        If lstpatcousins.Items.Count > 0 Then

            For i = 1 To lstpatcousins1.Items.Count
                wgcolwidth(0) = max(wgcolwidth(0), dc.MeasureString(Mid(VB6.GetItemString(lstpatcousins1, i - 1), InStr(VB6.GetItemString(lstpatcousins1, i - 1), " ") + 1), namefont).Width, 1, 1, 1)
            Next
        End If
        If lstpatremcousins.Items.Count > 0 Then
            ' Step 2 visits list positions 0, 2, 4 and so on, which feed column 0. The loop at the
            ' matching list for column 1 starts at 2 and takes positions 1, 3 and so on. For five
            ' items, i runs 1, 3, 5 (indices 0, 2, 4) here and 2, 4 (indices 1, 3) there.
            For i = 1 To lstpatremcousins.Items.Count Step 2
                wgcolwidth(0) = max(wgcolwidth(0), dc.MeasureString(Mid(VB6.GetItemString(lstpatremcousins, i - 1), InStr(VB6.GetItemString(lstpatremcousins, i - 1), " ") + 1), namefont).Width, 1, 1, 1)
            Next
        End If
        'patr 3rd + 4th cousins
        If lstmpatgruncles.Items.Count > 0 Then
            For i = 1 To lstmpatgruncles.Items.Count
                wgcolwidth(1) = max(wgcolwidth(1), dc.MeasureString(Mid(VB6.GetItemString(lstmpatgruncles, i - 1), InStr(VB6.GetItemString(lstmpatgruncles, i - 1), " ") + 1), namefont).Width, 1, 1, 1)
            Next
        End If
        If lstmfatcousins.Items.Count > 0 Then
            For i = 1 To lstmfatcousins.Items.Count
                wgcolwidth(1) = max(wgcolwidth(1), dc.MeasureString(Mid(VB6.GetItemString(lstmfatcousins, i - 1), InStr(VB6.GetItemString(lstmfatcousins, i - 1), " ") + 1), namefont).Width, 1, 1, 1)
            Next
        End If
        If lstpatcousins.Items.Count > 1 Then
            For i = 1 To lstpatcousins2.Items.Count
                wgcolwidth(1) = max(wgcolwidth(1), dc.MeasureString(Mid(VB6.GetItemString(lstpatcousins2, i - 1), InStr(VB6.GetItemString(lstpatcousins2, i - 1), " ") + 1), namefont).Width, 1, 1, 1)
            Next
        End If
        If lstpatremcousins.Items.Count > 1 Then
            For i = 2 To lstpatremcousins.Items.Count Step 2
                wgcolwidth(1) = max(wgcolwidth(1), dc.MeasureString(Mid(VB6.GetItemString(lstpatremcousins, i - 1), InStr(VB6.GetItemString(lstpatremcousins, i - 1), " ") + 1), namefont).Width, 1, 1, 1)
            Next
        End If
        'patr parents
        If Val(lblpatgrfather.Text) > 0 Then
            ' A parent's name is measured as two separate lines, the forename followed by " =" and
            ' the surname. Both go into max with the current width. The label text holds the
            ' person's number, which indexes forenm and surnm. A value of zero or a non-numeric
            ' value skips the measurement.
            wgcolwidth(2) = max(wgcolwidth(2), dc.MeasureString((Trim(forenm(CInt(Val(lblpatgrfather.Text)))) & " ="), namefont).Width, dc.MeasureString(Trim(surnm(CInt(Val(lblpatgrfather.Text)))), namefont).Width, 1, 1)
        End If
        '
        If Val(lblpatgrmother.Text) > 0 Then
            wgcolwidth(3) = max(wgcolwidth(3), dc.MeasureString((Trim(forenm(CInt(Val(lblpatgrmother.Text)))) & " ="), namefont).Width, dc.MeasureString(Trim(surnm(CInt(Val(lblpatgrmother.Text)))), namefont).Width, 1, 1)
        End If
        'matr parents
        If Val(lblmatgrfather.Text) > 0 Then
            wgcolwidth(5) = max(wgcolwidth(5), dc.MeasureString((Trim(forenm(CInt(Val(lblmatgrfather.Text)))) & " ="), namefont).Width, dc.MeasureString(Trim(surnm(CInt(Val(lblmatgrfather.Text)))), namefont).Width, 1, 1)
        End If
        '
        If Val(lblmatgrmother.Text) > 0 Then
            wgcolwidth(6) = max(wgcolwidth(6), dc.MeasureString((Trim(forenm(CInt(Val(lblmatgrmother.Text)))) & " ="), namefont).Width, dc.MeasureString(Trim(surnm(CInt(Val(lblmatgrmother.Text)))), namefont).Width, 1, 1)
        End If
        '
        If Val(lblfather.Text) > 0 Then
            ' The father shares column 3 with the paternal grandmother, and the mother shares
            ' column 4 with the children lists. So a column can be widened by names from several
            ' relatives.
            wgcolwidth(3) = max(wgcolwidth(3), dc.MeasureString(Trim(forenm(CInt(Val(lblfather.Text)))) & " =", namefont).Width, dc.MeasureString(Trim(surnm(CInt(Val(lblfather.Text)))), namefont).Width, 1, 1)
        End If
        '
        If Val(lblmother.Text) > 0 Then
            wgcolwidth(4) = max(wgcolwidth(4), dc.MeasureString(Trim(forenm(CInt(Val(lblmother.Text)))) & " =", namefont).Width, dc.MeasureString(Trim(surnm(CInt(Val(lblmother.Text)))), namefont).Width, 1, 1)
        End If
        'patr UNcles
        If lstpatuncles.Items.Count > 0 Then
            For i = 1 To lstpatuncles.Items.Count
                ' Uncles and the first nephew lists widen column 2. Lists ending in 2 widen column
                ' 3.
                wgcolwidth(2) = max(wgcolwidth(2), dc.MeasureString(Mid(VB6.GetItemString(lstpatuncles, i - 1), InStr(VB6.GetItemString(lstpatuncles, i - 1), " ") + 1), namefont).Width, 1, 1, 1)
            Next
        End If
        If lstnephews1.Items.Count > 0 Then
            For i = 1 To lstnephews1.Items.Count
                wgcolwidth(2) = max(wgcolwidth(2), dc.MeasureString(Mid(VB6.GetItemString(lstnephews1, i - 1), InStr(VB6.GetItemString(lstnephews1, i - 1), " ") + 1), namefont).Width, 1, 1, 1)
            Next
        End If
        If lstnephews2.Items.Count > 0 Then
            For i = 1 To lstnephews2.Items.Count
                wgcolwidth(3) = max(wgcolwidth(3), dc.MeasureString(Mid(VB6.GetItemString(lstnephews2, i - 1), InStr(VB6.GetItemString(lstnephews2, i - 1), " ") + 1), namefont).Width, 1, 1, 1)
            Next
        End If
        If lstgtnephews1.Items.Count > 0 Then
            For i = 1 To lstgtnephews1.Items.Count
                wgcolwidth(2) = max(wgcolwidth(2), dc.MeasureString(Mid(VB6.GetItemString(lstgtnephews1, i - 1), InStr(VB6.GetItemString(lstgtnephews1, i - 1), " ") + 1), namefont).Width, 1, 1, 1)
            Next
        End If
        If lstgtnephews2.Items.Count > 0 Then
            For i = 1 To lstgtnephews2.Items.Count
                wgcolwidth(3) = max(wgcolwidth(3), dc.MeasureString(Mid(VB6.GetItemString(lstgtnephews2, i - 1), InStr(VB6.GetItemString(lstgtnephews2, i - 1), " ") + 1), namefont).Width, 1, 1, 1)
            Next
        End If
        If lstgtgtnephews1.Items.Count > 0 Then
            For i = 1 To lstgtgtnephews1.Items.Count
                wgcolwidth(2) = max(wgcolwidth(2), dc.MeasureString(Mid(VB6.GetItemString(lstgtgtnephews1, i - 1), InStr(VB6.GetItemString(lstgtgtnephews1, i - 1), " ") + 1), namefont).Width, 1, 1, 1)
            Next
        End If
        If lstgtgtnephews2.Items.Count > 0 Then
            For i = 1 To lstgtgtnephews2.Items.Count
                wgcolwidth(3) = max(wgcolwidth(3), dc.MeasureString(Mid(VB6.GetItemString(lstgtgtnephews2, i - 1), InStr(VB6.GetItemString(lstgtgtnephews2, i - 1), " ") + 1), namefont).Width, 1, 1, 1)
            Next
        End If
        ' children & g-ch
        If lstchildren.Items.Count > 0 Then
            For i = 1 To lstchildren.Items.Count
                ' Children, grandchildren and great-grandchildren all widen column 4.
                wgcolwidth(4) = max(wgcolwidth(4), dc.MeasureString(Mid(VB6.GetItemString(lstchildren, i - 1), InStr(VB6.GetItemString(lstchildren, i - 1), " ") + 1), namefont).Width, 1, 1, 1)
            Next
        End If
        If lstgrchildren.Items.Count > 0 Then
            For i = 1 To lstgrchildren.Items.Count
                wgcolwidth(4) = max(wgcolwidth(4), dc.MeasureString(Mid(VB6.GetItemString(lstgrchildren, i - 1), InStr(VB6.GetItemString(lstgrchildren, i - 1), " ") + 1), namefont).Width, 1, 1, 1)
            Next
        End If
        If lstgtgrchildren.Items.Count > 0 Then
            For i = 1 To lstgtgrchildren.Items.Count
                wgcolwidth(4) = max(wgcolwidth(4), dc.MeasureString(Mid(VB6.GetItemString(lstgtgrchildren, i - 1), InStr(VB6.GetItemString(lstgtgrchildren, i - 1), " ") + 1), namefont).Width, 1, 1, 1)
            Next
        End If
        If lstmatuncles.Items.Count > 0 Then
            For i = 1 To lstmatuncles.Items.Count
                ' Maternal uncles widen column 6.
                wgcolwidth(6) = max(wgcolwidth(6), dc.MeasureString(Mid(VB6.GetItemString(lstmatuncles, i - 1), InStr(VB6.GetItemString(lstmatuncles, i - 1), " ") + 1), namefont).Width, 1, 1, 1)
            Next i
        End If
        ' partners & their siblings
        If lstpartners.Items.Count > 0 Then
            For i = 1 To lstpartners.Items.Count
                ' Partners and partners' parents widen column 5. The spouse-side nephew lists
                ' split the same way as the subject's: lists ending in 1 go to column 5 and lists
                ' ending in 2 go to column 6.
                wgcolwidth(5) = max(wgcolwidth(5), dc.MeasureString(Mid(VB6.GetItemString(lstpartners, i - 1), InStr(VB6.GetItemString(lstpartners, i - 1), " ") + 1), namefont).Width, 1, 1, 1)
            Next
        End If
        If lstspparents.Items.Count > 0 Then
            For i = 1 To lstspparents.Items.Count
                wgcolwidth(5) = max(wgcolwidth(5), dc.MeasureString(Mid(VB6.GetItemString(lstspparents, i - 1), InStr(VB6.GetItemString(lstspparents, i - 1), " ") + 1), namefont).Width, 1, 1, 1)
            Next
        End If
        If lstspnephews1.Items.Count > 0 Then
            For i = 1 To lstspnephews1.Items.Count
                wgcolwidth(5) = max(wgcolwidth(5), dc.MeasureString(Mid(VB6.GetItemString(lstspnephews1, i - 1), InStr(VB6.GetItemString(lstspnephews1, i - 1), " ") + 1), namefont).Width, 1, 1, 1)
            Next
        End If
        If lstspnephews2.Items.Count > 0 Then
            For i = 1 To lstspnephews2.Items.Count
                wgcolwidth(6) = max(wgcolwidth(6), dc.MeasureString(Mid(VB6.GetItemString(lstspnephews2, i - 1), InStr(VB6.GetItemString(lstspnephews2, i - 1), " ") + 1), namefont).Width, 1, 1, 1)
            Next
        End If
        If lstspgtnephews1.Items.Count > 0 Then
            For i = 1 To lstspgtnephews1.Items.Count
                wgcolwidth(5) = max(wgcolwidth(5), dc.MeasureString(Mid(VB6.GetItemString(lstspgtnephews1, i - 1), InStr(VB6.GetItemString(lstspgtnephews1, i - 1), " ") + 1), namefont).Width, 1, 1, 1)
            Next
        End If
        If lstspgtnephews2.Items.Count > 0 Then
            For i = 1 To lstspgtnephews2.Items.Count
                wgcolwidth(6) = max(wgcolwidth(6), dc.MeasureString(Mid(VB6.GetItemString(lstspgtnephews2, i - 1), InStr(VB6.GetItemString(lstspgtnephews2, i - 1), " ") + 1), namefont).Width, 1, 1, 1)
            Next
        End If
        If lstspgtgtnephews1.Items.Count > 0 Then
            For i = 1 To lstspgtgtnephews1.Items.Count
                wgcolwidth(5) = max(wgcolwidth(5), dc.MeasureString(Mid(VB6.GetItemString(lstspgtgtnephews1, i - 1), InStr(VB6.GetItemString(lstspgtgtnephews1, i - 1), " ") + 1), namefont).Width, 1, 1, 1)
            Next
        End If
        If lstspgtgtnephews2.Items.Count > 0 Then
            For i = 1 To lstspgtgtnephews2.Items.Count
                wgcolwidth(6) = max(wgcolwidth(6), dc.MeasureString(Mid(VB6.GetItemString(lstspgtgtnephews2, i - 1), InStr(VB6.GetItemString(lstspgtgtnephews2, i - 1), " ") + 1), namefont).Width, 1, 1, 1)
            Next
        End If
        ' matr first cousins
        If lstfmatgruncles.Items.Count > 0 Then
            For i = 1 To lstfmatgruncles.Items.Count
                ' The maternal first-cousin lists widen column 7. The remote-cousin list again
                ' alternates, with even indices going to column 7 and odd indices to column 8
                ' below.
                wgcolwidth(7) = max(wgcolwidth(7), dc.MeasureString(Mid(VB6.GetItemString(lstfmatgruncles, i - 1), InStr(VB6.GetItemString(lstfmatgruncles, i - 1), " ") + 1), namefont).Width, 1, 1, 1)
            Next
        End If
        If lstfmotcousins.Items.Count > 0 Then
            For i = 1 To lstfmotcousins.Items.Count
                wgcolwidth(7) = max(wgcolwidth(7), dc.MeasureString(Mid(VB6.GetItemString(lstfmotcousins, i - 1), InStr(VB6.GetItemString(lstfmotcousins, i - 1), " ") + 1), namefont).Width, 1, 1, 1)
            Next
        End If
        If lstmatcousins1.Items.Count > 0 Then
            For i = 1 To lstmatcousins1.Items.Count
                wgcolwidth(7) = max(wgcolwidth(7), dc.MeasureString(Mid(VB6.GetItemString(lstmatcousins1, i - 1), InStr(VB6.GetItemString(lstmatcousins1, i - 1), " ") + 1), namefont).Width, 1, 1, 1)
            Next
        End If
        If lstmatremcousins.Items.Count > 0 Then
            For i = 1 To lstmatremcousins.Items.Count Step 2
                wgcolwidth(7) = max(wgcolwidth(7), dc.MeasureString(Mid(VB6.GetItemString(lstmatremcousins, i - 1), InStr(VB6.GetItemString(lstmatremcousins, i - 1), " ") + 1), namefont).Width, 1, 1, 1)
            Next
        End If
        'matr 3rd + 4th cousins
        If lstmmatgruncles.Items.Count > 0 Then
            For i = 1 To lstmmatgruncles.Items.Count
                ' Column 8 takes the maternal lists for third and fourth cousins, the second
                ' maternal cousin list, and the odd-indexed remote cousins.
                wgcolwidth(8) = max(wgcolwidth(8), dc.MeasureString(Mid(VB6.GetItemString(lstmmatgruncles, i - 1), InStr(VB6.GetItemString(lstmmatgruncles, i - 1), " ") + 1), namefont).Width, 1, 1, 1)
            Next
        End If
        If lstmmotcousins.Items.Count > 0 Then
            For i = 1 To lstmmotcousins.Items.Count
                wgcolwidth(8) = max(wgcolwidth(8), dc.MeasureString(Mid(VB6.GetItemString(lstmmotcousins, i - 1), InStr(VB6.GetItemString(lstmmotcousins, i - 1), " ") + 1), namefont).Width, 1, 1, 1)
            Next
        End If
        If lstmatcousins.Items.Count > 1 Then
            For i = 1 To lstmatcousins2.Items.Count
                wgcolwidth(8) = max(wgcolwidth(8), dc.MeasureString(Mid(VB6.GetItemString(lstmatcousins2, i - 1), InStr(VB6.GetItemString(lstmatcousins2, i - 1), " ") + 1), namefont).Width, 1, 1, 1)
            Next
        End If
        If lstmatremcousins.Items.Count > 1 Then
            For i = 2 To lstmatremcousins.Items.Count Step 2
                wgcolwidth(8) = max(wgcolwidth(8), dc.MeasureString(Mid(VB6.GetItemString(lstmatremcousins, i - 1), InStr(VB6.GetItemString(lstmatremcousins, i - 1), " ") + 1), namefont).Width, 1, 1, 1)
            Next
        End If

        'end of code to set column widths

        'code for getting spouse to use for siblings & partners titles
        wid = 1
        ' These running widths start at 1 and are kept apart from wgcolwidth. They are only used
        ' for the averages computed further down.
        wid1 = 1
        wid2 = 1
        spcouine = 1
        If Val(lblsubject.Text) > 0 Then
            ' wid1 is the wider of the subject's two name lines. wid2 also includes " =(none or
            ' none known)", so it is never narrower than that text, even when there are no
            ' partners.
            wid1 = max(wid1, dc.MeasureString((Trim(forenm(CInt(Val(lblsubject.Text)))) & " ="), namefont).Width, dc.MeasureString(Trim(surnm(CInt(Val(lblsubject.Text)))), namefont).Width, 1, 1)
            wid2 = max(wid2, dc.MeasureString((Trim(forenm(CInt(Val(lblsubject.Text)))) & " ="), namefont).Width, dc.MeasureString(Trim(surnm(CInt(Val(lblsubject.Text)))), namefont).Width, dc.MeasureString(" =(none or none known)", namefont).Width, 1)
        End If
        If lstsiblings.Items.Count > 0 Then
            For i = 1 To lstsiblings.Items.Count
                ' wid becomes the widest sibling name, after its leading number is dropped.
                wid = max(wid, dc.MeasureString(Mid(VB6.GetItemString(lstsiblings, i - 1), InStr(VB6.GetItemString(lstsiblings, i - 1), " ") + 1), namefont).Width, 1, 1, 1)
            Next
        End If
        If lstpartners.Items.Count > 0 Then
            For i = 1 To lstpartners.Items.Count
                ' The partner names widen wid2 further.
                wid2 = max(wid2, dc.MeasureString(Mid(VB6.GetItemString(lstpartners, i - 1), InStr(VB6.GetItemString(lstpartners, i - 1), " ") + 1), namefont).Width, 1, 1, 1)
            Next
        End If
        If lstspsiblings.Items.Count > 0 Then
            For i = 1 To lstspsiblings.Items.Count
                ' spcouine becomes the widest spouse-sibling name. If that list is empty it stays
                ' at 1.
                spcouine = max(spcouine, dc.MeasureString(Mid(VB6.GetItemString(lstspsiblings, i - 1), InStr(VB6.GetItemString(lstspsiblings, i - 1), " ") + 1), namefont).Width, 1, 1, 1)
            Next
        End If
        ' find out if title is longer than listing
        titlewid = (wid + wid1) / 2
        partnerwid = (wid1 + wid2) / 2
        spousewid = (wid2 + spcouine) / 2
        ' These checks can only widen columns 3, 4 and 5. They never narrow them.
        If titlewid > wgcolwidth(3) Then wgcolwidth(3) = titlewid ' update columns as necessary
        If partnerwid > wgcolwidth(4) Then wgcolwidth(4) = partnerwid
        If spousewid > wgcolwidth(5) Then wgcolwidth(5) = spousewid
        '
        reqwidth = 0
        ' Column edges are cumulative right-hand edges that start at the left margin, and each
        ' centre lies halfway between its two edges. For example, with lmarg 0.5 and widths 100
        ' and 80, edge(0) is 150 and centre(0) is 100. Then edge(1) is 230 and centre(1) is 190.
        wgcoledge(0) = (wgcolwidth(0) + lmarg * 100)
        wgcolcentre(0) = 0.5 * (lmarg * 100 + wgcoledge(0))
        reqwidth += wgcolwidth(0)
        '
        For i = 1 To 8

            ' Each edge depends on the one before it, so the loop has to run in ascending order
            ' from 1 to 8.
            wgcoledge(i) = wgcoledge(i - 1) + wgcolwidth(i)
            wgcolcentre(i) = 0.5 * (wgcoledge(i - 1) + wgcoledge(i))
            ' After the loop, reqwidth is the sum of all nine column widths, without the margin.
            reqwidth += wgcolwidth(i)
        Next

        ' find left and righthalf widths
        leftwidth = 0
        rightwidth = 0
        halfwidth = 0
        ' leftwidth adds columns 0 to 3 plus half of column 5. rightwidth adds columns 4 to 8. For
        ' example, a left sum of 400 plus half of 120 gives 460, and this is compared with the
        ' right total.
        leftwidth = wgcolwidth(0) + wgcolwidth(1) + wgcolwidth(2) + wgcolwidth(3) + 0.5 * wgcolwidth(5)
        rightwidth = wgcolwidth(4) + wgcolwidth(5) + wgcolwidth(6) + wgcolwidth(7) + wgcolwidth(8)
        ' halfwidth keeps the larger of the two sums. When they are equal, it takes leftwidth.
        If rightwidth > leftwidth Then halfwidth = rightwidth Else halfwidth = leftwidth
        ' The fonts and the Graphics object are created on each call, so they are released here
        ' before returning.
        namefont.Dispose()
        ActualFont.Dispose()
        titlefont.Dispose()
        dc.Dispose()

    End Sub

#End Region
End Class
