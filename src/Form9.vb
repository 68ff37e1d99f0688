' A modal picker for linking a person into a family group. The user can choose an existing
' individual from List1, open Form3mod to enter a new person, create an unnamed "?" placeholder,
' or cancel. Each exit closes the dialog and reports its outcome through the shared idcreate
' value: the chosen id, -1 on cancel, 0 for a non-left click on Command3, or the new placeholder's
' id. Most exits then maximize Form1 and restore Form3exp and Form4 if they are visible.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports System.Windows.Forms.MenuItem
Imports System.Windows.Forms.MenuStrip
Friend Class Form9
    Inherits System.Windows.Forms.Form

    Private Sub cmdenterind_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdenterind.Click
        On Error Resume Next
        ' When introlimit() returns true, the cancel handler runs instead, so idcreate becomes -1
        ' and Form3mod never opens.
        If introlimit() Then Command2_Click(Command2, eventArgs) : Exit Sub
        ' Only these three task values gain the "2" suffix before Form3mod opens; any other task
        ' value passes through unchanged.
        If task = "newchild" Then task = "newchild2"
        If task = "malespouse" Then task = "malespouse2"
        If task = "femalespouse" Then task = "femalespouse2"
        Dim id As Short
        id = idsel
        ' The new person goes into slot ilast + 1, the next unused index. ShowDialog blocks until
        ' Form3mod closes, so this dialog closes and the windows are restored only afterwards.
        form3moddisplay(ilast + 1)
        Form3mod.ShowDialog()
        Me.Close()
        Form1.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Form1.BringToFront()
        If Form3exp.Visible = True Then
            Form3exp.WindowState = System.Windows.Forms.FormWindowState.Normal
            Form3exp.BringToFront()
        End If
        If Form4.Visible = True Then
            Form4.WindowState = System.Windows.Forms.FormWindowState.Normal
            Form4.BringToFront()
        End If
    End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        On Error Resume Next
        ' The id is read with Val from character 35 of the selected row onward, so each row must
        ' carry its id starting at that column. For example, a row whose text from column 35 reads
        ' "127" gives idsel 127. With no row selected or no digits there, Val gives 0.
        idsel = Val(Mid(List1.Text, 35))
        idcreate = idsel
        ' Close, not Hide, ends this dialog: under Mono a dialog ended by Hide leaves the other
        ' windows disabled. The same holds for the other buttons.
        Me.Close()
        Form1.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Form1.BringToFront()
        If Form3exp.Visible = True Then
            Form3exp.WindowState = System.Windows.Forms.FormWindowState.Normal
            Form3exp.BringToFront()
        End If
        If Form4.Visible = True Then
            Form4.WindowState = System.Windows.Forms.FormWindowState.Normal
            Form4.BringToFront()
        End If
    End Sub

    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        Me.Close()
        ' -1 tells the caller that nothing was chosen. This is distinct from the 0 set by the
        ' non-left-button path of Command3.
        idcreate = -1
        Form1.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Form1.BringToFront()
        If Form3exp.Visible = True Then
            Form3exp.WindowState = System.Windows.Forms.FormWindowState.Normal
            Form3exp.BringToFront()
        End If
        If Form4.Visible = True Then
            Form4.WindowState = System.Windows.Forms.FormWindowState.Normal
            Form4.BringToFront()
        End If
    End Sub

    Private Sub Form9_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        List1.Focus()
    End Sub

    Private Sub Form9_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' The width test is done in twips. If the form is narrower than 70% of the screen, its
        ' left edge goes 30% across: on a 1920-pixel screen, Left becomes 576. A wider form is
        ' pinned to the left edge.
        If VB6.PixelsToTwipsX(Me.Width) < 0.7 * VB6.PixelsToTwipsX(Screen.PrimaryScreen.Bounds.Width) Then
            Me.Left = VB6.TwipsToPixelsX(0.3 * VB6.PixelsToTwipsX(Screen.PrimaryScreen.Bounds.Width))
        Else
            Me.Left = 0
        End If
        ' The vertical rule is similar. A form shorter than 75% of the screen height starts 25%
        ' down (270 on a 1080-pixel screen); a taller one starts 15% down (162).
        If VB6.PixelsToTwipsY(Me.Height) < 0.75 * VB6.PixelsToTwipsY(Screen.PrimaryScreen.Bounds.Height) Then
            Me.Top = VB6.TwipsToPixelsY(0.25 * VB6.PixelsToTwipsY(Screen.PrimaryScreen.Bounds.Height))
        Else
            Me.Top = VB6.TwipsToPixelsY(0.15 * VB6.PixelsToTwipsY(Screen.PrimaryScreen.Bounds.Height))
        End If
        ' When tutor is 1, Form16 is shown alongside this dialog.
        If tutor = 1 Then Form16.Show()
    End Sub

    Private Sub List1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List1.SelectedIndexChanged
        ' Selecting any row enables Command1, and nothing in this form disables it again.
        Command1.Enabled = True
    End Sub

    Private Sub list1_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List1.DoubleClick
        ' A double-click enables Command1 and fires it, so it acts as selecting a row and pressing
        ' the button in one step.
        Command1.Enabled = True
        Command1.PerformClick()
    End Sub

    Public Sub mnuhelp9paf_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuhelp9paf.Click
        Dim tempstring As String
        Dim tempstring2 As String
        Dim tempstring3 As String
        tempstring = "This form enables you to add people into a family group.  If you are adding a husband/male partner, the form will list all males in the file; if adding a wife/female partner, all females are listed; when adding a child, all 'parentless' individuals are listed.  You can input details of individuals (using the 'Add New Individual' form) before you link them into family groups, or you can input their details as you go along.   However, if the person you want to add into the family has already had his or her details entered, then you MUST link them by highlighting their name in the list on this form, and then clicking on '.... is Individual highlighted in above list' button (the button will become live as soon as a name is highlighted).   If the person you need to connect has not already been entered on a 'New Individual' form, then you should click on ' ... NOT listed, Enter Person's Details Now' button, and a 'New Individual' form will appear into which you can enter the person's details. "
        tempstring2 = "Sometimes you will not know a person's name and, particularly for early generations, you may not expect to be able to find it.  In these cases, instead of selecting a person from the list or filling in a form for a new person, you can click on the ' ... Name is Unknown' button to include a person named '?' in your file who can later be converted into a named person (if you find more information), or (in the case of a spouse) you can click on ' ... is Assumed to Exist' button, which allows descendants charts to be produced without a spouse being shown."
        tempstring3 = "If you arrive at this form by mistake, just click on 'Cancel' to return to the previous form.  Once you have clicked on any of the other buttons, the relationship is formed - but you can undo the linkage by clicking on 'Add/Select' again (or 'Detach child' as appropriate) on the Make Family Group Form."
        MsgBox(tempstring, MsgBoxStyle.OKOnly, "Selecting Individuals to Include in a family Group  -  1")
        MsgBox(tempstring2 + vbLf + vbLf + tempstring3, MsgBoxStyle.OKOnly, "Selecting Individuals to Include in a family Group  -  2")
    End Sub

    Private Sub Command3_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Command3.MouseUp
        ' MouseButtons.Left is &H100000 and Right is &H200000, so integer division maps them to 1
        ' and 2, matching the VB6 button constants.
        Dim Button As Short = e.Button \ &H100000
        On Error Resume Next
        If Button = VB6.MouseButtonConstants.LeftButton Then
            If introlimit() Then Command2_Click(Command2, e) : Exit Sub
            ' The placeholder takes the next free slot. famc is enlarged first if that index has
            ' reached its upper bound.
            idsel = ilast + 1
            If ilast + 1 >= UBound(famc) Then enlargefamc()
            forenm(idsel) = "?"
            zsex(idsel) = "M"
            ' Sex defaults to "M" and becomes "F" whenever task contains "female", as with
            ' femalespouse or femalespouse2.
            If InStr(task, "female") > 0 Then zsex(idsel) = "F"
            surnm(idsel) = " "
            birthd(idsel) = " "
            deathd(idsel) = " "
            Call list23update(idsel)
            ' idcreate is set before ilast is incremented, so both end up at the new id. This path
            ' closes without restoring the other windows.
            idcreate = idsel
            ilast = ilast + 1
            Me.Close()
        Else
            ' Any other button, such as a right click, returns 0 in idcreate and restores the main
            ' windows as a cancel does.
            idcreate = 0
            Me.Close()
            Form1.WindowState = System.Windows.Forms.FormWindowState.Maximized
            Form1.BringToFront()
            If Form3exp.Visible = True Then
                Form3exp.WindowState = System.Windows.Forms.FormWindowState.Normal
                Form3exp.BringToFront()
            End If
            If Form4.Visible = True Then
                Form4.WindowState = System.Windows.Forms.FormWindowState.Normal
                Form4.BringToFront()
            End If
        End If
    End Sub

End Class
