Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Module MODULE1B
	'Module containing common variable declarations for utilities based on teltaro4
	
	'For allocating and updating data

	'Name of current function
	
	'Identifies marriage currently in play on form4
	' Please note the ancestory is male-female

	'Variables used to collect name components for text box output
	
	Public Sub list4update()
		
		On Error GoTo noroots
		
		'Updates list4, with list of root nodes
		'Add root nodes to list4
		Form1.List4.Items.Clear()
		
		'If there are no individuals in database then do nothing
		If flast > 0 Then 
			
			'Output text
			Form1.List4.Font = Microsoft.VisualBasic.Compatibility.VB6.FontChangeItalic(Form1.List4.Font, True)
			Form1.List4.Items.Add("  'Root' (earliest) people in database are:")
			Form1.List4.Font = Microsoft.VisualBasic.Compatibility.VB6.FontChangeItalic(Form1.List4.Font, False)
			'
			' ** Root node ** is an individual with both parents unknown
			Dim j As Short
			For j = 1 To flast
				' A missing parent is stored as 0, so famc(0) gets read here; such a parent only
				' counts as unknown while famc(0) stays 0. Only families with at least one child
				' are listed.
				If famc(f(1, j)) = 0 And famc(f(2, j)) = 0 And ch(j) > 0 Then 
					
					'Add name to list of root nodes on List4
					Dim mname As String
					If f(1, j) = 0 Then 
						
						If f(2, j) = 0 Then 
							
							mname = Trim(surnm(f(3, j))) & ", " & Trim(forenm(f(3, j))) & " [" & CStr(f(3, j)) & "]"
						Else
							
							mname = Trim(surnm(f(2, j))) & ", " & Trim(forenm(f(2, j))) & " [" & CStr(f(2, j)) & "]"
						End If
					ElseIf f(2, j) = 0 Then 
						
						mname = Trim(surnm(f(1, j))) & ", " & Trim(forenm(f(1, j))) & " [" & CStr(f(1, j)) & "]"
					ElseIf Len(Trim(surnm(f(2, j))) & Trim(forenm(f(2, j)))) < 2 Then 
						
						mname = Trim(surnm(f(1, j))) & ", " & Trim(forenm(f(1, j))) & " [" & CStr(f(1, j)) & "]"
					ElseIf Len(Trim(surnm(f(1, j))) & Trim(forenm(f(1, j)))) < 2 Then 
						
						mname = Trim(surnm(f(2, j))) & ", " & Trim(forenm(f(2, j))) & " [" & CStr(f(2, j)) & "]"
					Else
						
						mname = Trim(surnm(f(1, j))) & ", " & Trim(forenm(f(1, j))) & " [" & CStr(f(1, j)) & "] and " & Trim(surnm(f(2, j))) & ", " & Trim(forenm(f(2, j))) & " [" & CStr(f(2, j)) & "]"
					End If
					
					'Display name of root node
					Form1.List4.Items.Add(mname)
				End If
				
			Next j
		End If
		Form1.List4.Visible = True
		Form1.List4.SendToBack()
		Exit Sub
