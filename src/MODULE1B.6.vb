' Display helpers for a family-record program. surfore builds a short label for a person, trying
' the person's own name first and then a spouse, child or parent. reviselist3 uses that label to
' rewrite the person's line in Form1.List3. form4fill and form4clear load or reset the family
' details on Form4, and form4buttons sets that form's child buttons from the child list's count.
' All of them read shared module arrays indexed by person number (forenm, surnm, famc) or by
' family number (f, ch).
Option Strict Off
Option Explicit On
Imports System.Math
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Module MODULE1B
	
	''' <summary>
	''' Returns a person's name as "surname forename" when it is usable. Otherwise it returns a
	''' relational label built from the first qualifying spouse, child or parent, and finally a
	''' fixed text.
	''' </summary>
	Public Function surfore(ByRef i As Short) As String
		
        Dim coupleid As Short
        Dim a As Short
		
		' Person number 0 stands for no recorded person.
		If i = 0 Then
			surfore = "(assumed person)"
			Exit Function
		End If
		
		If Len(VB.Trim(forenm(i))) + Len(VB.Trim(surnm(i))) > 2 Then
			surfore = VB.Trim(surnm(i)) & " " & VB.Trim(forenm(i))
			Exit Function
		ElseIf Len(VB.Trim(forenm(i))) + Len(VB.Trim(surnm(i))) = 2 Then 
			If VB.Trim(forenm(i)) = "?" And VB.Trim(surnm(i)) = "?" Then
				'pass
			Else
				surfore = VB.Trim(surnm(i)) & " " & VB.Trim(forenm(i))
				Exit Function
			End If
		ElseIf Len(VB.Trim(forenm(i))) + Len(VB.Trim(surnm(i))) = 1 Then 
			If VB.Trim(forenm(i)) = "?" Or VB.Trim(surnm(i)) = "?" Then
				'pass
			Else
				surfore = VB.Trim(surnm(i)) & " " & VB.Trim(forenm(i))
				Exit Function
			End If
		Else
			surfore = "(person assumed to exist)"
			Exit Function
		End If
		
		' For "M", the partner is in slot 2 of each family in fams. For any other sex value, the
		' partner is in slot 1. Partners need more than one combined character and only their
		' forename initial is shown.
		If zsp(i) > 0 Then
			If zsex(i) = "M" Then
                For j = 1 To zsp(i)
                    coupleid = fams(j, i)
                    If Len(VB.Trim(forenm(f(2, coupleid)))) + Len(VB.Trim(surnm(f(2, (coupleid))))) > 1 Then
                        surfore = " spouse of " & Left(VB.Trim(forenm(f(2, coupleid))), 1) & " " & VB.Trim(surnm(f(2, coupleid)))
                        Exit Function
                    End If
                Next j
                ' Children are tried only after no partner in any of the person's families
                ' qualified. They are taken family by family, in child-slot order.
                For j = 1 To zsp(i) ' new code 22sep16
                    coupleid = fams(j, i)
                    If ch(coupleid) > 0 Then ' new 22sep16
                        For a = 1 To ch(coupleid) ' was ch(i)
                            If Len(VB.Trim(forenm(f(2 + a, coupleid)))) + Len(VB.Trim(surnm(f(2 + a, (coupleid))))) > 1 Then
                                surfore = " father of " & Left(VB.Trim(forenm(f(2 + a, coupleid))), 1) & " " & VB.Trim(surnm(f(2 + a, coupleid)))
                                Exit Function
                            End If
                        Next a
                    End If
                Next j
            Else
                For j = 1 To zsp(i)
                    coupleid = fams(j, i)
                    If Len(VB.Trim(forenm(f(1, coupleid)))) + Len(VB.Trim(surnm(f(1, (coupleid))))) > 1 Then
                        surfore = " spouse of " & Left(VB.Trim(forenm(f(1, coupleid))), 1) & " " & VB.Trim(surnm(f(1, coupleid)))
                        Exit Function
                    End If
                Next j
                For j = 1 To zsp(i) ' new code 22sep16
                    coupleid = fams(j, i)
                    If ch(coupleid) > 0 Then ' new 22sep16
                        For a = 1 To ch(coupleid) ' was ch(i)
                            If Len(VB.Trim(forenm(f(2 + a, coupleid)))) + Len(VB.Trim(surnm(f(2 + a, coupleid)))) > 1 Then
                                surfore = " mother of " & Left(VB.Trim(forenm(f(2 + a, coupleid))), 1) & " " & VB.Trim(surnm(f(2 + a, coupleid)))
                                Exit Function
                            End If
                        Next a
                    End If
                Next j
            End If
        End If

        ' Parents come from family famc(i), slot 1 before slot 2. They need more than two
        ' characters, which is stricter than the partner and child test.
        If famc(i) > 0 Then
            For j = 1 To 2
                If Len(VB.Trim(forenm(f(j, famc(i))))) + Len(VB.Trim(surnm(f(j, famc(i))))) > 2 Then
                    surfore = " child of " & Left(VB.Trim(forenm(f(j, famc(i)))), 1) & " " & VB.Trim(surnm(f(j, famc(i))))
                    Exit Function
                End If
            Next j

        End If
        ' Like the relational labels above, this text starts with a space.
        surfore = " person name unknown"
	End Function
	
	Public Sub form4clear()
		' If any line below raises an error, that line is skipped and the remaining fields are
		' still cleared.
		On Error Resume Next
		    Form4.mardatetxt.Text = ""
            Form4.marplacetxt.Text = ""
            Form4.marsourcetxt.Text = ""
            Form4.divdatetxt.Text = ""
            Form4.divsourcetxt.Text = ""
            Form4.marnotetxt.Text = ""
            Form4.childlist.Items.Clear()
            Form4.cmdadopt.Enabled = False
            Form4.cmdreorder.Enabled = False
            Form4.cmddelete.Enabled = False
	End Sub
	
	Public Sub form4fill(ByRef j As Short)
        Dim a As Short
		Dim part As String
		
		' For family j, slot 0 of f holds the index of the marriage-status option button. Slots 1
		' and 2 hold the partners, and slots 3 onward hold the ch(j) children.
		Form4.famlbl.Text = CStr(j)
        Form4.NumericUpDown1.Value = (j)
		Form4.Label9.Text = CStr(f(1, j)) & "    " & RTrim(forenm(f(1, j))) & "    " & RTrim(surnm(f(1, j)))
		Form4.spouselbl.Text = CStr(f(2, j)) & "    " & RTrim(forenm(f(2, j))) & "    " & RTrim(surnm(f(2, j)))
        Form4.optmar(f(0, j)).Checked = True
		Form4.mardatetxt.Text = fmarrd(j)
		Form4.marplacetxt.Text = fmplac(j)
		Form4.marsourcetxt.Text = fmsour(j)
        Form4.marnotetxt.Text = Trim(fmnotes(j))
		Form4.divdatetxt.Text = fdivd(j)
		Form4.divsourcetxt.Text = fdivs(j)
		Form4.Text = "Details for Family No " & CStr(j) & " " & RTrim(surnm(f(1, j))) & " / " & RTrim(surnm(f(2, j)))
		Form4.cmdspouse.Enabled = False
		Form4.Command6.Enabled = False
		' divyn value 1 selects the second divorce option. Any other value selects the first.
		If divyn(j) = 1 Then
			Form4.Optdiv(1).Checked = True
		Else
			Form4.Optdiv(0).Checked = True
		End If
        Form4.childlist.Items.Clear()
        If ch(j) > 0 Then
            For a = 1 To ch(j)
                part = CStr(f(a + 2, j)) & "    " & RTrim(forenm(f(a + 2, j))) & " " & RTrim(surnm(f(a + 2, j)))
                ' A child whose fama equals this family is shown with " [a]" after the name.
                If fama(f(a + 2, j)) = j Then
                    part = part & " [a]"
                End If
                Form4.childlist.Items.Add((part))
            Next a
        End If
		
	End Sub
	
	''' <summary>
	''' Reads the child list's item count, so it should run after form4fill or form4clear has set
	''' the list. With one child, adopt and delete are enabled while reorder stays hidden, since
	''' there is nothing to reorder.
	''' </summary>
	Public Sub form4buttons()
		Form4.cmdadd.Enabled = True
        If Form4.childlist.Items.Count = 0 Then
            Form4.cmdreorder.Visible = False
            Form4.cmdadopt.Enabled = False
            Form4.cmddelete.Enabled = False
        ElseIf Form4.childlist.Items.Count = 1 Then
            Form4.cmdreorder.Visible = False
            Form4.cmdadopt.Enabled = True
            Form4.cmddelete.Enabled = True
        Else
            Form4.cmdreorder.Visible = True
            Form4.cmdadopt.Enabled = True
            Form4.cmddelete.Enabled = True
        End If
	End Sub
	
	Public Sub reviselist3(ByRef i As Short)
		
		Dim a As String
        Dim j As Short
        ' As in list23update, ms is -1 while List3 changes.
        Dim keepms As Short = ms
        ms = -1
		
        For j = 0 To ilast - 1
            ' Entries carry the person number from column 35 onward. Only the first of the first
            ' ilast entries that matches is rebuilt.
            If Val(Mid(VB6.GetItemString(Form1.List3, j), 35)) = i Then

                part1.Value = surfore(i)
                ' The low two bits of param(i) pick a marker that Mid overwrites in place without
                ' changing the label's length. Value 2 writes " **** " at columns 15 to 20, 3
                ' writes " ****>" there, 1 writes " > " at 19 to 21, and 0 leaves the label
                ' unmarked.
                If (param(i) And 3) = 2 Then
                    Mid(part1.Value, 15, 6) = " **** "
                End If
                If (param(i) And 3) = 3 Then
                    Mid(part1.Value, 15, 6) = " ****>"
                End If
                If (param(i) And 3) = 1 Then
                    Mid(part1.Value, 19, 3) = " > "
                End If

                ' A birth date wins over a death date. A date whose first character is Chr(0)
                ' counts as empty.
                If Len(RTrim(birthd(i))) > 0 AndAlso Asc(Left(birthd(i), 1)) > 0 Then
                    part2.Value = "b " & RTrim(birthd(i))
                ElseIf Len(RTrim(deathd(i))) > 0 AndAlso Asc(Left(deathd(i), 1)) > 0 Then
                    part2.Value = "d " & RTrim(deathd(i))
                Else
                    part2.Value = ""
                End If
                ' The person number comes last, because later scans find an entry by reading its
                ' number from column 35.
                part3.Value = CStr(i)
                a = part1.Value & " " & part2.Value
                a = a & " " & part3.Value

                ' The rebuilt text is added through Items.Add instead of being put back at index
                ' j, so its position follows the list's own ordering.
                Form1.List3.Items.RemoveAt(j)
                Form1.List3.Items.Add(a)
                Exit For
            End If
        Next j
        ' The saved ms is restored even when no entry matched.
        ms = keepms
		
	End Sub
	
	Public Function ScalePicPreviewToPrinterInches(ByRef picPreview As System.Windows.Forms.PictureBox) As Double
		
	End Function
End Module
