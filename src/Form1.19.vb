' These menu handlers get a save or append of GEDCOM data ready and then hand over to shared
' handlers. They do this through form-level state: ms holds a mode code, g is reset to 1, and the
' k, famid, spouseid, zchildid, l and surx arrays are re-sized. The branch-save entries only set
' up the screen and the mode, so the save happens later, when the user clicks root names. The
' living-person save works out a status for every person in validid before it calls
' mnuloadsavepaf_Click with ms = -30.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class Form1
	Inherits System.Windows.Forms.Form
    Public Sub mnuloadpafapp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuloadpafapp.Click
        Dim repp2 As Short
        repp2 = MsgBox("Are you sure that you want to append a file to the end of the file you already have in memory?", MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question + MsgBoxStyle.YesNo, "File Append Confirmation")
        ' A MsgBox result of 7 is No, and No is the default button, so nothing is appended unless
        ' the user confirms.
        If repp2 = 7 Then Exit Sub
        ' Mode 44 is set before the load handler runs, because that handler reads ms to tell an
        ' append from a plain load.
        ms = 44
        mnuloadpaf_Click(mnuloadpaf, New System.EventArgs())

    End Sub
    Public Sub mnuloadsavebrone_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuloadsavebrone.Click
        On Error Resume Next
        ' Any selection already in progress is cancelled first, so a pending mode does not mix
        ' with the new one.
        If cmdcancel.Visible = True Or cmdcancelfam.Visible = True Then cmdcancel_Click(cmdcancel, New System.EventArgs())
        ' Each of these arrays gets indexes 0 to 25, and g = 1 restarts the counter used with
        ' them.
        ReDim k(25), famid(25), spouseid(25), zchildid(25), l(25), surx(25)
        g = 1
        Label2.Text = "Save a GEDCOM file for branch family descended from .. (click on name of root person)  "
        If tutor = 1 Then Form16.Show()
        ms = 31
    End Sub
    Public Sub mnuloadsavebrret_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuloadsavebrret.Click
        On Error Resume Next
        If cmdcancel.Visible = True Or cmdcancelfam.Visible = True Then cmdcancel_Click(cmdcancel, New System.EventArgs())
        ReDim k(25), famid(25), spouseid(25), zchildid(25), l(25), surx(25)
        g = 1
        Label2.Text = "Save a GEDCOM file for branch family descended from .. (click on name of root person)  "
        If tutor = 1 Then Form16.Show()
        ms = 32
    End Sub
    Public Sub mnuloadsavecomp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuloadsavecomp.Click

        ' Mode -1 is set before the shared save handler runs, and that handler reads ms to pick
        ' the kind of output.
        ms = -1
        mnuloadsavepaf_Click(mnuloadsavepaf, New System.EventArgs())
    End Sub
    Public Sub mnuloadsaveliving_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuloadsaveliving.Click
        On Error GoTo ehloadsaveliving
        Dim repp1, reppc As Short
        Dim answer2, i, j As Short
        repp1 = MsgBox("This process saves the whole file but hides the identity of living persons.", MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "Confirm Save 'hiding' living persons")
        If repp1 = 2 Then Exit Sub
        ' Every entry of validid starts at 0, meaning unknown. A value of 1 means treated as
        ' living and -1 means not living.
        ReDim validid(ilast)
        For i = 1 To ilast
            ' A date made of 20 Chr(0) characters is a blank record field, so it counts as no
            ' date.
            If Len(VB.Trim(deathd(i))) > 0 And deathd(i) <> New String(Chr(0), 20) Then
                validid(i) = -1
            ElseIf Len(VB.Trim(birthd(i))) > 0 And birthd(i) <> New String(Chr(0), 20) Then 'if birth date known and not death date know then treat as living
                validid(i) = 1
            End If
        Next i
        ' Four passes let a status spread through more than one generation and across marriages.
        ' Status is only written where validid is still 0, so a value, once set, is never changed.
        For j = 1 To 4
            For i = 1 To ilast
                If validid(i) = 0 Then
                    If famc(i) > 0 Then
                        If validid(f(1, famc(i))) = 1 Or validid(f(2, famc(i))) = 1 Then validid(i) = 1
                    End If
                End If
            Next i
            For i = 1 To ilast
                If validid(i) = 0 Then
                    If zsp(i) > 0 Then
                        If zsex(i) = "M" Then
                            ' fams(zsp(i), i) gives the person's family. f(1, …) and f(2, …) are
                            ' read as the two partner slots, and the zsex test picks the other
                            ' one.
                            If validid(f(2, fams(zsp(i), i))) = 1 Then validid(i) = 1
                            If validid(f(2, fams(zsp(i), i))) = -1 Then validid(i) = -1
                        Else
                            If validid(f(1, fams(zsp(i), i))) = 1 Then validid(i) = 1
                            If validid(f(1, fams(zsp(i), i))) = -1 Then validid(i) = -1
                        End If
                    End If
                End If
            Next i
            If j = 2 Then
                For reppc = 1 To List4.Items.Count - 1
                    ' The person number is read after "[" in each entry from index 1 onward. For
                    ' example, "Smith John [42]" gives Mid = "42]", and Val turns that into 42.
                    i = Val(Mid(VB.Compatibility.VB6.GetItemString(List4, reppc), InStr(VB.Compatibility.VB6.GetItemString(List4, reppc), "[") + 1))
                    If validid(i) = 0 Then validid(i) = -1
                Next reppc
            End If
            If j > 2 Then
                For i = 1 To ilast
                    If validid(i) = 0 Then
                        If famc(i) > 0 Then
                            ' When one parent slot is 0, the known parent alone decides. When both
                            ' slots are filled, both parents must be -1.
                            If f(1, famc(i)) = 0 And validid(f(2, famc(i))) = -1 Then
                                validid(i) = -1
                            ElseIf f(2, famc(i)) = 0 And validid(f(1, famc(i))) = -1 Then
                                validid(i) = -1
                            ElseIf validid(f(1, famc(i))) = -1 And validid(f(2, famc(i))) = -1 Then
                                validid(i) = -1
                            End If
                        End If
                    End If
                Next i
            End If
        Next j
        For i = 1 To ilast
            If validid(i) = 0 Then
                If foresur(i) <> "(person assumed to exist)" Then
                    ' OkCancel (1) plus vbAbortRetryIgnore (2) adds up to 3, which shows Yes, No
                    ' and Cancel buttons. Yes returns 6 and Cancel returns 2.
                    answer2 = MsgBox("Teltaro has not been able to determine the status of this person.  Should individual " & i & " " & foresur(i) & " be assumed to be still living? (Note - selecting cancel cancels the file saving process)", MsgBoxStyle.Question + MsgBoxStyle.OkCancel + vbAbortRetryIgnore, "Living Status Indeterminate")
                    If answer2 = 2 Then Exit Sub
                    ' Any answer other than Yes (6) or Cancel (2) marks the person as not living.
                    If answer2 = 6 Then validid(i) = 1 Else validid(i) = -1
                End If
            End If
        Next i
        ms = -30
        mnuloadsavepaf_Click(mnuloadsavepaf, New System.EventArgs())
        Exit Sub
