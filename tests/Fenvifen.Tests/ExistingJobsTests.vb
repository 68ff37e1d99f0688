Imports System.Windows.Forms

' Jobs of the main window, run through the program's own handlers as a user clicks them.
' Dialogs are never shown: a test gives the values the dialog would have given, or drives the
' handlers that follow it.
Public Class ExistingJobsTests

    ' Joe and Eve Hill (family 1) with their son Tom; Sue, Amy and Ben are in no family yet.
    Private Const Loose As String =
        "0 HEAD" & vbCrLf &
        "0 @I1@ INDI" & vbCrLf & "1 NAME Tom /Hill/" & vbCrLf & "1 SEX M" & vbCrLf & "1 FAMC @F1@" & vbCrLf &
        "0 @I2@ INDI" & vbCrLf & "1 NAME Sue /Lake/" & vbCrLf & "1 SEX F" & vbCrLf &
        "0 @I3@ INDI" & vbCrLf & "1 NAME Amy /Hill/" & vbCrLf & "1 SEX F" & vbCrLf & "1 BIRT" & vbCrLf & "2 DATE 1950" & vbCrLf &
        "0 @I4@ INDI" & vbCrLf & "1 NAME Ben /Hill/" & vbCrLf & "1 SEX M" & vbCrLf & "1 BIRT" & vbCrLf & "2 DATE 1952" & vbCrLf &
        "0 @I5@ INDI" & vbCrLf & "1 NAME Joe /Hill/" & vbCrLf & "1 SEX M" & vbCrLf & "1 FAMS @F1@" & vbCrLf &
        "0 @I6@ INDI" & vbCrLf & "1 NAME Eve /Rose/" & vbCrLf & "1 SEX F" & vbCrLf & "1 FAMS @F1@" & vbCrLf &
        "0 @F1@ FAM" & vbCrLf & "1 HUSB @I5@" & vbCrLf & "1 WIFE @I6@" & vbCrLf & "1 CHIL @I1@" & vbCrLf &
        "0 TRLR" & vbCrLf

    ' Loads the tree into the main window as it is shown on screen.
    Private Function Open(ByVal file As String) As Form1
        Dim f1 As Form1 = LoadTree(file)
        f1.Show()
        System.Windows.Forms.Application.DoEvents()
        Return f1
    End Function

    ' A click on a name in the alphabetic list, as the list raises it.
    Private Sub Pick(ByVal f1 As Form1, ByVal name As String)
        f1.List3.SelectedIndex = -1
        f1.List3.SelectedIndex = f1.List3.FindString(name)
    End Sub

    ' Opens the person pop-up for a name in the list, as a double click does, and closes it.
    Private Sub PopUp(ByVal f1 As Form1, ByVal name As String)
        Pick(f1, name)
        f1.list3_DoubleClick(f1.List3, EventArgs.Empty)
        f1.ContextMenuStrip1.Close()
    End Sub

    ' The pop-up's "Show compact descendants chart" for a name in the list.
    Private Function Chart(ByVal f1 As Form1, ByVal name As String) As String
        f1.mnupafclosescreen.PerformClick()
        Pick(f1, name)
        f1.mnustripdesc.PerformClick()
        Return Items(f1.List1)
    End Function

    ' File > Save Immediately: the tree goes back to its own file with its .ftr (ms = -2, no dialog).
    Private Function SaveNow(ByVal f1 As Form1, ByVal file As String) As String
        f1.mnuloadsavequick.PerformClick()
        Return System.IO.File.ReadAllText(file.Replace("\", "/"))
    End Function

    ' Make New Family Group with Tom and Sue as the partners and Amy and Ben as their children,
    ' as Form9 returns them to the form, before OK.
    Private Function NewGroup(ByVal f1 As Form1) As Form4
        Dim f4 As Form4 = Fenvifen.My.Forms.Form4
        f1.mnupafgroupform.PerformClick()
        f4.Label9.Text = "1 Tom Hill"
        f4.spouselbl.Text = "2 Sue Lake"
        f4.childlist.Items.Add("3    Amy Hill")
        f4.childlist.Items.Add("4    Ben Hill")
        Return f4
    End Function

    <Fact>
    Public Sub AppendAddsTheSecondFileAfterTheFirstAsUntitled()
        Dim f1 As Form1 = Open(WriteFile("tree.ged", SmallTree))
        ' The user picks the second file in the open dialog: while the window asks for it, ms is
        ' the reload's -44, which passes the dialog, and it is the append's 44 again once loading
        ' starts.
        Dim picked As EventHandler = Sub()
                                         If f1.Label2.Text.StartsWith("Select file to be appended") Then ms = -44
                                         If f1.Label2.Text.StartsWith("Data is being loaded") Then ms = 44
                                     End Sub
        AddHandler f1.Label2.TextChanged, picked
        f1.CMDialog1Open.FileName = WriteFile("other.ged", SmallTree.Replace("John", "Jack"))
        ms = 44 ' File > Append, after its "are you sure" question
        f1.mnuloadpaf_Click(f1.mnuloadpaf, EventArgs.Empty)
        RemoveHandler f1.Label2.TextChanged, picked

        Assert.Equal(10, CInt(ilast))
        Assert.Equal("Jack", Trim(forenm(6)))
        Assert.Equal(6, CInt(f(1, 3)))  ' the second file's F1 is family 3, with its I1 as husband
        Assert.Equal(3, CInt(famc(8)))
        Assert.Equal("Gedcom format file untitled.ged now in memory", f1.Label1.Text)
        Assert.Equal(1, CInt(savepafflag))
        savepafflag = 0
    End Sub

    <Fact>
    Public Sub ListsInBothOrdersAndFindGoToOpensThePersonsPopUp()
        Dim f1 As Form1 = Open(WriteFile("tree.ged", SmallTree))
        f1.mnupafid.PerformClick()
        Assert.StartsWith("1 John Smith" & vbLf & "2 Mary Brown" & vbLf & "3 Peter Smith", Items(f1.List2))
        f1.mnupafidalphord.PerformClick()
        Assert.StartsWith("Brown Mary", Items(f1.List3))
        Assert.StartsWith("Smith Peter", f1.List3.Items(4).ToString())

        ' Find/Goto's window, with the text a user types.
        Dim f12 As Form12 = Fenvifen.My.Forms.Form12
        f12.Show()
        f12.txtsearch.Text = "5"
        f12.cmdfind.PerformClick()
        Assert.Equal(1, f12.lstfound.Items.Count)
        Assert.StartsWith("Smith Paul", f12.lstfound.Items(0).ToString())
        f12.txtsearch.Text = "smith p"
        f12.cmdfind.PerformClick()
        Assert.Equal(2, f12.lstfound.Items.Count)
        f12.lstfound.SelectedIndex = 1
        f12.cmdgoto.PerformClick()
        Assert.Equal(3, CInt(idsel))
        Assert.StartsWith("Smith Peter", f1.List3.Text)
        Assert.True(f1.ContextMenuStrip1.Visible)
        Assert.Equal("Hide Peter Smith's descendants", f1.mnustriphide.Text)
        f1.ContextMenuStrip1.Close()
    End Sub

    ' Highlight and hide from the pop-up; Save Immediately writes them to the .ftr and a reload,
    ' which reads that file back (with no printer installed as well), shows them again.
    <Fact>
    Public Sub HighlightAndHideMarkListAndChartAndComeBackFromTheFtr()
        Dim file As String = WriteFile("tree.ged", SmallTree)
        Dim f1 As Form1 = Open(file)
        PopUp(f1, "Smith Peter")
        f1.mnustriphigh.PerformClick()
        f1.mnustriphide.PerformClick()
        Assert.StartsWith("Smith Peter    ****> b", f1.List3.Items(4).ToString())
        Dim desc As String = Chart(f1, "Smith John")
        Assert.Contains("Peter [3] 5 MAR 1925- ****>", desc)
        Assert.DoesNotContain("Paul", desc)

        SaveNow(f1, file)
        param(3) = 0
        LoadTree(file)
        Assert.Equal("Data and option parameters now loaded ... Click on a name or ... select from the menu or toolbar", f1.Label2.Text)
        Assert.Equal(3, CInt(param(3)))
        Assert.StartsWith("Smith Peter    ****> b", f1.List3.Items(4).ToString())
    End Sub

    ' A favourite chosen from the Favourites menu gets the pop-up, whose charts are then for that
    ' person, not for the name last clicked in the list; back and forward replay the charts.
    <Fact>
    Public Sub FavouriteGivesItsOwnChartAndHistoryStepsBackAndForward()
        Dim f1 As Form1 = Open(WriteFile("tree.ged", SmallTree))
        PopUp(f1, "Smith Peter")
        f1.mnustripfav.PerformClick()
        Assert.True(f1.mnufav.Available)
        Assert.Equal("3 Peter Smith", f1.mnufavcombo1.Items(0).ToString())

        Assert.Contains("John Smith [1]", Chart(f1, "Smith John"))
        ' The user chooses the entry in the Favourites menu's list.
        f1.mnufavcombo1.SelectedIndex = 0
        GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f1.mnufavcombo1.ComboBox, {EventArgs.Empty})
        Assert.True(f1.ContextMenuStrip1.Visible)
        f1.ContextMenuStrip1.Close()
        f1.mnustripdesc.PerformClick()
        Assert.StartsWith(vbLf & "|- Peter Smith [3]", Items(f1.List1))

        f1.btnhback.PerformClick()
        Assert.StartsWith(vbLf & "|- John Smith [1]", Items(f1.List1))
        Assert.False(f1.btnhback.Enabled)
        f1.btnhfwd.PerformClick()
        Assert.StartsWith(vbLf & "|- Peter Smith [3]", Items(f1.List1))
    End Sub

    ' Make New Family Group: Cancel leaves no family; husband, wife and two children as Form9
    ' returns them to the form, married with date and place, then OK.
    <Fact>
    Public Sub NewFamilyGroupFormMakesTheFamilyInChartAndSavedGedcom()
        Dim file As String = WriteFile("loose.ged", Loose)
        Dim f1 As Form1 = Open(file)
        Dim f4 As Form4 = Fenvifen.My.Forms.Form4
        f1.mnupafgroupform.PerformClick()
        f4.Label9.Text = "1 Tom Hill"
        f4.Command4.PerformClick()
        Assert.False(f4.Visible)
        Assert.Equal(1, CInt(flast))

        f1.mnupafgroupform.PerformClick()
        Assert.Equal("2", f4.famlbl.Text)
        f4.Label9.Text = "1 Tom Hill"
        f4.spouselbl.Text = "2 Sue Lake"
        f4.childlist.Items.Add("3    Amy Hill")
        f4.childlist.Items.Add("4    Ben Hill")
        f4.mardatetxt.Text = "12 JUN 1948"
        f4.marplacetxt.Text = "York"
        f4.Command1.PerformClick()
        Assert.False(f4.Visible)
        Assert.Equal(2, CInt(flast))

        Dim desc As String = Chart(f1, "Hill Tom")
        Assert.Contains("m 12 JUN 1948 Sue Lake [2]", desc)
        Assert.Contains("|- Amy [3]", desc)
        Assert.Contains("|- Ben [4]", desc)
        Dim ged As String = SaveNow(f1, file)
        Assert.Contains("0 @F2@ FAM" & vbCrLf & "1 HUSB @I1@" & vbCrLf & "1 WIFE @I2@" & vbCrLf & "1 CHIL @I3@" & vbCrLf & "1 CHIL @I4@" & vbCrLf & "1 MARR" & vbCrLf & "2 DATE 12 Jun 1948" & vbCrLf & "2 PLAC York", ged)
    End Sub

    ' View Details of Families after a new family was made: the number box steps to it, and
    ' Re-order Children (which the new family's form turns off) works on it again.
    <Fact>
    Public Sub ViewDetailsStepsToTheNewFamilyAndReordersItsChildren()
        Dim f1 As Form1 = Open(WriteFile("loose.ged", Loose))
        Dim f4 As Form4 = NewGroup(f1)
        f4.Command1.PerformClick()

        f1.mnuscrollfam.PerformClick()
        Assert.StartsWith("5    Joe", f4.Label9.Text)
        f4.NumericUpDown1.Value = 2
        Assert.StartsWith("1    Tom", f4.Label9.Text)
        f4.childlist.SelectedIndex = 1
        f4.cmdreorder.PerformClick()
        f4.childlist.SelectedIndex = 0
        Assert.Equal(4, CInt(f(3, 2)))
        Assert.Equal(3, CInt(f(4, 2)))
        Assert.StartsWith("4    Ben Hill", f4.childlist.Items(0).ToString())
        f4.Command4.PerformClick()
        Assert.False(f4.Visible)
    End Sub

    ' Ctrl+R re-orders the children of a family not yet saved, in the list itself.
    <Fact>
    Public Sub ChildrenOfANewFamilyAreReorderedBeforeItIsSaved()
        Dim f1 As Form1 = Open(WriteFile("loose.ged", Loose))
        Dim f4 As Form4 = NewGroup(f1)
        f4.childlist.SelectedIndex = 1
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f4, {New KeyEventArgs(Keys.Control Or Keys.R)})
        f4.childlist.SelectedIndex = 0
        Assert.Equal("4    Ben Hill" & vbLf & "3    Amy Hill" & vbLf, Items(f4.childlist))
        f4.Command1.PerformClick()
        Assert.Equal(4, CInt(f(3, 2)))
        Assert.Equal(3, CInt(f(4, 2)))
    End Sub

    ' Make New Family Group by clicking on names: partner, partner, two children, Undo takes the
    ' last child back, and the cross ends it with no family made; Partner Unknown stands for the
    ' second partner.
    <Fact>
    Public Sub ClickingNamesBuildsTheGroupWithUndoPartnerUnknownAndCross()
        Dim f1 As Form1 = Open(WriteFile("loose.ged", Loose))
        f1.mnupafgroup_Click(f1.mnupafgroup, EventArgs.Empty)
        For Each who As String In {"Hill Tom", "Lake Sue", "Hill Amy", "Hill Ben"}
            Pick(f1, who)
        Next
        Assert.Equal("Family group - child 2 is Ben Hill click on Undo, or on next child, or on 'tick' to complete", f1.Label2.Text)
        f1.cmdundo.PerformClick()
        Assert.Equal(0, CInt(famgroup(4)))
        Assert.Equal(3, CInt(famgroup(3)))
        Assert.Equal("entry cancelled - click on child no. 2 in family, or on complete", f1.Label2.Text)
        f1.cmdcancelfam.PerformClick()
        Assert.Equal(0, CInt(ms))
        Assert.Equal(0, CInt(famgroup(1)))
        Assert.False(f1.cmdcompfam.Visible)
        Assert.Equal(1, CInt(flast))

        f1.mnupafgroup_Click(f1.mnupafgroup, EventArgs.Empty)
        Pick(f1, "Hill Amy")
        f1.cmdunknown.PerformClick()
        Assert.Equal(0, CInt(famgroup(2)))
        Assert.True(f1.cmdcompfam.Visible)
        Assert.Equal("Family group - partner/spouse is unknown; now click on first child or on Complete", f1.Label2.Text)
        f1.cmdcancelfam.PerformClick()
    End Sub

    ' A favourite removed after one save is not written again by the next one.
    <Fact>
    Public Sub RemovedFavouriteStaysRemovedAfterSaveAndReload()
        Dim file As String = WriteFile("tree.ged", SmallTree)
        Dim f1 As Form1 = Open(file)
        For Each who As String In {"Smith John", "Smith Peter"}
            PopUp(f1, who)
            f1.mnustripfav.PerformClick()
        Next
        SaveNow(f1, file)
        PopUp(f1, "Smith Peter")
        f1.mnustripfav.PerformClick()
        SaveNow(f1, file)
        LoadTree(file)
        Assert.Equal(1, f1.mnufavcombo1.Items.Count)
        Assert.Equal("1 John Smith", f1.mnufavcombo1.Items(0).ToString())
    End Sub

    ' Opening another tree starts the chart history afresh: Back is off until a second chart.
    <Fact>
    Public Sub OpeningATreeStartsTheChartHistoryAfresh()
        Dim file As String = WriteFile("tree.ged", SmallTree)
        Dim f1 As Form1 = Open(file)
        Chart(f1, "Smith John")
        Chart(f1, "Smith Peter")
        Assert.True(f1.btnhback.Enabled)
        LoadTree(file)
        Assert.False(f1.btnhback.Enabled)
        Chart(f1, "Smith Peter")
        Assert.False(f1.btnhback.Enabled)
        Assert.Equal(1, CInt(hpointer))
    End Sub

End Class
