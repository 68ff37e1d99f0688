' Holds the program's shared state as public module variables: mostly parallel arrays, where one
' index addresses the same record across many arrays, plus scalar settings for printing, layout
' and selection. enlargech and enlargefamc grow groups of these arrays together, so every array
' sharing an index keeps the same upper bound. Those calls have to happen before an index past the
' current end is written, since indexing beyond the bound throws. form4display reads one family
' index across the arrays, copies the values into the controls of Form3exp and rebuilds its child
' list. Because everything is shared, scalars such as ub are overwritten by whichever routine ran
' last.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Module MODULE1B
	Public response As Short
	''' <summary>
	''' Arrays declared without bounds stay unallocated (Nothing) until a ReDim sizes them;
	''' enlargech and enlargefamc extend them in groups that share one index.
	''' </summary>
	Public fmarrd() As String
	Public fmnotes() As String
	Public divyn() As Short
	Public fdivd() As String
	Public fdivs() As String
	Public marrd() As String
	Public mnotes() As String
	Public fama() As Short
	Public fzname() As String
	Public birthd() As String
	Public occu() As String
	Public photoname(,) As String
	Public photocap(,) As String
	Public param() As Short
	Public addr() As String
	Public phon() As String
	Public email() As String
	Public notes2() As String
	Public christd() As String
	Public deathd() As String
	Public notes1() As String
	Public alias1() As String
	Public hname() As String
	Public ref() As String
	Public ztype() As String
	Public zname() As String
	Public zmain() As Short
	Public fcode() As Short
	Public chno() As Short
	Public zspouse() As Short
	Public nm() As String
	Public fs() As Short
	Public fl() As Short
	Public fm() As Short
	Public fg() As Short
	Public famid() As Short
	Public spouseid() As Short
	Public zchildid() As Short
	Public surx() As String
	Public id() As Short
	Public order() As Short
	Public refer() As String
	Public famcode() As String
	Public genern() As String
	Public gener() As Short
	Public msord As Short
	Public ms As Short
	Public last As Short
	Public g1 As Short
	Public family As String
	Public g2 As Short
	Public gd As Short
	Public ilast As Short
	Public flast As Short
	Public idsel As Short
	Public idcreate As Short
	Public famcreate As Short
	Public g As Short
	Public s As Short
	Public flx() As Single
	Public fly() As Single
	Public fmx() As Single
	Public fmy() As Single
	Public fsx() As Single
	Public fsy() As Single
	Public savepafflag As Short
	Public referflag As Short
	Public fnew As Short
	Public flag As Short
	Public tmarg As Single
	Public lmarg As Single
	Public rmarg As Single
	Public bmarg As Single
	Public tmargmm As Single
	Public lmargmm As Single
	Public rmargmm As Single
	Public bmargmm As Single
	Public printableheight As Short
	Public printablewidth As Short
	Public curname As String
	Public curprinter As String
	Public curorient As String
	Public columns As Short
	Public gens As Short
	Public startline As Short
	Public ww As Short
	Public n As Short
	Public n2 As Short
	Public fbplac() As String
	Public fdplac() As String
	Public fbsour() As String
	Public fdsour() As String
	Public fmsour() As String
	Public fmplac() As String
	Public fburp() As String
	Public subphon As String
	Public subname As String
	Public subdate As String
	Public subaddr As String
	Public subemail As String
	Public task2 As String
	Public task3 As String
	Public task4 As String
	Public ub As Short
	Public currpos As Short
	Public marfam As Short
	Public subj As Short
	Public newpos As Short
	Public idspouse As Short
	Public selpart As String
	Public nselpart As String
	Public mry As Short
	Public mry2 As Short
	Public texttest() As String
	Public pretext() As String
	Public returntext As String
	Public znam As String
	Public validlist As Short
	Public newload As Short
	Public intro As String
	Public titlefontsize As Short
	Public textfontsize As Short
	Public linecounter As Short
	Public splitps As Short
	Public idseltree As Short
	Public firstp As Short
	Public secondp As Short
	Public searchp As Short
	Public ascendp As Short
	Public descendp As Short
	Public tradp As Short
	Public wfgp As Short
	Public ascendpp As Short
	Public descendpp As Short
	Public tutor As Short
	Public surrepeat As String
	Public addrepeat As String
	Public phorepeat As String
	Public plarepeat As String
	Public dplrepeat As String
	Public bplrepeat As String
	Public listnumb As Short
	Public validid() As Short
	Public validfam() As Short
	Public newid() As Short
	Public newfam() As Short
	Public reversid() As Short
	Public reversfam() As Short
	Public idcounter As Short
	Public famcounter As Short
	Public delperson As Short
	Public spouseflag As Short
	Public selectindex As Short
	Public selecttext As String
	Public selectrow As Short
	Public selectcol As Short
	Public selecti As Short
	Public ascdisplay As Short
	Public descdisplay As Short
	Public traddisplay As Short
	Public c As String
	Public actform As Short
	Public actcontrol As String
	Public actposition As Short
	Public oldpath As String
	Public newpath As String
	Public scrn As Short
	Public initdir As String
	Public filedir As String
	Public picdir As String
	Public indistring() As String
	Public famstring() As String
	Public stringfile As Short
	Public idfam As Short
	Public printtask As String
	Public maxascgen As Short
	Public maxdescgen As Short
	Public title As String
	Public tradgrid(,,) As Short
	Public gmax As Short
	Public lines As Short
	Public maxcol As Short
	Public toppage As Single
	Public curror As Short
	Public cursize As Short
	Public curfont As String
	Public reqwidth As Single
	Public leftwidth As Single
	Public rightwidth As Single
	Public halfwidth As Single
	Public childname As String
	Public spousename As String
	Public printercheck As Short
	Public captiontext As String
	Public nameitem As String
	Public descendcounter As Short
	Public descendstart As Short
	''' <summary>
	''' These fixed tables are indexed 0 to 200, so each holds 201 entries. An index above 200
	''' raises an out-of-range error instead of growing the table.
	''' </summary>
	Public descendid(200) As Short
	Public descendtype(200) As String
	Public descendline(200) As String
	Public descendgen(200) As Short
	Public descendfam(200) As Short
	Public descendspnum(200) As String
	Public descendseeabove(200) As Short
	Public pagenumber As Short
	Public startcol As Short
	Public lastleftpage As Short
	''' <summary>
	''' Declares an external function from the GDI library that takes a 16-bit device context
	''' handle.
	''' </summary>
	Public Declare Function abortdoc Lib "GDI" (ByVal hdc As Short) As Short
	Public PrintPageSettings As New System.Drawing.Printing.PageSettings()
	''' <summary>
	''' FixedLengthString always holds exactly 20 characters, padding shorter text with spaces and
	''' cutting longer text; part2 and part3 do the same at 13 and 5.
	''' </summary>
	Public part1 As New VB6.FixedLengthString(20)
	Public part2 As New VB6.FixedLengthString(13)
	Public part3 As New VB6.FixedLengthString(5)
	''' <summary>
	''' Bounds given here are upper indices, so options has 101 slots (0 to 100) and matfirstp has
	''' 1025.
	''' </summary>
	Public options(100) As Object
	Public famgroup(20) As Short
	Public matfirstp(1024) As Short
	Public matsecondp(1024) As Short
	Public matfirstpsp(256) As Short
	Public matsecondpsp(256) As Short
	Public scrollps(20) As Short
	Public wgcolwidth(8) As Single
	Public wgcolcentre(8) As Single
	Public wgcoledge(8) As Single
	Public wgrows(7) As Short
	Public adflag(256) As Short
	Public wfgtype As Integer = 1
	''' <summary>
	''' A two-dimensional table of 32 rows (0 to 31) by 3 columns.
	''' </summary>
	Public history(31, 2) As Short
	Public hpointer As Short = 0
	Public hflag As Boolean = False
	Public savedalready As Boolean = False


	Sub enlargech()
		' ub is a shared module variable, so this overwrites whatever another routine left in it;
		' the bound of ch decides the new size of every array below.
		ub = UBound(ch)
		' ReDim Preserve may change only the last dimension, so the first dimension of f must stay
		' 26 while the second grows. For example, with UBound(ch)=300, every array here ends with
		' upper bound 400 and keeps its entries 0 to 300.
		ReDim Preserve f(26, ub + 100)
		ReDim Preserve fmarrd(ub + 100)
		ReDim Preserve divyn(ub + 100)
		ReDim Preserve fdivd(ub + 100)
		ReDim Preserve fdivs(ub + 100)
		ReDim Preserve fzname(ub + 100)
		' ch is resized along with the others so all arrays sharing this index stay the same
		' length; skipping one would make a later write at the new indices fail on that array
		' alone.
		ReDim Preserve ch(ub + 100)
		ReDim Preserve fmplac(ub + 100)
		ReDim Preserve fmsour(ub + 100)
		ReDim Preserve fmnotes(ub + 100)
	End Sub

	Sub enlargefamc()
		' enlarges the masterfile where it is running out of space
		ub = UBound(famc)
		' Follows the same pattern as enlargech but is driven by famc and grows by 200. fams and
		' the two photo tables keep their first dimension (11 and 2) because Preserve can only
		' extend the last one.
		ReDim Preserve fams(11, ub + 200)
		ReDim Preserve famc(ub + 200)
		ReDim Preserve fama(ub + 200)
		ReDim Preserve zsp(ub + 200)
		ReDim Preserve forenm(ub + 200)
		ReDim Preserve surnm(ub + 200)
		ReDim Preserve birthd(ub + 200)
		ReDim Preserve zsex(ub + 200)
		ReDim Preserve occu(ub + 200)
		ReDim Preserve photoname(2, ub + 200)
		ReDim Preserve photocap(2, ub + 200)
		ReDim Preserve param(ub + 200)
		ReDim Preserve addr(ub + 200)
		ReDim Preserve phon(ub + 200)
		ReDim Preserve email(ub + 200)
		ReDim Preserve notes2(ub + 200)
		ReDim Preserve christd(ub + 200)
		ReDim Preserve deathd(ub + 200)
		ReDim Preserve notes1(ub + 200)
		ReDim Preserve alias1(ub + 200)
		ReDim Preserve hname(ub + 200)
		ReDim Preserve fbplac(ub + 200)
		ReDim Preserve fdplac(ub + 200)
		ReDim Preserve fbsour(ub + 200)
		ReDim Preserve fdsour(ub + 200)
		ReDim Preserve fburp(ub + 200)
	End Sub

	''' <summary>
	''' With On Error Resume Next in force, any failing statement, such as an index past an array's
	''' bound, is skipped and the routine carries on with the next control.
	''' </summary>
	Sub form4display(ByRef j As Short)
		'--------presents the family's details on Form3exp
		On Error Resume Next

		' The radio button decides which partner is shown: row 2 of f when Option1 is checked,
		' otherwise row 1.
		If Form3exp.Option1.Checked Then
			Form3exp.spouselbl.Text = CStr(f(2, j)) & "    " & foresur(f(2, j))
		Else
			Form3exp.spouselbl.Text = CStr(f(1, j)) & "    " & foresur(f(1, j))
		End If

		' Val reads the leading number of the label text, so a partner number of 0 yields 0, and
		' the label is replaced by a prompt with the spouse button disabled; any nonzero number
		' keeps the text and enables the button.
		If Val(Form3exp.spouselbl.Text) = 0 Then
			Form3exp.spouselbl.Text = "0 assumed person; double click to amend"
			Form3exp.cmdspouse.Enabled = False
		Else
			Form3exp.cmdspouse.Enabled = True
		End If

		Form3exp.famlbl.Text = CStr(j)
		' Row 0 of f is used directly as the index into the Optmar option array, so its value must
		' lie within that array's indices or the line is skipped by the error handler.
		Form3exp.Optmar(f(0, j)).Checked = True
		Form3exp.mardatetxt.Text = fmarrd(j)
		Form3exp.marplacetxt.Text = fmplac(j)
		Form3exp.marsourcetxt.Text = fmsour(j)
		Form3exp.marnotetxt.Text = Trim(fmnotes(j))
		Form3exp.divdatetxt.Text = Trim(fdivd(j))
		Form3exp.divsourcetxt.Text = Trim(fdivs(j))
		' Only the value 1 selects Optdiv(1); 0, or any other value, selects Optdiv(0).
		If divyn(j) = 1 Then
			Form3exp.Optdiv(1).Checked = True
		Else
			Form3exp.Optdiv(0).Checked = True
		End If

		' The list is cleared first so repeated calls for different families do not accumulate
		' entries.
		Form3exp.childlist.Items.Clear()

		' Children occupy rows 3 to ch(j)+2 of f; for ch(j)=2 the loop reads f(3,j) and f(4,j). A
		' zero or negative count skips the loop and leaves the list empty.
		If ch(j) > 0 Then
			For i As Short = 1 To ch(j)
				Dim text2 As String = CStr(f(i + 2, j)) & "    " & RTrim(forenm(f(i + 2, j))) & " " & RTrim(surnm(f(i + 2, j)))
				' A child whose fama entry points back to this same family gets the suffix [a];
				' for example, child 57 with fama(57)=j shows as "57    forename surname [a]".
				If fama(f(i + 2, j)) = j Then
					text2 = text2 & " [a]"
				End If
				Form3exp.childlist.Items.Add(text2)
			Next
		End If

		' Runs after the list is rebuilt, so it sees the current child entries.
		form4childbuttons() 'may not do much if no children

		If tutor = 1 Then
			' Form16 is placed against the right edge of Form3exp and sized to reach the right
			' edge of Form1; the pixel values are converted to twips for the arithmetic and back
			' to pixels for assignment.
			Form16.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Form3exp.Left) + VB6.PixelsToTwipsX(Form3exp.Width))
			Form16.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Form1.Width) - VB6.PixelsToTwipsX(Form16.Left))
			Form16.Show()
		End If
	End Sub
End Module
