''' <summary>
''' Batch-converts NC program files listed in a grid. For each file it reads the program into the
''' shared dat3 segment array, then applies the segments' Xmirror, Ymirror and/or Reverse
''' transforms. It writes a new program into the same folder, under a name built from an added
''' string. The form also checks each file for interference against a tool radius and a minus value,
''' writes the results into the grid, and opens plot windows or an external editor. Grid columns 0
''' to 4 hold tool radius, source name, source result, output name and output result. Conversion
''' relies on module-level state (DirName, Ssr, Ssw, dat3, Dat3No, MirrFlag, Tanni) being set in the
''' order BtnStart_Click follows.
''' </summary>
Public Class FormNcMirror
    ''' <summary>
    ''' Num holds the count of files picked in the last selection; Num2 is a row count that
    ''' BtnStart_Click, the closing handler and btnIntFall_Click each reload from
    ''' DataGridView1.RowCount before use.
    ''' </summary>
    Dim Num As Integer
    Dim Num2 As Integer
    ''' <summary>
    ''' Colors of the cell being edited, saved by CellBeginEdit and put back by CellEndEdit, so only
    ''' one cell's colors are held at a time.
    ''' </summary>
    Dim OrgColorF As Color
    Dim OrgColorB As Color

    ''' <summary>
    ''' Fills the grid with one row per chosen file, storing only the bare name in column 1. Every
    ''' later path is rebuilt as DirName plus a grid name, so all listed files are assumed to share
    ''' one folder.
    ''' </summary>
    Private Sub BtnSelect_Click(sender As System.Object, e As System.EventArgs) Handles BtnSelect.Click
        Dim i As Integer
        Dim leng As Integer
        Dim Fname As String
        Dim Mname As String
        Dim Fg As Integer

        OpenFileDialog1.Filter = "All files (*.*)|*.*"
        ' The dialog opens in the folder used last, which Load restores from NcMirror.ini.
        OpenFileDialog1.InitialDirectory = txtDir.Text

        Fg = 0
        i = 0
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The grid is cleared only when the user presses OK; cancelling keeps the previous
            ' list, folder and results.
            DataGridView1.Rows.Clear()
            For Each Fname In OpenFileDialog1.FileNames
                ' InStrRev gives the 1-based position of the last separator. For "C:\nc\a.nc" it
                ' is 6, which gives the name "a.nc" and the folder "C:\nc" without a trailing
                ' separator.
                leng = InStrRev(Fname, IO.Path.DirectorySeparatorChar)
                Mname = Fname.Substring(leng)
                ' Fg makes sure the folder is taken from the first file only; the files from one
                ' dialog share that folder.
                If Fg = 0 Then
                    txtDir.Text = Fname.Substring(0, leng - 1)
                    DirName = txtDir.Text
                    Fg = 1
                End If
                Me.DataGridView1.Rows.Add()
                DataGridView1.Item(1, i).Value = Mname
                i = i + 1
            Next Fname
            ' Num ends equal to the number of rows added, for example 3 after picking three files.
            Num = i
        End If
    End Sub

    ''' <summary>
    ''' Converts every listed file in turn: read into dat3, transform according to MirrFlag, then
    ''' write with NCOutput. Inputs are validated before the loop. A missing source file stops the
    ''' batch, and outputs already written for earlier rows stay on disk.
    ''' </summary>
    Private Sub BtnStart_Click(sender As System.Object, e As System.EventArgs) Handles BtnStart.Click
        Dim TAdd As String
        Dim i As Integer
        Dim RAdd As Integer
        Dim FileName As String
        Dim FileAdd As String
        Dim DispFileName As String
        Dim FilePath As String
        Dim fg As Integer
        If TextAdd.Text = "" Then
            If English Then
                MsgBox("There is no Add string.", MsgBoxStyle.OkOnly, "Error")
            Else
                MsgBox("追加文字列がありません。", MsgBoxStyle.OkOnly, "エラー")
            End If
            Exit Sub
        End If
        TAdd = TextAdd.Text

        ' RAdd picks how the add string joins the name: 1 prefix, 2 suffix, otherwise 3 as a new
        ' extension.
        If RBtn1.Checked = True Then
            RAdd = 1
        ElseIf RBtn2.Checked = True Then
            RAdd = 2
        Else
            RAdd = 3
        End If
        ' If the grid has no rows there is nothing to convert, so the run stops before any file is
        ' touched.
        Num2 = DataGridView1.RowCount
        If Num2 = 0 Then
            If English Then
                MsgBox("There is no File to read.", MsgBoxStyle.OkOnly, "Error")
            Else
                MsgBox("読み込みファイルがありません。", MsgBoxStyle.OkOnly, "エラー")
            End If
            Exit Sub
        End If
        ' MirrFlag is read twice: here to choose the transforms, and in NCOutput to choose the
        ' header comment. If no button is checked, it keeps whatever value it held before.
        If RbtnXR.Checked Then
            MirrFlag = 1
        ElseIf RbtnYR.Checked Then
            MirrFlag = 2
        ElseIf RbtnX.Checked Then
            MirrFlag = 3
        ElseIf RbtnY.Checked Then
            MirrFlag = 4
        ElseIf RbtnR.Checked Then
            MirrFlag = 5
        ElseIf RbtnF.Checked Then
            MirrFlag = 6
        End If

        ' Tani stores the choice as 1, 2 or 3 and Tanni the matching factor 1, 1/1000 or 1/100;
        ' the same mapping is repeated in every handler that reads NC data.
        If rbn1.Checked Then
            Tani = 1
            Tanni = 1
        ElseIf rbn1000.Checked Then
            Tani = 2
            Tanni = 1 / 1000
        ElseIf rbn100.Checked Then
            Tani = 3
            Tanni = 1 / 100
        End If
        fg = 0
        For i = 0 To Num2 - 1
            FileName = DataGridView1.Item(1, i).Value

            ' Blank rows are skipped, and so are unset cells, because VB compares Nothing as equal
            ' to "".
            If FileName <> "" Then
                'ファイルの読込み
                FilePath = DirName & "\" & FileName
                If IO.File.Exists(FilePath) = False Then
                    If English Then
                        MsgBox("There is not a NC File. ", MsgBoxStyle.OkOnly, "Error!")
                    Else
                        MsgBox("ＮＣファイルがありません。", MsgBoxStyle.OkOnly, "エラー！")
                    End If
                    Exit Sub
                End If
                ' With add string "M" and name "a.nc", the three modes give "Ma.nc", "a.ncM" and
                ' "a.nc.M".
                If RAdd = 1 Then  '先頭に追加
                    FileAdd = TAdd & FileName
                ElseIf RAdd = 2 Then  '末尾に追加
                    FileAdd = FileName & TAdd
                Else  '拡張子の追加
                    FileAdd = FileName & "." & TAdd
                End If
                ' The output is written into the source folder; an existing file of that name is
                ' overwritten when NCOutput opens its StreamWriter.
                DispFileName = DirName & "\" & FileAdd


                ' Ssr is opened and Dat3No reset before read3nc, and Ssr is closed once it
                ' returns; the steps below use dat3(1) through dat3(Dat3No).
                Ssr = New IO.StreamReader(FilePath)
                Dat3No = 0

                read3nc()

                Ssr.Close()

                ' For the combined modes, mirroring runs before Reverse, and Reverse rebuilds the
                ' array from the mirrored segments.
                If MirrFlag = 1 Then  'X mirror & Reverse
                    XMirror()
                    Reverse()
                ElseIf MirrFlag = 2 Then  'Y mirror & Reverse
                    YMirror()
                    Reverse()
                ElseIf MirrFlag = 3 Then  'X mirror
                    XMirror()
                ElseIf MirrFlag = 4 Then  'Y mirror
                    YMirror()
                ElseIf MirrFlag = 5 Then 'Reverse
                    Reverse()
                ElseIf MirrFlag = 6 Then 'Format Conversion
                End If
                NCOutput(DispFileName)
                ' Column 3 receives the new name. Columns 2 and 4 are cleared because earlier
                ' interference results no longer match the files.
                DataGridView1.Item(3, i).Value = FileAdd
                DataGridView1.Item(2, i).Value = ""
                DataGridView1.Item(4, i).Value = ""
            End If
        Next i
        If English Then
            MsgBox("Finished!")
        Else
            MsgBox("完了！")
        End If
    End Sub
    ''' <summary>
    ''' Calls Xmirror on every segment and leaves NCO at the GFlg2 of the last segment whose GFlg2
    ''' is above 40. NCO is unchanged if there is none.
    ''' </summary>
    Private Sub XMirror()

        Dim i As Integer

        If Dat3No = 0 Then
            If English Then
                MsgBox("There is no Data.")
            Else
                MsgBox("データが読み込まれていません。")
            End If
            Exit Sub

        End If

        ' dat3 is used 1-based, from index 1 up to Dat3No inclusive.
        For i = 1 To Dat3No
            dat3(i).Xmirror()
            If dat3(i).GFlg2 > 40 Then
                NCO = dat3(i).GFlg2
            End If
        Next i

    End Sub

    Private Sub YMirror()

        Dim i As Integer

        If Dat3No = 0 Then
            If English Then
                MsgBox("There is no Data.")
            Else
                MsgBox("データが読み込まれていません。")
            End If
            Exit Sub

        End If

        For i = 1 To Dat3No
            dat3(i).Ymirror()
            If dat3(i).GFlg2 > 40 Then
                NCO = dat3(i).GFlg2
            End If
        Next i

    End Sub

    ''' <summary>
    ''' Rebuilds dat3 in reverse order, calling each segment's own Reverse as it is copied. NCO ends
    ''' as the last GFlg2 above 40 in the new order, or 0 if no segment has one.
    ''' </summary>
    Private Sub Reverse()

        Dim i As Integer
        Dim j As Integer

        Dim G40 As Integer

        If Dat3No = 0 Then
            If English Then
                MsgBox("There is no Data.")
            Else
                MsgBox("データが読み込まれていません。")
            End If
            Exit Sub

        End If


        ' With Dat3No = 3, dat3N(1) gets dat3(3), dat3N(2) gets dat3(2) and dat3N(3) gets dat3(1).
        j = 1
        For i = Dat3No To 1 Step -1
            ' A fresh Data3 is built for each slot so that Copy has a target; dat3N serves only as
            ' scratch space.
            dat3N(j) = New Data3
            dat3N(j).Copy(dat3(i))

            dat3N(j).Reverse()
            If dat3N(j).GFlg2 > 40 Then
                G40 = dat3N(j).GFlg2
            End If
            j = j + 1
        Next i
        ' The reversed segments are copied back into the existing dat3 objects, so later code
        ' keeps reading dat3.
        For i = 1 To Dat3No

            dat3(i).Copy(dat3N(i))
        Next i

        NCO = G40

    End Sub
    ''' <summary>
    ''' Writes the segments in dat3 as an NC program. The output runs in this order: a "%" line, a
    ''' mode comment, an optional G92 comment, NCdataPre.ini, the optional spindle line, M03, one
    ''' block per segment, NCdataPost.ini and a closing "%". The header and footer files are read
    ''' from Curdr, and a missing one ends output early.
    ''' </summary>
    Private Sub NCOutput(filename As String)
        Dim Nnum As Integer
        Dim Seg1Str As String
        Dim inp As String
        Dim tmpX As Double
        Dim tmpY As Double

        If Dat3No = 0 Then
            If English Then
                MsgBox("There is no Data.")
            Else
                MsgBox("データが読み込まれていません。")
            End If
            Exit Sub

        End If
        Ssw = New System.IO.StreamWriter(filename)

        Ssw.WriteLine("%")

        ' The comment line records which transform produced the file.
        If MirrFlag = 1 Then  'Xミラー＆逆回り
            Ssw.WriteLine("( X MIRROR AND REVERSE )")
        ElseIf MirrFlag = 2 Then  'Yミラー＆逆回り
            Ssw.WriteLine("( Y MIRROR AND REVERSE )")
        ElseIf MirrFlag = 3 Then  'Xミラー
            Ssw.WriteLine("( X MIRROR )")
        ElseIf MirrFlag = 4 Then  'Yミラー
            Ssw.WriteLine("( Y MIRROR )")
        ElseIf MirrFlag = 5 Then '逆回り
            Ssw.WriteLine("( REVERSE )")
        ElseIf MirrFlag = 6 Then 'フォーマット変換
            Ssw.WriteLine("( FORMAT CONVERSION )")
        End If
        If G92Flag = 1 Then
            Ssw.WriteLine("( " & G92String & " )")
        End If
        Nnum = 0



        ' Only non-empty lines of NCdataPre.ini are copied, and the same rule applies to every
        ' .ini file inserted below.
        If System.IO.File.Exists(Curdr & "\NCdataPre.ini") Then
            Dim datr As New System.IO.StreamReader(Curdr & "\NCdataPre.ini")
            Do While True
                inp = datr.ReadLine
                If inp Is Nothing Then
                    Exit Do
                End If
                If inp.Length > 0 Then
                    Ssw.WriteLine(inp)
                End If
            Loop
            datr.Close()
        Else
            ' Without the header file the output is closed at this point, holding only the lines
            ' written so far, and no blocks are written.
            MsgBox("ＮＣデータ先頭追加ファイルがありません。")
            Ssw.Close()
            Exit Sub
        End If
        ' NCF holds the last feed written. Starting at -1 forces the first feed to be printed,
        ' since it will differ from -1.
        NCF = -1
        ' An S word is written only for a positive NCS, rounded to a whole number by the "0"
        ' format.
        If NCS > 0 Then
            Seg1Str = "S" & Format(NCS, "0")
            Ssw.WriteLine(Seg1Str)
        End If
        Ssw.WriteLine("M03")
        Dim i As Integer

        For i = 1 To Dat3No
            ' The distance is used as a Boolean, so a segment whose start and end coincide
            ' (distance 0) is dropped and does not use up an N number.
            If dat3(i).Spt.dist(dat3(i).Ept) Then
                ' Before a segment whose GFlg2 is above 40, such as 41 or 42, the lines of
                ' NCdataMid2.ini are inserted when that file exists.
                If dat3(i).GFlg2 > 40 Then

                    If System.IO.File.Exists(Curdr & "\NCdataMid2.ini") Then
                        Dim datr As New System.IO.StreamReader(Curdr & "\NCdataMid2.ini")
                        Do While True
                            inp = datr.ReadLine
                            If inp Is Nothing Then
                                Exit Do
                            End If
                            If inp.Length > 0 Then
                                Ssw.WriteLine(inp)
                            End If
                        Loop
                        datr.Close()
                    End If
                End If

                Nnum = Nnum + 1
                ' A rapid move (GFlg1 = 0) that lowers Z is written as G01 when ChangeG01 is 1, so
                ' the plunge is fed. For example, Nnum 7 gives "N0007G01".
                If dat3(i).GFlg1 = 0 And ChangeG01 = 1 And dat3(i).Ept.Z - dat3(i).Spt.Z < 0 Then
                    Seg1Str = "N" & Format(Nnum, "0000") & "G01"
                Else
                    ' Otherwise the G code is written with two digits, so GFlg1 = 2 gives
                    ' "N0007G02".
                    Seg1Str = "N" & Format(Nnum, "0000") & "G" & Format(dat3(i).GFlg1, "00")
                End If

                If dat3(i).GFlg2 > 0 Then
                    Seg1Str = Seg1Str & "G" & Format(dat3(i).GFlg2, "00")
                End If

                ' An axis word is written only when that coordinate changes by at least 0.0005,
                ' half the last digit of the "0.000" format, so unchanged axes are left out.
                If Math.Abs(dat3(i).Ept.X - dat3(i).Spt.X) >= 0.0005 Then
                    Seg1Str = Seg1Str & "X" & Format(dat3(i).Ept.X, "0.000")
                End If

                If Math.Abs(dat3(i).Ept.Y - dat3(i).Spt.Y) >= 0.0005 Then
                    Seg1Str = Seg1Str & "Y" & Format(dat3(i).Ept.Y, "0.000")
                End If

                If Math.Abs(dat3(i).Ept.Z - dat3(i).Spt.Z) >= 0.0005 Then
                    Seg1Str = Seg1Str & "Z" & Format(dat3(i).Ept.Z, "0.000")
                End If

                If dat3(i).GFlg1 >= 2 Then
                    tmpX = dat3(i).Cpt.X - dat3(i).Spt.X
                    tmpY = dat3(i).Cpt.Y - dat3(i).Spt.Y
                    Seg1Str = Seg1Str & "I" & Format(tmpX, "0.000") & "J" & Format(tmpY, "0.000")
                End If

                ' Segments whose GFlg2 is above 40 also carry the offset number NCD as two digits,
                ' for example D05.
                If dat3(i).GFlg2 > 40 Then
                    Seg1Str = Seg1Str & "D" & Format(NCD, "00")
                End If

                ' Feed is modal: F is printed only when it differs from the last one written. A
                ' series of G01 blocks at 300 shows "F300" once.
                If dat3(i).GFlg1 > 0 And dat3(i).Feed <> NCF Then
                    Seg1Str = Seg1Str & "F" & Format(dat3(i).Feed, "0")
                    NCF = dat3(i).Feed
                End If

                ' A converted plunge gets RapidFeed as its F. NCF is then updated, so a following
                ' block at the same feed does not repeat it.
                If dat3(i).GFlg1 = 0 And ChangeG01 = 1 And dat3(i).Ept.Z - dat3(i).Spt.Z < 0 Then
                    Seg1Str = Seg1Str & "F" & Format(RapidFeed, "0")
                    NCF = RapidFeed
                End If
                Ssw.WriteLine(Seg1Str)
                ' After a block with GFlg2 exactly 40, the lines of NCdataMid.ini are inserted
                ' when that file exists.
                If dat3(i).GFlg2 = 40 Then

                    If System.IO.File.Exists(Curdr & "\NCdataMid.ini") Then
                        Dim datr As New System.IO.StreamReader(Curdr & "\NCdataMid.ini")
                        Do While True
                            inp = datr.ReadLine
                            If inp Is Nothing Then
                                Exit Do
                            End If
                            If inp.Length > 0 Then
                                Ssw.WriteLine(inp)
                            End If
                        Loop
                        datr.Close()
                    End If
                End If
            End If
        Next i
        If System.IO.File.Exists(Curdr & "\NCdataPost.ini") Then
            Dim datr As New System.IO.StreamReader(Curdr & "\NCdataPost.ini")
            Do While True
                inp = datr.ReadLine
                If inp Is Nothing Then
                    Exit Do
                End If
                If inp.Length > 0 Then
                    Ssw.WriteLine(inp)
                End If
            Loop
            datr.Close()
        Else
            ' Without the footer file the program ends after its last block, with no trailing "%".
            MsgBox("ＮＣデータ最終追加ファイルがありません。")
            Ssw.Close()
            Exit Sub
        End If
        Ssw.WriteLine("%")
        Ssw.Close()
    End Sub

    Private Sub BtnCancel_Click(sender As System.Object, e As System.EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves the form's settings to NcMirror.ini and the grid rows to NcMirrData.ini, in Curdr,
    ''' each time the form closes.
    ''' </summary>
    Private Sub FormNcMirror_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim i As Integer
        Dim Fname, Frad, FInter, GFname, GInter As String
        ' The line order written here must match the order in which Load reads it: add string, add
        ' mode 1 to 3, transform 1 to 6, unit 1 to 3, folder, minus value.
        Dim dataw As New System.IO.StreamWriter(Curdr & "\NcMirror.ini")

        dataw.WriteLine(TextAdd.Text)

        If RBtn1.Checked = True Then
            dataw.WriteLine("1")
        ElseIf RBtn2.Checked = True Then
            dataw.WriteLine("2")
        Else
            dataw.WriteLine("3")
        End If

        If RbtnXR.Checked Then
            dataw.WriteLine("1")
        ElseIf RbtnYR.Checked Then
            dataw.WriteLine("2")
        ElseIf RbtnX.Checked Then
            dataw.WriteLine("3")
        ElseIf RbtnY.Checked Then
            dataw.WriteLine("4")
        ElseIf RbtnR.Checked Then
            dataw.WriteLine("5")
        ElseIf RbtnF.Checked Then
            dataw.WriteLine("6")
        End If

        If rbn1.Checked Then
            dataw.WriteLine("1")
        ElseIf rbn1000.Checked Then
            dataw.WriteLine("2")
        ElseIf rbn100.Checked Then
            dataw.WriteLine("3")
        End If
        dataw.WriteLine(txtDir.Text)
        dataw.WriteLine(txtMinus.Text)
        dataw.Close()

        ' Each row becomes one line of five "|"-separated cells, for example "5|a.nc|ok|Ma.nc|".
        Dim data As New System.IO.StreamWriter(Curdr & "\NcMirrData.ini")

        Num2 = DataGridView1.RowCount
        For i = 0 To Num2 - 1
            Frad = DataGridView1.Item(0, i).Value
            Fname = DataGridView1.Item(1, i).Value
            FInter = DataGridView1.Item(2, i).Value
            GFname = DataGridView1.Item(3, i).Value
            GInter = DataGridView1.Item(4, i).Value
            ' Saving stops at the first row with no radius, source name or output name, so rows
            ' after a blank row are not kept.
            If Frad = "" And Fname = "" And GFname = "" Then
                Exit For
            End If
            data.WriteLine(Frad & "|" & Fname & "|" & FInter & "|" & GFname & "|" & GInter)
        Next i
        data.Close()

    End Sub

    ''' <summary>
    ''' Restores the settings and grid saved by the closing handler, then switches the labels to
    ''' English when English is set.
    ''' </summary>
    Private Sub FormNcMirror_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Dim tmp As String
        Dim TempN As Integer
        Dim Fitem As String()
        Dim i As Integer
        If System.IO.File.Exists(Curdr & "\NcMirror.ini") Then

            Dim data As New System.IO.StreamReader(Curdr & "\NcMirror.ini")

            TextAdd.Text = data.ReadLine()
            ' Each numeric line is converted implicitly from its string. Any value outside the
            ' listed ones selects the last option: RBtn3, RbtnF and rbn100 respectively.
            TempN = data.ReadLine()

            If TempN = 1 Then
                RBtn1.Checked = True
            ElseIf TempN = 2 Then
                RBtn2.Checked = True
            Else
                RBtn3.Checked = True
            End If

            TempN = data.ReadLine()

            If TempN = 1 Then
                RbtnXR.Checked = True
            ElseIf TempN = 2 Then
                RbtnYR.Checked = True
            ElseIf TempN = 3 Then
                RbtnX.Checked = True
            ElseIf TempN = 4 Then
                RbtnY.Checked = True
            ElseIf TempN = 5 Then
                RbtnR.Checked = True
            Else
                RbtnF.Checked = True
            End If

            Tani = data.ReadLine()
            If Tani = 1 Then
                rbn1.Checked = True
                Tanni = 1
            ElseIf Tani = 2 Then
                rbn1000.Checked = True
                Tanni = 1 / 1000
            Else
                rbn100.Checked = True
                Tanni = 1 / 100
            End If

            txtDir.Text = data.ReadLine()
            DirName = txtDir.Text
            txtMinus.Text = data.ReadLine
            data.Close()
            ' The saved grid is restored only when NcMirror.ini also exists.
            If System.IO.File.Exists(Curdr & "\NcMirrData.ini") Then

                Dim data1 As New System.IO.StreamReader(Curdr & "\NcMirrData.ini")
                i = 0
                Do While True
                    tmp = data1.ReadLine
                    If tmp Is Nothing Then
                        Exit Do
                    End If
                    ' Each line must split into at least five fields, because all five indexes are
                    ' read.
                    Fitem = tmp.Split("|")
                    Me.DataGridView1.Rows.Add()
                    DataGridView1.Item(0, i).Value = Fitem(0)
                    DataGridView1.Item(1, i).Value = Fitem(1)
                    DataGridView1.Item(2, i).Value = Fitem(2)
                    DataGridView1.Item(3, i).Value = Fitem(3)
                    DataGridView1.Item(4, i).Value = Fitem(4)
                    i = i + 1
                Loop
                data1.Close()

            End If

        End If
        If English Then
            Me.Text = "Change NC Profile to Mirror and Interference Check"
            Label5.Text = "NC Mirror and Interference Check"
            Label1.Text = "Add String"
            Label3.Text = "Add to New File Name"
            RBtn1.Text = "Add to Head"
            RBtn2.Text = "Add to Tail"
            RBtn3.Text = "Add Extention"
            Label4.Text = "If No D Point"
            RbtnXR.Text = "X Mirror and Reverse"
            RbtnYR.Text = "Y Mirror and Reverse"
            RbtnX.Text = "X Mirror"
            RbtnY.Text = "Y Mirror"
            RbtnR.Text = "Reverse"
            RbtnF.Text = "Format Conversion"
            BtnSelect.Text = "Select File"
            Label2.Text = "Multi Select"
            BtnStart.Text = "START"
            BtnCancel.Text = "CANCEL"
            DataGridView1.Columns(0).HeaderText = "Tool Rad"
            DataGridView1.Columns(1).HeaderText = "File Name"
            DataGridView1.Columns(2).HeaderText = "Interfere"
            DataGridView1.Columns(3).HeaderText = "Mirror File"
            DataGridView1.Columns(4).HeaderText = "Interfere"
            Label6.Text = "Folder"
            Label7.Text = "Minus value for Inter"
            btnIntF.Text = "Interfere"
            btnIntFall.Text = "All Interfere"
            btnEdit.Text = "EDIT"
            btnDisp.Text = "NC DISP"
            btnOffDisp.Text = "OFF DISP"
            btnDispAll.Text = "DISP ALL"
            btnIntF.Text = "INTERFERE"

        End If

    End Sub

    ''' <summary>
    ''' Opens the name in the current cell in the external editor named by UseEditor. The current
    ''' cell must hold a file name, as in columns 1 or 3.
    ''' </summary>
    Private Sub btnEditSub_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        Dim Fname As String

        Fname = DataGridView1.CurrentCell.Value
        If Fname = "" Then
            If English Then
                MsgBox("File is not selected.", MsgBoxStyle.OkOnly, "Error")
            Else
                MsgBox("ファイルが選択されていません。", MsgBoxStyle.OkOnly, "エラー")
            End If
            Exit Sub
        End If
        NcFile = DirName & IO.Path.DirectorySeparatorChar & Fname


        If Not IO.File.Exists(NcFile) Then
            If English Then
                MsgBox("There is not a File.", MsgBoxStyle.OkOnly, "Error")
            Else
                MsgBox("ファイルが存在しません。", MsgBoxStyle.OkOnly, "エラー")
            End If
            Exit Sub

        End If
        ' The path is wrapped in Chr(34) quotes so that folder names containing spaces reach the
        ' editor as a single argument.
        Shell(UseEditor & " " & Chr(34) & NcFile & Chr(34) & " ", AppWinStyle.NormalFocus)

    End Sub

    ''' <summary>
    ''' Checks the name in the current cell with ncplotC, where a result of 1 means an error, then
    ''' shows FormGraphCircle modally.
    ''' </summary>
    Private Sub btnDispSub_Click(sender As Object, e As EventArgs) Handles btnDisp.Click
        Dim Fname As String

        Fname = DataGridView1.CurrentCell.Value
        If Fname = "" Then
            If English Then
                MsgBox("File is not selected.", MsgBoxStyle.OkOnly, "Error")
            Else
                MsgBox("ファイルが選択されていません。", MsgBoxStyle.OkOnly, "エラー")
            End If
            Exit Sub
        End If
        NcFile = DirName & "\" & Fname

        If Not IO.File.Exists(NcFile) Then
            If English Then
                MsgBox("There is no File.", MsgBoxStyle.OkOnly, "Error")
            Else
                MsgBox("ファイルが存在しません。", MsgBoxStyle.OkOnly, "エラー")
            End If
            Exit Sub

        End If

        If rbn1.Checked Then
            Tani = 1
            Tanni = 1
        ElseIf rbn1000.Checked Then
            Tani = 2
            Tanni = 1 / 1000
        ElseIf rbn100.Checked Then
            Tani = 3
            Tanni = 1 / 100
        End If
        If ncplotC(NcFile) = 1 Then
            If English Then
                MessageBox.Show("Ther is an Error. and Can't Display.", "Confirmation")
            Else
                MessageBox.Show("エラーがあるので描画できません。", "確認")
            End If
            Exit Sub
        End If

        Dim table As New FormGraphCircle
        table.ShowDialog()


    End Sub
    ''' <summary>
    ''' Plots one file twice for comparison: pass 1 into File30 with no radius and pass 2 into
    ''' File40 with the row's tool radius and the minus value. FormGraphDispNC then displays both.
    ''' </summary>
    Private Sub btnOffDisp_Click(sender As Object, e As EventArgs) Handles btnOffDisp.Click
        Dim Fname As String
        Dim cutrad As Double
        Dim Minus As Double

        Dim row As Integer

        If txtMinus.Text = "" Then
            If English Then
                MsgBox("There is no Minus value for interference.", MsgBoxStyle.OkOnly, "Error")
            Else
                MsgBox("干渉チェックマイナス値が入力されていません。", MsgBoxStyle.OkOnly, "エラー")
            End If
            Exit Sub
        End If
        Minus = CDbl(txtMinus.Text)

        row = DataGridView1.CurrentRow.Index
        ' An empty radius cell leaves cutrad at its default 0, which the check below rejects.
        If DataGridView1.Item(0, row).Value <> "" Then cutrad = CDbl(DataGridView1.Item(0, row).Value)

        If cutrad <= 0 Then
            If English Then
                MsgBox("There is not cutter Radius.", MsgBoxStyle.OkOnly, "Error")
            Else
                MsgBox("工具半径が入力されていません。", MsgBoxStyle.OkOnly, "エラー")
            End If
            Exit Sub
        End If

        Fname = DataGridView1.CurrentCell.Value
        If Fname = "" Then
            If English Then
                MsgBox("File is not selected.", MsgBoxStyle.OkOnly, "Error")
            Else
                MsgBox("ファイルが選択されていません。", MsgBoxStyle.OkOnly, "エラー")
            End If
            Exit Sub
        End If
        NcFile = DirName & "\" & Fname

        If Not IO.File.Exists(NcFile) Then
            If English Then
                MsgBox("There is no File.", MsgBoxStyle.OkOnly, "Error")
            Else
                MsgBox("ファイルが存在しません。", MsgBoxStyle.OkOnly, "エラー")
            End If
            Exit Sub

        End If
        If rbn1.Checked Then
            Tani = 1
            Tanni = 1
        ElseIf rbn1000.Checked Then
            Tani = 2
            Tanni = 1 / 1000
        ElseIf rbn100.Checked Then
            Tani = 3
            Tanni = 1 / 100
        End If
        ' DispNC1 and DispNC2 are set before plotting, one for each of the two output files.
        DispNC1 = True
        DispNC2 = True


        ' Ssw is opened before ncplotY runs and closed after it, on both the error path and the
        ' success path.
        Ssw = New System.IO.StreamWriter(Curdr & "\File30")

        If ncplotY(1, Tanni, NcFile, 0, 0) = 1 Then
            If English Then
                MessageBox.Show("There is an Error. and Can't Display.", "Confirmation")
            Else
                MessageBox.Show("エラーがあるので描画できません。", "確認")
            End If
            Ssw.Close()
            Exit Sub
        End If
        ' A "-9999" line closes each plot file, and it is written only when the pass succeeds.
        Ssw.WriteLine("-9999")
        Ssw.Close()

        Ssw = New System.IO.StreamWriter(Curdr & "\File40")

        If ncplotY(2, Tanni, NcFile, cutrad, Minus) = 1 Then
            If English Then
                MessageBox.Show("There is an Error. and Can't Display.", "Confirmation")
            Else
                MessageBox.Show("エラーがあるので描画できません。", "確認")
            End If
            Ssw.Close()
            Exit Sub
        End If
        Ssw.WriteLine("-9999")
        Ssw.Close()

        If ColorNC1 = Color.Empty Then
            If System.IO.File.Exists(Curdr & "\DispNC.ini") Then
                Dim data As New System.IO.StreamReader(Curdr & "\DispNC.ini")
                For i = 1 To 6
                    data.ReadLine()
                Next i
                ColorNC1 = Color.FromArgb(data.ReadLine())
                ColorNC2 = Color.FromArgb(data.ReadLine)
                data.Close()
            End If
        End If

        Dim table As New FormGraphDispNC
        table.ShowDialog()
    End Sub

    ''' <summary>
    ''' Plots the current row's source file (column 1) into File30 and its output file (column 3)
    ''' into File40, so an original and its mirror can be shown together.
    ''' </summary>
    Private Sub btnDispAll_Click(sender As Object, e As EventArgs) Handles btnDispAll.Click
        Dim Fname As String
        Dim Mname As String
        Dim DirFname As String
        Dim DirMname As String
        Dim row As Integer
        row = DataGridView1.CurrentRow.Index
        Fname = DataGridView1.Item(1, row).Value

        Mname = DataGridView1.Item(3, row).Value
        DirFname = DirName & "\" & Fname
        DirMname = DirName & "\" & Mname
        ' Both files must exist, so a row that has not been converted yet cannot be shown.
        If IO.File.Exists(DirFname) = False Or IO.File.Exists(DirMname) = False Then
            If English Then
                MsgBox("There are no 2 File.", MsgBoxStyle.OkOnly, "Error")
            Else
                MsgBox("両方または片方のファイルが存在しません。", MsgBoxStyle.OkOnly, "エラー")
            End If
            Exit Sub

        End If
        If rbn1.Checked Then
            Tani = 1
            Tanni = 1
        ElseIf rbn1000.Checked Then
            Tani = 2
            Tanni = 1 / 1000
        ElseIf rbn100.Checked Then
            Tani = 3
            Tanni = 1 / 100
        End If
        DispNC1 = True
        DispNC2 = True


        Ssw = New System.IO.StreamWriter(Curdr & "\File30")

        If ncplotX(1, Tanni, DirFname) = 1 Then
            If English Then
                MessageBox.Show("There is an Error. and Can't Display.", "Confirmation")

            Else
                MessageBox.Show("エラーがあるので描画できません。", "確認")
            End If
            Ssw.Close()
            Exit Sub
        End If
        Ssw.WriteLine("-9999")
        Ssw.Close()

        Ssw = New System.IO.StreamWriter(Curdr & "\File40")

        If ncplotX(2, Tanni, DirMname) = 1 Then
            If English Then
                MessageBox.Show("There is an Error. and Can't Display.", "Confirmation")

            Else
                MessageBox.Show("エラーがあるので描画できません。", "確認")
            End If
            Ssw.Close()
            Exit Sub
        End If
        Ssw.WriteLine("-9999")
        Ssw.Close()

        If ColorNC1 = Color.Empty Then
            If System.IO.File.Exists(Curdr & "\DispNC.ini") Then
                Dim data As New System.IO.StreamReader(Curdr & "\DispNC.ini")
                For i = 1 To 6
                    data.ReadLine()
                Next i
                ColorNC1 = Color.FromArgb(data.ReadLine())
                ColorNC2 = Color.FromArgb(data.ReadLine)
                data.Close()
            End If
        End If

        Dim table As New FormGraphDispNC
        table.ShowDialog()


    End Sub

    ''' <summary>
    ''' Highlights the cell being edited and saves its colors; CellEndEdit restores them from the
    ''' same fields.
    ''' </summary>
    Private Sub DataGridView1_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles DataGridView1.CellBeginEdit
        Dim row As Integer
        Dim col As Integer


        col = DataGridView1.CurrentCellAddress.X
        row = DataGridView1.CurrentCellAddress.Y
        OrgColorB = DataGridView1.Item(col, row).Style.BackColor
        OrgColorF = DataGridView1.Item(col, row).Style.ForeColor

        DataGridView1.Item(col, row).Style.BackColor = Color.Aqua
        DataGridView1.Item(col, row).Style.ForeColor = Color.DarkBlue
    End Sub

    Private Sub DataGridView1_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        Dim row As Integer
        Dim col As Integer


        col = DataGridView1.CurrentCellAddress.X
        row = DataGridView1.CurrentCellAddress.Y
        DataGridView1.Item(col, row).Style.BackColor = OrgColorB
        DataGridView1.Item(col, row).Style.ForeColor = OrgColorF
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)
        Dim pat1 As Pnt3D
        Dim pat2 As Pnt3D
        Dim dist As Double
        Dim Strings As String

        pat1 = New Pnt3D(0, 0, 0)
        pat2 = New Pnt3D(100, 100, 100)
        dist = pat1.dist(pat2)
        Strings = dist.ToString
        MessageBox.Show("距離： " & Strings, "確認")


    End Sub

    ''' <summary>
    ''' Checks the file named in the current cell for interference using the row's radius and the
    ''' minus value. The result goes into the column just right of that cell.
    ''' </summary>
    Private Sub btnIntF_Click(sender As Object, e As EventArgs) Handles btnIntF.Click
        Dim Fname As String
        Dim cutrad As Double
        Dim Minus As Double
        Dim ChkOk As Boolean

        Dim row As Integer, col As Integer
        If txtMinus.Text = "" Then
            If English Then
                MsgBox("There is no Minus value for interference.", MsgBoxStyle.OkOnly, "Error")
            Else
                MsgBox("干渉チェックマイナス値が入力されていません。", MsgBoxStyle.OkOnly, "エラー")
            End If
            Exit Sub
        End If
        Minus = CDbl(txtMinus.Text)

        Fname = DataGridView1.CurrentCell.Value
        If Fname = "" Then
            If English Then
                MsgBox("File is not selected.", MsgBoxStyle.OkOnly, "Error")
            Else
                MsgBox("ファイルが選択されていません。", MsgBoxStyle.OkOnly, "エラー")
            End If
            Exit Sub
        End If
        NcFile = DirName & "\" & Fname

        If Not IO.File.Exists(NcFile) Then
            If English Then
                MsgBox("There is no File.", MsgBoxStyle.OkOnly, "Error")
            Else
                MsgBox("ファイルが存在しません。", MsgBoxStyle.OkOnly, "エラー")
            End If
            Exit Sub

        End If
        If rbn1.Checked Then
            Tani = 1
            Tanni = 1
        ElseIf rbn1000.Checked Then
            Tani = 2
            Tanni = 1 / 1000
        ElseIf rbn100.Checked Then
            Tani = 3
            Tanni = 1 / 100
        End If
        row = DataGridView1.CurrentRow.Index
        col = DataGridView1.CurrentCell.ColumnIndex

        If DataGridView1.Item(0, row).Value = "" Then
            If English Then
                MsgBox("There is not cutter Radius.", MsgBoxStyle.OkOnly, "Error")
            Else
                MsgBox("工具半径が入力されていません。", MsgBoxStyle.OkOnly, "エラー")
            End If
            Exit Sub
        End If
        cutrad = CDbl(DataGridView1.Item(0, row).Value)

        If cutrad <= 0 Then
            If English Then
                MsgBox("There is not cutter Radius.", MsgBoxStyle.OkOnly, "Error")
            Else
                MsgBox("工具半径が入力されていません。", MsgBoxStyle.OkOnly, "エラー")
            End If
            Exit Sub
        End If

        ' The minus value must be positive and smaller than the radius: radius 5 with minus 0.1
        ' passes, while radius 0.1 with minus 0.1 is rejected.
        If Minus <= 0 Or cutrad - Minus <= 0 Then
            If English Then
                MsgBox("[Minus value for interference] is greater than Cutter radisu or minus value.", MsgBoxStyle.OkOnly, "Error")
            Else
                MsgBox("干渉チェックマイナス値が工具半径より大きいか、またはマイナス値です。", MsgBoxStyle.OkOnly, "エラー")
            End If
            Exit Sub
        End If
        ChkOk = ncchk(NcFile, cutrad, Minus, Tanni)
        If ChkOk = True Then
            ' Starting from a source name in column 1, the result lands in column 2; starting from
            ' an output name in column 3, it lands in column 4.
            DataGridView1.Item(col + 1, row).Value = "ok"
        Else
            DataGridView1.Item(col + 1, row).Value = "* Error *"

        End If
        ' On failure DialogMessage is shown modelessly, so the form stays usable.
        If ChkOk = False Then
            DialogMessage.Show()
        End If
    End Sub

    ''' <summary>
    ''' Runs the interference check on each row's source and output files and writes the results to
    ''' columns 2 and 4.
    ''' </summary>
    Private Sub btnIntFall_Click(sender As Object, e As EventArgs) Handles btnIntFall.Click
        Dim Fname As String
        Dim Mname As String
        Dim Rad As String
        Dim cutrad As Double
        Dim Minus As Double

        Dim row As Integer
        If txtMinus.Text = "" Then
            If English Then
                MsgBox("There is no Minus value for interference.", MsgBoxStyle.OkOnly, "Error")
            Else
                MsgBox("干渉チェックマイナス値が入力されていません。", MsgBoxStyle.OkOnly, "エラー")
            End If
            Exit Sub
        End If
        Minus = CDbl(txtMinus.Text)

        If rbn1.Checked Then
            Tani = 1
            Tanni = 1
        ElseIf rbn1000.Checked Then
            Tani = 2
            Tanni = 1 / 1000
        ElseIf rbn100.Checked Then
            Tani = 3
            Tanni = 1 / 100
        End If

        Num2 = DataGridView1.RowCount
        For row = 0 To Num2 - 1

            Rad = DataGridView1.Item(0, row).Value
            Fname = DataGridView1.Item(1, row).Value
            Mname = DataGridView1.Item(3, row).Value

            ' The loop ends at the first row with no radius, source name or output name, the same
            ' rule the closing handler uses.
            If Rad = "" And Fname = "" And Mname = "" Then
                Exit For

            End If

            ' A missing or non-positive radius stops the whole run; rows already checked keep
            ' their new results.
            If Rad = "" Then
                If English Then
                    MsgBox("There is not cutter Radius.", MsgBoxStyle.OkOnly, "Error")
                Else
                    MsgBox("工具半径が入力されていません。", MsgBoxStyle.OkOnly, "エラー")
                End If
                Exit Sub
            End If
            cutrad = Rad

            If cutrad <= 0 Then
                If English Then
                    MsgBox("There is not cutter Radius.", MsgBoxStyle.OkOnly, "Error")
                Else
                    MsgBox("工具半径が入力されていません。", MsgBoxStyle.OkOnly, "エラー")
                End If
                Exit Sub
            End If

            If Fname <> "" Then
                NcFile = DirName & "\" & Fname

                ' A name whose file does not exist is skipped silently, and its result cell keeps
                ' its old value.
                If IO.File.Exists(NcFile) Then
                    If ncchk(NcFile, cutrad, Minus, Tanni) = True Then
                        DataGridView1.Item(2, row).Value = "ok"

                    Else
                        DataGridView1.Item(2, row).Value = "* Error *"
                    End If

                End If
            End If

            If Mname <> "" Then
                NcFile = DirName & "\" & Mname
                If IO.File.Exists(NcFile) Then
                    If ncchk(NcFile, cutrad, Minus, Tanni) = True Then
                        DataGridView1.Item(4, row).Value = "ok"
                    Else
                        DataGridView1.Item(4, row).Value = "* Error *"
                    End If
                End If
            End If
        Next row

    End Sub
End Class
