' Draws single lines of chart text onto a print page and builds display names for people held in
' shared module-level arrays. Each print routine builds a font from options(5) at size
' wfgfontsize, takes an x position from wgcolcentre or wgcoledge for the given column, and shifts
' it left by half the text's measured width so the text is centred on that x. It then draws at
' piccury, which callers must set beforehand. After drawing text, piccurx holds the left start of
' what was drawn, and none of the routines changes piccury. foresur turns an individual number
' into a readable name, falling back to a relative's name when the person's own name is only
' question marks, and form3moddisplay clears and presets the Form3mod entry form according to
' task.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports System.Drawing.Printing
Imports System.Drawing

Module MODULE1B
    'REM in version 5.2 numbers stored as shorts

    Public f(,) As Short
    ''' <summary>
    ''' Indexed (slot j, individual i); foresur reads fams(j, i) for j from 1 to zsp(i) and uses
    ''' each value as the second index into f.
    ''' </summary>
    Public fams(,) As Short
    ''' <summary>
    ''' foresur treats a famc(i) above zero as the second index into f, whose first two slots supply
    ''' the "child of" name.
    ''' </summary>
    Public famc() As Short
    ''' <summary>
    ''' zsp(i) is the upper bound of the j loop over fams(j, i) in foresur; zero or less skips the
    ''' spouse and children search.
    ''' </summary>
    Public zsp() As Short
    Public ch() As Short
    ''' <summary>
    ''' forenm and surnm are indexed by individual number and are always trimmed before use; foresur
    ''' judges a name by the sum of the trimmed lengths.
    ''' </summary>
    Public forenm() As String
    Public surnm() As String
    ''' <summary>
    ''' foresur compares zsex(i) with "M" exactly, so any other value, including lower case or
    ''' blank, takes the female branch.
    ''' </summary>
    Public zsex() As String
    Public k() As Short
    Public l() As Short
    Public j As Short
    ''' <summary>
    ''' Horizontal print cursor, rewritten by every print routine; because it is Short, fractional
    ''' positions are rounded on assignment.
    ''' </summary>
    Public piccurx As Short
    ''' <summary>
    ''' Vertical print cursor that every print routine reads but leaves unchanged, so callers
    ''' advance it between lines.
    ''' </summary>
    Public piccury As Short
    ''' <summary>
    ''' Point size, the Font constructor's default unit, for every font built here.
    ''' </summary>
    Public wfgfontsize As Short
    ''' <summary>
    ''' Mode string tested by form3moddisplay: exact "newperson" and "child from add parents", or a
    ''' leading "male" or "fema".
    ''' </summary>
    Public task As String


    ''' <summary>
    ''' Centres txt on the x from wgcolcentre(col), or draws a vertical bar there when txt is "|" or
    ''' "==". Example: a centre of 100 and a text width of 35 give 100 - 17.5 = 82.5, which the
    ''' Short piccurx rounds to 82 by banker's rounding, so the text starts at 82.
    ''' </summary>
    Public Sub prcentre(ByVal e As Printing.PrintPageEventArgs, ByRef col As Short, ByRef txt As String)
        Dim font As New Font(CStr(options(5)), wfgfontsize) 'font chosen in options menu
        Dim fontsize As New SizeF
        ' The height of "X" sets the length of the bar drawn for "|" and "==".
        fontsize = e.Graphics.MeasureString("X", font)
        ' Only errors after this point are skipped; a failure while creating the font or measuring
        ' above reaches the caller.
        On Error Resume Next
        piccurx = wgcolcentre(col)  'where col sets x value for direct centre alignment
        Dim cury As Single
        ' piccury is saved and restored around the draw, so the vertical cursor is left where it
        ' was.
        If txt = "|" Then
            cury = piccury
            e.Graphics.DrawLine(Pens.Black, piccurx, piccury, piccurx, piccury + fontsize.Height) ' Draws bar in the centre of a longer string. 
            piccury = cury
        ElseIf txt <> "==" Then
            piccurx = piccurx - (0.5 * (e.Graphics.MeasureString(txt, font)).Width)
            e.Graphics.DrawString(txt, font, Brushes.Black, piccurx, piccury)
            font.Dispose()
            Exit Sub
        End If
        ' The bar starts 0.3 of the "X" height below piccury, giving a shorter stroke than "|";
        ' with a height of 20 it runs from piccury + 6 to piccury + 20.
        If txt = "==" Then
            piccurx = wgcolcentre(col)
            cury = piccury
            e.Graphics.DrawLine(Pens.Black, piccurx, CSng(piccury + 0.3 * fontsize.Height), piccurx, piccury + fontsize.Height) 'sdraws bar in the centre of a longer string.
            piccury = cury
        End If
        font.Dispose()
    End Sub

    ''' <summary>
    ''' Same drawing rules as prcentre, but the anchor x comes from wgcoledge(col); text is still
    ''' centred on that x by subtracting half its width.
    ''' </summary>
    Public Sub predge(ByVal e As Printing.PrintPageEventArgs, ByRef col As Short, ByRef txt As String)
        Dim font As New Font(CStr(options(5)), wfgfontsize)
        Dim fontsize As New SizeF
        fontsize = e.Graphics.MeasureString("X", font)
        On Error Resume Next
        piccurx = wgcoledge(col)
        Dim cury As Single
        If txt = "|" Then
            cury = piccury
            e.Graphics.DrawLine(Pens.Black, piccurx, piccury, piccurx, piccury + fontsize.Height)
            piccury = cury
        ElseIf txt <> "==" Then
            piccurx = piccurx - (0.5 * (e.Graphics.MeasureString(txt, font)).Width)
            e.Graphics.DrawString(txt, font, Brushes.Black, piccurx, piccury)
            font.Dispose()
            Exit Sub
        End If
        If txt = "==" Then
            piccurx = wgcoledge(col)
            cury = piccury
            e.Graphics.DrawLine(Pens.Black, piccurx, CSng(piccury + 0.3 * fontsize.Height), piccurx, piccury + fontsize.Height)
            piccury = cury
        End If
        font.Dispose()
    End Sub

    ''' <summary>
    ''' Draws txt in italic, centred on wgcoledge(col), with the brush chosen by options(22): 0
    ''' black, 1 blue, 2 green, 3 cyan, 4 red, 5 purple, 6 yellow, and any other value black. Unlike
    ''' predge, "|" and "==" get no special handling and are drawn as text.
    ''' </summary>
    Public Sub predgeitalic(ByVal e As Printing.PrintPageEventArgs, ByRef col As Short, ByRef txt As String)
        Dim font As New Font(CStr(options(5)), wfgfontsize, FontStyle.Italic)
        Dim fontsize As New SizeF
        fontsize = e.Graphics.MeasureString("X", font)
        On Error Resume Next
        piccurx = wgcoledge(col)
        piccurx = piccurx - (0.5 * (e.Graphics.MeasureString(txt, font)).Width)
        Select Case options(22)
            Case 0
                e.Graphics.DrawString(txt, font, Brushes.Black, piccurx, piccury)
            Case 1
                e.Graphics.DrawString(txt, font, Brushes.Blue, piccurx, piccury)
            Case 2
                e.Graphics.DrawString(txt, font, Brushes.Green, piccurx, piccury)
            Case 3
                e.Graphics.DrawString(txt, font, Brushes.Cyan, piccurx, piccury)
            Case 4
                e.Graphics.DrawString(txt, font, Brushes.Red, piccurx, piccury)
            Case 5
                e.Graphics.DrawString(txt, font, Brushes.Purple, piccurx, piccury)
            Case 6
                e.Graphics.DrawString(txt, font, Brushes.Yellow, piccurx, piccury)
            Case Else
                e.Graphics.DrawString(txt, font, Brushes.Black, piccurx, piccury)
        End Select
        'options(22) normal disply fgcolour
        font.Dispose()
    End Sub

    ''' <summary>
    ''' Regular-style counterpart of predgeitalic that takes its colour from options(24), with the
    ''' same 0 to 6 mapping and black as the default.
    ''' </summary>
    Public Sub predgehighlight(ByVal e As Printing.PrintPageEventArgs, ByRef col As Short, ByRef txt As String)
        Dim font As New Font(CStr(options(5)), wfgfontsize, FontStyle.Regular)
        Dim fontsize As New SizeF
        fontsize = e.Graphics.MeasureString("X", font)
        On Error Resume Next
        piccurx = wgcoledge(col)
        piccurx = piccurx - (0.5 * (e.Graphics.MeasureString(txt, font)).Width)
        Select Case options(24)
            Case 0
                e.Graphics.DrawString(txt, font, Brushes.Black, piccurx, piccury)
            Case 1
                e.Graphics.DrawString(txt, font, Brushes.Blue, piccurx, piccury)
            Case 2
                e.Graphics.DrawString(txt, font, Brushes.Green, piccurx, piccury)
            Case 3
                e.Graphics.DrawString(txt, font, Brushes.Cyan, piccurx, piccury)
            Case 4
                e.Graphics.DrawString(txt, font, Brushes.Red, piccurx, piccury)
            Case 5
                e.Graphics.DrawString(txt, font, Brushes.Purple, piccurx, piccury)
            Case 6
                e.Graphics.DrawString(txt, font, Brushes.Yellow, piccurx, piccury)
            Case Else
                e.Graphics.DrawString(txt, font, Brushes.Black, piccurx, piccury)
        End Select   'options(24) is highlight fg colour
        font.Dispose()
    End Sub

    ''' <summary>
    ''' Bold text centred on wgcoledge(col), always in black whatever the colour options hold.
    ''' </summary>
    Public Sub predgebold(ByVal e As Printing.PrintPageEventArgs, ByRef col As Short, ByRef txt As String)
        Dim font As New Font(CStr(options(5)), wfgfontsize, FontStyle.Bold)
        Dim fontsize As New SizeF
        fontsize = e.Graphics.MeasureString("X", font)
        On Error Resume Next
        piccurx = wgcoledge(col)
        piccurx = piccurx - (0.5 * (e.Graphics.MeasureString(txt, font)).Width)
        e.Graphics.DrawString(txt, font, Brushes.Black, piccurx, piccury)
        font.Dispose()
    End Sub

    ''' <summary>
    ''' Italic text centred on wgcolcentre(col), coloured by options(22) with the same mapping as
    ''' predgeitalic.
    ''' </summary>
    Public Sub prcentreitalic(ByVal e As Printing.PrintPageEventArgs, ByRef col As Short, ByRef txt As String)
        Dim font As New Font(CStr(options(5)), wfgfontsize, FontStyle.Italic)
        Dim fontsize As New SizeF
        fontsize = e.Graphics.MeasureString("X", font)
        On Error Resume Next
        piccurx = wgcolcentre(col)
        piccurx = piccurx - (0.5 * (e.Graphics.MeasureString(txt, font)).Width)
        Select Case options(22)
            Case 0
                e.Graphics.DrawString(txt, font, Brushes.Black, piccurx, piccury)
            Case 1
                e.Graphics.DrawString(txt, font, Brushes.Blue, piccurx, piccury)
            Case 2
                e.Graphics.DrawString(txt, font, Brushes.Green, piccurx, piccury)
            Case 3
                e.Graphics.DrawString(txt, font, Brushes.Cyan, piccurx, piccury)
            Case 4
                e.Graphics.DrawString(txt, font, Brushes.Red, piccurx, piccury)
            Case 5
                e.Graphics.DrawString(txt, font, Brushes.Purple, piccurx, piccury)
            Case 6
                e.Graphics.DrawString(txt, font, Brushes.Yellow, piccurx, piccury)
            Case Else
                e.Graphics.DrawString(txt, font, Brushes.Black, piccurx, piccury)
        End Select
        'options(22) normal disply fgcolour, options(24)is highlight fg colour
        font.Dispose()
    End Sub

    ''' <summary>
    ''' Regular text centred on wgcolcentre(col), coloured by options(24) with the same mapping as
    ''' predgehighlight.
    ''' </summary>
    Public Sub prcentrehighlight(ByVal e As Printing.PrintPageEventArgs, ByRef col As Short, ByRef txt As String)
        Dim font As New Font(CStr(options(5)), wfgfontsize, FontStyle.Regular)
        Dim fontsize As New SizeF
        fontsize = e.Graphics.MeasureString("X", font)
        On Error Resume Next
        piccurx = wgcolcentre(col)
        piccurx = piccurx - (0.5 * (e.Graphics.MeasureString(txt, font)).Width)
        Select Case options(24)
            Case 0
                e.Graphics.DrawString(txt, font, Brushes.Black, piccurx, piccury)
            Case 1
                e.Graphics.DrawString(txt, font, Brushes.Blue, piccurx, piccury)
            Case 2
                e.Graphics.DrawString(txt, font, Brushes.Green, piccurx, piccury)
            Case 3
                e.Graphics.DrawString(txt, font, Brushes.Cyan, piccurx, piccury)
            Case 4
                e.Graphics.DrawString(txt, font, Brushes.Red, piccurx, piccury)
            Case 5
                e.Graphics.DrawString(txt, font, Brushes.Purple, piccurx, piccury)
            Case 6
                e.Graphics.DrawString(txt, font, Brushes.Yellow, piccurx, piccury)
            Case Else
                e.Graphics.DrawString(txt, font, Brushes.Black, piccurx, piccury)
        End Select   'options(24) is highlight fg colour
        font.Dispose()
    End Sub

    ''' <summary>
    ''' Returns everything after the first space, so "12 John Smith" gives "John Smith". With no
    ''' space InStr yields 0 and Mid starts at 1, returning the whole string; a single trailing
    ''' space gives an empty string.
    ''' </summary>
    Public Function listtext(ByRef fulltext As String) As String
        listtext = Mid(fulltext, (InStr(fulltext, " ")) + 1)
    End Function

    ''' <summary>
    ''' Returns the largest of five values, keeping the earliest on ties; the ByRef arguments are
    ''' never written.
    ''' </summary>
    Public Function max(ByRef i As Short, ByRef j As Short, ByRef k As Short, ByRef l As Short, ByRef m As Short) As Short
        max = i
        If j > max Then
            max = j
        End If
        If k > max Then
            max = k
        End If
        If l > max Then
            max = l
        End If
        If m > max Then
            max = m
        End If
    End Function

    Public Sub highlighton()
    End Sub
    Public Sub highlightoff()
    End Sub

    ''' <summary>
    ''' Readies Form3mod for individual i by clearing its text boxes and both option buttons, then
    ''' presetting fields according to task.
    ''' </summary>
    Public Sub form3moddisplay(ByRef i As Short)
        If task = "newperson" Then
            Form3mod.Text = "Enter Details for New Individual No. " & i 'display new individual number
        End If
        Form3mod.Label2.Text = CStr(i)
        Form3mod.Text1.Text = ""
        Form3mod.Text2.Text = ""
        Form3mod.Text3.Text = ""
        Form3mod.Text4.Text = ""
        Form3mod.Text5.Text = ""
        Form3mod.Text6.Text = ""
        Form3mod.Text7.Text = ""
        Form3mod.Text8.Text = ""
        Form3mod.Text14.Text = "" 'added since version 4
        Form3mod.Text9.Text = ""
        Form3mod.Text11.Text = ""
        Form3mod.Text13.Text = ""
        Form3mod.Text12.Text = ""
        Form3mod.Text10.Text = ""
        Form3mod.Text15.Text = ""
        Form3mod.Text16.Text = ""
        Form3mod.Text17.Text = "" ' version 4 up date time'
        Form3mod.Option1.Checked = False
        Form3mod.Option2.Checked = False
        ' Only the first four characters are compared, so any task beginning with "male" or "fema"
        ' preselects the matching button, and the two tests cannot both succeed.
        If Left(task, 4) = "male" Then Form3mod.Option1.Checked = True
        If Left(task, 4) = "fema" Then Form3mod.Option2.Checked = True
        ' The surname comes from the individual whose number Val reads from Form4.Label9;
        ' non-numeric text gives Val 0, so surnm(0) is used.
        If task = "child from add parents" Then Form3mod.Text2.Text = Trim(surnm(Val(Form4.Label9.Text)))
        'surnm of the parents  new person
        If options(41) = 0 Then
            'if zero child not linked pedigree: do not show partner adding option
            Form3mod.Label11.Visible = False
            ' This method never makes Label11 or Text14 visible again when options(41) is
            ' non-zero.
            Form3mod.Text14.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Builds a display name for individual i. Number 0 and names with no characters get fixed
    ''' placeholders, while names made only of "?" go to zerofn. zerofn describes the person through
    ''' the first relative with a usable name, trying spouse, then child, then parent, and shows
    ''' that relative's forename as an initial. If nothing matches, "person name unknown" is
    ''' returned.
    ''' </summary>
    Public Function foresur(ByRef i As Short) As String
        Dim bj As Short
        If i = 0 Then 'special case  assumed base person for pedigree pk1 et al
            foresur = "(assumed person)"
            Exit Function
            'indi has no forename or surname
        ElseIf Len(Trim(forenm(i))) + Len(Trim(surnm(i))) > 2 Then
            ' Three or more characters in total return both parts joined by a space, even when one
            ' part is "?".
            foresur = Trim(forenm(i)) & " " & Trim(surnm(i))
            Exit Function
            'at least one forename or surname character
        ElseIf Len(Trim(forenm(i))) + Len(Trim(surnm(i))) = 2 Then
            ' With exactly two characters, only "?" and "?" go to zerofn; "Jo" with an empty
            ' surname returns "Jo " with a trailing space.
            If Trim(forenm(i)) = "?" And Trim(surnm(i)) = "?" Then GoTo zerofn 'is zerofn
            foresur = Trim(forenm(i)) & " " & Trim(surnm(i))
            Exit Function
            'there is one forename or surname character
        ElseIf Len(Trim(forenm(i))) + Len(Trim(surnm(i))) = 1 Then
            ' With one character, a lone "?" in either part goes to zerofn; "A" with an empty
            ' surname returns "A ".
            If Trim(forenm(i)) = "?" Or Trim(surnm(i)) = "?" Then GoTo zerofn  ' is zerofn
            foresur = Trim(forenm(i)) & " " & Trim(surnm(i))
            Exit Function
            'there is one first or surname character
        Else
            ' Both parts are empty or blank after trimming.
            foresur = "(person assumed to exist)"
            Exit Function
            'there are no forename or surname character
        End If
        'if zerofn if both forename and surname are "?"
