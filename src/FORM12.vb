' Finds people in the main form's visible list (List3 if shown, otherwise List2) and jumps to a
' chosen match. Find fills lstfound with the text of each match and, in step, lsthidden with that
' match's index in the source list, so both lists share positions. Go To reads the stored index at
' the selected position, selects that row in Form1's list and calls Form1's double-click handler
' for it. Double-clicking a result runs Go To, and each activation recentres the dialog and
' selects the search text.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Friend Class Form12
	Inherits System.Windows.Forms.Form
	
	Private Sub cmdcancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdcancel.Click
		
		' Close, not Hide, ends this dialog (here and in Go To): under Mono a dialog ended by Hide
		' leaves the main window disabled.
		Me.Close()
		
	End Sub
	
	
	Private Sub cmdfind_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdfind.Click
		
		Dim A, i As Short
		Dim m As String
		Dim n(8) As String
		
		On Error Resume Next
		lstfound.Items.Clear()
		lsthidden.Items.Clear()
		Label2.Text = ""
		' Uppercasing here lets the word search below match the uppercased list entries regardless
		' of case.
		m = UCase(Trim(txtsearch.Text))
		If m = "" Then Exit Sub
		
		' Val reads a leading number and skips spaces, so "42 SMITH" has a value of 42 and is
		' searched as ID 42, not by its words.
		If Val(m) > 0 Then
			If Form1.List3.Visible = True Then
				For j = 0 To Form1.List3.Items.Count - 1
					' In List3 the ID is the entry's last five characters, so an entry ending
					' "00042" matches 42. In List2 it is the entry's leading number.
					If Val(Microsoft.VisualBasic.Right(Form1.List3.Items.Item(j).ToString, 5)) = Val(m) Then
						lstfound.Items.Add(Form1.List3.Items.Item(j).ToString)
						' The index is stored as text at the same position as the match, which Go
						' To relies on.
						lsthidden.Items.Add(CStr(j))
					End If
				Next 
			Else
				For j = 0 To Form1.List2.Items.Count - 1
					If Val(Form1.List2.Items.Item(j).ToString) = Val(m) Then
						lstfound.Items.Add(Form1.List2.Items.Item(j).ToString)
						lsthidden.Items.Add(CStr(j))
					End If
				Next 
			End If
			
		Else
			
			'pull out individual words into an array.   limit to 6 words.
			i = 1
			' Splits the text into n(1) to n(i). For example, "JOHN SMITH" gives n(1)="JOHN",
			' n(2)="SMITH" and i=2. After six splits the remainder, spaces and all, becomes n(7).
			Do While InStr(m, " ") > 1 And i < 7
				n(i) = Microsoft.VisualBasic.Left(m, InStr(m, " ") - 1)
				m = Mid(m, InStr(m, " ") + 1)
				i = i + 1
			Loop 
			n(i) = m
			If My.Forms.Form1.List3.Visible = True Then
				For j = 0 To My.Forms.Form1.List3.Items.Count - 1
					For A = 1 To i
						' An entry matches only if it contains every word, anywhere and in any
						' order. The first missing word skips the Add.
						If InStr(UCase(My.Forms.Form1.List3.Items.Item(j).ToString), n(A)) = 0 Then GoTo 1100
					Next A
					lstfound.Items.Add(Form1.List3.Items.Item(j).ToString)
					lsthidden.Items.Add(CStr(j))
1100: 
				Next j
			Else
				For j = 0 To My.Forms.Form1.List2.Items.Count - 1
					For A = 1 To i
						If InStr(UCase(My.Forms.Form1.List2.Items.Item(j).ToString), n(A)) = 0 Then GoTo 1300
					Next A
					lstfound.Items.Add(Form1.List2.Items.Item(j).ToString)
					lsthidden.Items.Add(CStr(j))
1300: 
				Next j
			End If
			
		End If
		If lstfound.Items.Count = 0 Then
			Label2.Text = "Sorry, no matches found"
		Else
			
			Label2.Text = ""
		End If
		
	End Sub
	
	
	Private Sub cmdgoto_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdgoto.Click
		
		On Error Resume Next
        If lstfound.Items.Count = 0 Then Exit Sub
        ' A single result is selected automatically. With several, the user must pick one first.
        If lstfound.Items.Count = 1 Then
            lstfound.SelectedIndex() = 0
            lsthidden.SelectedIndex() = 0
        Else
            If lstfound.SelectedIndex() = -1 Then
                Label2.Text = "Please select an item above, and then click 'Go To'"
                Exit Sub
            End If
        End If

		' Aligning lsthidden with the chosen result makes its Text the source-list index stored by
		' Find.
		lsthidden.SelectedIndex() = lstfound.SelectedIndex()
		Label2.Text = ""
		' lsthidden is still read after Close, and Form1's handler runs after this dialog has
		' closed.
		Me.Close()
		
		If Form1.List3.Visible = True Then
			' Selects the original row and then calls Form1's handler as if that row were
			' double-clicked.
			Form1.List3.SelectedIndex() = Val(lsthidden.Text)
			'Call sub based on double-click
			Form1.list3_DoubleClick(Form1.List3, New System.EventArgs())
		Else
			Form1.List2.SelectedIndex() = Val(lsthidden.Text)
			Call Form1.list2_DoubleClick(Form1.List2, New System.EventArgs())
		End If
		
	End Sub
	
	Private Sub Form12_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		
		On Error Resume Next
		' Centres the dialog on the primary screen each time it is activated, working in twips and
		' converting back to pixels.
		Me.Left = VB6.TwipsToPixelsX(0.5 * (VB6.PixelsToTwipsX(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width) - VB6.PixelsToTwipsX(Me.Width)))
		Me.Top = VB6.TwipsToPixelsY(0.5 * (VB6.PixelsToTwipsY(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) - VB6.PixelsToTwipsY(Me.Height)))
		' Selecting the whole previous search lets the user's typing replace it.
		txtsearch.SelectionStart = 0
		txtsearch.SelectionLength = Len(txtsearch.Text)
		txtsearch.Focus()
		
	End Sub
	
	Private Sub lstfound_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstfound.DoubleClick
		
        ' Double-clicking a result behaves exactly like clicking Go To.
        cmdgoto_Click(cmdgoto, New System.EventArgs())
		
	End Sub
    Public Sub mnufind_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnufind.Click

        ' The three paragraphs are joined with blank lines into one help message box.
        Dim A As String = "Use this form to find an individual in your file.   You can use this facility to " & "simply move around the background list, or as part of checking relationships, or selecting the root person for trees."
        Dim B As String = "Type an ID number or a person's name in the upper box.  You cannot use 'wild' characters, but you don't have to use complete names.   Your search text is not case-sensitive.   " & "When you click on 'Find', Teltaro searches your file for matches.   Any entries which include all of your search text will appear in the box lower down the form."
        Dim C As String = "If just one entry appears in the lower box, just click on 'Go To' to select that person.   If more than one entry appears, highlight one of the entries and then click on 'Go To'. " & "If you choose the wrong entry, just click on 'Find' in the 'Actions' menu, again (or click on the binoculars icon), to re-display the list."
        MsgBox(A & vbLf & vbLf & B & vbLf & vbLf & C, , "Using the Find/Go To Facility   ")

    End Sub

    Private Sub MainMenu1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles MainMenu1.ItemClicked

    End Sub
End Class
