''' <summary>The drawings: NC DISP, OFF DISP and DISP ALL of FormNcMirror, and FormNCdisp.</summary>
Public Class PlotTests
    Implements IDisposable

    ''' <summary>
    ''' Each test class instance gets its own new temp folder, so the files that the forms write
    ''' never collide between tests.
    ''' </summary>
    Private ReadOnly Dir As String = NewFolder()

    Public Sub New()
        ' Both directory globals point at the temp folder. That is where Points later finds File30
        ' and File40 after a drawing.
        Curdr = Dir
        DirName = Dir
        ' The asserted message texts are the English ones, so English must be set before any form
        ' opens.
        English = True
        ' Clearing both colours lets the overlay tests see what the forms pick when none is set
        ' yet.
        ColorNC1 = Color.Empty
        ColorNC2 = Color.Empty
        IO.File.WriteAllText(IO.Path.Combine(Dir, "square.nc"), CheckTests.Square)
        IO.File.WriteAllText(IO.Path.Combine(Dir, "slot.nc"), CheckTests.Slot)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Resets the language flag for the next test class, then removes the folder and everything
        ' the forms wrote into it.
        English = False
        IO.Directory.Delete(Dir, True)
    End Sub

    Private Function Points(ByVal file As String) As String()
        Return LinesOf(IO.Path.Combine(Dir, file))
    End Function

    ''' <summary>How far a point lies from the outline of the square 0..20 x 0..20.</summary>
    Private Function FromSquare(ByVal xy As String) As Double
        Dim p As String() = xy.Split(","c)
        Dim x As Double = Val(p(0))
        Dim y As Double = Val(p(1))
        ' Only the part of x outside 0..20 counts. For (25,20), dx is max(max(-25,5),0) = 5 and dy
        ' is 0, giving 5. For the corner arc point (23.536,23.536), dx = dy = 3.536, giving about
        ' 5.0. Points inside the square give 0.
        Dim dx As Double = Math.Max(Math.Max(-x, x - 20), 0)
        Dim dy As Double = Math.Max(Math.Max(-y, y - 20), 0)
        Return Math.Sqrt(dx * dx + dy * dy)
    End Function

    <Fact>
    Public Sub OffDispDrawsTheContourAndTheToolPathOutsideIt()
        Using fm As New FormNcMirror
            fm.Show()
            fm.rbn1.Checked = True
            fm.txtMinus.Text = "0"
            fm.DataGridView1.Rows.Add("5", "square.nc")
            fm.DataGridView1.CurrentCell = fm.DataGridView1.Item(1, 0)
            ' Answered's timer closes the drawing window, and the window's name is what comes
            ' back.
            Assert.Equal({"FormGraphDispNC"}, Answered(Sub() fm.btnOffDisp.PerformClick()))
            ' A row as NcMirrData.ini gives it back when its radius was never entered.
            fm.DataGridView1.Rows.Add("", "slot.nc")
            fm.DataGridView1.CurrentCell = fm.DataGridView1.Item(1, 1)
            ' An empty radius cell is refused with a message rather than drawn.
            Assert.Equal({"There is not cutter Radius."}, Answered(Sub() fm.btnOffDisp.PerformClick()))
        End Using
        ' The contour list opens and closes with the same two points around the square and ends
        ' with "-9999".
        Assert.Equal({"0.000,0.000", "-10.000,-10.000", "0.000,0.000", "0.000,20.000", "20.000,20.000", "20.000,0.000", "0.000,0.000", "-10.000,-10.000", "-9999"}, Points("File30"))

        Dim path As String() = Points("File40")
        ' The offset part runs from the first point left of the square to the last point below it;
        ' the radius is 5.
        Dim first As Integer = Array.IndexOf(path, "-5.000,0.000")
        Dim last As Integer = Array.IndexOf(path, "0.000,-5.000")
        Assert.Equal({"0.000,0.000", "-10.000,-10.000", "-5.000,0.000", "-5.000,20.000"}, path.Take(4))
        Assert.Equal({"0.000,-5.000", "-10.000,-10.000", "-9999"}, path.Skip(last))
        ' rbn1 puts the tool path outside the square, so its straight sides lie 5 beyond each
        ' edge.
        For Each corner As String In {"0.000,25.000", "20.000,25.000", "25.000,20.000", "25.000,0.000", "20.000,-5.000"}
            Assert.Contains(corner, path)
        Next corner
        ' Every point in the span, inclusive, must be 5 from the outline within 0.001, which also
        ' checks the rounded corners.
        For Each xy As String In path.Skip(first).Take(last - first + 1)
            Assert.InRange(FromSquare(xy), 4.999, 5.001)
        Next xy
    End Sub

    <Fact>
    Public Sub NcDispDrawsTheFileOrRefusesIt()
        Using fm As New FormNcMirror
            fm.Show()
            ' Column 1 holds an existing file, column 2 is empty and column 3 names a file that
            ' does not exist.
            fm.DataGridView1.Rows.Add("5", "square.nc", "", "none.nc")
            fm.DataGridView1.CurrentCell = fm.DataGridView1.Item(3, 0)
            Assert.Equal({"There is no File."}, Answered(Sub() fm.btnDisp.PerformClick()))
            fm.DataGridView1.CurrentCell = fm.DataGridView1.Item(2, 0)
            Assert.Equal({"File is not selected."}, Answered(Sub() fm.btnDisp.PerformClick()))
            fm.DataGridView1.CurrentCell = fm.DataGridView1.Item(1, 0)
            ' With a valid file selected, NC DISP opens FormGraphCircle instead of
            ' FormGraphDispNC.
            Assert.Equal({"FormGraphCircle"}, Answered(Sub() fm.btnDisp.PerformClick()))
            ' Reading square.nc leaves Dat3No at 7.
            Assert.Equal(7, Dat3No)
        End Using
    End Sub

    ''' <summary>
    ''' Returns a shown FormNCdisp filled with the folder and both files. The caller disposes it
    ''' through Using.
    ''' </summary>
    Private Function OverlayWindow() As FormNCdisp
        Dim fd As New FormNCdisp
        fd.Show()
        fd.txtDir.Text = Dir
        fd.txtNC1.Text = "square.nc"
        fd.txtNC2.Text = "slot.nc"
        fd.rbn1.Checked = True
        Return fd
    End Function

    <Fact>
    Public Sub TheOverlayWindowPlotsBothFilesOrRefusesAMissingOne()
        Using fd As FormNCdisp = OverlayWindow()
            Assert.Equal({"FormGraphDispNC"}, Answered(Sub() fd.btnDisp.PerformClick()))
            Assert.Equal({"0.000,0.000", "-10.000,-10.000", "0.000,0.000", "0.000,20.000", "20.000,20.000"}, Points("File30").Take(5))
            Assert.Equal({"0.000,20.000", "8.000,20.000", "8.000,10.000", "12.000,10.000"}, Points("File40").Skip(3).Take(4))
            Assert.True(DispNC1 And DispNC2)

            fd.chkNC2.Checked = False
            Assert.Equal({"FormGraphDispNC"}, Answered(Sub() fd.btnDisp.PerformClick()))
            ' With chkNC2 cleared, File40 still gets written but holds only the "-9999" line.
            Assert.Equal({"-9999"}, Points("File40"))

            fd.txtNC1.Text = "none.nc"
            Assert.Equal({"There is no File."}, Answered(Sub() fd.btnDisp.PerformClick()))
            fd.txtNC1.Text = ""
            Assert.Equal({"File is not selected."}, Answered(Sub() fd.btnDisp.PerformClick()))
        End Using
    End Sub

    <Fact>
    Public Sub TheOverlaySettingsComeBackAndColourTheMirrorWindow()
        Using fd As FormNCdisp = OverlayWindow()
            ' When no colours are set, opening the window gives blue for the first file and red
            ' for the second.
            Assert.Equal({Color.Blue.ToArgb, Color.Red.ToArgb}, {ColorNC1.ToArgb, ColorNC2.ToArgb})
            fd.rbn100.Checked = True
            fd.chkNC1.Checked = False
            ColorNC1 = Color.Green
            ' Closing the window stores its settings; the second window below reads them back.
            fd.Close()
        End Using
        ' Clearing the global proves that green is restored from the stored settings rather than
        ' left in memory.
        ColorNC1 = Color.Empty
        Using fd As New FormNCdisp
            fd.Show()
            Assert.Equal({Dir, "square.nc", "slot.nc", "True", "False", "True"},
                         {fd.txtDir.Text, fd.txtNC1.Text, fd.txtNC2.Text, fd.rbn100.Checked.ToString, fd.chkNC1.Checked.ToString, fd.chkNC2.Checked.ToString})
            Assert.Equal(Color.Green.ToArgb, ColorNC1.ToArgb)
        End Using

        ' FormNcMirror's DISP ALL takes the colours from DispNC.ini while it has none.
        ColorNC1 = Color.Empty
        ' The copy sits in column 3 as the second file, so both drawings come from identical
        ' input.
        IO.File.Copy(IO.Path.Combine(Dir, "square.nc"), IO.Path.Combine(Dir, "Msquare.nc"))
        Using fm As New FormNcMirror
            fm.Show()
            fm.DataGridView1.Rows.Add("5", "square.nc", "", "Msquare.nc")
            fm.DataGridView1.CurrentCell = fm.DataGridView1.Item(1, 0)
            Assert.Equal({"FormGraphDispNC"}, Answered(Sub() fm.btnDispAll.PerformClick()))
            Assert.Equal(Color.Green.ToArgb, ColorNC1.ToArgb)
            ' Identical files must give identical point lists.
            Assert.Equal(Points("File30"), Points("File40"))
            IO.File.Delete(IO.Path.Combine(Dir, "Msquare.nc"))
            ' Once the second file is gone, DISP ALL refuses to draw.
            Assert.Equal({"There are no 2 File."}, Answered(Sub() fm.btnDispAll.PerformClick()))
        End Using
    End Sub
End Class
