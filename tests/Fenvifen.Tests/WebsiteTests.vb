Imports System.Windows.Forms

' Websites: savenames asks first with a MsgBox and then the file dialog, so only Form5, which
' welcome shows, is driven here.
Public Class WebsiteTests

    ' welcome's ShowDialog returns, and the page is written from the boxes, once OK closes Form5.
    <Fact>
    Public Sub WelcomeDetailsOkClosesTheForm()
        Dim f5 As Form5 = Fenvifen.My.Forms.Form5
        f5.Show()
        f5.Text5.Text = "Smith-Green"
        f5.Text1.Text = "Ann Author"
        f5.Text4.Text = "ann@example.org"
        f5.cmdok_Click(f5.cmdok, EventArgs.Empty)
        Assert.False(f5.Visible)
    End Sub

End Class
