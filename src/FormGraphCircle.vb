''' <summary>Draws dat3(1..Dat3No) as ncplotC left it: lines as lines, G02/G03 as arcs.</summary>
Public Class FormGraphCircle

    Private Sub FormGraphCircle_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.ResizeRedraw = True
        If English Then
            Me.Text = "NC Display"
        End If
    End Sub

    Private Sub FormGraphCircle_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        Dim pts As New List(Of Pnt)
        Dim i As Integer

        ' With no move there is no dat3(1) start point to begin from, and DrawPaths would get
        ' nothing to scale.
        If Dat3No = 0 Then
            Exit Sub
        End If
        ' AddMove adds only the points after each move's start, so the path is seeded with the
        ' first move's start point.
        pts.Add(New Pnt(dat3(1).Spt.X, dat3(1).Spt.Y))
        For i = 1 To Dat3No
            AddMove(pts, dat3(i))
        Next i
        DrawPaths(e.Graphics, Me.ClientSize, New List(Of List(Of Pnt)) From {pts}, New List(Of Color) From {Color.Blue})
    End Sub
End Class
