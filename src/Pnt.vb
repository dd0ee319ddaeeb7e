''' <summary>A point in the XY plane.</summary>
Public Class Pnt
    Public X As Double
    Public Y As Double

    Sub New()
    End Sub

    Sub New(ByVal x As Double, ByVal y As Double)
        Me.X = x
        Me.Y = y
    End Sub

    ''' <summary>Distance from the origin.</summary>
    Public Function Leng() As Double
        Return Math.Sqrt(X * X + Y * Y)
    End Function

    ''' <summary>
    ''' Takes p's coordinates and returns a new point holding this point's old ones, so
    ''' pt2 = pt1.Chgpnt(pt2) swaps the two.
    ''' </summary>
    Public Function Chgpnt(ByVal p As Pnt) As Pnt
        Dim old As New Pnt(X, Y)
        X = p.X
        Y = p.Y
        Return old
    End Function
End Class
