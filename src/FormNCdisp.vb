''' <summary>
''' Draws two NC files over each other: NC1 into File30 and NC2 into File40, shown by
''' FormGraphDispNC in their colours. The choices are kept in DispNC.ini.
''' </summary>
Public Class FormNCdisp

    Private Sub BtnSelect_Click(sender As Object, e As EventArgs) Handles BtnSelect.Click
        Dim leng As Integer
        Dim i As Integer

        OpenFileDialog1.Filter = "All files (*.*)|*.*"
        OpenFileDialog1.InitialDirectory = txtDir.Text
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The first file gives the folder and NC1, the second NC2.
            For i = 0 To Math.Min(OpenFileDialog1.FileNames.Length, 2) - 1
                ' leng is the 1-based position of the last separator, so Substring(0, leng - 1) is
                ' the folder and Substring(leng) the name; C:\nc\a.nc gives leng 6, folder C:\nc
                ' and name a.nc. The second file's folder is not kept, so NC2 is looked for in
                ' txtDir too.
                leng = InStrRev(OpenFileDialog1.FileNames(i), IO.Path.DirectorySeparatorChar)
                If i = 0 Then
                    txtDir.Text = OpenFileDialog1.FileNames(i).Substring(0, leng - 1)
                    txtNC1.Text = OpenFileDialog1.FileNames(i).Substring(leng)
                Else
                    txtNC2.Text = OpenFileDialog1.FileNames(i).Substring(leng)
                End If
            Next i
        End If
    End Sub

    Private Sub btnColor1_Click(sender As Object, e As EventArgs) Handles btnColor1.Click
        ' The dialog opens on the current colour; a cancelled dialog leaves the colour and the
        ' button as they were.
        ColorDialog1.Color = ColorNC1
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ColorNC1 = ColorDialog1.Color
            btnColor1.BackColor = ColorNC1
        End If
    End Sub

    Private Sub btnColor2_Click(sender As Object, e As EventArgs) Handles btnColor2.Click
        ColorDialog1.Color = ColorNC2
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ColorNC2 = ColorDialog1.Color
            btnColor2.BackColor = ColorNC2
        End If
    End Sub

    Private Sub btnDisp_Click(sender As Object, e As EventArgs) Handles btnDisp.Click
        DispNC1 = chkNC1.Checked
        DispNC2 = chkNC2.Checked
        ' Tani is the unit code saved in DispNC.ini, Tanni the factor Tka62 applies to X Y Z I J K
        ' R words without a decimal point: with rbn1000, X1234 becomes 1.234.
        If rbn1.Checked Then
            Tani = 1
            Tanni = 1
        ElseIf rbn1000.Checked Then
            Tani = 2
            Tanni = 1 / 1000
        Else
            Tani = 3
            Tanni = 1 / 100
        End If
        ' Only the files that are to be shown are checked, and both before any plot file is
        ' written, so a missing file stops the display after FileThere's message.
        If (DispNC1 AndAlso Not FileThere(txtNC1.Text)) OrElse (DispNC2 AndAlso Not FileThere(txtNC2.Text)) Then
            Exit Sub
        End If
        ' OrElse stops at the first failure, so when NC1 can't be plotted File40 is not rewritten
        ' and no drawing is shown.
        If Not PlotFile(1, DispNC1, txtNC1.Text, "\File30") OrElse Not PlotFile(2, DispNC2, txtNC2.Text, "\File40") Then
            Exit Sub
        End If

        ' FormGraphDispNC reads File30, File40 and the DispNC flags in its Load, so they must all
        ' be set before it opens.
        Dim table As New FormGraphDispNC
        table.ShowDialog()
    End Sub

    ''' <summary>False, with the message FormNcMirror gives, when the name is empty or its file is missing.</summary>
    Private Function FileThere(ByVal Fname As String) As Boolean
        If Fname = "" Then
            If English Then
                MsgBox("File is not selected.", MsgBoxStyle.OkOnly, "Error")
            Else
                MsgBox("ファイルが選択されていません。", MsgBoxStyle.OkOnly, "エラー")
            End If
            Return False
        End If
        ' The path is built the same way PlotFile builds it, so a file found here is the one
        ' ncplotX reads.
        If Not IO.File.Exists(txtDir.Text & "\" & Fname) Then
            If English Then
                MsgBox("There is no File.", MsgBoxStyle.OkOnly, "Error")
            Else
                MsgBox("ファイルが存在しません。", MsgBoxStyle.OkOnly, "エラー")
            End If
            Return False
        End If
        Return True
    End Function

    ''' <summary>Writes the path of a shown file into outFile in Curdr, closed by -9999.</summary>
    Private Function PlotFile(ByVal n As Integer, ByVal shown As Boolean, ByVal Fname As String, ByVal outFile As String) As Boolean
        ' The output is created even for a file that is not shown; it then holds only the -9999
        ' line, and FormGraphDispNC skips it because its flag is off.
        Ssw = New System.IO.StreamWriter(Curdr & outFile)
        ' ncplotX writes its "X,Y" lines through the shared Ssw opened above and returns 1 when
        ' the file can't be read; a hidden file is not read at all.
        If shown AndAlso ncplotX(n, Tanni, txtDir.Text & "\" & Fname) = 1 Then
            If English Then
                MessageBox.Show("There is an Error. and Can't Display.", "Confirmation")
            Else
                MessageBox.Show("エラーがあるので描画できません。", "確認")
            End If
            ' Ssw is closed here as well, so the plot file is released before returning.
            Ssw.Close()
            Return False
        End If
        ' -9999 ends the point list for ReadPoints.
        Ssw.WriteLine("-9999")
        Ssw.Close()
        Return True
    End Function

    Private Sub btnEnd_Click(sender As Object, e As EventArgs) Handles btnEnd.Click
        Me.Close()
    End Sub

    Private Sub FormNCdisp_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The order is the one Load and FormNcMirror read: folder, NC1, NC2, unit, the two show
        ' flags, then the two colours.
        Dim dataw As New System.IO.StreamWriter(Curdr & "\DispNC.ini")

        dataw.WriteLine(txtDir.Text)
        dataw.WriteLine(txtNC1.Text)
        dataw.WriteLine(txtNC2.Text)
        If rbn1.Checked Then
            dataw.WriteLine("1")
        ElseIf rbn1000.Checked Then
            dataw.WriteLine("2")
        Else
            dataw.WriteLine("3")
        End If
        ' Booleans are written as True or False and read back in Load by assigning the line to
        ' Checked.
        dataw.WriteLine(chkNC1.Checked)
        dataw.WriteLine(chkNC2.Checked)
        ' ToArgb keeps each colour as one integer that Color.FromArgb turns back in Load.
        dataw.WriteLine(ColorNC1.ToArgb)
        dataw.WriteLine(ColorNC2.ToArgb)
        dataw.Close()
    End Sub

    Private Sub FormNCdisp_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If System.IO.File.Exists(Curdr & "\DispNC.ini") Then
            Dim data As New System.IO.StreamReader(Curdr & "\DispNC.ini")

            txtDir.Text = data.ReadLine()
            txtNC1.Text = data.ReadLine()
            txtNC2.Text = data.ReadLine()
            ' Only Tani is restored; Tanni is set from the radio buttons when DISPLAY is pressed.
            ' Any value other than 1 or 2 selects rbn100.
            Tani = data.ReadLine()
            If Tani = 1 Then
                rbn1.Checked = True
            ElseIf Tani = 2 Then
                rbn1000.Checked = True
            Else
                rbn100.Checked = True
            End If
            chkNC1.Checked = data.ReadLine()
            chkNC2.Checked = data.ReadLine()
            ColorNC1 = Color.FromArgb(data.ReadLine())
            ColorNC2 = Color.FromArgb(data.ReadLine())
            data.Close()
        End If
        ' Until a colour is chosen, NC1 is blue and NC2 red.
        If ColorNC1 = Color.Empty Then
            ColorNC1 = Color.Blue
        End If
        If ColorNC2 = Color.Empty Then
            ColorNC2 = Color.Red
        End If
        ' The buttons show the colours in use, as the colour clicks keep them.
        btnColor1.BackColor = ColorNC1
        btnColor2.BackColor = ColorNC2

        ' Only English changes the texts; otherwise the designer's texts stay.
        If English Then
            Me.Text = "NC Display(multi)"
            Label5.Text = "NC Display(multi)"
            BtnSelect.Text = "Select File"
            Label2.Text = "Multi Select"
            Label6.Text = "Folder"
            Label4.Text = "Input Unit"
            chkNC1.Text = "Show NC1"
            chkNC2.Text = "Show NC2"
            btnColor1.Text = "Color"
            btnColor2.Text = "Color"
            btnDisp.Text = "DISPLAY"
            btnEnd.Text = "END"
        End If
    End Sub
End Class
