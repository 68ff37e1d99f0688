' Builds a print preview for whichever report view is visible on the form, and sends clicks on
' relationship labels and lists to shared handlers. For the wide family group, the preview handler
' tries portrait then landscape, one page wide then two, and then a smaller font, until the layout
' fits. It stores the result in wfgtype, wfgfontsize and the column arrays before showing
' PrintPreviewDialog1. For the tabular tree, it works out how many generation rows and name
' columns fit on a page, and asks the user how to handle any overflow. The other views only
' collect a title and reset page counters before previewing. Each label and list handler passes
' its own control to controlclick, except the subject label, which reads an id from its text.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class Form1
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Branches on the first visible view: Panel1 (the wide family group), then Grid3, Picture1,
    ''' List6, List1, List5, List2 or List3. The Panel1 branch shows its own preview and always
    ''' leaves before the shared preview code at the end. Every branch sets title, and an empty
    ''' title stops the preview.
    ''' </summary>
    Private Sub btnpreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnpreview.Click
        'for preview
        Dim gp As Graphics
        Dim colno As Integer
        Dim paperneeded As Single
        Dim holdlands As String
        Dim titlefont As Font
        Dim ppp As Single
        Dim b, typeface As Font
        Dim Printable_Width As Short
        Dim shortnames, fullnames As Font
        Dim tg As Graphics
        Dim printable_height As Single
        Dim widthfraction As Short
        Dim tb, tf, ttitlefont As Font
        Dim print_width As Short
        Try

            ' want to print the lists as preview
            If Panel1.Visible = True Then 'making a symmetrical printout
                ' wfgtype 1 means the listing fits one page wide and 2 means two pages wide; the
                ' fit tests below overwrite it.
                wfgtype = 1 'to start - smaller font, one page width
                ms = 0
                typeface = New Font(CStr(options(5)), textfontsize)
                b = New Font(CStr(options(5)), textfontsize, FontStyle.Italic)
                titlefont = New Font(CStr(options(5)), titlefontsize, FontStyle.Italic)
                gp = CreateGraphics()

                'establish position of cousin listboxes
                arrangecols(Me.lstpatcousins, Me.lstpatcousins1, Me.lstpatcousins2)
                ' Each call passes a base list with its two numbered companions. All eight groups
                ' are arranged before widthneeded measures the columns.
                arrangecols(Me.lstmatcousins, Me.lstmatcousins1, Me.lstmatcousins2)
                arrangecols(Me.lstnephews, Me.lstnephews1, Me.lstnephews2)
                arrangecols(Me.lstgtnephews, Me.lstgtnephews1, Me.lstgtnephews2)
                arrangecols(Me.lstgtgtnephews, Me.lstgtgtnephews1, Me.lstgtgtnephews2)
                arrangecols(Me.lstspnephews, Me.lstspnephews1, Me.lstspnephews2)
                arrangecols(Me.lstspgtnephews, Me.lstspgtnephews1, Me.lstspgtnephews2)
                arrangecols(Me.lstspgtgtnephews, Me.lstspgtgtnephews1, Me.lstspgtgtnephews2)

                ' The reqwidth and halfwidth compared below are the values current after this call
                ' at the full text size.
                widthneeded(textfontsize, 1)

                ' The original orientation is saved because the fit tests toggle Landscape. Every
                ' exit from this branch puts the saved value back.
                If PrintPageSettings.Landscape = True Then
                    holdlands = "True"
                Else : holdlands = "false"
                End If
                ' Starts at the normal text size; only the reduced-font fallback below lowers it.
                wfgfontsize = textfontsize

                'determine whether landscape needed for one width; if so, change page settings
                'then whether 1 page wide at default size; if so, font size remains unchanged
                'then whether one page wide at font size 1 less; if so, set fontsize
                'and finally, if not even 2 width, exit with message about original page set-up OK.
                PrintPageSettings.Landscape = False
                ' PageSettings sizes and margins are in hundredths of an inch. Portrait uses
                ' PaperSize.Width, and the landscape tests use PaperSize.Height because the page
                ' is turned.
                Printable_Width = PrintPageSettings.PaperSize.Width - PrintPageSettings.Margins.Left - PrintPageSettings.Margins.Right
                If Printable_Width > reqwidth Then
                    ' Tests run in a fixed order: one page portrait, one page landscape, two pages
                    ' portrait, two pages landscape, then a smaller font on landscape. The first
                    ' test that fits wins.
                    wfgtype = 1
                Else
                    PrintPageSettings.Landscape = True
                    Printable_Width = PrintPageSettings.PaperSize.Height - PrintPageSettings.Margins.Left - PrintPageSettings.Margins.Right
                    If Printable_Width > reqwidth Then
                        wfgtype = 1
                    Else
                        PrintPageSettings.Landscape = False
                        Printable_Width = PrintPageSettings.PaperSize.Width - PrintPageSettings.Margins.Left - PrintPageSettings.Margins.Right
                        If Printable_Width > halfwidth Then
                            wfgtype = 2
                            MsgBox("The Wide Family Group Listing will be Two Pages Wide", MsgBoxStyle.Exclamation, "Wide Family Group Listing")
                        Else
                            PrintPageSettings.Landscape = True
                            Printable_Width = PrintPageSettings.PaperSize.Height - PrintPageSettings.Margins.Left - PrintPageSettings.Margins.Right
                            If Printable_Width > halfwidth Then
                                wfgtype = 2
                                MsgBox("The Wide Family Group Listing will be Two Pages Wide", MsgBoxStyle.Exclamation, "Wide Family Group Listing")
                            Else
                                ' Scales the font by the ratio of available width to the two-page
                                ' width, then truncates. Example: width 1000, halfwidth 1250 and
                                ' size 10 give 0.8 × 10 − 0.2 = 7.8, so 7.
                                ppp = VB.Int(Printable_Width / (halfwidth) * textfontsize - 0.2)
                                ' Below 6 the font is treated as unreadable, so the code reports
                                ' the paper width needed instead.
                                If ppp >= 6 Then
                                    wfgfontsize = ppp
                                    MsgBox(" A font size of " & Int(ppp) & " and two page width has been selected to fit the Wide Family group printout.", MsgBoxStyle.Exclamation, "Reduced Font Size selected")
                                    System.Windows.Forms.Cursor.Current = Cursors.Default
                                    wfgtype = 2
                                Else
                                    ' paperneeded is halfwidth plus both margins, in hundredths of
                                    ' an inch. Example: 1250 + 100 + 100 = 1450 gives Int(14.5) +
                                    ' 1 = 15 inches and Int(25.4 × 14.5 + 1) = 369 mm.
                                    paperneeded = halfwidth + PrintPageSettings.Margins.Left + PrintPageSettings.Margins.Right
                                    MsgBox("Paper width insufficient to print a Wide Family Group even with a font size of 6; width required is " & Int(paperneeded / 100) + 1 & " inches (" & Int(25.4 * (paperneeded / 100) + 1) & " mm) ", MsgBoxStyle.Exclamation, "Paper Too Narrow")
                                    ' Puts the saved orientation back before leaving without a
                                    ' preview.
                                    If holdlands = "True" Then
                                        PrintPageSettings.Landscape = True
                                    Else : PrintPageSettings.Landscape = False
                                        ms = 0
                                    End If
                                    System.Windows.Forms.Cursor.Current = Cursors.Default
                                    Exit Sub
                                End If
                            End If
                        End If
                    End If
                End If

                ' Fonts are rebuilt at wfgfontsize, which may now be smaller than textfontsize.
                ' widthneeded is called again so the column widths match that size.
                fullnames = New Font(CStr(options(5)), wfgfontsize)
                shortnames = New Font(CStr(options(5)), wfgfontsize, FontStyle.Italic)
                widthneeded(wfgfontsize, 1) 'gets width of each column
                'redefine just column boundaries to be slightly left if two-page
                If wfgtype = 2 Then
                    ' On a two-page layout, column 4 starts again at the left margin. lmarg × 100
                    ' puts the margin in the same units as the widths. Example: lmarg 0.5 and
                    ' width 200 give edge 250 and centre 150.
                    wgcoledge(4) = wgcolwidth(4) + lmarg * 100
                    wgcolcentre(4) = 0.5 * (lmarg * 100 + wgcoledge(4))
                    ' Columns 5 to 8 follow on from column 4. Each edge adds that column's width,
                    ' and each centre is the midpoint of the two edges. Example: width 180 after
                    ' edge 250 gives edge 430 and centre 340. reqwidth grows by the same widths.
                    For colno = 5 To 8
                        wgcoledge(colno) = wgcoledge(colno - 1) + wgcolwidth(colno)
                        wgcolcentre(colno) = 0.5 * (wgcoledge(colno - 1) + wgcoledge(colno))
                        reqwidth = reqwidth + wgcolwidth(colno)
                    Next colno
                End If

                'page to print the family group chart
                title = InputBox("Enter title for chart", "Chart Title", "Family Group for " & RTrim(forenm(Val(lblsubject.Text))) & " " & RTrim(surnm(Val(lblsubject.Text))))
                ' Counters are reset so each preview starts at page 1 with no lines used.
                pagenumber = 1 'initialise page number counter
                linecounter = 0
                ' InputBox returns an empty string on Cancel, so an empty title abandons the
                ' preview after restoring the orientation.
                If title = "" Then
                    If holdlands = "True" Then
                        PrintPageSettings.Landscape = True
                    Else : PrintPageSettings.Landscape = False
                    End If
                    Exit Sub
                End If

                'establish and show printpreview dialogue
                PrintDocument1.DefaultPageSettings = PrintPageSettings
                'Size the dialog
                PrintPreviewDialog1.Document = PrintDocument1
                ' The dialog opens at the form's top-left, as wide as the form and 80% of its
                ' height.
                PrintPreviewDialog1.Width = Me.Width
                PrintPreviewDialog1.Height = 0.8 * Me.Height
                PrintPreviewDialog1.Left = 0
                PrintPreviewDialog1.Top = 0
                PrintPreviewDialog1.ShowDialog()
                ' The preview has already used the possibly changed orientation, so the saved
                ' value is restored once the dialog closes.
                If holdlands = "True" Then
                    PrintPageSettings.Landscape = True
                Else : PrintPageSettings.Landscape = False
                End If
                ' Leaves here so the shared preview code below does not open a second dialog.
                Exit Sub
            End If

            ' The tabular tree branch works out how many generation rows fit down a page and how
            ' many name columns fit across it.
            If Grid3.Visible = True Then 'REPORTING a tabular tree
                tf = New Font(CStr(options(5)), textfontsize)
                tb = New Font(CStr(options(5)), textfontsize, FontStyle.Italic)
                ttitlefont = New Font(CStr(options(5)), titlefontsize, FontStyle.Italic)
                tg = CreateGraphics()
                printable_height = printableheight 'height again, a single
                toppage = tmarg * 100 'a single
                ' Net usable height is printableheight minus one title-font line plus two
                ' text-font lines. The top of the page moves down by one text line.
                printable_height = printable_height - ttitlefont.Height
                toppage = toppage + tf.Height

                printable_height = printable_height + 2 * tf.Height
                ' Height of one generation row, in text-font lines. Example: tf.Height 15,
                ' options(70) = 1 and the other six options summing to 2 give 15 × 5.02 = 75.3.
                lines = 1 * (tf.Height * (4.02 - (options(70)) + options(17) + options(18) + options(15) + options(14) + options(20) + options(25))) '70,days,font; 17,gap above; 18,gap below; 15,vert lines; 14,line space,% ; 20,msg; 25,vert Grid3.Rules

                ' Number of whole rows that fit. Example: 1000 / 75.3 = 13.28, so gens is 13.
                gens = VB.Int(printable_height / lines)
                response = 0
                If gens < Grid3.RowCount Then
                    ' OkCancel (1) combined with AbortRetryIgnore (2) gives style 3, the
                    ' Yes/No/Cancel buttons that the message text describes.
                    response = MsgBox("Paper size, font size, and tree options selected will allow only " & gens & " generations to be printed.  Do you wish to reduce the number of generations printed?" & Chr(10) & Chr(13) & "Choose: YES - to preview a " & gens & " generation tree; NO - to retain a (compressed) " & Grid3.RowCount & " generation tree; CANCEL - to cancel preview and modify your settings", MsgBoxStyle.OkCancel Or MsgBoxStyle.Information Or MsgBoxStyle.AbortRetryIgnore, "Paper too short for generations displayed")
                End If
                ' No keeps every generation by shrinking the row height so that all Grid3 rows
                ' share the printable height.
                If response = MsgBoxResult.No Then
                    lines = printable_height / Grid3.RowCount
                End If
                ' Cancel stops preparation and tells the user, through Label2, to change the
                ' settings.
                If response = MsgBoxResult.Cancel Then
                    ms = 0
                    System.Windows.Forms.Cursor.Current = Cursors.Default
                    Label2.Text = "Tree preparation cancelled ... please select from menu or toolbar"
                    Exit Sub
                End If
                ' Yes limits the tree to gens generations and rebuilds it through tradchart, with
                ' ms = 29, idsel = tradp and g = 1 set first.
                If response = MsgBoxResult.Yes Then
                    options(11) = gens 'set number of generations to be shown in preview/print
                    ms = 29
                    idsel = tradp
                    g = 1
                    tradchart()
                End If

                print_width = printablewidth 'width of printable part of page

                If options(82) > 0.5 And options(82) < 1.5 Then
                    ' Cell width is the width of a sample name plus options(16) copies of "[999]".
                    ' options(82) scales the name part only when it lies between 0.5 and 1.5;
                    ' otherwise the name is used at full width.
                    ww = 1 * (options(82) * tg.MeasureString("Ggggggggg GGGGGGGGGG", tf).Width + tg.MeasureString("[999]", tf).Width * options(16))
                Else
                    ww = 1 * (tg.MeasureString("Ggggggggg GGGGGGGGGG", tf).Width + tg.MeasureString("[999]", tf).Width * options(16))
                End If
                ' Whole cells per page; ww is then widened so those cells fill the page. Example:
                ' width 750 and ww 160 give 4 columns of 187.5.
                columns = Int(print_width / ww)
                ww = print_width / columns
                ' Pages across, acting as a ceiling of maxcol / columns except for remainders
                ' under 0.02. Example: 10 / 4 + 0.98 = 3.48, so 3; 8 / 4 + 0.98 = 2.98, so 2.
                widthfraction = VB.Int(0.98 + maxcol / columns)  'so this is number of widths wide
                response = 0
                If widthfraction > 1 Then
                    response = MsgBox("Family Tree printout will be " & widthfraction & " pages wide (" & columns & " name-widths per page).  OK to continue to preview?", MsgBoxStyle.Information Or MsgBoxStyle.YesNo, "Width of Printout")
                End If
                ' response stays 0 when the tree fits one page wide, so only an explicit No stops
                ' the preview.
                If response = MsgBoxResult.No Then
                    ms = 0
                    System.Windows.Forms.Cursor.Current = Cursors.Default
                    Exit Sub
                End If

                ' The title prompt follows all the sizing questions, so cancelling it still leaves
                ' any regenerated tree in place.
                title = InputBox("Enter title for tree", "Tree Title", "Family Tree for " & RTrim(forenm(CShort(tradp))) & " " & RTrim(surnm(CShort(tradp))))
                pagenumber = 1 'initialise page number counter

            ElseIf Picture1.Visible = True Then 'REPORTING an ancestry chart
                ' The ancestry chart needs only a title and a page reset here.
                title = InputBox("Enter title for tree", "Tree Title", "Ancestry chart for " & RTrim(forenm(ascendp)) & " " & RTrim(surnm(ascendp)))
                pagenumber = 1 'initialise page number counter

            ElseIf List6.Visible = True Then
                'REPORTING an address listing
                title = InputBox("Enter title for listing", "Listing Title", "Address listing for file " & family)
                pagenumber = 1 'initialise page number counter
                ' descendstart = 1 restarts the listing at its first entry for the preview.
                descendstart = 1
                'print preview below

            ElseIf List1.Visible = True Then
                'REPORTING an descendant listing
                title = InputBox("Enter title for tree", "Tree Title", "Descendants chart for " & RTrim(forenm(descendp)) & " " & RTrim(surnm(descendp)))
                pagenumber = 1 'initialise page number counter
                ' As with the address listing, the descendant listing starts from its first entry.
                descendstart = 1
                'print preview below
            ElseIf List5.Visible = True Then
                'REPORTING a relatives listing
                title = InputBox("Enter title for listing", "Listing Title", "List of relatives of " & RTrim(forenm(firstp)) & " " & RTrim(surnm(firstp)))
                pagenumber = 1 'initialise page number counter
                ' As with the address listing, the relatives listing starts from its first entry.
                descendstart = 1
            ElseIf List2.Visible Or List3.Visible Then
                'REPORTING a number of selected individuals
                title = InputBox("Enter title for listing", "Listing Title", "List of People included in file " & family)
                pagenumber = 1 'initialise page number counter
                ' As with the address listing, the list of selected people starts from its first
                ' entry.
                descendstart = 1
            End If
            ' An empty title, from Cancel or from no matching visible view, ends without a
            ' preview.
            If title = "" Then
                Exit Sub
            End If
            'page setting and preview window
            PrintDocument1.DefaultPageSettings = PrintPageSettings
            'Size the dialog
            PrintPreviewDialog1.Document = PrintDocument1
            ' Uses the same dialog size and position as the family group branch, with the page
            ' settings assigned just above.
            PrintPreviewDialog1.Width = Me.Width
            PrintPreviewDialog1.Height = 0.8 * Me.Height
            PrintPreviewDialog1.Left = 0
            PrintPreviewDialog1.Top = 0
            PrintPreviewDialog1.ShowDialog()
        Catch ex As Exception
            ' Any exception in preparation or preview is shown as a message instead of propagating
            ' from the click handler.
            MessageBox.Show(ex.Message)
        Finally
            ' Finally also runs on every Exit Sub inside Try, so the graphics objects and tabular
            ' fonts created above are disposed on every path.
            If gp IsNot Nothing Then gp.Dispose()
            If tg IsNot Nothing Then tg.Dispose()
            If tf IsNot Nothing Then tf.Dispose()
            If tb IsNot Nothing Then tb.Dispose()
            If ttitlefont IsNot Nothing Then ttitlefont.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Each relationship label passes itself to controlclick, which handles a click on any of them.
    ''' </summary>
    Private Sub lblfather_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblfather.Click
        controlclick(lblfather)
    End Sub

    Private Sub lblmatgrfather_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblmatgrfather.Click
        controlclick(lblmatgrfather)
    End Sub

    Private Sub lblmatgrmother_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblmatgrmother.Click
        controlclick(lblmatgrmother)
    End Sub

    Private Sub lblmother_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblmother.Click
        controlclick(lblmother)
    End Sub

    Private Sub lblpatgrfather_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblpatgrfather.Click
        controlclick(lblpatgrfather)
    End Sub

    Private Sub lblpatgrmother_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblpatgrmother.Click
        controlclick(lblpatgrmother)
    End Sub

    ''' <summary>
    ''' The subject label's text starts with a numeric id. Text up to the first space is read with
    ''' Val, so "42 Ann Smith" gives 42.
    ''' </summary>
    Private Sub lblsubject_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblsubject.Click
        If InStr(lblsubject.Text, " ") > 0 Then
            idsel = Val(Microsoft.VisualBasic.Left(Trim(lblsubject.Text), InStr(Trim(lblsubject.Text), " ")))
        Else
            ' With no space, the whole text is read; text that does not start with a number gives
            ' 0.
            idsel = Val(lblsubject.Text)
        End If
        ' An id of 0 is treated as no person, and the click does nothing.
        If idsel <> 0 Then
            ' In modes 51 and 52 the click is handled as a list selection, and the individual menu
            ' is not shown.
            If ms = 52 Or ms = 51 Then
                listclick()
                Exit Sub
            Else
                'following lines prevent menuitem menustrippic from responding if no photos
                If photoname(0, idsel) = "" And photoname(1, idsel) = "" And photoname(2, idsel) = "" Then
                    mnustrippic.Enabled = False
                Else : mnustrippic.Enabled = True
                End If
                ' The individual menu opens after the photo item has been enabled or disabled.
                showindimenu()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each list's selection change passes the list itself to controlclick, as the label clicks do.
    ''' </summary>
    Private Sub lstchildren_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstchildren.SelectedIndexChanged
        controlclick(lstchildren)
    End Sub

    ''' <summary>
    ''' Same forwarding for the next list.
    ''' </summary>
    Private Sub lstfatcousins_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstfatcousins.SelectedIndexChanged
        controlclick(lstfatcousins)
    End Sub

    Private Sub lstffatcousins_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstffatcousins.SelectedIndexChanged
        controlclick(lstffatcousins)
    End Sub

    Private Sub lstfmatgruncles_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstfmatgruncles.SelectedIndexChanged
        controlclick(lstfmatgruncles)
    End Sub

    Private Sub lstfmatgtgrparents_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstfmatgtgrparents.SelectedIndexChanged
        controlclick(lstfmatgtgrparents)
    End Sub

    Private Sub lstfmotcousins_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstfmotcousins.SelectedIndexChanged
        controlclick(lstfmotcousins)
    End Sub

    Private Sub lstfpatgruncles_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstfpatgruncles.SelectedIndexChanged
        controlclick(lstfpatgruncles)
    End Sub

    Private Sub lstfpatgtgrparents_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstfpatgtgrparents.SelectedIndexChanged
        controlclick(lstfpatgtgrparents)
    End Sub

    Private Sub lstgrchildren_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstgrchildren.SelectedIndexChanged
        controlclick(lstgrchildren)
    End Sub

    Private Sub lstgtgrchildren_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstgtgrchildren.SelectedIndexChanged
        controlclick(lstgtgrchildren)
    End Sub

    ''' <summary>
    ''' The nephew lists arranged before the family group preview are forwarded here in the same
    ''' way.
    ''' </summary>
    Private Sub lstgtgtnephews_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstgtgtnephews.SelectedIndexChanged
        controlclick(lstgtgtnephews)
    End Sub

    Private Sub lstgtnephews_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstgtnephews.SelectedIndexChanged
        controlclick(lstgtnephews)
    End Sub

    ''' <summary>
    ''' Cousin lists use the same forwarding; the selected item is read by controlclick.
    ''' </summary>
    Private Sub lstmatcousins_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstmatcousins.SelectedIndexChanged
        controlclick(lstmatcousins)
    End Sub

    Private Sub lstmatgruncles_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstmatgruncles.SelectedIndexChanged
        controlclick(lstmatgruncles)
    End Sub

    Private Sub lstmatremcousins_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstmatremcousins.SelectedIndexChanged
        controlclick(lstmatremcousins)
    End Sub

    Private Sub lstmatuncles_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstmatuncles.SelectedIndexChanged
        controlclick(lstmatuncles)
    End Sub

    Private Sub lstmfatcousins_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstmfatcousins.SelectedIndexChanged
        controlclick(lstmfatcousins)
    End Sub

    Private Sub lstmmatgruncles_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstmmatgruncles.SelectedIndexChanged
        controlclick(lstmmatgruncles)
    End Sub

    Private Sub lstmmatgtgrparents_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstmmatgtgrparents.SelectedIndexChanged
        controlclick(lstmmatgtgrparents)
    End Sub

    Private Sub lstmmotcousins_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstmmotcousins.SelectedIndexChanged
        controlclick(lstmmotcousins)
    End Sub

    Private Sub lstmotcousins_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstmotcousins.SelectedIndexChanged
        controlclick(lstmotcousins)
    End Sub

    ''' <summary>
    ''' Last of the forwarding handlers; it passes its list to controlclick like the rest.
    ''' </summary>
    Private Sub lstmpatgruncles_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstmpatgruncles.SelectedIndexChanged
        controlclick(lstmpatgruncles)
    End Sub
End Class
