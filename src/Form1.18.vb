' Starts a new, empty family file. It first closes Form12, cancels any family edit in progress,
' and runs the pending refmaker and pafsave steps while the old data is still loaded. It then
' resets the chart and search positions, hides the chart and list controls, and re-creates every
' family and person array empty. Finally it enables the file menus and groups, and hands control
' to the add-person handler.
Option Strict Off
Option Explicit On
Partial Friend Class Form1
	Inherits System.Windows.Forms.Form
	Public Sub mnuloadnewpaf_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuloadnewpaf.Click
		Dim counter As Short

		' Any error from here on is skipped and execution continues at the next statement, so a
		' failing step never stops the reset.
		On Error Resume Next 'incase no file already loaded

		savedalready = False
		Form12.Close()

		Label69.Visible = False
		' The cancel buttons are only visible while a family member is being edited, so the cancel
		' handler runs only then.
		If cmdcancel.Visible Or cmdcancelfam.Visible Then cmdcancel_Click(cmdcancel, New System.EventArgs()) 'clears family member
        ' This runs before the arrays are ReDimmed further down, so refmaker still sees the loaded
        ' data.
        If referflag = 1 Then
            refmaker()
            referflag = 0
        End If
        'autosave pafrin file

        If savepafflag = 1 Then pafsave()

		searchp = 0
		ascendp = 0
		ascendpp = 0
		tradp = 0
		wfgp = 0
        descendp = 0
        descendpp = 0
        mry = 0
        mry2 = 0
		nselpart = "one" 'pafsearch setting
        List1.Visible = False
        List6.Visible = False
        btnchartclose.Visible = False
		Command13.Visible = False
		Command8.Visible = False
		Command16.Visible = False
		List2.Visible = False
		List3.Visible = False
		List4.Items.Clear()
		List4.Visible = False
		Text1.Visible = False
		Picture1.Visible = False
        family = "untitled.ged"

        ''''''''''''''''''code to make new untitled file
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        ' ReDim without Preserve discards all loaded data. Family arrays get indexes 0 to 400 and
        ' person arrays 0 to 800.
        ReDim f(26, 400)
        ReDim fmarrd(400)
        ReDim divyn(400)
        ReDim fdivd(400)
        ReDim fdivs(400)
        ReDim fams(11, 800)
        ReDim famc(800) 'these are people item arrays
        ReDim fama(800)
        ReDim fzname(400)
        ReDim zsp(800)
        ReDim ch(400)
        ReDim forenm(800)
        ReDim surnm(800)
        ReDim birthd(800)
        ReDim zsex(800)
        ReDim occu(800)
        ReDim photoname(2, 800)
        ReDim photocap(2, 800)
        ReDim param(800)
        ReDim addr(800)
        ReDim phon(800)
        ReDim email(800)
        ReDim notes2(800)
        ReDim christd(800)
        ReDim deathd(800)
        ReDim alias1(800)
        ReDim hname(800)
        ReDim notes1(800)
        ReDim fmnotes(400)
        ReDim fbplac(800)
        ReDim fdplac(800)
        ReDim fbsour(800) 'other temp arrays
        ReDim fdsour(800)
        ReDim fburp(800)
        ReDim fmplac(400)
        ReDim fmsour(400)
        ilast = 0
        flast = 0

        ' Both columns of history rows 1 to 30 are zeroed.
        For counter = 1 To 30
            history(counter, 1) = 0
            history(counter, 2) = 0
        Next counter

        idlist2()

        ' Clearing this flag means the empty file is not saved by the savepafflag check the next
        ' time this handler runs.
        savepafflag = 0

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default()



		mnupaf.Enabled = True
		GroupBox2.Enabled = True
		GroupBox3.Enabled = True
		GroupBox4.Enabled = True
		GroupBox5.Enabled = True
		GroupBox7.Enabled = True
        mnuloadsavepaf.Enabled = True
        mnuloadsavequick.Enabled = True
        mnuloadsavecomp.Enabled = True

		mnuloadsaveliving.Enabled = True
		mnusaveindex.Enabled = True
		mnuweb.Enabled = True
		mnuallpages.Enabled = True
		mnuloadsavebr.Enabled = True
        mnuloadsavemultbr.Enabled = True
		mnusaveexc.Enabled = True
		mnuloadpafapp.Enabled = True
		Label1.Text = "Gedcom format file " & family & " now in memory"
        ' Only options slots 51 to 60 are emptied; all other options keep their values.
        For counter = 51 To 60
            options(counter) = ""
        Next counter

        Form3exp.cmdsurrep.Enabled = False
        Form3exp.cmdaddrep.Enabled = False
        Form3exp.cmdphorep.Enabled = False
        Form3exp.cmdplarep.Enabled = False
        Form3exp.cmddplrep.Enabled = False
        Form3exp.cmdbplrep.Enabled = False
        mnupafadd_Click(mnupafadd, New System.EventArgs()) 'add link to file option
    End Sub
End Class
