''' <summary>
''' Checks the main menu form and the settings form against the global settings they share: the
''' language and parameter files read when the menu is shown and written when it closes, the
''' language button, the settings dialog's checks, the news link and the refusal to run twice.
''' WithIni gives each menu test its own Language.ini and Parameter.ini in the startup folder. It
''' writes them before the test creates the menu, so showing the menu reads them.
''' </summary>
Public Class FormMainTests
    Implements IDisposable

    Private ReadOnly Lang As New Language(False)

    ''' <summary>Runs a test with its own Language.ini and Parameter.ini, and puts the shipped ones back.</summary>
    Friend Shared Sub WithIni(ByVal language As String, ByVal parameter As String, ByVal act As Action)
        Keeping(Sub()
                    File.WriteAllText(Path.Combine(Application.StartupPath, "Language.ini"), language)
                    File.WriteAllText(Path.Combine(Application.StartupPath, "Parameter.ini"), parameter)
                    act()
                End Sub, "Language.ini", "Parameter.ini")
    End Sub

    <Fact>
    Public Sub StartReadsBothFilesAndCloseWritesParameters()
        ' The parameter lines are the editor, the X, Y and Z rapid rates, then the G00 and G01
        ' corrections, in the order the asserts read them back.
        WithIni("ENGLISH" & vbCrLf & "ON" & vbCrLf, "edit.exe" & vbCrLf & "1000" & vbCrLf & "2000" & vbCrLf & "3000" & vbCrLf & "1.5" & vbCrLf & "0.5" & vbCrLf,
            Sub()
                Dim menu As New FormMain
                menu.Show()
                Assert.True(English)
                Assert.Equal("Corner Plane Cut", menu.Text)
                Assert.True(menu.btnEnglish.Visible)
                Assert.Equal("Japanese", menu.btnEnglish.Text)
                Assert.Equal({1000, 2000, 3000}, {FastX, FastY, FastZ})
                Assert.Equal({1.5, 0.5}, {G00Hosei, G01Hosei})
                Assert.Equal("edit.exe", UseEditor)

                ' Changing a global after showing proves that Close writes the current values
                ' rather than the lines it read: only the Z rate becomes 4000.
                FastZ = 4000
                menu.Close()
                Assert.Equal({"edit.exe", "1000", "2000", "4000", "1.5", "0.5"}, File.ReadAllLines(Path.Combine(Curdr, "Parameter.ini")))
            End Sub)
    End Sub

    <Fact>
    Public Sub LanguageButtonSwitchesTheMenu()
        WithIni("JAPANESE" & vbCrLf & "ON" & vbCrLf, "",
            Sub()
                Dim menu As New FormMain
                menu.Show()
                Assert.Equal("角面取り　ＮＣデータ作成", menu.Text)
                Assert.Equal("English", menu.btnEnglish.Text)
                ' The button switches the menu texts each way, and its caption always names the
                ' other language.
                menu.btnEnglish.PerformClick()
                Assert.Equal("Corner Plane Cut", menu.Text)
                Assert.Equal("RADIUS", menu.btnRadius.Text)
                menu.btnEnglish.PerformClick()
                Assert.Equal("ラジアス", menu.btnRadius.Text)
                menu.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub SettingsKeepValidValuesAndRefuseOthers()
        ' The globals are preset so that any change made by a refused OK or by Cancel would show
        ' in the asserts.
        UseEditor = "a" : FastX = 100 : FastY = 100 : FastZ = 100 : G00Hosei = 1 : G01Hosei = 1
        Dim setfrm As New FormSet
        setfrm.Show()
        ' A non-number and a zero rate are each refused with one message while the form stays
        ' open.
        For Each bad In {({"x", "100"}, "数値を入力してください。"), ({"100", "0"}, "早送り速度が、０かマイナスです。")}
            setfrm.txtFastX.Text = bad.Item1(0)
            setfrm.txtFastZ.Text = bad.Item1(1)
            Dim d = Dialogs.Run(Sub() setfrm.btnOK.PerformClick())
            Assert.Equal({bad.Item2}, d.Messages)
            Assert.False(setfrm.IsDisposed)
        Next
        setfrm.btnCancel.PerformClick()
        Assert.Equal({100, 100, 100}, {FastX, FastY, FastZ})

        setfrm = New FormSet
        ' ShowDialog makes the form modal, so the Dialogs timer picks it up as a form. It runs
        ' this handler to fill three boxes and press OK, then closes the form.
        Dim shown = Dialogs.Run(Sub() setfrm.ShowDialog(), onForm:=
            Sub(f)
                setfrm.txtEditor.Text = "vi"
                setfrm.txtFastY.Text = "8000"
                setfrm.txtG01Hosei.Text = "1.2"
                setfrm.btnOK.PerformClick()
            End Sub)
        ' No message box appeared, so the new values passed every check and OK stored them in the
        ' globals.
        Assert.Empty(shown.Messages)
        Assert.Equal("vi", UseEditor)
        Assert.Equal(8000, FastY)
        Assert.Equal(1.2, G01Hosei)
    End Sub

    <Fact>
    Public Sub NewsLinkOpensTheNewsPage()
        WithIni("JAPANESE", "",
            Sub()
                Dim menu As New FormMain
                menu.Show()
                ' The private handler is invoked directly because a LinkLabel has no PerformClick,
                ' and the event arguments are passed as Nothing.
                menu.GetType().GetMethod("LinkLabel1_LinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(menu, {menu.LinkLabel1, Nothing})
                Dim web = Application.OpenForms.OfType(Of FormWeb).Single()
                Assert.Equal("最新情報", web.Text)
                Assert.Equal(DockStyle.Fill, web.WebBrowser1.Dock)
                web.Close()
                menu.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub AParameterIniItCannotReadIsReportedAndWrittenAgainOnClose()
        WithIni("JAPANESE", "vi" & vbCrLf & "fast" & vbCrLf & "1" & vbCrLf & "1" & vbCrLf & "1" & vbCrLf & "1" & vbCrLf,
            Sub()
                UseEditor = "" : FastX = 100 : FastY = 200 : FastZ = 300 : G00Hosei = 1 : G01Hosei = 1
                Dim menu As New FormMain
                ' The menu reports the unreadable second line once. The editor line before it was
                ' still taken, so Close writes vi with the preset rates.
                Dim d = Dialogs.Run(Sub() menu.Show())
                Assert.Contains("Parameter.iniファイルが読めません。", Assert.Single(d.Messages))
                menu.Close()
                Assert.Equal({"vi", "100", "200", "300", "1", "1"}, File.ReadAllLines(Path.Combine(Curdr, "Parameter.ini")))
            End Sub)
    End Sub

    <Fact>
    Public Sub ASecondCopyTellsTheFirstIsRunningAndLeavesTheSettingsAlone()
        Dim parameter = "vi" & vbCrLf & "1" & vbCrLf & "2" & vbCrLf & "3" & vbCrLf & "4" & vbCrLf & "5" & vbCrLf
        WithIni("JAPANESE", parameter,
            Sub()
                ' Points Curdr at the startup folder so the final read looks at the file WithIni
                ' wrote.
                Curdr = Application.StartupPath
                UseEditor = "" : FastX = 100 : FastY = 200 : FastZ = 300 : G00Hosei = 1 : G01Hosei = 1
                ' This thread stands for the first copy and holds the program's mutex; the second
                ' copy starts on a thread of its own.
                Dim own As New Threading.Mutex(False, "KadoMentori"), mine As Boolean
                Try
                    ' Takes the mutex without waiting. An abandoned mutex is still acquired, so
                    ' mine is True in that case too.
                    mine = own.WaitOne(0)
                Catch ex As Threading.AbandonedMutexException
                    mine = True
                End Try
                Dim d As Dialogs = Nothing, shown As Boolean
                Dim second As New Threading.Thread(Sub()
                                                       Using menu As New FormMain
                                                           d = Dialogs.Run(Sub() menu.Show())
                                                           shown = menu.Visible
                                                       End Using
                                                   End Sub)
                ' The second menu runs on its own STA thread, as Windows Forms needs, and its
                ' outcome is kept in captured variables for the asserts after Join.
                second.SetApartmentState(Threading.ApartmentState.STA)
                second.Start() : second.Join()
                ' Released only if acquired, and from this thread, which owns it.
                If mine Then own.ReleaseMutex()
                own.Dispose()
                Assert.Equal({"すでにアプリケーションが起動しています。"}, d.Messages)
                Assert.False(shown)
                Assert.Equal(parameter, File.ReadAllText(Path.Combine(Curdr, "Parameter.ini")))
            End Sub)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Lang.Dispose()
    End Sub
End Class
