Public Class FormDInsideTests
    Implements IDisposable

    Private ReadOnly Lang As New Language(False)
    Private ReadOnly Dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    ' Rapid Z, depth, upper and lower width, angle, inside radius, Y start and end, diameter,
    ' corner R, feed, speed, standard and limit width, Z down, remainder.
    Private ReadOnly Valid As String() = {"5", "10", "20", "10", "45", "5", "0", "50", "10", "1", "400", "2000", "3", "3.2", "1", "0.2"}

    Private Function Open(v As String()) As FormDInside
        Directory.CreateDirectory(Dir)
        Dim f As New FormDInside
        f.Show()
        For i = 0 To v.Length - 1 : Boxes(f)(i).Text = v(i) : Next
        f.txtDir.Text = Dir : f.txtFile.Text = "rough.nc" : f.txtFile2.Text = "check.nc" : f.txtFile3.Text = "floor.nc"
        Return f
    End Function

    Private Function Boxes(f As FormDInside) As TextBox()
        Return {f.txtZrapid, f.txtDepth, f.txtHaba1, f.txtHaba2, f.txtAng, f.txtRad, f.txtYstart, f.txtYend, f.txtDia, f.txtCornerR,
                f.txtFeed, f.txtSpeed, f.txtMiniHaba, f.txtMaxHaba, f.txtZkirikomi, f.txtNokosi, f.txtDir, f.txtFile, f.txtFile2, f.txtFile3}
    End Function

    Private Function Nc(name As String) As String()
        Return File.ReadAllLines(Path.Combine(Dir, name))
    End Function

    <Fact>
    Public Sub StartWritesRoughCheckAndFloorPrograms()
        ' Stock-grown tool: flank 5.2, corner t 1.2, axis offset 5 - 1 = 4. Passes start from
        ' o = 5.2 - (1.2 - sqrt(1.2^2 - 0.2^2)) = 5.183. At the top the tool touches the wall at
        ' axis -20 + 5.2 - t(1 + 1/tan45 - 1/sin45) = -15.503, and each 1 mm down moves it 1 mm.
        ' Level -0.8: span 5.183 + 14.503 = 19.686, 6 passes of 3.281 exceed the limit 3.2, so 7 of
        ' 2.812. The arc (radius 5, centre -7.929, -5) meets the wall at -11.464, -8.536, where the
        ' tool tip is at -8.536 + 1.2 cos45 - 1 = -8.687, axis -11.464 + 1.2 sin45 + 4 = -6.616.
        ' Corner path radius 5 - 1.2 = 3.8: one arc level at depth 2.687 + 1 below the centre,
        ' X -7.929 - sqrt(3.8^2 - 3.687^2) + 4 = -4.849, Z -5 - 3.687 - 1 = -9.687; floor -9.8 at
        ' -3.929. Floor finish at -10, 3 passes of 3.037.
        Dim f = Open(Valid)
        f.RdoBtn2way.Checked = True : f.RdoBtnNo.Checked = True
        Assert.Equal({"完了！"}, Dialogs.Run(Sub() f.btnExe.PerformClick()).Messages)
        Dim rough = String.Join("|", Nc("rough.nc"))
        Assert.Contains("G90G00Z5.000|G00X0Y0|S2000|F400|M03|( ----------------- DIAGONAL CUT ------------------ )|" &
                        "G00X2.371Y0.000|G00Z9.200|G01Z-0.800|G01Y50.000|G01X-0.441|G01Y0.000|G01X-3.254|", rough)
        Assert.Contains("G01X-14.503|G01Y50.000|G00Z5.000|G00X2.069Y0.000|G00Z8.200|G01Z-1.800|", rough)
        Assert.Contains("G01Z-7.800|G01Y50.000|G01X-1.160|G01Y0.000|G01X-4.331|G01Y50.000|G01X-7.503|G01Y0.000|G00Z5.000|" &
                        "G00X2.233Y0.000|G00Z1.313|G01Z-8.687|", rough)
        Assert.Contains("G01X-6.616|G01Y0.000|G00Z5.000|( ----------------- R CUT ------------------ )|G00X2.675Y0.000|G00Z0.313|G01Z-9.687|", rough)
        Assert.Contains("G01X-4.849|G01Y0.000|G00Z5.000|G00X2.146Y0.000|G00Z0.200|G01Z-9.800|", rough)
        Assert.Contains("( ----------------- R REVISION ----------------- )|G00X-4.795Y0.000|G00Z0.300|G01Z-9.700|G01Y50.000|", rough)
        ' Passes per level 7, 6, 6, 6, 5, 5, 5, 4, 4 (wall), 4 (arc), 3 (floor), then 6 revisions.
        Assert.Equal(55 + 6, Nc("rough.nc").Count(Function(l) l.StartsWith("G01Y")))
        Assert.Contains("G00X-15.503Y0.000|G00Z10.200|G01Z0.200|G01X-14.503Z-0.800|G01X-13.503Z-1.800|", String.Join("|", Nc("check.nc")))
        Assert.Contains("G01X-7.503Z-7.800|G01X-6.616Z-8.687|( ----------------- R CUT ------------------ )|G01X-4.849Z-9.687|G01X-3.929Z-9.800|M01|",
                        String.Join("|", Nc("check.nc")))
        Assert.Contains("M03|G00X2.146Y0.000|G00Z0.000|G01Z-10.000|G01Y50.000|G01X-0.892|G01Y0.000|G01X-3.929|G01Y50.000|G00Z5.000|G00X0Y0|",
                        String.Join("|", Nc("floor.nc")))

        ' All three files exist now: Cancel keeps them, OK overwrites them.
        f.txtFeed.Text = "300"
        Assert.Equal({"ファイル名が既に存在します。上書きしますか？"}, Dialogs.Run(Sub() f.btnExe.PerformClick(), DialogResult.Cancel).Messages)
        Assert.Equal(rough, String.Join("|", Nc("rough.nc")))
        Dialogs.Run(Sub() f.btnExe.PerformClick())
        Assert.All({"rough.nc", "check.nc", "floor.nc"}, Sub(n) Assert.Contains("F300", Nc(n)))
        f.Dispose()
    End Sub

    <Fact>
    Public Sub DisplayTimeAndEditButtonsUseTheFilesStartWrote()
        Dim f = Open(Valid)
        f.RdoBtn2way.Checked = True : f.RdoBtnNo.Checked = True
        Dialogs.Run(Sub() f.btnExe.PerformClick())
        CheckViewers(GetType(FormGraphMenInside), (f.BtnDisp, "|1011|2.371 0.000 -0.800 2.371 50.000 -0.800|"),
                     (f.BtnDispCheck, "|1011|-15.503 0.000 0.200 -14.503 0.000 -0.800|"),
                     (f.BtnDispSiage, "|1011|2.146 0.000 -10.000 2.146 50.000 -10.000|"))
        CheckTimes((f.BtnTimeA, "rough.nc"), (f.BtnTimeS, "floor.nc"))
        CheckEdits(Dir, (f.btnEdit, "rough.nc"), (f.btnEditC, "check.nc"), (f.btnEditS, "floor.nc"))
        f.Dispose()
    End Sub

    <Fact>
    Public Sub OneWayWithG92AndNoArc()
        ' Inside radius 0 is below the corner 0.5, so no arc section. o = 3 - (0.5 - sqrt(0.25 -
        ' 0.09)) = 2.9; wall axis at the top -12 + 3 - 0.5(1 + 1/tan60 - 1/sin60) = -9.211,
        ' moving 0.8 / tan60 = 0.462 per level. Level -0.8: span 11.649, 5 passes of 2.330. The
        ' last level snaps from -5.6 onto the floor -6 at axis -5.747: 4 passes of 2.162.
        Dim f = Open({"5", "6", "12", "8.53590", "60", "0", "0", "50", "6", "0.5", "400", "2000", "2", "2.5", "0.8", "0"})
        f.RdoBtn1way.Checked = True : f.RdoBtnYes.Checked = True
        Dialogs.Run(Sub() f.btnExe.PerformClick())
        Dim rough = String.Join("|", Nc("rough.nc"))
        Assert.Contains("G90G92X0Y0Z5.000|S2000|F400|M03|( ----------------- DIAGONAL CUT ------------------ )|G00X0.570Y0.000|G00Z9.200|" &
                        "G01Z-0.800|G01Y50.000|G00Z5.000|G00X-1.760Y0.000|G00Z9.200|G01Z-0.800|G01Y50.000|G00Z5.000|", rough)
        Assert.Contains("G00X-5.978Y0.000|G00Z4.400|G01Z-5.600|G01Y50.000|G00Z5.000|G00X0.738Y0.000|G00Z4.000|G01Z-6.000|", rough)
        Assert.EndsWith("G00X-5.747Y0.000|G00Z4.000|G01Z-6.000|G01Y50.000|G00Z5.000|G00X0Y0|M05|M02|%", rough)
        Assert.DoesNotContain("R CUT", rough)
        Assert.Equal(5 + 5 + 5 + 5 + 4 + 4 + 4 + 4, Nc("rough.nc").Count(Function(l) l.StartsWith("G01Y")))
        Assert.Contains("G01X-5.978Z-5.600|G01X-5.747Z-6.000|M01|", String.Join("|", Nc("check.nc")))
        Assert.Equal(4, Nc("floor.nc").Count(Function(l) l = "G01Z-6.000"))
        f.Dispose()
    End Sub

    <Fact>
    Public Sub AFloorNarrowerThanTheToolGetsOnePassAtTheFloor()
        ' Lower width 1 with an R5 corner under a tool of 10 with corner 1 and a 1 mm step: the
        ' corner centre reaches the floor at axis -1 + 5(sin45 + cos45 - 1) + 4 = 5.071, past the
        ' row start o = 5, so the floor level of roughing and the floor finish are one pass each.
        Dim f = Open({"5", "10", "11", "1", "45", "5", "0", "50", "10", "1", "400", "2000", "3", "3.2", "1", "0"})
        f.RdoBtn1way.Checked = True : f.RdoBtnNo.Checked = True
        Assert.Equal({"完了！"}, Dialogs.Run(Sub() f.btnExe.PerformClick()).Messages)
        Assert.Contains("G01Y50.000|G00Z5.000|G00X5.071Y0.000|G00Z0.000|G01Z-10.000|G01Y50.000|G00Z5.000|( ----------------- R REVISION",
                        String.Join("|", Nc("rough.nc")))
        Assert.Contains("M03|G00X5.071Y0.000|G00Z0.000|G01Z-10.000|G01Y50.000|G00Z5.000|G00X0Y0|", String.Join("|", Nc("floor.nc")))
        f.Dispose()
    End Sub

    <Fact>
    Public Sub EachInputRuleGivesItsMessage()
        Dim cases = {(8, "", "空白の項目があります。空白を埋めてください。"),
                     (8, "0", "工具径が入っていないか、マイナスの値が入っています。"),
                     (9, "0", "コーナーＲが入っていないか、マイナスの値が入っています。"),
                     (11, "0", "送り速度、または回転数が、０かマイナスです。"),
                     (14, "0", "Ｚ切り込み量が、０かマイナスです。"),
                     (12, "3.2", "０＜標準切削幅＜最大切削幅　で入力してください。"),
                     (15, "-0.1", "残し量に、マイナスの値が入っています。"),
                     (0, "0", "早送り高さ＞０ で入力してください。"),
                     (1, "-1", "切削深さが入っていないか、マイナス値が入っています。"),
                     (2, "0", "上の幅の長さが入っていないか、マイナスの値が入っています。"),
                     (3, "0", "下の幅の長さが入っていないか、マイナスの値が入っています。"),
                     (4, "90", "角度は　0 < 角度 < 90 の範囲で入れて下さい。"),
                     (5, "-1", "コーナー半径にマイナスの値が入っています。"),
                     (4, "44", "Ｊ、Ｋ、Ｌの関係が壊れています。"),
                     (5, "40", "コーナー半径が大き過ぎます。")}
        Dim f = Open(Valid)
        For Each c In cases
            Boxes(f)(c.Item1).Text = c.Item2
            Assert.Equal({c.Item3}, Dialogs.Run(Sub() f.btnExe.PerformClick()).Messages)
            Boxes(f)(c.Item1).Text = Valid(c.Item1)
        Next
        Assert.Empty(Directory.GetFiles(Dir))
        ' With no files yet, the display and time buttons stop at the missing file.
        Assert.Equal({"ＮＣファイル名が存在しません。", "チェックＮＣファイル名が存在しません。", "底面仕上げＮＣファイル名が存在しません。",
                      "ＮＣファイル名が存在しません。", "底面仕上げＮＣファイル名が存在しません。"},
                     Dialogs.Run(Sub()
                                     f.BtnDisp.PerformClick() : f.BtnDispCheck.PerformClick() : f.BtnDispSiage.PerformClick()
                                     f.BtnTimeA.PerformClick() : f.BtnTimeS.PerformClick()
                                 End Sub).Messages)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub LeavingAWidthOrTheAngleFillsTheThird()
        ' Depth 6 at 60 degrees moves the wall 6 / tan60 = 3.46410 between upper and lower width.
        Dim f = Open(Valid)
        Dim leave = Sub(b As TextBox)
                        b.Focus() : Application.DoEvents()
                        f.txtRad.Focus() : Application.DoEvents()
                    End Sub
        f.txtDepth.Text = "6" : f.txtHaba1.Text = "12" : f.txtHaba2.Text = "" : f.txtAng.Text = "60"
        leave(f.txtAng)
        Assert.Equal("8.53590", f.txtHaba2.Text)
        f.txtAng.Text = ""
        leave(f.txtHaba2)
        Assert.Equal("60.00001", f.txtAng.Text)
        f.txtHaba1.Text = ""
        leave(f.txtAng)
        Assert.Equal("12.00000", f.txtHaba1.Text)
        f.txtDepth.Text = ""
        Assert.Equal({"先に深さを入れて下さい。"}, Dialogs.Run(Sub() leave(f.txtHaba1)).Messages)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub ValuesAreSavedOnCloseAndReadOnOpen()
        Keeping(Sub()
            Dim f = Open({"6", "7", "15", "8", "45", "2", "-1", "40", "8", "0.5", "350", "2500", "2", "2.5", "0.5", "0.1"})
            f.RdoBtn1way.Checked = True : f.RdoBtnYes.Checked = True
            Dim saved = Boxes(f).Select(Function(b) b.Text).ToArray()
            f.Close()
            Dim g As New FormDInside
            g.Show()
            Assert.Equal(saved, Boxes(g).Select(Function(b) b.Text))
            Assert.True(g.RdoBtn1way.Checked And g.RdoBtnYes.Checked)
            g.RdoBtn2way.Checked = True : g.RdoBtnNo.Checked = True
            g.Close()
            Dim h As New FormDInside
            h.Show()
            Assert.True(h.RdoBtn2way.Checked And h.RdoBtnNo.Checked)
            h.Close()
        End Sub, "DRInside.ini")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Directory.Exists(Dir) Then Directory.Delete(Dir, True)
        Lang.Dispose()
    End Sub
End Class
