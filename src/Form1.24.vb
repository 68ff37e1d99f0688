Partial Friend Class Form1
	Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
#End Region

	Private Sub listclicka()
		On Error GoTo clierr

		Dim temp As String
		Dim rname As String
		Dim ci1, i, k, m As Short


		Select Case ms
			Case 53
				Label2.Text = "finding all relatives of " & Trim(forenm(idsel)) & " " & Trim(surnm(idsel))
				allrellist()
				ms = 0
				Exit Sub
			Case 1 To 19

				If idsel > 0 Then

					ms = ms + 1 'new ms get incremented
					Me.cmdundo.Visible = True

					'record person clicked - entry one comes into firstfmpos
					famgroup(ms - 1) = idsel 'allows for fact that ms counter has already been incremented



					'NOW DO THE LABELS
					Select Case ms
						Case 2 'first click = first person
							Label2.Text = "Family group - first member is " & Trim(forenm(idsel)) & " " & Trim(surnm(idsel)) & " click on Undo if wrong, or on partner/spouse's name (or on partner unknown)"
							Me.cmdunknown.Visible = True

						Case 3 'second click = partner/spouse
							' The partner is already stored in famgroup(2), so the check stops at
							' ms - 2 and compares only with the first member.
							For i = 1 To ms - 2 'astoops at 'one' if ms = 3
								If idsel = famgroup(i) Then
									'user selects individual already selected in this group
									MsgBox(Trim(forenm(idsel)) & " " & Trim(surnm(idsel)) & " has already been selected as part of this family group, please select again", MsgBoxStyle.Exclamation, "Person already selected")
									Call cmdundo_Click(cmdundo, New System.EventArgs())
									Exit Sub
								End If
							Next i

							'catch if partner selected has same sex as first person entered, or has no sex code
							If zsex(famgroup(1)) = zsex(famgroup(2)) Then MsgBox(Trim(forenm(idsel)) & " " & Trim(surnm(idsel)) & " and " & Trim(forenm(famgroup(1))) & " " & Trim(surnm(famgroup(1))) & " are coded with the same gender! Please start family group again", MsgBoxStyle.Exclamation, "Gender conflict") : Call cmdcancel_Click(cmdcancel, New System.EventArgs()) : Exit Sub

							'check if individuals already linked in a marriage
							If zsp(famgroup(1)) > 0 And zsp(famgroup(2)) > 0 Then 'ok in theory but are people already linked together
								' Each person's families are held in fams(1..zsp, person). A
								' shared family number means the pair are already partners.
								For i = 1 To zsp(famgroup(1))
									For j = 1 To zsp(famgroup(2))
										If fams(i, famgroup(1)) = fams(j, famgroup(2)) Then 'they are already linked in a marriage
											'question already linked, new marriage, edit old marriage, cancel family
											temp = Trim(forenm(idsel)) & " " & Trim(surnm(idsel)) & " and " & Trim(forenm(famgroup(1))) & " " & Trim(surnm(famgroup(1))) & " are already linked in a marriage/parnership.  Do you want to link them in a second marriage/partnership?" & Chr(&HA) & Chr(&HD) & Chr(&HA) & Chr(&HD)
											temp = temp & "Yes    -   they really did marry each other twice!" & Chr(&HA) & Chr(&HD) & Chr(&HA) & Chr(&HD)
											temp = temp & "No     -   display their existing marriage/partnership, for viewing, modification, or adding children" & Chr(&HA) & Chr(&HD) & Chr(&HA) & Chr(&HD)

											temp = temp & "Cancel -   individuals selected in error - cancel new family group"

											' MsgBox returns 6 for Yes, 7 for No and 2 for Cancel.
											' Yes has no case here, so the search goes on and the
											' pair is set up as a new partnership.
											k = MsgBox(temp, (MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2), "Individuals already linked")
											Select Case k
												Case 2 'cancel
													Call cmdcancel_Click(cmdcancel, New System.EventArgs()) : Exit Sub
												Case 7 'no
													'edit/display existing marriage/partnership
													Label2.Text = "Edit date and place of marriage or add children"
													Me.cmdundo.Visible = False
													Me.cmdcancel.Visible = False
													Me.cmdcancelfam.Visible = False
													Me.cmdcompfam.Visible = False
													Me.Text2.Visible = False
													Me.cmdcomp.Visible = False 'new in this version
													Me.cmdunknown.Visible = False


													' i is still the loop position where the match was
													' found, so this picks the shared family.
													m = fams(i, famgroup(1)) 'use i (position in array above)
													Form4.famlbl.Text = m
													' In f(row, family), row 0 is the marriage option
													' index, row 1 the husband and row 2 the spouse.
													Form4.Label9.Text = f(1, m) & "    " & RTrim(forenm(f(1, m))) & "    " & RTrim(surnm(f(1, m))) 'display husband
													Form4.spouselbl.Text = f(2, m) & "    " & RTrim(forenm(f(2, m))) & "    " & RTrim(surnm(f(2, m))) 'display spouse

													Form4.optmar(f(0, m)).Checked = True
													Form4.mardatetxt.Text = fmarrd(m)
													Form4.marplacetxt.Text = fmplac(m)
													Form4.marsourcetxt.Text = fmsour(m)
													Form4.marnotetxt.Text = Trim(fmnotes(m))
													Form4.divdatetxt.Text = fdivd(m)
													Form4.divsourcetxt.Text = fdivs(m)
													If divyn(m) = 1 Then
														Form4.Optdiv(1).Checked = True
													Else
														Form4.Optdiv(0).Checked = True
													End If

													Form4.childlist.Items.Clear()
													If ch(m) > 0 Then
														For ci1 = 1 To ch(m)
															' Children start at row 3. For example, ch(m) = 2
															' reads rows 3 and 4.
															rname = f(ci1 + 2, m) & "    " & RTrim(forenm(f(ci1 + 2, m))) & " " & RTrim(surnm(f(ci1 + 2, m)))
															Form4.childlist.Items.Add(rname) 'display child in list
														Next ci1
													End If

													Form4.Show() : If tutor = 1 Then
														' This places Form16 against the right edge of Form4
														' and sizes it to fill the rest of this form's
														' width.
														Form16.Left = Compatibility.VB6.TwipsToPixelsX(Compatibility.VB6.PixelsToTwipsX(Form4.Left) + Compatibility.VB6.PixelsToTwipsX(Form4.Width)) : Form16.Width = Compatibility.VB6.TwipsToPixelsX(Compatibility.VB6.PixelsToTwipsX(Me.Width) - Compatibility.VB6.PixelsToTwipsX(Form16.Left)) : Form16.Show()
													End If
													' Setting ms to 0 ends group building, because the
													' existing family is edited in Form4 instead.
													ms = 0
													System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
													Me.Label2.Text = "Please select from the menu or toolbar" : Exit Sub
											End Select
										End If
									Next j 'next j 

								Next i 'next i
							End If

							Label2.Text = "Family group - partner/spouse is " & Trim(forenm(idsel)) & " " & Trim(surnm(idsel)) & " now click on first child or on 'tick' to complete (the 'tick' symbol)"
							Me.cmdundo.Visible = True
							Me.cmdcompfam.Visible = True
							Me.cmdunknown.Visible = False

						Case 4 To 20 'click 3 = first child (no third grid), click 4 = second child etc

							' Slot ms - 1 holds the current click, so this covers every earlier
							' member. For example, ms = 5 checks slots 1 to 3.
							For i = 1 To ms - 2 'astoops at 'one' if ms = 3
								If idsel = famgroup(i) Then
									'user selects individual already selected in this group
									MsgBox(Trim(forenm(idsel)) & " " & Trim(surnm(idsel)) & " has already been selected as part of this family group, please select again", MsgBoxStyle.Exclamation, "Person already selected")
									Call cmdundo_Click(cmdundo, New System.EventArgs())
									Exit Sub
								End If
							Next i


							' A person is rejected only if famc is set and differs from fama.
							If famc(idsel) > 0 And famc(idsel) <> fama(idsel) Then
								'user selects individual who is already child in a previous family
								MsgBox(Trim(forenm(idsel)) & " " & Trim(surnm(idsel)) & " is already the child of another family, please select again", MsgBoxStyle.Exclamation, "Person part of another family")
								Call cmdundo_Click(cmdundo, New System.EventArgs())
								Exit Sub
							Else

								Me.cmdundo.Visible = True
							End If

							' Child number is ms - 3, so ms = 4 shows child 1.
							Me.cmdcompfam.Visible = True : Me.Label2.Text = "Family group - child " & (ms - 3) & " is " & Trim(forenm(idsel)) & " " & Trim(surnm(idsel)) & " click on Undo, or on next child, or on 'tick' to complete"

						Case 21 : Me.Label2.Text = "Family group is too large! - last entry will be cancelled" : Call cmdundo_Click(cmdundo, New System.EventArgs())
					End Select

					Exit Sub
				End If 'idsel > 0 end then
				Exit Sub
		End Select


