''' <summary>
''' Drives the V-slot-with-arc machining screen end to end. The constructor shows a fresh form and
''' fills every input box with one hand-worked case, writing to a temporary folder. Each test then
''' changes only the boxes it needs before pressing START through Start. Start runs the click under
''' Dialogs.Run, answers any question box with the given result, and returns the messages shown;
''' Lines reads a written program back from the same folder. Dispose closes the form, deletes the
''' folder and restores the language setting, so each test begins from the same inputs and an empty
''' folder.
''' </summary>
Public Class FormVslotRTests
    Implements IDisposable

    ''' <summary>
    ''' A new folder under the temp path, named by a fresh GUID, so tests do not share written
    ''' files; Dispose deletes it with its contents.
    ''' </summary>
    Private ReadOnly Dir As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())).FullName
    ''' <summary>
    ''' False selects the Japanese texts that the message asserts expect; Dispose puts back the
    ''' earlier setting.
    ''' </summary>
    Private ReadOnly Lang As New Language(False)
    Private ReadOnly F As New FormVslotR
    ''' <summary>
    ''' Filled once in the constructor, in the same order as the values array there and the box list
    ''' in ValuesAreSavedOnCloseAndReadBackOnOpen, so texts can be compared position by position.
    ''' </summary>
    Private ReadOnly Boxes As TextBox()

    ' Ball 4 in a 90 degree V with an R5 arc centred 10 deep: hand-worked, the apex is 17.071
    ' deep, the slot 34.142 wide, the ball starts tangent to the flank at X 16.243 (tip Z 0) and
    ' steps 0.354 in X and Z; it meets the arc at tip X 2.121 Z -14.121, and the bottom is Z -15.
    Public Sub New()
        ' Shown before the boxes are filled, so whatever the form loads on showing is overwritten
        ' by the test values.
        F.Show()
        Boxes = {F.txtDia, F.txtFeed, F.txtSpeed, F.txtZkirikomi, F.txtNokosi, F.txtMiniHaba, F.txtMaxHaba, F.txtFeedD, F.txtZrapid,
                 F.txtCenZ, F.txtVmizoZ, F.txtRad, F.txtAng, F.txtHaba, F.txtYstart, F.txtYend, F.txtDir, F.txtFile, F.txtFile2}
        ' Matched index by index with Boxes: txtVmizoZ and txtHaba start blank so the form derives
        ' them from centre depth 10 and angle 90, txtDir gets the temp folder, a.nc is the program
        ' and c.nc the check program.
        Dim values = {"4", "500", "3000", "0.5", "0", "3", "3.2", "200", "50", "10", "", "5", "90", "", "0", "100", Dir, "a.nc", "c.nc"}
        For i = 0 To Boxes.Length - 1
            Boxes(i).Text = values(i)
        Next
        ' Whole-slot passes and the G92 start line are what the first test expects; other tests
        ' switch to rdbOutside or RdoBtnNo.
        F.rdbAll.Checked = True
        F.RdoBtnYes.Checked = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        F.Dispose()
        ' Recursive, since START leaves a.nc and c.nc there and the edit check adds its script and
        ' marker file.
        Directory.Delete(Dir, True)
        Lang.Dispose()
    End Sub

    ''' <summary>
    ''' The default OK accepts the overwrite question; passing Cancel declines it.
    ''' </summary>
    Private Function Start(Optional answer As DialogResult = DialogResult.OK) As List(Of String)
        Return Dialogs.Run(Sub() F.btnExe.PerformClick(), answer).Messages
    End Function

    Private Function Lines(name As String) As String()
        Return File.ReadAllLines(Path.Combine(Dir, name))
    End Function

    <Fact>
    Public Sub WritesLayersDownTheFlanksAndRoundTheArcAndAsksBeforeOverwriting()
        ' On an empty folder no overwrite question appears, so the completion notice is the only
        ' message.
        Assert.Equal({"完了！"}, Start())
        Dim nc = Lines("a.nc")
        ' With RdoBtnYes the program sets G92 at X0 Y0 and the rapid height 50.
        Assert.Contains("G90G92X0Y0Z50.000", nc)
        ' First layer: 27.778 between the walls over standard width 3 gives 9 inner passes at
        ' 3.086, so 11 passes, the middle one first at full width and feed.
        Assert.Equal({"G00X0.000Y0.000", "G00Z10.000", "G01Z-0.354", "G01Y100.000F200", "F500", "G01X-3.543", "G01Y0.000"}, nc.Skip(11).Take(7))
        ' The first layer's last pass ends at X 15.889, which is 0.354 inside the tangent start
        ' 16.243, and then the tool lifts to Z 50.
        Assert.Equal({"G01X15.889", "G01Y100.000", "G00Z50.000"}, nc.Skip(34).Take(3))
        ' 40 flank layers (the last snapped onto the arc start, where 0.243 between the walls
        ' still takes one middle pass), 7 arc layers and the bottom.
        Assert.Equal(48, nc.Count(Function(l) l.StartsWith("G01Z")))
        ' The layer snapped onto the arc start: a rapid to 10 above the cut, a feed down to Z
        ' -14.121, then one pass at each of X -2.121 and 2.121.
        Assert.Equal({"G00Z-4.121", "G01Z-14.121", "G01Y100.000F200", "F500", "G01X-2.121", "G01Y0.000", "G01X2.121"}, nc.Skip(714).Take(7))
        ' The next layer is already on the arc: the tip is 0.198 deeper and the pass narrows to X
        ' 1.903.
        Assert.Equal({"G00X1.903Y0.000", "G00Z-4.319", "G01Z-14.319"}, nc.Skip(724).Take(3))
        ' Bottom layer: tip at Z -15 (centre depth 10 plus R5) with a single pass at X 0.
        Assert.Equal({"G00X0Y0.000", "G00Z-5.000", "G01Z-15.000", "G01Y100.000"}, nc.Skip(780).Take(4))
        Dim check = Lines("c.nc")
        ' The check program starts on the tangent point with the tip at Z 0 and then steps down
        ' the flank 0.354 in X and Z together.
        Assert.Equal({"G00X16.243Y0.000", "G00Z10.000", "G01Z0.000", "G01X15.889Z-0.354"}, check.Skip(37).Take(4))
        ' It passes through the arc start and finishes at the bottom.
        Assert.Contains("G01X2.121Z-14.121", check)
        Assert.Contains("G01X0Z-15.000", check)

        ' A new Y end makes the next program differ, so unchanged content below shows that the
        ' cancelled run wrote nothing.
        F.txtYend.Text = "80"
        ' Because a.nc exists, START asks first; Cancel stops after the question alone.
        Assert.Equal({"ファイル名が既に存在します。上書きしますか？"}, Start(DialogResult.Cancel))
        Assert.Equal(nc, Lines("a.nc"))
        ' OK answers the same question and then writes, so both messages appear.
        Assert.Equal({"ファイル名が既に存在します。上書きしますか？", "完了！"}, Start())
        Assert.Contains("G01Y80.000", Lines("a.nc"))
    End Sub

    <Fact>
    Public Sub DisplayTimeAndEditButtonsUseTheFilesStartWrote()
        ' The buttons below read the programs this run writes.
        Start()
        ' The ball is drawn at each feed along Y.
        CheckViewers(GetType(FormGraphVslotR), (F.BtnDisp, "|1014|0.000 0.000 1.646 2.000 2|1011|0.000 0.000 -0.354 0.000 100.000 -0.354|"),
                     (F.BtnDispCheck, "|1011|16.243 0.000 0.000 15.889 0.000 -0.354|"))
        ' CheckTimes sets its own rapid speeds, so only the file name and the sum of the times are
        ' checked.
        CheckTimes((F.BtnTimeA, "a.nc"))
        ' The editor script and its marker go into Dir, and each button must pass a path ending in
        ' its own file name.
        CheckEdits(Dir, (F.btnEdit, "a.nc"), (F.btnEditC, "c.nc"))
    End Sub

    <Fact>
    Public Sub AnExtraPassKeepsTheWidthUnderTheLimitAndOutsideCutsOnlyTheWalls()
        ' Limit 3.05 is below 3.086, so 10 inner passes at 2.778: 12 in all, the middle one
        ' halfway between the innermost 2.000 and 0.778.
        F.txtMaxHaba.Text = "3.05"
        Start()
        Dim nc = Lines("a.nc")
        ' With twelve passes no pass lies at X 0, so the layer starts off-centre.
        Assert.Equal("G00X1.389Y0.000", nc(11))
        ' Counts the X moves of the first layer up to the lift to Z 50: twelve passes need eleven
        ' moves after the starting rapid.
        Assert.Equal(11, nc.Skip(14).TakeWhile(Function(l) l <> "G00Z50.000").Count(Function(l) l.StartsWith("G01X")))
        ' One inner step of 2.778 in from the wall pass at X -15.889.
        Assert.Contains("G01X-13.111", nc)
        ' Outside mode leaves only the two wall positions, so a layer is one feed across between
        ' them.
        F.rdbOutside.Checked = True
        Start()
        Assert.Equal({"G00X15.889Y0.000", "G00Z10.000", "G01Z-0.354", "G01Y100.000F200", "F500", "G01X-15.889", "G01Y0.000", "G00Z50.000"},
                     Lines("a.nc").Skip(11).Take(8))
    End Sub

    <Fact>
    Public Sub WithoutG92AndYRunningBackTheCheckTracesTheOtherFlank()
        ' Apex 20 deep and 24 wide with R8 and ball 6 leaving 0.3: half angle atan(12/20), centre
        ' 4.451 deep; the ball starts at X 10.132 (tip Z 0.3) and meets the arc at X 4.030 Z -9.869.
        F.txtDia.Text = "6" : F.txtNokosi.Text = "0.3" : F.txtZkirikomi.Text = "1" : F.txtMiniHaba.Text = "2" : F.txtMaxHaba.Text = "2.5"
        F.txtFeedD.Text = "150" : F.txtZrapid.Text = "30" : F.txtCenZ.Text = "" : F.txtVmizoZ.Text = "20" : F.txtRad.Text = "8"
        F.txtAng.Text = "" : F.txtHaba.Text = "24" : F.txtYstart.Text = "50" : F.txtYend.Text = "-10"
        ' Without G92 the program rises to rapid height 30 in absolute mode and moves to X0 Y0.
        F.RdoBtnNo.Checked = True
        Start()
        Dim nc = Lines("a.nc")
        Assert.Equal({"G90G00Z30.000", "G00X0Y0"}, nc.Skip(6).Take(2))
        ' Passes run from Y 50 to Y -10 at F150, and the approach rapid stops at Z 10.3, which is
        ' 10 above the tip's start with 0.3 left on.
        Assert.Equal({"G00X-1.053Y50.000", "G00Z10.300", "G01Z-0.557", "G01Y-10.000F150", "F500", "G01X3.300", "G01Y50.000"}, nc.Skip(12).Take(7))
        ' Bottom layer: centre 4.451 plus R8 gives 12.451 deep, less the 0.3 left, so Z -12.151.
        Assert.Contains("G01Z-12.151", nc)
        Dim check = Lines("c.nc")
        ' With Y running back, the check program traces the negative-X flank from its tangent
        ' point.
        Assert.Equal({"G00X-10.132Y50.000", "G00Z10.300", "G01Z0.300", "G01X-9.617Z-0.557"}, check.Skip(32).Take(4))
        Assert.Contains("G01X-4.030Z-9.869", check)
        ' A step past the arc start, lower on the arc.
        Assert.Contains("G01X-3.686Z-10.367", check)
    End Sub

    <Fact>
    Public Sub EachInputRuleGivesItsMessageAndWritesNothing()
        ' Each case holds the boxes to change, the text for each of them, and the single message
        ' expected; every other box keeps the valid constructor value.
        Dim cases = {({F.txtFile2}, "", "空白の項目があります。空白を埋めてください。"),
                     ({F.txtCenZ, F.txtVmizoZ}, "", "円の中心深さ　または　Ｖ溝角深さ　のどちらかを入力して下さい。"),
                     ({F.txtAng, F.txtHaba}, "", "Ｖ溝の角度　または　Ｖ溝の幅　のどちらかを入力して下さい。"),
                     ({F.txtDia}, "0", "工具径が入っていないか、マイナスの値が入っています。"),
                     ({F.txtNokosi}, "-1", "残し量に、マイナスの値が入っています。"),
                     ({F.txtRad}, "2", "円の半径が工具径と等しいか、または小さいです。"),
                     ({F.txtZrapid}, "0", "早送り高さ＞０ で入力してください。"),
                     ({F.txtFeedD}, "0", "送り速度、または回転数が、０かマイナスです。"),
                     ({F.txtZkirikomi}, "0", "表面ピッチが入っていないか、マイナスの値が入っています。"),
                     ({F.txtMiniHaba}, "3.2", "０＜標準切削幅＜最大切削幅　で入力してください。")}
        For Each c In cases
            ' Saved so that each case is undone before the next, leaving one rule broken at a
            ' time.
            Dim keep = c.Item1.Select(Function(t) t.Text).ToArray()
            For Each t In c.Item1
                t.Text = c.Item2
            Next
            ' A single message and no completion notice show that START stopped at that rule.
            Assert.Equal({c.Item3}, Start())
            For i = 0 To keep.Length - 1
                c.Item1(i).Text = keep(i)
            Next
        Next
        ' No case left any file in the folder.
        Assert.Empty(Directory.GetFiles(Dir))
    End Sub

    <Fact>
    Public Sub TheMissingDepthAndAngleOrWidthAreFilledIn()
        ' Centre depth and angle win when all four are filled.
        F.txtVmizoZ.Text = "99" : F.txtHaba.Text = "99"
        Start()
        ' From centre 10 and angle 90 as in the constructor comment, the 99s are replaced by apex
        ' depth 17.07107 and width 34.14214, each with five decimals.
        Assert.Equal({"17.07107", "34.14214"}, {F.txtVmizoZ.Text, F.txtHaba.Text})
        F.txtCenZ.Text = "" : F.txtAng.Text = ""
        ' With only apex depth and width left, centre depth 10 and angle 90 are worked back.
        Start()
        Assert.Equal(10, CDbl(F.txtCenZ.Text), 4)
        Assert.Equal(90, CDbl(F.txtAng.Text), 4)
        F.txtVmizoZ.Text = "" : F.txtAng.Text = ""
        ' Centre depth and width give the apex depth and the angle.
        Start()
        Assert.Equal("17.07107", F.txtVmizoZ.Text)
        Assert.Equal(90, CDbl(F.txtAng.Text), 4)
        ' R8, apex depth 20, angle 90: the centre is 20 − 8/sin 45° = 20 − 11.3137 = 8.6863 deep,
        ' and the width is 2 × 20 × tan 45° = 40.
        F.txtRad.Text = "8" : F.txtCenZ.Text = "" : F.txtHaba.Text = "" : F.txtVmizoZ.Text = "20" : F.txtAng.Text = "90"
        Start()
        Assert.Equal(8.6863, CDbl(F.txtCenZ.Text), 4)
        Assert.Equal("40.00000", F.txtHaba.Text)
    End Sub

    <Fact>
    Public Sub MissingFilesAreReportedByTheDisplayAndTimeButtons()
        ' Run before any START, so neither a.nc nor c.nc exists in the temp folder.
        Assert.Equal({"ＮＣファイル名が存在しません。"}, Dialogs.Run(Sub() F.BtnDisp.PerformClick()).Messages)
        Assert.Equal({"チェックＮＣファイル名が存在しません。"}, Dialogs.Run(Sub() F.BtnDispCheck.PerformClick()).Messages)
        Assert.Equal({"ＮＣファイル名が存在しません。"}, Dialogs.Run(Sub() F.BtnTimeA.PerformClick()).Messages)
    End Sub

    <Fact>
    Public Sub ValuesAreSavedOnCloseAndReadBackOnOpen()
        ' Closing the form writes VslotR.ini in the program folder, so Keeping restores that file
        ' afterwards.
        Keeping(Sub()
            F.txtVmizoZ.Text = "17.5"
            F.rdbOutside.Checked = True
            F.RdoBtnNo.Checked = True
            ' Captured before Close; the new form must load the same texts in the same box order.
            Dim saved = Boxes.Select(Function(t) t.Text).ToArray()
            F.Close()
            ' A second instance reads the saved file when shown.
            Using g As New FormVslotR
                g.Show()
                Assert.Equal(saved, {g.txtDia, g.txtFeed, g.txtSpeed, g.txtZkirikomi, g.txtNokosi, g.txtMiniHaba, g.txtMaxHaba, g.txtFeedD, g.txtZrapid,
                                     g.txtCenZ, g.txtVmizoZ, g.txtRad, g.txtAng, g.txtHaba, g.txtYstart, g.txtYend, g.txtDir, g.txtFile, g.txtFile2}.Select(Function(t) t.Text))
                Assert.True(g.rdbOutside.Checked)
                Assert.True(g.RdoBtnNo.Checked)
            End Using
        End Sub, "VslotR.ini")
    End Sub
End Class
