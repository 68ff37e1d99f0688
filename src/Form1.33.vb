Imports VB = Microsoft.VisualBasic
Partial Friend Class Form1
	Inherits System.Windows.Forms.Form

    Private Sub mnuhelpformrtf_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuhelpformrtf.Click
        On Error GoTo L0
        Dim str As String = VB.CurDir
        System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath & "\infoform.rtf")
        System.IO.Directory.SetCurrentDirectory(str)
        Exit Sub
L0:
        MsgBox("Error " & ErrorToString(), MsgBoxStyle.Exclamation, "Error")
        Resume Next
    End Sub

    Private Sub mnuhelpformpdf_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuhelpformpdf.Click
        On Error GoTo L0
        Dim str As String = VB.CurDir
        System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath & "\infoform.pdf")
        System.IO.Directory.SetCurrentDirectory(str)
        Exit Sub
L0:
        MsgBox("Error " & ErrorToString(), MsgBoxStyle.Exclamation, "Error")
        Resume Next
    End Sub

    ' The address list sits in List1's place, so its selection counts as list 1, as in
    ' List6_Click.
    Private Sub List6_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles List6.SelectedIndexChanged
        On Error Resume Next
        Dim m As Short
        If mnupaf.Enabled = True Then
            If ms = 0 Then
                If options(75) = 1 Then Exit Sub
                If InStr(List6.Text, "[") > 0 Then
                    m = Val(Mid(List6.Text, InStr(List6.Text, "[") + 1))
                    Dim n As Short
                    Dim i As Short
                    If m > 0 And m <= ilast Then
                        If ms = 0 Then
                            idsel = m
                            If famc(m) = 0 And fama(m) = 0 Then mnustripancest.Enabled = False
                            n = 0
                            If zsp(idsel) > 0 Then
                                For i = 1 To zsp(idsel)
                                    n = n + ch(fams(i, idsel))
                                Next i
                            End If
                            If n = 0 Then
                                mnustripdesc.Enabled = False
                                mnustriptrad.Enabled = False
                            End If
                            listnumb = 1
                            mnustripblank3.Visible = True
                            If (param(idsel) And 2) = 2 Then
                                mnustriphigh.Text = "Remove highlight from individual"
                            Else
                                mnustriphigh.Text = "Highlight individual on printout"
                            End If
                            If (param(idsel) And 1) = 1 Then
                                mnustriphide.Text = "Show individual's descendants"
                            Else
                                mnustriphide.Text = "Hide individual's descendants"
                            End If
                            selectindex = List6.SelectedIndex
                            selecttext = List6.Text
                            If photoname(0, idsel) = "" And photoname(1, idsel) = "" And photoname(2, idsel) = "" Then
                                mnustrippic.Enabled = False
                            Else
                                mnustrippic.Enabled = True
                            End If
                            mnustripdesc.Enabled = True
                            mnustriptrad.Enabled = True
                            mnustripancest.Enabled = True
                            mnustripblank3.Visible = True
                            Exit Sub
                        End If
                    End If
                End If
            End If


            If ms = 24 Or ms = 25 Then  'ascend chart
                ascendchart()
                If tutor = 1 Then Form16.Show()
                Exit Sub
            End If

            If ms = 26 Or ms = 27 Then
                descendchart()
                If tutor = 1 Then Form16.Show()
                Exit Sub
            End If

            If ms = 29 Or ms = 21 Then
                tradchart()
                If tutor = 1 Then Form16.Show()
                Exit Sub
            End If

            If ms = 28 Then
                form18fill(m)
                ms = 0
                If tutor = 1 Then Form16.Show()
                Exit Sub
            End If

            If InStr(List6.Text, "[") > 0 Then
                m = Val(Mid(List6.Text, InStr(List6.Text, "[") + 1))
                If m > 0 And m <= ilast Then
                    idsel = m
                End If
            End If
            listclick()
            If tutor = 1 Then Form16.Show()
        End If
    End Sub

End Class
