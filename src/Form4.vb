' Edits one family group: choosing the two partners, attaching, detaching, reordering and marking
' children as adopted, and recording marriage and divorce details in shared module-level arrays. A
' family number in famlbl greater than flast means the family exists only on screen, so child
' operations edit only childlist until Command1 writes the family into fams, zsp, f, ch, famc and
' fama. For a stored family, most child operations write those arrays at once and redraw the form
' through form4fill and form4buttons. The strings task, task2 and task3 carry the current mode
' between this form, Form9 and other forms. Many edits set savepafflag to 1.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic.Compatibility.VB6
Friend Class Form4
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Lets the user flag a child as adopted into this family through Form10, which is shown
	''' modally once idsel (the child) and idfam (the family in famlbl) are set. Afterwards the list
	''' item's trailing "[a]" marker is added or removed to match whether fama(idsel) now equals
	''' idfam.
	''' </summary>
	Private Sub cmdadopt_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdadopt.Click
        On Error Resume Next

        ' With a single child no selection is required, and selecting index 0 also makes the
        ' SelectedIndex used further down valid.
        If childlist.Items.Count = 1 Then
            'if only one child in family, just make the child 'selected' so we can open the adoption form
            childlist.SelectedIndex = 0
            ' Val reads only the leading digits of the item, so "57    Ann Smith" gives 57.
            idsel = Val(childlist.Items.Item(0).ToString)
            idfam = Val(famlbl.Text)
            Form10.ShowDialog()
        Else
            If childlist.SelectedIndex = -1 Then
                MsgBox("To show/change adoption status, select a child from the list and then click on the 'Adoption' button", MsgBoxStyle.Information, "Child's Adoption Status")
                Exit Sub
            End If
            idsel = Val(childlist.Text)
            idfam = Val(famlbl.Text)
            Form10.ShowDialog()
        End If

		' Form10 is modal, so fama already holds the user's choice here. Example: child 57 listed
		' as "57    Ann Smith" in family 12; if fama(57) = 12 the item becomes "57    Ann Smith
		' [a]", and if it no longer equals 12 the last three characters are cut off.
		If fama((idsel)) = idfam Then
            If Strings.Right(childlist.Items.Item(childlist.SelectedIndex).ToString, 3) <> "[a]" Then
			    childlist.Items.Item(childlist.SelectedIndex) = childlist.Items.Item(childlist.SelectedIndex) & " [a]"
			End If
        ElseIf Strings.Right(Trim(childlist.Items.Item(childlist.SelectedIndex).ToString), 3) = "[a]" Then
            Dim minus3 As String = childlist.Items.Item(childlist.SelectedIndex)
            childlist.Items.Item(childlist.SelectedIndex) = Strings.Left(minus3, Len(minus3) - 3)
        End If
		' Only a stored family (number at most flast) is redrawn from the arrays; an unsaved
		' family keeps its edited list.
		If Val(famlbl.Text) <= flast Then
			form4fill((idfam))
			Call form4buttons()
			Me.Show()
		End If
	End Sub
	
	''' <summary>
	''' OK button. First it checks the marriage and divorce inputs for contradictions. For a family
	''' not yet stored it then validates the partners, looks for a family the two partners already
	''' share, and either reuses that family or creates a new one. Finally marriageupdate writes the
	''' marriage and divorce fields for the family number in famlbl.
	''' </summary>
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        On Error Resume Next

        Dim fam, p As Short
        Dim test2s As String
        Dim linkmsg As String

        Dim errcode As Short

        'double check if not married that they have not entered any marriage details in error, and vice versa
        If optmar(0).Checked Then
            If Len(Trim(mardatetxt.Text)) + Len(Trim(marplacetxt.Text)) + Len(Trim(marsourcetxt.Text)) > 0 Then
                errcode = MsgBox("You have indicated that the partners were not married, but you have entered marriage date, place, or source information.   This will be lost if you continue;  you can click Cancel to correct this, or OK to lose this information and continue", MsgBoxStyle.Question + MsgBoxStyle.OkCancel, "Marriage Data Incompatibility")
                If errcode = MsgBoxResult.Cancel Then Exit Sub
            End If
        End If

        If Optdiv(0).Checked Then
            If Len(Trim(divdatetxt.Text)) + Len(Trim(divsourcetxt.Text)) > 0 Then
                errcode = MsgBox("You have indicated that the marriage did not end in divorce, but you have entered divorce date or source information.   This will be lost if you continue;  you can click Cancel to correct this, or OK to lose this information and continue", MsgBoxStyle.Question + MsgBoxStyle.OkCancel, "Divorce Data Incompatibility")
                If errcode = MsgBoxResult.Cancel Then Exit Sub
            End If
        End If

        If Val(famlbl.Text) > flast Then
            'adding a new family - check if there is any data on the parents, and if so enter it

            If Strings.Left(Label9.Text, 5) = "Click" Or Strings.Left(spouselbl.Text, 5) = "Click" Then
                MsgBox("You must Select Both Partners to form a Family Group - by Clicking on the 'Add/Select' buttons", MsgBoxStyle.Information, "Form Not Yet Complete!")
                Exit Sub
            End If
            ' Val reads only the leading number, so "0  father/husband assumed to exist" counts as
            ' 0; with both partners 0 and no children nothing identifies the family.
            If Val(Label9.Text) = 0 And Val(spouselbl.Text) = 0 And childlist.Items.Count = 0 Then
                MsgBox("This family contains no known members and cannot be saved - either add a named parent or child, or click on Cancel", MsgBoxStyle.Information, "Form Not Yet Complete!")
                Exit Sub
            End If

            If Val(Label9.Text) > 0 And Val(spouselbl.Text) > 0 Then 'if both parents 'named'
                ' fams(1..zsp(person), person) lists the family numbers of a person, and the
                ' nested loops compare every pair between the two partners. Example: partner 5 in
                ' families 3 and 9, partner 8 in family 9: the match is found at fam = 2, j = 1,
                ' giving shared family 9.
                If zsp((Val(Label9.Text))) > 0 And zsp((Val(spouselbl.Text))) > 0 Then
                    For fam = 1 To zsp((Val(Label9.Text)))
                        For j = 1 To zsp((Val(spouselbl.Text)))
                            If fams(fam, (Val(Label9.Text))) = fams(j, (Val(spouselbl.Text))) Then
                                test2s = "no"
                                ' test2s becomes "yes" if at least one listed child does not yet
                                ' have the shared family as its famc.
                                If childlist.Items.Count > 0 Then
                                    For p = 0 To childlist.Items.Count - 1
                                        ' Selecting each item lets childlist.Text read it; this
                                        ' raises childlist_SelectedIndexChanged, which only resets
                                        ' task2 and sets savepafflag unless task2 is "reorder".
                                        childlist.SelectedIndex = p
                                        If famc(Val(childlist.Text)) <> fams(fam, (Val(Label9.Text))) Then
                                            test2s = "yes"
                                            Exit For
                                        End If
                                    Next p
                                End If
                                ' With a title beginning "Add Ad", only the first listed child is
                                ' handled, and it joins the shared family as adopted instead of a
                                ' second family being created. If its famc already points at that
                                ' family, the link moves from famc to fama; otherwise fama is set
                                ' and the child is appended in slot 2 + ch of that family.
                                If Strings.Left(Me.Text, 6) = "Add Ad" Then
                                    If famc(Val(childlist.Items.Item(0).ToString)) = fams(fam, (Val(Label9.Text))) Then
                                        fama((Val(childlist.Items.Item(0).ToString))) = famc(Val(childlist.Items.Item(0).ToString))
                                        famc(Val(childlist.Items.Item(0).ToString)) = 0
                                    Else
                                        fama((Val(childlist.Items.Item(0).ToString))) = fams(fam, (Val(Label9.Text)))
                                        ch(fams(fam, (Val(Label9.Text)))) = ch(fams(fam, (Val(Label9.Text)))) + 1
                                        f(2 + ch(fams(fam, (Val(Label9.Text)))), fams(fam, (Val(Label9.Text)))) = Val(childlist.Items.Item(0).ToString)
                                    End If
                                    NumericUpDown1.Enabled = True
                                    ' As on every path that closes the form, task is cleared and
                                    ' the spinner re-enabled before hiding.
                                    task = ""
                                    Me.Hide()
                                    Exit Sub
                                    'now check if currently adding parents - if so no problem as no children yet added
                                ElseIf Strings.Left(Me.Text, 7) = "Add Par" Then
                                    errcode = 7
                                Else
                                    linkmsg = Trim(forenm((Val(Label9.Text)))) & " " & Trim(surnm((Val(Label9.Text)))) & " and " & Trim(forenm((Val(spouselbl.Text)))) & " " & Trim(surnm((Val(spouselbl.Text)))) & " are already linked in a marriage/parnership.  Do you want to link them in a second marriage/partnership?" & vbLf & vbCr & vbLf & vbCr
                                    linkmsg = linkmsg & "Yes    -   they really did marry each other twice!" & vbLf & vbCr & vbLf & vbCr
                                    If test2s = "yes" Then
                                        linkmsg = linkmsg & "No     -   add child(ren) listed to their existing marriage!" & vbLf & vbCr & vbLf & vbCr
                                    Else
                                        linkmsg = linkmsg & "No     -   just retain existing relationship" & vbLf & vbCr & vbLf & vbCr
                                    End If
                                    linkmsg = linkmsg & "Cancel -   I've made a mistake (correct, and then click OK again)"
                                    ' AbortRetryIgnore (2) plus OkCancel (1) gives style value 3,
                                    ' which is YesNoCancel, and DefaultButton2 makes No the
                                    ' default. Yes (6) falls through and creates a second family,
                                    ' No returns 7, and Cancel exits with the form still open.
                                    errcode = MsgBox(linkmsg, MsgBoxStyle.Question + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2, "Individuals already linked")
                                    If errcode = MsgBoxResult.Cancel Then Exit Sub
                                End If

                                ' On No, or in "Add Par" mode, every listed child whose famc is
                                ' not the shared family has famc set to it and is appended at slot
                                ' 2 + ch. Nothing new is created, and the form hides.
                                If errcode = 7 Then
                                    If test2s = "yes" Then
                                        For p = 0 To childlist.Items.Count - 1
                                            childlist.SelectedIndex = p
                                            If famc(Val(childlist.Text)) <> fams(fam, (Val(Label9.Text))) Then
                                                famc(Val(childlist.Text)) = fams(fam, (Val(Label9.Text)))
                                                ch(fams(fam, (Val(Label9.Text)))) = ch(fams(fam, (Val(Label9.Text)))) + 1
                                                f(2 + ch(fams(fam, (Val(Label9.Text)))), fams(fam, (Val(Label9.Text)))) = Val(childlist.Text)
                                            End If
                                        Next p
                                    End If
                                    NumericUpDown1.Enabled = True
                                    task = ""
                                    Me.Hide()
                                    Exit Sub
                                End If
                                'end of check on previous relationship between these people
                            End If
                        Next j
                    Next fam
                End If
            End If

            'add family details onto database
            idsel = Val(Label9.Text)
            ' Reached when no shared family exists or Yes was chosen. Each partner gets the new
            ' family number appended to its fams list, and f(1, fam) and f(2, fam) receive the
            ' partner numbers from Label9 and spouselbl.
            subj = Val(spouselbl.Text)
            fam = Val(famlbl.Text)
            zsp((subj)) = zsp((subj)) + 1
            fams(zsp((subj)), (subj)) = fam
            zsp((idsel)) = zsp((idsel)) + 1
            fams(zsp((idsel)), (idsel)) = fam
            ' enlargech runs when flast + 1 reaches UBound(ch). This happens before flast is
            ' advanced and before anything is stored under the new family index.
            If flast + 1 >= UBound(ch) Then Call enlargech()
            flast = flast + 1
            f(2, fam) = subj
            f(1, fam) = idsel
            savepafflag = 1

            ' Children are stored in list order, so child k (1-based) lands in f(2 + k, fam). An
            ' item ending in "[a]" is linked through fama instead of famc.
            If childlist.Items.Count > 0 Then
                'assumes both parents entered (as they must be one child for the list to be visible)
                subj = fam

                'ch (subj) number of children of this family
                For j = 0 To childlist.Items.Count - 1
                    childlist.SelectedIndex = j

                    idsel = Val(childlist.Text)
                    ch((subj)) = ch((subj)) + 1
                    If Strings.Right(Trim(childlist.Text), 3) = "[a]" Then
                        fama((idsel)) = subj
                    Else
                        famc((idsel)) = subj
                    End If
                    f(2 + ch((subj)), (subj)) = idsel
                Next j

            End If
            ' famcreate records the number of the family just created.
            famcreate = fam
        End If
        ' marriageupdate takes fam ByRef and overwrites it with the number parsed from famlbl, so
        ' new and existing families both arrive here with the right index.
        Call marriageupdate(fam)
        If Not Form1.List1.Visible Then
            Call list4update()
        End If
        If ms < 90 Then
            NumericUpDown1.Enabled = True
            Me.Hide()
        End If
        ' After "Add sibling", the caption is restored and Form3exp is redrawn for the number in
        ' its Label2.
        If task3 = "Add sibling" Then
            cmdadd.Text = "Add Child"
            Call form3fill(Val(Form3exp.Label2.Text))
        End If
        task = ""
        If Form1.Visible Then Form1.BringToFront()
        If Form3exp.Visible Then Form3exp.BringToFront()

    End Sub
	
	''' <summary>
	''' Adds a child through Form9, which is shown modally after task is set to a mode string; the
	''' mode is mapped back afterwards so this form's own mode is kept. Form9 leaves the chosen
	''' individual in idcreate, where -1 means cancelled.
	''' </summary>
	Private Sub cmdadd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdadd.Click
        On Error Resume Next

        Dim test2s As String
        Dim errcode As Short

        ' Any task other than "addparents", "newfamily" or "add sibling" becomes "newchild", and
        ' an empty task does too.
        If task = "" Then task = "newchild"
        If task = "addparents" Then
            task = "child from add parents"
        ElseIf task = "newfamily" Then
            task = "child from newfamily"
        ElseIf task <> "add sibling" Then
            task = "newchild"
        End If

        Call form9fill()
        Form9.ShowDialog()
        If task = "child from add parents" Then task = "addparents"
        If task = "child from newfamily" Then task = "newfamily"

        If idcreate = -1 Then Exit Sub
        cmdadopt.Enabled = True
        cmddelete.Enabled = True 'now must have at least one child to be able to give 'delete' option
        ' Only a positive idcreate is attached. A child already in the list is refused, and
        ' idcreate is reset to -1.
        If idcreate > 0 Then
            If childlist.Items.Count > 0 Then
                For n = 0 To childlist.Items.Count - 1
                    If idcreate = Val(childlist.Items.Item(n).ToString) Then
                        errcode = MsgBox("You cannot attach the same child twice!", MsgBoxStyle.OkOnly, "Duplicate Selection")
                        idcreate = -1
                        Exit Sub
                    End If
                Next
            End If
            ' For an unsaved family only the list item "id    forename surname" is added, and
            ' Command1 later reads its leading id with Val. For a stored family the child is
            ' appended at slot 2 + ch, famc is set, and the form is redrawn from the arrays.
            If Val(famlbl.Text) > flast Then
                test2s = idcreate & "    " & Trim(forenm((idcreate))) & " " & Trim(surnm((idcreate)))
                childlist.Items.Add(test2s)
            Else
                ch(Val(famlbl.Text)) = ch(Val(famlbl.Text)) + 1
                f(2 + ch(Val(famlbl.Text)), Val(famlbl.Text)) = idcreate
                famc((idcreate)) = Val(famlbl.Text)
                form4fill(Val(famlbl.Text))
                Call form4buttons()
                Me.Show()
            End If
        End If

    End Sub
	
	''' <summary>
	''' Detaches the selected child. The child number is the text before the first space of the
	''' trimmed item, or the whole text when it has no space.
	''' </summary>
	Private Sub cmddelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmddelete.Click 'delete this member of the family
        On Error Resume Next

        Dim kount As Short
        Dim errcode As Short

        If childlist.Items.Count = 0 Then
            MsgBox("There are no children to detach!!", MsgBoxStyle.Exclamation, "Detach Child")
            Command1.Focus()
            Exit Sub
        End If
        If childlist.SelectedIndex = -1 Then
            MsgBox("Select child to be detached from the list, and then click on 'Delete Child' Button", MsgBoxStyle.Exclamation, "Detach Child")
            childlist.Focus()
            Exit Sub
        End If
        If InStr(Trim(childlist.Text), " ") > 0 Then idsel = Val(Strings.Left(Trim(childlist.Text), InStr(Trim(childlist.Text), " ")))
        If InStr(Trim(childlist.Text), " ") = 0 Then idsel = Val(childlist.Text)
        errcode = MsgBox("Are you sure that you want to detach this child from this family?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question, "Confirm Detach Child")
        If errcode = MsgBoxResult.No Then Exit Sub

        ' An unsaved family has nothing in the arrays, so removing the list item is enough.
        If Val(famlbl.Text) > flast Then
            'if family not yet created, just remove child name
            childlist.Items.RemoveAt(childlist.SelectedIndex)
            Call form4buttons()
            Exit Sub
        End If
        subj = famlbl.Text
        ' If this family is the child's famc, famc is cleared and then takes the value of fama
        ' when fama is non-zero. If this family is the child's fama, fama is cleared.
        If famc((idsel)) = subj Then
            'detach child from this family
            famc((idsel)) = 0
            If fama((idsel)) <> 0 Then
                famc((idsel)) = fama((idsel))
            End If
        End If
        If fama((idsel)) = subj Then fama((idsel)) = 0 'detach as adopted
        ' The code treats list item n (0-based) as slot f(3 + n, subj). Removing the last child
        ' zeroes its slot; otherwise the later slots shift up by one. Example: ch = 4 and index 1
        ' deleted gives f(4) = f(5), f(5) = f(6), f(6) = f(7), then ch = 3.
        If childlist.SelectedIndex + 1 = ch((subj)) Then 'if last child
            ch((subj)) = ch((subj)) - 1
            f(2 + childlist.SelectedIndex + 1, (subj)) = 0
        Else
            For kount = childlist.SelectedIndex + 1 To ch((subj))
                f(2 + kount, (subj)) = f(2 + kount + 1, (subj))
            Next kount
            ch((subj)) = ch((subj)) - 1
        End If
        'now adjust list of children shown
        childlist.Items.RemoveAt(childlist.SelectedIndex)

        savepafflag = 1
        task = ""
        Call form4buttons()
	End Sub
	
	''' <summary>
	''' Cancel button: the arrays are left untouched, task is cleared, the form hides, and Form1
	''' comes forward maximised.
	''' </summary>
	Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command4.Click
        On Error Resume Next
        task = ""
        NumericUpDown1.Enabled = True
        Me.Hide()
        Form1.WindowState = FormWindowState.Maximized
        Form1.BringToFront()
        If Form3exp.Visible Then Form3exp.WindowState = FormWindowState.Normal 'to normal size will not block other windows
	End Sub
	
	''' <summary>
	''' Starts a reorder in two steps. This handler records the child in idsel, the family in subj
	''' and its 1-based position in currpos, then sets task2 = "reorder". The next click on the list
	''' completes the move in childlist_SelectedIndexChanged.
	''' </summary>
	Private Sub cmdreorder_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdreorder.Click
        On Error Resume Next
        If childlist.Items.Count = 1 Then
            MsgBox("You cannot re-order children in a single child family!", MsgBoxStyle.Exclamation, "Re-Order Children")
            Command1.Focus()
            Exit Sub
        End If
        If childlist.Items.Count = 0 Then
            MsgBox("There are no children to re-order!!", MsgBoxStyle.Exclamation, "Re-Order Children")
            Command1.Focus()
            Exit Sub
        End If
        If childlist.SelectedIndex = -1 Then
            MsgBox("Select 'out of order' child from the list, then click on 'Re-Order Children' Button, and THEN click on this child's correct place in the list  -  the other children will be moved down the list automatically", MsgBoxStyle.Exclamation, "Re-Order Children")
            childlist.Focus()
            Exit Sub
        End If
        If InStr(Trim(childlist.Text), " ") > 0 Then idsel = Val(Strings.Left(Trim(childlist.Text), InStr(Trim(childlist.Text), " ")))
        If InStr(Trim(childlist.Text), " ") = 0 Then idsel = Val(childlist.Text)
        subj = famlbl.Text
        currpos = childlist.SelectedIndex + 1
        task2 = "reorder"
    End Sub
	
	''' <summary>
	''' Picks the male partner through Form9, mapping task to a "malespouse from ..." value for the
	''' dialog and back afterwards. Label9 receives text starting with the person's number, 0 for an
	''' assumed unnamed man, which Command1 reads back with Val.
	''' </summary>
	Private Sub Command6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command6.Click
        If task = "addparents" Then
            task = "malespouse from add parents"
        ElseIf task = "newfamily" Then
            task = "malespouse from newfamily"
        End If

        ' "femalespouse..." also contains "male", so those values pass this test unchanged.
        If InStr(task, "male") = 0 Then 'in case from Continue with setting up Add Parents
            task = "malespouse from newfamily"
        End If
        Call form9fill()
        Form9.ShowDialog()
        If task = "malespouse from add parents" Then task = "addparents"
        If task = "malespouse from newfamily" Then task = "newfamily"
        If idcreate = -1 Then ' just cancel this was clicked
            'if cancel, then exit to call form, unless had selected one off list
        ElseIf idcreate = 0 Then
            Label9.Text = "0" & "  father/husband assumed to exist"
        ElseIf Trim(forenm((idcreate))) & Trim(surnm((idcreate))) = "?" Then
            Label9.Text = idcreate & " man's name is not known"
        Else
            Label9.Text = idcreate & " " & Trim(forenm((idcreate))) & " " & Trim(surnm((idcreate)))
        End If
    End Sub
	
	
	''' <summary>
	''' Picks the female partner through Form9 in the same way as Command6_Click, writing the result
	''' to spouselbl.
	''' </summary>
	Private Sub cmdspouse_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdspouse.Click
        On Error Resume Next
        If task = "addparents" Then
            task = "femalespouse from add parents"
        ElseIf task = "newfamily" Then
            task = "femalespouse from newfamily"
        End If
        If InStr(task, "fema") = 0 Then 'in case from Continue with setting up Add Parents
            task = "femalespouse from newfamily"
        End If
        Call form9fill()
        Form9.ShowDialog()
        If task = "femalespouse from add parents" Then task = "addparents"
        If task = "femalespouse from newfamily" Then task = "newfamily"
        If idcreate = -1 Then ' just cancel this was clicked
            'if cancel, then exit to call form, unless had selected one off list
            Exit Sub
        ElseIf idcreate = 0 Then
            spouselbl.Text = "0" & "  mother/wife assumed to exist"
        ElseIf Trim(forenm((idcreate))) & Trim(surnm((idcreate))) = "?" Then
            spouselbl.Text = idcreate & " woman's name is not known"
        Else
            spouselbl.Text = idcreate & " " & Trim(forenm((idcreate))) & " " & Trim(surnm((idcreate)))
        End If
    End Sub
	
	''' <summary>
	''' A task ending in "2" is advanced to its "3" form, and the handler stops with the buttons
	''' left as they were. Otherwise the buttons are reset, add, adopt and delete are disabled in
	''' "addparents" mode, and greyout is applied.
	''' </summary>
	Private Sub Form4_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        On Error Resume Next

        If task = "malespouse" Then task = "malespouse3"
        If task = "femalespouse" Then task = "femalespouse3"
        If task = "malespouse3" Then task = "malespouse"
        If task = "femalespouse3" Then task = "femalespouse"

        If task = "newchild2" Then Exit Sub
        If task = "malespouse2" Then
            task = "malespouse3"
            Exit Sub
        End If
        If task = "femalespouse2" Then
            task = "femalespouse3"
            Exit Sub
        End If

        mardatetxt.Focus()
        cmdadd.Enabled = True
        If task = "addparents" Then
            cmdadd.Enabled = False
            cmdadopt.Enabled = False
            cmddelete.Enabled = False
        End If

        Call greyout()
    End Sub

    Private Sub Form4_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Form1.Visible Then Form1.BringToFront()
        If Form3exp.Visible Then Form3exp.BringToFront()
    End Sub

	''' <summary>
	''' Keyboard shortcuts. KeyData \ &amp;H10000 isolates the modifier bits (Shift 1, Control 2,
	''' Alt 4), so Shift = 2 means Control alone; for example, Ctrl+A gives &amp;H20041 \
	''' &amp;H10000 = 2. Ctrl+F/H picks the man, Ctrl+M/W the woman, Ctrl+L/S focuses the list,
	''' Ctrl+A and Ctrl+C add a child, Ctrl+D detaches and Ctrl+R reorders.
	''' </summary>
	Private Sub Form4_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		If (KeyCode = System.Windows.Forms.Keys.F Or KeyCode = System.Windows.Forms.Keys.H) And Shift = 2 Then Call Command6_Click(Command6, New System.EventArgs())
		If (KeyCode = System.Windows.Forms.Keys.M Or KeyCode = System.Windows.Forms.Keys.W) And Shift = 2 Then Call cmdspouse_Click(cmdspouse, New System.EventArgs())
		If (KeyCode = System.Windows.Forms.Keys.L Or KeyCode = System.Windows.Forms.Keys.S) And Shift = 2 And childlist.Items.Count > 0 Then
			childlist.Focus()
            childlist.SelectedIndex = 0
		End If
        If KeyCode = System.Windows.Forms.Keys.A And Shift = 2 Then Call cmdadd_Click(cmdadd, New System.EventArgs())
		If KeyCode = System.Windows.Forms.Keys.D And Shift = 2 Then Call cmddelete_Click(cmddelete, New System.EventArgs())
		If KeyCode = System.Windows.Forms.Keys.R And Shift = 2 Then Call cmdreorder_Click(cmdreorder, New System.EventArgs())
		If KeyCode = System.Windows.Forms.Keys.C And Shift = 2 Then Call cmdadd_Click(cmdadd, New System.EventArgs())
		' Enter (key code 13) in a text box or option button becomes Tab, moving focus to the next
		' control.
		If (KeyCode = 13) And (TypeOf Me.ActiveControl Is System.Windows.Forms.TextBox Or TypeOf Me.ActiveControl Is System.Windows.Forms.RadioButton) Then System.Windows.Forms.SendKeys.Send("{tab}") 
	End Sub
	
	''' <summary>
	''' Completes a reorder started by cmdreorder_Click. newpos is the 1-based position just
	''' clicked, and clicking the same child cancels the move.
	''' </summary>
	Private Sub childlist_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles childlist.SelectedIndexChanged
        On Error Resume Next

        Dim pos As Short

        'reorder form data and make alterations to screen view

        If task2 = "reorder" Then
            newpos = childlist.SelectedIndex + 1
            If currpos = newpos Then
                task2 = ""
                Exit Sub
            End If
            If Val(famlbl.Text) > flast Then
                ' A new family exists only on screen, so the list item itself is moved.
                task2 = ""
                ' List indexes are 0-based while currpos and newpos are 1-based, hence the -1.
                Dim moved As Object = childlist.Items.Item(currpos - 1)
                childlist.Items.RemoveAt(currpos - 1)
                childlist.Items.Insert(newpos - 1, moved)
                Exit Sub
            End If
            ' Position p sits in slot f(2 + p, subj). Moving a child down shifts the children in
            ' between up one slot, moving it up shifts them down, and idsel then fills the target
            ' slot. Example: A, B, C, D in slots 3 to 6 with B moved from 2 to 4 gives f(4) = C,
            ' f(5) = D, f(6) = B, so the order becomes A, C, D, B.
            If currpos < newpos Then
                For pos = currpos To newpos - 1
                    f(2 + pos, subj) = f(2 + pos + 1, subj)
                Next pos
                f(newpos + 2, subj) = idsel
            Else
                For pos = currpos To newpos + 1 Step -1
                    f(2 + pos, subj) = f(2 + pos - 1, subj)
                Next pos
                f(newpos + 2, subj) = idsel
            End If

            ' The list is rebuilt from the arrays so the displayed order matches the new slots.
            childlist.Items.Clear()
            form4fill(subj)
            Call form4buttons()
            Me.Show()

        End If
        savepafflag = 1
        task2 = ""
    End Sub
	
	''' <summary>
	''' Ctrl+X runs the selection handler directly, which completes a pending reorder at the
	''' currently selected item.
	''' </summary>
	Private Sub childlist_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles childlist.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		If KeyCode = System.Windows.Forms.Keys.X And Shift = 2 Then Call childlist_SelectedIndexChanged(childlist, New System.EventArgs())
	End Sub
	
	''' <summary>
	''' If the form is narrower than 80% of the primary screen, it starts 20% of the screen width
	''' from the left, otherwise at the left edge. Vertically it starts 20% down, or 10% for a tall
	''' form. Example: a 1000-pixel form on a 1920-pixel screen gets Left = 384. When tutor is 1,
	''' Form16 is also shown.
	''' </summary>
	Private Sub Form4_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		If VB6.PixelsToTwipsX(Me.Width) < 0.8 * VB6.PixelsToTwipsX(Screen.PrimaryScreen.Bounds.Width) Then
			Me.Left = VB6.TwipsToPixelsX(0.2 * VB6.PixelsToTwipsX(Screen.PrimaryScreen.Bounds.Width))
		Else
			Me.Left = 0
		End If
		If VB6.PixelsToTwipsY(Me.Height) < 0.8 * VB6.PixelsToTwipsY(Screen.PrimaryScreen.Bounds.Height) Then
			Me.Top = VB6.TwipsToPixelsY(0.2 * VB6.PixelsToTwipsY(Screen.PrimaryScreen.Bounds.Height))
		Else
            Me.Top = VB6.TwipsToPixelsY(0.1 * VB6.PixelsToTwipsY(Screen.PrimaryScreen.Bounds.Height))
		End If
		If tutor = 1 Then
			Form16.Show()
		End If
	End Sub
	''' <summary>
	''' Help text for the Adoption button.
	''' </summary>
	Public Sub mnuhelpadopt_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuhelpadopt.Click
		Dim test3mod As String = ""

		Dim st As String
		st = "Teltaro allows you to note that an individual was actually adopted by a family, and was not actually a 'blood' descendant.  (You can also attach adopted persons to their 'birth' parents if you have the information.)   After adding a child to the family by whom they were adopted, you can get Teltaro to note this, by highlighting the child's name on this form, and then clicking on the 'Adoption' button.   Another form appears on which you can click on 'Yes' or 'No' to show whether the person was adopted by this family or not. "
		
		'show message
		MsgBox(st & vbLf & vbLf & vbCr & test3mod, MsgBoxStyle.OkOnly, "Identifying a Child as Adopted by This Family")
	End Sub
	''' <summary>
	''' Help text for detaching a child.
	''' </summary>
	Public Sub mnuhelpdetach_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuhelpdetach.Click
		Dim st As String

        st = "You may accidentally have attached a child to the wrong family.   If the child's name is just mis-spelled you should click on the child's name in the background list, then on 'Show Details' and overtype the child's name (or correct any other detail) in the Individual Form.    If, however, the wrong child has been connected to the family, then you need to detach him/her.   Just click on the name on this family form to highlight it, and then click on 'Detach Child'.  You will be asked to confirm that you wish to detach the child, and if you click on 'Yes' the child will be removed from the family.   Please note, the child remains as an individual in the file, and can later be attached to another family, if appropriate."
		'show message
		MsgBox(st & vbLf, MsgBoxStyle.OkOnly, "Detaching Children")
	End Sub
	
	''' <summary>
	''' Shows the form's general help as two message boxes in sequence.
	''' </summary>
	Public Sub mnuhelpfamily2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuhelpfamily2.Click
		'make up text
		Dim test2 As String
		Dim test3 As String
		Dim st As String
        st = "Use this form to link people into a family group.  A family group consists of a man and a woman (and their children, if any).   You must click on the 'Add/Select' buttons to choose the man and woman in the family group.   Clicking on these buttons displays another form from which the partners should be selected (Look in the Help menu on that form for more details). "

        test2 = "Use the 'Add Child' button to add children to the family group in the same way.     The other buttons allow you to detach a child which has been added in error, to change the Order of children in a family, or to mark a child as being adopted by this family - see other items in the Help menu for more details."

        test3 = "If the partners were married (or you wish to assume that they where), just click on the 'Yes' button next to 'Married?' and type in the date and place of marriage if you know them, and information about the source of your information.    Similalry, if the couple were subsequently divorced, you can click on that 'Yes' button and also enter information about the divorce.  When you have finished, click on 'OK'."

        'show messages
        MsgBox(st & vbLf & vbLf & vbCr & test2, MsgBoxStyle.OkOnly, "Completing the Family Form   -   1")
        MsgBox(test3, MsgBoxStyle.OkOnly, "Completing the Family Form   -   2")
    End Sub
	''' <summary>
	''' Help text for reordering children.
	''' </summary>
	Public Sub mnuhelpreorder_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuhelpreorder.Click
		Dim st As String
        st = "Chidren in a family should be listed from oldest to youngest.  Teltaro assumes that the order in which you add them is the correct order.   If you find out that the order is incorrect, then you can Re-Order children in a family group.    Imagine that you have added four children into a family, and then find that the one you added second was actually the youngest (so should be fourth).    Just click on the second name, then on the 'Reorder Children' button, and then on the fourth name - this moves the second child down to fourth place.   "
		'show message
		MsgBox(st & vbLf, MsgBoxStyle.OkOnly, "Changing the Order of Children")
	End Sub
	
	''' <summary>
	''' Help text for the special character menu items.
	''' </summary>
	Public Sub mnuhelpspecial_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuhelpspecial.Click
		Dim st As String
        st = "The Special Character facility allows you to use characters which are not necessarily available directly from the keyboard.  Put the cursor where you need to insert a special character, and then click on 'View Characters' in the Special Characters Menu.   Highlight the character you need (drag the cursor across it), and then click on the 'Insert Special Character' button."

        Dim test2 As String
        test2 = "Once you have used the special character facility, you can insert the same character again without displaying the list of characters.   Just put the cursor where you want to insert the character, and click on 'Repeat Last Selection' in the Special Characters Menu."
        'show message
        MsgBox(st & vbLf & vbLf & test2, MsgBoxStyle.OkOnly, "Using the Special Character Facility")
    End Sub
	''' <summary>
	''' Inserts c at the caret of the focused text box after Form2 is shown modally. actform,
	''' actcontrol and actposition are set before the dialog opens. Example: text "abc", caret 1 and
	''' c = "x" give "axbc" with the caret at 2. Any runtime error jumps to badmove, and the handler
	''' ends without a message.
	''' </summary>
	Public Sub mnuspeccharins_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuspeccharins.Click
        On Error GoTo badmove
		actform = 4 'set form for return
		' Only a TextBox can take the insertion; for any other control the user is asked to place
		' the cursor first.
		If TypeOf Me.ActiveControl Is System.Windows.Forms.TextBox Then
			actcontrol = Me.ActiveControl.Name 'active textbox
			With CType(Me.ActiveControl, System.Windows.Forms.TextBox)
				actposition = .SelectionStart  'cursor position (relative to zero)
				Form2.ShowDialog()
				.Text = Mid(.Text, 1, actposition) & c & Mid(.Text, actposition + 1)
				.SelectionStart = actposition + 1
			End With
		Else
			Dim response As Short
			response = MsgBox("Please put the cursor at the insertion point before selecting this function", MsgBoxStyle.OkOnly, "Cursor Position")
		End If
        Exit Sub
badmove:
    End Sub
	
	''' <summary>
	''' Does the same splice as mnuspeccharins_Click without showing Form2, reusing the current c;
	''' an empty c does nothing.
	''' </summary>
	Public Sub mnuspeccharrep_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuspeccharrep.Click
        On Error GoTo badmove
        If c = "" Then Exit Sub
        actform = 4 ' set form for return
        If TypeOf Me.ActiveControl Is System.Windows.Forms.TextBox Then
            actcontrol = Me.ActiveControl.Name ' active textbox
            With CType(Me.ActiveControl, System.Windows.Forms.TextBox)
                actposition = .SelectionStart ' cursor position (relative to zero)
                .Text = Mid(.Text, 1, actposition) & c & Mid(.Text, actposition + 1)
                .SelectionStart = actposition + 1
            End With
        Else
            Dim response As Short
            response = MsgBox("Please put the cursor at the insertion point before selecting this function", MsgBoxStyle.OkOnly, "Cursor Position")
        End If
        Exit Sub
badmove:
    End Sub
	
	''' <summary>
	''' Copies the marriage and divorce fields from the form into the per-family arrays at index i,
	''' setting savepafflag only when a value changes. Because i is ByRef and is first overwritten
	''' with the leading number of famlbl, the caller's variable changes too.
	''' </summary>
	Public Sub marriageupdate(ByRef i As Short)
        On Error Resume Next
        If InStr(Trim(famlbl.Text), " ") > 0 Then
            i = Val(Strings.Left(Trim(famlbl.Text), InStr(Trim(famlbl.Text), " ")))
        ElseIf InStr(Trim(famlbl.Text), " ") = 0 Then
            i = Val(famlbl.Text)
        End If

		' f(0, i) is 1 when optmar(1) is checked and 0 otherwise, and when it is 0 the marriage
		' date, place and source are blanked.
		If optmar(1).Checked = True Then
			f(0, i) = 1
		Else
			f(0, i) = 0
		End If
		If f(0, i) = 0 Then ' if zero (non-married) clear hold
			fmarrd(i) = ""
			fmplac(i) = ""
			fmsour(i) = ""
		Else
			' A blank date box never erases a stored date, but place and source are copied even
			' when blank. Notes are stored trimmed whatever the marriage state.
			If Trim(fmarrd(i)) <> Trim(mardatetxt.Text) Then
				If Len(mardatetxt.Text) <> 0 Then
					fmarrd(i) = mardatetxt.Text()
					savepafflag = 1
				End If
			End If
			If fmplac(i) <> marplacetxt.Text() Then
				fmplac(i) = marplacetxt.Text()
				savepafflag = 1
			End If
			If fmsour(i) <> marsourcetxt.Text() Then
				fmsour(i) = marsourcetxt.Text()
				savepafflag = 1
			End If
		End If
		If fmnotes(i) <> marnotetxt.Text() Then
			fmnotes(i) = Trim(marnotetxt.Text())
			savepafflag = 1
		End If
		'divorce details
		If divyn(i) = 0 And Optdiv(1).Checked Then
			divyn(i) = 1
			savepafflag = 1
		End If
		If divyn(i) = 1 And Optdiv(0).Checked Then
			divyn(i) = 0
			savepafflag = 1
		End If
        If divyn(i) = 0 Then ' if zero clear hold
            fdivd(i) = ""
            fdivs(i) = ""
        Else
            If fdivd(i) <> divdatetxt.Text Then
                fdivd(i) = Trim(divdatetxt.Text)
                savepafflag = 1
            End If
            If fdivs(i) <> divsourcetxt.Text Then
                fdivs(i) = Trim(divsourcetxt.Text)
                savepafflag = 1
            End If

        End If

	End Sub
	
	''' <summary>
	''' Enables the marriage controls only when married. Choosing not married forces the divorce
	''' option to No and disables both divorce options. After the second block runs, the divorce
	''' date and source are enabled only when both married and divorced.
	''' </summary>
	Public Sub greyout()
		
		'--- Marriage data greyout ---
		If optmar(0).Checked = True Then 'if not married
			mardatetxt.Enabled = False
			marplacetxt.Enabled = False
			marsourcetxt.Enabled = False
			' Setting Optdiv(0).Checked can raise Optdiv_CheckedChanged, which calls greyout
			' again; on that pass Optdiv(0) is already checked, so no further event follows.
			Optdiv(0).Checked = True
			Optdiv(0).Enabled = False
			Optdiv(1).Enabled = False
			divdatetxt.Enabled = False
			divsourcetxt.Enabled = False
			Label4.Enabled = False
			Label5.Enabled = False
			Label11.Enabled = False
			Label11.Enabled = False
			Frame2.Enabled = False
			Label13.Enabled = False
			Label14.Enabled = False
		Else
			mardatetxt.Enabled = True
			marplacetxt.Enabled = True
			marsourcetxt.Enabled = True
			Optdiv(0).Enabled = True
			Optdiv(1).Enabled = True
			divdatetxt.Enabled = True
			divsourcetxt.Enabled = True
			Label4.Enabled = True
			Label5.Enabled = True
			Label11.Enabled = True
			Label11.Enabled = True
			Frame2.Enabled = True
			Label13.Enabled = True
			Label14.Enabled = True
		End If
		
		'--- Divorce greyout ---
		If Optdiv(0).Checked = True Then 'if not divorced
			divdatetxt.Enabled = False
			divsourcetxt.Enabled = False
			Label13.Enabled = False
			Label14.Enabled = False
		Else
			divdatetxt.Enabled = True
			divsourcetxt.Enabled = True
			Label13.Enabled = True
			Label14.Enabled = True
		End If
	End Sub
	
	''' <summary>
	''' Runs greyout only for the button becoming checked, not for the one being unchecked, so each
	''' change redraws once.
	''' </summary>
	Private Sub Optdiv_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Optdiv.CheckedChanged
		If eventSender.Checked Then
			Dim Index As Short = Optdiv.GetIndex(eventSender)
			Call greyout()
		End If
	End Sub
	
	''' <summary>
	''' Runs greyout in the same way for the marriage options.
	''' </summary>
	Private Sub optmar_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optmar.CheckedChanged
		If eventSender.Checked Then
			Dim Index As Short = optmar.GetIndex(eventSender)
			Call greyout()
		End If
    End Sub

    ''' <summary>
    ''' Browses families by number. The value is clamped to 1..flast, and the second lower-bound
    ''' check covers flast below 1: with flast 0, a value of 5 becomes 0 and then 1. Changes made
    ''' while the form is hidden are ignored, and the form is hidden and shown again around
    ''' form4fill.
    ''' </summary>
    Private Sub numericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        On Error Resume Next
        If Not Me.Visible Then Exit Sub
        If NumericUpDown1.Value <= 0 Then NumericUpDown1.Value = 1
        If NumericUpDown1.Value > flast Then NumericUpDown1.Value = flast
        If NumericUpDown1.Value <= 0 Then NumericUpDown1.Value = 1
        Dim whatid As Short = NumericUpDown1.Value
        famlbl.Text = whatid
        NumericUpDown1.Enabled = True
        Me.Hide()
        form4fill(whatid)
        Call form4buttons()
        Me.Show()
    End Sub
End Class
