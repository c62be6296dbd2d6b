''' <summary>
''' Drives FormDInsideR through its buttons to check the NC programs it writes for a ball cutter on
''' a sloped wall with a corner radius, its input checks, the filling of a third shape value when a
''' box loses focus, and its saved settings. Each test gets a fresh instance whose constructor shows
''' the form and fills every box with one hand-worked job, so a test changes only the boxes it is
''' about. Start clicks the execute button under Dialogs.Run and returns the message box texts in
''' order, and Lines reads an output file from the instance's own temporary directory, which Dispose
''' deletes.
''' </summary>
Public Class FormDInsideRTests
    Implements IDisposable

    ''' <summary>
    ''' Created under a new GUID when the instance is built, so it starts empty. Tests rely on that
    ''' for the missing overwrite question on the first Start and for asserting that failed input
    ''' writes no file.
    ''' </summary>
    Private ReadOnly Dir As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())).FullName
    Private ReadOnly Lang As New Language(False)
    Private ReadOnly F As New FormDInsideR

    ' Ball 6 in a 45 degree wall 10 deep (widths 30 and 20) with corner R5: hand-worked, the ball
    ' centre starts at X -28.757 (tip Z 0), steps 0.707 in X and Z, and meets the arc at tip
    ' X -19.343 Z -9.414; the arc centre is X -17.929 Z -5, so the bottom is X -17.929 Z -10.
    Public Sub New()
        ' Showing comes first because showing loads the saved values, as the save test shows, and
        ' the boxes set below must overwrite them.
        F.Show()
        ' Paired with the values below by index, so both arrays must keep the same length and
        ' order.
        Dim boxes = {F.txtDia, F.txtFeed, F.txtSpeed, F.txtZkirikomi, F.txtNokosi, F.txtZrapid, F.txtDepth,
                     F.txtHaba1, F.txtHaba2, F.txtAng, F.txtRad, F.txtYstart, F.txtYend, F.txtDir, F.txtFile, F.txtFile2}
        Dim values = {"6", "500", "3000", "1", "0", "50", "10", "30", "20", "45", "5", "0", "100", Dir, "a.nc", "c.nc"}
        For i = 0 To boxes.Length - 1
            boxes(i).Text = values(i)
        Next
        ' One-way cutting with G92 selected, which the first test's header line and per-pass
        ' retracts depend on.
        F.RdoBtn1way.Checked = True
        F.RdoBtnYes.Checked = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        F.Dispose()
        Directory.Delete(Dir, True)
        Lang.Dispose()
    End Sub

    Private Function Start(Optional answer As DialogResult = DialogResult.OK) As List(Of String)
        Return Dialogs.Run(Sub() F.btnExe.PerformClick(), answer).Messages
    End Function

    Private Function Lines(name As String) As String()
        Return File.ReadAllLines(Path.Combine(Dir, name))
    End Function

    <Fact>
    Public Sub OneWayWithG92CutsDownTheWallThenRoundTheCornerAndAsksBeforeOverwriting()
        ' Exactly one completion message means no input rule failed and, with the directory empty,
        ' no overwrite question came first.
        Assert.Equal({"完了！"}, Start())
        Dim nc = Lines("a.nc")
        Assert.Contains("G90G92X0Y0Z50.000", nc)
        ' The first pass is one 0.707 step in: X -28.757 + 0.707 = -28.050, Z -0.707, approached
        ' at that depth plus 10 (9.293), then retracted to the rapid height 50. The Skip counts
        ' depend on the exact number of header and pass lines.
        Assert.Equal({"G00X-28.050Y0.000", "G00Z9.293", "G01Z-0.707", "G01Y100.000", "G00Z50.000"}, nc.Skip(11).Take(5))
        ' 13 full steps, the last straight pass snapped onto the arc start, 3 arc passes and the bottom.
        Assert.Equal(18, nc.Count(Function(l) l.StartsWith("G01Z")))
        Assert.Equal({"G00X-19.343Y0.000", "G00Z0.586", "G01Z-9.414"}, nc.Skip(76).Take(3))
        Assert.Equal({"G00X-19.040Y0.000", "G00Z0.337", "G01Z-9.663"}, nc.Skip(82).Take(3))
        ' The bottom pass sits at the arc centre X and the full depth -10, since the remainder is
        ' 0.
        Assert.Equal({"G00X-17.929Y0.000", "G00Z0.000", "G01Z-10.000", "G01Y100.000"}, nc.Skip(97).Take(4))
        Dim check = Lines("c.nc")
        ' The check file starts at the unstepped X -28.757, Z 0 and then records the tip path as
        ' G01 X-Z moves, among them the arc start and the bottom.
        Assert.Equal({"G00X-28.757Y0.000", "G00Z10.000", "G01Z0.000", "G01Y100.000"}, check.Skip(11).Take(4))
        Assert.Contains("G01X-19.343Z-9.414", check)
        Assert.Contains("G01X-17.929Z-10.000", check)

        F.txtYend.Text = "80"
        ' Cancel on the overwrite question ends the run with no completion message and leaves the
        ' file as it was.
        Assert.Equal({"ファイル名が既に存在します。上書きしますか？"}, Start(DialogResult.Cancel))
        Assert.Equal(nc, Lines("a.nc"))
        Assert.Equal({"ファイル名が既に存在します。上書きしますか？", "完了！"}, Start())
        Assert.Contains("G01Y80.000", Lines("a.nc"))
    End Sub

    <Fact>
    Public Sub DisplayTimeAndEditButtonsUseTheFilesStartWrote()
        Start()
        CheckViewers(GetType(FormGraphMenInside), (F.BtnDisp, "|1011|-28.050 0.000 -0.707 -28.050 100.000 -0.707|"),
                     (F.BtnDispCheck, "|1011|-28.757 0.000 0.000 -28.757 100.000 0.000|"))
        CheckTimes((F.BtnTimeA, "a.nc"))
        CheckEdits(Dir, (F.btnEdit, "a.nc"), (F.btnEditC, "c.nc"))
    End Sub

    <Fact>
    Public Sub ReadDataTakesTheShapeFromLines9To16OfFormDInsidesIni()
        ' FormDInside writes rapid Z, depth, widths, angle, radius and Y start and end as lines
        ' 9 to 16; the tool and cutting boxes stay as they are.
        Dim ini = Path.Combine(Curdr, "DRInside.ini")
        Keeping(Sub()
            File.WriteAllLines(ini, Enumerable.Range(1, 22).Select(Function(i) CStr(i)))
            F.btnReadData.PerformClick()
            Assert.Equal({"9", "10", "11", "12", "13", "14", "15", "16", "6", "500"},
                         {F.txtZrapid, F.txtDepth, F.txtHaba1, F.txtHaba2, F.txtAng, F.txtRad, F.txtYstart, F.txtYend, F.txtDia, F.txtFeed}.Select(Function(t) t.Text))
        End Sub, "DRInside.ini")
    End Sub

    <Fact>
    Public Sub TwoWayWithoutG92AndACornerNoWiderThanTheBallHasNoArcCut()
        ' Ball 10 with 0.5 left (CutterR 5.5) on a 60 degree wall 8 deep: the tip starts at
        ' X -16.825 Z 0.5 and steps X 0.35, Z 0.606; the corner R2 is smaller than 5.5, so the
        ' last straight pass lands on the floor with the ball in the corner at X -12.206 Z -7.5.
        F.txtDia.Text = "10" : F.txtNokosi.Text = "0.5" : F.txtZkirikomi.Text = "0.7" : F.txtZrapid.Text = "30"
        F.txtDepth.Text = "8" : F.txtHaba1.Text = "20" : F.txtHaba2.Text = "15.3812" : F.txtAng.Text = "60"
        F.txtRad.Text = "2" : F.txtYstart.Text = "10" : F.txtYend.Text = "-20"
        F.RdoBtn2way.Checked = True
        F.RdoBtnNo.Checked = True
        Start()
        Dim nc = Lines("a.nc")
        Assert.Equal({"G90G00Z30.000", "G00X0Y0"}, nc.Skip(6).Take(2))
        ' Two-way passes do not retract: after each Y run the cutter steps X 0.35 and Z 0.606
        ' under G01 and runs back, the first pass being -16.825 + 0.35 = -16.475.
        Assert.Equal({"G00X-16.475Y10.000", "G00Z9.894", "G01Z-0.106", "G01Y-20.000", "G01X-16.125Z-0.712", "G01Y10.000"}, nc.Skip(12).Take(6))
        ' The last step lands on X -12.206, Z -7.5 (depth 8 less the 0.5 left), followed by a
        ' single retract and the return home.
        Assert.Equal({"G01X-12.275Z-7.381", "G01Y-20.000", "G01X-12.206Z-7.500", "G01Y10.000", "G00Z30.000", "G00X0Y0"}, nc.Skip(38).Take(6))
        Assert.DoesNotContain(nc, Function(l) l.Contains("R CUT"))
        Assert.Equal("G01X-12.206Z-7.500", Lines("c.nc").Reverse().Skip(7).First())
    End Sub

    <Fact>
    Public Sub TwoWayWithASingleArcStepPlungesForTheBottomPass()
        ' A 3 mm interval on the R5 corner at 45 degrees rounds to one arc step, so the bottom
        ' pass is the first of the arc section.
        F.txtZkirikomi.Text = "3"
        F.RdoBtn2way.Checked = True
        Start()
        Dim nc = Lines("a.nc")
        ' Even in two-way mode the bottom pass approaches with rapids, plunges to Z -10 and
        ' retracts after its Y run.
        Assert.Equal({"( ----------------- R CUT ------------------ )", "G00X-17.929Y0.000", "G00Z0.000", "G01Z-10.000", "G01Y100.000", "G00Z50.000"},
                     nc.SkipWhile(Function(l) Not l.Contains("R CUT")).Take(6))
    End Sub

    <Fact>
    Public Sub EachInputRuleGivesItsMessageAndWritesNothing()
        Dim cases = {(F.txtFile2, "", "空白の項目があります。空白を埋めてください。"),
                     (F.txtDia, "0", "工具径が入っていないか、マイナスの値が入っています。"),
                     (F.txtSpeed, "0", "送り速度、または回転数が、０かマイナスです。"),
                     (F.txtZkirikomi, "0", "Ｚ切り込み量が、０かマイナスです。"),
                     (F.txtNokosi, "-1", "残し量に、マイナスの値が入っています。"),
                     (F.txtZrapid, "0", "早送り高さ＞０ で入力してください。"),
                     (F.txtDepth, "-1", "切削深さが入っていないか、マイナス値が入っています。"),
                     (F.txtHaba1, "0", "上の幅の長さが入っていないか、マイナスの値が入っています。"),
                     (F.txtHaba2, "0", "下の幅の長さが入っていないか、マイナスの値が入っています。"),
                     (F.txtAng, "90", "角度は　0 < 角度 < 90 の範囲で入れて下さい。"),
                     (F.txtRad, "-1", "コーナー半径にマイナスの値が入っています。"),
                     (F.txtHaba2, "21", "Ｊ、Ｋ、Ｌの関係が壊れています。"),
                     (F.txtRad, "40", "コーナー半径が大き過ぎます。")}
        For Each c In cases
            ' Each case restores its box, so the next case breaks only its own rule.
            Dim keep = c.Item1.Text
            c.Item1.Text = c.Item2
            Assert.Equal({c.Item3}, Start())
            c.Item1.Text = keep
        Next
        Assert.Empty(Directory.GetFiles(Dir))
    End Sub

    <Fact>
    Public Sub LeavingAWidthOrTheAngleFillsTheThirdFromTheDepth()
        ' Invokes the protected OnLostFocus by reflection, raising LostFocus without moving focus.
        Dim leave = Sub(t As TextBox) GetType(Control).GetMethod("OnLostFocus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(t, {EventArgs.Empty})
        F.txtHaba2.Text = ""
        leave(F.txtAng)
        ' The lower width comes from the upper width, depth and angle: 30 - 10 / tan45 = 20.
        Assert.Equal("20.00000", F.txtHaba2.Text)
        F.txtAng.Text = "" : F.txtHaba1.Text = "25"
        leave(F.txtHaba1)
        ' The angle comes from the two widths: atan(10 / (25 - 20)) = 63.43495.
        Assert.Equal("63.43495", F.txtAng.Text)
        F.txtHaba1.Text = "" : F.txtAng.Text = "60"
        leave(F.txtHaba2)
        ' The upper width comes from the lower width: 20 + 10 / tan60 = 25.77350.
        Assert.Equal("25.77350", F.txtHaba1.Text)
        ' The letter O makes the width unreadable, and the single message quotes the text.
        F.txtHaba1.Text = "2O"
        Assert.Contains("2O", Assert.Single(Dialogs.Run(Sub() leave(F.txtHaba1)).Messages))
        F.txtDepth.Text = ""
        Assert.Equal({"先に深さを入れて下さい。"}, Dialogs.Run(Sub() leave(F.txtHaba1)).Messages)
    End Sub

    <Fact>
    Public Sub MissingFilesAreReportedByTheDisplayAndTimeButtons()
        ' No program has been written yet, so each button reports its missing file.
        Assert.Equal({"ＮＣファイル名が存在しません。"}, Dialogs.Run(Sub() F.BtnDisp.PerformClick()).Messages)
        Assert.Equal({"チェックＮＣファイル名が存在しません。"}, Dialogs.Run(Sub() F.BtnDispCheck.PerformClick()).Messages)
        Assert.Equal({"ＮＣファイル名が存在しません。"}, Dialogs.Run(Sub() F.BtnTimeA.PerformClick()).Messages)
    End Sub

    <Fact>
    Public Sub ValuesAreSavedOnCloseAndReadBackOnOpen()
        Keeping(Sub()
            F.txtRad.Text = "7.5"
            F.txtFile2.Text = "chk.nc"
            F.RdoBtn2way.Checked = True
            Assert.True(flgDinsideR)
            F.Close()
            Assert.False(flgDinsideR)
            ' The new form shows the changed radius and check name and both radio choices, so all
            ' of them were written on close.
            Using g As New FormDInsideR
                g.Show()
                Assert.Equal({"6", "500", "3000", "1", "0", "50", "10", "30", "20", "45", "7.5", "0", "100", Dir, "a.nc", "chk.nc"},
                             {g.txtDia, g.txtFeed, g.txtSpeed, g.txtZkirikomi, g.txtNokosi, g.txtZrapid, g.txtDepth, g.txtHaba1,
                              g.txtHaba2, g.txtAng, g.txtRad, g.txtYstart, g.txtYend, g.txtDir, g.txtFile, g.txtFile2}.Select(Function(t) t.Text))
                Assert.True(g.RdoBtnYes.Checked)
                Assert.True(g.RdoBtn2way.Checked)
            End Using
        End Sub, "DRInsideR.ini")
    End Sub
End Class
