''' <summary>
''' Main menu window that permits one running copy, loads language and parameter settings from two
''' text files beside the executable, and opens the other tool windows. Load claims a named mutex
''' first, and a refused copy closes before any file is read. Language.ini sets English and the
''' toggle button, Parameter.ini fills eight settings, and Hyoji then labels the controls from
''' English. FormClosing writes the same eight settings back in read order, so the read and write
''' sequences must change together.
''' </summary>
Public Class FormMain

    ''ミューテックス変数
    Dim objMutex As System.Threading.Mutex

    ''ミューテックスでアプリケーションの二重起動をチェック
    Private Sub FormMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A named mutex is shared between processes, so each copy of the program opens the same
        ' one.
        objMutex = New System.Threading.Mutex(False, "NcMirror")

        ' A zero timeout makes WaitOne return at once; False means another process already owns
        ' the mutex.
        If objMutex.WaitOne(0, False) = False Then

            '   メッセージボックスを表示する (MessageBox.Showはコンポーネントから表示する)

            If English Then
                MessageBox.Show("Already Program has started!")
            Else
                MessageBox.Show("すでにアプリケーションが起動しています。")
            End If

            ' The refused copy closes without saving its defaults over the running copy's file.
            RemoveHandler Me.FormClosing, AddressOf FormMain_FormClosing
            Me.Close()   'フォームロード時のときに呼ばないと例外が発生します
            Exit Sub

        End If

        Try
            ''言語ファイルを読み込んで、適用
            Curdr = Application.StartupPath
            ' Only the first two lines are used: exactly "ENGLISH" on the first selects English
            ' and anything else selects Japanese, and exactly "OFF" on the second hides the
            ' language button while anything else shows it.
            If System.IO.File.Exists(Curdr & "\Language.ini") Then
                ''言語ファイルがあるとき
                Dim sr As New System.IO.StreamReader(Curdr & "\Language.ini")
                Dim moji As String = ""
                Dim moji2 As String = ""

                ''言語ファイルを読み込む
                moji = sr.ReadLine
                moji2 = sr.ReadLine
                sr.Close()

                ''言語切り替え可否
                If moji = "ENGLISH" Then
                    English = True
                Else
                    English = False
                End If
                ''英語、日本語ボタン表示(メニューのファイルの下)可否
                If moji2 = "OFF" Then
                    LangButton = False
                Else
                    LangButton = True
                End If

                ''英語ボタン表示するにシテいのとき
                If LangButton = True Then
                    ' The caption names the language the button switches to, not the current one.
                    Me.btnEnglish.Visible = True
                    If English = True Then
                        btnEnglish.Text = "Japanese"
                    Else
                        btnEnglish.Text = "English"
                    End If
                Else
                    Me.btnEnglish.Visible = False

                End If

            End If

            ''パラメータファイルを読み込んで、適用
            If System.IO.File.Exists(Curdr & "\Parameter.ini") Then
                ''パラメータファイルがあるとき
                Using sr As New System.IO.StreamReader(Curdr & "\Parameter.ini")

                    ' The eight lines are read in the order FormClosing writes them; a file whose
                    ' second line is 500 sets FastX to 500.
                    UseEditor = sr.ReadLine

                    ' A missing or non-numeric line throws here. Values already read stay set, the
                    ' file is closed, and the Catch still calls Hyoji.
                    FastX = CInt(sr.ReadLine)
                    FastY = CInt(sr.ReadLine)
                    FastZ = CInt(sr.ReadLine)
                    G00Hosei = CDbl(sr.ReadLine)
                    G01Hosei = CDbl(sr.ReadLine)
                    ChangeG01 = CInt(sr.ReadLine)
                    RapidFeed = CInt(sr.ReadLine)

                    sr.Close()
                End Using
            End If

            ' Runs whether or not either file exists, so the labels follow whatever value English
            ' already holds when Language.ini is absent.
            Call Hyoji()

        Catch ex As Exception
            ' Reached on a read or conversion failure in either file; the message names both
            ' because the failing one is not identified.
            MsgBox(Curdr & "\Language.ini" & "または、" & "Parameter.ini" & "ファイルが読めません。" & vbCrLf & ex.Message)
            Call Hyoji()
        End Try


    End Sub

    ''' <summary>
    ''' Runs on every close of the main form, including from BtnEnd, and recreates Parameter.ini
    ''' with the current values even if it did not exist.
    ''' </summary>
    Private Sub FormMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ''パラメータファイルに設定を保存

        Dim wf = New System.IO.StreamWriter(Curdr & "\Parameter.ini")

        wf.WriteLine(UseEditor)
        wf.WriteLine(FastX)
        wf.WriteLine(FastY)
        wf.WriteLine(FastZ)
        wf.WriteLine(G00Hosei)
        wf.WriteLine(G01Hosei)
        wf.WriteLine(ChangeG01)
        wf.WriteLine(RapidFeed)

        wf.Close()

        ' Releases this copy's handle to the mutex taken in FormMain_Load.
        objMutex.Close()
    End Sub

    ''NCデータのミラー
    Private Sub BtnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStart.Click

        Dim fn As New FormNcMirror

        ' The dialog is shown only when UserCheckRight returns True; otherwise the created form is
        ' never shown.
        If UserCheckRight() Then
            fn.ShowDialog()
        Else
            Exit Sub
        End If

    End Sub

    Private Sub btnPlot_Click(sender As System.Object, e As System.EventArgs) Handles btnPlot.Click
        Dim fn As New FormNCdisp

        If UserCheckRight() Then
            fn.ShowDialog()
        Else
            Exit Sub
        End If

    End Sub

    ''アプリケーションの終了
    Private Sub BtnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEnd.Click
        ' Close raises FormClosing, which saves the parameters before Application.Exit ends the
        ' application.
        Me.Close()
        Application.Exit()

    End Sub

    Private Sub btnMente_Click(sender As System.Object, e As System.EventArgs) Handles btnMente.Click

        Dim fm As New UserFormMente
        fm.ShowDialog()

    End Sub

    ''' <summary>
    ''' Only the in-memory flag and the labels change; Language.ini is not rewritten, so the next
    ''' start reads the file again.
    ''' </summary>
    Private Sub btnEnglish_Click(sender As System.Object, e As System.EventArgs) Handles btnEnglish.Click

        If English Then
            English = False
            btnEnglish.Text = "English"
        Else
            English = True
            btnEnglish.Text = "Japanese"
        End If

        Call Hyoji()

    End Sub


    ''メインフォームの文字などを表示する
    Private Sub Hyoji()

        ' Panel2 shows only in Japanese and Panel4 only in English, so exactly one of the two is
        ' visible after each call.
        If English Then
            Me.Text = "NC Mirror and Reverse"
            Label1.Text = "NC Mirro and Reverse"
            Label2.Text = "Change NC Profile to Mirror"
            Label3.Text = "New Information"
            Panel2.Visible = False
            Panel4.Visible = True
            btnMente.Text = "Maintenance"
            btnSet.Text = "Parameter"
            BtnStart.Text = "MIRROR"
            btnPlot.Text = "NC Display(multi)"
            BtnEnd.Text = "END"

        Else
            Me.Text = "ＮＣデータのミラー"
            Label1.Text = "ＮＣデータのミラー"
            Label2.Text = "輪郭ＮＣデータのミラー＆逆回り"
            Label3.Text = " 　　　最新情報"
            Panel2.Visible = True
            Panel4.Visible = False
            btnMente.Text = "メンテナンス"
            btnSet.Text = "設定"
            BtnStart.Text = "ＮＣミラー"
            btnPlot.Text = "ＮＣデータの重ね書き"
            BtnEnd.Text = "終了"

        End If

    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked

        Dim fw As New FormWeb

        ' Show opens it modeless, unlike the other windows here, so the menu stays usable while it
        ' is open.
        fw.Show()

    End Sub

    Private Sub btnSet_Click(sender As System.Object, e As System.EventArgs) Handles btnSet.Click
        Dim fs As New FormSet

        fs.ShowDialog()

    End Sub
End Class
