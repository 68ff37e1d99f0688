Imports System.Windows.Forms

' The small dialogs are driven through their own OK handlers with the values a user would
' give, never through ShowDialog.
Public Class DialogTests

    ' Saves the loaded tree over its own file without the submitter dialog (ms = -2), and
    ' returns the GEDCOM written.
    Private Function QuietSave(ByVal f1 As Form1, ByVal file As String) As String
        ms = -2
        f1.mnuloadsavepaf_Click(f1.mnuloadsavepaf, EventArgs.Empty)
        ms = 0
        Return System.IO.File.ReadAllText(file.Replace("\", "/"))
    End Function

    <Fact>
    Public Sub MiscOptionsPutSurnamesInCapitalsAndStopTheClickMenu()
        Dim f1 As Form1 = LoadTree(WriteFile("tree.ged", SmallTree))
        Dim f6 As Form6 = Fenvifen.My.Forms.Form6
        Try
            f6.Check1.Checked = True
            f6.Check3.Checked = True
            f6.cmdok_Click(f6.cmdok, EventArgs.Empty)
            Assert.Equal(1, CInt(options(73)))
            Assert.Equal(1, CInt(options(75)))

            ' A single click on a name in the background list, as the list raises it.
            f1.List3.SelectedIndex = f1.List3.FindString("Smith Peter")
            GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f1.List3, {EventArgs.Empty})
            Assert.False(f1.ContextMenuStrip1.Visible)

            f1.mnupafdesc_Click(f1.mnupafdesc, EventArgs.Empty)
            f1.List3.SelectedIndex = f1.List3.FindString("Smith John")
            System.Windows.Forms.Application.DoEvents()
            Assert.Contains("John SMITH", Items(f1.List1))
        Finally
            options(73) = 0 : options(75) = 0
        End Try
    End Sub

    <Fact>
    Public Sub PhotoFolderRenameReachesEveryPhotoAndTheSavedFile()
        Dim file As String = WriteFile("tree.ged", SmallTree.Replace("1 FAMS @F1@" & vbCrLf & "0 @I2@",
            "1 FAMS @F1@" & vbCrLf & "1 OBJE" & vbCrLf & "2 FILE C:\pics\john.jpg" & vbCrLf & "1 OBJE" & vbCrLf & "2 FILE C:\other\x.jpg" & vbCrLf & "0 @I2@"))
        Dim f1 As Form1 = LoadTree(file)
        ' What mnusetpic_Click does before its ShowDialog, then the user's new folder and OK.
        oldpath = "C:\pics"
        Dim f17 As Form17 = Fenvifen.My.Forms.Form17
        f17.Text1.Text = "D:\photos"
        f17.cmdok_Click(f17.cmdok, EventArgs.Empty)
        Assert.Equal("D:\photos\john.jpg", photoname(0, 1))
        Assert.Equal("C:\other\x.jpg", photoname(1, 1))
        Assert.Equal(1, CInt(savepafflag))
        Assert.Contains("2 FILE D:\photos\john.jpg", QuietSave(f1, file))
    End Sub

    <Fact>
    Public Sub AdoptionMarksTheChildInTheFamilyFormAndTheSavedFile()
        Dim file As String = WriteFile("tree.ged", SmallTree)
        Dim f1 As Form1 = LoadTree(file)
        ' What Form4's Adoption button sets for Paul (5) in family 2, then Yes and OK.
        idsel = 5 : idfam = 2
        Dim f10 As Form10 = Fenvifen.My.Forms.Form10
        f10.Option1.Checked = True
        f10.cmdok_Click(f10.cmdok, EventArgs.Empty)
        Assert.Equal(2, CInt(fama(5)))
        Assert.Equal(2, CInt(famc(5)))
        form4fill(2)
        Assert.Contains("Paul Smith [a]", Items(Fenvifen.My.Forms.Form4.childlist))
        Assert.Contains("1 ADOP Yes" & vbCrLf & "2 FAMC @F2@", QuietSave(f1, file))
    End Sub

    <Fact>
    Public Sub SpecialCharacterIsInsertedAtTheCursorOfAFamilyFormBox()
        LoadTree(WriteFile("tree.ged", SmallTree))
        Dim f4 As Form4 = Fenvifen.My.Forms.Form4
        form4fill(1)
        f4.Show()
        ' View Characters sets actform; the user highlights "é" and clicks Insert Special Character.
        actform = 4
        Dim f2 As Form2 = Fenvifen.My.Forms.Form2
        f2.Text1.SelectionStart = f2.Text1.Text.IndexOf("é")
        f2.Text1.SelectionLength = 1
        f2.cmdok_Click(f2.cmdok, EventArgs.Empty)
        Assert.Equal("é", c)
        Assert.True(f4.mnuspeccharrep.Enabled)
        ' Repeat Last Selection puts it at the cursor, as View Characters does after Form2.
        f4.marplacetxt.Text = "Rene"
        f4.ActiveControl = f4.marplacetxt
        f4.marplacetxt.SelectionStart = 3
        f4.mnuspeccharrep_Click(f4.mnuspeccharrep, EventArgs.Empty)
        f4.Hide()
        Assert.Equal("Renée", f4.marplacetxt.Text)
    End Sub

    <Fact>
    Public Sub TutorShowsEachSessionAndClosingEndsTheTutor()
        Dim f1 As Form1 = Fenvifen.My.Forms.Form1
        Dim f16 As Form16 = Fenvifen.My.Forms.Form16
        f1.mnuquick1_Click(f1.mnuquick1, EventArgs.Empty)
        Assert.True(f16.Visible)
        Assert.StartsWith("QuickTutor - Session 1", f16.Text)
        Assert.Contains("1   Start a new Gedcom file", f16.Text1.Text)
        Assert.True(f16.Text1.Multiline And f16.Text1.ReadOnly)
        f1.mnuquick3_Click(f1.mnuquick3, EventArgs.Empty)
        Assert.StartsWith("QuickTutor - Session 3", f16.Text)
        f16.Close()
        Assert.False(f16.Visible)
        Assert.Equal(0, CInt(tutor))
        Assert.Contains("26   In addition", f16.Text1.Text)
    End Sub

End Class
