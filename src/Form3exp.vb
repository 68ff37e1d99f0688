Option Strict Off
Option Explicit On
''' <summary>
''' Full details of the individual Val(Label2.Text), filled by form3fill. The right-hand panel
''' shows one partner family (form4display): the one chosen in List1, with its children.
''' </summary>
Friend Class Form3exp
	Inherits System.Windows.Forms.Form
	
	' The callers Dispose this form before each form3fill, so a fresh instance takes the name
	' field option and the repeat buttons from the options itself, as setoptions does.
	Private Sub Form3exp_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		On Error Resume Next
		Select Case Val(options(41))
			Case 0
				Label11(1).Visible = False
				Text14.Visible = False
			Case 2
				Label11(1).Text = "Hebrew Name"
				Text14.Font = VB6.FontChangeName(Text14.Font, "Alefbet")
				Text14.Font = VB6.FontChangeSize(Text14.Font, 12)
			Case 3
				Text14.Font = VB6.FontChangeName(Text14.Font, options(91))
		End Select
		If Trim(options(51)) <> "" Then surrepeat = Trim(options(51)) : cmdsurrep.Enabled = True
		If Trim(options(52)) <> "" Then addrepeat = Trim(options(52)) : cmdaddrep.Enabled = True
		If Trim(options(53)) <> "" Then phorepeat = Trim(options(53)) : cmdphorep.Enabled = True
		If Trim(options(54)) <> "" Then plarepeat = Trim(options(54)) : cmdplarep.Enabled = True
		If Trim(options(55)) <> "" Then dplrepeat = Trim(options(55)) : cmddplrep.Enabled = True
		If Trim(options(56)) <> "" Then bplrepeat = Trim(options(56)) : cmdbplrep.Enabled = True
	End Sub
	
	''' <summary>
	''' OK writes the fields back into the person, rebuilds the person's rows in List2 and List3,
	''' stores the family panel by Form4's own marriageupdate and marks the data changed.
	''' </summary>
	Public Sub cmdok_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdok.Click
		Dim i, k As Short
		Dim mname As String
		On Error Resume Next
		i = Val(Label2.Text)
		Form3mod.storefields(Me, i)
		' The id-order row is made as idlist2 makes it, tags included.
		For k = 0 To Form1.List2.Items.Count - 1
			If Val(Form1.List2.Items.Item(k).ToString) = i Then
				mname = CStr(i) & " " & foresur(i)
				If (param(i) And 3) = 2 Then mname = mname & " **** "
				If (param(i) And 3) = 3 Then mname = mname & " ****> "
				If (param(i) And 3) = 1 Then mname = mname & " > "
				Form1.List2.Items.Item(k) = mname
				Exit For
			End If
		Next k
		reviselist3(i)
		If List1.Items.Count > 0 Then
			' marriageupdate reads a Form4's panel, so a Form4 of its own carries this panel's values.
			Dim fam4 As New Form4
			fam4.famlbl.Text = famlbl.Text
			fam4.optmar(0).Checked = Optmar(0).Checked
			fam4.optmar(1).Checked = Optmar(1).Checked
			fam4.mardatetxt.Text = mardatetxt.Text
			fam4.marplacetxt.Text = marplacetxt.Text
			fam4.marsourcetxt.Text = marsourcetxt.Text
			fam4.marnotetxt.Text = marnotetxt.Text
			fam4.Optdiv(0).Checked = Optdiv(0).Checked
			fam4.Optdiv(1).Checked = Optdiv(1).Checked
			fam4.divdatetxt.Text = divdatetxt.Text
			fam4.divsourcetxt.Text = divsourcetxt.Text
			fam4.marriageupdate(Val(famlbl.Text))
			fam4.Dispose()
		End If
		Form3mod.newrepeats(Text2.Text, Text11.Text, Text13.Text, Text12.Text, Text6.Text, Text4.Text)
		savepafflag = 1
		Me.Close()
	End Sub
	
	Private Sub cmdcancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdcancel.Click
		Me.Close()
	End Sub
	
	' The number box steps to another person. form3fill sets it to the person it shows, which
	' then matches Label2 and loads nothing again.
	Private Sub NumericUpDown1_ValueChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NumericUpDown1.ValueChanged
		On Error Resume Next
		If Not Me.Visible Then Exit Sub
		If NumericUpDown1.Value < 1 Then NumericUpDown1.Value = 1
		If NumericUpDown1.Value > ilast Then NumericUpDown1.Value = ilast
		If NumericUpDown1.Value = Val(Label2.Text) Then Exit Sub
		form3fill(NumericUpDown1.Value)
	End Sub
	
	Private Sub cmdfather_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdfather.Click
		form3fill(Val(fatherlbl.Text))
	End Sub
	
	Private Sub cmdmother_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdmother.Click
		form3fill(Val(motherlbl.Text))
	End Sub
	
	Private Sub cmdadopfather_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdadopfather.Click
		form3fill(Val(adopfatherlbl.Text))
	End Sub
	
	Private Sub cmdadopmother_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdadopmother.Click
		form3fill(Val(adopmotherlbl.Text))
	End Sub
	
	Private Sub cmdspouse_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdspouse.Click
		form3fill(Val(spouselbl.Text))
	End Sub
	
	Private Sub cmdsib_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdsib.Click
		If siblist.Items.Count = 1 Then siblist.SelectedIndex = 0
		If siblist.SelectedIndex = -1 Then Exit Sub
		form3fill(Val(siblist.Text))
	End Sub
	
	' As form4childbuttons words it, a single child needs no selection.
	Private Sub cmdchild_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdchild.Click
		If childlist.Items.Count = 1 Then childlist.SelectedIndex = 0
		If childlist.SelectedIndex = -1 Then Exit Sub
		form3fill(Val(childlist.Text))
	End Sub
	
	' List1 items begin with the family number. Choosing one shows that family in the panel.
	Private Sub List1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List1.SelectedIndexChanged
		form3familybuttons()
		If List1.SelectedIndex >= 0 Then form4display(Val(List1.Text))
	End Sub
	
	Private Sub Command7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command7.Click
		If List1.SelectedIndex >= 0 Then form4display(Val(List1.Text))
	End Sub
	
	''' <summary>
	''' Add New Partner: newspouse makes a new family with a new partner of the other sex, named
	''' "?" until Show Partner fills in the details or Change Partner exchanges it for someone
	''' listed.
	''' </summary>
	Private Sub Command10_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command10.Click
		On Error Resume Next
		If introlimit() Then Exit Sub
		If Option1.Checked Then
			task = "femalespouse"
			newspouse("F", 1, 2)
		Else
			task = "malespouse"
			newspouse("M", 2, 1)
		End If
		task = ""
		Call list23update(idcreate)
		savepafflag = 1
	End Sub
	
	' Photos: the person menu's Show photos for the shown person, so a first photo can be added.
	Private Sub cmdphotos_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdphotos.Click
		idsel = Val(Label2.Text)
		Form1.mnustrippic_Click(Form1.mnustrippic, New System.EventArgs())
	End Sub
	
	' Change Partner, or a double click on the partner: the partner sits in slot 2 of the family
	' for a man and in slot 1 for a woman, as form4display shows it.
	Private Sub Command6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command6.Click
		If Option1.Checked Then amendlink(Val(famlbl.Text), 2) Else amendlink(Val(famlbl.Text), 1)
	End Sub
	
	Private Sub spouselbl_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles spouselbl.DoubleClick
		Command6_Click(Command6, New System.EventArgs())
	End Sub
	
	Private Sub fatherlbl_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles fatherlbl.DoubleClick
		amendlink(famc(Val(Label2.Text)), 1)
	End Sub
	
	Private Sub motherlbl_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles motherlbl.DoubleClick
		amendlink(famc(Val(Label2.Text)), 2)
	End Sub
	
	Private Sub adopfatherlbl_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles adopfatherlbl.DoubleClick
		amendlink(fama(Val(Label2.Text)), 1)
	End Sub
	
	Private Sub adopmotherlbl_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles adopmotherlbl.DoubleClick
		amendlink(fama(Val(Label2.Text)), 2)
	End Sub
	
	' Form9 picks the person who takes slot pos of family fam, from the men for slot 1 and the
	' women for slot 2.
	Private Sub amendlink(ByVal fam As Short, ByVal pos As Short)
		On Error Resume Next
		subj = Val(Label2.Text)
		marfam = fam
		idspouse = f(pos, marfam)
		If pos = 1 Then task = "amendmale" Else task = "amendfemale"
		Call form9fill()
		Form9.ShowDialog()
		task = ""
		amendlinked(pos)
	End Sub
	
	''' <summary>
	''' After Form9 (idcreate holds the chosen person, -1 on Cancel): amendperson puts the person
	''' in slot pos of family marfam in place of idspouse; the family is added to the newcomer's
	''' own list, which amendperson does not do.
	''' </summary>
	Private Sub amendlinked(ByVal pos As Short)
		If idcreate = -1 Then Exit Sub
		idsel = idcreate
		amendperson(pos)
		If idsel > 0 Then
			zsp(idsel) = zsp(idsel) + 1
			fams(zsp(idsel), idsel) = marfam
		End If
		savepafflag = 1
		form3fill(subj)
	End Sub
	
	Private Sub cmdaddparents_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdaddparents.Click
		addparents("Add Parents")
	End Sub
	
	Private Sub cmdaddadoptparents_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdaddadoptparents.Click
		addparents("Add Adoptive Parents")
	End Sub
	
	Private Sub addparents(ByVal caption As String)
		On Error Resume Next
		parentsform(caption)
		form4flow()
	End Sub
	
	''' <summary>
	''' Sets up Form4 as Make New Family Group does, for the parents of the person shown: task
	''' "addparents", a title beginning "Add Par" or "Add Ad", and the person as the only child,
	''' tagged " [a]" for adoptive parents. Form4's Add/Select buttons and OK do the rest.
	''' </summary>
	Private Sub parentsform(ByVal caption As String)
		Dim i As Short
		Dim mname As String
		i = Val(Label2.Text)
		Form1.mnupafgroupform_Click(Form1.mnupafgroupform, New System.EventArgs())
		task = "addparents"
		Form4.Text = caption & " for " & Trim(forenm(i)) & " " & Trim(surnm(i))
		mname = CStr(i) & "    " & Trim(forenm(i)) & " " & Trim(surnm(i))
		If Strings.Left(caption, 6) = "Add Ad" Then mname = mname & " [a]"
		Form4.childlist.Items.Add(mname)
	End Sub
	
	' Add Sibling needs the birth family, which form3fill offers by enabling Show Sibling.
	Private Sub cmdsib_EnabledChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdsib.EnabledChanged
		cmdaddsib.Enabled = cmdsib.Enabled
	End Sub
	
	Private Sub cmdaddsib_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdaddsib.Click
		On Error Resume Next
		siblingform()
		Form4.Show()
		form4flow()
	End Sub
	
	''' <summary>
	''' Form4 shows the person's birth family with its Add Child button as Add Sibling: task "add
	''' sibling" titles Form9's list, and task3 "Add sibling" is what Form4's OK looks for to refill
	''' this form (form4flow refills it, and clears task3, when Form4 hides).
	''' </summary>
	Private Sub siblingform()
		form4fill(famc(Val(Label2.Text)))
		Call form4buttons()
		Form4.cmdadd.Text = "Add Sibling"
		task = "add sibling"
		task3 = "Add sibling"
	End Sub
	
	' The birth family becomes the adoptive one, as Form4's OK does for adoptive parents who are
	' already the birth family.
	Private Sub cmdconvert_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdconvert.Click
		Dim i As Short
		i = Val(Label2.Text)
		fama(i) = famc(i)
		famc(i) = 0
		savepafflag = 1
		form3fill(i)
	End Sub
	
	' Family Form: the family shown, in Form4.
	Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
		On Error Resume Next
		form4fill(Val(famlbl.Text))
		Call form4buttons()
		Form4.Show()
		form4flow()
	End Sub
	
	' Form4 works modeless, as from the menus, and hides itself on OK or Cancel; this form then
	' shows the links made there. Its Add Child button gets its own name back.
	Private Sub form4flow()
		RemoveHandler Form4.VisibleChanged, AddressOf Form4_VisibleChanged
		AddHandler Form4.VisibleChanged, AddressOf Form4_VisibleChanged
	End Sub
	
	Private Sub Form4_VisibleChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		On Error Resume Next
		If Form4.Visible Then Exit Sub
		RemoveHandler Form4.VisibleChanged, AddressOf Form4_VisibleChanged
		task3 = ""
		Form4.cmdadd.Text = "Add Child"
		form3fill(Val(Label2.Text))
	End Sub
	
	' Add Child: Form9 picks or makes the child of the family shown.
	Private Sub cmdadd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdadd.Click
		On Error Resume Next
		task = "newchild"
		Call form9fill()
		Form9.ShowDialog()
		task = ""
		addchild()
	End Sub
	
	''' <summary>
	''' After Form9 (idcreate: the child, 0 for nobody, -1 on Cancel) the child joins the family
	''' shown as Form4 adds one to a saved family.
	''' </summary>
	Private Sub addchild()
		Dim fam As Short
		If idcreate <= 0 Then Exit Sub
		fam = Val(famlbl.Text)
		ch(fam) = ch(fam) + 1
		f(2 + ch(fam), fam) = idcreate
		famc(idcreate) = fam
		savepafflag = 1
		form4display(fam)
	End Sub
	
	Private Sub cmddelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmddelete.Click
		If childlist.SelectedIndex = -1 Then
			MsgBox("Select child to be detached from the list, and then click on 'Detach Child' Button", MsgBoxStyle.Exclamation, "Detach Child")
			Exit Sub
		End If
		If MsgBox("Are you sure that you want to detach this child from this family?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question, "Confirm Detach Child") = MsgBoxResult.No Then Exit Sub
		detachchild()
	End Sub
	
	''' <summary>
	''' Detaches the selected child from the family shown by Form4's rules: a birth link here gives
	''' way to the adoptive family if there is one, an adoption here is cleared, and the later
	''' children move up one slot.
	''' </summary>
	Friend Sub detachchild()
		Dim fam, k As Short
		fam = Val(famlbl.Text)
		idsel = Val(childlist.Text)
		If famc(idsel) = fam Then
			famc(idsel) = 0
			If fama(idsel) <> 0 Then famc(idsel) = fama(idsel)
		End If
		If fama(idsel) = fam Then fama(idsel) = 0
		If childlist.SelectedIndex + 1 = ch(fam) Then
			f(2 + ch(fam), fam) = 0
		Else
			For k = childlist.SelectedIndex + 1 To ch(fam)
				f(2 + k, fam) = f(2 + k + 1, fam)
			Next k
		End If
		ch(fam) = ch(fam) - 1
		savepafflag = 1
		form4display(fam)
	End Sub
	
	' First half of a reorder, as in Form4: the move happens on the next click in the list.
	Private Sub cmdreorder_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdreorder.Click
		If childlist.SelectedIndex = -1 Then
			MsgBox("Select 'out of order' child from the list, then click on 'Re-Order Children' Button, and THEN click on this child's correct place in the list  -  the other children will be moved down the list automatically", MsgBoxStyle.Exclamation, "Re-Order Children")
			Exit Sub
		End If
		idsel = Val(childlist.Text)
		currpos = childlist.SelectedIndex + 1
		task2 = "reorder"
	End Sub
	
	Private Sub childlist_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles childlist.SelectedIndexChanged
		Dim fam, pos As Short
		If task2 <> "reorder" Then Exit Sub
		task2 = ""
		fam = Val(famlbl.Text)
		newpos = childlist.SelectedIndex + 1
		If newpos = 0 Or newpos = currpos Then Exit Sub
		If currpos < newpos Then
			For pos = currpos To newpos - 1
				f(2 + pos, fam) = f(2 + pos + 1, fam)
			Next pos
		Else
			For pos = currpos To newpos + 1 Step -1
				f(2 + pos, fam) = f(2 + pos - 1, fam)
			Next pos
		End If
		f(2 + newpos, fam) = idsel
		savepafflag = 1
		form4display(fam)
	End Sub
	
	' Adoption status of the child through Form10, which sets fama; the list then shows the tag.
	Private Sub cmdadopt_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdadopt.Click
		If childlist.Items.Count = 1 Then childlist.SelectedIndex = 0
		If childlist.SelectedIndex = -1 Then
			MsgBox("To show/change adoption status, select a child from the list and then click on the 'Adoption' button", MsgBoxStyle.Information, "Child's Adoption Status")
			Exit Sub
		End If
		idsel = Val(childlist.Text)
		idfam = Val(famlbl.Text)
		Form10.ShowDialog()
		form4display(idfam)
	End Sub
	
	Private Sub cmdsurrep_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdsurrep.Click
		Text2.Text = surrepeat
	End Sub
	
	Private Sub cmdaddrep_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdaddrep.Click
		Text11.Text = addrepeat
	End Sub
	
	Private Sub cmdphorep_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdphorep.Click
		Text13.Text = phorepeat
	End Sub
	
	Private Sub cmdplarep_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdplarep.Click
		Text12.Text = plarepeat
	End Sub
	
	Private Sub cmddplrep_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmddplrep.Click
		Text6.Text = dplrepeat
	End Sub
	
	Private Sub cmdbplrep_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdbplrep.Click
		Text4.Text = bplrepeat
	End Sub
End Class
