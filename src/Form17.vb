Option Strict Off
Option Explicit On
Friend Class Form17
	Inherits System.Windows.Forms.Form
	
	Public Sub cmdok_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdok.Click
		Dim n, i As Short
		' Text1 came filled with oldpath. Every photo in that folder gets the new folder in its
		' place: with oldpath "C:\pics" and Text1 "D:\photos", "C:\pics\a.jpg" becomes
		' "D:\photos\a.jpg". Photos in other folders are left as they are.
		newpath = Text1.Text
		For n = 1 To ilast
			For i = 0 To 2
				If Strings.Left(photoname(i, n), Len(oldpath) + 1) = oldpath & "\" Then
					photoname(i, n) = newpath & Mid(photoname(i, n), Len(oldpath) + 1)
				End If
			Next i
		Next n
		' Form13 opens its file dialog in picdir when a photo is added.
		picdir = newpath
		savepafflag = 1
		Me.Close()
	End Sub
	
	Private Sub cmdcancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdcancel.Click
		Me.Close()
	End Sub
End Class
