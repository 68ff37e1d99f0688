Option Strict Off
Option Explicit On
Partial Friend Class Form1
	Inherits System.Windows.Forms.Form
	
	Sub listclickpre2()
		
		
		Dim a, b, c As String
		Dim nchosref, jref, iref, i1, i2, j1, j2, tempp As Short
		Dim msg9k, msg3k, msg5k, msg6k As String
		Dim cousindegree As String = ""
		Dim marstatus, nameitem4, nameitem5 As String
		
		msg6k = ""
		msg5k = ""
		msg3k = ""
		
		If idsel > 0 Then secondp = idsel
		
		If secondp = firstp Then
			MsgBox("The same person has been selected twice!  The search is cancelled", MsgBoxStyle.Exclamation, "Duplicate selection")
			ms = 0
			Label2.Text = "Search cancelled - please click on a name or select from the menu or toolbar"
			System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
			Exit Sub
		End If
		
		
		Label2.Text = "... relationship between " & Trim(forenm(firstp)) & " " & Trim(surnm(firstp)) & " and " & Trim(forenm(idsel)) & " " & Trim(surnm(idsel))
		
		'  if both have same parents
		
		If famc(firstp) > 0 And famc(secondp) > 0 And famc(firstp) = famc(secondp) Then
			msg9k = Trim(forenm(firstp)) & " " & Trim(surnm(firstp)) & " and " & Trim(forenm(secondp)) & " " & Trim(surnm(secondp)) & " are siblings."
			If ms = 52 Then
				MsgBox(msg9k, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Selections are siblings")
				ms = 0
				System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
				Label2.Text = "Search completed - please click on a name or select from the menu or toolbar"
			Else
				
				If UCase(zsex(secondp)) = "M" Then
					List5.Items.Add(nameitem & " - brother")
				Else
					List5.Items.Add(nameitem & " - sister")
				End If
			End If
			
			Exit Sub
		End If
		
		
		
		'Immediate family
		
		'parent of j is also a partner/spouse
		If famc(firstp) > 0 And zsp(secondp) > 0 Then
			For i1 = 1 To zsp(secondp)
				If famc(firstp) = fams(i1, secondp) Then
					If UCase(zsex(firstp)) = "M" Then
						If UCase(zsex(secondp)) = "M" Then
							msg9k = Trim(forenm(secondp)) & " " & Trim(surnm(secondp)) & " and " & Trim(forenm(firstp)) & " " & Trim(surnm(firstp)) & " are father and son."
							If ms <> 52 Then List5.Items.Add(nameitem & " - father")
						Else
							msg9k = Trim(forenm(secondp)) & " " & Trim(surnm(secondp)) & " and " & Trim(forenm(firstp)) & " " & Trim(surnm(firstp)) & " are mother and son."
							If ms <> 52 Then List5.Items.Add(nameitem & " - mother")
						End If
					Else
						If UCase(zsex(secondp)) = "M" Then
							msg9k = Trim(forenm(secondp)) & " " & Trim(surnm(secondp)) & " and " & Trim(forenm(firstp)) & " " & Trim(surnm(firstp)) & " are father and daughter."
							If ms <> 52 Then List5.Items.Add(nameitem & " - father")
						Else
							msg9k = Trim(forenm(secondp)) & " " & Trim(surnm(secondp)) & " and " & Trim(forenm(firstp)) & " " & Trim(surnm(firstp)) & " are mother and daughter."
							If ms <> 52 Then List5.Items.Add(nameitem & " - mother")
						End If
					End If
					If ms = 52 Then
						MsgBox(msg9k, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Selections are immediate family")
						ms = 0
						System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
						Label2.Text = "Search completed - please click on a name or select from the menu or toolbar"
					End If
					Exit Sub
				End If
			Next 
		End If
		
		
		'parent of i is also a partner/spouse
		
		If famc(secondp) > 0 And zsp(firstp) > 0 Then
			For i1 = 1 To zsp(firstp)
				If famc(secondp) = fams(i1, firstp) Then
					If UCase(zsex(secondp)) = "M" Then
						If UCase(zsex(firstp)) = "M" Then
							msg9k = Trim(forenm(firstp)) & " " & Trim(surnm(firstp)) & " and " & Trim(forenm(secondp)) & " " & Trim(surnm(secondp)) & " are father and son."
							If ms <> 52 Then List5.Items.Add(nameitem & " - son")
						Else
							msg9k = Trim(forenm(firstp)) & " " & Trim(surnm(firstp)) & " and " & Trim(forenm(secondp)) & " " & Trim(surnm(secondp)) & " are mother and son."
							If ms <> 52 Then List5.Items.Add(nameitem & " - son")
						End If
					Else
						If UCase(zsex(firstp)) = "M" Then
							msg9k = Trim(forenm(firstp)) & " " & Trim(surnm(firstp)) & " and " & Trim(forenm(secondp)) & " " & Trim(surnm(secondp)) & " are father and daughter."
							If ms <> 52 Then List5.Items.Add(nameitem & " - daughter")
						Else
							msg9k = Trim(forenm(firstp)) & " " & Trim(surnm(firstp)) & " and " & Trim(forenm(secondp)) & " " & Trim(surnm(secondp)) & " are mother and daughter."
							If ms <> 52 Then List5.Items.Add(nameitem & " - daughter")
						End If
					End If
					If ms = 52 Then
						MsgBox(msg9k, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Selections are immediate family")
						ms = 0
						System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
						Label2.Text = "Search completed - please click on a name or select from the menu or toolbar"
					End If
					Exit Sub
				End If
			Next 
			
			
			
			
			Label2.Text = "searching for link between " & Trim(forenm(firstp)) & " " & Trim(surnm(firstp)) & " and " & Trim(forenm(idsel)) & " " & Trim(surnm(idsel)) & "... please wait"
		End If
		
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		
		
		
		'creating matrices to find link between 'i' and 'j'
		
		For i1 = 1 To 1023
			matfirstp(i1) = 0
		Next 
		matfirstp(1) = firstp
		For i1 = 1 To 511
			If matfirstp(i1) <> 0 Then
				If famc(matfirstp(i1)) <> 0 Then
					If f(1, famc(matfirstp(i1))) <> 0 Then matfirstp(i1 * 2) = f(1, famc(matfirstp(i1)))
					If f(2, famc(matfirstp(i1))) <> 0 Then matfirstp(i1 * 2 + 1) = f(2, famc(matfirstp(i1)))
				End If
			End If
		Next 
		
		
		For i1 = 1 To 1023
			matsecondp(i1) = 0
		Next 
		matsecondp(1) = secondp
		For i1 = 1 To 511
			If matsecondp(i1) <> 0 Then
				If famc(matsecondp(i1)) <> 0 Then
					If f(1, famc(matsecondp(i1))) <> 0 Then matsecondp(i1 * 2) = f(1, famc(matsecondp(i1)))
					If f(2, famc(matsecondp(i1))) <> 0 Then matsecondp(i1 * 2 + 1) = f(2, famc(matsecondp(i1)))
				End If
			End If
		Next 
		
		
		
		'Direct paternal or maternal ancestors
		
		For i1 = 1 To 1023
			If matsecondp(i1) > 0 And matsecondp(i1) = firstp Then
				b = Trim(forenm(firstp)) & " " & Trim(surnm(firstp)) & " "
				c = Trim(forenm(secondp)) & " " & Trim(surnm(secondp)) & " "
				Select Case i1
					Case 4 To 7
						If ms = 52 Then
							nchosref = MsgBox(b & "and " & c & "are grandparent and grandchild" & vbLf & vbCr & vbLf & vbCr, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Direct ancestor")
						Else
							List5.Items.Add(nameitem & " - grandchild")
						End If
					Case 8 To 15
						If ms = 52 Then
							nchosref = MsgBox(b & "and " & c & "are great-grandparent and great-grandchild" & vbLf & vbCr & vbLf & vbCr, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Direct ancestor")
						Else
							List5.Items.Add(nameitem & " - great-grandchild")
						End If
					Case 16 To 31
						If ms = 52 Then
							nchosref = MsgBox(b & "and " & c & "are great-great-grandparent and great-great-grandchild" & vbLf & vbCr & vbLf & vbCr, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Direct ancestor")
						Else
							List5.Items.Add(nameitem & " - great-great-grandchild")
						End If
					Case 32 To 63
						If ms = 52 Then
							nchosref = MsgBox(b & "and " & c & "are 3-greats-grandparent and 3 greats-grandchild" & vbLf & vbCr & vbLf & vbCr, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Direct ancestor")
						Else
							List5.Items.Add(nameitem & " - 3-greats-grandchild")
						End If
					Case 64 To 127
						If ms = 52 Then
							nchosref = MsgBox(b & "and " & c & "are 4-greats-grandparent and 4 greats-grandchild" & vbLf & vbCr & vbLf & vbCr, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Direct ancestor")
						Else
							List5.Items.Add(nameitem & " - 4-greats-grandchild")
						End If
					Case 128 To 255
						If ms = 52 Then
							nchosref = MsgBox(b & "and " & c & "are 5-greats-grandparent and 5 greats-grandchild" & vbLf & vbCr & vbLf & vbCr, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Direct ancestor")
						Else
							List5.Items.Add(nameitem & " - 5-greats-grandchild")
						End If
					Case 256 To 511
						If ms = 52 Then
							nchosref = MsgBox(b & "and " & c & "are 6-greats-grandparent and 6 greats-grandchild" & vbLf & vbCr & vbLf & vbCr, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Direct ancestor")
						Else
							List5.Items.Add(nameitem & " - 6-greats-grandchild")
						End If
					Case 512 To 1023
						If ms = 52 Then
							nchosref = MsgBox(b & "and " & c & "are 7-greats-grandparent and 7 greats-grandchild" & vbLf & vbCr & vbLf & vbCr, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Direct ancestor")
						Else
							List5.Items.Add(nameitem & " - 7-greats-grandchild")
						End If
				End Select
				ms = 0
				checkspouse()
				Label2.Text = "Search complete - please click on a name or select from menu or toolbar"
				System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
				Exit Sub
			End If
		Next 
		
		For i1 = 1 To 1023
			If matfirstp(i1) > 0 And matfirstp(i1) = secondp Then
				b = Trim(forenm(firstp)) & " " & Trim(surnm(firstp)) & " "
				c = Trim(forenm(secondp)) & " " & Trim(surnm(secondp)) & " "
				Select Case i1
					Case 4 To 7
						If ms = 52 Then
							nchosref = MsgBox(c & "and " & b & "are grandparent and grandchild" & vbLf & vbCr & vbLf & vbCr, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Direct ancestor")
						Else
							List5.Items.Add(nameitem & " - grandparent")
						End If
					Case 8 To 15
						If ms = 52 Then
							nchosref = MsgBox(c & "and " & b & "are great-grandparent and great-grandchild" & vbLf & vbCr & vbLf & vbCr, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Direct ancestor")
						Else
							List5.Items.Add(nameitem & " - great-grandparent")
						End If
					Case 16 To 31
						If ms = 52 Then
							nchosref = MsgBox(c & "and " & b & "are great-great-grandparent and great-great-grandchild" & vbLf & vbCr & vbLf & vbCr, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Direct ancestor")
						Else
							List5.Items.Add(nameitem & " - great-great-grandparent")
						End If
					Case 32 To 63
						If ms = 52 Then
							nchosref = MsgBox(c & "and " & b & "are 3-greats-grandparent and 3 greats-grandchild" & vbLf & vbCr & vbLf & vbCr, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Direct ancestor")
						Else
							List5.Items.Add(nameitem & " - 3-greats-grandparent")
						End If
					Case 64 To 127
						If ms = 52 Then
							nchosref = MsgBox(c & "and " & b & "are 4-greats-grandparent and 4 greats-grandchild" & vbLf & vbCr & vbLf & vbCr, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Direct ancestor")
						Else
							List5.Items.Add(nameitem & " - 4-greats-grandparent")
						End If
					Case 128 To 255
						If ms = 52 Then
							nchosref = MsgBox(c & "and " & b & "are 5-greats-grandparent and 5 greats-grandchild" & vbLf & vbCr & vbLf & vbCr, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Direct ancestor")
						Else
							List5.Items.Add(nameitem & " - 5-greats-grandparent")
						End If
					Case 256 To 511
						If ms = 52 Then
							nchosref = MsgBox(c & "and " & b & "are 6-greats-grandparent and 6 greats-grandchild" & vbLf & vbCr & vbLf & vbCr, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Direct ancestor")
						Else
							List5.Items.Add(nameitem & " - 6-greats-grandparent")
						End If
					Case 512 To 1023
						If ms = 52 Then
							nchosref = MsgBox(c & "and " & b & "are 7-greats-grandparent and 7 greats-grandchild" & vbLf & vbCr & vbLf & vbCr, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Direct ancestor")
						Else
							List5.Items.Add(nameitem & " - 7-greats-grandparent")
						End If
				End Select
				ms = 0
				checkspouse()
				Label2.Text = "Search complete - please click on a name or select from menu or toolbar"
				System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
				Exit Sub
			End If
		Next 
		
		For i1 = 1 To 511
			If matfirstp(i1) > 0 Then
				For j = 1 To 511
					If matfirstp(i1) = matsecondp(j) Then
						If j >= i1 Then
							iref = i1
							jref = j
							b = Trim(forenm(firstp)) & " " & Trim(surnm(firstp)) & " "
							c = Trim(forenm(secondp)) & " " & Trim(surnm(secondp)) & " "
							a = Trim(forenm(matfirstp(i1))) & " " & Trim(surnm(matfirstp(i1))) & " "
						Else
							jref = i1
							iref = j
							tempp = firstp
							firstp = secondp
							secondp = tempp
							b = Trim(forenm(firstp)) & " " & Trim(surnm(firstp)) & " "
							c = Trim(forenm(secondp)) & " " & Trim(surnm(secondp)) & " "
							a = Trim(forenm(matfirstp(i1))) & " " & Trim(surnm(matfirstp(i1))) & " "
						End If
						
						Select Case iref
							Case 2 To 3
								Select Case jref
									Case 2 To 3
										msg3k = "parent"
										msg5k = "parent"
										msg6k = "half-siblings"
										cousindegree = " - half-sibling"
									Case 4 To 7
										If UCase(zsex(firstp)) = "M" Then
											If UCase(zsex(secondp)) = "M" Then
												msg3k = "parent"
												msg5k = "grandparent"
												msg6k = "uncle and nephew"
												If j >= i1 Then
													cousindegree = " - nephew"
												Else
													cousindegree = " - uncle"
												End If
											Else
												msg3k = "parent"
												msg5k = "grandparent"
												msg6k = "uncle and neice"
												If j >= i1 Then
													cousindegree = " - neice"
												Else
													cousindegree = " - uncle"
												End If
											End If
										Else
											If UCase(zsex(secondp)) = "M" Then
												msg3k = "parent"
												msg5k = "grandparent"
												msg6k = "aunt and nephew"
												If j >= i1 Then
													cousindegree = " - nephew"
												Else
													cousindegree = " - aunt"
												End If
											Else
												msg3k = "parent"
												msg5k = "grandparent"
												msg6k = "aunt and neice"
												If j >= i1 Then
													cousindegree = " - neice"
												Else
													cousindegree = " - aunt"
												End If
											End If
										End If
									Case 8 To 15
										If UCase(zsex(firstp)) = "M" Then
											If UCase(zsex(secondp)) = "M" Then
												msg3k = "parent"
												msg5k = "great-grandparent"
												msg6k = "great-uncle and great-nephew"
												If j >= i1 Then
													cousindegree = " - great-nephew"
												Else
													cousindegree = " - great-uncle"
												End If
											Else
												msg3k = "parent"
												msg5k = "great-grandparent"
												msg6k = "great-uncle and great-neice"
												If j >= i1 Then
													cousindegree = " - great-neice"
												Else
													cousindegree = " - great-uncle"
												End If
											End If
										Else
											If UCase(zsex(secondp)) = "M" Then
												msg3k = "parent"
												msg5k = "great-grandparent"
												msg6k = "great-aunt and great-nephew"
												If j >= i1 Then
													cousindegree = " - great-nephew"
												Else
													cousindegree = " - great-aunt"
												End If
											Else
												msg3k = "parent"
												msg5k = "great-grandparent"
												msg6k = "great-aunt and great-neice"
												If j >= i1 Then
													cousindegree = " - great-neice"
												Else
													cousindegree = " - great-aunt"
												End If
											End If
										End If
									Case 16 To 31
										If UCase(zsex(firstp)) = "M" Then
											If UCase(zsex(secondp)) = "M" Then
												msg3k = "parent"
												msg5k = "great-great-grandparent"
												msg6k = "great-great-uncle and great-great-nephew"
												If j >= i1 Then
													cousindegree = " - great-great-nephew"
												Else
													cousindegree = " - great-great-uncle"
												End If
											Else
												msg3k = "parent"
												msg5k = "great-great-grandparent"
												msg6k = "great-great-uncle and great-great-neice"
												If j >= i1 Then
													cousindegree = " - great-great-neice"
												Else
													cousindegree = " - great-great-uncle"
												End If
											End If
										Else
											If UCase(zsex(secondp)) = "M" Then
												msg3k = "parent"
												msg5k = "great-great-grandparent"
												msg6k = "great-great-aunt and great-great-nephew"
												If j >= i1 Then
													cousindegree = " - great-great-nephew"
												Else
													cousindegree = " - great-great-aunt"
												End If
											Else
												msg3k = "parent"
												msg5k = "great-great-grandparent"
												msg6k = "great-great-aunt and great-great-neice"
												If j >= i1 Then
													cousindegree = " - great-great-neice"
												Else
													cousindegree = " - great-great-aunt"
												End If
											End If
										End If
									Case 32 To 63
										If UCase(zsex(firstp)) = "M" Then
											If UCase(zsex(secondp)) = "M" Then
												msg3k = "parent"
												msg5k = "3-greats-grandparent"
												msg6k = "3-greats-uncle and 3-greats-nephew"
												If j >= i1 Then
													cousindegree = " - 3-greats-nephew"
												Else
													cousindegree = " - 3-greats-uncle"
												End If
											Else
												msg3k = "parent"
												msg5k = "3-greats-grandparent"
												msg6k = "3-greats-uncle and 3-greats-neice"
												If j >= i1 Then
													cousindegree = " - 3-greats-neice"
												Else
													cousindegree = " - 3-greats-uncle"
												End If
											End If
										Else
											If UCase(zsex(secondp)) = "M" Then
												msg3k = "parent"
												msg5k = "3-greats-grandparent"
												msg6k = "3-greats-aunt and 3-greats-nephew"
												If j >= i1 Then
													cousindegree = " - 3-greats-nephew"
												Else
													cousindegree = " - 3-greats-aunt"
												End If
											Else
												msg3k = "parent"
												msg5k = "3-greats-grandparent"
												msg6k = "3-greats-aunt and 3-greats-neice"
												If j >= i1 Then
													cousindegree = " - 3-greats-neice"
												Else
													cousindegree = " - 3-greats-aunt"
												End If
											End If
										End If
									Case 64 To 127
										If UCase(zsex(firstp)) = "M" Then
											If UCase(zsex(secondp)) = "M" Then
												msg3k = "parent"
												msg5k = "4-greats-grandparent"
												msg6k = "4-greats-uncle and 4-greats-nephew"
												If j >= i1 Then
													cousindegree = " - 4-greats-nephew"
												Else
													cousindegree = " - 4-greats-uncle"
												End If
											Else
												msg3k = "parent"
												msg5k = "4-greats-grandparent"
												msg6k = "4-greats-uncle and 4-greats-neice"
												If j >= i1 Then
													cousindegree = " - 4-greats-neice"
												Else
													cousindegree = " - 4-great-uncle"
												End If
											End If
										Else
											If UCase(zsex(secondp)) = "M" Then
												msg3k = "parent"
												msg5k = "4-greats-grandparent"
												msg6k = "4-greats-aunt and 4-greats-nephew"
												If j >= i1 Then
													cousindegree = " - 4-greats-nephew"
												Else
													cousindegree = " - 4-greats-aunt"
												End If
											Else
												msg3k = "parent"
												msg5k = "4-greats-grandparent"
												msg6k = "4-greats-aunt and 4-greats-neice"
												If j >= i1 Then
													cousindegree = " - 4-greats-neice"
												Else
													cousindegree = " - 4-greats-aunt"
												End If
											End If
										End If
									Case 128 To 255
										If UCase(zsex(firstp)) = "M" Then
											If UCase(zsex(secondp)) = "M" Then
												msg3k = "parent"
												msg5k = "5-greats-grandparent"
												msg6k = "5-greats-uncle and 5-greats-nephew"
												If j >= i1 Then
													cousindegree = " - 5-greats-nephew"
												Else
													cousindegree = " - 5-greats-uncle"
												End If
											Else
												msg3k = "parent"
												msg5k = "5-greats-grandparent"
												msg6k = "5-greats-uncle and 5-greats-neice"
												If j >= i1 Then
													cousindegree = " - 5-greats-neice"
												Else
													cousindegree = " - 5 greats-uncle"
												End If
											End If
										Else
											If UCase(zsex(secondp)) = "M" Then
												msg3k = "parent"
												msg5k = "5-greats-grandparent"
												msg6k = "5-greats-aunt and 5-greats-nephew"
												If j >= i1 Then
													cousindegree = " - 5-greats-nephew"
												Else
													cousindegree = " - 5-greats aunt"
												End If
											Else
												msg3k = "parent"
												msg5k = "5-greats-grandparent"
												msg6k = "5-greats-aunt and 5-greats-neice"
												If j >= i1 Then
													cousindegree = " - 5-greats-neice"
												Else
													cousindegree = " - 5-greats-aunt"
												End If
											End If
										End If
									Case 256 To 511
										If UCase(zsex(firstp)) = "M" Then
											If UCase(zsex(secondp)) = "M" Then
												msg3k = "parent"
												msg5k = "6-greats-grandparent"
												msg6k = "6-greats-uncle and 6-greats-nephew"
												If j >= i1 Then
													cousindegree = " - 6-greats-nephew"
												Else
													cousindegree = " - 6-greats-uncle"
												End If
											Else
												msg3k = "parent"
												msg5k = "6-greats-grandparent"
												msg6k = "6-greats-uncle and 6-greats-neice"
												If j >= i1 Then
													cousindegree = " - 6-greats-neice"
												Else
													cousindegree = " - 6-greats-uncle"
												End If
											End If
										Else
											If UCase(zsex(secondp)) = "M" Then
												msg3k = "parent"
												msg5k = "6-greats-grandparent"
												msg6k = "6-greats-aunt and 6-greats-nephew"
												If j >= i1 Then
													cousindegree = " - 6-greats-nephew"
												Else
													cousindegree = " - 6-greats-aunt"
												End If
											Else
												msg3k = "parent"
												msg5k = "6-greats-grandparent"
												msg6k = "6-greats-aunt and 6-greats-neice"
												If j >= i1 Then
													cousindegree = " - 6-greats-neice"
												Else
													cousindegree = "- 6-greats-aunt"
												End If
											End If
										End If
								End Select
							Case 4 To 7
								Select Case jref
									Case 4 To 7
										msg3k = "grandparent"
										msg5k = "grandparent"
										msg6k = "first cousins"
										cousindegree = " - first cousin"
									Case 8 To 15
										msg3k = "grandparent"
										msg5k = "great-grandparent"
										msg6k = "first cousins once removed"
										cousindegree = " - first cousin once removed"
									Case 16 To 31
										msg3k = "grandparent"
										msg5k = "great-great-grandparent"
										msg6k = "first cousins twice removed"
										cousindegree = " - first cousin twice removed"
									Case 32 To 63
										msg3k = "grandparent"
										msg5k = "3-greats-grandparent"
										msg6k = "first cousins three-times removed"
										cousindegree = " - first cousin three times removed"
									Case 64 To 127
										msg3k = "grandparent"
										msg5k = "4-greats-grandparent"
										msg6k = "first cousins four-times removed"
										cousindegree = " - first cousin four times removed"
									Case 128 To 255
										msg3k = "grandparent"
										msg5k = "5-greats-grandparent"
										msg6k = "first cousins five-times removed"
										cousindegree = " - first cousin five times removed"
									Case 256 To 511
										msg3k = "grandparent"
										msg5k = "6-greats-grandparent"
										msg6k = "first cousins six-times removed"
										cousindegree = " - first cousin six times removed"
								End Select
							Case 8 To 15
								Select Case jref
									Case 8 To 15
										msg3k = "great-grandparent"
										msg5k = "great-grandparent"
										msg6k = "second cousins"
										cousindegree = " - second cousin"
									Case 16 To 31
										msg3k = "great-grandparent"
										msg5k = "great-great-grandparent"
										msg6k = "second cousins once removed"
										cousindegree = " - second cousin once removed"
									Case 32 To 63
										msg3k = "great-grandparent"
										msg5k = "3-greats-grandparent"
										msg6k = "second cousins twice removed"
										cousindegree = " - second cousin twice removed"
									Case 64 To 127
										msg3k = "great-grandparent"
										msg5k = "4-greats-grandparent"
										msg6k = "second cousins three-times removed"
										cousindegree = " - second cousin three times removed"
									Case 128 To 255
										msg3k = "great-grandparent"
										msg5k = "5-greats-grandparent"
										msg6k = "second cousins four-times removed"
										cousindegree = " - second cousin four times removed"
									Case 256 To 511
										msg3k = "great-grandparent"
										msg5k = "6-greats-grandparent"
										msg6k = "second cousins five-times removed"
										cousindegree = " - second cousin five times removed"
								End Select
							Case 16 To 31
								Select Case jref
									Case 16 To 31
										msg3k = "great-great-grandparent"
										msg5k = "great-great-grandparent"
										msg6k = "third cousins"
										cousindegree = " - third cousin"
									Case 32 To 63
										msg3k = "great-great-grandparent"
										msg5k = "3-greats-grandparent"
										msg6k = "third cousins once removed"
										cousindegree = " - third cousin once removed"
									Case 64 To 127
										msg3k = "great-great-grandparent"
										msg5k = "4-greats-grandparent"
										msg6k = "third cousins twice removed"
										cousindegree = " - third cousin twice removed"
									Case 128 To 255
										msg3k = "great-great-grandparent"
										msg5k = "5-greats-grandparent"
										msg6k = "third cousins three-times removed"
										cousindegree = " - third cousin three times removed"
									Case 256 To 511
										msg3k = "great-great-grandparent"
										msg5k = "6-greats-grandparent"
										msg6k = "third cousins four-times removed"
										cousindegree = " - third cousin four times removed"
								End Select
							Case 32 To 63
								Select Case jref
									Case 32 To 63
										msg3k = "3-greats-grandparent"
										msg5k = "3-greats-grandparent"
										msg6k = "fourth cousins"
										cousindegree = " - fourth cousin"
									Case 64 To 127
										msg3k = "3-greats-grandparent"
										msg5k = "4-greats-grandparent"
										msg6k = "fourth cousins once removed"
										cousindegree = " - fourth cousin once removed"
									Case 128 To 255
										msg3k = "3-greats-grandparent"
										msg5k = "5-greats-grandparent"
										msg6k = "fourth cousins twice removed"
										cousindegree = " - fourth cousin twice removed"
									Case 256 To 511
										msg3k = "3-greats-grandparent"
										msg5k = "6-greats-grandparent"
										msg6k = "fourth cousins three-times removed"
										cousindegree = " - fourth cousin three times removed"
								End Select
							Case 64 To 127
								Select Case jref
									Case 64 To 127
										msg3k = "4-greats-grandparent"
										msg5k = "4-greats-grandparent"
										msg6k = "fifth cousins"
										cousindegree = " - fifth cousin"
									Case 128 To 255
										msg3k = "4-greats-grandparent"
										msg5k = "5-greats-grandparent"
										msg6k = "fifth cousins once removed"
										cousindegree = " - fifth cousin once removed"
									Case 256 To 511
										msg3k = "4-greats-grandparent"
										msg5k = "6-greats-grandparent"
										msg6k = "fifth cousins twice removed"
										cousindegree = " - fifth cousin twice removed"
								End Select
							Case 128 To 255
								Select Case jref
									Case 128 To 255
										msg3k = "5-greats-grandparent"
										msg5k = "5-greats-grandparent"
										msg6k = "sixth cousins"
										cousindegree = " - sixth cousin"
									Case 256 To 511
										msg3k = "5-greats-grandparent"
										msg5k = "6-greats-grandparent"
										msg6k = "sixth cousins once removed"
										cousindegree = " - sixth cousin once removed"
								End Select
							Case 256 To 511
								Select Case jref
									Case 256 To 511
										msg3k = "6-greats-grandparent"
										msg5k = "6-greats-grandparent"
										msg6k = "seventh cousins"
										cousindegree = " - seventh cousin"
								End Select
						End Select
						If ms = 52 Then
							nchosref = MsgBox("Common ancestor " & a & "is " & msg3k & " of " & b & "and " & msg5k & " of " & c & vbLf & vbCr & vbLf & vbCr & b & "and " & c & "are thus " & msg6k & "." & vbLf & vbCr & vbLf & vbCr, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Direct family link")
						Else
							List5.Items.Add(nameitem & cousindegree)
						End If
						ms = 0
						checkspouse()
						Label2.Text = "Search complete - please click on a name or select from menu or toolbar"
						System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
						Exit Sub
					End If
				Next 
			End If
		Next 
		
		
		
		
		If matfirstp(2) > 0 And matsecondp(3) > 0 Then
			If zsp(matfirstp(2)) > 0 And zsp(matsecondp(3)) > 0 Then
				For i2 = 1 To zsp(matfirstp(2))
					For j2 = 1 To zsp(matsecondp(3))
						If fams(i2, matfirstp(2)) = fams(j2, matsecondp(3)) Then
							msg9k = Trim(forenm(firstp)) & " " & Trim(surnm(firstp)) & " and " & Trim(forenm(secondp)) & " " & Trim(surnm(secondp)) & " are step-siblings."
							If ms = 52 Then
								MsgBox(msg9k, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Parents of Selections are/were married/partners")
								ms = 0
								Label2.Text = "Search completed - please click on a name or select from the menu or toolbar"
								System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
							Else
								
								If UCase(zsex(secondp)) = "M" Then
									List5.Items.Add(nameitem & " - step-brother")
								Else
									List5.Items.Add(nameitem & " - step-sister")
								End If
							End If
							checkspouse()
							Exit Sub
						End If
					Next 
				Next 
			End If
		End If
		
		
		If matfirstp(3) > 0 And matsecondp(2) > 0 Then
			If zsp(matfirstp(3)) > 0 And zsp(matsecondp(2)) > 0 Then
				For i2 = 1 To zsp(matfirstp(3))
					For j2 = 1 To zsp(matsecondp(2))
						If fams(i2, matfirstp(3)) = fams(j2, matsecondp(2)) Then
							msg9k = Trim(forenm(firstp)) & " " & Trim(surnm(firstp)) & " and " & Trim(forenm(secondp)) & " " & Trim(surnm(secondp)) & " are step-siblings."
							If ms = 52 Then
								MsgBox(msg9k, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Parents of Selections are/were married/partners")
								Label2.Text = "Search completed - please click on a name or select from the menu or toolbar"
								System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
							Else
								
								If UCase(zsex(secondp)) = "M" Then
									List5.Items.Add(nameitem & " - step-brother")
								Else
									List5.Items.Add(nameitem & " - step-sister")
								End If
							End If
							ms = 0
							checkspouse()
							Exit Sub
						End If
					Next 
				Next 
			End If
		End If
		
		
		
		'Partners/spouse searches
		
		If zsp(firstp) > 0 And zsp(secondp) > 0 Then
			For i1 = 1 To zsp(firstp)
				For j = 1 To zsp(secondp)
					If fams(i1, firstp) = fams(j, secondp) Then
						msg9k = Trim(forenm(firstp)) & " " & Trim(surnm(firstp)) & " and " & Trim(forenm(secondp)) & " " & Trim(surnm(secondp)) & " are/were married/partners."
						If ms = 52 Then
							MsgBox(msg9k, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Selections are/were married/partners")
							ms = 0
							Label2.Text = "Search completed - please click on a name or select from the menu or toolbar"
							System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
						Else
							
							List5.Items.Add(nameitem & " - partner or spouse")
						End If
						Exit Sub
					End If
				Next 
			Next 
		End If
		
		'find parent-in-law (including grandparent-in-law , etc.) of j
		
		If zsp(secondp) > 0 Then
			For j1 = 1 To zsp(secondp)
				For i1 = 1 To 255
					matsecondpsp(i1) = 0
				Next 
				If UCase(zsex(secondp)) = "M" Then
					matsecondpsp(1) = f(2, fams(j1, secondp))
				Else
					matsecondpsp(1) = f(1, fams(j1, secondp))
				End If
				
				For i1 = 1 To 127
					If matsecondpsp(i1) <> 0 Then
						If famc(matsecondpsp(i1)) <> 0 Then
							If f(1, famc(matsecondpsp(i1))) <> 0 Then matsecondpsp(i1 * 2) = f(1, famc(matsecondpsp(i1)))
							If f(2, famc(matsecondpsp(i1))) <> 0 Then matsecondpsp(i1 * 2 + 1) = f(2, famc(matsecondpsp(i1)))
						End If
					End If
				Next 
				
				
				For i1 = 1 To 255
					If matfirstp(i1) > 0 And matfirstp(i1) = matsecondpsp(1) Then
						b = Trim(forenm(firstp)) & " " & Trim(surnm(firstp)) & " "
						c = Trim(forenm(secondp)) & " " & Trim(surnm(secondp)) & " "
						marstatus = Trim(forenm(matsecondpsp(1))) & " " & Trim(surnm(matsecondpsp(1))) & " "
						Select Case i1
							Case 2 To 3
								If UCase(zsex(secondp)) = "M" Then
									If UCase(zsex(firstp)) = "M" Then
										If ms = 52 Then
											nchosref = MsgBox(c & "and " & b & "are stepfather and stepson" & vbLf & vbCr & vbLf & vbCr, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Direct ancestor by marriage")
										Else
											List5.Items.Add(nameitem & " - stepfather")
										End If
									Else
										If ms = 52 Then
											nchosref = MsgBox(c & "and " & b & "are stepfather and stepdaughter" & vbLf & vbCr & vbLf & vbCr, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Direct ancestor by marriage")
										Else
											List5.Items.Add(nameitem & " - stepfather")
										End If
									End If
								Else
									If UCase(zsex(firstp)) = "M" Then
										If ms = 52 Then
											nchosref = MsgBox(c & "and " & b & "are stepmother and stepson" & vbLf & vbCr & vbLf & vbCr, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Direct ancestor by marriage")
										Else
											List5.Items.Add(nameitem & " - stepmother")
										End If
									Else
										If ms = 52 Then
											nchosref = MsgBox(c & "and " & b & "are stepmother and stepdaughter" & vbLf & vbCr & vbLf & vbCr, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Direct ancestor by marriage")
										Else
											List5.Items.Add(nameitem & " - stepmother")
										End If
									End If
								End If
							Case 4 To 7
								If ms = 52 Then
									nchosref = MsgBox(marstatus & "- spouse/partner of " & c & "- and " & b & "are grandparent and grandchild" & vbLf & vbCr & vbLf & vbCr, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Direct ancestor by marriage")
								Else
									List5.Items.Add(nameitem & " - 'step'-grandparent")
								End If
							Case 8 To 15
								If ms = 52 Then
									nchosref = MsgBox(marstatus & "- spouse/partner of " & c & "- and " & b & "are great-grandparent and great-grandchild" & vbLf & vbCr & vbLf & vbCr, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Direct ancestor by marriage")
								Else
									List5.Items.Add(nameitem & " - 'step'-great-grandparent")
								End If
							Case 16 To 31
								If ms = 52 Then
									nchosref = MsgBox(marstatus & "- spouse/partner of " & c & "- and " & b & "are great-great-grandparent and great-great-grandchild" & vbLf & vbCr & vbLf & vbCr, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Direct ancestor by marriage")
								Else
									List5.Items.Add(nameitem & " - 'step'-great-great-grandparent")
								End If
							Case 32 To 63
								If ms = 52 Then
									nchosref = MsgBox(marstatus & "- spouse/partner of " & c & "- and " & b & "are 3-greats-grandparent and 3 greats-grandchild" & vbLf & vbCr & vbLf & vbCr, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Direct ancestor by marriage")
								Else
									List5.Items.Add(nameitem & " - 'step'-3-greats-grandparent")
								End If
							Case 64 To 127
								If ms = 52 Then
									nchosref = MsgBox(marstatus & "- spouse/partner of " & c & "- and " & b & "are 4-greats-grandparent and 4 greats-grandchild" & vbLf & vbCr & vbLf & vbCr, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Direct ancestor by marriage")
								Else
									List5.Items.Add(nameitem & " - 'step'-4-greats-grandparent")
								End If
							Case 128 To 255
								If ms = 52 Then
									nchosref = MsgBox(marstatus & "- spouse/partner of " & c & "- and " & b & "are 5-greats-grandparent and 5 greats-grandchild" & vbLf & vbCr & vbLf & vbCr, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Direct ancestor by marriage")
								Else
									List5.Items.Add(nameitem & " - 'step'-5 greats-grandparent")
								End If
						End Select
						ms = 0
						Label2.Text = "Search complete - please click on a name or select from menu or toolbar"
						System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
						Exit Sub
					End If
				Next 
				
				For i1 = 1 To 255
					If matsecondpsp(i1) > 0 And matsecondpsp(i1) = firstp Then
						b = Trim(forenm(firstp)) & " " & Trim(surnm(firstp)) & " "
						c = Trim(forenm(secondp)) & " " & Trim(surnm(secondp)) & " "
						marstatus = Trim(forenm(matsecondpsp(1))) & " " & Trim(surnm(matsecondpsp(1))) & " "
						Select Case i1
							Case 2 To 3
								If UCase(zsex(secondp)) = "M" Then
									If UCase(zsex(firstp)) = "M" Then
										If ms = 52 Then
											nchosref = MsgBox(b & "and " & c & "are father-in-law and son-in-law" & vbLf & vbCr & vbLf & vbCr, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Direct ancestor by marriage")
										Else
											List5.Items.Add(nameitem & " - son-in-law")
										End If
									Else
										If ms = 52 Then
											nchosref = MsgBox(b & "and " & c & "are mother-in-law and son-in-law" & vbLf & vbCr & vbLf & vbCr, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Direct ancestor by marriage")
										Else
											List5.Items.Add(nameitem & " - son-in-law")
										End If
									End If
								Else
									If UCase(zsex(firstp)) = "M" Then
										If ms = 52 Then
											nchosref = MsgBox(b & "and " & c & "are father-in-law and daughter-in-law" & vbLf & vbCr & vbLf & vbCr, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Direct ancestor by marriage")
										Else
											List5.Items.Add(nameitem & " - daughter-in-law")
										End If
									Else
										If ms = 52 Then
											nchosref = MsgBox(b & "and " & c & "are mother-in-law and daughter-in-law" & vbLf & vbCr & vbLf & vbCr, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Direct ancestor by marriage")
										Else
											List5.Items.Add(nameitem & " - daughter-in-law")
										End If
									End If
								End If
							Case 4 To 7
								If ms = 52 Then
									nchosref = MsgBox(b & "and " & marstatus & "- spouse/partner of " & c & "- are grandparent and grandchild" & vbLf & vbCr & vbLf & vbCr, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Direct ancestor by marriage")
								Else
									List5.Items.Add(nameitem & " - partner/spouse of a grandchild")
								End If
							Case 8 To 15
								If ms = 52 Then
									nchosref = MsgBox(b & "and " & marstatus & "- spouse/partner of " & c & "- are great-grandparent and great-grandchild" & vbLf & vbCr & vbLf & vbCr, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Direct ancestor by marriage")
								Else
									List5.Items.Add(nameitem & " - partner/spouse of a great-grandchild")
								End If
							Case 16 To 31
								If ms = 52 Then
									nchosref = MsgBox(b & "and " & marstatus & "- spouse/partner of " & c & "- are great-great-grandparent and great-great-grandchild" & vbLf & vbCr & vbLf & vbCr, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Direct ancestor by marriage")
								Else
									List5.Items.Add(nameitem & " - partner/spouse of a great-great-grandchild")
								End If
							Case 32 To 63
								If ms = 52 Then
									nchosref = MsgBox(b & "and " & marstatus & "- spouse/partner of " & c & "- are 3-greats-grandparent and 3 greats-grandchild" & vbLf & vbCr & vbLf & vbCr, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Direct ancestor by marriage")
								Else
									List5.Items.Add(nameitem & " - partner/spouse of a 3-greats-grandchild")
								End If
							Case 64 To 127
								If ms = 52 Then
									nchosref = MsgBox(b & "and " & marstatus & "- spouse/partner of " & c & "- are 4-greats-grandparent and 4 greats-grandchild" & vbLf & vbCr & vbLf & vbCr, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Direct ancestor by marriage")
								Else
									List5.Items.Add(nameitem & " - partner/spouse of a 4-greats-grandchild")
								End If
							Case 128 To 255
								If ms = 52 Then
									nchosref = MsgBox(b & "and " & marstatus & "- spouse/partner of " & c & "- are 5-greats-grandparent and 5 greats-grandchild" & vbLf & vbCr & vbLf & vbCr, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Direct ancestor by marriage")
								Else
									List5.Items.Add(nameitem & " - partner/spouse of a 5-greats-grandchild")
								End If
						End Select
						ms = 0
						Label2.Text = "Search complete - please click on a name or select from menu or toolbar"
						System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
						Exit Sub
					End If
				Next 
				
				
				For i1 = 1 To 255
					If matsecondpsp(i1) > 0 Then
						For j = 1 To 255
							If matsecondpsp(i1) = matfirstp(j) Then
								nameitem4 = UCase(zsex(firstp))
								nameitem5 = UCase(zsex(secondp))
								If j >= i1 Then
									iref = i1
									jref = j
									b = Trim(forenm(firstp)) & " " & Trim(surnm(firstp)) & " "
									c = Trim(forenm(secondp)) & " " & Trim(surnm(secondp)) & " "
									marstatus = Trim(forenm(matsecondpsp(1))) & " " & Trim(surnm(matsecondpsp(1))) & " "
									a = Trim(forenm(matfirstp(j))) & " " & Trim(surnm(matfirstp(j))) & " "
									nameitem4 = UCase(zsex(secondp))
									nameitem5 = UCase(zsex(firstp))
								Else
									jref = i1
									iref = j
									tempp = firstp
									firstp = secondp
									secondp = tempp
									b = Trim(forenm(firstp)) & " " & Trim(surnm(firstp)) & " "
									c = Trim(forenm(secondp)) & " " & Trim(surnm(secondp)) & " "
									marstatus = Trim(forenm(matsecondpsp(1))) & " " & Trim(surnm(matsecondpsp(1))) & " "
									a = Trim(forenm(matfirstp(j))) & " " & Trim(surnm(matfirstp(j))) & " "
								End If
								Select Case iref
									Case 2 To 3
										Select Case jref
											Case 2 To 3
												If j >= i1 Then
													If UCase(zsex(firstp)) = "M" Then
														If UCase(zsex(secondp)) = "M" Then
															msg3k = "parent"
															msg5k = "parent-in-law"
															msg6k = "brothers-in-law"
															cousindegree = " - brother-in-law"
														Else
															msg3k = "parent"
															msg5k = "parent-in-law"
															msg6k = "brother-in-law and sister-in-law"
															cousindegree = " - sister-in-law"
														End If
													Else
														If UCase(zsex(secondp)) = "M" Then
															msg3k = "parent"
															msg5k = "parent-in-law"
															msg6k = "sister-in-law and brother-in-law"
															cousindegree = " - brother-in-law"
														Else
															msg3k = "parent"
															msg5k = "parent-in-law"
															msg6k = "sisters-in-law"
															cousindegree = " - sister-in-law"
														End If
													End If
												Else
													If UCase(zsex(firstp)) = "M" Then
														If UCase(zsex(secondp)) = "M" Then
															msg3k = "parent-in-law"
															msg5k = "parent"
															msg6k = "brothers-in-law"
															cousindegree = " - brother-in-law"
														Else
															msg3k = "parent-in-law"
															msg5k = "parent"
															msg6k = "brother-in-law and sister-in-law"
															cousindegree = " - brother-in-law"
														End If
													Else
														If UCase(zsex(secondp)) = "M" Then
															msg3k = "parent-in-law"
															msg5k = "parent"
															msg6k = "sister-in-law and brother-in-law"
															cousindegree = " - sister-in-law"
														Else
															msg3k = "parent-in-law"
															msg5k = "parent"
															msg6k = "sisters-in-law"
															cousindegree = " - sister-in-law"
														End If
													End If
												End If
											Case 4 To 7
												If nameitem4 = "M" Then
													If nameitem5 = "M" Then
														msg3k = "parent"
														msg5k = "grandparent"
														msg6k = "uncle and nephew"
														If j < i1 Then
															cousindegree = " - partner/spouse of neice"
														Else
															cousindegree = " - uncle by marriage"
														End If
													Else
														msg3k = "parent"
														msg5k = "grandparent"
														msg6k = "uncle and neice"
														If j < i1 Then
															cousindegree = " - partner/spouse of nephew"
														Else
															cousindegree = " - uncle by marriage"
														End If
													End If
												Else
													If nameitem5 = "M" Then
														msg3k = "parent"
														msg5k = "grandparent"
														msg6k = "aunt and nephew"
														If j < i1 Then
															cousindegree = " - partner/spouse of neice"
														Else
															cousindegree = " - aunt by marriage"
														End If
													Else
														msg3k = "parent"
														msg5k = "grandparent"
														msg6k = "aunt and neice"
														If j < i1 Then
															cousindegree = " - partner/spouse of nephew"
														Else
															cousindegree = " - aunt by marriage"
														End If
													End If
												End If
											Case 8 To 15
												If nameitem4 = "M" Then
													If nameitem5 = "M" Then
														msg3k = "parent"
														msg5k = "great-grandparent"
														msg6k = "great-uncle and great-nephew"
														If j < i1 Then
															cousindegree = " - partner/spouse of great-neice"
														Else
															cousindegree = " - great-uncle by marriage"
														End If
													Else
														msg3k = "parent"
														msg5k = "great-grandparent"
														msg6k = "great-uncle and great-neice"
														If j < i1 Then
															cousindegree = " - partner/spouse of great-nephew"
														Else
															cousindegree = " - great-uncle by marriage"
														End If
													End If
												Else
													If nameitem5 = "M" Then
														msg3k = "parent"
														msg5k = "great-grandparent"
														msg6k = "great-aunt and great-nephew"
														If j < i1 Then
															cousindegree = " - partner/spouse of great-neice"
														Else
															cousindegree = " - great-aunt by marriage"
														End If
													Else
														msg3k = "parent"
														msg5k = "great-grandparent"
														msg6k = "great-aunt and great-neice"
														If j < i1 Then
															cousindegree = " - partner/spouse of great-nephew"
														Else
															cousindegree = " - great-aunt by marriage"
														End If
													End If
												End If
											Case 16 To 31
												If nameitem4 = "M" Then
													If nameitem5 = "M" Then
														msg3k = "parent"
														msg5k = "great-great-grandparent"
														msg6k = "great-great-uncle and great-great-nephew"
														If j < i1 Then
															cousindegree = " - partner/spouse of great-great-neice"
														Else
															cousindegree = " - great-great-uncle by marriage"
														End If
													Else
														msg3k = "parent"
														msg5k = "great-great-grandparent"
														msg6k = "great-great-uncle and great-great-neice"
														If j < i1 Then
															cousindegree = " - partner/spouse of great-great-nephew"
														Else
															cousindegree = " - great-great-uncle by marriage"
														End If
													End If
												Else
													If nameitem5 = "M" Then
														msg3k = "parent"
														msg5k = "great-great-grandparent"
														msg6k = "great-great-aunt and great-great-nephew"
														If j < i1 Then
															cousindegree = " - partner/spouse of great-great-neice"
														Else
															cousindegree = " - great-great-aunt by marriage"
														End If
													Else
														msg3k = "parent"
														msg5k = "great-great-grandparent"
														msg6k = "great-great-aunt and great-great-neice"
														If j < i1 Then
															cousindegree = " - partner/spouse of great-great-nephew"
														Else
															cousindegree = " - great-great-aunt by marriage"
														End If
													End If
												End If
											Case 32 To 63
												If nameitem4 = "M" Then
													If nameitem5 = "M" Then
														msg3k = "parent"
														msg5k = "3-greats-grandparent"
														msg6k = "3-greats-uncle and 3-greats-nephew"
														If j < i1 Then
															cousindegree = " - partner/spouse of 3-greats-neice"
														Else
															cousindegree = " - 3-greats-uncle by marriage"
														End If
													Else
														msg3k = "parent"
														msg5k = "3-greats-grandparent"
														msg6k = "3-greats-uncle and 3-greats-neice"
														If j < i1 Then
															cousindegree = " - partner/spouse of 3-greats-nephew"
														Else
															cousindegree = " - 3-greats-uncle by marriage"
														End If
													End If
												Else
													If nameitem5 = "M" Then
														msg3k = "parent"
														msg5k = "3-greats-grandparent"
														msg6k = "3-greats-aunt and 3-greats-nephew"
														If j < i1 Then
															cousindegree = " - partner/spouse of 3-greats-neice"
														Else
															cousindegree = " - 3-greats-aunt by marriage"
														End If
													Else
														msg3k = "parent"
														msg5k = "3-greats-grandparent"
														msg6k = "3-greats-aunt and 3-greats-neice"
														If j < i1 Then
															cousindegree = " - partner/spouse of 3-greats-nephew"
														Else
															cousindegree = " - 3-greats-aunt by marriage"
														End If
													End If
												End If
											Case 64 To 127
												If nameitem4 = "M" Then
													If nameitem5 = "M" Then
														msg3k = "parent"
														msg5k = "4-greats-grandparent"
														msg6k = "4-greats-uncle and 4-greats-nephew"
														If j < i1 Then
															cousindegree = " - partner/spouse of 4-greats-neice"
														Else
															cousindegree = " - 4-greats-uncle by marriage"
														End If
													Else
														msg3k = "parent"
														msg5k = "4-greats-grandparent"
														msg6k = "4-greats-uncle and 4-greats-neice"
														If j < i1 Then
															cousindegree = " - partner/spouse of 4-greats-nephew"
														Else
															cousindegree = " - 4-greats-uncle by marriage"
														End If
													End If
												Else
													If nameitem5 = "M" Then
														msg3k = "parent"
														msg5k = "4-greats-grandparent"
														msg6k = "4-greats-aunt and 4-greats-nephew"
														If j < i1 Then
															cousindegree = " - partner/spouse of 4-greats-neice"
														Else
															cousindegree = " - 4-greats-aunt by marriage"
														End If
													Else
														msg3k = "parent"
														msg5k = "4-greats-grandparent"
														msg6k = "4-greats-aunt and 4-greats-neice"
														If j < i1 Then
															cousindegree = " - partner/spouse of 4-greats-nephew"
														Else
															cousindegree = " - 4-greats-aunt by marriage"
														End If
													End If
												End If
											Case 128 To 255
												If nameitem4 = "M" Then
													If nameitem5 = "M" Then
														msg3k = "parent"
														msg5k = "5-greats-grandparent"
														msg6k = "5-greats-uncle and 5-greats-nephew"
														If j < i1 Then
															cousindegree = " - partner/spouse of 5-greats-neice"
														Else
															cousindegree = " - 5-greats-uncle by marriage"
														End If
													Else
														msg3k = "parent"
														msg5k = "5-greats-grandparent"
														msg6k = "5-greats-uncle and 5-greats-neice"
														If j < i1 Then
															cousindegree = " - partner/spouse of 5-greats-nephew"
														Else
															cousindegree = " - 5-greats-uncle by marriage"
														End If
													End If
												Else
													If nameitem5 = "M" Then
														msg3k = "parent"
														msg5k = "5-greats-grandparent"
														msg6k = "5-greats-aunt and 5-greats-nephew"
														If j < i1 Then
															cousindegree = " - partner/spouse of 5-greats-neice"
														Else
															cousindegree = " - 5-greats-aunt by marriage"
														End If
													Else
														msg3k = "parent"
														msg5k = "5-greats-grandparent"
														msg6k = "5-greats-aunt and 5-greats-neice"
														If j < i1 Then
															cousindegree = " - partner/spouse of 5-greats-nephew"
														Else
															cousindegree = " - 5-greats-aunt by marriage"
														End If
													End If
												End If
										End Select
									Case 4 To 7
										Select Case jref
											Case 4 To 7
												msg3k = "grandparent"
												msg5k = "grandparent"
												msg6k = "first cousins"
												cousindegree = " - partner/spouse of first cousin"
											Case 8 To 15
												msg3k = "grandparent"
												msg5k = "great-grandparent"
												msg6k = "first cousins once removed"
												cousindegree = " - partner/spouse of first cousin once removed"
											Case 16 To 31
												msg3k = "grandparent"
												msg5k = "great-great-grandparent"
												msg6k = "first cousins twice removed"
												cousindegree = " - partner/spouse of first cousin twice removed"
											Case 32 To 63
												msg3k = "grandparent"
												msg5k = "3-greats-grandparent"
												msg6k = "first cousins three-times removed"
												cousindegree = " - partner/spouse of first cousin 3-times removed"
											Case 64 To 127
												msg3k = "grandparent"
												msg5k = "4-greats-grandparent"
												msg6k = "first cousins four-times removed"
												cousindegree = " - partner/spouse of first cousin 4-times removed"
											Case 128 To 255
												msg3k = "grandparent"
												msg5k = "5-greats-grandparent"
												msg6k = "first cousins five-times removed"
												cousindegree = " - partner/spouse of first cousin 5-times removed"
										End Select
									Case 8 To 15
										Select Case jref
											Case 8 To 15
												msg3k = "great-grandparent"
												msg5k = "great-grandparent"
												msg6k = "second cousins"
												cousindegree = " - partner/spouse of second cousin"
											Case 16 To 31
												msg3k = "great-grandparent"
												msg5k = "great-great-grandparent"
												msg6k = "second cousins once removed"
												cousindegree = " - partner/spouse of second cousin once removed"
											Case 32 To 63
												msg3k = "great-grandparent"
												msg5k = "3-greats-grandparent"
												msg6k = "second cousins twice removed"
												cousindegree = " - partner/spouse of second cousin twice removed"
											Case 64 To 127
												msg3k = "great-grandparent"
												msg5k = "4-greats-grandparent"
												msg6k = "second cousins three-times removed"
												cousindegree = " - partner/spouse of second cousin 3-times removed"
											Case 128 To 255
												msg3k = "great-grandparent"
												msg5k = "5-greats-grandparent"
												msg6k = "second cousins four-times removed"
												cousindegree = " - partner/spouse of second cousin 4-times removed"
										End Select
									Case 16 To 31
										Select Case jref
											Case 16 To 31
												msg3k = "great-great-grandparent"
												msg5k = "great-great-grandparent"
												msg6k = "third cousins"
												cousindegree = " - partner/spouse of third cousin"
											Case 32 To 63
												msg3k = "great-great-grandparent"
												msg5k = "3-greats-grandparent"
												msg6k = "third cousins once removed"
												cousindegree = " - partner/spouse of third cousin once removed"
											Case 64 To 127
												msg3k = "great-great-grandparent"
												msg5k = "4-greats-grandparent"
												msg6k = "third cousins twice removed"
												cousindegree = " - partner/spouse of third cousin twice removed"
											Case 128 To 255
												msg3k = "great-great-grandparent"
												msg5k = "5-greats-grandparent"
												msg6k = "third cousins three-times removed"
												cousindegree = " - partner/spouse of third cousin 3-times removed"
										End Select
									Case 32 To 63
										Select Case jref
											Case 32 To 63
												msg3k = "3-greats-grandparent"
												msg5k = "3-greats-grandparent"
												msg6k = "fourth cousins"
												cousindegree = " - partner/spouse of fourth cousin"
											Case 64 To 127
												msg3k = "3-greats-grandparent"
												msg5k = "4-greats-grandparent"
												msg6k = "fourth cousins once removed"
												cousindegree = " - partner/spouse of fourth cousin once removed"
											Case 128 To 255
												msg3k = "3-greats-grandparent"
												msg5k = "5-greats-grandparent"
												msg6k = "fourth cousins twice removed"
												cousindegree = " - partner/spouse of fourth cousin twice removed"
										End Select
									Case 64 To 127
										Select Case jref
											Case 64 To 127
												msg3k = "4-greats-grandparent"
												msg5k = "4-greats-grandparent"
												msg6k = "fifth cousins"
												cousindegree = " - partner/spouse of fifth cousin"
											Case 128 To 255
												msg3k = "4-greats-grandparent"
												msg5k = "5-greats-grandparent"
												msg6k = "fifth cousins once removed"
												cousindegree = " - partner/spouse of fifth cousin once removed"
										End Select
									Case 128 To 255
										Select Case jref
											Case 128 To 255
												msg3k = "5-greats-grandparent"
												msg5k = "5-greats-grandparent"
												msg6k = "sixth cousins"
												cousindegree = " - partner/spouse of sixth cousin"
										End Select
								End Select
								If ms = 52 Then
									If iref < 4 And jref < 4 Then
										nchosref = MsgBox("Common ancestor " & a & "is " & msg3k & " of " & b & "and " & msg5k & " of " & c & vbLf & vbCr & vbLf & vbCr & b & "and " & c & "are thus " & msg6k & "." & vbLf & vbCr & vbLf & vbCr, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Family link by marriage")
									Else
										If j >= i1 Then
											nchosref = MsgBox("Common ancestor " & a & "is " & msg3k & " of " & marstatus & "- spouse of " & c & "- and " & msg5k & " of " & b & vbLf & vbCr & vbLf & vbCr & c & "and " & b & "are thus " & msg6k & " (by marriage)." & vbLf & vbCr & vbLf & vbCr, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Family link by marriage")
										Else
											nchosref = MsgBox("Common ancestor " & a & "is " & msg3k & " of " & c & "and " & msg5k & " of " & marstatus & "- spouse of " & b & vbLf & vbCr & vbLf & vbCr & c & "and " & b & "are thus " & msg6k & " (by marriage)." & vbLf & vbCr & vbLf & vbCr, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Family link by marriage")
										End If
									End If
									ms = 0
									Label2.Text = "Search complete - please click on a name or select from menu or toolbar"
									System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
									Exit Sub
								Else
									List5.Items.Add(nameitem & cousindegree)
									Exit Sub
								End If
							End If
						Next 
					End If
				Next 
			Next 
		End If
		
		listclick2()
		
	End Sub
End Class
