Imports System.Drawing
Imports System.Windows.Forms

' The chart jobs on SmallTree (John + Mary -> Peter; Peter + Ann -> Paul), started from the Actions
' menu and a click on a name in the list, as a user does. The save buttons open the program's own
' windows (file dialog, title box, messages); Answering answers each as a user accepting what is
' offered: Save in the folder filedir names, OK, or closing a message, and returns their titles.
Public Class ChartTests

    Private Function Open(Optional ByVal tree As String = SmallTree) As Form1
        Dim f1 As Form1 = LoadTree(WriteFile("tree.ged", tree))
        f1.Show()
        f1.Location = New Point(0, 0)
        f1.mnupafidalphord.PerformClick()
        ' The saves go to the tree's folder, named as this machine's file dialog gives it.
        filedir = filedir.Replace("\", "/")
        Return f1
    End Function

    Private Sub Pick(ByVal f1 As Form1, ByVal who As String)
        For i As Integer = 0 To f1.List3.Items.Count - 1
            If CStr(f1.List3.Items(i)).StartsWith(who) Then f1.List3.SelectedIndex = i
        Next
        System.Windows.Forms.Application.DoEvents()
    End Sub

    Private Function Saved(ByVal name As String) As String
        Return File.ReadAllText(Path.Combine(filedir, name))
    End Function

    <Fact>
    Public Sub AncestryChartPlacesPersonParentsAndGrandparentsJoinedByLines()
        Dim f1 As Form1 = Open()
        f1.mnupafasc.PerformClick()
        Pick(f1, "Smith Paul")
        Dim names() As String = {"", "Paul Smith [5]", "Peter Smith [3]", "Ann Jones [4]", "John Smith [1]", "Mary Brown [2]"}
        For n As Short = 1 To 5
            Assert.True(f1.ident(n).Visible)
            Assert.StartsWith(names(n), f1.ident(n).Text)
        Next
        Assert.False(f1.ident(6).Visible)
        ' Each generation one column further right; father above his child, mother below.
        Assert.True(f1.ident(1).Left < f1.ident(2).Left AndAlso f1.ident(2).Left = f1.ident(3).Left AndAlso f1.ident(3).Left < f1.ident(4).Left)
        Assert.True(f1.ident(4).Top < f1.ident(2).Top AndAlso f1.ident(2).Top < f1.ident(5).Top AndAlso f1.ident(5).Top < f1.ident(1).Top AndAlso f1.ident(1).Top < f1.ident(3).Top)
        For n As Short = 2 To 5
            Dim h As Label = f1.hline(n), v As Label = f1.vline(n), child As Label = f1.ident(n \ 2)
            ' The hline leads into the name at its middle; the vline drops from its start into the child's name.
            Assert.True(h.Visible AndAlso v.Visible)
            Assert.InRange(f1.ident(n).Left - h.Right, 0, 10)
            Assert.InRange(h.Top, f1.ident(n).Top, f1.ident(n).Bottom)
            Assert.Equal(h.Left, v.Left)
            Assert.True(v.Top = h.Top OrElse v.Bottom = h.Top)
            Assert.InRange(If(v.Top = h.Top, v.Bottom, v.Top), child.Top, child.Bottom)
        Next
    End Sub

    <Fact>
    Public Sub AncestryChartSavedAsBitmapShowsTheChart()
        Dim f1 As Form1 = Open()
        f1.mnupafasc.PerformClick()
        Pick(f1, "Smith Paul")
        Assert.Equal("Save As;", Answering(Sub() f1.Command10.PerformClick()))
        Dim bmp As New Bitmap(Path.Combine(filedir, "PaulSmithancest.bmp"))
        Assert.Equal(Imaging.ImageFormat.Bmp, bmp.RawFormat)
        ' John's hline is drawn black on the chart's background.
        Dim h As Label = f1.hline(4)
        Assert.Equal(Color.Black.ToArgb(), bmp.GetPixel(h.Left + h.Width \ 2, h.Top).ToArgb())
        Assert.Equal(f1.Picture1.BackColor.ToArgb(), bmp.GetPixel(h.Left + h.Width \ 2, h.Top + 4).ToArgb())
    End Sub

    <Fact>
    Public Sub AncestryChartSavedAsWebPageHoldsTheSameNames()
        Dim f1 As Form1 = Open()
        f1.mnupafasc.PerformClick()
        Pick(f1, "Smith Paul")
        Assert.Equal("Chart Title;Save As;", Answering(Sub() f1.Command15.PerformClick()))
        Dim page As String = Saved("PaulSmithancest.htm")
        Assert.Contains("<FONT FACE=""" & CStr(options(5)) & """>", page)
        Assert.Contains("<TITLE>Ancestry chart for Paul Smith</TITLE>", page)
        For Each who As String In {"Paul Smith", "Peter Smith", "Ann Jones", "John Smith", "Mary Brown"}
            Assert.Contains(">" & who, page)
        Next
    End Sub

    <Fact>
    Public Sub GenerationButtonsStepUpFromTheOutermostNameAndBack()
        ' A line of fathers I1 <- I2 <- ... <- I6, so I5 is in slot 16 and has parents of his own.
        Dim tree As String = "0 HEAD" & vbCrLf
        For n As Integer = 1 To 6
            tree &= "0 @I" & n & "@ INDI" & vbCrLf & "1 NAME Man" & n & " /Line/" & vbCrLf & "1 SEX M" & vbCrLf &
                If(n < 6, "1 FAMC @F" & n & "@" & vbCrLf, "") & If(n > 1, "1 FAMS @F" & (n - 1) & "@" & vbCrLf, "")
            If n < 6 Then tree &= "0 @F" & n & "@ FAM" & vbCrLf & "1 HUSB @I" & (n + 1) & "@" & vbCrLf & "1 CHIL @I" & n & "@" & vbCrLf
        Next
        Dim f1 As Form1 = Open(tree & "0 TRLR" & vbCrLf)
        f1.mnupafasc.PerformClick()
        Pick(f1, "Line Man1 ")
        Assert.StartsWith("Man5 Line", f1.ident(16).Text)
        Assert.True(f1.Command17(16).Visible)
        Assert.False(f1.Command17(0).Visible)
        Assert.Equal(New Point(f1.ident(16).Right, f1.ident(16).Top), f1.Command17(16).Location)
        f1.Command17(16).PerformClick()
        Assert.StartsWith("Man5 Line", f1.ident(1).Text)
        Assert.StartsWith("Man6 Line", f1.ident(2).Text)
        Assert.False(f1.ident(16).Visible)
        Assert.True(f1.Command17(0).Visible)
        f1.Command17(0).PerformClick()
        Assert.StartsWith("Man1 Line", f1.ident(1).Text)
        Assert.StartsWith("Man5 Line", f1.ident(16).Text)
    End Sub

    <Fact>
    Public Sub TraditionalTreeSavedAsTableHoldsEveryCell()
        Dim f1 As Form1 = Open()
        f1.mnupaftrad.PerformClick()
        Pick(f1, "Smith John")
        Assert.True(f1.Command9.Visible)
        Assert.Equal("Save As;", Answering(Sub() f1.Command9.PerformClick()))
        Dim table As String = Saved("John Smith.txt")
        Assert.StartsWith("Descendants chart for ... John Smith" & vbCrLf, table)
        ' The couple at the top of the tree sits in row 0, columns 0 and 1.
        For Each cell As String In {"John Smith [1]. ." & vbTab, ". .m Mary Brown [2]", "Peter [3]. ." & vbTab, ". .m Ann Jones [4]", "Paul [5]" & vbTab}
            Assert.Contains(cell, table)
        Next
    End Sub

    <Fact>
    Public Sub DescendantsChartSavedAsText()
        Dim f1 As Form1 = Open()
        f1.mnupafdesc.PerformClick()
        Pick(f1, "Smith John")
        Assert.Contains("|- Paul [5]", Items(f1.List1))
        Assert.Equal("Save As;", Answering(Sub() f1.Command8.PerformClick()))
        Dim text As String = Saved("JohnSmithdescend.txt")
        For Each line As String In {"|- John Smith [1] 1 JAN 1900-", "   m 3 JUN 1922 Mary Brown [2]", "      |- Peter [3] 5 MAR 1925-", "         m Ann Jones [4]", "            |- Paul [5]"}
            Assert.Contains(line, text)
        Next
    End Sub

    <Fact>
    Public Sub DescendantsChartSavedAsWebPage()
        Dim f1 As Form1 = Open()
        f1.mnupafdesc.PerformClick()
        Pick(f1, "Smith John")
        Assert.Equal("Chart Title;Save As;", Answering(Sub() f1.Command16.PerformClick()))
        Dim page As String = Saved("JohnSmithdescend.htm")
        For Each who As String In {"|- John Smith <I>1 JAN 1900-", "m <I>3 JUN 1922</I> Mary Brown", "|- Peter Smith <I>5 MAR 1925-", "m Ann Jones", "|- Paul Smith"}
            Assert.Contains(who, page)
        Next
    End Sub

    <Fact>
    Public Sub WideFamilyGroupShowsTheFamilyAroundThePerson()
        Dim f1 As Form1 = Open()
        f1.mnupafwfg.PerformClick()
        Pick(f1, "Smith Peter")
        Assert.True(f1.Panel1.Visible)
        Dim shown As String = ""
        For Each c As Control In f1.Panel1.Controls
            shown &= c.Text & vbLf & If(TypeOf c Is ListBox, Items(CType(c, ListBox)), "")
        Next
        For Each who As String In {"1 John Smith", "2 Mary Brown", "3 Peter Smith", "4 Ann Jones", "5 Paul Smith"}
            Assert.Contains(who, shown)
        Next
        ' A root family picked in List4 shows its first person.
        f1.mnupafwfg.PerformClick()
        f1.List4.SelectedIndex = f1.List4.FindString("Smith, John [1]")
        Assert.StartsWith("2 Mary Brown", Items(f1.lstpartners))
    End Sub

    <Fact>
    Public Sub RelationshipFinderReportsGrandmotherAndGrandson()
        Dim f1 As Form1 = Open()
        f1.mnupafrel.PerformClick()
        Pick(f1, "Smith Paul")
        Assert.Equal("Direct ancestor;", Answering(Sub() Pick(f1, "Brown Mary")))
        Assert.Equal("Search complete - please click on a name or select from menu or toolbar", f1.Label2.Text)
    End Sub

    <Fact>
    Public Sub AllRelativesListedAndSavedAsText()
        Dim f1 As Form1 = Open()
        f1.mnulistallrel.PerformClick()
        Pick(f1, "Smith Peter")
        Assert.Equal("Save As;", Answering(Sub() f1.Command11.PerformClick()))
        Dim text As String = Saved("relatives.txt")
        For Each line As String In {"List of Relatives of Peter Smith  [3]", "Brown, Mary  [2]   - mother", "Smith, John  [1]  (b 1 JAN 1900) - father", "Jones, Ann  [4]   - partner or spouse", "Smith, Paul  [5]   - son"}
            Assert.Contains(line, Items(f1.List5))
            Assert.Contains(line, text)
        Next
    End Sub

    <Fact>
    Public Sub AddressListShownAndSavedAsText()
        Dim f1 As Form1 = Open(SmallTree.Replace("1 NAME Mary /Brown/" & vbCrLf, "1 NAME Mary /Brown/" & vbCrLf & "1 ADDR 2 Mill Lane" & vbCrLf & "2 CONT Leeds" & vbCrLf & "2 PHON 0113 555" & vbCrLf))
        f1.mnupafaddr.PerformClick()
        Assert.Equal("Mary Brown [2]   Phone 0113 555" & vbLf & "     2 Mill Lane Leeds" & vbLf, Items(f1.List6))
        Assert.Equal("Save As;", Answering(Sub() f1.Command11.PerformClick()))
        Assert.Contains("Mary Brown [2]   Phone 0113 555" & vbCrLf & "     2 Mill Lane Leeds" & vbCrLf, Saved("address.txt"))
    End Sub

    <Fact>
    Public Sub AncestrySlotsOfAnEarlierChartAreClearedForTheNext()
        Dim f1 As Form1 = Open()
        f1.mnupafasc.PerformClick()
        Pick(f1, "Smith Paul")
        f1.mnupafasc.PerformClick()
        Pick(f1, "Smith Peter")
        Assert.StartsWith("John Smith [1]", f1.ident(2).Text)
        For n As Short = 4 To 5
            Assert.False(f1.ident(n).Visible OrElse f1.hline(n).Visible OrElse f1.vline(n).Visible)
        Next
        ' Back in the history draws Peter's chart again straight after Paul's.
        f1.mnupafasc.PerformClick()
        Pick(f1, "Smith Paul")
        f1.btnhback.PerformClick()
        Assert.StartsWith("Peter Smith [3]", f1.ident(1).Text)
        For n As Short = 4 To 5
            Assert.False(f1.ident(n).Visible)
        Next
    End Sub

    ' Both branch saves write an adoption whose family is in the branch, when the child has no
    ' birth family.
    <Theory>
    <InlineData("mnuloadsavebrone")>
    <InlineData("mnuloadsavebrret")>
    Public Sub BranchSaveKeepsAnAdoptionIntoTheBranch(ByVal menu As String)
        Dim f1 As Form1 = Open(SmallTree.Replace("1 SEX M" & vbCrLf & "1 FAMC @F2@", "1 SEX M" & vbCrLf & "1 ADOP Yes" & vbCrLf & "2 FAMC @F2@"))
        CallByName(f1, menu & "_Click", CallType.Method, f1, EventArgs.Empty)
        Answering(Sub() Pick(f1, "Smith John"), "Save|OK|Yes", Path.Combine(filedir, "branch.ged"))
        Assert.Contains("1 NAME Paul /Smith/" & vbCrLf & "1 SEX M" & vbCrLf & "1 FAMC @F2@" & vbCrLf & "2 PEDI Adopted" & vbCrLf & "1 ADOP Yes" & vbCrLf & "2 FAMC @F2@", Saved("branch.ged"))
    End Sub

    ' The families come first in the file and Ann stands first in hers with Peter, so each keeps
    ' the sex of their own record: she is his partner in the wide family group and the tree.
    <Fact>
    Public Sub PartnerIsTheOtherOfTheFamilysTwoWhateverTheSex()
        Dim families As String = SmallTree.Substring(SmallTree.IndexOf("0 @F1@")).Replace("1 HUSB @I3@" & vbCrLf & "1 WIFE @I4@", "1 HUSB @I4@" & vbCrLf & "1 WIFE @I3@")
        Dim f1 As Form1 = Open("0 HEAD" & vbCrLf & families.Replace("0 TRLR", SmallTree.Substring(8, SmallTree.IndexOf("0 @F1@") - 8) & "0 TRLR"))
        f1.mnupafwfg.PerformClick()
        Pick(f1, "Smith Peter")
        Assert.StartsWith("4 Ann Jones", Items(f1.lstpartners))
        f1.mnupaftrad.PerformClick()
        Pick(f1, "Smith John")
        Dim cells As String = ""
        For Each row As DataGridViewRow In f1.Grid3.Rows
            For Each cell As DataGridViewCell In row.Cells
                cells &= CStr(cell.Value) & vbLf
            Next
        Next
        Assert.Contains("m Ann Jones [4]", cells)
    End Sub

End Class
