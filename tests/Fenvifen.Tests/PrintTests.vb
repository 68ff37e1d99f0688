Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms

' Form1's PrintPage handler draws the view that btnpreview_Click and btnprint_Click prepared. The
' tests set what that preparation sets (title, page counters, layout), leaving out its InputBox and
' modal preview, and draw pages onto Letter-size bitmaps (1 pixel to 1/100 inch, 1 inch margins).
' A row counts as drawn when blanking it in the view takes exactly its own patch of ink off the page.
Public Class PrintTests

    Private more As Boolean

    Private Function Page(ByVal f1 As Form1, Optional ByVal width As Integer = 850, Optional ByVal height As Integer = 1100) As Bitmap
        Dim bmp As New Bitmap(width, height)
        bmp.SetResolution(100, 100)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.Clear(Color.White)
            g.PageUnit = GraphicsUnit.Display
            Dim e As New PrintPageEventArgs(g, New Rectangle(100, 100, width - 200, height - 200), New Rectangle(0, 0, width, height), PrintPageSettings)
            f1.PrintDocument1_PrintPage(f1.PrintDocument1, e)
            more = e.HasMorePages
        End Using
        Return bmp
    End Function

    ' The box round the pixels that differ between two pages of one size.
    Private Function Changed(ByVal a As Bitmap, ByVal b As Bitmap) As Rectangle
        Dim box As Rectangle = Rectangle.Empty
        For y As Integer = 0 To a.Height - 1
            For x As Integer = 0 To a.Width - 1
                If a.GetPixel(x, y).ToArgb() <> b.GetPixel(x, y).ToArgb() Then
                    box = If(box.IsEmpty, New Rectangle(x, y, 1, 1), Rectangle.Union(box, New Rectangle(x, y, 1, 1)))
                End If
            Next
        Next
        Return box
    End Function

    ' The page before lost text, drawn in font, and nothing else.
    Private Sub AssertDrawn(ByVal before As Bitmap, ByVal after As Bitmap, ByVal text As String, ByVal font As Font)
        Dim blank As New Bitmap(850, 100)
        blank.SetResolution(100, 100)
        Using g As Graphics = Graphics.FromImage(blank)
            g.Clear(Color.White)
        End Using
        Dim inked As New Bitmap(blank)
        Using g As Graphics = Graphics.FromImage(inked)
            g.PageUnit = GraphicsUnit.Display
            g.DrawString(text, font, Brushes.Black, 10, 10)
        End Using
        Dim ink As Rectangle = Changed(blank, inked)
        Dim lost As Rectangle = Changed(before, after)
        Assert.InRange(lost.Width, ink.Width - 2, ink.Width + 2)
        Assert.InRange(lost.Height, ink.Height - 2, ink.Height + 2)
    End Sub

    Private Function Shown(ByVal tree As String) As Form1
        Dim f1 As Form1 = LoadTree(WriteFile("tree.ged", tree))
        f1.Show()
        System.Windows.Forms.Application.DoEvents()
        listnumb = 0
        title = "Printed chart"
        pagenumber = 1
        descendstart = 1
        linecounter = 0
        Return f1
    End Function

    ' Peter's sister Jane has a son Tom, whom arrangecols puts in the first nephews' column.
    <Fact>
    Public Sub WideFamilyGroupPrintsTheRelativesInTheirColumns()
        Dim f1 As Form1 = Shown(SmallTree.Replace("1 CHIL @I3@", "1 CHIL @I3@" & vbCrLf & "1 CHIL @I6@").Replace("0 @F1@ FAM",
            "0 @I6@ INDI" & vbCrLf & "1 NAME Jane /Smith/" & vbCrLf & "1 SEX F" & vbCrLf & "1 FAMC @F1@" & vbCrLf & "1 FAMS @F3@" & vbCrLf &
            "0 @I7@ INDI" & vbCrLf & "1 NAME Tom /Smith/" & vbCrLf & "1 SEX M" & vbCrLf & "1 FAMC @F3@" & vbCrLf & "0 @F1@ FAM").Replace("0 TRLR",
            "0 @F3@ FAM" & vbCrLf & "1 WIFE @I6@" & vbCrLf & "1 CHIL @I7@" & vbCrLf & "0 TRLR"))
        idsel = 3
        f1.mnustripgroup_Click(f1.mnustripgroup, EventArgs.Empty)
        ' As btnpreview_Click prepares a group one page wide, on paper wide enough for it.
        f1.arrangecols(f1.lstpatcousins, f1.lstpatcousins1, f1.lstpatcousins2)
        f1.arrangecols(f1.lstmatcousins, f1.lstmatcousins1, f1.lstmatcousins2)
        f1.arrangecols(f1.lstnephews, f1.lstnephews1, f1.lstnephews2)
        f1.arrangecols(f1.lstgtnephews, f1.lstgtnephews1, f1.lstgtnephews2)
        f1.arrangecols(f1.lstgtgtnephews, f1.lstgtgtnephews1, f1.lstgtgtnephews2)
        f1.arrangecols(f1.lstspnephews, f1.lstspnephews1, f1.lstspnephews2)
        f1.arrangecols(f1.lstspgtnephews, f1.lstspgtnephews1, f1.lstspgtnephews2)
        f1.arrangecols(f1.lstspgtgtnephews, f1.lstspgtgtnephews1, f1.lstspgtgtnephews2)
        wfgtype = 1
        wfgfontsize = textfontsize
        f1.widthneeded(textfontsize, 1)
        Dim paper As Integer = CInt(reqwidth) + 250
        Dim before As Bitmap = Page(f1, paper)
        Assert.False(more)
        f1.lstnephews1.Items(0) = "7 "
        AssertDrawn(before, Page(f1, paper), "Tom Smith", New Font(CStr(options(5)), wfgfontsize))
    End Sub

    <Fact>
    Public Sub DescendantsChartPrintsItsRows()
        Dim f1 As Form1 = Shown(SmallTree)
        idsel = 1
        f1.mnustripdesc_Click(f1.mnustripdesc, EventArgs.Empty)
        Dim before As Bitmap = Page(f1)
        Assert.False(more)
        Dim row As Integer = 0
        Do Until CStr(f1.List1.Items(row)).Contains("Paul")
            row += 1
        Loop
        Dim text As String = CStr(f1.List1.Items(row))
        f1.List1.Items(row) = ""
        AssertDrawn(before, Page(f1), text, New Font(CStr(options(5)), textfontsize))
    End Sub

    <Fact>
    Public Sub TraditionalTreePrintsItsCells()
        Dim f1 As Form1 = Shown(SmallTree)
        idsel = 1
        f1.mnustriptrad_Click(f1.mnustriptrad, EventArgs.Empty)
        ' As btnpreview_Click measures a tree that fits one page.
        toppage = 120
        lines = 150
        ww = 200
        columns = 3
        Dim before As Bitmap = Page(f1)
        Assert.False(more)
        Dim cell As DataGridViewCell = f1.Grid3.Rows(0).Cells(0)
        Dim text As String = CStr(cell.Value)
        Assert.Contains("John Smith", text)
        cell.Value = ""
        AssertDrawn(before, Page(f1), Replace(text, vbLf & vbCr, vbCrLf), New Font(CStr(options(5)), textfontsize))
    End Sub

    <Fact>
    Public Sub AncestryChartPrintsItsNames()
        Dim f1 As Form1 = Shown(SmallTree)
        idsel = 5
        f1.mnustripancest_Click(f1.mnustripancest, EventArgs.Empty)
        Dim before As Bitmap = Page(f1)
        Assert.False(more)
        Dim text As String = f1.ident(1).Text
        Assert.Contains("Paul Smith", text)
        f1.ident(1).Text = ""
        AssertDrawn(before, Page(f1), text, New Font(CStr(options(5)), textfontsize))
    End Sub

    ' A short page: the title and three rows, then a second page for the last row.
    <Fact>
    Public Sub AddressListGoesOnToMorePages()
        Dim f1 As Form1 = Shown(SmallTree.Replace("1 SEX M" & vbCrLf & "1 BIRT" & vbCrLf & "2 DATE 1 JAN 1900", "1 SEX M" & vbCrLf & "1 ADDR 1 High Street" & vbCrLf & "1 BIRT" & vbCrLf & "2 DATE 1 JAN 1900").Replace("1 SEX M" & vbCrLf & "1 FAMC @F2@", "1 SEX M" & vbCrLf & "1 ADDR 2 Low Road" & vbCrLf & "1 FAMC @F2@"))
        f1.mnupafaddressscreen_Click(Nothing, EventArgs.Empty)
        Assert.Equal(4, f1.List6.Items.Count)
        Page(f1, 850, 300)
        Assert.True(more)
        Assert.Equal(4, CInt(descendstart))
        Dim before As Bitmap = Page(f1, 850, 300)
        Assert.False(more)
        Dim text As String = CStr(f1.List6.Items(3))
        Assert.Contains("Low Road", text)
        f1.List6.Items(3) = ""
        pagenumber = 2
        descendstart = 4
        AssertDrawn(before, Page(f1, 850, 300), text, New Font(CStr(options(5)), textfontsize))
    End Sub

End Class
