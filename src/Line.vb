''' <summary>A directed line from P1 to P2 in the XY plane.</summary>
Public Class Line
    Public P1 As Pnt
    Public P2 As Pnt

    Sub New()
        P1 = New Pnt
        P2 = New Pnt
    End Sub

    Sub New(ByVal p1 As Pnt, ByVal p2 As Pnt)
        Me.P1 = p1
        Me.P2 = p2
    End Sub

    ''' <summary>2 when p lies to the right of the direction P1 to P2, 1 when to the left.</summary>
    Public Function RorL(ByVal p As Pnt) As Integer
        Dim cross As Double = (P2.X - P1.X) * (p.Y - P1.Y) - (P2.Y - P1.Y) * (p.X - P1.X)
        If cross < 0 Then
            Return 2
        End If
        Return 1
    End Function
End Class
