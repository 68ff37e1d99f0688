Option Strict Off
Option Explicit On
''' <summary>
''' Entry form for a new individual, opened by form3moddisplay for number ilast + 1: modeless from
''' Add New Individual (task "newperson"), and modal from Form9's "... NOT listed - enter person's
''' details now", whose callers read the new number from idcreate (-1 when cancelled).
''' </summary>
Friend Class Form3mod
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' OK stores the fields into person Val(Label2.Text), lists the person and marks the data
	''' changed. Add New Individual then offers a blank form for the next number; any other caller
	''' gets the person through idcreate once the form closes (Close, as Form9 ends its own dialog,
	''' so that Form9's dialog ends in turn under Mono).
	''' </summary>
	Public Sub cmdok_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdok.Click
		Dim i As Short
		' The help text asks the user not to forget to select a gender; zsex is read everywhere.
		If Not Option1.Checked And Not Option2.Checked Then
			MsgBox("Please select a gender - click on the Male or Female button", MsgBoxStyle.Exclamation, "Gender Not Selected")
			Exit Sub
		End If
		i = Val(Label2.Text)
		If i >= UBound(famc) Then enlargefamc()
		storefields(Me, i)
		If i > ilast Then ilast = i
		Call list23update(i)
		newrepeats(Text2.Text, Text11.Text, Text13.Text, Text12.Text, Text6.Text, Text4.Text)
		idcreate = i
		savepafflag = 1
		Me.Close()
		' The next blank form comes through the menu command itself, so its introductory-version
		' limit still applies.
		If task = "newperson" Then Form1.mnupafadd_Click(Form1.mnupafadd, New System.EventArgs())
	End Sub
	
	''' <summary>
	''' Stores a person form's fields into person i: the field map that Form3mod and Form3exp share.
	''' </summary>
	Public Shared Sub storefields(ByVal frm As Object, ByVal i As Short)
		forenm(i) = frm.Text1.Text : surnm(i) = frm.Text2.Text : birthd(i) = frm.Text3.Text : fbplac(i) = frm.Text4.Text : deathd(i) = frm.Text5.Text
		fdplac(i) = frm.Text6.Text : notes1(i) = frm.Text7.Text : alias1(i) = frm.Text8.Text : notes2(i) = frm.Text9.Text : occu(i) = frm.Text10.Text
		addr(i) = frm.Text11.Text : fburp(i) = frm.Text12.Text : phon(i) = frm.Text13.Text : hname(i) = frm.Text14.Text
		fbsour(i) = frm.Text15.Text : fdsour(i) = frm.Text16.Text : email(i) = frm.Text17.Text
		If frm.Option1.Checked Then zsex(i) = "M" Else zsex(i) = "F"
	End Sub
	
	''' <summary>
	''' Cancel stores nothing; -1 tells Form9's callers that no person was made.
	''' </summary>
	Public Sub cmdcancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdcancel.Click
		idcreate = -1
		Me.Close()
	End Sub
	
	Private Sub Form3mod_VisibleChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.VisibleChanged
		If Me.Visible Then repeatbuttons()
	End Sub
	
	''' <summary>
	''' A stored person's values become the repeat values (Form3exp's OK uses this too). A blank
	''' field keeps the old value, as setoptions does; options(51..56) carry them into the .FTR.
	''' </summary>
	Public Sub newrepeats(ByVal sur As String, ByVal adr As String, ByVal pho As String, ByVal pla As String, ByVal dpl As String, ByVal bpl As String)
		If Trim(sur) <> "" Then surrepeat = Trim(sur) : options(51) = surrepeat
		If Trim(adr) <> "" Then addrepeat = Trim(adr) : options(52) = addrepeat
		If Trim(pho) <> "" Then phorepeat = Trim(pho) : options(53) = phorepeat
		If Trim(pla) <> "" Then plarepeat = Trim(pla) : options(54) = plarepeat
		If Trim(dpl) <> "" Then dplrepeat = Trim(dpl) : options(55) = dplrepeat
		If Trim(bpl) <> "" Then bplrepeat = Trim(bpl) : options(56) = bplrepeat
		repeatbuttons()
	End Sub
	
	' An R button is live while its field has a repeat value.
	Private Sub repeatbuttons()
		cmdsurrep.Enabled = Trim(options(51)) <> ""
		cmdaddrep.Enabled = Trim(options(52)) <> ""
		cmdphorep.Enabled = Trim(options(53)) <> ""
		cmdplarep.Enabled = Trim(options(54)) <> ""
		cmddplrep.Enabled = Trim(options(55)) <> ""
		cmdbplrep.Enabled = Trim(options(56)) <> ""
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