clierrexit:
		Exit Sub
clierr:
		Label2.Text = "Process cancelled " & ErrorToString() & " ... Please select from the menu or toolbar"
		' Cancel runs only while a group is in progress, as shown by a visible cancel button. ms
		' is reset in every case.
		If cmdcancel.Visible Or cmdcancelfam.Visible Then Call cmdcancel_Click(cmdcancel, New System.EventArgs())
		ms = 0
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		Resume clierrexit
	End Sub
	Private Sub listclickb()
		' Errors are ignored here, so firstp and searchp may keep earlier values.
		On Error Resume Next


		If idsel > 0 Then

			ms = ms + 1 'new ms get incremented
			'note - do not undo button on ms=3 after firstp has been selected (if cant select second, set ms to 0)
			firstp = idsel 'first person choosen for relationship
			Label2.Text = "... relationship between " & Trim(forenm(idsel)) & " " & Trim(surnm(idsel)) & " and .. (click on second individual)"
			searchp = idsel
		End If
	End Sub

	''' <summary>
	''' This builds the chart label as HTML-like text, for example "Ann Lee (a) &lt;I&gt;
	''' 1850-1910&lt;/I&gt;". It returns "." when id(i) is 0.
	''' </summary>
	Public Function asct(ByRef i As Short) As String

		Dim work1, temp As String

		If id(i) = 0 Then 'used to be <> 0 swapped 17/3/00
			asct = "."
			Exit Function 'used to be goto skip id
		End If
		'id(i) not equal to zero
		work1 = Trim(forenm(id(i))) & " " & Trim(surnm(id(i)))

		If adflag(order(i)) = 1 Then work1 = work1 & "(a)" 'ADOPTED TRUE
		If options(33) = 1 Then work1 = work1 & " [" & (id(i)) & "]" 'showing id code

		' When options(41) is above 1, the husband's name is wrapped in a font tag using
		' options(91). When it is 1 the name is plain. Both need options(34) = 1.
		If Len(hname(id(i))) > 0 AndAlso options(41) > 1 AndAlso options(34) = 1 Then 'show husband name in brackets
			work1 = work1 & "<FONT FACE=""" & options(91) & """> " & Trim(hname(id(i))) & "</FONT>" 'wife name requires husbands name
		End If 'end husband name>0 etc
		If Len(hname(id(i))) > 0 AndAlso options(41) = 1 AndAlso options(34) = 1 Then 'show husband name in brackets
			work1 = work1 & " " & Trim(hname(id(i))) 'wife name requires husbands name
		End If 'end husband name>0 etc

		'use value statement as with options (34) to show maiden name as alias number 1
		If options(34) = 1 AndAlso Len(alias1(id(i))) > 0 Then work1 = work1 & " " & Trim(alias1(id(i))) 'show alias1 if exists


		'add in dates

		'12/11/00 new coding to introduce 'd' in front of date of death if no birth date in birth dates array
		If Len(RTrim(birthd(id(i)))) > 0 AndAlso Asc(Microsoft.VisualBasic.Left(birthd(id(i)), 1)) > 0 Then


			If Len(RTrim(deathd(id(i)))) > 0 AndAlso Asc(Microsoft.VisualBasic.Left(deathd(id(i)), 1)) > 0 Then 'don't show date of death if zeros - may be residual zeros to cover unknown date of death in date array
				temp = RTrim(birthd(id(i))) & "-" & RTrim(deathd(id(i)))
			Else 'no deth date
				' A birth date alone gives "1850-", and a death date alone gives "d 1910".
				temp = RTrim(birthd(id(i))) & "-" 'leave spaces after last number
			End If 'end no deth date
		ElseIf Len(RTrim(deathd(id(i)))) > 0 AndAlso Asc(Microsoft.VisualBasic.Left(deathd(id(i)), 1)) > 0 Then 'birth date not avail but death date is aval
			temp = "d " & RTrim(deathd(id(i)))
		Else 'no birth date or death date
			temp = ""
		End If 'end no (b or d dates)
		'--------------------------------------------------------------
		'add dates to end of line
		If Not temp = "" Then work1 = work1 & "<I> " & temp & "</I>"

		asct = work1
	End Function

End Class
