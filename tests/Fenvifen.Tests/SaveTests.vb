Imports System.Windows.Forms

' GEDCOM saving (Form1.20). Save Immediately (ms = -2) is the one save that shows neither the
' file dialog nor the submitter form; Form11's answers are given through its own buttons.
Public Class SaveTests

    <Fact>
    Public Sub SaveImmediatelyRewritesTheFileKeepingABackup()
        Dim file As String = WriteFile("tree.ged", SmallTree)
        Dim f1 As Form1 = LoadTree(file)
        subname = "Ann Author" : subemail = "ann@example.org"
        f1.mnuloadsavequick.PerformClick()
        Dim stem As String = file.Replace("\", "/").Replace("tree.ged", "tree.")
        Dim saved As String = System.IO.File.ReadAllText(stem & "ged")
        Assert.Contains("0 @SUBM@ SUBM" & vbCrLf & "1 NAME Ann Author" & vbCrLf, saved)
        Assert.Contains("2 EMAI ann@example.org" & vbCrLf, saved)
        Assert.Equal(SmallTree, System.IO.File.ReadAllText(stem & "bkg"))
        Assert.StartsWith("Teltaroparameterfile", System.IO.File.ReadAllText(stem & "ftr"))
        Assert.Equal(5, Split(saved, "@ INDI").Length - 1)
        Assert.Contains("0 @F2@ FAM" & vbCrLf & "1 HUSB @I3@" & vbCrLf & "1 WIFE @I4@" & vbCrLf & "1 CHIL @I5@" & vbCrLf, saved)
        ' With the file gone there is nothing to back up, and the save writes it again.
        System.IO.File.Delete(stem & "ged")
        f1.mnuloadsavequick.PerformClick()
        Assert.Equal(saved, System.IO.File.ReadAllText(stem & "ged"))
    End Sub

    ' A compact save leaves out a person with no sex, and with them their place in the family.
    <Fact>
    Public Sub CompactSaveLeavesNoLinkToAPersonItDrops()
        Dim file As String = WriteFile("tree.ged", SmallTree.Replace("1 NAME Paul /Smith/" & vbCrLf & "1 SEX M" & vbCrLf, "1 NAME Paul /Smith/" & vbCrLf))
        Dim f1 As Form1 = LoadTree(file)
        filedir = Path.GetDirectoryName(file.Replace("\", "/"))
        Answering(Sub() f1.mnuloadsavecomp.PerformClick())
        Dim saved As String = System.IO.File.ReadAllText(filedir & "/treecompact.ged")
        Assert.Equal(4, Split(saved, "@ INDI").Length - 1)
        Assert.Contains("0 @F2@ FAM" & vbCrLf & "1 HUSB @I3@" & vbCrLf & "1 WIFE @I4@" & vbCrLf, saved)
        Assert.DoesNotContain("@I0@", saved)
    End Sub

    ' A 'hiding living' export is not the current mode: the Save As after it writes names in full.
    <Fact>
    Public Sub SaveAsAfterAHidingLivingExportWritesEveryName()
        Dim file As String = WriteFile("tree.ged", SmallTree)
        Dim f1 As Form1 = LoadTree(file)
        filedir = Path.GetDirectoryName(file.Replace("\", "/"))
        Answering(Sub() f1.mnuloadsaveliving.PerformClick())
        Assert.Contains("1 NAME living/", System.IO.File.ReadAllText(filedir & "/treeliving.ged"))
        Answering(Sub() f1.mnuloadsavepaf.PerformClick())
        Dim saved As String = System.IO.File.ReadAllText(f1.CMDialog1Save.FileName.Replace("\", "/"))
        Assert.Contains("1 NAME Paul /Smith/", saved)
        Assert.DoesNotContain("living", saved)
    End Sub

    ' Multiple branches: each root clicked in List4 numbers its people on from the last root,
    ' ready for the save that the tick starts.
    <Fact>
    Public Sub MultipleBranchRootsAreNumberedOneAfterAnother()
        Dim f1 As Form1 = LoadTree(WriteFile("tree.ged", SmallTree.Replace("0 TRLR",
            "0 @I6@ INDI" & vbCrLf & "1 NAME George /Green/" & vbCrLf & "1 SEX M" & vbCrLf & "1 FAMS @F3@" & vbCrLf &
            "0 @I7@ INDI" & vbCrLf & "1 NAME Lucy /White/" & vbCrLf & "1 SEX F" & vbCrLf & "1 FAMS @F3@" & vbCrLf &
            "0 @I8@ INDI" & vbCrLf & "1 NAME Tom /Green/" & vbCrLf & "1 SEX M" & vbCrLf & "1 FAMC @F3@" & vbCrLf &
            "0 @F3@ FAM" & vbCrLf & "1 HUSB @I6@" & vbCrLf & "1 WIFE @I7@" & vbCrLf & "1 CHIL @I8@" & vbCrLf & "0 TRLR")))
        f1.mnuloadsavemultbrone_Click(f1.mnuloadsavemultbrone, EventArgs.Empty)
        Try
            f1.List4.SelectedIndex = f1.List4.FindString("Green")
            f1.List4.SelectedIndex = f1.List4.FindString("Smith")
            Assert.Equal(35, CInt(ms))
            Assert.Equal(8, CInt(idcounter))
            Assert.Equal(1, CInt(newid(6)))
            Assert.Equal(3, CInt(newid(8)))
            Assert.Equal(4, CInt(newid(1)))
        Finally
            ' The cross cancels the selection, as a later reload needs.
            GetType(Form1).GetMethod("cmdcancel_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f1, {f1.cmdcancel, EventArgs.Empty})
        End Try
    End Sub

    ' Each button closes Form11 with the answer the save compares (Form1.20, checkbirth2b);
    ' "Use Date" replaces an earlier "retry", so the checked date is not offered again.
    <Theory>
    <InlineData("cmdok", "ok")>
    <InlineData("cmdretry", "retry")>
    <InlineData("cmdtransfer", "transfer")>
    <InlineData("cmdacceptall", "acceptall")>
    <InlineData("cmdtransferall", "transferall")>
    Public Sub EachDateChoiceClosesWithTheAnswerTheSaveReads(ByVal button As String, ByVal answer As String)
        Dim f11 As Form11 = Fenvifen.My.Forms.Form11
        f11.Show()
        returntext = "retry"
        CallByName(f11, button & "_Click", CallType.Method, f11, EventArgs.Empty)
        Assert.Equal(answer, returntext)
        Assert.False(f11.Visible)
    End Sub

    ' Save Immediately with two dates checkdates does not know: "All to Notes" moves each date's
    ' own text into the notes, marked b (birth) and d (death), and leaves both dates blank.
    <Fact>
    Public Sub AllToNotesMovesEachUnrecognisedDateIntoTheNotes()
        Dim file As String = WriteFile("tree.ged", SmallTree.Replace("2 DATE 1 JAN 1900", "2 DATE abt spring 1900" & vbCrLf & "1 DEAT" & vbCrLf & "2 DATE late summer 1970"))
        Dim f1 As Form1 = LoadTree(file)
        Assert.Contains("Date Format", Answering(Sub() f1.mnuloadsavequick.PerformClick(), "All to Notes|Save|OK|Yes"))
        Dim saved As String = System.IO.File.ReadAllText(file.Replace("\", "/"))
        Assert.DoesNotContain("2 DATE abt spring 1900", saved)
        Assert.DoesNotContain("2 DATE late summer 1970", saved)
        Assert.Contains("b abt spring 1900", notes1(1))
        Assert.Contains("d late summer 1970", notes1(1))
    End Sub

    ' "around" and "post" hold letters that the clean-up of ordinal endings takes out.
    <Fact>
    Public Sub AroundAndPostAreReadAsPrefixes()
        For Each given As String() In {New String() {"around 1850", "c 1850"}, New String() {"post 1850", "Aft 1850"}}
            Dim result As String = ""
            checkdates(given(0), result)
            Assert.Equal(given(1), result)
        Next
    End Sub

End Class
