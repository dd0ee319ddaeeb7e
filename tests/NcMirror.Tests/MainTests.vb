Imports System.Threading

''' <summary>FormMain, its settings files beside the program, FormSet and the licence check.</summary>
Public Class MainTests
    Implements IDisposable

    ' FormMain and FormSet keep their files in the program's folder.
    Private ReadOnly Home As String = Application.StartupPath
    ''' <summary>
    ''' The constructor moves each of these program-folder files aside and Dispose restores them, so
    ''' a test run leaves the real settings as they were.
    ''' </summary>
    Private ReadOnly Names As String() = {"Language.ini", "Parameter.ini", "NCdataPre.ini", "NCdataMid.ini", "NCdataMid2.ini", "NCdataPost.ini"}
    ''' <summary>
    ''' Keeps the original bytes by file name. A name missing here means the file didn't exist, so
    ''' Dispose deletes whatever a test left under that name.
    ''' </summary>
    Private ReadOnly Saved As New Dictionary(Of String, Byte())

    Public Sub New()
        For Each n As String In Names
            If IO.File.Exists(IO.Path.Combine(Home, n)) Then
                Saved(n) = IO.File.ReadAllBytes(IO.Path.Combine(Home, n))
                IO.File.Delete(IO.Path.Combine(Home, n))
            End If
        Next n
        ' English is shared state that FormMain sets from Language.ini, so it is reset here to
        ' keep one test's language from reaching the next.
        English = False
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each n As String In Names
            If Saved.ContainsKey(n) Then
                IO.File.WriteAllBytes(IO.Path.Combine(Home, n), Saved(n))
            Else
                IO.File.Delete(IO.Path.Combine(Home, n))
            End If
        Next n
        English = False
    End Sub

    Private Sub Language(ByVal lang As String)
        ' A test that needs a language must call this before creating FormMain, because the
        ' captions are taken from this file when the form loads.
        IO.File.WriteAllText(IO.Path.Combine(Home, "Language.ini"), lang & vbCrLf & "ON" & vbCrLf)
    End Sub

    <Fact>
    Public Sub EnglishCaptionsFromLanguageIni()
        Language("ENGLISH")
        Using fm As New FormMain
            fm.Show()
            ' With ENGLISH the captions are English, and the language button offers the other
            ' language.
            Assert.Equal({"NC Mirror and Reverse", "MIRROR", "NC Display(multi)", "Japanese"}, {fm.Text, fm.BtnStart.Text, fm.btnPlot.Text, fm.btnEnglish.Text})
            Assert.True(fm.btnEnglish.Visible)
            Assert.True(fm.Panel4.Visible)
            fm.Close()
        End Using
    End Sub

    <Fact>
    Public Sub TheLanguageButtonSwitchesEveryCaption()
        Language("JAPANESE")
        Using fm As New FormMain
            fm.Show()
            Assert.Equal("ＮＣミラー", fm.BtnStart.Text)
            ' Each click flips every caption along with the button's own label, so a second click
            ' returns to the Japanese start.
            fm.btnEnglish.PerformClick()
            Assert.Equal({"MIRROR", "Parameter", "Maintenance", "END", "Japanese"}, {fm.BtnStart.Text, fm.btnSet.Text, fm.btnMente.Text, fm.BtnEnd.Text, fm.btnEnglish.Text})
            fm.btnEnglish.PerformClick()
            Assert.Equal({"ＮＣミラー", "設定", "メンテナンス", "終了", "English"}, {fm.BtnStart.Text, fm.btnSet.Text, fm.btnMente.Text, fm.BtnEnd.Text, fm.btnEnglish.Text})
            fm.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ASecondCopyIsRefusedAndCloses()
        ' This thread stands for the running copy; the second copy starts on a thread of its own.
        ' The refused copy must neither read the language file nor save its defaults over the
        ' running copy's parameters.
        Language("ENGLISH")
        ' Points Curdr at the program folder, where Parameter.ini is written next. A parameter
        ' save by the refused copy would land on that file, and the last assert shows it is left
        ' alone.
        Curdr = Home
        IO.File.WriteAllText(IO.Path.Combine(Home, "Parameter.ini"), "/bin/sh" & vbCrLf & "12000" & vbCrLf)
        Using running As New Mutex(False, "NcMirror")
            ' Takes the named mutex at once, as the running copy would hold it.
            running.WaitOne(0)
            Dim said As List(Of String) = Nothing
            Dim visible As Boolean = True
            ' A second thread is needed because a Mutex is owned per thread: on this thread
            ' WaitOne would succeed again as a re-entry, and the refusal would never show.
            Dim second As New Thread(Sub()
                                         Using fm As New FormMain
                                             said = Answered(Sub() fm.Show(), Function(f) f Is fm)
                                             visible = fm.Visible
                                         End Using
                                     End Sub)
            second.Start()
            second.Join()
            ' ReleaseMutex must be called on the thread that acquired it, so it comes only after
            ' Join.
            running.ReleaseMutex()
            Assert.Equal({"すでにアプリケーションが起動しています。"}, said)
            Assert.False(visible)
        End Using
        Assert.False(English)
        Assert.Equal({"/bin/sh", "12000"}, LinesOf(IO.Path.Combine(Home, "Parameter.ini")))
    End Sub

    <Fact>
    Public Sub ParametersAreWrittenAtCloseAndReadAtStart()
        ' Each parameter gets a distinct value. The first FormMain writes them at close, the
        ' globals are then zeroed, and the second FormMain must read them back.
        UseEditor = "/bin/sh"
        FastX = 12000
        FastY = 11000
        FastZ = 8000
        G00Hosei = 0.5
        G01Hosei = 0.25
        ChangeG01 = 1
        RapidFeed = 700
        Using fm As New FormMain
            fm.Show()
            fm.Close()
        End Using
        ' Zeroing makes the reload visible: without it the assert below would pass even if nothing
        ' were read.
        UseEditor = ""
        FastX = 0
        FastY = 0
        FastZ = 0
        G00Hosei = 0
        G01Hosei = 0
        ChangeG01 = 0
        RapidFeed = 0
        Using fm As New FormMain
            fm.Show()
            fm.Close()
        End Using
        ' Comparing the ToString text checks that 0.5 and 0.25 come back unrounded.
        Assert.Equal({"/bin/sh", "12000", "11000", "8000", "0.5", "0.25", "1", "700"},
                     {UseEditor, FastX.ToString, FastY.ToString, FastZ.ToString, G00Hosei.ToString, G01Hosei.ToString, ChangeG01.ToString, RapidFeed.ToString})

        ' A line that is no number: the start says so, and the close can still save the file.
        IO.File.WriteAllText(IO.Path.Combine(Home, "Parameter.ini"), "/bin/sh" & vbCrLf & "fast" & vbCrLf)
        Using fm As New FormMain
            ' Exactly one message: the load reports the bad number "fast" and still finishes
            ' showing the form.
            Assert.Single(Answered(Sub() fm.Show(), Function(f) f Is fm))
            fm.Close()
        End Using
        ' Only the editor line, which read fine, is compared after the close rewrote the file.
        Assert.Equal("/bin/sh", LinesOf(IO.Path.Combine(Home, "Parameter.ini"))(0))
    End Sub

    <Fact>
    Public Sub SettingsKeepTheirFieldsAndRefuseAMissingEditor()
        UseEditor = "/bin/sh"
        ChangeG01 = 0
        Using fs As New FormSet
            fs.Show()
            ' rbnBe follows ChangeG01 = 0 set above; choosing rbnChange later has to store 1.
            Assert.True(fs.rbnBe.Checked)
            fs.txtFastX.Text = "15000"
            fs.txtFeed.Text = "900"
            fs.rbnChange.Checked = True
            fs.TextPre.Text = "G90 G54" & vbCrLf & "G43 H01"
            fs.TextMid.Text = "M09"
            fs.TextMid2.Text = "M08"
            fs.TextPost.Text = "M30"
            fs.txtEditor.Text = "/no/such/editor"
            ' The editor path is checked when btnEnd is pressed. A path that doesn't exist gives
            ' the Japanese message, and the window stays open.
            Assert.Equal({"使用エディターが存在しません。"}, Answered(Sub() fs.btnEnd.PerformClick()))
            Assert.True(fs.Visible)
            fs.txtEditor.Text = "/bin/cat"
            ' /bin/cat exists, so this click saves and closes.
            fs.btnEnd.PerformClick()
            Assert.False(fs.Visible)
        End Using
        ' The globals take the field values, and "1" is the ChangeG01 that rbnChange stands for.
        Assert.Equal({"/bin/cat", "15000", "900", "1"}, {UseEditor, FastX.ToString, RapidFeed.ToString, ChangeG01.ToString})
        ' The two-line pre text is stored one block per line.
        Assert.Equal({"G90 G54", "G43 H01"}, LinesOf(IO.Path.Combine(Home, "NCdataPre.ini")))
        Assert.Equal({"M08"}, LinesOf(IO.Path.Combine(Home, "NCdataMid2.ini")))
        Using fs As New FormSet
            fs.Show()
            ' A fresh FormSet fills its fields from the saved files and globals. This also covers
            ' TextMid and TextPost, whose files weren't checked on disk.
            Assert.Equal({"G90 G54" & vbCrLf & "G43 H01", "M09", "M08", "M30", "15000", "True"},
                         {fs.TextPre.Text, fs.TextMid.Text, fs.TextMid2.Text, fs.TextPost.Text, fs.txtFastX.Text, fs.rbnChange.Checked.ToString})
            fs.Close()
        End Using
    End Sub

    <Fact>
    Public Sub TheLicenceStandInRefusesMirrorAndOverlay()
        Language("ENGLISH")
        Using fm As New FormMain
            fm.Show()
            ' Both buttons stop at the same broken-library message.
            Assert.Equal({"NcMirror_UserMath.dll is broken."}, Answered(Sub() fm.BtnStart.PerformClick()))
            Assert.Equal({"NcMirror_UserMath.dll is broken."}, Answered(Sub() fm.btnPlot.PerformClick()))
            fm.Close()
        End Using
        ' Starts as True so that the assert shows UserCheckRight really set it to False.
        Dim granted As Boolean = True
        Assert.Equal({"NcMirror_UserMath.dll is broken."}, Answered(Sub() granted = UserCheckRight()))
        Assert.False(granted)
    End Sub
End Class
