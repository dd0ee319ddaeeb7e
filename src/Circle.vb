''' <summary>A circle in the XY plane.</summary>
Public Class Circle
    Public Cpt As Pnt
    Public R As Double

    Sub New(ByVal x As Double, ByVal y As Double, ByVal r As Double)
        Cpt = New Pnt(x, y)
        Me.R = r
    End Sub

    ''' <summary>
    ''' Puts the two intersection points with c into p1 and p2 and returns 2. Where rounding makes
    ''' the circles just miss, both get the point between the centres and 1 is returned; where they
    ''' miss by more, or share their centre, nothing is set and 0 is returned.
    ''' </summary>
    Public Function Intsect(ByVal c As Circle, ByRef p1 As Pnt, ByRef p2 As Pnt) As Integer
        Dim dx As Double = c.Cpt.X - Cpt.X
        Dim dy As Double = c.Cpt.Y - Cpt.Y
        Dim d As Double = Math.Sqrt(dx * dx + dy * dy)
        Dim eps As Double = 0.000001 * Math.Max(1, R + c.R)

        If d < eps Or d > R + c.R + eps Or d < Math.Abs(R - c.R) - eps Then
            Return 0
        End If
        ' a is the distance from this centre to the chord, h half the chord.
        Dim a As Double = (R * R - c.R * c.R + d * d) / (2 * d)
        Dim hh As Double = R * R - a * a
        Dim mx As Double = Cpt.X + dx * a / d
        Dim my As Double = Cpt.Y + dy * a / d
        If hh <= 0 Then
            p1 = New Pnt(mx, my)
            p2 = New Pnt(mx, my)
            Return 1
        End If
        Dim h As Double = Math.Sqrt(hh)
        p1 = New Pnt(mx - dy * h / d, my + dx * h / d)
        p2 = New Pnt(mx + dy * h / d, my - dx * h / d)
        Return 2
    End Function
End Class
