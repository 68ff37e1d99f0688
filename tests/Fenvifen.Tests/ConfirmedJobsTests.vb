Imports System.Windows.Forms

' Jobs whose handlers begin with a confirmation box or a file dialog: Answering accepts each as a
' user would, so the handler runs as the program joins it.
Public Class ConfirmedJobsTests

    Private Function Open() As Form1
        Dim f1 As Form1 = LoadTree(WriteFile("tree.ged", SmallTree))
        f1.Show()
        System.Windows.Forms.Application.DoEvents()
        Return f1
    End Function

    ' Settings > Remove all highlight tags, then all hide tags: each clears only its own bit.
    <Fact>
    Public Sub RemoveAllTagsClearsHighlightThenHide()
        Dim f1 As Form1 = Open()
        param(3) = 3
        Assert.Contains("highlight", Answering(Sub() f1.mnusetremhigh.PerformClick()))
        Assert.Equal(1, CInt(param(3)))
        Answering(Sub() f1.mnusetremhide.PerformClick())
        Assert.Equal(0, CInt(param(3)))
    End Sub

    ' Settings > Clear Favourites empties the Favourites menu.
    <Fact>
    Public Sub ClearFavouritesEmptiesTheMenu()
        Dim f1 As Form1 = Open()
        f1.mnufavcombo1.Items.Add("3")
        f1.mnufav.Visible = True
        Answering(Sub() f1.mnuclearfav.PerformClick())
        Assert.Equal(0, f1.mnufavcombo1.Items.Count)
    End Sub

    ' Settings > Convert Partnerships to Marriages > Convert All marks the partnership married
    ' and the data changed.
    <Fact>
    Public Sub ConvertAllMarksEveryPartnershipMarried()
        Dim f1 As Form1 = Open()
        Assert.Equal(0, CInt(f(0, 2)))
        Answering(Sub() f1.mnuconvpartall.PerformClick())
        Assert.Equal(1, CInt(f(0, 2)))
        Assert.Equal(1, CInt(savepafflag))
    End Sub

    ' File > Save file as a website, no trees: the page holds the welcome details of Form5 and
    ' the names, linked to their information pages.
    <Fact>
    Public Sub WebsiteWithoutTreesHoldsWelcomeAndNames()
        Dim f1 As Form1 = Open()
        filedir = filedir.Replace("\", "/")
        Dim titles As String = Answering(Sub() f1.mnuloadweb.PerformClick())
        Dim page As String = File.ReadAllText(f1.CMDialog1Save.FileName.Replace("\", "/"))
        Assert.Contains(Fenvifen.My.Forms.Form5.Text5.Text, page)
        Assert.Contains("Peter", page)
        Assert.Contains("<A HREF=""#topsurname"">", page)
    End Sub

    ' The toolbar's Open button brings the open dialog, as File > Open does.
    <Fact>
    Public Sub ToolbarOpenButtonOpensTheFileDialog()
        Dim f1 As Form1 = Open()
        Assert.Contains("Open", Answering(Sub() f1.btnopen.PerformClick()))
    End Sub

End Class
