' A settings dialog for shared program values: the editor path, per-axis rapid-move speeds,
' G00/G01 time corrections, feed, and whether a Z-down G00 becomes G01. Load copies the shared
' values into the controls and fills four extra-data boxes from ini files in the startup folder.
' SET copies the control values back to the shared variables and closes the form. Closing checks
' the editor path and rewrites the four ini files. Load must run first because it sets Curdr,
' which closing uses for the file paths.
Imports System.IO
Public Class FormSet

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        ' Opens the dialog at the current path so the existing choice is preselected.
        OpenFileDialog1.FileName = txtEditor.Text
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            '使用エディター
            txtEditor.Text = OpenFileDialog1.FileName
        End If
    End Sub

    Private Sub btnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnd.Click
        ' Text is assigned straight to the shared values through VB implicit conversion, so a
        ' non-numeric entry raises an error here and Close is never reached.
        FastX = txtFastX.Text
        FastY = txtFastY.Text
        FastZ = txtFastZ.Text

        G00Hosei = txtG00.Text
        G01Hosei = txtG01.Text

        ' The radio choice is stored as 1 (change a Z-down G00 to G01) or 0 (leave it), and Load
        ' maps it back the same way.
        If rbnChange.Checked = True Then
            ChangeG01 = 1
        Else
            ChangeG01 = 0
        End If
        RapidFeed = txtFeed.Text

        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs on every close path, including CANCEL and the window's own close, so the editor check
    ''' and the ini writing happen whether or not SET was pressed.
    ''' </summary>
    Private Sub FormSet_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' UseEditor is updated only when the file exists. Otherwise closing is cancelled, but
            ' the ini files below are still written because execution continues in the same Try.
            If File.Exists(txtEditor.Text) Then
                UseEditor = txtEditor.Text
            Else
                If English = True Then
                    MsgBox("There is  no Editor.", MsgBoxStyle.OkOnly, "ERROR !")
                Else
                    MsgBox("使用エディターが存在しません。", MsgBoxStyle.OkOnly, "エラー！")
                End If
                e.Cancel = True
            End If

            Dim sw As StreamWriter
            ''追加データ
            '先頭
            sw = New StreamWriter(Curdr & "\NCdataPre.ini")
            ' An empty box still writes one blank line so the file exists. Load skips blank lines,
            ' so the box comes back empty.
            If TextPre.TextLength > 0 Then
                sw.WriteLine(TextPre.Text)
            Else
                sw.WriteLine("")
            End If
            sw.Close()
            sw = Nothing

            'Ｇ４０の後
            sw = New StreamWriter(Curdr & "\NCdataMid.ini")
            If TextMid.TextLength > 0 Then
                sw.WriteLine(TextMid.Text)
            Else
                sw.WriteLine("")
            End If
            sw.Close()
            sw = Nothing

            'Ｇ４１，Ｇ４２の前
            sw = New StreamWriter(Curdr & "\NCdataMid2.ini")
            If TextMid2.TextLength > 0 Then
                sw.WriteLine(TextMid2.Text)
            Else
                sw.WriteLine("")
            End If
            sw.Close()
            sw = Nothing

            '最後
            sw = New StreamWriter(Curdr & "\NCdataPost.ini")
            If TextPost.TextLength > 0 Then
                sw.WriteLine(TextPost.Text)
            Else
                sw.WriteLine("")
            End If
            sw.Close()
            sw = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Error!")
        End Try

    End Sub

    Private Sub FormSet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Curdr is assigned here and later used by FormClosing to build the ini paths.
        Curdr = Application.StartupPath

        Try
            txtEditor.Text = UseEditor

            txtFastX.Text = FastX
            txtFastY.Text = FastY
            txtFastZ.Text = FastZ

            txtG00.Text = G00Hosei.ToString
            txtG01.Text = G01Hosei.ToString

            txtFeed.Text = RapidFeed
            ' Any value other than 1 selects "Let it be".
            If ChangeG01 = 1 Then
                rbnChange.Checked = True
            Else
                rbnBe.Checked = True
            End If

            Dim str As String
            Dim i As Integer
            Dim sr As StreamReader

            '追加データ
            '先頭
            If File.Exists(Curdr & "\NCdataPre.ini") Then
                sr = New StreamReader(Curdr & "\NCdataPre.ini")
                i = 0
                While True
                    str = sr.ReadLine
                    If str Is Nothing Then
                        Exit While
                    End If
                    If str.Length > 0 Then
                        If i = 0 Then
                            TextPre.Text = str
                        Else
                            TextPre.Text = TextPre.Text & vbCrLf & str
                        End If
                        i += 1
                    End If
                End While
                sr.Close()
                sr = Nothing
            End If

            'Ｇ４０の後
            If File.Exists(Curdr & "\NCdataMid.ini") Then
                sr = New StreamReader(Curdr & "\NCdataMid.ini")
                i = 0
                While True
                    str = sr.ReadLine
                    If str Is Nothing Then
                        Exit While
                    End If
                    If str.Length > 0 Then
                        If i = 0 Then
                            TextMid.Text = str
                        Else
                            TextMid.Text = TextMid.Text & vbCrLf & str
                        End If
                        i += 1
                    End If
                End While
                sr.Close()
                sr = Nothing
            End If

            'Ｇ４１，Ｇ４２の前
            If File.Exists(Curdr & "\NCdataMid2.ini") Then
                sr = New StreamReader(Curdr & "\NCdataMid2.ini")
                i = 0
                While True
                    str = sr.ReadLine
                    If str Is Nothing Then
                        Exit While
                    End If
                    If str.Length > 0 Then
                        If i = 0 Then
                            TextMid2.Text = str
                        Else
                            TextMid2.Text = TextMid2.Text & vbCrLf & str
                        End If
                        i += 1
                    End If
                End While
                sr.Close()
                sr = Nothing
            End If

            '最後
            If File.Exists(Curdr & "\NCdataPost.ini") Then
                sr = New StreamReader(Curdr & "\NCdataPost.ini")
                i = 0
                While True
                    str = sr.ReadLine
                    If str Is Nothing Then
                        Exit While
                    End If
                    If str.Length > 0 Then
                        If i = 0 Then
                            TextPost.Text = str
                        Else
                            TextPost.Text = TextPost.Text & vbCrLf & str
                        End If
                        i += 1
                    End If
                End While
                sr.Close()
                sr = Nothing
            End If

            ' Captions are replaced only when English is True; otherwise they are left as they
            ' are.
            If English = True Then
                Me.Text = "Parameter Set"
                Label1.Text = "Editor program"
                Label3.Text = "Rapid Move Speed of NC Machine"
                Label4.Text = "X axis"
                Label5.Text = "Y axis"
                Label6.Text = "Z axis"
                Label10.Text = "G00 time revision"
                Label11.Text = " G01 time revision"
                Label12.Text = "sec"
                Label13.Text = "sec"
                Label14.Text = "First Add Data"
                Label15.Text = "After G40  Add Data"
                Label17.Text = "Before G41,G42  Add Data"
                Label16.Text = "Last Add Data"
                GroupBox1.Text = "When Z is down with G00"
                rbnChange.Text = "Change to G01"
                rbnBe.Text = "Let it be"

                btnSelect.Text = "SELECT"
                btnEnd.Text = "SET"
                btnCancel.Text = "CANCEL"
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Error!")
        End Try
    End Sub

    ''' <summary>
    ''' Closing still passes through FormClosing, so the shared values from SET are not copied, but
    ''' the four text boxes are saved anyway.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
