''' <summary>Shows the latest-information page that LinkLabel1 on the main window names.</summary>
Public Class FormWeb

    Private Sub FormWeb_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If English Then
            Me.Text = "New Information"
        End If
        WebBrowser1.Navigate(My.Forms.FormMain.LinkLabel1.Text)
    End Sub
End Class
