' Lets the user attach up to three picture files to the individual selected by idsel, see them as
' thumbnails, caption them, and preview or print one of them. The file paths and captions live in
' the shared photoname and photocap arrays, indexed by slot (0 to 2) and idsel; this form only
' reads and updates those entries and sets savepafflag when an attachment changes. Load fills the
' three slots from the arrays, cmdadd toggles a slot between attaching and detaching, and closing
' copies the typed captions back. cmdshow records which file and caption to print, and
' PrintDocument1_PrintPage then draws that single page for both preview and printing.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic
Partial Friend Class Form13
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Path of the picture for PrintPage to draw. Only cmdshow_Click assigns it, so printing shows
	''' the picture last opened with Show.
	''' </summary>
	Dim phototoprint As String
	''' <summary>
	''' Caption drawn under the file name on the printed page, taken from the slot's text box when
	''' Show was clicked.
	''' </summary>
	Dim photocaption As String

	'This form is to add associate images with individuals, view them, and allow printing.

    Private Sub Frame1_DragDrop(ByRef Source As System.Windows.Forms.Control, ByRef X As Single, ByRef Y As Single)

	End Sub

    ''' <summary>
    ''' One handler serves the three Add/Detach buttons. The button's text shows which action
    ''' applies, and a non-empty photoname entry means the click detaches.
    ''' </summary>
    Private Sub cmdadd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdadd.Click
        Dim Index As Short = cmdadd.GetIndex(eventSender)

        Dim response As Short
        On Error GoTo errorhandler

        'check whether the add photo command or the detach photo one is invoked - the name is displayed on the button
        If photoname(Index, idsel) <> "" Then
            ' DefaultButton2 makes No the default answer, so pressing Enter keeps the attachment.
            response = MsgBox("Are you sure that you want to detach " & photoname(Index, idsel) + " from " + foresur(idsel) + " ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "Confirm Detach Photo")
            If response = MsgBoxResult.No Then Exit Sub

            'erase the data
            photoname(Index, idsel) = ""
            ' Marks the data as changed, since only the stored path is cleared and no file is
            ' deleted.
            savepafflag = 1
            Image1(Index).Image = Nothing
            txtcaption(Index).Text = "No Picture selected"
            cmdadd(Index).Text = "Add Photo"
            cmdshow(Index).Enabled = False
            Exit Sub
        End If

        'show the common dialog box here
        comdialpicOpen.Filter = "Photos and graphics files|*.jpg;*.wmf;*.emf;*.gif;*.bmp"
        ' With no remembered folder yet, the dialog opens in the current directory.
        If picdir = "" Then picdir = CurDir()
        comdialpicOpen.InitialDirectory = picdir

        If comdialpicOpen.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then Exit Sub

        'get the filename from the dialogue and store it in the array
        photoname(Index, idsel) = comdialpicOpen.FileName
        ' A second guard in case the dialog returns OK with no file name.
        If photoname(Index, idsel) = "" Then Exit Sub

        'check the file type
        If UCase(Strings.Right(photoname(Index, idsel), 3)) <> "BMP" And UCase(Strings.Right(photoname(Index, idsel), 3)) <> "GIF" And UCase(Strings.Right(photoname(Index, idsel), 3)) <> "JPG" And UCase(Strings.Right(photoname(Index, idsel), 3)) <> "WMF" And UCase(Strings.Right(photoname(Index, idsel), 3)) <> "EMF" Then
            ' Only the last three characters are compared. The path is cleared before exiting so
            ' no unreadable attachment is kept.
            response = MsgBox(photoname(Index, idsel) + " is not a jpeg, gif, metafile, or bitmap file and cannot be displayed by Teltaro", MsgBoxStyle.Question, "Incorrect file type")
            photoname(Index, idsel) = ""
            Exit Sub
        End If

        ' A wait cursor is shown while the file loads. The error handler restores the default
        ' cursor if loading fails.
        Cursor.Current = Cursors.WaitCursor
        Image1(Index).SizeMode = PictureBoxSizeMode.StretchImage

        Image1(Index).Image = Image.FromFile(photoname(Index, idsel)) 'display image in form

        'set default dir to dir of selection
        picdir = Strings.Left(comdialpicOpen.FileName, Len(comdialpicOpen.FileName) - Len(Dir(comdialpicOpen.FileName)) - 1)

        ' Le commandButton est renommé en Detach ( = supprimer le rattachement)
        cmdadd(Index).Text = "Detach Photo"
        cmdshow(Index).Enabled = True
        savepafflag = 1

        'prompt to type in a caption
        txtcaption(Index).Text = "Type caption here"
        ' Focuses the caption box and selects all of its placeholder text, so the first keystroke
        ' replaces it.
        txtcaption(Index).Focus()
        txtcaption(Index).SelectionStart = 0
        txtcaption(Index).SelectionLength = Len(txtcaption(Index).Text)
        Cursor.Current = Cursors.Default
        Exit Sub

errorhandler:
        Cursor.Current = Cursors.Default
        If Err.Number = 481 Then response = MsgBox("File " + photoname(Index, idsel) + ", although of a suitable type, is not compatible with Visual Basic's Image Control, and thus cannot be displayed in Teltaro", MsgBoxStyle.Critical, "Incompatible File Format")
        ' If the button still reads "Add Photo", the failure came before the attachment was
        ' completed. Clearing the path stops a file that cannot be shown from being stored.
        If cmdadd(Index).Text = "Add Photo" Then photoname(Index, idsel) = ""

    End Sub

    ''' <summary>
    ''' The caption is saved to photocap first so that edits made before previewing are kept.
    ''' </summary>
    Private Sub cmdshow_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdshow.Click
        Dim Index As Short = cmdshow.GetIndex(eventSender)
        Dim response As Short

        On Error GoTo showerror


        'direct drawing to the picture box - load in my pictures
        photocap(Index, idsel) = txtcaption(Index).Text
        phototoprint = photoname(Index, idsel)
        photocaption = txtcaption(Index).Text

        ' Copies the page settings from Form1's print document so the preview uses the same paper
        ' and margins.
        PrintDocument1.DefaultPageSettings = Form1.PrintDocument1.DefaultPageSettings
        PrintPreviewDialog1.Document = PrintDocument1
        PrintPreviewDialog1.Width = Form1.Width
        ' The preview window takes Form1's position and width and 80% of its height.
        PrintPreviewDialog1.Height = CInt(0.8 * Form1.Height)
        PrintPreviewDialog1.Left = Form1.Left
        PrintPreviewDialog1.Top = Form1.Top
        PrintPreviewDialog1.ShowDialog()

        Exit Sub
showerror:
        response = MsgBox("Cannot display picture " + photoname(Index, idsel) + " - error " + ErrorToString(), MsgBoxStyle.Question, "Picture Problem")
        Cursor.Current = Cursors.Default


    End Sub

    Private Sub Form13_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Runs once per open, drawing each of the three slots for the current idsel from the
        ' shared arrays. With On Error Resume Next, a file that fails to load leaves its picture
        ' box empty while the loop carries on to the other slots.
        Dim i As Short
        On Error Resume Next
        'set up display - the image array; the file names selected in idsel are: photoname(i, idsel)
        For i = 0 To 2
            ' If there is no photo associated, change the caption to "Add Photo"
            If (photoname(i, idsel) = "") Then
                cmdadd(i).Text = "Add Photo"
                Image1(i).Image = Nothing 'initializes the image control box
                cmdshow(i).Enabled = False
                txtcaption(i).Text = "No picture selected"
            Else
                ' Sinon modification du commandButton en "Detach Photo" 
                cmdadd(i).Text = "Detach Photo"
                Image1(i).SizeMode = PictureBoxSizeMode.StretchImage
                Image1(i).Image = Image.FromFile(photoname(i, idsel)) 'display image in form
                cmdshow(i).Enabled = True
                txtcaption(i).Text = photocap(i, idsel)
            End If
        Next i

    End Sub

    Private Sub Form13_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim UnloadMode As System.Windows.Forms.CloseReason = eventArgs.CloseReason

        Dim i As Short
        ' Captions are written back for all three slots, empty ones included, so text typed
        ' without pressing Show is still kept.
        On Error Resume Next
        For i = 0 To 2
            photocap(i, idsel) = txtcaption(i).Text
        Next i
        ' Cancel is only read from the event and put back, so the form always closes.
        eventArgs.Cancel = Cancel
    End Sub

    Public Sub mnuclose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuclose.Click
        Me.Close()
    End Sub

    Public Sub mnuhelpphoto_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuhelpphoto.Click
        Dim msgtxt1, msgtxt2, msgtxt3 As String
        msgtxt1 = "You can associate up to three photographs or other graphics files with each individual in your file.  The photographs are not actually incorporated into your file - Teltaro just 'remembers' the file names and where they are stored.  You can add, display, and print jpeg, gif, bitmap, and meta files."
        msgtxt2 = "Click on the 'Add Photo' button to display a file load dialog box.  Go to the folder where the photo or other graphic is stored; and select the required file.  A thumbnail of the picture will show on the form, so that you can confirm that the right file has been selected."
        msgtxt3 = "If the wrong file has been attached, just click on the 'Detach Photo' button.  You can type in a caption for the photograph, and clicking on the Show Full Size/Print Preview button displays the picture in a print preview frame which provides a facility to print the photo (click on the printer icon on the Viewer)."
        MsgBox(msgtxt1 & vbLf & vbLf & msgtxt2 & vbLf & vbLf & msgtxt3, MsgBoxStyle.OkOnly, "Using the Photo facility")
    End Sub

    Private Sub _cmdshow_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _cmdshow_0.Click

    End Sub

    ''' <summary>
    ''' Prints with Form1's page settings. The page content comes from phototoprint and
    ''' photocaption, so the Show button must have been used on this form first.
    ''' </summary>
    Private Sub btnprint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnprint.Click
        Try
            PrintDocument1.DefaultPageSettings = Form1.PrintDocument1.DefaultPageSettings
            PrintDialog1.Document = PrintDocument1
            Dim result As DialogResult = PrintDialog1.ShowDialog()

            If (result = DialogResult.OK) Then
                PrintDocument1.Print()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' options(5) supplies the font family. The three fonts are for body text, the italic
        ' caption and the italic title.
        Dim fmt As New Font(CStr(options(5)), textfontsize)
        Dim fmtu As New Font(CStr(options(5)), textfontsize, FontStyle.Italic)
        Dim fmth As New Font(CStr(options(5)), titlefontsize, FontStyle.Italic)
        Dim res As Single
        Dim size As SizeF
        Dim rect As RectangleF
        Dim rect1 As RectangleF
        Dim rect2 As RectangleF
        Dim rect3 As RectangleF
        Dim align As SizeF
        Dim hang As Single
        Dim ident As Single
        Dim leftpage As Short
        Dim ypos As Short


        align = New SizeF()
        size = New SizeF()
        ' The height of "X" in each font serves as the line height when moving ypos down the page.
        align = e.Graphics.MeasureString("X", fmth)
        size = e.Graphics.MeasureString("X", fmt)


        leftpage = e.MarginBounds.Left
        ypos = e.MarginBounds.Top

        On Error Resume Next
        title = "Photo / Image associated with " & Trim(forenm(idsel)) + " " + Trim(surnm(idsel))

        ' options(22) selects the colour of the title, from 0 to 6. Any other value falls back to
        ' black.
        Select Case options(22)
            Case 0
                e.Graphics.DrawString(title, fmth, System.Drawing.Brushes.Black, e.MarginBounds.Left, e.MarginBounds.Top)
            Case 1
                e.Graphics.DrawString(title, fmth, System.Drawing.Brushes.Blue, e.MarginBounds.Left, e.MarginBounds.Top)
            Case 2
                e.Graphics.DrawString(title, fmth, System.Drawing.Brushes.Green, e.MarginBounds.Left, e.MarginBounds.Top)
            Case 3
                e.Graphics.DrawString(title, fmth, System.Drawing.Brushes.Cyan, e.MarginBounds.Left, e.MarginBounds.Top)
            Case 4
                e.Graphics.DrawString(title, fmth, System.Drawing.Brushes.Red, e.MarginBounds.Left, e.MarginBounds.Top)
            Case 5
                e.Graphics.DrawString(title, fmth, System.Drawing.Brushes.Purple, e.MarginBounds.Left, e.MarginBounds.Top)
            Case 6
                e.Graphics.DrawString(title, fmth, System.Drawing.Brushes.Yellow, e.MarginBounds.Left, e.MarginBounds.Top)
            Case Else
                e.Graphics.DrawString(title, fmth, System.Drawing.Brushes.Black, e.MarginBounds.Left, e.MarginBounds.Top)
        End Select
        ' ypos is a Short, so each advance is rounded to whole page units.
        ypos = CShort(ypos + align.Height)

        e.Graphics.DrawString("File " & phototoprint, fmt, System.Drawing.Brushes.Black, e.MarginBounds.Left, ypos)
        ypos = CShort(ypos + 2 * size.Height)

        e.Graphics.DrawString(photocaption, fmtu, System.Drawing.Brushes.Black, e.MarginBounds.Left, ypos)
        ypos = CShort(ypos + 2 * size.Height)

        'Set the body rectangle where all the child rectangles will 
        'be drawn.
        rect = New RectangleF(e.MarginBounds.Left, ypos, e.MarginBounds.Width, e.MarginBounds.Height - ypos + e.MarginBounds.Top)

        'Set the align (the size in which the text will be drawn) to 
        'be that of the body rectangle, minus the size of the text 
        'drawn for the left margin variable. 
        align = New SizeF(e.MarginBounds.Width, e.MarginBounds.Height - ypos + e.MarginBounds.Top - fmt.GetHeight(e.Graphics))

        Dim photo As System.Drawing.Image = System.Drawing.Image.FromFile(phototoprint)
        ' res and res1 compare the picture's width and height with the space left below the text.
        ' A ratio above 1 means the picture is too large in that direction.
        res = photo.Width / align.Width
        Dim res1 As Single
        res1 = photo.Height / align.Height
        If res > 1 Or res1 > 1 Then
            ' The picture is scaled by the larger ratio to keep its proportions. For example, with
            ' a 650 x 900 space, a 1300 x 900 image gives res 2 and res1 1, so it is drawn 650
            ' wide and 900 / 2 = 450 high.
            If res > res1 Then
                rect1 = New RectangleF(e.MarginBounds.Left, ypos, e.MarginBounds.Width, photo.Height / res)
                e.Graphics.DrawImage(photo, rect1)
            Else
                rect2 = New RectangleF(e.MarginBounds.Left, ypos, photo.Width / res1, e.MarginBounds.Height - ypos + e.MarginBounds.Top)
                e.Graphics.DrawImage(photo, rect2)
            End If
        ElseIf res < 0.2 And res1 < 0.2 Then
            rect3 = New RectangleF(e.MarginBounds.Left, ypos, photo.Width * 3, photo.Height * 3)
            e.Graphics.DrawImage(photo, rect3)
        Else
            ' Pictures between these limits are drawn without scaling.
            e.Graphics.DrawImage(photo, leftpage, ypos)
        End If
        


        ' Each picture fits on one page, so the document always ends after this page.
        e.HasMorePages = False
        ' Disposing the image releases the file that Image.FromFile holds open. The three fonts
        ' are also released.
        photo.Dispose()
        fmt.Dispose() : fmtu.Dispose() : fmth.Dispose()


    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

End Class
