Imports System.Windows.Forms

' Form3mod, the form for a new individual, driven through its own handlers.
Public Class PersonFormsTests

    <Fact>
    Public Sub NewTreeTakesTwoPeopleWithRepeatButtonsAndSavesThem()
        Dim f1 As Form1 = Fenvifen.My.Forms.Form1
        savepafflag = 0
        f1.mnuloadnewpaf_Click(f1.mnuloadnewpaf, EventArgs.Empty)
        Dim m As Form3mod = Fenvifen.My.Forms.Form3mod
        Assert.True(m.Visible)
        Assert.Equal("1", m.Label2.Text)
        m.Text1.Text = "Anna" : m.Text2.Text = "Berg" : m.Text4.Text = "Oslo" : m.Option2.Checked = True
        m.cmdok_Click(m.cmdok, EventArgs.Empty)
        ' A blank form for the next number follows; R copies the last surname and birth place.
        m = Fenvifen.My.Forms.Form3mod
        Assert.Equal("2", m.Label2.Text)
        Assert.Equal("", m.Text1.Text)
        m.Text1.Text = "Olaf" : m.Option1.Checked = True
        m.cmdsurrep.PerformClick()
        m.cmdbplrep.PerformClick()
        Assert.Equal("Berg", m.Text2.Text)
        Assert.Equal("Oslo", m.Text4.Text)
        m.cmdok_Click(m.cmdok, EventArgs.Empty)
        m = Fenvifen.My.Forms.Form3mod
        m.cmdcancel_Click(m.cmdcancel, EventArgs.Empty)
        Assert.False(m.Visible)
        Assert.Equal(2, CInt(ilast))
        Assert.Contains("2 Olaf Berg", Items(f1.List2))
        Assert.Contains("1 Anna Berg", Items(f1.List2))

        ' Save As with the name the dialog would give.
        Dim file As String = WriteFile("berg.ged", "")
        family = "berg.ged"
        filedir = file.Substring(0, file.LastIndexOf("\"))
        ms = -2
        f1.mnuloadsavepaf_Click(f1.mnuloadsavepaf, EventArgs.Empty)
        ms = 0
        Dim ged As String = System.IO.File.ReadAllText(file.Replace("\", "/"))
        Assert.Contains("1 NAME Anna /Berg/", ged)
        Assert.Contains("1 NAME Olaf /Berg/", ged)
    End Sub

    <Fact>
    Public Sub AddNewIndividualAddsToALoadedTree()
        Dim f1 As Form1 = LoadTree(WriteFile("tree.ged", SmallTree))
        f1.mnupafadd_Click(f1.mnupafadd, EventArgs.Empty)
        Dim m As Form3mod = Fenvifen.My.Forms.Form3mod
        Assert.Equal("6", m.Label2.Text)
        m.Text1.Text = "Lucy" : m.Text2.Text = "Smith" : m.Text3.Text = "2 FEB 1950" : m.Option2.Checked = True
        m.cmdok_Click(m.cmdok, EventArgs.Empty)
        Assert.Equal("7", Fenvifen.My.Forms.Form3mod.Label2.Text)
        Fenvifen.My.Forms.Form3mod.cmdcancel_Click(Nothing, EventArgs.Empty)
        Assert.Equal(6, CInt(ilast))
        Assert.Equal("F", zsex(6))
        Assert.Equal(1, CInt(savepafflag))
        Assert.Contains("Smith Lucy", Items(f1.List3))
    End Sub

    <Fact>
    Public Sub NotListedChildIsEnteredAndJoinsTheFamily()
        Dim f1 As Form1 = LoadTree(WriteFile("tree.ged", SmallTree))
        Dim f4 As Form4 = Fenvifen.My.Forms.Form4
        form4fill(2)
        ' Form9's "Child NOT listed" renames the task and opens the form for ilast + 1.
        task = "newchild2"
        form3moddisplay(ilast + 1)
        Dim m As Form3mod = Fenvifen.My.Forms.Form3mod
        m.Text1.Text = "Rose" : m.Text2.Text = "Smith" : m.Option2.Checked = True
        m.cmdok_Click(m.cmdok, EventArgs.Empty)
        Assert.Equal(6, CInt(idcreate))
        ' Form4's Add Child then takes idcreate; Form9 is shown already, so its ShowDialog does
        ' not wait and the handler goes on with the value the dialog gave.
        Fenvifen.My.Forms.Form9.Show()
        task = ""
        GetType(Form4).GetMethod("cmdadd_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f4, {f4.cmdadd, EventArgs.Empty})
        Fenvifen.My.Forms.Form9.Hide()
        f4.Hide()
        Assert.Equal(2, CInt(ch(2)))
        Assert.Equal(6, CInt(f(4, 2)))
        Assert.Equal(2, CInt(famc(6)))
    End Sub

    ' Form9's "Name is Unknown" (left click) with a name selected in the main list hands back the
    ' new "?" person, not the selected one.
    <Fact>
    Public Sub NameUnknownHandsBackTheNewPersonWhileANameIsSelected()
        Dim f1 As Form1 = LoadTree(WriteFile("tree.ged", SmallTree))
        f1.List3.SelectedIndex = f1.List3.FindString("Smith Paul")
        Dim f9 As Form9 = Fenvifen.My.Forms.Form9
        f9.Show()
        GetType(Form9).GetMethod("Command3_MouseUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f9, {f9.Command3, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)})
        Assert.Equal(6, CInt(idcreate))
        Assert.Equal("?", forenm(6))
        Assert.Equal(6, CInt(ilast))
    End Sub

    <Fact>
    Public Sub CancelAddsNobody()
        Dim f1 As Form1 = LoadTree(WriteFile("tree.ged", SmallTree))
        f1.mnupafadd_Click(f1.mnupafadd, EventArgs.Empty)
        Dim m As Form3mod = Fenvifen.My.Forms.Form3mod
        m.Text1.Text = "Nobody" : m.Option1.Checked = True
        m.cmdcancel_Click(m.cmdcancel, EventArgs.Empty)
        Assert.False(m.Visible)
        Assert.Equal(-1, CInt(idcreate))
        Assert.Equal(5, CInt(ilast))
        Assert.DoesNotContain("Nobody", Items(f1.List3))
    End Sub

End Class
