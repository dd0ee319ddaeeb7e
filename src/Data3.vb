''' <summary>
''' One move of an NC program: GFlg1 is G00 to G03 as 0 to 3, GFlg2 is 40 to 42 on the block that
''' gave G40, G41 or G42 (else 0). Cpt and R are set for arcs only.
''' </summary>
Public Class Data3
    Public GFlg1 As Integer
    Public GFlg2 As Integer
    Public Spt As Pnt3D
    Public Ept As Pnt3D
    Public Cpt As Pnt
    Public R As Double
    Public Feed As Integer

    ''' <summary>Copies every value of d into new points.</summary>
    Public Sub Copy(ByVal d As Data3)
        GFlg1 = d.GFlg1
        GFlg2 = d.GFlg2
        Spt = New Pnt3D(d.Spt.X, d.Spt.Y, d.Spt.Z)
        Ept = New Pnt3D(d.Ept.X, d.Ept.Y, d.Ept.Z)
        If d.Cpt Is Nothing Then
            Cpt = Nothing
        Else
            Cpt = New Pnt(d.Cpt.X, d.Cpt.Y)
        End If
        R = d.R
        Feed = d.Feed
    End Sub

    ''' <summary>One line of the values, for NcMirrDebug.</summary>
    Public Function Dstring() As String
        Dim s As String = "G" & Format(GFlg1, "00") & " G" & Format(GFlg2, "00") &
            " S(" & Spt.X & "," & Spt.Y & "," & Spt.Z & ") E(" & Ept.X & "," & Ept.Y & "," & Ept.Z & ")"
        If Cpt IsNot Nothing Then
            s = s & " C(" & Cpt.X & "," & Cpt.Y & ") R" & R
        End If
        Return s & " F" & Feed
    End Function

    Public Sub Xmirror()
        Spt.X = -Spt.X
        Ept.X = -Ept.X
        If Cpt IsNot Nothing Then
            Cpt.X = -Cpt.X
        End If
        SwapSides()
    End Sub

    Public Sub Ymirror()
        Spt.Y = -Spt.Y
        Ept.Y = -Ept.Y
        If Cpt IsNot Nothing Then
            Cpt.Y = -Cpt.Y
        End If
        SwapSides()
    End Sub

    ''' <summary>
    ''' Runs the move the other way. Compensation then starts where it used to end: G41/G42 become
    ''' G40, and G40 takes the side opposite NCO, which keeps the tool off the part.
    ''' </summary>
    Public Sub Reverse()
        Dim tmp As Pnt3D = Spt
        Spt = Ept
        Ept = tmp
        SwapArc()
        If GFlg2 > 40 Then
            GFlg2 = 40
        ElseIf GFlg2 = 40 And NCO > 40 Then
            GFlg2 = 83 - NCO
        End If
    End Sub

    ''' <summary>A mirror turns the direction of arcs and the side of compensation.</summary>
    Private Sub SwapSides()
        SwapArc()
        If GFlg2 > 40 Then
            GFlg2 = 83 - GFlg2
        End If
    End Sub

    Private Sub SwapArc()
        If GFlg1 >= 2 Then
            GFlg1 = 5 - GFlg1
        End If
    End Sub
End Class
