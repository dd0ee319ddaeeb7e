''' <summary>The block parser Tka62 and the arc centres read3nc finds through trarc3.</summary>
Public Class ReaderTests
    Implements IDisposable

    Private ReadOnly Dir As String = NewFolder()

    Public Sub New()
        Curdr = Dir
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        IO.Directory.Delete(Dir, True)
    End Sub

    <Fact>
    Public Sub Tka62ReadsModalAndBlockWords()
        igx(1) = 0
        igx(3) = 0
        igx(4) = 90
        out(1) = 0
        out(2) = 0
        out(3) = 0

        ' Without a decimal point a word is scaled by Tanni; with one it is taken as written.
        Tka62(1 / 1000, "N10 G01 G41 X1000 Y-2.5 D02 F300 S800 (X99. MOVE)")
        Assert.Equal({1, 41, 2, 300, 800, 1}, {igx(1), igx(3), igx(10), igx(9), igx(12), igx(17)})
        Assert.Equal({1.0, -2.5, 0.0}, {out(1), out(2), out(3)})

        ' G91 adds to the last position; G01 stays, the block words are cleared.
        Tka62(1 / 100, "G91 X50 Z-1.")
        Assert.Equal({1, 91, 0, 0, 0, 1}, {igx(1), igx(4), igx(10), igx(9), igx(12), igx(17)})
        Assert.Equal({1.5, -2.5, -1.0}, {out(1), out(2), out(3)})

        ' G92 moves nothing but sets the position.
        Tka62(1, "G90 G92 X0 Y0 Z50.")
        Assert.Equal({92, 0}, {igx(5), igx(17)})
        Assert.Equal({0.0, 0.0, 50.0}, {out(1), out(2), out(3)})

        Tka62(1, "G03 X10. Y10. R-5. K1.")
        Assert.Equal({3, 1, 0, 1}, {igx(1), igx(14), igx(5), igx(17)})
        Assert.Equal({-5.0, 1.0}, {out(7), out(6)})

        Tka62(1, "M30")
        Assert.Equal({30, 0, 0}, {igx(8), igx(14), igx(17)})
        Assert.Equal(0.0, out(7))
    End Sub

    <Fact>
    Public Sub ArcCentresFollowTheDirectionAndTheSignOfR()
        Dim file As String = IO.Path.Combine(Dir, "arc.nc")
        Tanni = 1
        For Each c In {Tuple.Create("G02", "10.", -8.66), Tuple.Create("G02", "-10.", 8.66),
                       Tuple.Create("G03", "10.", 8.66), Tuple.Create("G03", "-10.", -8.66)}
            IO.File.WriteAllText(file, "G90 G01 X0 Y0 F100" & vbLf & c.Item1 & " X10. R" & c.Item2 & vbLf)
            Assert.Equal(0, ncplotC(file))
            Assert.Equal(1, Dat3No)
            Assert.Equal({5.0, c.Item3, 10.0}, {Math.Round(dat3(1).Cpt.X, 2), Math.Round(dat3(1).Cpt.Y, 2), dat3(1).R})
        Next c
        ' A half circle: the two circles only touch, and the centre is the point between them.
        IO.File.WriteAllText(file, "G90 G01 X0 Y0 F100" & vbLf & "G02 X20. R10." & vbLf)
        Assert.Equal(0, ncplotC(file))
        Assert.Equal({10.0, 0.0}, {Math.Round(dat3(1).Cpt.X, 6), Math.Round(dat3(1).Cpt.Y, 6)})
    End Sub
End Class
