Imports System.Windows.Forms

' Form3exp, full details of a person, and the family links made from it. Where a handler opens
' Form9, the test shows Form9 first: its ShowDialog then fails at once, the handler's On Error
' Resume Next goes on, and idcreate holds the person the test chose, as Form9 would leave it.
Public Class DetailsFormTests

    ' SmallTree with a sister for Peter and his birth place.
    Private ReadOnly Family As String = SmallTree.Replace("2 DATE 5 MAR 1925", "2 DATE 5 MAR 1925" & vbCrLf & "2 PLAC York").Replace("0 @F1@ FAM",
        "0 @I6@ INDI" & vbCrLf & "1 NAME Jane /Smith/" & vbCrLf & "1 SEX F" & vbCrLf & "1 FAMC @F1@" & vbCrLf & "0 @F1@ FAM").Replace("1 CHIL @I3@", "1 CHIL @I3@" & vbCrLf & "1 CHIL @I6@")

    ' SmallTree with Jane, who has no family yet.
    Private ReadOnly WithLoner As String = SmallTree.Replace("0 @F1@ FAM", "0 @I6@ INDI" & vbCrLf & "1 NAME Jane /Smith/" & vbCrLf & "1 SEX F" & vbCrLf & "0 @F1@ FAM")

    ''' <summary>
    ''' Disposes the default Form3exp first so the next My.Forms access builds a fresh form with no
    ''' state from an earlier test, then form3fill(i) fills that new instance for person i and it is
    ''' returned.
    ''' </summary>
    Private Function Details(ByVal f1 As Form1, ByVal i As Short) As Form3exp
        Fenvifen.My.Forms.Form3exp.Dispose()
        form3fill(i)
        Return Fenvifen.My.Forms.Form3exp
    End Function

    ''' <summary>
    ''' ms = -2 lets the Save handler write the loaded tree over its own file without the submitter
    ''' dialog; ms goes back to 0 so later handlers run normally, and the written GEDCOM is read
    ''' back with forward slashes.
    ''' </summary>
    Private Function QuietSave(ByVal f1 As Form1, ByVal file As String) As String
        ms = -2
        f1.mnuloadsavepaf_Click(f1.mnuloadsavepaf, EventArgs.Empty)
        ms = 0
        Return System.IO.File.ReadAllText(file.Replace("\", "/"))
    End Function

    ''' <summary>
    ''' Calls a non-public instance handler by name with (sender, EventArgs.Empty); if no such
    ''' method exists, GetMethod returns Nothing and the call throws.
    ''' </summary>
    Private Sub Invoke(ByVal form As Object, ByVal name As String, ByVal sender As Object)
        form.GetType().GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, {sender, EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' In the Family tree, Peter (3) is a child of family 1 with Jane (6), and the partner of Ann
    ''' in family 2 with child Paul (5); each list line is the id, four spaces and the name.
    ''' </summary>
    <Fact>
    Public Sub ShowsThePersonWithParentsSiblingsPartnersAndChildren()
        Dim d As Form3exp = Details(LoadTree(WriteFile("tree.ged", Family)), 3)
        Assert.Equal("Full Details for Individual No. 3 Peter Smith", d.Text)
        Assert.Equal("5 MAR 1925", d.Text3.Text)
        Assert.Equal("York", d.Text4.Text)
        Assert.True(d.Option1.Checked)
        Assert.Equal("1 John Smith", d.fatherlbl.Text)
        Assert.Equal("2 Mary Brown", d.motherlbl.Text)
        Assert.Contains("6    Jane Smith", Items(d.siblist))
        Assert.Equal("2    Ann Jones" & vbLf, Items(d.List1))
        Assert.Equal("5    Paul Smith" & vbLf, Items(d.childlist))
        Assert.True(d.Command6.Enabled)
        Assert.False(d.Frame5.Visible)
    End Sub

    ''' <summary>
    ''' The surname edit moves Peter's List3 line to its new sort key, "Smyth Peter ... 3"; the
    ''' saved dates come back as "12 Mar 1929" and "1 May 1950", though "12 MAR 1929" was typed, and
    ''' choosing Optmar(1) lets the marriage date be written.
    ''' </summary>
    <Fact>
    Public Sub OkStoresTheEditsInTheListsAndTheSavedFile()
        Dim file As String = WriteFile("tree.ged", SmallTree)
        Dim f1 As Form1 = LoadTree(file)
        Dim d As Form3exp = Details(f1, 3)
        d.Text2.Text = "Smyth"
        d.Text3.Text = "12 MAR 1929"
        d.Optmar(1).Checked = True
        d.mardatetxt.Text = "1 MAY 1950"
        d.cmdok_Click(d.cmdok, EventArgs.Empty)
        Assert.True(d.IsDisposed)
        Assert.Contains("Smyth Peter          b 12 MAR 1929 3", Items(f1.List3))
        Assert.DoesNotContain("Smith Peter", Items(f1.List3))
        Dim ged As String = QuietSave(f1, file)
        Assert.Contains("1 NAME Peter /Smyth/" & vbCrLf & "1 SEX M" & vbCrLf & "1 BIRT" & vbCrLf & "2 DATE 12 Mar 1929", ged)
        Assert.Contains("2 DATE 1 May 1950", ged)
    End Sub

    ''' <summary>
    ''' After Cancel, surnm(3) still holds Smith and savepafflag stays 0, so nothing is marked
    ''' changed.
    ''' </summary>
    <Fact>
    Public Sub CancelKeepsTheOldValues()
        Dim f1 As Form1 = LoadTree(WriteFile("tree.ged", SmallTree))
        Dim d As Form3exp = Details(f1, 3)
        d.Text2.Text = "Smyth"
        d.cmdcancel.PerformClick()
        Assert.Equal("Smith", surnm(3))
        Assert.Equal(0, CInt(savepafflag))
    End Sub

    ''' <summary>
    ''' The form moves from person 3 to his father, 1; UpButton steps the id from 1 to 2; childlist
    ''' index 1 is Jane (6), because Family lists Peter and then Jane under family 1.
    ''' </summary>
    <Fact>
    Public Sub StepsToTheFatherTheNextIdAndAChild()
        Dim d As Form3exp = Details(LoadTree(WriteFile("tree.ged", Family)), 3)
        d.cmdfather.PerformClick()
        Assert.Equal("1", d.Label2.Text)
        d.NumericUpDown1.UpButton()
        Assert.Equal("Full Details for Individual No. 2 Mary Brown", d.Text)
        d.childlist.SelectedIndex = 1
        d.cmdchild.PerformClick()
        Assert.Equal("6", d.Label2.Text)
        Assert.Equal("Jane", d.Text1.Text)
    End Sub

    ''' <summary>
    ''' SmallTree has five people and two families, so the new partner of Paul (5) becomes person 6
    ''' and the new family becomes F3, with Paul as HUSB and the partner as WIFE.
    ''' </summary>
    <Fact>
    Public Sub AddNewPartnerMakesAFamilyWithANewPerson()
        Dim file As String = WriteFile("tree.ged", SmallTree)
        Dim f1 As Form1 = LoadTree(file)
        Dim d As Form3exp = Details(f1, 5)
        d.Command10.PerformClick()
        Assert.Equal("3    ? " & vbLf, Items(d.List1))
        Assert.Equal("6", CStr(Val(d.spouselbl.Text)))
        ' The new partner's own details, through Show Partner.
        d.cmdspouse.PerformClick()
        d.Text1.Text = "Eve" : d.Text2.Text = "Hart"
        d.cmdok_Click(d.cmdok, EventArgs.Empty)
        Dim ged As String = QuietSave(f1, file)
        Assert.Contains("1 NAME Eve /Hart/" & vbCrLf & "1 SEX F", ged)
        Assert.Contains("0 @F3@ FAM" & vbCrLf & "1 HUSB @I5@" & vbCrLf & "1 WIFE @I6@", ged)
    End Sub

    ''' <summary>
    ''' Jane (6) has no FAMC, so Add Parents opens Form4 with task "addparents"; Paul is written
    ''' into Label9 by hand and Ann (4) is chosen through idcreate, and OK makes family 3 with Jane
    ''' as its child.
    ''' </summary>
    <Fact>
    Public Sub AddParentsToAPersonWhoHasNone()
        Dim file As String = WriteFile("tree.ged", WithLoner)
        Dim f1 As Form1 = LoadTree(file)
        Dim d As Form3exp = Details(f1, 6)
        d.cmdaddparents.PerformClick()
        Dim f4 As Form4 = Fenvifen.My.Forms.Form4
        Assert.Equal("addparents", task)
        Assert.Equal("Add Parents for Jane Smith", f4.Text)
        Fenvifen.My.Forms.Form9.Show()
        ' Add/Select man would write his label after Form9; Add/Select woman is driven.
        f4.Label9.Text = "5 Paul Smith"
        idcreate = 4
        Invoke(f4, "cmdspouse_Click", f4.cmdspouse)
        Invoke(f4, "Command1_Click", f4.Command1)
        Fenvifen.My.Forms.Form9.Hide()
        Assert.Equal(3, CInt(famc(6)))
        ' Form4 hid itself on OK, and the details were filled again.
        Assert.Equal("5 Paul Smith", d.fatherlbl.Text)
        Assert.Equal("4 Ann Jones", d.motherlbl.Text)
        Assert.Contains("0 @F3@ FAM" & vbCrLf & "1 HUSB @I5@" & vbCrLf & "1 WIFE @I4@" & vbCrLf & "1 CHIL @I6@", QuietSave(f1, file))
    End Sub

    ''' <summary>
    ''' John (1) and Mary (2) are already the couple of family 1, so the adoption points fama(5) at
    ''' family 1 while famc(5) keeps Paul's birth family 2, and the childlist marks him "[a]".
    ''' </summary>
    <Fact>
    Public Sub AddAdoptiveParentsWhoAreAlreadyACouple()
        Dim file As String = WriteFile("tree.ged", WithLoner)
        Dim f1 As Form1 = LoadTree(file)
        Dim d As Form3exp = Details(f1, 5)
        d.cmdaddadoptparents.PerformClick()
        Dim f4 As Form4 = Fenvifen.My.Forms.Form4
        Assert.Equal("5    Paul Smith [a]" & vbLf, Items(f4.childlist))
        Fenvifen.My.Forms.Form9.Show()
        f4.Label9.Text = "1 John Smith"
        idcreate = 2
        Invoke(f4, "cmdspouse_Click", f4.cmdspouse)
        Invoke(f4, "Command1_Click", f4.Command1)
        Fenvifen.My.Forms.Form9.Hide()
        Assert.Equal(1, CInt(fama(5)))
        Assert.Equal(2, CInt(famc(5)))
        Assert.Equal("1 John Smith", d.adopfatherlbl.Text)
        Assert.Contains("1 CHIL @I5@", QuietSave(f1, file).Split({"0 @F1@ FAM"}, StringSplitOptions.None)(1))
        ' The task is over: the next family form offers Add Child.
        form4fill(2)
        Invoke(f4, "Form4_Activated", f4)
        f4.Hide()
        Assert.True(f4.cmdadd.Enabled)
    End Sub

    ' OK stores the person shown from the list (ms = 23) and closes; no details form opens again.
    <Fact>
    Public Sub OkClosesTheFormAndNoneReopens()
        ' Picking Peter in List3 after the details menu opens his details form, which the test
        ' then takes from My.Forms.
        Dim f1 As Form1 = LoadTree(WriteFile("tree.ged", SmallTree))
        f1.mnupafdetails.PerformClick()
        f1.List3.SelectedIndex = f1.List3.FindString("Smith Peter")
        Dim d As Form3exp = Fenvifen.My.Forms.Form3exp
        Assert.Equal("3", d.Label2.Text)
        d.cmdok_Click(d.cmdok, EventArgs.Empty)
        For Each open As Form In Application.OpenForms
            Assert.False(TypeOf open Is Form3exp AndAlso open.Visible)
        Next
        ' Sets ms back to 0 so the list mode set by the details menu does not carry into later
        ' tests.
        ms = 0
    End Sub

    ' The introductory version's limit holds on Add New Partner: past 40 people nobody is added.
    <Fact>
    Public Sub AddNewPartnerIsRefusedPastTheIntroductoryLimit()
        ' Adds 36 people, ids 6 to 41, so the tree holds 5 + 36 = 41, which is past the limit;
        ' ilast staying 41 shows that no partner was added.
        Dim more As String = ""
        For i As Integer = 6 To 41
            more &= "0 @I" & i & "@ INDI" & vbCrLf & "1 NAME Extra" & i & " /Green/" & vbCrLf & "1 SEX F" & vbCrLf
        Next
        Main_Renamed() ' the start: this copy is the introductory version
        Dim f1 As Form1 = LoadTree(WriteFile("tree.ged", SmallTree.Replace("0 @F1@ FAM", more & "0 @F1@ FAM")))
        Dim d As Form3exp = Details(f1, 5)
        Dim titles As String = Answering(Sub() d.Command10.PerformClick())
        Assert.Contains("Introductory Version", titles)
        Assert.Equal(41, CInt(ilast))
        Assert.Equal(0, d.List1.Items.Count)
        Assert.Equal(0, CInt(savepafflag))
    End Sub

    ' Photos opens the photo form for the shown person; a first photo added there is saved.
    <Fact>
    Public Sub PhotosGivesAFirstPhotoThatSaveAsWrites()
        ' Writes a 40 by 30 JPEG beside the tree file; its path is used both for the dialog's file
        ' name and for the FILE line that is expected in the save.
        Dim file As String = WriteFile("tree.ged", SmallTree)
        Dim photo As String = file.Replace("\", "/").Replace("tree.ged", "peter.jpg")
        Using bmp As New System.Drawing.Bitmap(40, 30)
            bmp.Save(photo, System.Drawing.Imaging.ImageFormat.Jpeg)
        End Using
        Dim f1 As Form1 = LoadTree(file)
        Dim d As Form3exp = Details(f1, 3)
        Assert.Contains("Photo Information for Individual No. 3 Peter Smith", Answering(Sub() d.cmdphotos.PerformClick()))
        ' Add Photo on the form it opened, with the file the dialog is given.
        Dim f13 As Form13 = Fenvifen.My.Forms.Form13
        f13.Show()
        f13.comdialpicOpen.FileName = photo
        Answering(Sub() f13.cmdadd(0).PerformClick(), "Open")
        Assert.NotNull(f13.Image1(0).Image)
        f13.Button1.PerformClick()
        Dim ged As String = QuietSave(f1, file)
        Assert.Contains("1 OBJE", ged)
        Assert.Contains("2 FILE " & photo, ged)
    End Sub

    ''' <summary>
    ''' Peter's birth family is 1, so Form4 opens on family 1 with its add button set to Add
    ''' Sibling; idcreate picks Jane, who is written after Peter as CHIL, and the button returns to
    ''' Add Child.
    ''' </summary>
    <Fact>
    Public Sub AddSiblingThroughTheBirthFamily()
        Dim file As String = WriteFile("tree.ged", WithLoner)
        Dim f1 As Form1 = LoadTree(file)
        Dim d As Form3exp = Details(f1, 3)
        d.cmdaddsib.PerformClick()
        Dim f4 As Form4 = Fenvifen.My.Forms.Form4
        Assert.Equal("1", f4.famlbl.Text)
        Assert.Equal("Add Sibling", f4.cmdadd.Text)
        Fenvifen.My.Forms.Form9.Show()
        idcreate = 6
        Invoke(f4, "cmdadd_Click", f4.cmdadd)
        Assert.Equal("Select Sibling to Be Added", Fenvifen.My.Forms.Form9.Text)
        Invoke(f4, "Command1_Click", f4.Command1)
        Fenvifen.My.Forms.Form9.Hide()
        Assert.Contains("6    Jane Smith", Items(d.siblist))
        Assert.Equal("Add Child", f4.cmdadd.Text)
        Assert.Equal(1, CInt(famc(6)))
        Assert.Contains("1 CHIL @I3@" & vbCrLf & "1 CHIL @I6@", QuietSave(f1, file))
    End Sub

    ''' <summary>
    ''' John's (1) partner family is family 1, so cmdadd with idcreate 6 adds Jane after Peter;
    ''' detaching her clears famc(6) to 0 and removes her CHIL line.
    ''' </summary>
    <Fact>
    Public Sub AddAChildToAPartnerFamilyAndDetachIt()
        Dim file As String = WriteFile("tree.ged", WithLoner)
        Dim f1 As Form1 = LoadTree(file)
        Dim d As Form3exp = Details(f1, 1)
        Fenvifen.My.Forms.Form9.Show()
        idcreate = 6
        d.cmdadd.PerformClick()
        Fenvifen.My.Forms.Form9.Hide()
        Assert.Equal("3    Peter Smith" & vbLf & "6    Jane Smith" & vbLf, Items(d.childlist))
        Assert.Contains("1 CHIL @I3@" & vbCrLf & "1 CHIL @I6@", QuietSave(f1, file))
        ' Detach, after the confirmation the handler asks for.
        d.childlist.SelectedIndex = 1
        d.detachchild()
        Assert.Equal("3    Peter Smith" & vbLf, Items(d.childlist))
        Assert.Equal(0, CInt(famc(6)))
        Assert.DoesNotContain("1 CHIL @I6@", QuietSave(f1, file))
    End Sub

    <Fact>
    Public Sub ReplaceAnAssumedMotherByAChosenPerson()
        ' Removes Ann from family 2 both ways, as its WIFE and in her FAMS, so Paul's mother loads
        ' as person 0, the assumed person.
        Dim file As String = WriteFile("tree.ged", SmallTree.Replace("1 WIFE @I4@" & vbCrLf, "").Replace("1 SEX F" & vbCrLf & "1 FAMS @F2@" & vbCrLf, "1 SEX F" & vbCrLf))
        Dim f1 As Form1 = LoadTree(file)
        Dim d As Form3exp = Details(f1, 5)
        Assert.Equal("0 assumed person, dbl click to amend", d.motherlbl.Text)
        Fenvifen.My.Forms.Form9.Show()
        idcreate = 4
        ' Raises the label's DoubleClick as a user's double click would; idcreate 4 makes Ann the
        ' wife of family 2, so fams(1, 4) becomes 2.
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(d.motherlbl, {EventArgs.Empty})
        Fenvifen.My.Forms.Form9.Hide()
        Assert.Equal("4 Ann Jones", d.motherlbl.Text)
        Assert.Equal(2, CInt(fams(1, 4)))
        Assert.Contains("1 HUSB @I3@" & vbCrLf & "1 WIFE @I4@", QuietSave(f1, file))
    End Sub

    ''' <summary>
    ''' Converting Paul's birth family 2 moves it to fama(5) and sets famc(5) to 0, so the adoptive
    ''' labels show Peter and the convert button hides.
    ''' </summary>
    <Fact>
    Public Sub ConvertBirthParentsToAdoptiveOnes()
        Dim file As String = WriteFile("tree.ged", SmallTree)
        Dim f1 As Form1 = LoadTree(file)
        Dim d As Form3exp = Details(f1, 5)
        Assert.True(d.cmdconvert.Visible)
        d.cmdconvert.PerformClick()
        Assert.Equal(2, CInt(fama(5)))
        Assert.Equal(0, CInt(famc(5)))
        Assert.Equal("3 Peter Smith", d.adopfatherlbl.Text)
        Assert.False(d.cmdconvert.Visible)
        Assert.Contains("ADOP", QuietSave(f1, file))
    End Sub

End Class
