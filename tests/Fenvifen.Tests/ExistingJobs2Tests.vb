Imports System.Drawing
Imports System.Windows.Forms

' More jobs of the main window. Where a job's own handler stops on a MsgBox or dialog, the test
' drives what comes after that point, or the state the handler leaves for the next click.
Public Class ExistingJobs2Tests

    ' John and Mary have Peter and Susan; Peter and Ann have Paul; Susan and George have Lucy;
    ' Harry is no kin of anyone.
    Private Const RelTree As String =
        "0 HEAD" & vbCrLf &
        "0 @I1@ INDI" & vbCrLf & "1 NAME John /Smith/" & vbCrLf & "1 SEX M" & vbCrLf & "1 FAMS @F1@" & vbCrLf &
        "0 @I2@ INDI" & vbCrLf & "1 NAME Mary /Brown/" & vbCrLf & "1 SEX F" & vbCrLf & "1 FAMS @F1@" & vbCrLf &
        "0 @I3@ INDI" & vbCrLf & "1 NAME Peter /Smith/" & vbCrLf & "1 SEX M" & vbCrLf & "1 FAMC @F1@" & vbCrLf & "1 FAMS @F2@" & vbCrLf &
        "0 @I4@ INDI" & vbCrLf & "1 NAME Ann /Jones/" & vbCrLf & "1 SEX F" & vbCrLf & "1 FAMS @F2@" & vbCrLf &
        "0 @I5@ INDI" & vbCrLf & "1 NAME Paul /Smith/" & vbCrLf & "1 SEX M" & vbCrLf & "1 FAMC @F2@" & vbCrLf &
        "0 @I6@ INDI" & vbCrLf & "1 NAME Susan /Smith/" & vbCrLf & "1 SEX F" & vbCrLf & "1 FAMC @F1@" & vbCrLf & "1 FAMS @F3@" & vbCrLf &
        "0 @I7@ INDI" & vbCrLf & "1 NAME George /Green/" & vbCrLf & "1 SEX M" & vbCrLf & "1 FAMS @F3@" & vbCrLf &
        "0 @I8@ INDI" & vbCrLf & "1 NAME Lucy /Green/" & vbCrLf & "1 SEX F" & vbCrLf & "1 FAMC @F3@" & vbCrLf &
        "0 @I9@ INDI" & vbCrLf & "1 NAME Harry /White/" & vbCrLf & "1 SEX M" & vbCrLf &
        "0 @F1@ FAM" & vbCrLf & "1 HUSB @I1@" & vbCrLf & "1 WIFE @I2@" & vbCrLf & "1 MARR Y" & vbCrLf & "1 CHIL @I3@" & vbCrLf & "1 CHIL @I6@" & vbCrLf &
        "0 @F2@ FAM" & vbCrLf & "1 HUSB @I3@" & vbCrLf & "1 WIFE @I4@" & vbCrLf & "1 CHIL @I5@" & vbCrLf &
        "0 @F3@ FAM" & vbCrLf & "1 HUSB @I7@" & vbCrLf & "1 WIFE @I6@" & vbCrLf & "1 CHIL @I8@" & vbCrLf &
        "0 TRLR" & vbCrLf

    ' A control's own click, as the user's click raises it (it reaches the control arrays too).
    Private Sub Click(ByVal ctl As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(ctl, {EventArgs.Empty})
        System.Windows.Forms.Application.DoEvents()
    End Sub

    Private Function Pick(ByVal f1 As Form1, ByVal name As String) As Form1
        f1.List3.SelectedIndex = -1
        f1.List3.SelectedIndex = f1.List3.FindString(name)
        System.Windows.Forms.Application.DoEvents()
        Return f1
    End Function

    Private Function Shown(ByVal tree As String) As Form1
        Dim f1 As Form1 = LoadTree(WriteFile("tree.ged", tree))
        f1.Show()
        initialoptions()
        f1.mnupafclosescreen_Click(f1.mnupafclosescreen, EventArgs.Empty)
        System.Windows.Forms.Application.DoEvents()
        Return f1
    End Function

    ' Saves over the loaded file without the submitter dialog (ms = -2) and returns the GEDCOM.
    Private Function QuietSave(ByVal f1 As Form1) As String
        ms = -2
        f1.mnuloadsavepaf_Click(f1.mnuloadsavepaf, EventArgs.Empty)
        ms = 0
        Return System.IO.File.ReadAllText(f1.CMDialog1Save.FileName.Replace("\", "/"))
    End Function

    ' Job 7: the first name clicked after the menu is kept, and the second click is asked for
    ' (that click ends in the message box that names the relationship).
    <Fact>
    Public Sub FindRelationshipKeepsTheFirstPersonAndAsksForTheSecond()
        Dim f1 As Form1 = Shown(RelTree)
        f1.mnupafrel_Click(f1.mnupafrel, EventArgs.Empty)
        Pick(f1, "Smith Susan")
        Assert.Equal(52, CInt(ms))
        Assert.Equal(6, CInt(firstp))
        Assert.Equal("... relationship between Susan Smith and .. (click on second individual)", f1.Label2.Text)
        ms = 0
    End Sub

    ' Job 7: the relationship search run for every person against Paul: aunt, cousin, in-law,
    ' and no line for Harry, who has no link.
    <Fact>
    Public Sub ListAllRelativesNamesEachRelationship()
        Dim f1 As Form1 = Shown(RelTree)
        f1.mnulistallrel_Click(f1.mnulistallrel, EventArgs.Empty)
        Dim list As String = Items(Pick(f1, "Smith Paul").List5)
        Assert.True(f1.List5.Visible)
        Assert.Contains("Smith, Susan  [6]   - aunt", list)
        Assert.Contains("Green, Lucy  [8]   - first cousin", list)
        Assert.Contains("Green, George  [7]   - uncle by marriage", list)
        Assert.Contains("Smith, John  [1]   - grandparent", list)
        Assert.DoesNotContain("White", list)
        Assert.Equal("List of relatives of Paul Smith", f1.Label2.Text)
    End Sub

    ' Cousins who married: the list shows Lucy both as cousin and as Paul's partner.
    <Fact>
    Public Sub ListAllRelativesShowsACousinWhoIsAlsoThePartner()
        Dim tree As String = RelTree.Replace("1 FAMC @F2@", "1 FAMC @F2@" & vbCrLf & "1 FAMS @F4@").Replace("1 FAMC @F3@", "1 FAMC @F3@" & vbCrLf & "1 FAMS @F4@").Replace("0 TRLR", "0 @F4@ FAM" & vbCrLf & "1 HUSB @I5@" & vbCrLf & "1 WIFE @I8@" & vbCrLf & "0 TRLR")
        Dim f1 As Form1 = Shown(tree)
        f1.mnulistallrel_Click(f1.mnulistallrel, EventArgs.Empty)
        Dim list As String = Items(Pick(f1, "Smith Paul").List5)
        Assert.Contains("Green, Lucy  [8]   - first cousin", list)
        Assert.Contains("Green, Lucy  [8]   - partner or spouse", list)
    End Sub

    ' Job 8 rests on the marriage flag: a family with "MARR Y" loads as a marriage and is saved
    ' so, while one without marriage data stays a partnership with no MARR line.
    <Fact>
    Public Sub MarriageFlagLoadsAndSavesAsTheConversionLeavesIt()
        Dim f1 As Form1 = Shown(RelTree)
        Assert.Equal(1, CInt(f(0, 1)))
        Assert.Equal(0, CInt(f(0, 2)))
        Dim ged As String = QuietSave(f1)
        Dim f2 As Integer = ged.IndexOf("0 @F2@")
        Assert.Contains("1 MARR Y", ged.Substring(ged.IndexOf("0 @F1@"), f2 - ged.IndexOf("0 @F1@")))
        Assert.DoesNotContain("MARR", ged.Substring(f2, ged.IndexOf("0 @F3@") - f2))
    End Sub

    ' Job 9, Tree/Chart options: Cancel drops the tick, OK keeps it and the chart on screen
    ' follows through Refresh Chart; Reset settings (after its confirmation) takes it back.
    <Fact>
    Public Sub TreeOptionsOkKeepsCancelDropsAndTheChartFollows()
        Dim f1 As Form1 = Shown(RelTree)
        f1.mnupafdesc_Click(f1.mnupafdesc, EventArgs.Empty)
        Pick(f1, "Smith John")
        Dim fs As formsetup = Fenvifen.My.Forms.formsetup
        task = "options"
        fs = Fenvifen.My.Forms.formsetup : fs.Show()
        fs.Check1.Checked = True
        Click(fs.cmdcancel)
        Assert.Equal(0, CInt(options(13)))
        Assert.False(f1.Command13.Visible)

        fs = Fenvifen.My.Forms.formsetup : fs.Show()
        fs.Check1.Checked = True
        Click(fs.cmdok)
        Assert.Equal(1, CInt(options(13)))
        Assert.True(f1.Command13.Visible)
        Click(f1.Command13)
        Assert.Contains("Peter Smith", Items(f1.List1))

        initialoptions()
        f1.mnustriprefresh_Click(f1.mnustriprefresh, EventArgs.Empty)
        Assert.DoesNotContain("Peter Smith", Items(f1.List1))
    End Sub

    ' Job 9, fonts, sizes, colours and the foreign name: OK stores the chosen font, name size,
    ' title colour and the other-language font, which the person forms use for the extra name.
    <Fact>
    Public Sub FontColourAndForeignNameOkReachTheOptionsAndForms()
        Dim f1 As Form1 = Shown(RelTree)
        Dim fs As formsetup = Fenvifen.My.Forms.formsetup
        task = "foreign"
        fs = Fenvifen.My.Forms.formsetup : fs.Show()
        ' A font other than the current one that the screen can show (else the form warns).
        Dim font As String = ""
        For Each name As String In fs.List1.Items
            If name <> CStr(options(5)) AndAlso New FontFamily(name).IsStyleAvailable(FontStyle.Regular) Then font = name : Exit For
        Next
        fs.List1.SelectedIndex = fs.List1.FindStringExact(font)
        Click(fs.lbltitle(2))
        fs.NumericUpDown2.Value = 12
        fs.Option4f.Checked = True
        fs.Combo1.SelectedIndex = fs.Combo1.FindStringExact(font)
        Click(fs.cmdok)
        Assert.Equal(font, CStr(options(5)))
        Assert.Equal(2, CInt(options(22)))
        Assert.Equal(12, CInt(textfontsize))
        Assert.Equal(3, CInt(options(41)))
        Assert.Equal(font, CStr(options(91)))
        Assert.Equal(font, Fenvifen.My.Forms.Form3mod.Text14.Font.Name)

        ' Omit takes the extra name box away again.
        fs = Fenvifen.My.Forms.formsetup : fs.Show()
        fs.Option1f.Checked = True
        Click(fs.cmdok)
        Assert.Equal(0, CInt(options(41)))
        Assert.False(Fenvifen.My.Forms.Form3mod.Label11.Visible)
        initialoptions()
    End Sub

    ' Job 10: Show photos for a person whose record has OBJE/FILE: the thumbnail and caption
    ' show, an edited caption is kept when the form closes and saved with the photo, and the
    ' full-size page the preview draws holds the picture.
    <Fact>
    Public Sub ShowPhotosShowsTheThumbnailKeepsTheCaptionAndPrintsThePhoto()
        Dim file As String = WriteFile("tree.ged", "")
        Dim photo As String = file.Replace("tree.ged", "john.png").Replace("\", "/")
        Using bmp As New Bitmap(200, 150)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(Color.Red)
            End Using
            bmp.Save(photo, Imaging.ImageFormat.Png)
        End Using
        System.IO.File.WriteAllText(file.Replace("\", "/"), RelTree.Replace("1 FAMS @F1@" & vbCrLf & "0 @I2@", "1 FAMS @F1@" & vbCrLf & "1 OBJE" & vbCrLf & "2 TITL John at the seaside" & vbCrLf & "2 FILE " & photo & vbCrLf & "0 @I2@"))
        Dim f1 As Form1 = LoadTree(file)
        initialoptions()
        idsel = 1
        Dim f13 As Form13 = Fenvifen.My.Forms.Form13
        f13.Show()
        Assert.NotNull(f13.Image1(0).Image)
        Assert.Equal("Detach Photo", f13.cmdadd(0).Text)
        Assert.Equal("John at the seaside", f13.txtcaption(0).Text)
        Assert.Equal("Add Photo", f13.cmdadd(1).Text)

        ' What Show Full Size sets before its preview, then the page the preview asks for.
        Dim flags As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        GetType(Form13).GetField("phototoprint", flags).SetValue(f13, photoname(0, 1))
        GetType(Form13).GetField("photocaption", flags).SetValue(f13, f13.txtcaption(0).Text)
        Dim page As New Bitmap(850, 1100)
        Using g As Graphics = Graphics.FromImage(page)
            g.Clear(Color.White)
            Dim e As New Printing.PrintPageEventArgs(g, New Rectangle(100, 100, 650, 900), New Rectangle(0, 0, 850, 1100), New Printing.PageSettings())
            GetType(Printing.PrintDocument).GetMethod("OnPrintPage", flags).Invoke(f13.PrintDocument1, {e})
        End Using
        Dim red As Integer = 0
        For y As Integer = 0 To page.Height - 1
            For x As Integer = 0 To page.Width - 1
                If page.GetPixel(x, y).ToArgb() = Color.Red.ToArgb() Then red += 1
            Next
        Next
        Assert.Equal(200 * 150, red)

        f13.txtcaption(0).Text = "John at Whitby"
        Click(f13.Button1)
        Assert.Equal("John at Whitby", photocap(0, 1))
        Assert.Contains("2 TITL John at Whitby" & vbCrLf & "2 FILE " & photo, QuietSave(f1))
    End Sub

    ' Job 11: Close Tree Display takes the chart away and gives the name list back; the Close
    ' Chart button does the same for the relatives list.
    <Fact>
    Public Sub CloseTreeDisplayAndCloseChartGiveTheNameListBack()
        Dim f1 As Form1 = Shown(RelTree)
        f1.mnupafdesc_Click(f1.mnupafdesc, EventArgs.Empty)
        Pick(f1, "Smith John")
        Assert.True(f1.List1.Visible)
        f1.mnupafclosescreen.PerformClick()
        Assert.False(f1.List1.Visible)
        Assert.True(f1.List3.Visible)
        Assert.False(f1.mnupafclosescreen.Enabled)

        f1.mnulistallrel_Click(f1.mnulistallrel, EventArgs.Empty)
        Pick(f1, "Smith Paul")
        Assert.True(f1.btnchartclose.Visible)
        Click(f1.btnchartclose)
        Assert.False(f1.List5.Visible)
        Assert.False(f1.btnchartclose.Visible)
        Assert.True(f1.List3.Visible)
    End Sub

End Class
