' Part of a setup form that works out how many generations and names per page fit on a printed
' page, using the page margins and the chosen fonts, and that offers to install a bundled font.
' The page-setup button calls Form1's setup handler to fill the shared margin, printer and
' orientation values, shows them, and then calls dimensions. Font-size spinners, scroll bars and
' check boxes all call dimensions again. dimensions reads the shared printableheight and
' printablewidth values and writes lines, gens, columns and ww for use elsewhere.
Option Strict Off
Option Explicit On

#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
Partial Friend Class formsetup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each box's CheckState (0 unchecked, 1 checked, 2 indeterminate) is added into the
    ''' line-height multiplier in dimensions, except Check4, which sets how many "[999]" widths are
    ''' added to a column's width.
    ''' </summary>
    Public WithEvents Check2 As System.Windows.Forms.CheckBox
    Public WithEvents Check4 As System.Windows.Forms.CheckBox
    Public WithEvents Check5 As System.Windows.Forms.CheckBox
    Public WithEvents Check6 As System.Windows.Forms.CheckBox
    Public WithEvents Check8 As System.Windows.Forms.CheckBox
    Public WithEvents Check13 As System.Windows.Forms.CheckBox
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    ''' <summary>
    ''' VScroll1's value is subtracted from the line-height multiplier, and HScroll1's value divided
    ''' by 100 stretches the column width.
    ''' </summary>
    Public WithEvents VScroll1 As System.Windows.Forms.VScrollBar
    Public WithEvents HScroll1 As System.Windows.Forms.HScrollBar

    Private Sub HScroll1_scrollps(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles HScroll1.Scroll

        ' Only EndScroll triggers the change handler, so dragging the thumb does not recompute at
        ' every step.
        Select Case eventArgs.Type
            Case System.Windows.Forms.ScrollEventType.EndScroll
                HScroll1_Change(eventArgs.NewValue)
        End Select

    End Sub

    Private Sub VScroll1_scrollps(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles VScroll1.Scroll

        Select Case eventArgs.Type
            Case System.Windows.Forms.ScrollEventType.EndScroll
                VScroll1_Change(eventArgs.NewValue)
        End Select

    End Sub

    Private Sub btnpagesetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnpagesetup.Click
        ' Resume Next at the label skips any failing line and carries on, so a failed margin read
        ' still lets the labels and image update.
        On Error GoTo e
        ' Passes Form2 as the sender.
        Form1.btnsetup_Click(Form2, e) 'this gets us the margins

        ' Val reads the leading number of the millimetre text, giving 0 if there is none, and Int
        ' truncates it: "25.4mm" shows as 25.
        Text1.Text = CStr(lmarg) & " inches / " & Int(Val(lmargmm)) & " mm"
        Text2.Text = CStr(tmarg) & " inches / " & Int(Val(tmargmm)) & " mm"
        Text3.Text = CStr(rmarg) & " inches / " & Int(Val(rmargmm)) & " mm"
        Text4.Text = CStr(bmarg) & " inches / " & Int(Val(bmargmm)) & " mm"
        Label55.Text = curprinter
        Label45.Text = curname
        Label18.Text = curorient

        ' The match is exact and case-sensitive, so any value other than "portrait" shows the
        ' landscape image.
        If curorient = "portrait" Then
            Imageportrait.Visible = True
            Imagelandscape.Visible = False
        Else
            Imageportrait.Visible = False
            Imagelandscape.Visible = True
        End If

        dimensions()
        Exit Sub
e:
        Resume Next
    End Sub

    Private Sub tabframe1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles tabframe1.Paint

    End Sub

    Private Sub _cmdtab_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _cmdtab_1.Click

    End Sub

    Private Sub Label44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label44.Click

    End Sub

    Private Sub Check9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check9.CheckedChanged

    End Sub

    Private Sub Label53_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label53.Click

    End Sub

    Private Sub Label6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label6.Click

    End Sub
    Sub dimensions()
        ' Skips the work while the form is hidden, such as when control values are set before the
        ' form is shown.
        If Me.Visible = False Then Exit Sub
        Dim G As Graphics
        Dim namefont As System.Drawing.Font
        Dim datefont As System.Drawing.Font
        Dim tempheight As Single

        G = Form1.CreateGraphics
        namefont = New System.Drawing.Font(Label8.Font.Name, System.Convert.ToSingle(NumericUpDown2.Value)) 'points
        datefont = New System.Drawing.Font(Label7.Font.Name, System.Convert.ToSingle(NumericUpDown1.Value), System.Drawing.FontStyle.Italic)

        ' The handler is set only after the graphics and fonts exist, so a failure creating a font
        ' goes to the caller; the NumericUpDown handlers trap it.
        On Error GoTo skipf
        tempheight = printableheight
        tempheight = tempheight - datefont.Height
        ' Example: a printable height of 1000, a date-font height of 15 and a name-font height of
        ' 20 give 1000 - 15 + 40 = 1025.
        tempheight = tempheight + (2 * namefont.Height)
        ' With a name-font height of 20, VScroll1 at 1 and two boxes checked, lines = 20 * (4.02 -
        ' 1 + 2) = 100.4, so gens = Int(1025 / 100.4) = 10.
        lines = namefont.Height * (4.02 - VScroll1.Value + Check13.CheckState + Check5.CheckState + Check6.CheckState + Check3.CheckState + Check2.CheckState + Check8.CheckState)
        gens = (Int(tempheight / lines))
        Label30.Text = CStr(Int(gens))
        Dim temppw As Single = printablewidth

        ' Both bounds are exclusive, so a value of 50 or 150 or beyond uses a stretch of 1; a
        ' value of 120 gives a stretch of 1.2.
        If (HScroll1.Value / 100 > 0.5) And (HScroll1.Value / 100 < 1.5) Then
            Dim hstretch As Double = HScroll1.Value / 100
            ww = hstretch * G.MeasureString("Ggggggggg GGGGGGGGGG", namefont).Width + G.MeasureString("[999]", namefont).Width * Check4.CheckState
        Else
            ww = G.MeasureString("Ggggggggg GGGGGGGGGG", namefont).Width + G.MeasureString("[999]", namefont).Width * Check4.CheckState
        End If
        ' Kept at one column at least, so ww can be shared out even when a single name is wider
        ' than the page.
        columns = Int(temppw / ww) : If columns < 1 Then columns = 1
        ' Spreads the width evenly across the columns: a width of 800 with ww 230 gives 3 columns,
        ' and ww becomes 266.67.
        ww = temppw / columns

        Label29.Text = CStr(Int(columns)) & " names per page"
        G.Dispose()
        namefont.Dispose()
        datefont.Dispose()
        Exit Sub
' On failure the objects are released and the labels keep their earlier text.
skipf:
        G.Dispose()
        namefont.Dispose()
        datefont.Dispose()
    End Sub

    Private Sub _cmdtab_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _cmdtab_0.Click

    End Sub

    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        On Error GoTo skip
        If Me.Visible = False Then Exit Sub
        ' Resizes the preview label to the new point size before the recalculation uses that
        ' label's font name.
        Label7.Font = Microsoft.VisualBasic.Compatibility.VB6.FontChangeSize(Label7.Font, System.Convert.ToSingle(NumericUpDown1.Value))
        dimensions()
        Exit Sub
skip:
    End Sub

    Private Sub NumericUpDown2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown2.ValueChanged
        On Error GoTo skip
        If Me.Visible = False Then Exit Sub
        Label8.Font = Microsoft.VisualBasic.Compatibility.VB6.FontChangeSize(Label8.Font, System.Convert.ToSingle(NumericUpDown2.Value))
        dimensions()
        Exit Sub
skip:
    End Sub

    Private Sub btnfontinstallxp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnfontinstallxp.Click
        Dim m, n As String
        Dim tempdir As String

        tempdir = CurDir()

        On Error GoTo skip
        ' If the bundled font file is absent, nothing happens and no message is shown.
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\ALEFBETN.TTF") Then
            m = My.Application.Info.DirectoryPath & "\ALEFBETN.TTF"
            ' The destination is a fixed system fonts path.
            n = "c:\windows\fonts\alefbetn.ttf"
            FileCopy(m, n)
            MsgBox("To activate the font, please click on Start > Control Panel, then double click on 'Fonts' to open the fonts folder; wait about 20 seconds; check that 'alefbet' is listed in the fonts folder; then close the folder.   You may need to close and re-start Teltaro for the font to become available.", MsgBoxStyle.Information, "Font Activation")
            System.IO.Directory.SetCurrentDirectory(tempdir)
        End If
        Exit Sub
skip:
        ' Style 48 is the exclamation icon; the working directory saved at entry is restored on
        ' this path too.
        MsgBox("Error " & ErrorToString(), 48, "Error")
        System.IO.Directory.SetCurrentDirectory(tempdir)
    End Sub

    Private Sub btninstall7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btninstall7.Click
        Dim tempdir As String

        tempdir = CurDir()
        On Error GoTo skip7
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\ALEFBETN.TTF") Then
            MsgBox("Please click on the 'Install' button near the top left of the window which appears after you've clicked on 'OK'; you may need to close that window after the installation is complete.", MsgBoxStyle.Information, "Font Installation")
            ' Opens the font file with whatever the shell associates with .ttf files; the
            ' instructions assume a window with an Install button appears.
            System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath & "\ALEFBETN.TTF")
            MsgBox("Once the font is installed, you may need to close and re-start Teltaro to make the font available.", 64, "Font Activation")
            System.IO.Directory.SetCurrentDirectory(tempdir)
        End If
        Exit Sub
skip7:
        MsgBox("Error " & ErrorToString(), 48, "Error")
        System.IO.Directory.SetCurrentDirectory(tempdir)
    End Sub

    Private Sub Check14_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Check14.CheckStateChanged
        ' Check14 does not enter the formula in dimensions; this call only refreshes the page
        ' counts.
        dimensions()
    End Sub

End Class
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
