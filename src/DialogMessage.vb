''' <summary>Tells that the tool interferes with the contour (shown by the Interfere button).</summary>
Public Class DialogMessage

    Private Sub DialogMessage_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If English Then
            Me.Text = "Interference"
            Label1.Text = "The tool interferes with the contour."
        End If
    End Sub

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
