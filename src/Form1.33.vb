Imports VB = Microsoft.VisualBasic
Partial Friend Class Form1
	Inherits System.Windows.Forms.Form

    Private Sub mnuhelpformrtf_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuhelpformrtf.Click
        ' On failure the error is shown and Resume Next continues after the failing statement, so
        ' the saved directory is still restored.
        On Error GoTo L0
        ' The current directory is kept so it can be set back once the help file has been opened.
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
        ' As with the RTF help, the file is looked up in the application's own folder, whatever
        ' the current directory is.
        System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath & "\infoform.pdf")
        System.IO.Directory.SetCurrentDirectory(str)
        Exit Sub
L0:
        MsgBox("Error " & ErrorToString(), MsgBoxStyle.Exclamation, "Error")
        Resume Next
    End Sub

End Class
