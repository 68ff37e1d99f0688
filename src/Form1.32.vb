Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

    ' While a wide family group band is only being measured, wgtext draws nothing; wgbottom is
    ' the lowest point the band reaches and wglh the height of one of its lines.
    Private wgdry As Boolean
    Private wgbottom As Single
    Private wglh As Single

    ''' <summary>
    ''' Draws one page of the view that btnpreview_Click or btnprint_Click prepared: the wide
    ''' family group in the columns widthneeded laid out, the traditional tree in columns of ww,
    ''' the ancestry chart as it stands on screen, or the rows of the listing shown. The title
    ''' goes on the first page only; pagenumber counts the pages, and descendstart (lists) and
    ''' linecounter (wide family group) hold the first row the next page starts from.
    ''' </summary>
    Public Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim fmt As New Font(CStr(options(5)), textfontsize)
        Dim fmth As New Font(CStr(options(5)), titlefontsize, FontStyle.Italic)
        Dim ypos, sx, sy As Single
        Dim band, i, r, c, firstcol As Short
        Dim box As ListBox
        Dim cellfmt As New StringFormat()

        ' As in Form13's page, a failing statement is skipped and the page is still finished.
        On Error Resume Next
        If pagenumber = 1 Then prtitle(e, fmth)

        If Panel1.Visible = True Then
            ' Bands of relatives run down the page, each in the columns of wgcolcentre and
            ' wgcoledge. A band is measured first; one that does not fit below another starts the
            ' next page. The room for the title is kept on every page so that pages line up.
            wglh = e.Graphics.MeasureString("X", New Font(CStr(options(5)), wfgfontsize)).Height
            piccury = e.MarginBounds.Top + fmth.Height + wglh
            For band = linecounter To 6
                ypos = piccury
                wgdry = True
                wgband(e, band)
                If wgbottom > e.MarginBounds.Bottom And band > linecounter Then Exit For
                piccury = ypos
                wgdry = False
                wgband(e, band)
                piccury = ypos
                If wgbottom > ypos Then piccury = wgbottom + wglh
            Next band
            ' Two pages wide: the left page (odd number) is followed by the right page of the
            ' same bands.
            If wfgtype = 2 And pagenumber Mod 2 = 1 Then
                e.HasMorePages = True
            Else
                linecounter = band
                e.HasMorePages = band <= 6
            End If

        ElseIf Grid3.Visible = True Then
            ' Each page takes the next `columns` grid columns, ww wide; each generation is lines
            ' high from toppage, as btnpreview_Click measured them.
            cellfmt.Alignment = StringAlignment.Center
            ' Not clipped to the cell: Mono's printer pages keep each clip, blanking the cells after.
            cellfmt.FormatFlags = StringFormatFlags.NoClip
            firstcol = (pagenumber - 1) * columns
            For r = 0 To Grid3.RowCount - 1
                For c = firstcol To System.Math.Min(firstcol + columns, Grid3.ColumnCount) - 1
                    ' The cells break their lines with Lf & Cr.
                    e.Graphics.DrawString(Replace(CStr(Grid3.Rows(r).Cells(c).Value), vbLf & vbCr, vbCrLf), fmt, New SolidBrush(Grid3.Rows(r).Cells(c).Style.ForeColor), New RectangleF(e.MarginBounds.Left + (c - firstcol) * ww, toppage + r * lines, ww, lines), cellfmt)
                Next c
            Next r
            e.HasMorePages = firstcol + columns < Grid3.ColumnCount

        ElseIf Picture1.Visible = True Then
            ' The names and lines of the chart where they stand in Picture1, scaled to the page
            ' below the title.
            ypos = e.MarginBounds.Top + fmth.Height
            sx = e.MarginBounds.Width / Picture1.Width
            sy = (e.MarginBounds.Bottom - ypos) / Picture1.Height
            For i = 0 To 32
                If hline(i).Visible Then prline(e, hline(i), e.MarginBounds.Left, ypos, sx, sy)
                If vline(i).Visible Then prline(e, vline(i), e.MarginBounds.Left, ypos, sx, sy)
                If ident(i).Visible Then e.Graphics.DrawString(ident(i).Text, fmt, New SolidBrush(ident(i).ForeColor), e.MarginBounds.Left + ident(i).Left * sx, ypos + ident(i).Top * sy)
            Next i

        Else
            ' A listing: address list, descendants, relatives, or the list of people shown.
            If List6.Visible = True Then
                box = List6
            ElseIf List1.Visible = True Then
                box = List1
            ElseIf List5.Visible = True Then
                box = List5
            ElseIf List2.Visible = True Then
                box = List2
            Else
                box = List3
            End If
            ' The list's own face (the name list's columns need its fixed pitch) at the text size.
            fmt = New Font(box.Font.FontFamily, textfontsize)
            ypos = e.MarginBounds.Top
            If pagenumber = 1 Then ypos = ypos + fmth.Height + fmt.Height
            Do While descendstart <= box.Items.Count And ypos + fmt.Height <= e.MarginBounds.Bottom
                e.Graphics.DrawString(VB6.GetItemString(box, descendstart - 1), fmt, Brushes.Black, e.MarginBounds.Left, ypos)
                ypos = ypos + fmt.Height
                descendstart = descendstart + 1
            Loop
            e.HasMorePages = descendstart <= box.Items.Count
        End If

        pagenumber = pagenumber + 1
        ' After the last page the counters go back to their start, so that the preview's own
        ' Print button prints the same pages.
        If Not e.HasMorePages Then
            pagenumber = 1
            descendstart = 1
            linecounter = 0
        End If
    End Sub

    ''' <summary>
    ''' The title at the top left of the page in the title font, coloured by options(22) as
    ''' Form13's page is: 0 black, 1 blue, 2 green, 3 cyan, 4 red, 5 purple, 6 yellow.
    ''' </summary>
    Private Sub prtitle(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal fmth As Font)
        Dim brush As Brush
        Select Case options(22)
            Case 1
                brush = Brushes.Blue
            Case 2
                brush = Brushes.Green
            Case 3
                brush = Brushes.Cyan
            Case 4
                brush = Brushes.Red
            Case 5
                brush = Brushes.Purple
            Case 6
                brush = Brushes.Yellow
            Case Else
                brush = Brushes.Black
        End Select
        e.Graphics.DrawString(title, fmth, brush, e.MarginBounds.Left, e.MarginBounds.Top)
    End Sub

    ''' <summary>
    ''' One of the ancestry chart's line labels, scaled by sx and sy from the page point x0, y0,
    ''' as a line along its longer side: a pen line shows however thin the scaling makes it.
    ''' </summary>
    Private Sub prline(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal lbl As Label, ByVal x0 As Single, ByVal y0 As Single, ByVal sx As Single, ByVal sy As Single)
        If lbl.Width > lbl.Height Then
            e.Graphics.DrawLine(Pens.Black, x0 + lbl.Left * sx, y0 + (lbl.Top + lbl.Height / 2.0F) * sy, x0 + lbl.Right * sx, y0 + (lbl.Top + lbl.Height / 2.0F) * sy)
        Else
            e.Graphics.DrawLine(Pens.Black, x0 + (lbl.Left + lbl.Width / 2.0F) * sx, y0 + lbl.Top * sy, x0 + (lbl.Left + lbl.Width / 2.0F) * sx, y0 + lbl.Bottom * sy)
        End If
    End Sub

    ''' <summary>
    ''' One band of the wide family group from piccury down, in the columns widthneeded
    ''' measured: 0-1 the paternal grandfather's and grandmother's sides, 2-3 the paternal
    ''' grandparents, uncles, father and the siblings' lines, 4 the mother and the subject's
    ''' descendants, 5-6 the maternal grandparents, uncles and the partners' families, 7-8 the
    ''' maternal sides. Siblings, subject, partners and partners' siblings stand on the edges
    ''' 2 to 5, the spacing widthneeded keeps for them. Empty groups are left out.
    ''' </summary>
    Private Sub wgband(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal band As Short)
        Dim top As Single = piccury
        wgbottom = top
        Select Case band
            Case 0
                wgpair(e, 2, "Paternal Great Grandparents", lstfpatgtgrparents, lstfpatgtgrparents, lstmpatgtgrparents, 0, True, top)
                wgpair(e, 5, "Maternal Great Grandparents", lstfmatgtgrparents, lstfmatgtgrparents, lstmmatgtgrparents, 0, True, top)
            Case 1
                wgpair(e, 0, "Paternal Great Uncles and Aunts", lstpatgruncles, lstfpatgruncles, lstmpatgruncles, 0, True, top)
                wgcouple(e, 2, "Paternal Grandparents", lblpatgrfather, lblpatgrmother, top)
                wgcouple(e, 5, "Maternal Grandparents", lblmatgrfather, lblmatgrmother, top)
                wgpair(e, 7, "Maternal Great Uncles and Aunts", lstmatgruncles, lstfmatgruncles, lstmmatgruncles, 0, True, top)
            Case 2
                wgpair(e, 0, "Father's First Cousins", lstfatcousins, lstffatcousins, lstmfatcousins, 0, True, top)
                wglist(e, 2, False, "Uncles and Aunts", lstpatuncles, top)
                wgcouple(e, 3, "Parents", lblfather, lblmother, top)
                wglist(e, 5, False, "Partners' Parents", lstspparents, top)
                wglist(e, 6, False, "Uncles and Aunts", lstmatuncles, top)
                wgpair(e, 7, "Mother's First Cousins", lstmotcousins, lstfmotcousins, lstmmotcousins, 0, True, top)
            Case 3
                wgpair(e, 0, "Paternal First Cousins", lstpatcousins, lstpatcousins1, lstpatcousins2, 0, False, top)
                wglist(e, 2, True, "Brothers and Sisters", lstsiblings, top)
                wgtext(e, 3, True, "Subject", 1, top)
                wgperson(e, 3, True, lblsubject, lstpartners.Items.Count > 0, top + wglh)
                wglist(e, 4, True, "Spouses/Partners", lstpartners, top)
                wglist(e, 5, True, "Partners' Siblings", lstspsiblings, top)
                wgpair(e, 7, "Maternal First Cousins", lstmatcousins, lstmatcousins1, lstmatcousins2, 0, False, top)
            Case 4
                ' The cousins once removed alternate between the two columns.
                wgpair(e, 0, "First Cousins Once Removed", lstpatremcousins, lstpatremcousins, lstpatremcousins, 1, False, top)
                wgpair(e, 2, "Nephews and Nieces", lstnephews, lstnephews1, lstnephews2, 0, False, top)
                wglist(e, 4, False, "Sons and Daughters", lstchildren, top)
                wgpair(e, 5, "Partners' Nephews and Nieces", lstspnephews, lstspnephews1, lstspnephews2, 0, False, top)
                wgpair(e, 7, "First Cousins Once Removed", lstmatremcousins, lstmatremcousins, lstmatremcousins, 1, False, top)
            Case 5
                wgpair(e, 2, "Great Nephews and Nieces", lstgtnephews, lstgtnephews1, lstgtnephews2, 0, False, top)
                wglist(e, 4, False, "Grandchildren", lstgrchildren, top)
                wgpair(e, 5, "Partners' Gt Nephews/Nieces", lstspgtnephews, lstspgtnephews1, lstspgtnephews2, 0, False, top)
            Case 6
                wgpair(e, 2, "Gt Gt Nephews and Nieces", lstgtgtnephews, lstgtgtnephews1, lstgtgtnephews2, 0, False, top)
                wglist(e, 4, False, "Gt Grandsons/daughters", lstgtgrchildren, top)
                wgpair(e, 5, "Partners' Gt Gt Nephews/Nieces", lstspgtgtnephews, lstspgtgtnephews1, lstspgtgtnephews2, 0, False, top)
        End Select
    End Sub

    ''' <summary>
    ''' A heading over a column (or on an edge) and the names of box below it.
    ''' </summary>
    Private Sub wglist(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal col As Short, ByVal edge As Boolean, ByVal heading As String, ByVal box As ListBox, ByVal top As Single)
        If box.Items.Count = 0 Then Exit Sub
        wgtext(e, col, edge, heading, 1, top)
        wgnames(e, col, edge, box, 0, 1, top + wglh)
    End Sub

    ''' <summary>
    ''' A heading on the edge between columns col and col + 1, then box1 under col and box2 under
    ''' col + 1: either the two halves arrangecols made of whole, or (alt = 1) whole's entries
    ''' taken in turn. With sides, the columns are headed by the grandfather's and the
    ''' grandmother's side.
    ''' </summary>
    Private Sub wgpair(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal col As Short, ByVal heading As String, ByVal whole As ListBox, ByVal box1 As ListBox, ByVal box2 As ListBox, ByVal alt As Short, ByVal sides As Boolean, ByVal top As Single)
        Dim y As Single = top + wglh
        If whole.Items.Count + box2.Items.Count = 0 Then Exit Sub
        wgtext(e, col, True, heading, 1, top)
        If sides Then
            wgtext(e, col, False, "Grandfather's Side", 1, y)
            wgtext(e, col + 1, False, "Grandmother's Side", 1, y)
            y = y + wglh
        End If
        wgnames(e, col, False, box1, 0, 1 + alt, y)
        wgnames(e, col + 1, False, box2, alt, 1 + alt, y)
    End Sub

    ''' <summary>
    ''' A couple from two Panel1 labels, under a heading on the edge between their columns;
    ''' "none or none known" stands for the one not recorded.
    ''' </summary>
    Private Sub wgcouple(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal col As Short, ByVal heading As String, ByVal man As Label, ByVal woman As Label, ByVal top As Single)
        If Val(man.Text) = 0 And Val(woman.Text) = 0 Then Exit Sub
        wgtext(e, col, True, heading, 1, top)
        wgperson(e, col, False, man, Val(woman.Text) > 0, top + wglh)
        wgperson(e, col + 1, False, woman, False, top + wglh)
    End Sub

    ''' <summary>
    ''' The person a Panel1 label shows (its text starts with the id), forename over surname as
    ''' widthneeded measured them; " =" follows the forename when the partner stands beside.
    ''' The subject is printed bold.
    ''' </summary>
    Private Sub wgperson(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal col As Short, ByVal edge As Boolean, ByVal lbl As Label, ByVal partner As Boolean, ByVal y As Single)
        Dim id As Short = Val(lbl.Text)
        Dim style As Short = wgstyle(id)
        If lbl Is lblsubject Then style = 2
        If id = 0 Then
            wgtext(e, col, edge, "none or none known", 0, y)
        ElseIf partner Then
            wgtext(e, col, edge, Trim(forenm(id)) & " =", style, y)
            wgtext(e, col, edge, Trim(surnm(id)), style, y + wglh)
        Else
            wgtext(e, col, edge, Trim(forenm(id)), style, y)
            wgtext(e, col, edge, Trim(surnm(id)), style, y + wglh)
        End If
    End Sub

    ''' <summary>
    ''' The entries of box from first, every stepn-th, one a line; each without the id before its
    ''' first space, as widthneeded measured them.
    ''' </summary>
    Private Sub wgnames(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal col As Short, ByVal edge As Boolean, ByVal box As ListBox, ByVal first As Short, ByVal stepn As Short, ByVal y As Single)
        Dim i As Short
        Dim item As String
        For i = first To box.Items.Count - 1 Step stepn
            item = VB6.GetItemString(box, i)
            wgtext(e, col, edge, listtext(item), wgstyle(Val(item)), y)
            y = y + wglh
        Next i
    End Sub

    ''' <summary>
    ''' People marked (param 2 or 3) print in the highlight colour, as on the charts.
    ''' </summary>
    Private Function wgstyle(ByVal id As Short) As Short
        If param(id) = 2 Or param(id) = 3 Then Return 3
        Return 0
    End Function

    ''' <summary>
    ''' One line at y through the MODULE1B.5 helpers: style 0 a name, 1 a heading (italic), 2
    ''' bold, 3 highlighted; on the column's centre, or on its edge. Two pages wide, columns 0
    ''' to 3 go on the left (odd) page and 4 to 8 on the right one.
    ''' </summary>
    Private Sub wgtext(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal col As Short, ByVal edge As Boolean, ByVal txt As String, ByVal style As Short, ByVal y As Single)
        If y + wglh > wgbottom Then wgbottom = y + wglh
        If wgdry Then Exit Sub
        If wfgtype = 2 And ((pagenumber Mod 2 = 1) <> (col < 4)) Then Exit Sub
        piccury = y
        Select Case style
            Case 1
                If edge Then predgeitalic(e, col, txt) Else prcentreitalic(e, col, txt)
            Case 2
                predgebold(e, col, txt)
            Case 3
                If edge Then predgehighlight(e, col, txt) Else prcentrehighlight(e, col, txt)
            Case Else
                If edge Then predge(e, col, txt) Else prcentre(e, col, txt)
        End Select
    End Sub
End Class
