Public Class LoadTests

    <Fact>
    Public Sub OpenLoadsEveryPersonIntoTheNameList()
        Dim file As String = WriteFile("tree.ged", SmallTree)
        Dim f1 As Form1 = LoadTree(file)
        Dim names As String = Items(f1.List3)
        For Each who As String In {"John", "Mary", "Peter", "Ann", "Paul"}
            Assert.Contains(who, names)
        Next
        Assert.Equal("Gedcom format file tree.ged now in memory", f1.Label1.Text)
        Assert.Equal(5, CInt(ilast))
    End Sub

    ' An adoption as the save writes it (1 ADOP Yes / 2 FAMC) is no address; an ADDR line is.
    <Fact>
    Public Sub AdoptionLinesLeaveTheAddressAndAddrFillsIt()
        LoadTree(WriteFile("tree.ged", SmallTree.Replace("1 FAMC @F2@", "1 FAMC @F2@" & vbCrLf & "2 PEDI Adopted" & vbCrLf & "1 ADOP Yes" & vbCrLf & "2 FAMC @F2@").Replace("1 NAME Ann /Jones/", "1 NAME Ann /Jones/" & vbCrLf & "1 ADDR 4 Mill Lane")))
        Assert.Equal("", Trim(addr(5)))
        Assert.Equal(2, CInt(fama(5)))
        Assert.Equal("4 Mill Lane", addr(4))
    End Sub

    ' A file cut off before its "0 TRLR" line ends the load at end of file, its last line read.
    <Fact>
    Public Sub AFileWithoutItsTrailerLoadsToItsLastLine()
        Dim f1 As Form1 = LoadTree(WriteFile("tree.ged", SmallTree.Replace("0 TRLR" & vbCrLf, "1 MARR" & vbCrLf & "2 PLAC Bradford" & vbCrLf)))
        Assert.Equal("Gedcom format file tree.ged now in memory", f1.Label1.Text)
        Assert.Equal(5, CInt(ilast))
        Assert.Equal("Bradford", Trim(fmplac(2)))
    End Sub

    ' A submitter with a plain number for its id is read as the submitter, not as a source.
    <Fact>
    Public Sub ANumberedSubmitterIsReadAsTheSubmitter()
        LoadTree(WriteFile("tree.ged", SmallTree.Replace("0 TRLR", "0 @1@ SUBM" & vbCrLf & "1 NAME Sam Sender" & vbCrLf & "0 TRLR")))
        Assert.Equal("Sam Sender", subname)
    End Sub

    ' A tree of one family lists its root people below the names.
    <Fact>
    Public Sub ATreeOfOneFamilyListsItsRootPeople()
        Dim f1 As Form1 = LoadTree(WriteFile("tree.ged", SmallTree.Substring(0, SmallTree.IndexOf("0 @I4@")) & "0 @F1@ FAM" & vbCrLf & "1 HUSB @I1@" & vbCrLf & "1 WIFE @I2@" & vbCrLf & "1 CHIL @I3@" & vbCrLf & "0 TRLR" & vbCrLf))
        Assert.Contains("Smith, John [1]", Items(f1.List4))
    End Sub

End Class
