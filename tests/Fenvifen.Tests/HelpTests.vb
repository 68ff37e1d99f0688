Public Class HelpTests

    ' A name row of the address list selects its person for the person menu, as the other lists do.
    <Fact>
    Public Sub AddressListRowSelectsItsPerson()
        Dim tree As String = SmallTree.Replace("1 NAME Peter /Smith/", "1 NAME Peter /Smith/" & vbCrLf & "1 ADDR 3 Mill Lane, York")
        Dim f1 As Form1 = LoadTree(WriteFile("address.ged", tree))
        f1.mnupafaddr.PerformClick()
        Assert.Equal("Peter Smith [3]", CStr(f1.List6.Items(0)))
        idsel = 0
        f1.List6.SelectedIndex = 0
        Assert.Equal(3, CInt(idsel))
        Assert.Equal(1, CInt(listnumb))
        Assert.Equal("Peter Smith [3]", selecttext)
    End Sub

End Class