' Any error leaves List4 partly filled and not made visible.
noroots: 
		
	End Sub
	Public Sub GetRecentFiles()
		
		'Procedure collects recent files from registry and adds them to recent files list
		'It then checks if any of the recent files has already been selected by the user
		Dim mysettings(,) As String
		Dim i As Short
		
		'
		'Read in mru list from fenvifen in registry current user, most recently used at top
		'
		'Error trap where there are no existing settings in registry
		
		On Error GoTo errhand
		If IsNothing(GetSetting("HKEY_CURRENT_USER\Fenvifen", "Recent Files", "RecentFile1", "")) Then GoTo oldskoolteltaro4
		' GetAllSettings returns Nothing for a missing section, so UBound below raises an error
		' and errhand resumes at the teltaro4 settings.
		mysettings = GetAllSettings("HKEY_CURRENT_USER\" & "Fenvifen", "Recent Files")
		
		For i = 0 To UBound(mysettings, 1)
			Form1._mnurecentfile_0.Visible = True
			' Column 1 holds the stored file name and column 0 the key. Menu slot 0 is the header,
			' so entries start at index 1.
			Form1.mnurecentfile(i + 1).Text = mysettings(i, 1)
			Form1.mnurecentfile(i + 1).Visible = True
			
			Form1.mnumyfiles(i + 1).Text = mysettings(i, 1)
			Form1.mnumyfiles(i + 1).Visible = True
			
		Next i
		Exit Sub
		
oldskoolteltaro4: 
		'
		'Search for earlier settings in teltaro4
		'
		
		On Error GoTo errhand2
		
		If IsNothing(GetSetting("Teltarov4", "Recent Files", "RecentFile1", "")) Then Exit Sub
		mysettings = GetAllSettings("Teltarov4", "Recent Files")
		
		For i = 0 To UBound(mysettings, 1)
			Form1._mnurecentfile_0.Visible = True
			Form1.mnurecentfile(i + 1).Text = mysettings(i, 1)
			Form1.mnurecentfile(i + 1).Visible = True
			
			Form1.mnumyfiles(i + 1).Text = mysettings(i, 1)
			Form1.mnumyfiles(i + 1).Visible = True
			
		Next i
		Exit Sub
		
errhand: 
		Resume oldskoolteltaro4
		
errhand2: 
		
	End Sub
	
	Public Sub UpdateFileMenu(ByRef Filename As String)
		
		'Procedure to update File menu with latest opened file
		'Updates the saved settings in registry first, then the File menu.  Prevents the same file being saved twice in the saved history
		Dim IsOnList As Short
		'Test if that file has already been recently opened
		IsOnList = OnRecentFilesList(Filename)
		
		'If the file is not on the recent files list, then write to the list
		If Not IsOnList Then WriteRecentFiles((Filename))
		
		'Refresh the recent files menu from the registry
		GetRecentFiles()
		
	End Sub
	
	Public Sub WriteRecentFiles(ByRef OpenFileName As String)
		
		'Set up new file name array using FileName
		'Update registry, if more than 4 recent entries, the last recent is overwritten
		
		On Error GoTo errwrite
		
		Dim X As Short
		Dim Filelist, FileName As String
		' Shift from the bottom up so each entry is copied before it is overwritten: 3 goes to 4,
		' then 2 to 3, then 1 to 2. The old RecentFile4 is dropped, so at most four entries are
		' kept.
		For X = 3 To 1 Step -1
			FileName = "RecentFile" & CStr(X)
			Filelist = GetSetting("HKEY_CURRENT_USER\" & "Fenvifen", "Recent Files", FileName, "")
			If Filelist <> "" Then SaveSetting("HKEY_CURRENT_USER\" & "Fenvifen", "Recent Files", "RecentFile" & CStr(X + 1), Filelist)
		Next 
		
		SaveSetting("HKEY_CURRENT_USER\" & "Fenvifen", "Recent Files", "RecentFile1", OpenFileName)
		
		' The same list is written under the teltaro4 name, which keeps the fallback read in
		' GetRecentFiles current.
		For X = 3 To 1 Step -1
			FileName = "RecentFile" & CStr(X)
			Filelist = GetSetting("Teltarov4", "Recent Files", FileName, "")
			If Filelist <> "" Then SaveSetting("Teltarov4", "Recent Files", "RecentFile" & CStr(X + 1), Filelist)
		Next 
		
		SaveSetting("Teltarov4", "Recent Files", "RecentFile1", OpenFileName)
		Exit Sub
		
errwrite: 
		
	End Sub
	
	Public Function OnRecentFilesList(ByRef Filename As String) As Short
		
		'Tests existing list of recent files to see if OnRecentFilesList
		
		Dim i As Short
		' This compares against the menu captions, not the registry, so it depends on
		' GetRecentFiles having run. The match is exact and case-sensitive.
		For i = 1 To 4
			If Form1.mnurecentfile(i).Text = Filename Then
				'Tests if FileName() is aleady in the list of recent files.
				OnRecentFilesList = True
				Exit Function
			End If
		Next i
		OnRecentFilesList = False
		
	End Function
	Public Sub list23update(ByRef i As Short)
		
		On Error Resume Next
		' Updates List2 with the name of the subject hilighted in list 1
		' Updates List 3 with birth date
		
		Dim mname As String
		' ms is kept aside as -1 while the lists change, so their handlers don't act on the
		' selection change.
		Dim keepms As Short = ms
		ms = -1
		mname = CStr(i) & " " & foresur(i)
		Form1.List2.Items.Add(mname)
		' The parts are fixed-length strings, so each value is padded or cut to its width, which
		' keeps the List3 columns aligned.
		part1.Value = surfore(i)
		' The birth date is preferred and the death date is used only when there is no birth date.
		' A value that starts with a null character counts as empty.
		If Len(RTrim(birthd(i))) > 0 AndAlso Asc(Left(birthd(i), 1)) > 0 Then
			part2.Value = "b " & RTrim(birthd(i))
		ElseIf Len(RTrim(deathd(i))) > 0 AndAlso Asc(Left(deathd(i), 1)) > 0 Then 
			part2.Value = "d " & RTrim(deathd(i))
		Else
			part2.Value = ""
		End If
		part3.Value = CStr(i)
		mname = part1.Value & " " & part2.Value & " " & part3.Value
		Form1.List3.Items.Add(mname)
		
		'Update List 4 - root nodes
		list4update()
		ms = keepms
		
	End Sub
	
	Public Sub form3clear()
		
		On Error Resume Next
		Form3exp.Text1.Text = ""
		Form3exp.Text2.Text = ""
		Form3exp.Text3.Text = ""
		Form3exp.Text4.Text = ""
		Form3exp.Text5.Text = ""
		Form3exp.Text6.Text = ""
		Form3exp.Text7.Text = ""
		Form3exp.Text8.Text = ""
		Form3exp.Text14.Text = ""
		Form3exp.Text9.Text = ""
		Form3exp.Text11.Text = ""
		Form3exp.Text13.Text = ""
		Form3exp.Text12.Text = ""
		Form3exp.Text10.Text = ""
		Form3exp.Text15.Text = ""
		Form3exp.Text16.Text = ""
		Form3exp.Label2.Text = ""
		Form3exp.Option1.Checked = "False"
		Form3exp.Option2.Checked = False
		
	End Sub
	
	
	Public Sub form3familybuttons()
		
		On Error Resume Next
		'Regulates display of buttons in form 3 which are dependent on number of families
		If Form3exp.List1.Items.Count = 0 Then
			
			Form3exp.Command7.Visible = False
			Form3exp.Command3.Enabled = False
			Form3exp.Command6.Enabled = False
			Form3exp.Frame5.Visible = True
			
		ElseIf Form3exp.List1.Items.Count = 1 Then 
			
			Form3exp.Command7.Visible = False
			Form3exp.Command3.Enabled = True
			Form3exp.Command6.Enabled = True
			Form3exp.Frame5.Visible = False
			
		Else
			
			' The family chooser is shown only when there are two or more families.
			Form3exp.Command7.Visible = True
			Form3exp.Command3.Enabled = True
			Form3exp.Command6.Enabled = True
			Form3exp.Frame5.Visible = False
			
		End If
		
	End Sub
	
	Public Sub form4childbuttons()
		On Error Resume Next
		
		If Form3exp.List1.Items.Count = 0 Then
			
			Form3exp.cmdadd.Enabled = False
			Form3exp.Frame5.Visible = True
			
		Else
			
			Form3exp.cmdadd.Enabled = True
			Form3exp.Frame5.Visible = False
			
		End If
		
		If Form3exp.childlist.Items.Count = 0 Then
			
			Form3exp.cmdchild.Visible = False
			Form3exp.cmdreorder.Visible = False
			Form3exp.cmdadopt.Enabled = False
			Form3exp.cmddelete.Enabled = False
			
		ElseIf Form3exp.childlist.Items.Count = 1 Then 
			
			Form3exp.cmdchild.Text = "Show Child's Details"
			Form3exp.cmdchild.Visible = True
			Form3exp.cmdchild.Enabled = True
			Form3exp.cmdreorder.Visible = False
			Form3exp.cmdadopt.Enabled = True
			Form3exp.cmddelete.Enabled = True
			
		Else
			
			Form3exp.cmdchild.Text = "Show details for selected child"
			Form3exp.cmdchild.Visible = True
			Form3exp.cmdchild.Enabled = True
			Form3exp.cmdreorder.Visible = True
			Form3exp.cmdadopt.Enabled = True
			Form3exp.cmddelete.Enabled = True
			
		End If
	End Sub
	Public Sub amendperson(ByRef parentpos As Short)
		
		On Error Resume Next
		' This reallocates a person with subject in family marfam to a new family with individual idsel.
		' Updates family marfam, arrays f(.,.) and s(.,.)
		
		f(parentpos, marfam) = idsel
		
		'Now remove person subj from information about marriage family marfam . Father is parentpos (idspouse or idsel)
		Dim l1 As String
		'Make position of spouse last in list of spouse idspouse marriage families
		If fams(zsp(idspouse), idspouse) = marfam Then
			'If marriage is last in list then simply reduce number of spouses of idspouse
			zsp(idspouse) = zsp(idspouse) - 1
		Else
			'Otherwise, find the position of current marriage in idspouse's list and move data up the list
			Dim x1, y1 As Short
			' The last position was handled above, so the search stops one short of it. Later
			' entries move up one place and keep their order.
			For x1 = 1 To zsp(idspouse) - 1
				If fams(x1, idspouse) = marfam Then
					For y1 = x1 To zsp(idspouse) - 1
						fams(y1, idspouse) = fams(y1 + 1, idspouse)
					Next y1
					zsp(idspouse) = zsp(idspouse) - 1
					Exit For
				End If
			Next x1
		End If
		
		' This loop uses the module-level j, so the value a caller had in j is overwritten.
		For j = 1 To zsp(subj)
			l1 = CStr(fams(j, subj)) & "    " & RTrim(forenm(f(parentpos, fams(j, subj)))) & " " & RTrim(surnm(f(parentpos, fams(j, subj))))
		Next j
		
		'Immediate updating of Form 9  to reflect the tempory changes to the database before "save pressed"
		Form9.Hide()
		
		' famlbl must begin with the family number, because Val reads only the leading digits.
		form4display((Val(Form4.famlbl.Text)))
		
	End Sub
	' The introductory version's size limit, for every path that enters a person: from 41 people on
	' the entry is refused with the message and the about box, and True is returned.
	Public Function introlimit() As Boolean
		If intro = "true" And ilast > 40 Then
			MsgBox("You have reached the file size limit for the introductory version;  if you wish to enter more individuals you must register your copy", MsgBoxStyle.Information, "Introductory Version")
			Form1.mnuhelpabout_Click(Form1.mnuhelpabout, New System.EventArgs())
			introlimit = True
		End If
	End Function
	Public Sub newspouse(ByRef sexcode As String, ByRef subjpos As Short, ByRef spousepos As Short)
		
		' If sexcode="M" add new male individual with zsex(idsel)="M"
		' If sexcode="F" add new female individual with zsex(idsel)="F"
		
		' If task="malespouse" then individual with idsel is new husband and he adds to list1 a new spouse
		' If task="femalespouse" then individual with idsel is new wife and she adds to list1 a new spouse
		' If task="malespouse from add parents" then individual with idsel is new father
		' If task="femalespouse from add parents" then individual with idsel is new mother
		' If task="malespouse from newfamily" then individual with idsel is new father
		' If task="femalespouse from newfamily" then individual with idsel is new mother
		
		On Error Resume Next
		idsel = ilast + 1
		' The size check runs before anything is written at index idsel.
		If ilast + 1 >= UBound(famc) Then enlargefamc()
		forenm(idsel) = "?"
		zsex(idsel) = sexcode
		surnm(idsel) = " "
		birthd(idsel) = " "
		deathd(idsel) = " "
		
		' For these tasks no family is made. ilast is still raised so the reserved number is not
		' handed out again.
		If task = "malespouse from add parents" Or task = "femalespouse from add parents" Or task = "malespouse from newfamily" Or task = "femalespouse from newfamily" Then
			' do not add anyone to the database yet
			' just reserve number idsel
			idcreate = idsel
			ilast = ilast + 1
			Exit Sub
		End If
		
		'these lines are required elsewhere to be up to date immediately
		ilast = ilast + 1
		
		' Label2 must hold the subject's number. Val gives 0 for empty text.
		subj = Val(Form3exp.Label2.Text)
		zsp(subj) = zsp(subj) + 1
		' The new family number is flast + 1 because flast is only raised below. Both partners get
		' the same number.
		fams(zsp(subj), subj) = (flast + 1)
		'family with husband subj.  the actual wife is unknown, only the code in archive
		
		
		'here idsel and subj share the new family
		zsp(idsel) = zsp(idsel) + 1
		fams(zsp(idsel), idsel) = flast + 1
		
		If flast + 1 >= UBound(ch) Then enlargech()
		' After this, flast is the new family, so the f writes below fill it in.
		MODULE1B.flast = flast + 1
		f(subjpos, flast) = subj
		f(spousepos, flast) = idsel
		
		Dim mname As String
		mname = CStr(flast) & "    " & RTrim(forenm(idsel)) & " " & RTrim(surnm(idsel))
		If task = "malespouse" Or task = "femalespouse" Then
			Form3exp.List1.Items.Add((mname))
			' The new family is selected so that it becomes the current one in List1.
			Form3exp.List1.SelectedIndex = Form3exp.List1.Items.Count - 1
		End If
		
		idcreate = idsel
		
	End Sub
End Module
