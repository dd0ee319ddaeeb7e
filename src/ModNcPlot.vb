''' <summary>
''' The NC reader (Tka62, read3nc) and the functions that plot and check what it reads: the
''' programmed path, the tool-centre path of the compensated moves, and the interference check.
''' </summary>
Module ModNcPlot

    ''' <summary>Copies elements 1 to n of a into b.</summary>
    Public Sub movf(ByVal n As Integer, ByVal a() As Double, ByVal b() As Double)
        Dim i As Integer
        For i = 1 To n
            b(i) = a(i)
        Next i
    End Sub

    ''' <summary>
    ''' Parses one NC block into igx and out. G groups, G90/G91 and out(1..3), the absolute X, Y, Z,
    ''' are modal; G40 to G42 is set only when given. M, F, D, S, G92, the R flag, the move flag
    ''' igx(17) and I, J, K, R are for this block only. X Y Z I J K R without a decimal point are
    ''' multiplied by Tanni.
    ''' </summary>
    Public Sub Tka62(ByVal Tanni As Double, ByVal ss As String)
        Const Axes As String = "XYZIJKR"
        Dim given(7) As Boolean
        Dim word(7) As Double
        Dim k As Integer
        Dim st As Integer
        Dim adr As Char
        Dim num As String
        Dim v As Double
        Dim ax As Integer

        igx(5) = 0
        igx(8) = 0
        igx(9) = 0
        igx(10) = 0
        igx(12) = 0
        igx(14) = 0
        igx(17) = 0
        For ax = 4 To 7
            out(ax) = 0
        Next ax

        k = 0
        Do While k < ss.Length
            adr = Char.ToUpper(ss(k))
            k = k + 1
            ' Text in parentheses is a comment.
            If adr = "("c Then
                st = ss.IndexOf(")"c, k)
                If st < 0 Then
                    Exit Do
                End If
                k = st + 1
                Continue Do
            End If
            If Not Char.IsLetter(adr) Then
                Continue Do
            End If

            st = k
            Do While k < ss.Length AndAlso (Char.IsDigit(ss(k)) Or ss(k) = "."c Or ss(k) = "-"c Or ss(k) = "+"c Or ss(k) = " "c)
                k = k + 1
            Loop
            num = ss.Substring(st, k - st).Replace(" ", "")
            v = Val(num)

            Select Case adr
                Case "G"c
                    Dim g As Integer = CInt(Fix(v))
                    Select Case g
                        Case 0 To 3
                            igx(1) = g
                        Case 17 To 19
                            igx(2) = g
                        Case 40 To 42
                            igx(3) = g
                        Case 90, 91
                            igx(4) = g
                        Case 92
                            igx(5) = 92
                    End Select
                Case "M"c
                    igx(8) = CInt(Fix(v))
                Case "F"c
                    igx(9) = CInt(v)
                Case "D"c
                    igx(10) = CInt(Fix(v))
                Case "S"c
                    igx(12) = CInt(v)
                Case Else
                    ax = Axes.IndexOf(adr) + 1
                    If ax > 0 Then
                        given(ax) = True
                        If num.Contains(".") Then
                            word(ax) = v
                        Else
                            word(ax) = v * Tanni
                        End If
                    End If
            End Select
        Loop

        ' G92 moves nothing: from it on the tool stands at the X, Y and Z that it names.
        If igx(5) = 92 Then
            For ax = 1 To 3
                If given(ax) Then
                    out(ax) = word(ax)
                End If
            Next ax
            Exit Sub
        End If
        For ax = 1 To 3
            If given(ax) Then
                igx(17) = 1
                If igx(4) = 91 Then
                    out(ax) = out(ax) + word(ax)
                Else
                    out(ax) = word(ax)
                End If
            End If
        Next ax
        For ax = 4 To 7
            If given(ax) Then
                out(ax) = word(ax)
            End If
        Next ax
        If given(7) Then
            igx(14) = 1
        End If
    End Sub

    Public Function read3nc() As Boolean

        Dim ss As String
        Dim j As Integer
        Dim cc As Char

        ' igx(1) and igx(3) are the values copied into GFlg1 and GFlg2. They start at 0 for every
        ' file so state from the previous file does not carry over.
        igx(1) = 0
        igx(2) = 17
        igx(3) = 0
        igx(4) = 90

        ' The start point is set to the origin before the first block is read.
        hpp(1) = 0
        hpp(2) = 0
        hpp(3) = 0
        Call movf(3, hpp, Pmd)
        Call movf(3, hpp, out)

        az = 0
        bz = 0
        NCD = 0
        NCS = 0
        NCF = 0
        NCO = 0
        G92Flag = 0

        Do While True

            ss = Ssr.ReadLine

            If ss Is Nothing Then
                '未処理データのチェック　及び　残った補助データの処理
                Exit Do
            End If
            ncLen = Len(ss)

            j = 0

            cc = ss.Substring(j, 1)

            ' Lines starting with % or ( are not parsed as moves. A G92 inside them is still
            ' recorded for the output header.
            If cc = "%" Or cc = "(" Then
                If ss.Contains("G92") Then
                    G92Flag = 1
                    G92String = ss
                End If

                Continue Do
            End If


            Call Tka62(Tanni, ss)

            If igx(12) > 0 Then
                NCS = igx(12)
            End If

            If igx(9) > 0 Then
                NCF = igx(9)
            End If

            If igx(5) = 92 Then
                G92Flag = 1
                G92String = ss
            End If


            ' Reading stops at the first block whose igx(8) is 2, 30 or 99. Everything after it is
            ' ignored.
            If igx(8) = 2 Or igx(8) = 30 Or igx(8) = 99 Then
                Exit Do
            End If

            ' Blocks with igx(17) = 0 produce no segment, but their S, F and G92 values have
            ' already been taken above.
            If igx(17) = 0 Then
                Continue Do
            End If

            ' A move shorter than 0.01 on every axis adds no segment. Pmd is not updated either,
            ' so later lines are still measured from the last kept point.
            If (Math.Abs(Pmd(1) - out(1)) < 0.01 And _
              Math.Abs(Pmd(2) - out(2)) < 0.01 And _
              Math.Abs(Pmd(3) - out(3)) < 0.01) Then

                Continue Do

            End If


            ' Get3dnc takes the segment start from Pmd, so Pmd must be moved to out only after the
            ' segment has been built.
            Call Get3dnc()

            Call movf(3, out, Pmd)

        Loop
        ' NcMirrDebug is overwritten for every file read, so it holds only the last file's
        ' segments.
        Dim data1 As New System.IO.StreamWriter(Curdr & "\NcMirrDebug")
        For j = 1 To Dat3No
            ss = dat3(j).Dstring
            data1.WriteLine(ss)
        Next j
        data1.Close()
        Return False
    End Function


    Public Function Get3dnc() As Boolean

        If igx(10) > 0 Then
            NCD = igx(10)
        End If

        Dat3No = Dat3No + 1
        dat3(Dat3No) = New Data3


        ' The first segment's start Z is set to its end Z. This means the first block never
        ' carries a Z word and is never treated as a downward rapid.
        If Dat3No = 1 Then
            Pmd(3) = out(3)
        End If


        dat3(Dat3No).GFlg1 = igx(1)
        dat3(Dat3No).GFlg2 = igx(3)

        dat3(Dat3No).Spt = New Pnt3D(Pmd(1), Pmd(2), Pmd(3))
        dat3(Dat3No).Ept = New Pnt3D(out(1), out(2), out(3))

        ' A block without its own feed takes the last feed seen, NCF.
        If igx(9) > 0 Then
            dat3(Dat3No).Feed = igx(9)
        Else
            dat3(Dat3No).Feed = NCF
        End If

        If igx(1) = 2 Or igx(1) = 3 Then
            Call trarc3(dat3(Dat3No))
        End If

        ' G40 to G42 are recorded on this segment only. igx(3) is cleared here after being copied
        ' into GFlg2.
        If igx(3) >= 40 And igx(3) <= 42 Then
            If igx(3) > 40 Then
                NCO = igx(3)
            End If

            igx(3) = 0
        End If

        Return True

    End Function

    ''' <summary>
    ''' Fills in the arc centre Cpt and radius R of a G02/G03 segment. The start point comes from
    ''' Pmd and the end point from out.
    ''' </summary>
    Public Sub trarc3(ByRef dat33 As Data3)

        Dim dr As Integer

        Dim cir1 As Circle
        Dim cir2 As Circle
        Dim lin1 As Line
        Dim pt1 As New Pnt
        Dim pt2 As New Pnt


        ' In R mode, the centre is one of the two intersections of circles of radius R drawn
        ' around the start and end points.
        If igx(14) = 1 Then

            ' A negative R selects the other intersection. out(7) is made positive in place, so R
            ' is stored as a positive value.
            If out(7) < 0 Then
                dr = 1
                out(7) = -1 * out(7)
            Else
                dr = 0
            End If

            cir1 = New Circle(Pmd(1), Pmd(2), out(7))
            cir2 = New Circle(out(1), out(2), out(7))

            Call cir1.Intsect(cir2, pt1, pt2)
            lin1 = New Line(cir1.Cpt, cir2.Cpt)

            ' Orders pt1 and pt2 by which side of the start-to-end line they lie on, so the choice
            ' below depends only on direction and the sign of R.
            If lin1.RorL(pt1) = 2 Then
                pt2 = pt1.Chgpnt(pt2)
            End If


            ' G02 with positive R, or G03 with negative R, takes pt2. The other two cases take
            ' pt1.
            If (igx(1) = 2 And dr = 0) Or _
               (igx(1) = 3 And dr = 1) Then

                dat33.Cpt = pt2
            Else
                dat33.Cpt = pt1
            End If

            dat33.R = out(7)

        Else


            ' In I/J mode, the centre is the start point plus (I, J) and the radius is the length
            ' of (I, J). For example, start (10,0) with I=-10, J=0 gives centre (0,0) and R 10.
            pt1 = New Pnt(out(4), out(5))
            dat33.R = pt1.Leng
            dat33.Cpt = New Pnt(Pmd(1) + out(4), Pmd(2) + out(5))

        End If


    End Sub

    ''' <summary>Reads an NC file into dat3(1..Dat3No). False when the file can't be read.</summary>
    Private Function ReadNc(ByVal file As String) As Boolean
        Ssr = Nothing
        Try
            Ssr = New System.IO.StreamReader(file)
            Dat3No = 0
            read3nc()
            Return True
        Catch ex As Exception
            Return False
        Finally
            If Ssr IsNot Nothing Then
                Ssr.Close()
            End If
        End Try
    End Function

    ''' <summary>Reads the file for FormGraphCircle: 0 on success, 1 when unreadable or without a move.</summary>
    Public Function ncplotC(ByVal file As String) As Integer
        If Not ReadNc(file) OrElse Dat3No = 0 Then
            Return 1
        End If
        Return 0
    End Function

    ''' <summary>Writes the programmed path of the file to Ssw: 0 on success, 1 on a read error.</summary>
    Public Function ncplotX(ByVal n As Integer, ByVal Tanni As Double, ByVal file As String) As Integer
        Return ncplotY(n, Tanni, file, 0, 0)
    End Function

    ''' <summary>
    ''' Writes the tool-centre path for the tool radius cutrad less minus to Ssw, one "X,Y" point a
    ''' line, for drawing number n: 0 on success, 1 on a read error.
    ''' </summary>
    Public Function ncplotY(ByVal n As Integer, ByVal Tanni As Double, ByVal file As String, ByVal cutrad As Double, ByVal minus As Double) As Integer
        Dim ok As Boolean

        ModCommon.Tanni = Tanni
        If Not ReadNc(file) Then
            Return 1
        End If
        For Each p As Pnt In ToolPath(cutrad - minus, ok)
            Ssw.WriteLine(Format(p.X, "0.000") & "," & Format(p.Y, "0.000"))
        Next p
        Return 0
    End Function

    ''' <summary>
    ''' False when a tool of radius cutrad less minus, on the compensated side, would cut into the
    ''' contour, or when the file can't be read.
    ''' </summary>
    Public Function ncchk(ByVal file As String, ByVal cutrad As Double, ByVal minus As Double, ByVal Tanni As Double) As Boolean
        Dim ok As Boolean

        ModCommon.Tanni = Tanni
        If Not ReadNc(file) Then
            Return False
        End If
        ToolPath(cutrad - minus, ok)
        Return ok
    End Function

    ''' <summary>A compensated move shifted by the tool radius, with its ends as trimmed.</summary>
    Private Class OffMove
        Public Arc As Boolean
        Public Ccw As Boolean
        Public C As Pnt
        Public R As Double
        Public A0 As Double
        Public A1 As Double
        Public Sweep As Double
        Public Sp As Pnt
        Public Ep As Pnt
        Public Ts As Pnt
        Public Te As Pnt
        Public V As Pnt
    End Class

    Private Const Eps As Double = 0.000001

    ''' <summary>
    ''' The tool-centre path of dat3(1..Dat3No) for the tool radius r. Moves between a G41/G42
    ''' segment and the next G40 segment are offset to the left (G41) or right (G42); ok is False
    ''' when the offset moves show that the tool cuts into the contour.
    ''' </summary>
    Private Function ToolPath(ByVal r As Double, ByRef ok As Boolean) As List(Of Pnt)
        Dim pts As New List(Of Pnt)
        Dim i As Integer = 1
        Dim j As Integer
        Dim k As Integer
        Dim side As Integer
        Dim segs As List(Of OffMove)
        Dim outward As List(Of Boolean)

        ok = True
        If Dat3No = 0 Then
            Return pts
        End If
        pts.Add(New Pnt(dat3(1).Spt.X, dat3(1).Spt.Y))
        Do While i <= Dat3No
            If dat3(i).GFlg2 <= 40 Or r = 0 Then
                AddMove(pts, dat3(i))
                i = i + 1
                Continue Do
            End If

            ' G41 keeps the tool on the left of the moves (side 1), G42 on the right (side -1).
            side = If(dat3(i).GFlg2 = 41, 1, -1)
            segs = New List(Of OffMove)
            j = i + 1
            Do While j <= Dat3No AndAlso dat3(j).GFlg2 = 0
                ' A move with no XY length (a Z move) leaves the tool where it is.
                If Math.Abs(dat3(j).Ept.X - dat3(j).Spt.X) > Eps Or Math.Abs(dat3(j).Ept.Y - dat3(j).Spt.Y) > Eps Then
                    segs.Add(OffsetMove(dat3(j), r, side))
                End If
                j = j + 1
            Loop
            If segs.Count = 0 Then
                AddMove(pts, dat3(i))
                i = i + 1
                Continue Do
            End If

            outward = New List(Of Boolean)
            For k = 0 To segs.Count - 2
                outward.Add(JoinMoves(segs(k), segs(k + 1), side, ok))
            Next k
            For Each m As OffMove In segs
                If m.R < -Eps Or TrimmedSweep(m) < -Eps Then
                    ok = False
                End If
            Next m

            ' The G41/G42 segment runs from its programmed start to the offset start.
            pts.Add(segs(0).Sp)
            For k = 0 To segs.Count - 1
                Dim sweep As Double = TrimmedSweep(segs(k))
                If segs(k).Arc AndAlso sweep > 0 Then
                    AddArc(pts, segs(k).C, segs(k).R, AngleOn(segs(k), segs(k).Sp), If(segs(k).Ccw, 1, -1) * sweep)
                End If
                pts.Add(segs(k).Ep)
                If k < segs.Count - 1 Then
                    ' An outward corner is rounded by an arc of radius r about the corner.
                    If outward(k) Then
                        Dim a0 As Double = Math.Atan2(segs(k).Ep.Y - segs(k).V.Y, segs(k).Ep.X - segs(k).V.X)
                        Dim a1 As Double = Math.Atan2(segs(k + 1).Sp.Y - segs(k).V.Y, segs(k + 1).Sp.X - segs(k).V.X)
                        AddArc(pts, segs(k).V, r, a0, -side * ArcSweep(a0, a1, side < 0))
                    End If
                    pts.Add(segs(k + 1).Sp)
                End If
            Next k

            ' The G40 segment runs from the offset end to its programmed end.
            If j <= Dat3No AndAlso dat3(j).GFlg2 = 40 Then
                pts.Add(New Pnt(dat3(j).Ept.X, dat3(j).Ept.Y))
                j = j + 1
            End If
            i = j
        Loop
        Return pts
    End Function

    ''' <summary>Adds the points of a programmed move after its start: an arc as points a few degrees apart.</summary>
    Public Sub AddMove(ByVal pts As List(Of Pnt), ByVal d As Data3)
        If d.GFlg1 >= 2 Then
            Dim a0 As Double = Math.Atan2(d.Spt.Y - d.Cpt.Y, d.Spt.X - d.Cpt.X)
            Dim a1 As Double = Math.Atan2(d.Ept.Y - d.Cpt.Y, d.Ept.X - d.Cpt.X)
            AddArc(pts, d.Cpt, d.R, a0, If(d.GFlg1 = 3, 1, -1) * ArcSweep(a0, a1, d.GFlg1 = 3))
        End If
        pts.Add(New Pnt(d.Ept.X, d.Ept.Y))
    End Sub

    ''' <summary>Adds the points inside an arc from angle a0 turning by sweep (CCW positive), 5 degrees apart.</summary>
    Private Sub AddArc(ByVal pts As List(Of Pnt), ByVal c As Pnt, ByVal r As Double, ByVal a0 As Double, ByVal sweep As Double)
        Dim n As Integer = CInt(Math.Ceiling(Math.Abs(sweep) / (Math.PI / 36)))
        Dim k As Integer
        For k = 1 To n - 1
            pts.Add(New Pnt(c.X + r * Math.Cos(a0 + sweep * k / n), c.Y + r * Math.Sin(a0 + sweep * k / n)))
        Next k
    End Sub

    ''' <summary>The turn from angle a0 to a1 in the given direction, in (0, 2 pi].</summary>
    Private Function ArcSweep(ByVal a0 As Double, ByVal a1 As Double, ByVal ccw As Boolean) As Double
        Dim s As Double = If(ccw, a1 - a0, a0 - a1)
        Do While s <= 0
            s = s + 2 * Math.PI
        Loop
        Do While s > 2 * Math.PI
            s = s - 2 * Math.PI
        Loop
        Return s
    End Function

    ''' <summary>The move d shifted by r to the left (side 1) or right (side -1) of its direction.</summary>
    Private Function OffsetMove(ByVal d As Data3, ByVal r As Double, ByVal side As Integer) As OffMove
        Dim m As New OffMove
        Dim dir As Integer

        m.V = New Pnt(d.Ept.X, d.Ept.Y)
        If d.GFlg1 >= 2 Then
            m.Arc = True
            m.Ccw = (d.GFlg1 = 3)
            dir = If(m.Ccw, 1, -1)
            m.C = d.Cpt
            ' The left of a CCW arc is towards its centre, so the radius shrinks there.
            m.R = d.R - side * dir * r
            m.A0 = Math.Atan2(d.Spt.Y - d.Cpt.Y, d.Spt.X - d.Cpt.X)
            m.A1 = Math.Atan2(d.Ept.Y - d.Cpt.Y, d.Ept.X - d.Cpt.X)
            m.Sweep = ArcSweep(m.A0, m.A1, m.Ccw)
            m.Sp = New Pnt(m.C.X + m.R * Math.Cos(m.A0), m.C.Y + m.R * Math.Sin(m.A0))
            m.Ep = New Pnt(m.C.X + m.R * Math.Cos(m.A1), m.C.Y + m.R * Math.Sin(m.A1))
            m.Ts = New Pnt(-dir * Math.Sin(m.A0), dir * Math.Cos(m.A0))
            m.Te = New Pnt(-dir * Math.Sin(m.A1), dir * Math.Cos(m.A1))
        Else
            Dim dx As Double = d.Ept.X - d.Spt.X
            Dim dy As Double = d.Ept.Y - d.Spt.Y
            Dim l As Double = Math.Sqrt(dx * dx + dy * dy)
            m.Ts = New Pnt(dx / l, dy / l)
            m.Te = m.Ts
            m.Sp = New Pnt(d.Spt.X - side * r * m.Ts.Y, d.Spt.Y + side * r * m.Ts.X)
            m.Ep = New Pnt(d.Ept.X - side * r * m.Ts.Y, d.Ept.Y + side * r * m.Ts.X)
        End If
        Return m
    End Function

    ''' <summary>
    ''' Joins two neighbouring offset moves. At an inward corner both are trimmed to where they
    ''' meet (ok turns False where they don't meet); True is returned for an outward corner.
    ''' </summary>
    Private Function JoinMoves(ByVal m1 As OffMove, ByVal m2 As OffMove, ByVal side As Integer, ByRef ok As Boolean) As Boolean
        Dim cross As Double = m1.Te.X * m2.Ts.Y - m1.Te.Y * m2.Ts.X
        Dim dot As Double = m1.Te.X * m2.Ts.X + m1.Te.Y * m2.Ts.Y
        Dim best As Pnt = Nothing

        If side * cross < -Eps Or (Math.Abs(cross) <= Eps And dot < 0) Then
            Return True
        End If
        If Math.Abs(cross) <= Eps Then
            Return False
        End If
        For Each p As Pnt In Meet(m1, m2)
            If best Is Nothing OrElse Dist2(p, m1.V) < Dist2(best, m1.V) Then
                best = p
            End If
        Next p
        If best Is Nothing Then
            ok = False
        Else
            m1.Ep = best
            m2.Sp = best
        End If
        Return False
    End Function

    ''' <summary>Where the whole lines or circles of two offset moves meet.</summary>
    Private Function Meet(ByVal m1 As OffMove, ByVal m2 As OffMove) As List(Of Pnt)
        Dim res As New List(Of Pnt)
        If Not m1.Arc And Not m2.Arc Then
            Dim den As Double = m1.Ts.X * m2.Ts.Y - m1.Ts.Y * m2.Ts.X
            Dim t As Double = ((m2.Sp.X - m1.Sp.X) * m2.Ts.Y - (m2.Sp.Y - m1.Sp.Y) * m2.Ts.X) / den
            res.Add(New Pnt(m1.Sp.X + t * m1.Ts.X, m1.Sp.Y + t * m1.Ts.Y))
        ElseIf m1.Arc And m2.Arc Then
            Dim p1 As Pnt = Nothing
            Dim p2 As Pnt = Nothing
            Dim c1 As New Circle(m1.C.X, m1.C.Y, Math.Abs(m1.R))
            If c1.Intsect(New Circle(m2.C.X, m2.C.Y, Math.Abs(m2.R)), p1, p2) > 0 Then
                res.Add(p1)
                res.Add(p2)
            End If
        Else
            Dim ln As OffMove = If(m1.Arc, m2, m1)
            Dim ar As OffMove = If(m1.Arc, m1, m2)
            Dim fx As Double = ln.Sp.X - ar.C.X
            Dim fy As Double = ln.Sp.Y - ar.C.Y
            Dim b As Double = fx * ln.Ts.X + fy * ln.Ts.Y
            Dim disc As Double = b * b - (fx * fx + fy * fy - ar.R * ar.R)
            If disc >= -Eps Then
                disc = Math.Sqrt(Math.Max(disc, 0))
                res.Add(New Pnt(ln.Sp.X + (-b - disc) * ln.Ts.X, ln.Sp.Y + (-b - disc) * ln.Ts.Y))
                res.Add(New Pnt(ln.Sp.X + (-b + disc) * ln.Ts.X, ln.Sp.Y + (-b + disc) * ln.Ts.Y))
            End If
        End If
        Return res
    End Function

    Private Function Dist2(ByVal p As Pnt, ByVal q As Pnt) As Double
        Return (p.X - q.X) ^ 2 + (p.Y - q.Y) ^ 2
    End Function

    ''' <summary>The angle of p on an offset arc (its radius may have turned negative).</summary>
    Private Function AngleOn(ByVal m As OffMove, ByVal p As Pnt) As Double
        Dim s As Integer = If(m.R < 0, -1, 1)
        Return Math.Atan2(s * (p.Y - m.C.Y), s * (p.X - m.C.X))
    End Function

    ''' <summary>
    ''' How far a move still runs after trimming: the arc's turn in radians or the line's length,
    ''' negative when trimming has reversed it.
    ''' </summary>
    Private Function TrimmedSweep(ByVal m As OffMove) As Double
        If Not m.Arc Then
            Return (m.Ep.X - m.Sp.X) * m.Ts.X + (m.Ep.Y - m.Sp.Y) * m.Ts.Y
        End If
        Return m.Sweep + Turn(m.A1, AngleOn(m, m.Ep), m.Ccw) - Turn(m.A0, AngleOn(m, m.Sp), m.Ccw)
    End Function

    ''' <summary>The turn from a0 to a1 in the arc's direction, in (-pi, pi].</summary>
    Private Function Turn(ByVal a0 As Double, ByVal a1 As Double, ByVal ccw As Boolean) As Double
        Dim s As Double = ArcSweep(a0, a1, ccw)
        If s > Math.PI Then
            s = s - 2 * Math.PI
        End If
        Return s
    End Function

    ''' <summary>
    ''' Draws point lists, each in its colour, to one common scale that fits area, Y upward.
    ''' </summary>
    Public Sub DrawPaths(ByVal g As Graphics, ByVal area As Size, ByVal paths As List(Of List(Of Pnt)), ByVal colors As List(Of Color))
        Const Margin As Integer = 10
        Dim minX As Double = Double.MaxValue
        Dim minY As Double = Double.MaxValue
        Dim maxX As Double = Double.MinValue
        Dim maxY As Double = Double.MinValue
        Dim k As Integer

        For Each path As List(Of Pnt) In paths
            For Each p As Pnt In path
                minX = Math.Min(minX, p.X)
                minY = Math.Min(minY, p.Y)
                maxX = Math.Max(maxX, p.X)
                maxY = Math.Max(maxY, p.Y)
            Next p
        Next path
        If minX > maxX Then
            Exit Sub
        End If
        Dim sc As Double = Math.Min((area.Width - 2 * Margin) / Math.Max(maxX - minX, Eps), (area.Height - 2 * Margin) / Math.Max(maxY - minY, Eps))
        If sc <= 0 Then
            Exit Sub
        End If
        ' The drawing is centred in the area.
        Dim ox As Double = (area.Width - (maxX - minX) * sc) / 2
        Dim oy As Double = (area.Height - (maxY - minY) * sc) / 2
        For k = 0 To paths.Count - 1
            If paths(k).Count >= 2 Then
                Dim pf(paths(k).Count - 1) As PointF
                Dim i As Integer
                For i = 0 To paths(k).Count - 1
                    pf(i) = New PointF(CSng(ox + (paths(k)(i).X - minX) * sc), CSng(area.Height - oy - (paths(k)(i).Y - minY) * sc))
                Next i
                Using pen As New Pen(colors(k))
                    g.DrawLines(pen, pf)
                End Using
            End If
        Next k
    End Sub
End Module
