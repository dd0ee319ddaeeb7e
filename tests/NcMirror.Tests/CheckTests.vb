''' <summary>The interference check: its rules through ncchk and the two buttons of FormNcMirror.</summary>
Public Class CheckTests
    Implements IDisposable

    ''' <summary>A 20 x 20 square, clockwise with G41: the tool runs outside it.</summary>
    Public Const Square As String =
        "G90 G00 X-10. Y-10." & vbLf & "G01 G41 X0 Y0 D01 F100" & vbLf & "Y20." & vbLf & "X20." & vbLf &
        "Y0" & vbLf & "X0" & vbLf & "G40 X-10. Y-10." & vbLf & "M30" & vbLf

    ''' <summary>The square with a slot 4 wide and 10 deep in its top edge.</summary>
    Public Const Slot As String =
        "G90 G00 X-10. Y-10." & vbLf & "G01 G41 X0 Y0 D01 F100" & vbLf & "Y20." & vbLf & "X8." & vbLf & "Y10." & vbLf &
        "X12." & vbLf & "Y20." & vbLf & "X20." & vbLf & "Y0" & vbLf & "X0" & vbLf & "G40 X-10. Y-10." & vbLf & "M30" & vbLf

    ''' <summary>The slotted square run the other way round with G42, which keeps the tool outside.</summary>
    Private Const SlotG42 As String =
        "G90 G00 X-10. Y-10." & vbLf & "G01 G42 X0 Y0 D01 F100" & vbLf & "X20." & vbLf & "Y20." & vbLf & "X12." & vbLf &
        "Y10." & vbLf & "X8." & vbLf & "Y20." & vbLf & "X0" & vbLf & "Y0" & vbLf & "G40 X-10. Y-10." & vbLf & "M30" & vbLf

    ''' <summary>An L whose inner corner is rounded by an R5 G03 arc.</summary>
    Private Const InnerArc As String =
        "G90 G00 X-10. Y-10." & vbLf & "G01 G41 X0 Y0 D01 F100" & vbLf & "Y30." & vbLf & "X10." & vbLf & "Y15." & vbLf &
        "G03 X15. Y10. R5." & vbLf & "G01 X30." & vbLf & "Y0" & vbLf & "X0" & vbLf & "G40 X-10. Y-10." & vbLf & "M30" & vbLf

    Private ReadOnly Dir As String = NewFolder()

    Public Sub New()
        Curdr = Dir
        English = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        English = False
        IO.Directory.Delete(Dir, True)
    End Sub

    Private Function Check(ByVal program As String, ByVal cutrad As Double, ByVal minus As Double) As Boolean
        Dim file As String = IO.Path.Combine(Dir, "check.nc")
        IO.File.WriteAllText(file, program)
        Return ncchk(file, cutrad, minus, 1)
    End Function

    <Fact>
    Public Sub TheToolMayNotCutIntoTheContour()
        Assert.True(Check(Square, 5, 0.02))
        ' A slot 4 wide takes a tool of radius 1.5, not one of radius 5.
        Assert.False(Check(Slot, 5, 0.02))
        Assert.True(Check(Slot, 1.5, 0.02))
        Assert.False(Check(SlotG42, 5, 0.02))
        Assert.True(Check(SlotG42, 1.5, 0.02))
        ' The R5 inner corner takes a tool of radius 5 only thanks to the minus value.
        Assert.True(Check(InnerArc, 5, 0.02))
        Assert.False(Check(InnerArc, 6, 0.02))
        Assert.False(ncchk(IO.Path.Combine(Dir, "none.nc"), 5, 0.02, 1))
    End Sub

    Private Function MirrorWindow() As FormNcMirror
        IO.File.WriteAllText(IO.Path.Combine(Dir, "slot.nc"), Slot)
        IO.File.WriteAllText(IO.Path.Combine(Dir, "square.nc"), Square)
        Dim fm As New FormNcMirror
        fm.Show()
        DirName = Dir
        fm.rbn1.Checked = True
        fm.txtMinus.Text = "0.02"
        fm.DataGridView1.Rows.Add("5", "slot.nc", "", "square.nc", "")
        fm.DataGridView1.Rows.Add("1.5", "slot.nc", "", "square.nc", "")
        Return fm
    End Function

    <Fact>
    Public Sub InterfereJudgesTheSelectedFile()
        Using fm As FormNcMirror = MirrorWindow()
            fm.DataGridView1.CurrentCell = fm.DataGridView1.Item(1, 0)
            Assert.Equal({"DialogMessage"}, Answered(Sub() fm.btnIntF.PerformClick()))
            fm.DataGridView1.CurrentCell = fm.DataGridView1.Item(3, 0)
            Assert.Empty(Answered(Sub() fm.btnIntF.PerformClick()))
            Assert.Equal({"* Error *", "ok"}, {fm.DataGridView1.Item(2, 0).Value, fm.DataGridView1.Item(4, 0).Value})

            fm.txtMinus.Text = "5"
            Assert.Equal({"[Minus value for interference] is greater than Cutter radisu or minus value."}, Answered(Sub() fm.btnIntF.PerformClick()))
            fm.txtMinus.Text = ""
            Assert.Equal({"There is no Minus value for interference."}, Answered(Sub() fm.btnIntF.PerformClick()))
            fm.txtMinus.Text = "0.02"
            fm.DataGridView1.Item(0, 0).Value = ""
            Assert.Equal({"There is not cutter Radius."}, Answered(Sub() fm.btnIntF.PerformClick()))
        End Using
    End Sub

    <Fact>
    Public Sub AllInterfereJudgesEveryRow()
        Using fm As FormNcMirror = MirrorWindow()
            Assert.Empty(Answered(Sub() fm.btnIntFall.PerformClick()))
            Assert.Equal({"* Error *", "ok", "ok", "ok"},
                         {fm.DataGridView1.Item(2, 0).Value, fm.DataGridView1.Item(4, 0).Value, fm.DataGridView1.Item(2, 1).Value, fm.DataGridView1.Item(4, 1).Value})
        End Using
    End Sub
End Class
