''' <summary>FormNcMirror: selecting files, START in its modes, EDIT, the grid and its ini files.</summary>
Public Class MirrorTests
    Implements IDisposable

    ''' <summary>
    ''' A G41 contour: lines, G02 in R and in I/J form, G03 in I/J form, a Z down by G00, a G92
    ''' block, then G40 and M30.
    ''' </summary>
    Public Const Contour As String =
        "%" & vbCrLf &
        "O1000" & vbCrLf &
        "G92 X0 Y0 Z50." & vbCrLf &
        "G90 G00 X-10. Y-10. S1000 M03" & vbCrLf &
        "Z-5." & vbCrLf &
        "G01 G41 X0 Y0 D01 F200" & vbCrLf &
        "Y20." & vbCrLf &
        "G02 X10. Y30. R10." & vbCrLf &
        "G01 X30. (TOP)" & vbCrLf &
        "G02 X40. Y20. I0 J-10." & vbCrLf &
        "G01 Y0" & vbCrLf &
        "X30. F150" & vbCrLf &
        "G03 X20. I-5. J0" & vbCrLf &
        "G01 X0" & vbCrLf &
        "G40 X-10. Y-10." & vbCrLf &
        "G00 Z50." & vbCrLf &
        "M30" & vbCrLf &
        "%" & vbCrLf

    ''' <summary>
    ''' NewFolder gives each instance its own folder, and Dispose deletes it along with every file
    ''' the runs wrote.
    ''' </summary>
    Private ReadOnly Dir As String = NewFolder()
    Private ReadOnly Form As New FormNcMirror

    Public Sub New()
        ' As FormMain and FormSet leave them: the add-data files and the settings in Curdr.
        Curdr = Dir
        ' ChangeG01 = 1 with RapidFeed = 500 turns a G00 plunge into G01 at F500. The expected
        ' outputs below depend on this, e.g. "Z-5." becomes N0002G01Z-5.000F500.
        English = True
        ChangeG01 = 1
        RapidFeed = 500
        ' The blank second line is dropped from the output: the expected program has only G90 G54
        ' before S1000.
        IO.File.WriteAllText(IO.Path.Combine(Dir, "NCdataPre.ini"), "G90 G54" & vbCrLf & vbCrLf)
        IO.File.WriteAllText(IO.Path.Combine(Dir, "NCdataMid.ini"), "M09" & vbCrLf)
        IO.File.WriteAllText(IO.Path.Combine(Dir, "NCdataMid2.ini"), "M08" & vbCrLf)
        ' The add-data files give fixed output: Pre after the header comments, Mid2 (M08) after
        ' the plunge, Mid (M09) after the G40 move, and Post at the end.
        IO.File.WriteAllText(IO.Path.Combine(Dir, "NCdataPost.ini"), "M05" & vbCrLf & "M30" & vbCrLf)
        IO.File.WriteAllText(IO.Path.Combine(Dir, "O1000.nc"), Contour)
        Form.Show()
        Form.txtDir.Text = Dir
        ' Both the text box and the global get the folder, as BtnSelect leaves them.
        DirName = Dir
        Form.DataGridView1.Rows.Add()
        Form.DataGridView1.Item(0, 0).Value = "3"
        Form.DataGridView1.Item(1, 0).Value = "O1000.nc"
        ' With the add string "M", O1000.nc is written out as MO1000.nc, the file Start reads.
        Form.TextAdd.Text = "M"
        Form.rbn1.Checked = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Dispose()
        English = False
        IO.Directory.Delete(Dir, True)
    End Sub

    Private Function Start(ByVal mode As RadioButton) As String()
        mode.Checked = True
        ' Each START must end with exactly the Finished! message. Any other box fails the test
        ' before the output is read.
        Assert.Equal({"Finished!"}, Answered(Sub() Form.BtnStart.PerformClick()))
        Return LinesOf(IO.Path.Combine(Dir, "MO1000.nc"))
    End Function

    <Fact>
    Public Sub FormatConversionWritesTheProgramAgain()
        ' In format conversion the G92 block becomes a comment, S and M03 get lines of their own,
        ' and the "(TOP)" comment disappears. Every block gets an N number, its G code and three
        ' decimals. G02 R10. from (0,20) to (10,30) has its centre at (10,20), so it is written as
        ' I10. J0.
        Assert.Equal({
            "%", "( FORMAT CONVERSION )", "( G92 X0 Y0 Z50. )", "G90 G54", "S1000", "M03",
            "N0001G00X-10.000Y-10.000",
            "N0002G01Z-5.000F500",
            "M08",
            "N0003G01G41X0.000Y0.000D01F200",
            "N0004G01Y20.000",
            "N0005G02X10.000Y30.000I10.000J0.000",
            "N0006G01X30.000",
            "N0007G02X40.000Y20.000I0.000J-10.000",
            "N0008G01Y0.000",
            "N0009G01X30.000F150",
            "N0010G03X20.000I-5.000J0.000",
            "N0011G01X0.000",
            "N0012G01G40X-10.000Y-10.000",
            "M09",
            "N0013G00Z50.000",
            "M05", "M30", "%"}, Start(Form.RbtnF))
        ' Column 3 receives the name of the output file.
        Assert.Equal("MO1000.nc", Form.DataGridView1.Item(3, 0).Value)

        ' A plunge by G00 becomes a cut at RapidFeed, so the next cut names its feed again.
        IO.File.WriteAllText(IO.Path.Combine(Dir, "O1000.nc"), String.Join(vbCrLf, "%", "G90 G00 X-10. Y-10.", "G01 Z-5. F200", "X10.", "G00 Z5.", "X20.", "Z-5.", "G01 X30.", "M30", "%"))
        ' The Z-5. after G00 X20. is still modal G00, so it becomes G01 at F500, and G01 X30. must
        ' then restore the F200 that was in force before the rapid.
        Assert.Equal({"N0006G01Z-5.000F500", "N0007G01X30.000F200"}, Start(Form.RbtnF).Skip(9).Take(2))
    End Sub

    <Fact>
    Public Sub XMirrorAndReverseRunsTheMirroredContourBackwards()
        ' The contour runs from its end with X negated. The last G03 comes first and stays G03: it
        ' goes from (-20,0) to (-30,0) about (-25,0), so I-5. Mirroring and reversing each flip
        ' the direction, so together they cancel. The feeds trade places too: F150 first, then
        ' F200 from the Y20. move.
        Assert.Equal({
            "%", "( X MIRROR AND REVERSE )", "( G92 X0 Y0 Z50. )", "G90 G54", "S1000", "M03",
            "N0001G01Z-5.000F500",
            "M08",
            "N0002G01G41X0.000Y0.000D01F150",
            "N0003G01X-20.000",
            "N0004G03X-30.000I-5.000J0.000",
            "N0005G01X-40.000",
            "N0006G01Y20.000F200",
            "N0007G02X-30.000Y30.000I10.000J0.000",
            "N0008G01X-10.000",
            "N0009G02X0.000Y20.000I0.000J-10.000",
            "N0010G01Y0.000",
            "N0011G01G40X10.000Y-10.000",
            "M09",
            "N0012G00Z50.000",
            "N0013G00X0.000Y0.000",
            "M05", "M30", "%"}, Start(Form.RbtnXR))
    End Sub

    <Fact>
    Public Sub TheOtherModesMirrorOrReverseAndSwapTheSide()
        ' Mirror alone or reverse alone flips the side from G41 to G42. Reverse modes start with
        ' F150 and the X20. move. Mirror-only modes keep F200 and the first Y move, which Y mirror
        ' negates.
        For Each m In {Tuple.Create(Form.RbtnYR, "( Y MIRROR AND REVERSE )", "N0002G01G41X0.000Y0.000D01F150", "N0003G01X20.000"),
                       Tuple.Create(Form.RbtnX, "( X MIRROR )", "N0003G01G42X0.000Y0.000D01F200", "N0004G01Y20.000"),
                       Tuple.Create(Form.RbtnY, "( Y MIRROR )", "N0003G01G42X0.000Y0.000D01F200", "N0004G01Y-20.000"),
                       Tuple.Create(Form.RbtnR, "( REVERSE )", "N0002G01G42X0.000Y0.000D01F150", "N0003G01X20.000")}
            Dim lines As String() = Start(m.Item1)
            ' The compensation block is looked up because the number of lines before it differs
            ' between modes, e.g. N0002 after reversing but N0003 after mirroring.
            Dim comp As Integer = Array.FindIndex(lines, Function(l) l.Contains("G41") Or l.Contains("G42"))
            Assert.Equal({m.Item2, m.Item3, m.Item4}, {lines(1), lines(comp), lines(comp + 1)})
        Next m
    End Sub

    <Fact>
    Public Sub StartRefusesAnEmptyAddStringAndAMissingFile()
        ' Two refusals are checked in turn: an empty add string, then a name with no file behind
        ' it, which must not produce MO9999.nc.
        Form.TextAdd.Text = ""
        Assert.Equal({"There is no Add string."}, Answered(Sub() Form.BtnStart.PerformClick()))
        Form.TextAdd.Text = "M"
        Form.DataGridView1.Item(1, 0).Value = "O9999.nc"
        Assert.Equal({"There is not a NC File. "}, Answered(Sub() Form.BtnStart.PerformClick()))
        Assert.False(IO.File.Exists(IO.Path.Combine(Dir, "MO9999.nc")))
    End Sub

    <Fact>
    Public Sub SelectFilePutsTheChosenFilesIntoTheGrid()
        IO.File.WriteAllText(IO.Path.Combine(Dir, "O2000.nc"), Contour)
        Form.txtDir.Text = Dir
        ' DirName is cleared so that the assert at the end shows selecting the files sets it.
        DirName = ""
        Dim chosen As Boolean = False
        Dim fill As Func(Of Form, Boolean) =
            Function(f)
                ' The filter claims only the open-file dialog's window.
                If f.GetType().Name <> "DialogForm" Then
                    Return False
                End If
                ' The dialog window may be seen more than once, so the names are typed and Open
                ' pressed only the first time.
                If Not chosen Then
                    chosen = True
                    Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
                    ' Reflection on FileDialog's non-public fields reaches the name box and the
                    ' Open button. Two quoted names select both files at once.
                    CType(GetType(FileDialog).GetField("fileNameComboBox", flags).GetValue(Form.OpenFileDialog1), ComboBox).Text = """O1000.nc"" ""O2000.nc"""
                    CType(GetType(FileDialog).GetField("openSaveButton", flags).GetValue(Form.OpenFileDialog1), Button).PerformClick()
                End If
                Return True
            End Function
        ' Nothing but the dialog may appear. O1000.nc must end up in row 0 and O2000.nc in row 1.
        Assert.Empty(Answered(Sub() Form.BtnSelect.PerformClick(), fill))
        Assert.Equal(Dir, Form.txtDir.Text)
        Assert.Equal(Dir, DirName)
        Assert.Equal({"O1000.nc", "O2000.nc"}, {Form.DataGridView1.Item(1, 0).Value, Form.DataGridView1.Item(1, 1).Value})
    End Sub

    <Fact>
    Public Sub TheWindowComesBackAsItWasClosed()
        ' Every control that is kept gets a new value before the close. A new FormNcMirror must
        ' then load them all back from the files in Curdr.
        Form.TextAdd.Text = "-R"
        Form.RBtn2.Checked = True
        Form.RbtnY.Checked = True
        Form.rbn100.Checked = True
        Form.txtMinus.Text = "0.02"
        Form.DataGridView1.Item(3, 0).Value = "O1000.nc-R"
        Form.Close()
        Using again As New FormNcMirror
            again.Show()
            Assert.Equal({"-R", "True", "True", "True", Dir, "0.02"},
                         {again.TextAdd.Text, again.RBtn2.Checked.ToString, again.RbtnY.Checked.ToString, again.rbn100.Checked.ToString, again.txtDir.Text, again.txtMinus.Text})
            ' rbn100 stands for the unit 1/100, so loading sets the shared Tanni as well as the
            ' button.
            Assert.Equal(1 / 100, Tanni)
            Assert.Equal({"3", "O1000.nc", "O1000.nc-R"}, {again.DataGridView1.Item(0, 0).Value, again.DataGridView1.Item(1, 0).Value, again.DataGridView1.Item(3, 0).Value})
        End Using
    End Sub

    <Fact>
    Public Sub EditRunsTheEditorWithTheSelectedFile()
        Dim editor As String = IO.Path.Combine(Dir, "editor.sh")
        Dim edited As String = IO.Path.Combine(Dir, "edited.txt")
        ' The shell script writes its first argument to edited.txt, so the path the form hands to
        ' the editor can be read back.
        IO.File.WriteAllText(editor, "#!/bin/sh" & vbLf & "echo ""$1"" > '" & edited & "'" & vbLf)
        ' Makes the script executable; the test needs chmod and /bin/sh to be present.
        Diagnostics.Process.Start("chmod", "+x " & editor).WaitForExit()
        UseEditor = editor
        Form.DataGridView1.CurrentCell = Form.DataGridView1.Item(1, 0)
        ' The click returns before the script has run, so the loop below polls for edited.txt for
        ' up to about ten seconds.
        Assert.Empty(Answered(Sub() Form.btnEdit.PerformClick()))
        Dim waited As Integer = 0
        Do While Not IO.File.Exists(edited) AndAlso waited < 100
            Threading.Thread.Sleep(100)
            waited += 1
        Loop
        ' A short pause after the file appears lets echo finish writing before the file is read.
        Threading.Thread.Sleep(200)
        ' The editor receives the full path of the selected cell's file within the working folder.
        Assert.Equal(IO.Path.Combine(Dir, "O1000.nc"), IO.File.ReadAllText(edited).Trim())
    End Sub

    <Fact>
    Public Sub AnEditedCellIsHighlighted()
        Form.DataGridView1.CurrentCell = Form.DataGridView1.Item(0, 0)
        ' BeginEdit turns the cell aqua, and EndEdit sets it back to Color.Empty, which lets the
        ' grid's own style show.
        Form.DataGridView1.BeginEdit(True)
        Assert.Equal(Color.Aqua, Form.DataGridView1.Item(0, 0).Style.BackColor)
        Form.DataGridView1.EndEdit()
        Assert.Equal(Color.Empty, Form.DataGridView1.Item(0, 0).Style.BackColor)
    End Sub
End Class
