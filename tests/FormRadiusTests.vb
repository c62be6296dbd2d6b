''' <summary>
''' Drives FormRadius through its buttons to check the cut and check programs it writes for a
''' chamfer between two heights, its input checks and its saved settings. Open makes the temporary
''' directory, shows a new form and fills the boxes from a value array in the order Boxes lists
''' them, then names the directory and the two files. Nc joins a file's lines with |, so one
''' Contains can match a run of consecutive lines. Dispose removes the directory if a test made it.
''' </summary>
Public Class FormRadiusTests
    Implements IDisposable

    Private ReadOnly Lang As New Language(False)
    Private ReadOnly Dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    ' Rapid Z, angle, start and end height, Y start and end, diameter, corner R, feed, speed,
    ' Z down, standard and limit width, remainder, X distance.
    Private ReadOnly Valid As String() = {"5", "45", "0", "-1.2", "-5", "55", "10", "1", "500", "3000", "0.5", "0.5", "0.6", "0", "2"}

    Private Function Open(v As String()) As FormRadius
        Directory.CreateDirectory(Dir)
        Dim f As New FormRadius
        f.Show()
        ' The value arrays stop before the directory and file boxes, which the next line sets.
        For i = 0 To v.Length - 1 : Boxes(f)(i).Text = v(i) : Next
        f.txtDir.Text = Dir : f.txtFile.Text = "cut.nc" : f.txtFile2.Text = "check.nc"
        Return f
    End Function

    Private Function Boxes(f As FormRadius) As TextBox()
        Return {f.txtZrapid, f.txtAngD, f.txtCLenS, f.txtCLenE, f.txtYstart, f.txtYend, f.txtDia, f.txtCornerR, f.txtFeed,
                f.txtSpeed, f.txtZkirikomi, f.txtMiniHaba, f.txtMaxHaba, f.txtNokosi, f.txtXNige, f.txtDir, f.txtFile, f.txtFile2}
    End Function

    Private Function Nc(name As String) As String
        Return String.Join("|", File.ReadAllLines(Path.Combine(Dir, name)))
    End Function

    <Fact>
    Public Sub StartWritesCutAndCheckPrograms()
        ' 45 degrees, corner 1, no remainder: XZdist = tan 22.5 = 0.4142, X offset 10/2 - 1 = 4.
        ' Level -0.5 spans 2 * 0.9142 = 1.8284: 3 passes of 0.6095 exceed the limit 0.6, so 4 of
        ' 0.4571 from X 4.9142; approach X 0.9142 + 4 + 2 = 6.914. Level -1.0 spans 2.8284: 5 of
        ' 0.5657. 0.2 is left, so the last level snaps to -1.2: 3.2284, 6 of 0.5381.
        Dim f = Open(Valid)
        f.RdoBtn2way.Checked = True : f.RdoBtnNo.Checked = True
        Assert.Equal({"完了！"}, Dialogs.Run(Sub() f.btnExe.PerformClick()).Messages)
        Dim cut = Nc("cut.nc")
        ' In two-way mode each level is approached at X 6.914, Z 10 above the level, then steps
        ' 0.4571 in X between Y runs: 4.914 - 0.457 = 4.457, down to 3.086. The next level starts
        ' 0.5 further out, at 7.414.
        Assert.Contains("G90G00Z5.000|G00X0Y0|S3000|F500|M03|G00X6.914Y-5.000|G00Z9.500|G01Z-0.500|G01X4.457|Y55.000|" &
                        "G01X4.000|Y-5.000|G01X3.543|Y55.000|G01X3.086|Y-5.000|G00Z5.000|G00X7.414Y-5.000|G00Z9.000|G01Z-1.000|G01X4.849|", cut)
        ' The snapped level -1.2 starts at 7.614 and steps 0.5381: 7.614 - 2 - 0.538 = 5.076.
        Assert.Contains("G00X7.614Y-5.000|G00Z8.800|G01Z-1.200|G01X5.076|Y55.000|G01X4.538|", cut)
        Assert.EndsWith("G01X2.386|Y-5.000|G00Z5.000|G00X0Y0|M05|M02|%", cut)
        ' There is one G01X per pass: 4 + 5 + 6.
        Assert.Equal(4 + 5 + 6, File.ReadAllLines(Path.Combine(Dir, "cut.nc")).Count(Function(l) l.StartsWith("G01X")))
        ' The check file records each level's approach point as one G01 path down to Z -1.2.
        Assert.Contains("G01Z-0.500|G01Y55.000|G00Z5.000|G00X6.914Y-5.000|G00Z9.500|G01Z-0.500|G01X7.414Z-1.000|G01X7.614Z-1.200|M01|", Nc("check.nc"))

        ' Both files exist now: Cancel keeps them, OK overwrites them.
        f.txtFeed.Text = "400"
        ' Cancel leaves the cut file unchanged with no completion message; OK then rewrites both
        ' files with the new feed.
        Assert.Equal({"ファイル名が既に存在します。上書きしますか？"}, Dialogs.Run(Sub() f.btnExe.PerformClick(), DialogResult.Cancel).Messages)
        Assert.Equal(cut, Nc("cut.nc"))
        Dialogs.Run(Sub() f.btnExe.PerformClick())
        Assert.Contains("|F400|", Nc("cut.nc"))
        Assert.Contains("|F400|", Nc("check.nc"))
        f.Dispose()
    End Sub

    <Fact>
    Public Sub DisplayTimeAndEditButtonsUseTheFilesStartWrote()
        Dim f = Open(Valid)
        f.RdoBtn2way.Checked = True : f.RdoBtnNo.Checked = True
        Dialogs.Run(Sub() f.btnExe.PerformClick())
        ' Each viewer expectation is the first move of its file. For the check file, that is the
        ' step between the first two levels.
        CheckViewers(GetType(FormGraphMentori), (f.BtnDisp, "|1011|6.914 -5.000 -0.500 4.457 -5.000 -0.500|"),
                     (f.BtnDispCheck, "|1011|6.914 -5.000 -0.500 7.414 -5.000 -1.000|"))
        CheckTimes((f.BtnTimeS, "cut.nc"))
        CheckEdits(Dir, (f.btnEditR, "cut.nc"), (f.btnEditC, "check.nc"))
        f.Dispose()
    End Sub

    <Fact>
    Public Sub OneWayWithG92AndRemainder()
        ' 30 degrees, diameter 8, corner 0.5, remainder 0.1: ZkakeR 0.6, XZdist 0.6 tan 15 = 0.1608,
        ' XZdist2 0.6 tan 30 = 0.3464, X offset 3.5. Level -0.7 (written at Z -0.6): X ends
        ' 0.7 * 1.7321 + 0.1608 = 1.3732 and -0.7 * 0.5774 - 0.3464 = -0.7506, span 2.1238, 2
        ' passes of 1.0619. Levels -1.1, -1.5, -1.9 give 3, 4, 5 passes; -2 is snapped, 5 passes.
        Dim f = Open({"5", "30", "-0.3", "-2", "-5", "55", "8", "0.5", "500", "3000", "0.4", "1", "1.2", "0.1", "1"})
        f.RdoBtn1way.Checked = True : f.RdoBtnYes.Checked = True
        Dialogs.Run(Sub() f.btnExe.PerformClick())
        Dim cut = Nc("cut.nc")
        ' One-way passes retract to Z 5, return to Y -5 and plunge again before moving to the new
        ' X. The G92 header replaces the G00X0Y0 move, as the next assert checks.
        Assert.Contains("G90G92X0Y0Z5.000|S3000|F500|M03|G00X5.873Y-5.000|G00Z9.400|G01Z-0.600|G01X3.811|G01Y55.000|G00Z5.000|" &
                        "G00Y-5.000|G00Z9.400|G01Z-0.600|G01X2.749|G01Y55.000|G00Z5.000|G00X6.566Y-5.000|", cut)
        Assert.DoesNotContain("G00X0Y0|S", cut)
        ' The pass counts for the worked levels, counted by the forward Y moves.
        Assert.Equal(2 + 3 + 4 + 5 + 5, File.ReadAllLines(Path.Combine(Dir, "cut.nc")).Count(Function(l) l.StartsWith("G01Y55")))
        Assert.EndsWith("G01X1.999|G01Y55.000|G00Z5.000|G00X0Y0|M05|M02|%", cut)
        Assert.Contains("G01X7.952Z-1.800|G01X8.125Z-1.900|M01|", Nc("check.nc"))
        f.Dispose()
    End Sub

    <Fact>
    Public Sub EachInputRuleGivesItsMessage()
        ' Each case sets one box, by its index in Boxes, to a bad value and expects only its own
        ' message.
        Dim cases = {(6, "", "空白の項目があります。空白を埋めてください。"),
                     (1, "90", "角度はプラスで ０°＜角度＜９０°の範囲で入力して下さい。"),
                     (2, "0.5", "早送り高さ＞ ０ ＞＝角面高さ：始め＞角面高さ：終り　で入力してください。"),
                     (6, "0", "工具径が入っていないか、マイナスの値が入っています。"),
                     (7, "0", "コーナーＲが入っていないか、マイナスの値が入っています。"),
                     (8, "0", "送り速度、または回転数が、０かマイナスです。"),
                     (10, "0", "Ｚ切り込み量が、０かマイナスです。"),
                     (11, "0.6", "０＜標準切削幅＜最大切削幅　で入力してください。"),
                     (13, "-0.1", "残し量に、マイナスの値が入っています。"),
                     (14, "-1", "Ｘ軸逃がし量が入っていないか、マイナス値が入っています。")}
        Dim f = Open(Valid)
        For Each c In cases
            Boxes(f)(c.Item1).Text = c.Item2
            Assert.Equal({c.Item3}, Dialogs.Run(Sub() f.btnExe.PerformClick()).Messages)
            Boxes(f)(c.Item1).Text = Valid(c.Item1)
        Next
        ' None of the failures writes a file.
        Assert.Empty(Directory.GetFiles(Dir))
        ' With no files yet, the display and time buttons stop at the missing file.
        Assert.Equal({"ＮＣファイル名が存在しません。", "チェックＮＣファイル名が存在しません。", "ＮＣファイル名が存在しません。"},
                     Dialogs.Run(Sub()
                                     ' With both files absent, each of the three buttons gives one
                                     ' missing-file message.
                                     f.BtnDisp.PerformClick() : f.BtnDispCheck.PerformClick() : f.BtnTimeS.PerformClick()
                                 End Sub).Messages)
        ' Text that is not a number is reported by every button that reads the boxes.
        f.txtAngD.Text = "4S"
        Dim said = Dialogs.Run(Sub()
                                   f.BtnDisp.PerformClick() : f.BtnDispCheck.PerformClick() : f.BtnTimeS.PerformClick() : f.btnExe.PerformClick()
                               End Sub).Messages
        ' One message per button, four in all, and each quotes the unreadable angle.
        Assert.Equal(4, said.Count)
        Assert.All(said, Sub(m) Assert.Contains("4S", m))
        f.Dispose()
    End Sub

    <Fact>
    Public Sub ValuesAreSavedOnCloseAndReadOnOpen()
        Keeping(Sub()
            ' These values differ from Valid, so reading them back proves they came from the saved
            ' file.
            Dim f = Open({"6", "30", "-0.3", "-2", "-4", "44", "8", "0.5", "450", "2500", "0.4", "1", "1.2", "0.1", "1.5"})
            f.RdoBtn1way.Checked = True : f.RdoBtnYes.Checked = True
            Dim saved = Boxes(f).Select(Function(b) b.Text).ToArray()
            f.Close()
            Dim g As New FormRadius
            g.Show()
            Assert.Equal(saved, Boxes(g).Select(Function(b) b.Text))
            Assert.True(g.RdoBtn1way.Checked And g.RdoBtnYes.Checked)
            ' Changing the radio choices and closing again shows that the other choices are saved
            ' too.
            g.RdoBtn2way.Checked = True : g.RdoBtnNo.Checked = True
            g.Close()
            Dim h As New FormRadius
            h.Show()
            Assert.True(h.RdoBtn2way.Checked And h.RdoBtnNo.Checked)
            h.Close()
        End Sub, "KadoMentori.ini")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Directory.Exists(Dir) Then Directory.Delete(Dir, True)
        Lang.Dispose()
    End Sub
End Class
