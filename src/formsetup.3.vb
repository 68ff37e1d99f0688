' A settings dialog that edits a shared options array and then tells other forms which views need
' refreshing. The OK handler compares each stored option with its control before overwriting it.
' If the value changed, it sets bit 1 of ascdisplay, descdisplay or traddisplay. At the end, those
' flags decide whether Form1.Command13 is shown for the view currently visible. It also
' reconfigures the foreign-name field on Form3mod and Form3exp. Load fills the font lists, and
' Activated restores the orientation picture and opens a tab chosen by task. Margin presets,
' sliders, orientation and font choice all finish by calling dimensions().
Partial Friend Class formsetup
    Inherits System.Windows.Forms.Form

    Private Sub cmdok_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdok.Click
        ' The wait cursor is set here because the handler reconfigures several other forms. Each
        ' later exit path, including the message boxes, sets it back to Default first.
        Cursor.Current = Cursors.WaitCursor

        'must be first
        options(5) = Label8.Font.Name
        ' Each font size is kept both in its own shared variable and in the options array: the
        ' title size goes to options(6) and the text size to options(7).
        titlefontsize = NumericUpDown1.Value
        options(6) = titlefontsize
        textfontsize = NumericUpDown2.Value
        options(7) = textfontsize
        options(21) = 1
        ' The chosen colour swatch is recognised only by its height. The click handlers make the
        ' picked label 18 high and every other label 14, so at most one label passes the > 16
        ' test. For example, clicking lbltitle(3) sets options(22) to 3. If no label is taller,
        ' options(22) and options(24) keep their earlier values.
        Dim aa As Short
        For aa = 0 To 6
            If lbltitle.Item(aa).Height > 16 Then options(22) = aa

            If lblhigh.Item(aa).Height > 16 Then options(24) = aa
        Next aa
        options(23) = 0

        ' And binds tighter than Or, so the item-count test applies only to List1. Picture1 or
        ' Grid3 being visible is enough on its own.
        If options(5) <> Label13.Text Then
            If Form1.List1.Visible And Form1.List1.Items.Count > 0 Or Form1.Picture1.Visible Or Form1.Grid3.Visible Then Form1.Command13.Visible = True
        End If
        ' Execution does not stop at Close. The rest of this handler still reads this form's
        ' controls and updates the other forms.
        Me.Close()
        Cursor.Current = Cursors.Default
        Form1.Label2.Text = "Please click on a name or choose from the menu or toolbar"

        ' These flags start at zero on every OK. Bit 1 is then set whenever a changed option
        ' affects a view. At the end, ascdisplay is tested against Picture1, traddisplay against
        ' Grid3 and descdisplay against List1.
        ascdisplay = 0
        descdisplay = 0
        traddisplay = 0
        'Autoproportion added January 2006
        Cursor.Current = Cursors.WaitCursor
        ' Slider and up-down values are copied across without any change flag. HScroll1 is divided
        ' by 100, so a slider at 85 stores 0.85.
        options(11) = NumericUpDown4.Value
        'proportion added April 2006
        options(82) = HScroll1.Value / 100
        'skipgen added April 2006 v2
        options(70) = VScroll1.Value

        ' The comparison must run before the assignment on the following line; reversed, no change
        ' would ever be detected. For example, if options(13) is 0 and Check1 is now ticked (1),
        ' both traddisplay and descdisplay gain bit 1.
        If options(13) <> Check1.CheckState Then traddisplay = traddisplay Or 1
        If options(13) <> Check1.CheckState Then descdisplay = descdisplay Or 1
        options(13) = Check1.CheckState

        ' Check2, Check3, Check4, Check7, Check13 and Check14 are stored without flagging any
        ' view.
        options(14) = Check2.CheckState

        options(15) = Check3.CheckState

        options(16) = Check4.CheckState

        ' Check5, Check6 and Check8 affect only the List1 view, so only descdisplay is flagged.
        If options(17) <> Check5.CheckState Then descdisplay = descdisplay Or 1
        options(17) = Check5.CheckState

        If options(18) <> Check6.CheckState Then descdisplay = descdisplay Or 1
        options(18) = Check6.CheckState

        options(19) = Check7.CheckState

        If options(20) <> Check8.CheckState Then descdisplay = descdisplay Or 1
        options(20) = Check8.CheckState

        options(25) = Check13.CheckState

        options(79) = Check14.CheckState

        ' Check9 and Check11 mark only ascdisplay. Check10 is saved without a flag.
        If options(32) <> Check9.CheckState Then ascdisplay = ascdisplay Or 1
        options(32) = Check9.CheckState

        options(33) = Check10.CheckState
        If options(34) <> Check11.CheckState Then ascdisplay = ascdisplay Or 1
        options(34) = Check11.CheckState

        ' Check12, like Check1, marks both the Grid3 and the List1 views.
        If options(81) <> Check12.CheckState Then traddisplay = traddisplay Or 1
        If options(81) <> Check12.CheckState Then descdisplay = descdisplay Or 1
        options(81) = Check12.CheckState

        ' The option buttons are tested in order, so if several were checked the last one wins. If
        ' none is checked, options(26) keeps its old value.
        If Option7.Checked Then options(26) = 1
        If Option6.Checked Then options(26) = 2
        If Option3.Checked Then options(26) = 3
        If Option4.Checked Then options(26) = 4
        If Option5.Checked Then options(26) = 5
        ' The marriage symbol in options(27) follows from options(26): 1 gives "m", 2 "p", 3 "~",
        ' 4 "+", and 5 takes the text typed in Text8. Any other value leaves options(27)
        ' unchanged.
        Select Case options(26)

            Case 1
                options(27) = "m"

            Case 2
                options(27) = "p"

            Case 3
                options(27) = "~"

            Case 4
                options(27) = "+"

            Case 5
                options(27) = Text8.Text
        End Select

        options(31) = NumericUpDown3.Value

        'following code moved to completion (previously above message) to catch last second changes
        Cursor.Current = Cursors.WaitCursor

        ' options(41) picks one of four foreign-name modes, 0 to 3. Each mode is applied to both
        ' Form3mod and Form3exp so the two forms match. If no button is checked, the previously
        ' stored mode is reapplied.
        If Option1f.Checked Then options(41) = 0

        If Option2f.Checked Then options(41) = 1

        If Option3f.Checked Then options(41) = 2

        If Option4f.Checked Then options(41) = 3
        Dim newfont As String
        Dim response As Short
        ' The Try covers every change made to the other forms. A failure shows a message, then
        ' falls through to the cursor reset and the Command13 checks instead of abandoning them.
        Try
            Select Case options(41)

                Case 0
                    'no foreign name box

                    Form3mod.Label11.Visible = False
                    Form3mod.Text14.Visible = False
                    Form3mod.Text14.Font = VB6.FontChangeSize(Form3mod.Text14.Font, 8.25)
                    Form3exp.Label11.Item(1).Visible = False
                    Form3exp.Text14.Visible = False
                    Form3exp.Text14.Font = VB6.FontChangeSize(Form3exp.Text14.Font, 8.25)
                    ' Mode 0 forces options(34) off even though Check11 was saved a few steps
                    ' earlier. Because the ascdisplay comparison already ran, any flag set from
                    ' Check11 stays set.
                    options(34) = 0

                Case 1
                    'forename

                    Form3mod.Label11.Visible = True
                    Form3mod.Text14.Visible = True
                    Form3mod.Text14.Font = VB6.FontChangeSize(Form3mod.Text14.Font, 8.25)
                    Form3mod.Text14.Font = VB6.FontChangeName(Form3mod.Text14.Font, "MS Sans Serif")
                    Form3mod.Label11.Text = "Religious/ Foreign Name"

                    Form3exp.Label11.Item(1).Visible = True
                    Form3exp.Text14.Visible = True
                    Form3exp.Text14.Font = VB6.FontChangeSize(Form3exp.Text14.Font, 8.25)
                    Form3exp.Text14.Font = VB6.FontChangeName(Form3exp.Text14.Font, "MS Sans Serif")
                    Form3exp.Label11.Item(1).Text = "Religious/ Foreign Name"

                ' In mode 2 the entry box on Form3mod is sized at 12 points, while Form3exp stays
                ' at 8.25. The font name is saved in options(91), so mode 3 can fall back to it
                ' later.
                Case 2
                    'Hebrew forename

                    Form3mod.Label11.Visible = True
                    Form3mod.Text14.Visible = True
                    Form3mod.Text14.Font = VB6.FontChangeSize(Form3mod.Text14.Font, 12)
                    Form3mod.Text14.Font = VB6.FontChangeName(Form3mod.Text14.Font, "Alefbet")
                    Form3mod.Label11.Text = "Hebrew Name"

                    Form3exp.Label11.Item(1).Visible = True
                    Form3exp.Text14.Visible = True
                    Form3exp.Text14.Font = VB6.FontChangeSize(Form3exp.Text14.Font, 8.25)
                    Form3exp.Text14.Font = VB6.FontChangeName(Form3exp.Text14.Font, "Alefbet")
                    Form3exp.Label11.Item(1).Text = "Hebrew Name"
                    options(91) = "Alefbet"

                Case 3
                    'other font

                    If Len(Trim$(Combo1.Text)) < 1 And Len(Trim$(CStr(options(91)))) < 1 Then
                        Cursor.Current = Cursors.Default
                        MsgBox("If you wish to use the foreign/religious name facility, you must choose a font from the drop-down list", MsgBoxStyle.Exclamation, "No font selected")
                        Exit Sub
                    Else
                        If Len(Trim$(Combo1.Text)) < 1 Then
                            newfont = CStr(options(91))
                        Else
                            newfont = Combo1.Text
                        End If

                        Form3mod.Label11.Visible = True
                        Form3mod.Text14.Visible = True
                        Form3mod.Text14.Font = VB6.FontChangeSize(Form3mod.Text14.Font, 8.25)
                        Form3mod.Text14.Font = VB6.FontChangeName(Form3mod.Text14.Font, newfont)
                        Form3mod.Label11.Text = "Religious/ Foreign Name"

                        Form3exp.Label11.Item(1).Visible = True
                        Form3exp.Text14.Visible = True
                        Form3exp.Text14.Font = VB6.FontChangeSize(Form3exp.Text14.Font, 8.25)
                        Form3exp.Text14.Font = VB6.FontChangeName(Form3exp.Text14.Font, newfont)
                        Form3exp.Label11.Item(1).Text = "Religious/ Foreign Name"
                        ' The name is stored so that a later OK with an empty combo still knows
                        ' which font to apply.
                        options(91) = newfont
                    End If

            End Select
        Catch
            Cursor.Current = Cursors.Default
            ' ErrorToString with no argument returns the message of the error that was just
            ' caught.
            response = MsgBox("Error " & ErrorToString() & " cannot complete selection changes", MsgBoxStyle.OkOnly, "Error")
        End Try

        'Need to repeat on exit to get mouse out of busy mode
        Cursor.Current = Cursors.Default
        Me.Close()
        Me.Close()
        ' Each view gets its own test: Command13 is made visible only if that view is on screen
        ' and its flag has bit 1. This handler only ever shows Command13; it never hides it. For
        ' example, changing Check9 while Picture1 is showing gives ascdisplay = 1, which shows the
        ' button.
        If Form1.Picture1.Visible And (ascdisplay And 1) = 1 Then Form1.Command13.Visible = True
        If Form1.Grid3.Visible And (traddisplay And 1) = 1 Then Form1.Command13.Visible = True
        If Form1.List1.Visible = True And Form1.List1.Items.Count > 0 And (descdisplay And 1) = 1 Then Form1.Command13.Visible = True
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Slider moves re-run dimensions(), the same routine called after margin presets, orientation
    ''' changes and font selection.
    ''' </summary>
    Private Sub HScroll1_Change(ByVal newScrollValue As Integer)
        dimensions()
    End Sub

    Private Sub mnuoptanc_Click()
        Dim out1 As String
        Dim out2 As String
        Dim out3 As String
        ' Each help paragraph is a separate string. The title is padded with spaces to push it
        ' toward the middle of the message box caption.
        out1 = "The lower part of this form allows you to choose which items will appear on the printed ancestry trees.  Most (but not all) of the options also affect how trees are displayed on the screen (eg ID numbers always appear on the screen whether selected here or not).  You may also choose to limit the number of generations printed."
        out2 = "You can only select religious/foreign names if that option has been enabled in the religious/foreign names options form."
        out3 = "Ancestry trees are always adjusted to fit onto a single page - you will need to use a very small font size to show more than six generations on an A4 or letter sheet."
        MsgBox(out1 & Chr(10) & Chr(10) & out2 & Chr(10) & Chr(10) & out3, , "                   Options for Ancestry Trees                ")

    End Sub

    Private Sub mnuoptdesc_Click()

        Dim out1 As String
        Dim out2 As String
        Dim out3 As String
        Dim out4 As String

        out1 = "The upper part of this form allows you to choose which items will appear on the printed descendants trees.  Most (but not all) of the options also affect how trees are displayed on the screen (eg ID numbers always appear on the screen whether selected here or not).  You may also choose to limit the number of generations printed."
        out2 = "Where surnames are repeated from one generation to the next, these will be omitted from the printout, unless repeated names is selected (ie crossed or ticked).  If cousins marry their descendants will appear twice on the tree/chart - if 'repeated family branches' is ticked/checked.  The second appearance will be suppressed if this option is not selected.  Most of the other entries are self explanatory, except that you will not be able to select religious/foreign names unless this facility has been enabled on the Religious/Foreign Names form."
        out3 = "Teltaro automatically works out how much to indent one generation from the previous one for compact descendants charts, and how far apart to space individuals in traditional family tree listings, depending on the the width of your paper, the options selected, and your margin settings - if you wish, you can adjust the slider control to fine tune the calculation to suit your personal preference.  Drag the square towards the left to compress the printout, or to the right to expand it.  Similarly, Teltaro calculates the height taken up by each generation on a traditional family tree, depending on the options selected (dates, places, etc), but you can fine-tune the height taken up by each generation, by adjusting the vertical slider.  The numbers by the sliders show you how many names and generations will appear on each page of a traditional family tree printout with the font and options you have selected."

        out4 = "You may also change the symbol used to show a marriage or partnership from the default value of 'm' either to one of the other suggestions, or by typing a character (or string of characters, for example 'wed') in the right hand box.  If you choose any character other than 'm' marriage date (if selected) will be prefixed with an 'm' to make it clear what the date refers to."
        ' The descendants help is split over three message boxes to keep each one readable.
        ' Chr(10) pairs leave a blank line between paragraphs.
        MsgBox(out1 & Chr(10) & Chr(10) & out2, , "                   Options for Descendants Trees   -  1               ")
        MsgBox(out3, , "                   Options for Descendants Trees   -  2              ")
        MsgBox(out4, , "                   Options for Descendants Trees   -  3              ")

    End Sub

    ''' <summary>
    ''' Only Optionorient(1) is consulted: when it is checked the portrait picture is shown,
    ''' otherwise the landscape picture. dimensions() then recalculates using the new orientation.
    ''' </summary>
    Private Sub Optionorient_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Optionorient.MouseUp
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
        Dim Index As Short = Optionorient.GetIndex(eventSender)
        If Optionorient(1).Checked = True Then
            Imageportrait.Visible = True
            Imagelandscape.Visible = False
        Else
            Imageportrait.Visible = False
            Imagelandscape.Visible = True
        End If
        dimensions()

    End Sub

    Private Sub Tabstrip1_Click()
        Dim tabstrip As System.Windows.Forms.TabControl

        ' Selected index 1, 2 or 3 shows the matching tabframe, hides the other two and brings the
        ' chosen one to the front. Any other index, including 0, leaves the frames untouched.
        Select Case tabstrip.SelectedIndex
            Case 1
                tabframe1.Visible = True
                tabframe2.Visible = False
                tabframe3.Visible = False
                tabframe1.BringToFront()
            Case 2
                tabframe1.Visible = False
                tabframe2.Visible = True
                tabframe3.Visible = False
                tabframe2.BringToFront()
            Case 3
                tabframe1.Visible = False
                tabframe2.Visible = False
                tabframe3.Visible = True
                tabframe3.BringToFront()
        End Select

    End Sub

    Private Sub VScroll1_Change(ByVal newScrollValue As Integer)
        dimensions()
    End Sub

    ''' <summary>
    ''' Each preset button writes numbers into the four margin boxes Text1 to Text4 and then calls
    ''' dimensions(). Command3 sets all four to 0.8. Command4 sets Text1 and Text3 to 0.8 and the
    ''' other two to zero.
    ''' </summary>
    Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Text1.Text = 0.8
        Text2.Text = 0.8
        Text3.Text = 0.8
        Text4.Text = 0.8
        dimensions()
    End Sub

    Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Text1.Text = 0.8
        Text2.Text = 0.0
        Text3.Text = 0.8
        Text4.Text = 0.0
        dimensions()
    End Sub

    ''' <summary>
    ''' Command5 and Command8 both clear all four boxes to zero.
    ''' </summary>
    Private Sub Command5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Text1.Text = 0.0
        Text2.Text = 0.0
        Text3.Text = 0.0
        Text4.Text = 0.0
        dimensions()
    End Sub

    ''' <summary>
    ''' Command6 sets all four to 0.5. Command7 sets Text1 and Text3 to 0.5 and the others to zero.
    ''' </summary>
    Private Sub Command6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Text1.Text = 0.5
        Text2.Text = 0.5
        Text3.Text = 0.5
        Text4.Text = 0.5
        dimensions()
    End Sub

    Private Sub Command7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Text1.Text = 0.5
        Text2.Text = 0.0
        Text3.Text = 0.5
        Text4.Text = 0.0
        dimensions()
    End Sub

    Private Sub Command8_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Text1.Text = 0.0
        Text2.Text = 0.0
        Text3.Text = 0.0
        Text4.Text = 0.0
        dimensions()
    End Sub

    Private Sub formsetup_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated

        ' Activated fires every time the form regains focus, so the orientation picture and the
        ' tab choice are reapplied each time. On Error Resume Next skips any failing step and
        ' carries on with the rest.
        On Error Resume Next
        curfont = CStr(options(5))

        If curorient = "portrait" Then
            Imageportrait.Visible = True
            Imagelandscape.Visible = False
        Else
            Imageportrait.Visible = False
            Imagelandscape.Visible = True
        End If
        dimensions()

        ' task picks the starting tab by clicking cmdtab 0, 1 or 2. Any other value leaves the
        ' current tab showing.
        If task = "page" Then cmdtab.Item(0).PerformClick()
        If task = "foreign" Then cmdtab.Item(1).PerformClick()
        If task = "options" Then cmdtab.Item(2).PerformClick()

    End Sub

    Private Sub formsetup_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        On Error GoTo Label0

        ' The lists are filled only while empty, so activating or loading the same instance again
        ' does not add duplicate font names.
        If List1.Items.Count = 0 Then
            Dim fam As FontFamily

            Dim fonts() As FontFamily = FontFamily.Families
            For Each fam In fonts
                List1.Items.Add(fam.Name)
            Next
        End If

        On Error GoTo Label1

        If Combo1.Items.Count = 0 Then
            ' The install buttons are enabled only when the Hebrew font file sits in the
            ' application folder. The Hebrew option starts disabled and is switched on, with the
            ' install buttons hidden, only if an installed family has exactly the matching name.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\ALEFBETN.TTF") Then
                btnfontinstallxp.Enabled = True
                btninstall7.Enabled = True
            Else
                btnfontinstallxp.Enabled = False
                btninstall7.Enabled = False
            End If

            Option3f.Text = "Hebrew characters - install font to enable"
            Option3f.Enabled = False
            btnfontinstallxp.Visible = True
            btninstall7.Visible = True
            Dim fam As FontFamily

            Dim fonts() As FontFamily = FontFamily.Families
            For Each fam In fonts
                Combo1.Items.Add(fam.Name)
                If fam.Name = "Alefbet" Then
                    Option3f.Text = "Hebrew characters"
                    Option3f.Enabled = True
                    btnfontinstallxp.Visible = False
                    btninstall7.Visible = False
                End If

            Next
        End If

        Exit Sub
' Both handlers use Resume Next, so a failure skips only the failing statement and loading
' continues.
Label0:
        Resume Next
Label1:
        Resume Next
    End Sub

    Private Sub lblhigh_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblhigh.Click
        Dim aa As Short
        ' All seven labels are reset to top 39 and height 14 before the clicked one is raised to
        ' top 37 and height 18. That unique height of 18 is what cmdok_Click reads back as
        ' options(24). Label16 previews the choice using QBColor entry 0 to 6.
        Dim Index As Short = lblhigh.GetIndex(eventSender)
        For aa = 0 To 6
            lblhigh(aa).Top = 39
            lblhigh(aa).Height = 14
        Next aa
        lblhigh(Index).Top = 37
        lblhigh(Index).Height = 18
        Label16.ForeColor = System.Drawing.ColorTranslator.FromOle(QBColor(Index))
    End Sub

    Private Sub lbltitle_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lbltitle.Click
        Dim aa As Short
        ' This works like lblhigh_Click but on the row at top 20. The result is read back as
        ' options(22), and the chosen colour is previewed on both Label14 and Label7.
        Dim Index As Short = lbltitle.GetIndex(eventSender)
        For aa = 0 To 6
            lbltitle(aa).Top = 20
            lbltitle(aa).Height = 14
        Next aa
        lbltitle(Index).Top = 18
        lbltitle(Index).Height = 18
        Label14.ForeColor = System.Drawing.ColorTranslator.FromOle(QBColor(Index))
        Label7.ForeColor = System.Drawing.ColorTranslator.FromOle(QBColor(Index))
    End Sub

    Private Sub List1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List1.SelectedIndexChanged
        On Error GoTo Label1

        ' Label8's font name is the value cmdok_Click saves into options(5), so picking a list
        ' entry here is what changes the saved font. If the font cannot be applied, the message
        ' appears and Resume Label0 leaves without calling dimensions().
        Label7.Font = VB6.FontChangeName(Label7.Font, List1.Text)
        Label8.Font = VB6.FontChangeName(Label8.Font, List1.Text)
        dimensions()
Label0:
        Exit Sub
Label1:
        MsgBox(List1.Text & " font cannot be used for screen displays", MsgBoxStyle.Information, "Screen font not available")
        Resume Label0
    End Sub

    Private Sub mnusettingsfonts_Click()
        Dim w4 As String
        Dim w5 As String
        Dim w2 As String
        Dim w1 As String

        w1 = "The lower part of this form allows you to select the font to be used on printed output, and its size and colour.  The font chosen will affect trees displayed on the screen, but the size of screen fonts is not affected by the selections."
        ' Clicking a colour block is what sets the swatch heights read on OK, so this text
        ' describes the only way options(22) and options(24) change.
        w2 = "Click on one of the font names in the list box, and the title and names text on the right will show what the font looks like.  Changing the numbers by typing in the boxes or clicking on the arrows changes the size of the title and names fonts within certain limits.  The form also advises you how many names will fit across a traditional family tree printed page with your choice of font, font size, and options."
        w4 = "You can also choose to print your trees using only black ink, or using colours (if you have a colour printer).  To print in colour, click on the colour button, and on the blocks of colour to choose the colours used for titles, names, and highlighted individuals."
        w5 = "Once you are satisfied with your choices, click on OK."

        MsgBox(w1 & Chr(10) & Chr(10) & w2 & Chr(10) & Chr(10) & w4 & Chr(10) & Chr(10) & w5, , "            Choosing Font Names and Sizes                 ")
    End Sub

    Private Sub mnusettingsmargins_Click()
        Dim tab1 As String, tab2 As String

        tab1 = "You set the margins for the printed output using this form.  If using continuous forms (useful for long descendants charts or traditional family trees), set the top and bottom margins to zero if using portrait orientation (set left and right margins to zero if printing a traditional family tree with landscape orientation).  For printing onto single sheets, set top and bottom margins to a non-zero value - this will ensure that Teltaro numbers the pages so that trees can be put together in the right order!"
        tab2 = "The most appropriate values for margins (particularly the right margin) depend on your printer and the font selected - so some trial and error may be required in finding the best settings.  You can use one of the pre-defined sets shown in the left two boxes (just click on a button - the values are then displayed in the right hand box), or you can enter values directly into the boxes in the right hand box."

        ' The closing sentence is added inline rather than as a third variable, so it still gets a
        ' blank line before it.
        MsgBox(tab1 & Chr(10) & Chr(10) & tab2 & Chr(10) & Chr(10) & "Click on OK when you have finished to keep the new settings, or on Cancel to ignore any changes.", , "       Setting the Margins     ")
    End Sub

    Private Sub Option1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        If eventSender.Checked Then

            ' QBColor(0) is black in the classic 16-colour palette, so checking this option resets
            ' both sample labels to black.
            Label7.ForeColor = System.Drawing.ColorTranslator.FromOle(QBColor(0))

            Label8.ForeColor = System.Drawing.ColorTranslator.FromOle(QBColor(0))

        End If
    End Sub

    Private Sub VScroll2_Change()
    End Sub

    Sub papersizetocombo()
    End Sub

    Sub combotopapersize()
    End Sub
End Class
