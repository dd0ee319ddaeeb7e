''' <summary>
''' Draws File30 (ColorNC1) and File40 (ColorNC2) from Curdr to one common scale, each when it is
''' shown (DispNC1, DispNC2).
''' </summary>
Public Class FormGraphDispNC
    Private Paths As New List(Of List(Of Pnt))
    Private Colors As New List(Of Color)

    Private Sub FormGraphDispNC_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.ResizeRedraw = True
        If DispNC1 Then
            Paths.Add(ReadPoints(Curdr & "\File30"))
            Colors.Add(If(ColorNC1 = Color.Empty, Color.Blue, ColorNC1))
        End If
        If DispNC2 Then
            Paths.Add(ReadPoints(Curdr & "\File40"))
            Colors.Add(If(ColorNC2 = Color.Empty, Color.Red, ColorNC2))
        End If
        If English Then
            Me.Text = "NC Display"
        End If
    End Sub

    ''' <summary>The "X,Y" lines of a plot file up to its -9999 line.</summary>
    Private Function ReadPoints(ByVal file As String) As List(Of Pnt)
        Dim pts As New List(Of Pnt)
        Dim ss As String
        Dim xy As String()

        Using sr As New System.IO.StreamReader(file)
            Do While True
                ss = sr.ReadLine
                If ss Is Nothing OrElse ss.Trim = "-9999" Then
                    Exit Do
                End If
                xy = ss.Split(","c)
                pts.Add(New Pnt(Val(xy(0)), Val(xy(1))))
            Loop
        End Using
        Return pts
    End Function

    Private Sub FormGraphDispNC_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        DrawPaths(e.Graphics, Me.ClientSize, Paths, Colors)
    End Sub
End Class
