''' <summary>A point in space.</summary>
Public Class Pnt3D
    Public X As Double
    Public Y As Double
    Public Z As Double

    Sub New(ByVal x As Double, ByVal y As Double, ByVal z As Double)
        Me.X = x
        Me.Y = y
        Me.Z = z
    End Sub

    Public Function dist(ByVal p As Pnt3D) As Double
        ' Plain Euclidean distance, the same either way round, e.g. (0,0,0) to (1,2,2) gives 3.
        Return Math.Sqrt((p.X - X) ^ 2 + (p.Y - Y) ^ 2 + (p.Z - Z) ^ 2)
    End Function
End Class
