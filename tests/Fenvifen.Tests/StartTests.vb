Public Class StartTests

    ' A restart: the start-up reads the recent files that an earlier open recorded, sets the
    ' default options, the program folder and the introductory version; a recent file reopens.
    <Fact>
    Public Sub StartFillsRecentFilesWhichReopen()
        Dim file As String = WriteFile("recent.ged", SmallTree)
        WriteRecentFiles(file)
        Main_Renamed()
        savepafflag = 0 ' nothing is changed yet after a start
        Dim f1 As Form1 = Fenvifen.My.Forms.Form1
        Assert.Equal("true", intro)
        Assert.Equal(Fenvifen.My.Application.Info.DirectoryPath, initdir)
        Assert.Equal(18, CInt(options(6)))
        Assert.Equal(10, CInt(textfontsize))
        ' Mono's registry lists the settings in its own order, so the entry is looked for.
        Dim n As Short = 1
        Do Until f1.mnurecentfile(n).Text = file
            n += 1
        Loop
        Assert.Equal(file, f1.mnumyfiles(n).Text)

        f1.Label1.Text = ""
        f1.mnurecentfile(n).PerformClick()
        Assert.Equal("Gedcom format file recent.ged now in memory", f1.Label1.Text)
        f1.Label1.Text = ""
        f1.mnumyfiles(n).PerformClick()
        Assert.Equal("Gedcom format file recent.ged now in memory", f1.Label1.Text)
    End Sub

End Class
