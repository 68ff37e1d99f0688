' Fills the setup dialog from the shared options array and the margin, printer and font-size
' globals, then shows it modally. The work runs in three sections, each with its own error
' handler. Errors in the first two sections are handled and the code continues at the next
' statement. An error in the last section shows a message box and ends the sub without opening the
' dialog. Callers must have options, the margins and the font sizes loaded before calling.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Partial Module MODULE1B
	
	
	Public Sub opensetup()
		
		' Changing the cursor is cosmetic, so any failure here is ignored.
		On Error Resume Next
		
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		
		On Error GoTo ErrHandler
		' Both sample labels use the font name in options(5). The same value is shown later in
		' Label13 and Label6.
		formsetup.Label7.Font = VB6.FontChangeName(formsetup.Label7.Font, CStr(options(5)))
		formsetup.Label8.Font = VB6.FontChangeName(formsetup.Label8.Font, CStr(options(5)))
		
		
		formsetup.Label7.Font = VB6.FontChangeSize(formsetup.Label7.Font, CSng(titlefontsize))
		formsetup.Label8.Font = VB6.FontChangeSize(formsetup.Label8.Font, CSng(textfontsize))
		
		' NumericUpDown rejects values outside its Minimum and Maximum. Such an error goes to
		' ErrHandler, which continues at the next line.
		formsetup.NumericUpDown1.Value = titlefontsize
		formsetup.NumericUpDown2.Value = textfontsize
		
		formsetup.List1.SelectedIndex = -1
		
		' Inches and millimetres come from separate variables and are not converted here. For
		' example, lmarg 1 and lmargmm 25.4 display as "1 inches / 25.4 mm".
		formsetup.Text1.Text = CStr(lmarg) & " inches / " & CStr(lmargmm) & " mm"
		formsetup.Text2.Text = CStr(tmarg) & " inches / " & CStr(tmargmm) & " mm"
		formsetup.Text3.Text = CStr(rmarg) & " inches / " & CStr(rmargmm) & " mm"
		formsetup.Text4.Text = CStr(bmarg) & " inches / " & CStr(bmargmm) & " mm"
		
		
		formsetup.Label45.Text = curname
		formsetup.Label55.Text = curprinter
		formsetup.Label18.Text = curorient
		
		formsetup.Label13.Text = CStr(options(5))
		' QBColor turns a 0 to 15 palette index into an OLE colour, and FromOle turns that into a
		' .NET Color.
		formsetup.Label14.ForeColor = System.Drawing.ColorTranslator.FromOle(QBColor(CInt(options(22))))
		formsetup.Label16.ForeColor = System.Drawing.ColorTranslator.FromOle(QBColor(CInt(options(24))))
		
		' All seven swatch labels in each row are reset to normal size. Then only the chosen one
		' is enlarged, so a swatch enlarged by an earlier call shrinks back.
		For a As Short = 0 To 6
			formsetup.lbltitle(a).Top = 20
			formsetup.lbltitle(a).Height = 14
			formsetup.lblhigh(a).Top = 39
			formsetup.lblhigh(a).Height = 14
		Next a
		
		' options(22) and options(24) index the swatch arrays. A value outside 0 to 6 raises an
		' error, which ErrHandler passes over.
		formsetup.lbltitle(CShort(options(22))).Top = 18
		formsetup.lbltitle(CShort(options(22))).Height = 18
		formsetup.lblhigh(CShort(options(24))).Top = 37
		formsetup.lblhigh(CShort(options(24))).Height = 18
		
		formsetup.Label7.ForeColor = formsetup.Label14.ForeColor
		
		
		On Error GoTo ErrHandler2
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		formsetup.Option4f.Text = "Other Language/Font"
		formsetup.Label1.Text = ""
		formsetup.Label4.Visible = False
		
		' options(41) picks one of four radio buttons. Only value 3 shows Combo1 and the current
		' choice from options(91). Any other value leaves every button as it was.
		If options(41) = 0 Then
			formsetup.Option1f.Checked = True
			formsetup.Combo1.Visible = False
		End If
		If options(41) = 1 Then
			formsetup.Option2f.Checked = True
			formsetup.Combo1.Visible = False
		End If
		If options(41) = 2 Then
			formsetup.Option3f.Checked = True
			formsetup.Combo1.Visible = False
		End If
		If options(41) = 3 Then
			formsetup.Option4f.Checked = True
			formsetup.Combo1.Visible = True
			formsetup.Option4f.Text = "Other Language/font - "
			formsetup.Label4.Text = "currently " & options(91)
			formsetup.Label4.Visible = True
			formsetup.Label1.Text = "change to:"
		End If
		formsetup.Label6.Text = "(" & options(5) & ")"
		
		On Error GoTo ErrHandler3
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		formsetup.NumericUpDown4.Value = CDec(options(11))
		
		' Values outside -2 to 2 fall back to 0. For example, options(70) = 5 gives a scroll value
		' of 0.
		If options(70) >= - 2 And options(70) <= 2 Then
			formsetup.VScroll1.Value = CInt(options(70))
		Else
			formsetup.VScroll1.Value = 0
		End If
		
		' The factor is scaled by 100 for the scroll bar. For example, 1.25 gives 125, while 0.5
		' is out of range and gives 100.
		If options(82) >= 0.6 And options(82) <= 1.4 Then
			formsetup.HScroll1.Value = 100 * options(82)
		Else
			formsetup.HScroll1.Value = 100
		End If
		
		
		' Each check box is ticked only when its option equals exactly 1. Any other value clears
		' it.
		If options(13) = 1 Then
			formsetup.Check1.CheckState = System.Windows.Forms.CheckState.Checked
		Else
			formsetup.Check1.CheckState = System.Windows.Forms.CheckState.Unchecked
		End If
		
		If options(14) = 1 Then
			formsetup.Check2.CheckState = System.Windows.Forms.CheckState.Checked
		Else
			formsetup.Check2.CheckState = System.Windows.Forms.CheckState.Unchecked
		End If
		
		' These controls are enabled again before the options(41) test below. That way a value
		' other than 0 undoes any disabling left from an earlier call.
		formsetup.Label42.Enabled = True
		formsetup.Check3.Enabled = True
		
		If options(15) = 1 Then
			formsetup.Check3.CheckState = System.Windows.Forms.CheckState.Checked
		Else
			formsetup.Check3.CheckState = System.Windows.Forms.CheckState.Unchecked
		End If
		
		' This must come after the options(15) check above, because it overrides that state with
		' indeterminate and locks the control.
		If options(41) = 0 Then
			formsetup.Check3.CheckState = System.Windows.Forms.CheckState.Indeterminate
			formsetup.Check3.Enabled = False
			formsetup.Label42.Enabled = False
		End If
		
		
		If options(16) = 1 Then
			formsetup.Check4.CheckState = System.Windows.Forms.CheckState.Checked
		Else
			formsetup.Check4.CheckState = System.Windows.Forms.CheckState.Unchecked
		End If
		
		If options(17) = 1 Then
			formsetup.Check5.CheckState = System.Windows.Forms.CheckState.Checked
		Else
			formsetup.Check5.CheckState = System.Windows.Forms.CheckState.Unchecked
		End If
		
		If options(18) = 1 Then
			formsetup.Check6.CheckState = System.Windows.Forms.CheckState.Checked
		Else
			formsetup.Check6.CheckState = System.Windows.Forms.CheckState.Unchecked
		End If
		
		If options(19) = 1 Then
			formsetup.Check7.CheckState = System.Windows.Forms.CheckState.Checked
		Else
			formsetup.Check7.CheckState = System.Windows.Forms.CheckState.Unchecked
		End If
		
		If options(20) = 1 Then
			formsetup.Check8.CheckState = System.Windows.Forms.CheckState.Checked
		Else
			formsetup.Check8.CheckState = System.Windows.Forms.CheckState.Unchecked
		End If
		If options(25) = 1 Then
			formsetup.Check13.CheckState = System.Windows.Forms.CheckState.Checked
		Else
			formsetup.Check13.CheckState = System.Windows.Forms.CheckState.Unchecked
		End If
		If options(79) = 1 Then
			formsetup.Check14.CheckState = System.Windows.Forms.CheckState.Checked
		Else
			formsetup.Check14.CheckState = System.Windows.Forms.CheckState.Unchecked
		End If
		If options(32) = 1 Then
			formsetup.Check9.CheckState = System.Windows.Forms.CheckState.Checked
		Else
			formsetup.Check9.CheckState = System.Windows.Forms.CheckState.Unchecked
		End If
		If options(33) = 1 Then
			formsetup.Check10.CheckState = System.Windows.Forms.CheckState.Checked
		Else
			formsetup.Check10.CheckState = System.Windows.Forms.CheckState.Unchecked
		End If
		If options(81) = 1 Then
			formsetup.Check12.CheckState = System.Windows.Forms.CheckState.Checked
		Else
			formsetup.Check12.CheckState = System.Windows.Forms.CheckState.Unchecked
		End If
		
		
		formsetup.Label24.Enabled = True
		formsetup.Check11.Enabled = True
		
		If options(34) = 1 Then
			formsetup.Check11.CheckState = System.Windows.Forms.CheckState.Checked
		Else
			formsetup.Check11.CheckState = System.Windows.Forms.CheckState.Unchecked
		End If
		
		If options(41) = 0 Then
			formsetup.Check11.CheckState = System.Windows.Forms.CheckState.Indeterminate
			formsetup.Check11.Enabled = False
			formsetup.Label24.Enabled = False
		End If
		
		' Values 1 to 5 select Option7, Option6, Option3, Option4 and Option5 in that order. Any
		' other value leaves the buttons unchanged.
		If options(26) = 1 Then
			formsetup.Option7.Checked = True
		End If
		
		If options(26) = 2 Then
			formsetup.Option6.Checked = True
		End If
		
		If options(26) = 3 Then
			formsetup.Option3.Checked = True
		End If
		
		If options(26) = 4 Then
			formsetup.Option4.Checked = True
		End If
		
		If options(26) = 5 Then
			formsetup.Option5.Checked = True
		End If
		
		formsetup.Text8.Text = CStr(options(27))
		
		formsetup.NumericUpDown3.Value = options(31)
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		' The tips form opens without blocking, so it is visible alongside the modal dialog that
		' follows.
		If tutor = 1 Then
			' open tips now
			Form16.Show()
		End If
		
		formsetup.ShowDialog()
		Exit Sub
ErrHandler: 
		' Error 380, the runtime's invalid property value, is skipped silently. Other errors first
		' restore the font name label.
		If Err.Number = 380 Then
			Resume Next
		End If
		formsetup.Label13.Text = CStr(options(5))
		Resume Next
		
ErrHandler2: 
		formsetup.Label6.Text = "(" & options(5) & ")"
		Resume Next
		
' There is no Resume here, so the sub ends after the message and clears task without showing the
' dialog.
ErrHandler3: 
		Dim fn As Short
		fn = MsgBox("Error " & ErrorToString() & " cannot change options", MsgBoxStyle.OKOnly, "Error")
		task = ""
	End Sub
End Module