ehloadsaveliving:
        ' After any error the handler goes on with the next statement, so an out-of-range index
        ' skips only that one step.
        Resume Next
    End Sub
    Public Sub mnuloadsavemultbrone_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuloadsavemultbrone.Click
        On Error Resume Next
        If cmdcancel.Visible = True Or cmdcancelfam.Visible = True Then cmdcancel_Click(cmdcancel, New System.EventArgs())
        ReDim k(25), famid(25), spouseid(25), zchildid(25), l(25), surx(25)
        g = 1
        Label2.Text = "Save a GEDCOM file for branch families descended from .. (click root names and then on 'tick' to complete)  "
        If tutor = 1 Then Form16.Show()
        ms = 33
        ' With several roots, the save finishes only when cmdcomp is clicked, so both buttons are
        ' shown here.
        cmdcancel.Visible = True
        cmdcomp.Visible = True
    End Sub
    Public Sub mnuloadsavemultbrret_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuloadsavemultbrret.Click
        On Error Resume Next
        If cmdcancel.Visible = True Or cmdcancelfam.Visible = True Then cmdcancel_Click(cmdcancel, New System.EventArgs())
        ReDim k(25), famid(25), spouseid(25), zchildid(25), l(25), surx(25)
        g = 1
        Label2.Text = "Save a GEDCOM file for branch families descended from .. (click on root names and then on 'tick' to complete)  "
        If tutor = 1 Then Form16.Show()
        ms = 34
        cmdcancel.Visible = True
        cmdcomp.Visible = True
    End Sub

End Class
