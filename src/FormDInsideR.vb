' Generates two G-code programs for a ball end mill that cuts a sloped inside wall ending in a
' corner arc at the floor. The first program cuts the wall with passes along Y. The second, a
' check file, traces the same profile as one continuous X/Z contour. The start, display and time
' buttons each call analysis first, which validates the fields and fills shared CommonModule
' values and this form's trigonometry fields. btnExe writes the NC file and then the check file,
' and the check file's arc section reuses the step count, radius and rotation set while writing
' the NC file. Field values are saved to DRInsideR.ini on closing and restored on load.
Imports System.IO
Imports KadoMentori.CommonModule
''' <summary>
''' Most working values live in CommonModule, so analysis, btnExe and CheckData all read and
''' overwrite the same shared variables rather than passing arguments.
''' </summary>
Public Class FormDInsideR
    ''' <summary>
    ''' Full paths of the NC file and the check file, joined as folder + "\" + name by analysis and
    ''' again by the two edit buttons.
    ''' </summary>
    Dim FilePath, FilePath2 As String
    ''' <summary>
    ''' Sine, cosine, tangent and radians of the wall angle, set by analysis and read by btnExe in
    ''' the same click, so btnExe must not run its geometry before analysis succeeds.
    ''' </summary>
    Dim sinP, cosP, tanP, AngP As Double

    ''' <summary>
    ''' Checks every field and fills the shared values that the writers and viewers read. It returns
    ''' False after showing a message, also when CDbl or CInt throws on non-numeric text.
    ''' </summary>
    Private Function analysis()
        'データの定義域チェック

        If txtZrapid.Text = "" Or txtDepth.Text = "" Or txtHaba1.Text = "" Or txtHaba2.Text = "" Or txtAng.Text = "" _
         Or txtRad.Text = "" Or txtYstart.Text = "" Or txtYend.Text = "" Or txtDia.Text = "" Or txtFeed.Text = "" _
         Or txtSpeed.Text = "" Or txtZkirikomi.Text = "" Or txtNokosi.Text = "" Or txtDir.Text = "" Or txtFile.Text = "" _
         Or txtFile2.Text = "" Then
            ' Only the first blank field matters here: any one empty box stops the check before
            ' any conversion runs.
            If English Then
                MsgBox("Fill out the Blank.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("空白の項目があります。空白を埋めてください。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Return False
        End If

        ' Every CDbl or CInt below can throw on text that is not a number, and the Catch turns
        ' that into a message and a False result.
        Try
        CutterD = CDbl(txtDia.Text)
        If CutterD <= 0 Then
            If English Then
                MsgBox("Cutter Diameter is 0 or Minus Value.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("工具径が入っていないか、マイナスの値が入っています。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Return False
        End If
        ' Ball radius; for a 6.0 diameter this is 3.0, and it is later subtracted from tool-centre
        ' heights to give the tip Z written to the file.
        CutR2 = CutterD / 2

        ' CInt rounds rather than truncates, and halves go to the even neighbour, so a feed of
        ' 12.5 becomes 12 and 13.5 becomes 14.
        Feed = CInt(txtFeed.Text)
        Speed = CInt(txtSpeed.Text)
        If Feed <= 0 Or Speed <= 0 Then
            If English Then
                MsgBox("Feed Rate or Spindle Speed is Zero, or Minus Value.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("送り速度、または回転数が、０かマイナスです。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Return False
        End If

        ' Zkirikomi is the spacing between passes measured along the slope and along the arc, not
        ' a vertical step.
        Zkirikomi = CDbl(txtZkirikomi.Text)
        If Zkirikomi <= 0 Then
            If English Then
                MsgBox("Z Down Value is 0 or Minus Value.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("Ｚ切り込み量が、０かマイナスです。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Return False
        End If
        NokosiRyo = CDbl(txtNokosi.Text)
        If NokosiRyo < 0 Then
            If English Then
                MsgBox("Remainder is Minus Value. Input Plus Value.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("残し量に、マイナスの値が入っています。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Return False
        End If

        RapidZ = CDbl(txtZrapid.Text)
        If RapidZ <= 0 Then
            If English Then
                MsgBox("Rapid Move Z Height is 0 or Minus Value.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("早送り高さ＞０ で入力してください。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Return False
        End If
        ' Zero passes this test, but a zero depth still fails the J/K/L check below, because
        ' Atan(0) is 0 degrees and the angle must be above 0.
        Depth = CDbl(txtDepth.Text)
        If Depth < 0 Then
            If English Then
                MsgBox("Cutting Depth of Material is 0 or Minus Value.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("切削深さが入っていないか、マイナス値が入っています。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Return False
        End If
        LengX = CDbl(txtHaba1.Text)
        If LengX <= 0 Then
            If English Then
                MsgBox("Upper Width Length is 0 or Minus Value.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("上の幅の長さが入っていないか、マイナスの値が入っています。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Return False
        End If
        LengX2 = CDbl(txtHaba2.Text)
        If LengX2 <= 0 Then
            If English Then
                MsgBox("Lower Width Length is 0 or Minus Value.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("下の幅の長さが入っていないか、マイナスの値が入っています。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Return False
        End If

        ' The angle must lie strictly inside 0..90 because the code divides by its tangent and the
        ' slope would otherwise not rise into the material.
        AngD = CDbl(txtAng.Text)
        If AngD <= 0 Or AngD >= 90 Then
            If English Then
                MsgBox("Input  0 < Angle < 90.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("角度は　0 < 角度 < 90 の範囲で入れて下さい。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Return False
        End If

        CornerRad = CDbl(txtRad.Text)
        If CornerRad < 0 Then
            If English Then
                MsgBox("Corner Radius is Minus Value.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("コーナー半径にマイナスの値が入っています。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Return False
        End If
        ' The three slope fields must agree: depth 10 with widths 30 and 20 gives Atan(10/10) = 45
        ' degrees, so the angle field must be within 0.01 of 45. Equal widths divide by zero to
        ' Infinity, Atan gives 90, and the check fails rather than throwing.
        If Math.Abs(Math.Atan(Depth / (LengX - LengX2)) * 180 / pai - AngD) > 0.01 Then
            If English Then
                MsgBox("J.K.L Data is broken.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("Ｊ、Ｋ、Ｌの関係が壊れています。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Return False
        End If
        StartY = CDbl(txtYstart.Text)
        EndY = CDbl(txtYend.Text)
        ' way 1 cuts every pass in the same Y direction with a retract; way 2 zigzags between
        ' StartY and EndY without retracting.
        If RdoBtn1way.Checked = True Then
            way = 1
        Else
            way = 2
        End If
        If RdoBtnYes.Checked = True Then
            G92 = 1
        Else
            G92 = 0
        End If

        'パラメータ計算
        If CornerRad > CutR2 + NokosiRyo Then
            ' The arc actually machined is the larger of the requested radius and the ball radius
            ' plus remainder. For example, ball 6.0 with remainder 0.2 gives 3.2, so a requested
            ' 2.0 becomes 3.2 while 5.0 stays 5.0.
            Acorner = CornerRad
        Else
            Acorner = CutR2 + NokosiRyo
        End If
        ' AngR holds the wall angle in radians only for the size test on the next line; it is
        ' reused as the arc step just after.
        AngR = AngD * pai / 180
        ' Rejects an arc whose rise, Acorner*(1-cos angle), exceeds the depth; radius 5 at 45
        ' degrees rises 5*(1-0.7071) = 1.46, which fits a depth of 10.
        If Acorner - Acorner * Math.Cos(AngR) > Depth Then
            If English Then
                MsgBox("Corner Radius is too big.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("コーナー半径が大き過ぎます。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Return False
        End If
        ' Arc step in radians, chosen so the arc length between passes equals the pass spacing:
        ' spacing 0.5 on radius 5 gives 0.1 rad. btnExe later rounds this to a whole number of
        ' steps.
        AngR = Zkirikomi / Acorner
        SinG = Math.Sin(AngR)
        CosG = Math.Cos(AngR)
        TanG = Math.Tan(AngR)

        AngP = AngD * pai / 180
        sinP = Math.Sin(AngP)
        cosP = Math.Cos(AngP)
        tanP = Math.Tan(AngP)
        ' The wall runs from (-LengX, 0) at the top down towards the floor at Z = -Depth, and the
        ' arc centre is placed so the arc touches both the floor and the wall.
        Dim wR1 As Double = Acorner * cosP
        Dim hR1 As Double = Acorner * sinP
        ' The centre sits Acorner above the floor, so Y here is the Z height. X is found from the
        ' wall point at height -Depth + (Acorner - wR1), which lies (Depth - (Acorner - wR1)) /
        ' tan along from the top edge, plus the offset hR1 from that point to the centre.
        CentR.cpt.x = (Depth - (Acorner - wR1)) / Math.Tan(AngP) + hR1 - LengX
        CentR.cpt.y = Acorner - Depth
        CentR.r = Acorner
        ' PntR is where the arc meets the wall, one radius from the centre in the direction (-sin,
        ' -cos).
        PntR.x = CentR.cpt.x - hR1
        PntR.y = CentR.cpt.y - wR1

        FilePath = txtDir.Text + "\" + txtFile.Text
        FilePath2 = txtDir.Text + "\" + txtFile2.Text

        ' Kozai is rebuilt on every successful check from the upper width, the Y range and 20
        ' extra units beyond the top edge.
        Kozai = New Box(-LengX - 20, StartY, 0, EndY)

        Return True
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes the NC file, then the check file. Both are built from values that analysis has just
    ''' refreshed, and the check file depends on arc values computed during the NC file.
    ''' </summary>
    Private Sub btnExe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExe.Click
        Dim w, Depth2 As Double
        Dim XS, ZS, h, ht, wt As Double
        Dim ZEnd, XEnd As Double
        Dim fm, fx, nm, nx As Double
        Dim j, tN As Integer
        Dim Writer As StreamWriter = Nothing
        Try

            ' Running analysis here refreshes FilePath, FilePath2 and every geometry value, so a
            ' stale earlier check can never feed the writers.
            If Not analysis() Then Return
    
            ' One prompt covers both files; Cancel leaves both untouched because no writer has
            ' been opened yet.
            If File.Exists(FilePath) Or File.Exists(FilePath2) Then
                If English Then
                    If MessageBox.Show("File Name is already exist.  Over Write? ", "Confirmation", MessageBoxButtons.OKCancel) = DialogResult.Cancel Then
                        Exit Sub
                    End If
                Else
                    If MessageBox.Show("ファイル名が既に存在します。上書きしますか？", "確認", MessageBoxButtons.OKCancel) = DialogResult.Cancel Then
                        Exit Sub
                    End If
                End If
            End If


            '斜め用パラメータ計算
            Writer = New StreamWriter(FilePath)
            ' CutterR is the offset of the tool centre from the finished surface: ball radius plus
            ' remainder.
            CutterR = CutR2 + NokosiRyo
            Depth2 = CutterR * (1 - sinP)
            w = CutterR * (1 - cosP) / tanP
            h = Depth2 + w
            wt = CutterR * cosP
            ht = CutterR * sinP
            ' ZEnd and XEnd are the tool position when the ball touches the wall at PntR. The tool
            ' centre is PntR + CutterR*(sin, cos), and the tip Z is that centre height minus the
            ' ball radius.
            ZEnd = PntR.y + wt - CutR2
            XEnd = PntR.x + ht
            ' ZS and XS split one pass spacing along the wall direction (cos, -sin), so each step
            ' moves down ZS and inward XS.
            ZS = Zkirikomi * sinP
            XS = Zkirikomi * cosP

            ' NCデータの作成
            Writer.WriteLine("%")
            Writer.WriteLine("(DIAGONAL INSIDE R BALL)")
            Writer.WriteLine("(WIDTH " + Format(LengX, "0.00") + " ANG " + Format(AngD, "0.00") + " DEPTH " + Format(Depth, "0.00") + " CORNER RAD " + Format(CornerRad, "0.00") + " R)")
            Writer.WriteLine("(BALL " + Format(CutterD, "0.00") + " PAI)")
            Writer.WriteLine("(SURFACE INTERVAL " + Format(Zkirikomi, "0.00") + " REMAINDER " + Format(NokosiRyo, "0.00") + ")")
            Writer.WriteLine("(Y START " + Format(StartY, "0.00") + "  Y END " + Format(EndY, "0.00") + ")")
            ' With G92 the current spot is declared as X0 Y0 at the rapid height. Otherwise the
            ' program moves up to that height in absolute mode and then to X0 Y0.
            If G92 = 1 Then
                Writer.WriteLine("G90G92X0Y0Z" + Format(RapidZ, "0.000"))
            Else
                Writer.WriteLine("G90G00Z" + Format(RapidZ, "0.000"))
                Writer.WriteLine("G00X0Y0")
            End If
            Writer.WriteLine("S" + Format(Speed, "0"))
            Writer.WriteLine("F" + Format(Feed, "0"))
            Writer.WriteLine("M03")


            Dim ZCut, XCut As Double
            ' The first NC pass is one spacing down the slope from the check file's starting point
            ' at Z = NokosiRyo.
            ZCut = NokosiRyo - ZS
            XCut = -LengX + CutterR - h + XS
            Writer.WriteLine("( ----------------- DIAGONAL CUT ------------------ )")
            Dim flgC As Integer
            Dim cnt As Integer
            Dim flgZ As Integer

            flgC = 1
            cnt = 1
            flgZ = -1
            Do

                If way = 1 Then
                    Writer.WriteLine("G00X" + Format(XCut, "0.000") + "Y" + Format(StartY, "0.000"))
                    ' The approach is rapid to 10 units above the pass depth, then a feed move
                    ' down to it.
                    Writer.WriteLine("G00Z" + Format(ZCut + 10, "0.000"))
                    Writer.WriteLine("G01Z" + Format(ZCut, "0.000"))
                    Writer.WriteLine("G01Y" + Format(EndY, "0.000"))
                    Writer.WriteLine("G00Z" + Format(RapidZ, "0.000"))
                Else
                    If cnt = 1 Then
                        Writer.WriteLine("G00X" + Format(XCut, "0.000") + "Y" + Format(StartY, "0.000"))
                        Writer.WriteLine("G00Z" + Format(ZCut + 10, "0.000"))
                        Writer.WriteLine("G01Z" + Format(ZCut, "0.000"))
                    Else
                        ' In way 2 the tool links to the next pass with a feed move in X and Z at
                        ' the current Y end, without lifting.
                        Writer.WriteLine("G01X" + Format(XCut, "0.000") + "Z" + Format(ZCut, "0.000"))
                    End If
                    If flgC > 0 Then
                        Writer.WriteLine("G01Y" + Format(EndY, "0.000"))
                    Else
                        Writer.WriteLine("G01Y" + Format(StartY, "0.000"))
                    End If
                    flgC = flgC * -1
                End If

                cnt = cnt + 1
                ' The last pass is snapped exactly to ZEnd. For example, with 0.5 left and a step
                ' of 0.35, the tool steps to 0.15 above ZEnd, then snaps to ZEnd with flgZ set.
                ' The next step goes below ZEnd and ends the loop, so the ZEnd pass is cut exactly
                ' once.
                If flgZ > 0 Or ZCut - ZEnd > ZS Then
                    ZCut = ZCut - ZS
                    XCut = XCut + XS
                Else
                    ZCut = ZEnd
                    XCut = XEnd
                    flgZ = 1
                End If


            Loop Until ZCut < ZEnd
            ' Zigzag passes never retract, so way 2 lifts once after the whole slope.
            If way = 2 Then
                Writer.WriteLine("G00Z" + Format(RapidZ, "0.000"))
            End If

            ' R面のカット
            If Acorner > CutR2 + NokosiRyo Then
                Writer.WriteLine("( ----------------- R CUT ------------------ )")
                ' RR is the radius of the path the tool centre follows around the arc centre.
                RR = Acorner - CutterR
                ' Rounds the arc to whole steps: 45 degrees (0.7854 rad) over a 0.1 rad step gives
                ' 7.85, so tN = 8 and the step becomes 0.0982 rad. tN, RR, SinG and CosG are kept
                ' for the check file below.
                tN = CInt(AngP / AngR)
                AngR = AngP / tN
                SinG = Math.Sin(AngR)
                CosG = Math.Cos(AngR)
                TanG = Math.Tan(AngR)
                ' The start direction (-sin, -cos) points from the arc centre to the wall point
                ' PntR, matching where the slope passes ended.
                fm = -cosP
                fx = -sinP
                ' Pass counters restart here, so in way 2 the first arc pass plunges from above;
                ' the slope section has already retracted.
                flgC = 1
                cnt = 1
                For j = 1 To tN - 1
                    ' Rotates the unit direction by AngR in the X/Z plane. After tN steps,
                    ' starting from (-sin, -cos), it reaches (0, -1), straight down to the floor.
                    nm = fm * CosG + fx * SinG
                    nx = fx * CosG - fm * SinG
                    ' The tool centre lies on radius RR around the arc centre, and subtracting the
                    ' ball radius gives the tip Z.
                    XCut = RR * nx + CentR.cpt.x
                    ZCut = RR * nm + CentR.cpt.y - CutR2
                    If way = 1 Then
                        Writer.WriteLine("G00X" + Format(XCut, "0.000") + "Y" + Format(StartY, "0.000"))
                        Writer.WriteLine("G00Z" + Format(ZCut + 10, "0.000"))
                        Writer.WriteLine("G01Z" + Format(ZCut, "0.000"))
                        Writer.WriteLine("G01Y" + Format(EndY, "0.000"))
                        Writer.WriteLine("G00Z" + Format(RapidZ, "0.000"))
                    Else
                        If cnt = 1 Then
                            Writer.WriteLine("G00X" + Format(XCut, "0.000") + "Y" + Format(StartY, "0.000"))
                            Writer.WriteLine("G00Z" + Format(ZCut + 10, "0.000"))
                            Writer.WriteLine("G01Z" + Format(ZCut, "0.000"))
                        Else
                            Writer.WriteLine("G01X" + Format(XCut, "0.000") + "Z" + Format(ZCut, "0.000"))
                        End If
                        If flgC > 0 Then
                            Writer.WriteLine("G01Y" + Format(EndY, "0.000"))
                        Else
                            Writer.WriteLine("G01Y" + Format(StartY, "0.000"))
                        End If
                        flgC = flgC * -1
                    End If
                    cnt = cnt + 1
                    fm = nm
                    fx = nx
                Next
                ' The floor pass is written from exact values rather than a final rotation. Its
                ' tip Z, NokosiRyo - Depth, comes from centre height Acorner - Depth - RR minus
                ' the ball radius.
                XCut = CentR.cpt.x
                ZCut = -Depth + NokosiRyo
                If way = 1 Then
                    Writer.WriteLine("G00X" + Format(XCut, "0.000") + "Y" + Format(StartY, "0.000"))
                    Writer.WriteLine("G00Z" + Format(ZCut + 10, "0.000"))
                    Writer.WriteLine("G01Z" + Format(ZCut, "0.000"))
                    Writer.WriteLine("G01Y" + Format(EndY, "0.000"))
                    Writer.WriteLine("G00Z" + Format(RapidZ, "0.000"))
                Else
                    ' With no arc step before it, this pass plunges at the Y start like the first
                    ' pass of the loop.
                    If cnt = 1 Then
                        Writer.WriteLine("G00X" + Format(XCut, "0.000") + "Y" + Format(StartY, "0.000"))
                        Writer.WriteLine("G00Z" + Format(ZCut + 10, "0.000"))
                        Writer.WriteLine("G01Z" + Format(ZCut, "0.000"))
                    Else
                        Writer.WriteLine("G01X" + Format(XCut, "0.000") + "Z" + Format(ZCut, "0.000"))
                    End If
                    If flgC > 0 Then
                        Writer.WriteLine("G01Y" + Format(EndY, "0.000"))
                    Else
                        Writer.WriteLine("G01Y" + Format(StartY, "0.000"))
                    End If
                    Writer.WriteLine("G00Z" + Format(RapidZ, "0.000"))
                End If
            End If
            ' Every branch has already lifted to the rapid height before this move back to X0 Y0.
            Writer.WriteLine("G00X0Y0")

            Writer.WriteLine("M05")
            Writer.WriteLine("M02")

            Writer.WriteLine("%")
            Writer.Close()


            ' nプロ用のチェックファイルの作成
            Writer = New StreamWriter(FilePath2)

            ' The check file repeats the NC header so both programs start from the same origin and
            ' spindle settings.
            Writer.WriteLine("%")
            Writer.WriteLine("(CHECK DIAGONAL INSIDE R BALL)")
            Writer.WriteLine("(WIDTH " + Format(LengX, "0.00") + " ANG " + Format(AngD, "0.00") + " DEPTH " + Format(Depth, "0.00") + " CORNER RAD " + Format(CornerRad, "0.00") + " R)")
            Writer.WriteLine("(BALL " + Format(CutterD, "0.00") + " PAI)")
            Writer.WriteLine("(SURFACE INTERVAL " + Format(Zkirikomi, "0.00") + " REMAINDER " + Format(NokosiRyo, "0.00") + ")")
            Writer.WriteLine("(Y START " + Format(StartY, "0.00") + "  Y END " + Format(EndY, "0.00") + ")")
            If G92 = 1 Then
                Writer.WriteLine("G90G92X0Y0Z" + Format(RapidZ, "0.000"))
            Else
                Writer.WriteLine("G90G00Z" + Format(RapidZ, "0.000"))
                Writer.WriteLine("G00X0Y0")
            End If
            Writer.WriteLine("S" + Format(Speed, "0"))
            Writer.WriteLine("F" + Format(Feed, "0"))
            Writer.WriteLine("M03")


            ' The check contour starts at the top of the slope, not one spacing down as the NC
            ' passes do.
            ZCut = NokosiRyo
            XCut = -LengX + CutterR - h
            Writer.WriteLine("( ----------------- DIAGONAL CUT ------------------ )")

            flgC = 1
            cnt = 1
            flgZ = -1

            ' One full Y pass at the top edge, then a return to StartY; from there the rest is a
            ' single X/Z polyline with no Y moves.
            Writer.WriteLine("G00X" + Format(XCut, "0.000") + "Y" + Format(StartY, "0.000"))
            Writer.WriteLine("G00Z" + Format(ZCut + 10, "0.000"))
            Writer.WriteLine("G01Z" + Format(ZCut, "0.000"))
            Writer.WriteLine("G01Y" + Format(EndY, "0.000"))
            Writer.WriteLine("G00Z" + Format(RapidZ, "0.000"))
           
            Writer.WriteLine("G00X" + Format(XCut, "0.000") + "Y" + Format(StartY, "0.000"))
            Writer.WriteLine("G00Z" + Format(ZCut + 10, "0.000"))
            Writer.WriteLine("G01Z" + Format(ZCut, "0.000"))
            ' Uses the same step-and-snap rule as the NC loop, but writes one linear move per step
            ' and stops once ZEnd has been written.
            Do
                If flgZ > 0 Then Exit Do
                If ZCut - ZEnd > ZS Then
                    ZCut = ZCut - ZS
                    XCut = XCut + XS
                Else
                    ZCut = ZEnd
                    XCut = XEnd
                    flgZ = 1
                End If
                Writer.WriteLine("G01X" + Format(XCut, "0.000") + "Z" + Format(ZCut, "0.000"))
 
            Loop Until ZCut <= ZEnd

            ' R面のカット
            If Acorner > CutR2 + NokosiRyo Then
                Writer.WriteLine("( ----------------- R CUT ------------------ )")
                ' Reuses tN, RR, SinG and CosG from the NC file's arc section, which ran under the
                ' same condition, so this block must stay after it.
                fm = -cosP
                fx = -sinP
                For j = 1 To tN - 1
                    nm = fm * CosG + fx * SinG
                    nx = fx * CosG - fm * SinG
                    XCut = RR * nx + CentR.cpt.x
                    ZCut = RR * nm + CentR.cpt.y - CutR2
                    Writer.WriteLine("G01X" + Format(XCut, "0.000") + "Z" + Format(ZCut, "0.000"))
                    fm = nm
                    fx = nx
                Next
                XCut = CentR.cpt.x
                ZCut = -Depth + NokosiRyo
                Writer.WriteLine("G01X" + Format(XCut, "0.000") + "Z" + Format(ZCut, "0.000"))
            End If
            ' M01 and M03 are written at the end of the contour, before the final retract.
            Writer.WriteLine("M01")
            Writer.WriteLine("M03")

            Writer.WriteLine("G00Z" + Format(RapidZ, "0.000"))
            Writer.WriteLine("G00X0Y0")
            Writer.WriteLine("M05")
            Writer.WriteLine("M02")

            Writer.WriteLine("%")
            Writer.Close()
            If English Then
                MessageBox.Show("finished!", "Confirmation")
            Else
                MessageBox.Show("完了！", "確認")
            End If
        Catch ex As Exception
            ' Writer stays Nothing until the NC file is opened, and afterwards refers to whichever
            ' file was last opened.
            MsgBox(ex.Message)
            CloseAfterError(Writer)
        End Try
    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        ' The folder dialog opens at the folder already typed, and the text changes only on OK.
        FolderBrowserDialog1.SelectedPath = txtDir.Text
        If FolderBrowserDialog1.ShowDialog = DialogResult.OK Then
            txtDir.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' Closing triggers FormClosing, which saves the fields.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub FormDInsideR_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        '  終了時にデータを書き残し
        CommonModule.flgDinsideR = False
        Try
            ' The line order here must match FormDInsideR_Load, which reads the same 18 lines back
            ' by position.
            Dim Writer As New StreamWriter(CommonModule.Curdr + "\DRInsideR.ini")
            Writer.WriteLine(txtDia.Text)
            Writer.WriteLine(txtFeed.Text)
            Writer.WriteLine(txtSpeed.Text)
            Writer.WriteLine(txtZkirikomi.Text)
            Writer.WriteLine(txtNokosi.Text)
            Writer.WriteLine(txtZrapid.Text)
            Writer.WriteLine(txtDepth.Text)
            Writer.WriteLine(txtHaba1.Text)
            Writer.WriteLine(txtHaba2.Text)
            Writer.WriteLine(txtAng.Text)
            Writer.WriteLine(txtRad.Text)
            Writer.WriteLine(txtYstart.Text)
            Writer.WriteLine(txtYend.Text)
            Writer.WriteLine(txtDir.Text)
            Writer.WriteLine(txtFile.Text)
            Writer.WriteLine(txtFile2.Text)
            ' The two radio groups are saved as the last two lines: 1 or 0 for G92, and 1 or 2 for
            ' the pass direction.
            If RdoBtnYes.Checked = True Then
                Writer.WriteLine("1")
            Else
                Writer.WriteLine("0")
            End If
            If RdoBtn1way.Checked = True Then
                Writer.WriteLine("1")
            Else
                Writer.WriteLine("2")
            End If
            Writer.Close()
        Catch ex As Exception
            If CommonModule.English Then
                MsgBox(CommonModule.Curdr + "DRInsideR.ini file is can't Write." + vbCrLf + ex.Message, MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox(CommonModule.Curdr + "DRInsideR.iniファイルが書き込めません。" + vbCrLf + ex.Message, MsgBoxStyle.OkOnly, "エラー！")
            End If
        End Try
    End Sub

    Private Sub FormDInsideR_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' pai and Curdr are set here, before anything else, because analysis, CheckData and the
        ' ini paths all depend on them.
        CommonModule.pai = Math.PI
        CommonModule.Curdr = Application.StartupPath

        CommonModule.flgDinsideR = True
        ' フォームの初期データ取り込み
        Try
            If File.Exists(CommonModule.Curdr + "\DRInsideR.ini") Then
                ' Text lines are read back by position. A flag line that is not a number makes
                ' CInt throw, and the Catch shows the read-error message, so later lines and the
                ' English labels are skipped.
                Using sr As New StreamReader(CommonModule.Curdr + "\DRInsideR.ini")
                txtDia.Text = sr.ReadLine
                txtFeed.Text = sr.ReadLine
                txtSpeed.Text = sr.ReadLine
                txtZkirikomi.Text = sr.ReadLine
                txtNokosi.Text = sr.ReadLine
                txtZrapid.Text = sr.ReadLine
                txtDepth.Text = sr.ReadLine
                txtHaba1.Text = sr.ReadLine
                txtHaba2.Text = sr.ReadLine
                txtAng.Text = sr.ReadLine
                txtRad.Text = sr.ReadLine
                txtYstart.Text = sr.ReadLine
                txtYend.Text = sr.ReadLine
                txtDir.Text = sr.ReadLine
                txtFile.Text = sr.ReadLine
                txtFile2.Text = sr.ReadLine

                G92 = CInt(sr.ReadLine)
                ' Any stored value other than 1 selects No, and any value other than 1 for the
                ' next line selects 2way.
                If G92 = 1 Then
                    RdoBtnYes.Checked = True
                Else
                    RdoBtnNo.Checked = True
                End If
                way = CInt(sr.ReadLine)
                If way = 1 Then
                    RdoBtn1way.Checked = True
                Else
                    RdoBtn2way.Checked = True
                End If
                End Using
            End If

            ' Labels are replaced only in English mode; otherwise they keep their existing text.
            If English Then
                Me.Text = "DIAGONAL INSIDE R  BALL TOOL"
                Label1.Text = "INSIDE R"
                Label3.Text = "BALL"
                Label2.Text = "A. Diameter:"
                Label7.Text = "Feed Rate:"
                Label25.Text = "Spindle Speed:"
                Label9.Text = "D. Surface Interval:"
                Label24.Text = "G. Remainder:"
                Label15.Text = "Y Axis Start Point is Free."
                Label19.Text = "H. Rapid Move Height"
                Label34.Text = "I. Depth(+)"
                Label30.Text = "J. Upper Width"
                Label38.Text = "K. Lower Width"
                Label40.Text = "L. Angle(+)"
                Label20.Text = "M. Inside Radius"
                Label27.Text = "N. Y Start Point"
                Label18.Text = "O. Y End Point"
                RdoBtnYes.Text = "Yes"
                RdoBtnNo.Text = "No"
                RdoBtn1way.Text = "1way"
                RdoBtn2way.Text = "2way"
                Label37.Text = "Check File:"
                Label16.Text = "File Name:"
                Label17.Text = "Write Folder:"

                btnReadData.Text = "READ DATA"
                btnEditC.Text = "EDIT"
                btnEdit.Text = "EDIT"
                BtnTimeA.Text = "TIME"
                btnSelect.Text = "SELECT"
                BtnDispCheck.Text = "NC CHECK"
                BtnDisp.Text = "NC DISPLAY"
                btnExe.Text = "START"
                btnCancel.Text = "CANCEL"
            End If

        Catch ex As Exception
            If CommonModule.English Then
                MsgBox(CommonModule.Curdr + "\DRInsideR.ini can't read." + vbCrLf + ex.Message)
            Else
                MsgBox(CommonModule.Curdr + "\DRInsideR.iniファイルが読めません。" + vbCrLf + ex.Message)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Checks the fields and then requires the NC file to exist. ncplot2 must return something
    ''' other than 1 before the plot form is shown.
    ''' </summary>
    Private Sub BtnDisp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDisp.Click
        ' NCの描画
        Dim F As New FormGraphMenInside
        ' The plot form is created before the checks, but it is only shown when all of them pass.
        If Not analysis() Then Return
        If Not File.Exists(FilePath) Then
            If English Then
                MessageBox.Show("There is no NC file.", "Confirmation")
            Else
                MessageBox.Show("ＮＣファイル名が存在しません。", "確認")
            End If
            Exit Sub
        End If
        If ncplot2(FilePath) = 1 Then
            If English Then
                MessageBox.Show("Ther is an Error. and Can't Display.", "Confirmation")
            Else
                MessageBox.Show("エラーがあるので描画できません。", "確認")
            End If
            Exit Sub
        End If

        F.ShowDialog()
    End Sub

    ''' <summary>
    ''' Works like BtnDisp_Click but plots the check file at FilePath2.
    ''' </summary>
    Private Sub BtnDispCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDispCheck.Click
        ' チェックファイルの描画
        Dim F As New FormGraphMenInside
        If Not analysis() Then Return
        If Not File.Exists(FilePath2) Then
            If English Then
                MessageBox.Show("There is no Check NC file.", "Confirmation")
            Else
                MessageBox.Show("チェックＮＣファイル名が存在しません。", "確認")
            End If
            Exit Sub
        End If
        If ncplot2(FilePath2) = 1 Then
            If English Then
                MessageBox.Show("Ther is an Error. and Can't Display.", "Confirmation")
            Else
                MessageBox.Show("エラーがあるので描画できません。", "確認")
            End If
            Exit Sub
        End If

        F.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the check file in the editor named by CommonModule.UseEditor. It needs only the folder
    ''' and the file name, not a full analysis.
    ''' </summary>
    Private Sub btnEditC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditC.Click
        ' NCファイルの編集
        If txtDir.Text = "" Or txtFile2.Text = "" Then
            If English Then
                MsgBox("Fill out the Directory & FileName.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("ディレクトリとファイル名を埋めてください。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Exit Sub
        End If
        FilePath2 = txtDir.Text + "\" + txtFile2.Text
        ' The path is wrapped in quotes so that a folder or file name containing spaces reaches
        ' the editor as one argument.
        Shell(CommonModule.UseEditor + " """ + FilePath2 + """ ", AppWinStyle.NormalFocus)
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If txtDir.Text = "" Or txtFile.Text = "" Then
            If English Then
                MsgBox("Fill out the Directory & FileName.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("ディレクトリとファイル名を埋めてください。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Exit Sub
        End If
        ' FilePath is rebuilt here, so editing works even when other fields would fail analysis.
        FilePath = txtDir.Text + "\" + txtFile.Text
        Shell(CommonModule.UseEditor + " """ + FilePath + """ ", AppWinStyle.NormalFocus)
    End Sub

    Private Sub BtnTimeA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTimeA.Click
        ' NC実行時間表示
        Dim F As New FormNcTime
        ' Validation runs first so FilePath and RapidZ reflect the current fields before Pmd(3) is
        ' set and GetNcTime is called.
        If Not analysis() Then Return
        If Not File.Exists(FilePath) Then
            If English Then
                MessageBox.Show("There is no NC file.", "Confirmation")
            Else
                MessageBox.Show("ＮＣファイル名が存在しません。", "確認")
            End If
            Exit Sub
        End If
        Pmd(3) = RapidZ

        If GetNcTime(FilePath) = 1 Then
            If CommonModule.English Then
                MessageBox.Show("Ther is an Error. and Can't Excecute.", "Confirmation")
            Else
                MessageBox.Show("エラーがあるので実行できません。", "確認")
            End If
            Exit Sub
        End If
        F.LblFile.Text = txtFile.Text
        F.ShowDialog()
    End Sub

    ''' <summary>
    ''' Each of the three slope fields triggers CheckData when it loses focus, but only if that
    ''' field is not empty.
    ''' </summary>
    Private Sub txtAng_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAng.LostFocus
        If txtAng.Text = "" Then Exit Sub
        CheckData()
    End Sub

    Private Sub txtHaba1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHaba1.LostFocus
        If txtHaba1.Text = "" Then Exit Sub
        CheckData()
    End Sub

    Private Sub txtHaba2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHaba2.LostFocus
        If txtHaba2.Text = "" Then Exit Sub
        CheckData()
    End Sub

    ''' <summary>
    ''' Fills in the third slope field from two others and the depth. When the upper width and angle
    ''' are both present, the lower width is recalculated even if it was already filled, so that
    ''' pair always takes priority.
    ''' </summary>
    Private Sub CheckData()
        Dim x As Double
        Try
        ' Depth must be valid first because every branch divides by or multiplies it.
        If Not CheckFukasa() Then Exit Sub
        If txtHaba1.Text <> "" And txtAng.Text <> "" Then
            LengX = CDbl(txtHaba1.Text)
            AngD = CDbl(txtAng.Text)
            If LengX <= 0 Or AngD <= 0 Then
                If English Then
                    MsgBox("Data is 0 or Minus Value.", MsgBoxStyle.OkOnly, "Error!")
                Else
                    MsgBox("ゼロか、マイナス値が入っています。", MsgBoxStyle.OkOnly, "エラー！")
                End If
                Exit Sub
            End If
            If AngD >= 90 Then
                If English Then
                    MsgBox("Angle is greater than 90 degree.", MsgBoxStyle.OkOnly, "Error!")
                Else
                    MsgBox("角度が９０度より大きい。", MsgBoxStyle.OkOnly, "エラー！")
                End If
                Exit Sub
            End If

            AngR = AngD * pai / 180
            ' Lower width = upper width - depth / tan(angle); depth 10, upper 30 and 45 degrees
            ' gives 30 - 10 = 20.00000.
            x = LengX - (Depth / Math.Tan(AngR))
            txtHaba2.Text = Format(x, "0.00000")
        ElseIf txtHaba1.Text <> "" And txtHaba2.Text <> "" Then
            LengX = CDbl(txtHaba1.Text)
            LengX2 = CDbl(txtHaba2.Text)
            If LengX <= 0 Or LengX2 <= 0 Then
                If English Then
                    MsgBox("Data is 0 or Minus Value.", MsgBoxStyle.OkOnly, "Error!")
                Else
                    MsgBox("ゼロか、マイナス値が入っています。", MsgBoxStyle.OkOnly, "エラー！")
                End If
                Exit Sub
            End If
            ' Reached only when the angle is blank. Depth 10 with widths 30 and 20 gives 45.00000;
            ' equal widths give 90 through Infinity, which analysis later rejects.
            x = Math.Atan(Depth / (LengX - LengX2)) * 180 / pai
            txtAng.Text = Format(x, "0.00000")
        ElseIf txtHaba2.Text <> "" And txtAng.Text <> "" Then
            LengX2 = CDbl(txtHaba2.Text)
            AngD = CDbl(txtAng.Text)
            If LengX2 <= 0 Or AngD <= 0 Then
                If English Then
                    MsgBox("Data is 0 or Minus Value.", MsgBoxStyle.OkOnly, "Error!")
                Else
                    MsgBox("ゼロか、マイナス値が入っています。", MsgBoxStyle.OkOnly, "エラー！")
                End If
                Exit Sub
            End If
            If AngD >= 90 Then
                If English Then
                    MsgBox("Angle is greater than 90 degree.", MsgBoxStyle.OkOnly, "Error!")
                Else
                    MsgBox("角度が９０度より大きい。", MsgBoxStyle.OkOnly, "エラー！")
                End If
                Exit Sub
            End If

            AngR = AngD * pai / 180
            ' Upper width = lower width + depth / tan(angle); lower 20, depth 10 and 45 degrees
            ' gives 30.00000.
            x = LengX2 + Depth / Math.Tan(AngR)
            txtHaba1.Text = Format(x, "0.00000")
        End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Unlike analysis, which lets a zero depth through to the J/K/L check, this rejects zero as
    ''' well as negative depth. It also stores the value in the shared Depth.
    ''' </summary>
    Private Function CheckFukasa()
        ' 深さのチェック
        If txtDepth.Text = "" Then
            If English Then
                MessageBox.Show("First, Input a depth.", "Confirmation")
            Else
                MessageBox.Show("先に深さを入れて下さい。", "確認")
            End If
            Return False
        End If
        Depth = CDbl(txtDepth.Text)
        If Depth <= 0 Then
            If English Then
                MsgBox("Depth is 0 or Minus Value.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("深さが入っていないか、マイナス値が入っています。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Return False
        End If

        Return True
    End Function


    ''' <summary>
    ''' Imports only the rapid height, depth, widths, angle, radius and Y range from DRInside.ini,
    ''' which holds 22 lines; tool, feed, file and option fields keep their current values.
    ''' </summary>
    Private Sub ReadData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReadData.Click

        ' Slots 1 to 22 hold the file lines in order, and slot 0 is unused.
        Dim data(22) As String
        Dim i As Integer
        If File.Exists(CommonModule.Curdr + "\DRInside.ini") Then

            Dim sr As New StreamReader(CommonModule.Curdr + "\DRInside.ini")

            For i = 1 To 22
                data(i) = sr.ReadLine
            Next
            sr.Close()

            txtZrapid.Text = data(9)
            txtDepth.Text = data(10)
            txtHaba1.Text = data(11)
            txtHaba2.Text = data(12)
            txtAng.Text = data(13)
            txtRad.Text = data(14)
            txtYstart.Text = data(15)
            txtYend.Text = data(16)
        End If
    End Sub
End Class
