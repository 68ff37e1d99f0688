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

End Class
