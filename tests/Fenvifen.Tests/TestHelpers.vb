Imports System.Windows.Forms

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Shared steps for the tests: a small GEDCOM tree written to a fresh folder, and the program's own
' reload of a file (ms = -44 with CMDialog1Open.FileName set skips the open dialog).
Module TestHelpers

    Public Const SmallTree As String =
        "0 HEAD" & vbCrLf &
        "0 @I1@ INDI" & vbCrLf & "1 NAME John /Smith/" & vbCrLf & "1 SEX M" & vbCrLf & "1 BIRT" & vbCrLf & "2 DATE 1 JAN 1900" & vbCrLf & "2 PLAC Leeds" & vbCrLf & "1 FAMS @F1@" & vbCrLf &
        "0 @I2@ INDI" & vbCrLf & "1 NAME Mary /Brown/" & vbCrLf & "1 SEX F" & vbCrLf & "1 FAMS @F1@" & vbCrLf &
        "0 @I3@ INDI" & vbCrLf & "1 NAME Peter /Smith/" & vbCrLf & "1 SEX M" & vbCrLf & "1 BIRT" & vbCrLf & "2 DATE 5 MAR 1925" & vbCrLf & "1 FAMC @F1@" & vbCrLf & "1 FAMS @F2@" & vbCrLf &
        "0 @I4@ INDI" & vbCrLf & "1 NAME Ann /Jones/" & vbCrLf & "1 SEX F" & vbCrLf & "1 FAMS @F2@" & vbCrLf &
        "0 @I5@ INDI" & vbCrLf & "1 NAME Paul /Smith/" & vbCrLf & "1 SEX M" & vbCrLf & "1 FAMC @F2@" & vbCrLf &
        "0 @F1@ FAM" & vbCrLf & "1 HUSB @I1@" & vbCrLf & "1 WIFE @I2@" & vbCrLf & "1 MARR" & vbCrLf & "2 DATE 3 JUN 1922" & vbCrLf & "1 CHIL @I3@" & vbCrLf &
        "0 @F2@ FAM" & vbCrLf & "1 HUSB @I3@" & vbCrLf & "1 WIFE @I4@" & vbCrLf & "1 CHIL @I5@" & vbCrLf &
        "0 TRLR" & vbCrLf

    ' Writes the text as name in a new folder and returns its path, written with backslashes as
    ' the program splits paths (MONO_IOMAP=all maps them to this machine's).
    Function WriteFile(ByVal name As String, ByVal text As String) As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), "fenvifen-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Dim file As String = Path.Combine(dir, name)
        System.IO.File.WriteAllText(file, text)
        Return file.Replace("/", "\")
    End Function

    ' Loads a GEDCOM file as the program reloads a recent file, and returns the main form.
    Function LoadTree(ByVal file As String) As Form1
        Dim f1 As Form1 = Fenvifen.My.Forms.Form1
        savepafflag = 0
        f1.CMDialog1Open.FileName = file
        ms = -44
        f1.mnuloadpaf_Click(f1.mnuloadpaf, EventArgs.Empty)
        System.Windows.Forms.Application.DoEvents()
        Return f1
    End Function

    Function Items(ByVal list As ListBox) As String
        Dim all As String = ""
        For Each o As Object In list.Items
            all &= CStr(o) & vbLf
        Next
        Return all
    End Function

    ' Runs click while a timer answers each window the program opens as a user accepting what is
    ' offered: Save in a file dialog, OK or Yes in a title box or message (or the buttons press
    ' names, split by "|"), else closing it; name, when given, is typed as a file dialog's file
    ' name. Returns the windows' titles.
    Function Answering(ByVal click As Action, Optional ByVal press As String = "Save|OK|Yes", Optional ByVal name As String = "") As String
        Dim seen As String = ""
        Dim tm As New Timer With {.Interval = 200}
        AddHandler tm.Tick, Sub()
                                For Each f As Form In Application.OpenForms
                                    If f.Modal Then
                                        seen &= f.Text & ";"
                                        Dim ok As Button = Nothing
                                        For Each c As Control In f.Controls
                                            If TypeOf c Is ComboBox AndAlso name <> "" Then c.Text = name
                                            If TypeOf c Is Button AndAlso c.Visible AndAlso Array.IndexOf(Split(press, "|"), c.Text) >= 0 Then ok = c
                                        Next
                                        If ok IsNot Nothing Then ok.PerformClick() Else f.Close()
                                        Exit For
                                    End If
                                Next
                            End Sub
        tm.Start()
        Try
            click()
        Finally
            tm.Stop()
        End Try
        Return seen
    End Function

End Module