zerofn:
        ' *** do i have a spouse then display 'spouse of..'
        If zsp(i) > 0 Then
            ' In the male branch the spouse is taken from f(2, family); any other zsex takes f(1,
            ' family).
            If zsex(i) = "M" Then
                'if male look for female spouse
                For j = 1 To zsp(i)
                    ' The loop counter is the module-level j, so every call to foresur overwrites
                    ' it. A spouse qualifies when forename and surname together exceed one
                    ' character; "Mary" "Brown" gives "spouse of M Brown".
                    If Len(Trim(forenm(f(2, fams(j, i)))) & Trim(surnm(f(2, fams(j, i))))) > 1 Then
                        foresur = "spouse of " & Left((Trim(forenm(f(2, fams(j, i))))), 1) & " " & Trim(surnm(f(2, fams(j, i)))) : Exit Function
                        'find spouse daddy
                    End If
                Next j
                'if male look for
                For j = 1 To zsp(i)
                    ' Tried only after no spouse qualifies. Children are read from f(3, family) up
                    ' to f(2 + ch(family), family), and the first one whose combined name exceeds
                    ' one character gives "father of" with its initial and surname.
                    If ch(fams(j, i)) > 0 Then
                        For bj = 1 To ch(fams(j, i))
                            If Len(Trim(forenm(f(2 + bj, fams(j, i)))) & Trim(surnm(f(2 + bj, fams(j, i))))) > 1 Then
                                foresur = "father of " & Left(Trim(forenm(f(2 + bj, fams(j, i)))), 1) & " " & Trim(surnm(f(2 + bj, fams(j, i)))) : Exit Function
                            End If
                        Next
                    End If
                Next j
            Else
                'is female
                For j = 1 To zsp(i)
                    ' In the female branch the spouse is taken from f(1, family).
                    If Len(Trim(forenm(f(1, fams(j, i)))) & Trim(surnm(f(1, fams(j, i))))) > 1 Then
                        foresur = "spouse of " & Left((Trim(forenm(f(1, fams(j, i))))), 1) & " " & Trim(surnm(f(1, fams(j, i)))) : Exit Function
                        'found a husabnd
                    End If
                Next j
                'if female look for children from marriage daughter or son
                For j = 1 To zsp(i)
                    ' Same child scan as the male branch, producing "mother of".
                    If ch(fams(j, i)) > 0 Then
                        For bj = 1 To ch(fams(j, i))
                            If Len(Trim(forenm(f(2 + bj, fams(j, i)))) & Trim(surnm(f(2 + bj, fams(j, i))))) > 1 Then
                                foresur = "mother of " & Left(Trim(forenm(f(2 + bj, fams(j, i)))), 1) & " " & Trim(surnm(f(2 + bj, fams(j, i)))) : Exit Function
                            End If
                        Next
                    End If
                Next j
            End If
        End If
        ' *** is daughter or son
        If famc(i) > 0 Then
            ' Reached when no spouse or child qualifies or zsp(i) is zero. Slots 1 and 2 of f(·,
            ' famc(i)) are tried in order, and here the combined name must exceed two characters,
            ' so "?" plus "?" is passed over.
            For j = 1 To 2
                If Len(Trim(forenm(f(j, famc(i)))) & Trim(surnm(f(j, famc(i))))) > 2 Then
                    foresur = "child of " & Left(Trim(forenm(f(j, famc(i)))), 1) & " " & Trim(surnm(f(j, famc(i)))) : Exit Function
                    ' son or daughter identified
                End If
            Next j
        End If
        ' Reached when famc(i) is not positive or no relative has a usable name.
        foresur = "person name unknown"
    End Function

End Module
