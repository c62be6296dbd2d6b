''' <summary>
''' A form that takes the sizes of a slanted inside wall with a rounded bottom corner, plus the tool
''' sizes, checks them, and writes three NC programs: a layered roughing program, a check program
''' that traces the finished outline, and a program that finishes the floor. analysis checks every
''' box, stores the values and works out the centre of the corner arc and the point where the arc
''' meets the wall. btnExe_Click and the display and time buttons all call analysis first, so the
''' paths and geometry they use are current. The box contents are saved to DRInside.ini when the
''' form closes and read back in the same line order when it loads. Leaving the angle or either
''' width box derives the third slope value from the depth and the other two.
''' </summary>
Public Class FormDInside
    ''' <summary>
    ''' Full paths of the roughing, check and floor-finish programs. Each is the folder box joined
    ''' to one file-name box, set by analysis or by the matching edit button, and read by
    ''' btnExe_Click and the display and time buttons.
    ''' </summary>
    Dim FilePath As String
    Dim FilePath2 As String
    Dim FilePath3 As String
    ''' <summary>
    ''' Sine, cosine and tangent of the wall angle in radians. analysis sets them and btnExe_Click
    ''' uses them for the tool offsets along the slope.
    ''' </summary>
    Dim sinP As Double
    Dim cosP As Double
    Dim tanP As Double
    Dim AngP As Double


    ''' <summary>
    ''' Returns True only when every box is filled and every value passes its range check. On the
    ''' first failure it shows one message and returns False; values assigned before that point stay
    ''' assigned. On success it also sets the arc geometry, the three file paths and Kozai, which
    ''' every caller depends on.
    ''' </summary>
    Private Function analysis()
        ' An empty box fails here before any conversion is tried, so a conversion error caught
        ' below can only come from non-numeric text.
        If txtZrapid.Text = "" Or _
        txtDepth.Text = "" Or _
        txtHaba1.Text = "" Or _
        txtHaba2.Text = "" Or _
        txtAng.Text = "" Or _
        txtRad.Text = "" Or _
        txtYstart.Text = "" Or _
        txtYend.Text = "" Or _
        txtDia.Text = "" Or _
        txtCornerR.Text = "" Or _
        txtFeed.Text = "" Or _
        txtSpeed.Text = "" Or _
        txtMiniHaba.Text = "" Or _
        txtMaxHaba.Text = "" Or _
        txtZkirikomi.Text = "" Or _
        txtNokosi.Text = "" Or _
        txtDir.Text = "" Or _
        txtFile.Text = "" Or _
        txtFile2.Text = "" Or _
        txtFile3.Text = "" Then
            If English = True Then
                MsgBox("Fill out the Blank.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("空白の項目があります。空白を埋めてください。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Return (False)
        End If

        ' Text that is not a number throws on conversion; the Catch at the end shows it.
        Try
        CutterD = txtDia.Text
        If CutterD <= 0 Then
            If English = True Then
                MsgBox("Cutter Diameter is 0 or Minus Value.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("工具径が入っていないか、マイナスの値が入っています。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Return (False)
        End If
        ' Tool radius; btnExe_Click adds the remainder to it to get the cutting offset.
        CutR2 = CutterD / 2

        Corner = txtCornerR.Text
        If Corner <= 0 Then
            If English = True Then
                MsgBox("Corner R is 0 or Minus Value.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("コーナーＲが入っていないか、マイナスの値が入っています。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Return (False)
        End If

        Feed = txtFeed.Text
        Speed = txtSpeed.Text
        If Feed <= 0 Or Speed <= 0 Then
            If English = True Then
                MsgBox("Feed Rate or Spindle Speed is Zero, or Minus Value.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("送り速度、または回転数が、０かマイナスです。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Return (False)
        End If

        Zkirikomi = txtZkirikomi.Text
        If Zkirikomi <= 0 Then
            If English = True Then
                MsgBox("Z Down Value is 0 or Minus Value.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("Ｚ切り込み量が、０かマイナスです。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Return (False)
        End If

        Xkirikomi = txtMiniHaba.Text
        XMaxkiri = txtMaxHaba.Text
        ' The standard width must be strictly below the limit width. btnExe_Click relies on this
        ' so that one extra pass is always enough to keep every row step under the limit.
        If Xkirikomi <= 0 Or Xkirikomi >= XMaxkiri Then
            If English = True Then
                MsgBox("Input  0 < Standard Cutting Width < Limit Cutting Width", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("０＜標準切削幅＜最大切削幅　で入力してください。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Return (False)
        End If

        NokosiRyo = txtNokosi.Text
        ' A remainder of zero is accepted; the roughing floor at -Depth + NokosiRyo then coincides
        ' with the floor-finish depth.
        If NokosiRyo < 0 Then
            If English = True Then
                MsgBox("Remainder is Minus Value. Input Plus Value.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("残し量に、マイナスの値が入っています。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Return (False)
        End If

        RapidZ = txtZrapid.Text
        If RapidZ <= 0 Then
            If English = True Then
                MsgBox("Rapid Move Z Height is 0 or Minus Value.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("早送り高さ＞０ で入力してください。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Return (False)
        End If

        Depth = txtDepth.Text
        If Depth < 0 Then
            If English = True Then
                MsgBox("Cutting Depth of Material is 0 or Minus Value.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("切削深さが入っていないか、マイナス値が入っています。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Return (False)
        End If

        LengX = txtHaba1.Text
        If LengX <= 0 Then
            If English = True Then
                MsgBox("Upper Width Length is 0 or Minus Value.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("上の幅の長さが入っていないか、マイナスの値が入っています。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Return (False)
        End If

        LengX2 = txtHaba2.Text
        If LengX2 <= 0 Then
            If English = True Then
                MsgBox("Lower Width Length is 0 or Minus Value.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("下の幅の長さが入っていないか、マイナスの値が入っています。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Return (False)
        End If

        AngD = txtAng.Text
        If AngD <= 0 Or AngD >= 90 Then
            If English = True Then
                MsgBox("Input  0 < Angle < 90.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("角度は　0 < 角度 < 90 の範囲で入れて下さい。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Return (False)
        End If

        CornerRad = txtRad.Text
        If CornerRad < 0 Then
            If English = True Then
                MsgBox("Corner Radius is Minus Value.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("コーナー半径にマイナスの値が入っています。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Return (False)
        ElseIf Math.Abs(Math.Atan(Depth / (LengX - LengX2)) * 180 / pai - AngD) > 0.01 Then
            If English = True Then
                MsgBox("J.K.L Data is broken.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("Ｊ、Ｋ、Ｌの関係が壊れています。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Return (False)
        End If

        StartY = txtYstart.Text
        EndY = txtYend.Text

        ' way 1 cuts every pass in one Y direction and retracts between passes. way 2 zigzags
        ' along Y at depth and retracts once per row.
        If RdoBtn1way.Checked = True Then
            way = 1
        Else
            way = 2
        End If
        ' With G92 = 1 each program starts with a G92 that sets X0 Y0 at the rapid height.
        ' Otherwise it starts with absolute rapid moves to that height and then to X0 Y0.
        If RdoBtnYes.Checked = True Then
            G92 = 1
        Else
            G92 = 0
        End If

        ' The arc actually machined is the larger of the requested inside radius and the tool
        ' corner radius plus the remainder. For corner 2 and remainder 0.5, a radius of 5 gives 5;
        ' a radius of 1 gives 2.5, and btnExe_Click then skips its arc sections.
        If CornerRad > Corner + NokosiRyo Then
            Acorner = CornerRad
        Else
            Acorner = Corner + NokosiRyo
        End If
        AngR = AngD * pai / 180
        ' The arc's rise from the floor to its tangent point on the wall is Acorner * (1 - cos
        ' angle), and it must fit within the depth. With Acorner 5 at 45 degrees that is 1.464,
        ' which passes for depth 10.
        If Acorner - Acorner * Math.Cos(AngR) > Depth Then
            If English = True Then
                MsgBox("Corner Radius is too big.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("コーナー半径が大き過ぎます。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Return (False)
        End If

        ' AngR is reused here for the angle in radians that an arc of length Zkirikomi covers on
        ' radius Acorner; for example 1 / 5 = 0.2.
        AngR = Zkirikomi / Acorner
        SinG = Math.Sin(AngR)
        CosG = Math.Cos(AngR)
        TanG = Math.Tan(AngR)

        ' The wall angle is converted again from AngD because AngR now holds the step angle.
        AngP = AngD * pai / 180
        sinP = Math.Sin(AngP)
        cosP = Math.Cos(AngP)
        tanP = Math.Tan(AngP)

        Dim R1 As Double
        Dim R2 As Double

        ' R1 is the vertical component and R2 the horizontal component of the radius that runs
        ' from the arc centre to the wall.
        R1 = Acorner * cosP
        R2 = Acorner * sinP

        ' The arc centre sits Acorner above the floor at Z = -Depth. PntR, offset from the centre
        ' by (-R2, -R1), is where the arc meets the wall line Z = -(X + LengX) * tanP. For depth
        ' 10, upper width 30, 45 degrees and Acorner 5: the centre is (-17.929, -5) and PntR is
        ' (-21.464, -8.536); -(-21.464 + 30) = -8.536 confirms PntR lies on the wall.
        CentR.cpt.x = (Depth - (Acorner - R1)) / Math.Tan(AngP) + R2 - LengX
        CentR.cpt.y = Acorner - Depth
        CentR.r = Acorner
        PntR.x = CentR.cpt.x - R2
        PntR.y = CentR.cpt.y - R1


        ' The paths are rebuilt on every successful call, so a change in the folder or name boxes
        ' takes effect at the next button press.
        FilePath = txtDir.Text + "\" + txtFile.Text
        FilePath2 = txtDir.Text + "\" + txtFile2.Text
        FilePath3 = txtDir.Text + "\" + txtFile3.Text
        ' Kozai is rebuilt from the upper width and the Y range each time analysis succeeds.
        CommonModule.Kozai = New Box(-LengX - 20, StartY, 0, EndY)
        Return (True)
        Catch ex As Exception
            ' A text that cannot be converted lands here and shows the framework's message rather
            ' than a message about a specific box.
            MsgBox(ex.Message)
            Return (False)
        End Try

    End Function

    ''' <summary>
    ''' Writes the three programs in a fixed order from the values analysis has just set: roughing
    ''' to FilePath, the check outline to FilePath2, then the floor finish to FilePath3. The check
    ''' program reuses rCount, which is set only in the roughing program's arc section and under the
    ''' same condition, so the two arc sections must stay tied to that condition.
    ''' </summary>
    Private Sub btnExe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExe.Click
        Dim XF As Double
        Dim YF As Double
        ' Declared outside the Try so the Catch can pass whichever writer is current to
        ' CloseAfterError.
        Dim fl As System.IO.StreamWriter = Nothing
        Try
            If analysis() = False Then
                Return
            End If

            ' One question covers all three files. If any of them exists and the user confirms,
            ' all three are rewritten.
            If System.IO.File.Exists(FilePath) = True Or System.IO.File.Exists(FilePath2) = True Or System.IO.File.Exists(FilePath3) = True Then
                If English = True Then
                    If MessageBox.Show("File Name is already exist.  Over Write? ", "Confirmation", _
                       MessageBoxButtons.OKCancel) = Windows.Forms.DialogResult.Cancel Then
                        Return
                    End If
                Else
                    If MessageBox.Show("ファイル名が既に存在します。上書きしますか？", "確認", _
                       MessageBoxButtons.OKCancel) = Windows.Forms.DialogResult.Cancel Then
                        Return
                    End If
                End If
            End If
            fl = New System.IO.StreamWriter(FilePath)

            Dim i As Double
            Dim j As Double
            Dim k As Double
            Dim l As Double
            Dim m As Double
            Dim n As Double
            Dim o As Double
            Dim p As Double
            Dim q As Double
            Dim r As Double
            Dim s As Double
            Dim t As Double
            Dim u As Double
            Dim v As Double
            Dim w As Integer
            Dim x As Integer
            Dim y As Integer
            Dim z As Integer
            Dim rCount As Integer
            Dim endFlg As Integer

            ' CutterR is the tool radius widened by the remainder, t is the tool corner radius
            ' widened by the remainder, and i is the distance from the corner-radius centre to the
            ' tool axis. Running example: diameter 10, corner 2 and remainder 0.5 give CutterR
            ' 5.5, t 2.5 and i 3.
            CutterR = CutR2 + NokosiRyo
            t = Corner + NokosiRyo
            i = CutR2 - Corner

            Dim z1 As Double
            Dim x1 As Double
            Dim z2 As Double

            ' z2 is how far the wall-side end of the top row is pulled in from the wall top so the
            ' tool corner stays off the slope. With t 2.5 at 45 degrees, z1 and x1 are each 0.732,
            ' so z2 is 1.464.
            z1 = t * (1 - sinP)
            x1 = t * (1 - cosP) / tanP
            z2 = z1 + x1

            ' YF and XF are where the tool corner centre reaches the arc's tangent point, shifted
            ' to the programmed tool tip: down by Corner in Z and across by i in X. With PntR
            ' (-21.464, -8.536), l and v are both 1.768, so YF = -8.768 and XF = -16.696.
            l = t * cosP
            v = t * sinP
            YF = PntR.y + l - Corner
            XF = PntR.x + v + i

            ' o is the X of the rightmost pass in every row. It is CutterR less k, where k comes
            ' from the chord of the t circle at Zkirikomi below its top. With t 2.5 and a step of
            ' 1, j is 1.5, k is 2.5 - 2 = 0.5, and o is 5.
            j = t - Zkirikomi
            k = t - Math.Sqrt(t * t - j * j)

            o = CutterR - k

            ' q is how far the wall moves in X for each Zkirikomi of depth; at 45 degrees and a
            ' step of 1 it is 1.
            q = Zkirikomi / tanP

            ' The header repeats the main inputs as NC comments in parentheses.
            fl.WriteLine("%")
            fl.WriteLine("(DIAGONAL INSIDE R)")
            fl.WriteLine("(WIDTH " & Format(LengX, "0.00") & " ANG " & Format(AngD, "0.00") & " DEPTH " & Format(Depth, "0.00") & " CORNER RAD " & Format(CornerRad, "0.00") & " R)")
            fl.WriteLine("(RADIUS " & Format(CutterD, "0.00") & " PAI CORNER " & Format(Corner, "0.00") & " R)")
            fl.WriteLine("( Z DOWN " & Format(Zkirikomi, "0.00") & " REMAINDER " & Format(NokosiRyo, "0.00") & ")")
            fl.WriteLine("(Y START " & Format(StartY, "0.00") & "  Y END " & Format(EndY, "0.00") & ")")
            If G92 = 1 Then
                fl.WriteLine("G90G92X0Y0Z" & Format(RapidZ, "0.000"))
            Else
                fl.WriteLine("G90G00Z" & Format(RapidZ, "0.000"))
                fl.WriteLine("G00X0Y0")
            End If
            ' Speed and feed are written rounded to whole numbers.
            fl.WriteLine("S" & Format(Speed, "0"))
            fl.WriteLine("F" & Format(Feed, "0"))
            fl.WriteLine("M03")

            ' The first layer is one step below the remainder level, and its wall-side limit is
            ' one q in from the top row. In the example, n = -0.5 and m = -30 + 5.5 - 1.464 + 1 =
            ' -24.964.
            n = NokosiRyo - Zkirikomi
            m = -LengX + CutterR - z2 + q
            fl.WriteLine("( ----------------- DIAGONAL CUT ------------------ )")
            ' endFlg stays -1 until the last layer, which is placed exactly at YF.
            endFlg = -1

            Do
                ' Each row runs from o down to m in w equal steps r. w is the number of standard
                ' widths that fit, at least one; if r then exceeds the limit, one more pass is
                ' added. Because p / (w + 1) is below Xkirikomi, which is below XMaxkiri, that one
                ' pass is always enough. Example: p = 29.964 and a width of 3 give w = 9 and r =
                ' 3.329.
                p = o - m
                w = Fix(p / Xkirikomi)
                If w = 0 Then
                    w = 1
                End If
                r = p / w
                If r > XMaxkiri Then
                    w = w + 1
                    r = p / w
                End If
                x = 1
                y = 1
                s = o - r
                ' The 0.01 tolerance keeps the last pass from being dropped, since it lands on m
                ' only up to rounding. When o is already at or past m, r is not positive and the
                ' row is the one pass at m.
                Do Until s + 0.01 < m Or (r <= 0 And y > 1)
                    ' In one-way mode each pass rapids to the start Y, rapids to 10 above the
                    ' layer, feeds down, feeds to the end Y and retracts.
                    If way = 1 Then
                        fl.WriteLine("G00X" & Format(s, "0.000") & "Y" & Format(StartY, "0.000"))
                        fl.WriteLine("G00Z" & Format(n + 10, "0.000"))
                        fl.WriteLine("G01Z" & Format(n, "0.000"))
                        fl.WriteLine("G01Y" & Format(EndY, "0.000"))
                        fl.WriteLine("G00Z" & Format(RapidZ, "0.000"))
                    Else
                        ' In zigzag mode only the first pass plunges. Later passes step across in
                        ' X at depth and switch Y direction by flipping x.
                        If y = 1 Then
                            fl.WriteLine("G00X" & Format(s, "0.000") & "Y" & Format(StartY, "0.000"))
                            fl.WriteLine("G00Z" & Format(n + 10, "0.000"))
                            fl.WriteLine("G01Z" & Format(n, "0.000"))
                        Else
                            fl.WriteLine("G01X" & Format(s, "0.000"))
                        End If
                        If x > 0 Then
                            fl.WriteLine("G01Y" & Format(EndY, "0.000"))
                        Else
                            fl.WriteLine("G01Y" & Format(StartY, "0.000"))
                        End If
                        x = x * -1
                    End If
                    y = y + 1
                    s = s - r
                Loop
                ' In zigzag mode the tool is still at depth after the row's last pass, so it
                ' retracts here.
                If way = 2 Then
                    fl.WriteLine("G00Z" & Format(RapidZ, "0.000"))
                End If
                ' Layers step down by Zkirikomi, with m moving q toward the wall, until the next
                ' step would pass YF. One last layer is then cut exactly at YF and XF, and endFlg
                ' makes the following step fall below YF, which ends the loop. Example: remainder
                ' 0.5, step 1 and YF -8.768 give layers -0.5, -1.5 through -8.5, then -8.768.
                If endFlg > 0 Or n - YF > Zkirikomi Then
                    n = n - Zkirikomi
                    m = m + q
                Else
                    n = YF
                    m = XF
                    endFlg = 1
                End If
            Loop Until n < YF
            ' Arc layers are cut only when the requested inside radius is larger than the tool
            ' corner radius plus the remainder.
            If Acorner > Corner + NokosiRyo Then
                fl.WriteLine("( ----------------- R CUT ------------------ )")

                Dim ang As Double
                Dim siz(6) As Double
                Dim tikan As Double
                ' RR is the radius the tool corner centre follows around the arc. The drop from YF
                ' to the remainder floor works out to RR * (1 - cosP), and rCount is that drop
                ' divided by Zkirikomi, rounded up. For example, 0.732 with a step of 0.3 gives 3.
                RR = Acorner - t
                rCount = Fix((YF + Depth - NokosiRyo) / Zkirikomi)
                If YF + Depth - NokosiRyo > rCount * Zkirikomi Then
                    rCount = rCount + 1
                End If
                ' u is the vertical distance below the arc centre. It starts at the tangent point,
                ' RR * cosP, and grows by Zkirikomi per layer, so n falls by exactly one step each
                ' time. The rCount - 1 intermediate layers keep u below RR, so the square root
                ' stays real; the floor layer at u = RR is cut after the loop.
                u = RR * cosP
                For z = 1 To rCount - 1
                    u = u + Zkirikomi
                    ang = u / RR
                    tikan = Math.Sqrt(1 - ang * ang)
                    ' X of the arc at this height, shifted by i to the tool axis.
                    m = CentR.cpt.x - RR * tikan + i

                    n = CentR.cpt.y - RR * ang - Corner

                    p = o - m
                    w = Fix(p / Xkirikomi)
                    If w = 0 Then
                        w = 1
                    End If
                    r = p / w
                    If r > XMaxkiri Then
                        w = w + 1
                        r = p / w
                    End If

                    x = 1
                    y = 1
                    s = o - r
                    Do Until s + 0.01 < m Or (r <= 0 And y > 1)
                        If way = 1 Then
                            fl.WriteLine("G00X" & Format(s, "0.000") & "Y" & Format(StartY, "0.000"))
                            fl.WriteLine("G00Z" & Format(n + 10, "0.000"))
                            fl.WriteLine("G01Z" & Format(n, "0.000"))
                            fl.WriteLine("G01Y" & Format(EndY, "0.000"))
                            fl.WriteLine("G00Z" & Format(RapidZ, "0.000"))
                        Else
                            If y = 1 Then
                                fl.WriteLine("G00X" & Format(s, "0.000") & "Y" & Format(StartY, "0.000"))
                                fl.WriteLine("G00Z" & Format(n + 10, "0.000"))
                                fl.WriteLine("G01Z" & Format(n, "0.000"))
                            Else
                                fl.WriteLine("G01X" & Format(s, "0.000"))
                            End If
                            If x > 0 Then
                                fl.WriteLine("G01Y" & Format(EndY, "0.000"))
                            Else
                                fl.WriteLine("G01Y" & Format(StartY, "0.000"))
                            End If
                            x = x * -1
                        End If
                        y = y + 1
                        s = s - r
                    Loop
                    If way = 2 Then
                        fl.WriteLine("G00Z" & Format(RapidZ, "0.000"))
                    End If
                Next z

                ' Floor layer: the tool axis is directly below the arc centre, at the remainder
                ' height.
                m = CentR.cpt.x + i
                n = -Depth + NokosiRyo

                p = o - m
                w = Fix(p / Xkirikomi)
                If w = 0 Then
                    w = 1
                End If
                r = p / w
                If r > XMaxkiri Then
                    w = w + 1
                    r = p / w
                End If

                x = 1
                y = 1
                s = o - r
                Do Until s + 0.01 < m Or (r <= 0 And y > 1)
                    If way = 1 Then
                        fl.WriteLine("G00X" & Format(s, "0.000") & "Y" & Format(StartY, "0.000"))
                        fl.WriteLine("G00Z" & Format(n + 10, "0.000"))
                        fl.WriteLine("G01Z" & Format(n, "0.000"))
                        fl.WriteLine("G01Y" & Format(EndY, "0.000"))
                        fl.WriteLine("G00Z" & Format(RapidZ, "0.000"))
                    Else
                        If y = 1 Then
                            fl.WriteLine("G00X" & Format(s, "0.000") & "Y" & Format(StartY, "0.000"))
                            fl.WriteLine("G00Z" & Format(n + 10, "0.000"))
                            fl.WriteLine("G01Z" & Format(n, "0.000"))
                        Else
                            fl.WriteLine("G01X" & Format(s, "0.000"))
                        End If
                        If x > 0 Then
                            fl.WriteLine("G01Y" & Format(EndY, "0.000"))
                        Else
                            fl.WriteLine("G01Y" & Format(StartY, "0.000"))
                        End If
                        x = x * -1
                    End If
                    y = y + 1
                    s = s - r
                Loop
                If way = 2 Then
                    fl.WriteLine("G00Z" & Format(RapidZ, "0.000"))
                End If

                fl.WriteLine("( ----------------- R REVISION ----------------- )")
                ' Six extra single passes on the arc, at 0.1, 0.2, 0.3, 0.5, 0.75 and 1.5 steps
                ' above the floor layer. Each is cut one way in Y, whatever way is set.
                siz(1) = RR - Zkirikomi * 0.1
                siz(2) = RR - Zkirikomi * 0.2
                siz(3) = RR - Zkirikomi * 0.3
                siz(4) = RR - Zkirikomi * 0.5
                siz(5) = RR - Zkirikomi * 0.75
                siz(6) = RR - Zkirikomi * 1.5
                For z = 1 To 6
                    ang = siz(z) / RR
                    tikan = Math.Sqrt(1 - ang * ang)
                    m = CentR.cpt.x - RR * tikan + i
                    n = CentR.cpt.y - RR * ang - Corner
                    fl.WriteLine("G00X" & Format(m, "0.000") & "Y" & Format(StartY, "0.000"))
                    fl.WriteLine("G00Z" & Format(n + 10, "0.000"))
                    fl.WriteLine("G01Z" & Format(n, "0.000"))
                    fl.WriteLine("G01Y" & Format(EndY, "0.000"))
                    fl.WriteLine("G00Z" & Format(RapidZ, "0.000"))
                Next z
            End If

            ' Every program returns to X0 Y0, stops the spindle and ends with M02 and a closing
            ' percent line.
            fl.WriteLine("G00X0Y0")

            fl.WriteLine("M05")
            fl.WriteLine("M02")
            fl.WriteLine("%")
            fl.Close()

            ' The check program cuts one row along the top at the remainder height. It then traces
            ' the finished outline with combined X-Z feeds: down the wall in the same steps as the
            ' roughing layers, to XF and YF, then around the arc and onto the floor.
            fl = New System.IO.StreamWriter(FilePath2)

            fl.WriteLine("%")
            fl.WriteLine("(CHECK DIAGONAL INSIDE R)")
            fl.WriteLine("(WIDTH " & Format(LengX, "0.00") & " ANG " & Format(AngD, "0.00") & " DEPTH " & Format(Depth, "0.00") & " CORNER RAD " & Format(CornerRad, "0.00") & " R)")
            fl.WriteLine("(RADIUS " & Format(CutterD, "0.00") & " PAI CORNER " & Format(Corner, "0.00") & " R)")
            fl.WriteLine("( Z DOWN " & Format(Zkirikomi, "0.00") & " REMAINDER " & Format(NokosiRyo, "0.00") & ")")
            fl.WriteLine("(Y START " & Format(StartY, "0.00") & "  Y END " & Format(EndY, "0.00") & ")")
            If G92 = 1 Then
                fl.WriteLine("G90G92X0Y0Z" & Format(RapidZ, "0.000"))
            Else
                fl.WriteLine("G90G00Z" & Format(RapidZ, "0.000"))
                fl.WriteLine("G00X0Y0")
            End If
            fl.WriteLine("S" & Format(Speed, "0"))
            fl.WriteLine("F" & Format(Feed, "0"))
            fl.WriteLine("M03")

            n = NokosiRyo
            ' There is no q here, so this row reaches the wall top itself rather than stopping one
            ' step in.
            m = -LengX + CutterR - z2

            fl.WriteLine("( ----------------- DIAGONAL CUT ------------------ )")
            p = o - m
            w = Fix(p / Xkirikomi)
            If w = 0 Then
                w = 1
            End If
            r = p / w
            If r > XMaxkiri Then
                w = w + 1
                r = p / w
            End If
            x = 1
            y = 1
            s = o - r
            Do Until s + 0.01 < m Or (r <= 0 And y > 1)
                If way = 1 Then
                    fl.WriteLine("G00X" & Format(s, "0.000") & "Y" & Format(StartY, "0.000"))
                    fl.WriteLine("G00Z" & Format(n + 10, "0.000"))
                    fl.WriteLine("G01Z" & Format(n, "0.000"))
                    fl.WriteLine("G01Y" & Format(EndY, "0.000"))
                    fl.WriteLine("G00Z" & Format(RapidZ, "0.000"))
                Else
                    If y = 1 Then
                        fl.WriteLine("G00X" & Format(s, "0.000") & "Y" & Format(StartY, "0.000"))
                        fl.WriteLine("G00Z" & Format(n + 10, "0.000"))
                        fl.WriteLine("G01Z" & Format(n, "0.000"))
                    Else
                        fl.WriteLine("G01X" & Format(s, "0.000"))
                    End If
                    If x > 0 Then
                        fl.WriteLine("G01Y" & Format(EndY, "0.000"))
                    Else
                        fl.WriteLine("G01Y" & Format(StartY, "0.000"))
                    End If
                    x = x * -1
                End If
                y = y + 1
                s = s - r
            Loop

            If way = 2 Then
                fl.WriteLine("G00Z" & Format(RapidZ, "0.000"))
            End If

            fl.WriteLine("G00X" & Format(m, "0.000") & "Y" & Format(StartY, "0.000"))
            fl.WriteLine("G00Z" & Format(n + 10, "0.000"))
            fl.WriteLine("G01Z" & Format(n, "0.000"))

            endFlg = -1
            ' One X-Z point is written per step. After the point at XF and YF, n equals YF and the
            ' loop condition ends the loop.
            Do Until n <= YF
                If endFlg > 0 Then
                    Exit Do
                Else
                    If n - YF > Zkirikomi Then
                        n = n - Zkirikomi
                        m = m + q
                    Else
                        n = YF
                        m = XF
                        endFlg = 1
                    End If
                End If
                fl.WriteLine("G01X" & Format(m, "0.000") & "Z" & Format(n, "0.000"))
            Loop
            If Acorner > Corner + NokosiRyo Then
                fl.WriteLine("( ----------------- R CUT ------------------ )")

                Dim ang As Double
                Dim tikan As Double
                u = RR * cosP
                ' Same arc heights as the roughing program's arc layers, built from rCount and RR
                ' as set there.
                For z = 1 To rCount - 1
                    u = u + Zkirikomi
                    ang = u / RR
                    tikan = Math.Sqrt(1 - ang * ang)
                    m = CentR.cpt.x - RR * tikan + i
                    n = CentR.cpt.y - RR * ang - Corner
                    fl.WriteLine("G01X" & Format(m, "0.000") & "Z" & Format(n, "0.000"))
                Next z
                m = CentR.cpt.x + i
                n = -Depth + NokosiRyo
                fl.WriteLine("G01X" & Format(m, "0.000") & "Z" & Format(n, "0.000"))
            End If
            ' M01 is an optional stop placed while the tool is still at the end of the outline,
            ' before the retract.
            fl.WriteLine("M01")
            fl.WriteLine("M03")
            fl.WriteLine("G00Z" & Format(RapidZ, "0.000"))
            fl.WriteLine("G00X0Y0")

            fl.WriteLine("M05")
            fl.WriteLine("M02")
            fl.WriteLine("%")
            fl.Close()

            ' The floor-finish program cuts a single row at full depth with no remainder, from o
            ' to the point below the arc centre. Its header has no step or remainder line.
            fl = New System.IO.StreamWriter(FilePath3)

            fl.WriteLine("%")
            fl.WriteLine("(DIAGONAL INSIDE R FINISH BASE)")
            fl.WriteLine("(WIDTH " & Format(LengX, "0.00") & " ANG " & Format(AngD, "0.00") & " DEPTH " & Format(Depth, "0.00") & " CORNER RAD " & Format(CornerRad, "0.00") & " R)")
            fl.WriteLine("(RADIUS " & Format(CutterD, "0.00") & " PAI CORNER " & Format(Corner, "0.00") & " R)")
            fl.WriteLine("(Y START " & Format(StartY, "0.00") & "  Y END " & Format(EndY, "0.00") & ")")
            If G92 = 1 Then
                fl.WriteLine("G90G92X0Y0Z" & Format(RapidZ, "0.000"))
            Else
                fl.WriteLine("G90G00Z" & Format(RapidZ, "0.000"))
                fl.WriteLine("G00X0Y0")
            End If
            fl.WriteLine("S" & Format(Speed, "0"))
            fl.WriteLine("F" & Format(Feed, "0"))
            fl.WriteLine("M03")
            m = CentR.cpt.x + i
            n = -Depth
            p = o - m
            w = Fix(p / Xkirikomi)
            If w = 0 Then
                w = 1
            End If
            r = p / w
            If r > XMaxkiri Then
                w = w + 1
                r = p / w
            End If
            x = 1
            y = 1
            s = o - r
            Do Until s + 0.01 < m Or (r <= 0 And y > 1)
                If way = 1 Then
                    fl.WriteLine("G00X" & Format(s, "0.000") & "Y" & Format(StartY, "0.000"))
                    fl.WriteLine("G00Z" & Format(n + 10, "0.000"))
                    fl.WriteLine("G01Z" & Format(n, "0.000"))
                    fl.WriteLine("G01Y" & Format(EndY, "0.000"))
                    fl.WriteLine("G00Z" & Format(RapidZ, "0.000"))
                Else
                    If y = 1 Then
                        fl.WriteLine("G00X" & Format(s, "0.000") & "Y" & Format(StartY, "0.000"))
                        fl.WriteLine("G00Z" & Format(n + 10, "0.000"))
                        fl.WriteLine("G01Z" & Format(n, "0.000"))
                    Else
                        fl.WriteLine("G01X" & Format(s, "0.000"))
                    End If
                    If x > 0 Then
                        fl.WriteLine("G01Y" & Format(EndY, "0.000"))
                    Else
                        fl.WriteLine("G01Y" & Format(StartY, "0.000"))
                    End If
                    x = x * -1
                End If
                y = y + 1
                s = s - r
            Loop
            If way = 2 Then
                fl.WriteLine("G00Z" & Format(RapidZ, "0.000"))
            End If

            fl.WriteLine("G00X0Y0")

            fl.WriteLine("M05")
            fl.WriteLine("M02")
            fl.WriteLine("%")
            fl.Close()

            If English = True Then
                MessageBox.Show("finished!", "Confirmation")
            Else
                MessageBox.Show("完了！", "確認")
            End If
        Catch ex As Exception
            ' The writer left open by the failure is handed to CloseAfterError; files closed
            ' before the failure keep what was written to them.
            MsgBox(ex.Message)
            CloseAfterError(fl)
        End Try

    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        ' The dialog opens at the folder currently typed in the box and writes back only when the
        ' user confirms.
        FolderBrowserDialog1.SelectedPath = txtDir.Text
        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtDir.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' The ini line order must match FormDInside_Load: 20 text fields, then the G92 flag (1 or 0),
    ''' then the direction (1 or 2).
    ''' </summary>
    Private Sub FormDInside_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' The flag is cleared before the ini write, so it is false even when the write fails.
        flgDinside = False
        Try
            ' The ini file goes in the application's startup folder, which Load stored in Curdr.
            Dim writer As New System.IO.StreamWriter(Curdr & "\DRInside.ini")
            writer.WriteLine(txtDia.Text)
            writer.WriteLine(txtCornerR.Text)
            writer.WriteLine(txtFeed.Text)
            writer.WriteLine(txtSpeed.Text)
            writer.WriteLine(txtZkirikomi.Text)
            writer.WriteLine(txtNokosi.Text)
            writer.WriteLine(txtMiniHaba.Text)
            writer.WriteLine(txtMaxHaba.Text)
            writer.WriteLine(txtZrapid.Text)
            writer.WriteLine(txtDepth.Text)
            writer.WriteLine(txtHaba1.Text)
            writer.WriteLine(txtHaba2.Text)
            writer.WriteLine(txtAng.Text)
            writer.WriteLine(txtRad.Text)
            writer.WriteLine(txtYstart.Text)
            writer.WriteLine(txtYend.Text)
            writer.WriteLine(txtDir.Text)
            writer.WriteLine(txtFile.Text)
            writer.WriteLine(txtFile2.Text)
            writer.WriteLine(txtFile3.Text)
            If RdoBtnYes.Checked = True Then
                writer.WriteLine("1")
            Else
                writer.WriteLine("0")
            End If
            If RdoBtn1way.Checked = True Then
                writer.WriteLine("1")
            Else
                writer.WriteLine("2")
            End If
            writer.Close()
        Catch ex As Exception
            If English = True Then
                MsgBox(Curdr & "DRInside.ini file is can't Write." & vbCrLf & ex.Message, , "Error!")
            Else
                MsgBox(Curdr & "DRInside.iniファイルが書き込めません。" & vbCrLf & ex.Message, , "エラー！")
            End If
        End Try
    End Sub

    Private Sub FormDInside_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' pai and Curdr are set before anything else, because analysis, CheckData and both ini
        ' paths depend on them.
        pai = Math.PI
        Curdr = System.Windows.Forms.Application.StartupPath
        flgDinside = True
        Try
            ' A missing ini file leaves the designer defaults in place. A read or conversion
            ' failure jumps to the Catch, which also skips the English relabelling below because
            ' it is in the same Try.
            If System.IO.File.Exists(Curdr & "\DRInside.ini") = True Then
                Using reader As New System.IO.StreamReader(Curdr & "\DRInside.ini")
                txtDia.Text = reader.ReadLine
                txtCornerR.Text = reader.ReadLine
                txtFeed.Text = reader.ReadLine
                txtSpeed.Text = reader.ReadLine
                txtZkirikomi.Text = reader.ReadLine
                txtNokosi.Text = reader.ReadLine
                txtMiniHaba.Text = reader.ReadLine
                txtMaxHaba.Text = reader.ReadLine
                txtZrapid.Text = reader.ReadLine
                txtDepth.Text = reader.ReadLine
                txtHaba1.Text = reader.ReadLine
                txtHaba2.Text = reader.ReadLine
                txtAng.Text = reader.ReadLine
                txtRad.Text = reader.ReadLine
                txtYstart.Text = reader.ReadLine
                txtYend.Text = reader.ReadLine
                txtDir.Text = reader.ReadLine
                txtFile.Text = reader.ReadLine
                txtFile2.Text = reader.ReadLine
                txtFile3.Text = reader.ReadLine
                ' Any value other than 1 selects No for G92 and 2way for the direction.
                G92 = CType(reader.ReadLine, Integer)
                If G92 = 1 Then
                    RdoBtnYes.Checked = True
                Else
                    RdoBtnNo.Checked = True
                End If
                way = CType(reader.ReadLine, Integer)
                If way = 1 Then
                    RdoBtn1way.Checked = True
                Else
                    RdoBtn2way.Checked = True
                End If
                End Using
            End If

            ' Relabels the form only in English mode; otherwise the designer's text stays.
            If English = True Then
                Me.Text = "DIAGONAL INSIDE R  RADIUS TOOL"
                Label1.Text = "INSIDE R"
                Label3.Text = "RADIUS"
                Label2.Text = "A. Diameter:"
                Label4.Text = "B. Corner R"
                Label7.Text = "Feed Rate:"
                Label25.Text = "Spindle Speed:"
                Label9.Text = "D. Surface Interval:"
                Label24.Text = "G. Remainder:"
                Label11.Text = "E. Std. Cutting Width:"
                Label13.Text = "F. Limit Cutting Width:"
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
                Label33.Text = "Finish Base:"
                Label17.Text = "Write Folder:"
                btnEditC.Text = "EDIT"
                btnEdit.Text = "EDIT"
                btnEditS.Text = "EDIT"
                BtnTimeA.Text = "TIME"
                BtnTimeS.Text = "TIME"
                btnSelect.Text = "SELECT"
                BtnDispCheck.Text = "NC CHECK"
                BtnDisp.Text = "NC DISPLAY"
                BtnDispSiage.Text = "NC FINISH"
                btnExe.Text = "START"
                btnCancel.Text = "CANCEL"
            End If

        Catch ex As Exception
            If English = True Then
                MsgBox(Curdr & "\DRInside.ini can't read." & vbCrLf & ex.Message)
            Else
                MsgBox(Curdr & "\DRInside.iniファイルが読めません。" & vbCrLf & ex.Message)
            End If
        End Try
    End Sub

    Private Sub BtnDisp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDisp.Click
        ' The window is shown only when analysis succeeds, the roughing file exists and ncplot2
        ' does not return 1.
        Dim newWin As New FormGraphMenInside
        If analysis() = False Then
            Return
        End If
        If System.IO.File.Exists(FilePath) = False Then
            If English = True Then
                MessageBox.Show("There is no NC file.", "Confirmation")
            Else
                MessageBox.Show("ＮＣファイル名が存在しません。", "確認")
            End If
            Return
        End If
        If ncplot2(FilePath) = 1 Then
            If English = True Then
                MessageBox.Show("Ther is an Error. and Can't Display.", "Confirmation")
            Else
                MessageBox.Show("エラーがあるので描画できません。", "確認")
            End If
            Return
        End If
        newWin.ShowDialog()
    End Sub

    Private Sub BtnDispCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDispCheck.Click
        ' Same sequence as BtnDisp_Click, applied to the check program.
        Dim newWin As New FormGraphMenInside
        If analysis() = False Then
            Return
        End If
        If System.IO.File.Exists(FilePath2) = False Then
            If English = True Then
                MessageBox.Show("There is no Check NC file.", "Confirmation")
            Else
                MessageBox.Show("チェックＮＣファイル名が存在しません。", "確認")
            End If
            Return
        End If
        If ncplot2(FilePath2) = 1 Then
            If English = True Then
                MessageBox.Show("Ther is an Error. and Can't Display.", "Confirmation")
            Else
                MessageBox.Show("エラーがあるので描画できません。", "確認")
            End If
            Return
        End If
        newWin.ShowDialog()
    End Sub

    Private Sub BtnDispSiage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDispSiage.Click
        ' Same sequence as BtnDisp_Click, applied to the floor-finish program.
        Dim newWin As New FormGraphMenInside
        If analysis() = False Then
            Return
        End If
        If System.IO.File.Exists(FilePath3) = False Then
            If English = True Then
                MessageBox.Show("There is no Finish NC file.", "Confirmation")
            Else
                MessageBox.Show("底面仕上げＮＣファイル名が存在しません。", "確認")
            End If
            Return
        End If
        If ncplot2(FilePath3) = 1 Then
            If English = True Then
                MessageBox.Show("Ther is an Error. and Can't Display.", "Confirmation")
            Else
                MessageBox.Show("エラーがあるので描画できません。", "確認")
            End If
            Return
        End If
        newWin.ShowDialog()
    End Sub

    Private Sub btnEditC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditC.Click
        ' Needs only the folder and the file name, not a full analysis. The path is quoted so a
        ' space in it stays a single argument to UseEditor.
        If txtDir.Text = "" Or txtFile2.Text = "" Then
            If English = True Then
                MsgBox("Fill out the Directory & FileName.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("ディレクトリとファイル名を埋めてください。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Return
        End If
        FilePath2 = txtDir.Text + "\" + txtFile2.Text
        Shell(UseEditor + " """ & FilePath2 & """ ", AppWinStyle.NormalFocus)
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If txtDir.Text = "" Or txtFile.Text = "" Then
            If English = True Then
                MsgBox("Fill out the Directory & FileName.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("ディレクトリとファイル名を埋めてください。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Return
        End If
        FilePath = txtDir.Text + "\" + txtFile.Text
        Shell(UseEditor + " """ & FilePath & """ ", AppWinStyle.NormalFocus)
    End Sub

    Private Sub btnEditS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditS.Click
        If txtDir.Text = "" Or txtFile3.Text = "" Then
            If English = True Then
                MsgBox("Fill out the Directory & FileName.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("ディレクトリとファイル名を埋めてください。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Return
        End If
        FilePath3 = txtDir.Text + "\" + txtFile3.Text
        Shell(UseEditor + " """ & FilePath3 & """ ", AppWinStyle.NormalFocus)
    End Sub

    Private Sub BtnTimeA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTimeA.Click
        ' Runs GetNcTime on the roughing program once analysis passes and the file exists; a
        ' return of 1 is treated as failure.
        Dim newWin As New FormNcTime
        If analysis() = False Then
            Return
        End If
        If System.IO.File.Exists(FilePath) = False Then
            If English = True Then
                MessageBox.Show("There is no NC file.", "Confirmation")
            Else
                MessageBox.Show("ＮＣファイル名が存在しません。", "確認")
            End If
            Return
        End If
        ' RapidZ is current only after analysis above has run, so this assignment has to stay
        ' after that call.
        Pmd(3) = RapidZ
        If GetNcTime(FilePath) = 1 Then
            If English = True Then
                MessageBox.Show("Ther is an Error. and Can't Excecute.", "Confirmation")
            Else
                MessageBox.Show("エラーがあるので実行できません。", "確認")
            End If
            Return
        End If
        newWin.LblFile.Text = txtFile.Text
        newWin.ShowDialog()

    End Sub

    Private Sub BtnTimeS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTimeS.Click
        ' Same sequence as BtnTimeA_Click, applied to the floor-finish program.
        Dim newWin As New FormNcTime
        If analysis() = False Then
            Return
        End If
        If System.IO.File.Exists(FilePath3) = False Then
            If English = True Then
                MessageBox.Show("There is no Finish NC file.", "Confirmation")
            Else
                MessageBox.Show("底面仕上げＮＣファイル名が存在しません。", "確認")
            End If
            Return
        End If
        Pmd(3) = RapidZ
        If GetNcTime(FilePath3) = 1 Then
            If English = True Then
                MessageBox.Show("Ther is an Error. and Can't Excecute.", "Confirmation")
            Else
                MessageBox.Show("エラーがあるので実行できません。", "確認")
            End If
            Return
        End If
        newWin.LblFile.Text = txtFile3.Text
        newWin.ShowDialog()
    End Sub


    Private Sub txtAng_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAng.LostFocus
        ' Empty boxes are skipped, so clearing a box does not start a derivation.
        If txtAng.Text <> "" Then
            CheckData()
        End If
    End Sub
    Private Sub txtHaba1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHaba1.LostFocus
        If txtHaba1.Text <> "" Then
            CheckData()
        End If
    End Sub
    Private Sub txtHaba2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHaba2.LostFocus
        If txtHaba2.Text <> "" Then
            CheckData()
        End If
    End Sub

    ''' <summary>
    ''' Derives the third of upper width, lower width and angle from the other two and the depth. It
    ''' tries upper width with angle first, then both widths, then lower width with angle. When all
    ''' three boxes hold text the first branch always applies, so the lower width is recomputed even
    ''' if it was the box just edited. Results are written to five decimals, well inside the 0.01
    ''' degree agreement analysis requires.
    ''' </summary>
    Private Sub CheckData()
        Try
        ' CheckFukasa also loads Depth, which every branch below uses.
        If CheckFukasa() = False Then
            Return
        End If
        Dim x As Double

        If txtHaba1.Text <> "" And txtAng.Text <> "" Then
            LengX = txtHaba1.Text
            AngD = txtAng.Text
            If LengX <= 0 Or AngD <= 0 Then
                If English = True Then
                    MsgBox("Data is 0 or Minus Value.", MsgBoxStyle.OkOnly, "Error!")
                Else
                    MsgBox("ゼロか、マイナス値が入っています。", MsgBoxStyle.OkOnly, "エラー！")
                End If
                Return
            End If
            If AngD >= 90 Then
                If English = True Then
                    MsgBox("Angle is greater than 90 degree.", MsgBoxStyle.OkOnly, "Error!")
                Else
                    MsgBox("角度が９０度より大きい。", MsgBoxStyle.OkOnly, "エラー！")
                End If
                Return
            End If
            AngR = AngD * pai / 180

            ' Example: depth 10, upper width 30 and 45 degrees give a lower width of 30 - 10 / 1 =
            ' 20.
            x = LengX - Depth / Math.Tan(AngR)
            txtHaba2.Text = Format(x, "0.00000")

        ElseIf txtHaba1.Text <> "" And txtHaba2.Text <> "" Then
            LengX = txtHaba1.Text
            LengX2 = txtHaba2.Text
            If LengX <= 0 Or LengX2 <= 0 Then
                If English = True Then
                    MsgBox("Data is 0 or Minus Value.", MsgBoxStyle.OkOnly, "Error!")
                Else
                    MsgBox("ゼロか、マイナス値が入っています。", MsgBoxStyle.OkOnly, "エラー！")
                End If
                Return
            End If


            ' Example: depth 10 with widths 30 and 20 gives Atan(1) = 45 degrees. With a positive
            ' depth, equal widths give an infinite ratio and 90.
            x = Math.Atan(Depth / (LengX - LengX2)) * 180 / pai
            txtAng.Text = Format(x, "0.00000")
        ElseIf txtHaba2.Text <> "" And txtAng.Text <> "" Then
            LengX2 = txtHaba2.Text
            AngD = txtAng.Text
            If LengX2 <= 0 Or AngD <= 0 Then
                If English = True Then
                    MsgBox("Data is 0 or Minus Value.", MsgBoxStyle.OkOnly, "Error!")
                Else
                    MsgBox("ゼロか、マイナス値が入っています。", MsgBoxStyle.OkOnly, "エラー！")
                End If
                Return
            End If
            If AngD >= 90 Then
                If English = True Then
                    MsgBox("Angle is greater than 90 degree.", MsgBoxStyle.OkOnly, "Error!")
                Else
                    MsgBox("角度が９０度より大きい。", MsgBoxStyle.OkOnly, "エラー！")
                End If
                Return
            End If
            AngR = AngD * pai / 180
            ' Example: lower width 20, depth 10 and 45 degrees give an upper width of 30.
            x = LengX2 + Depth / Math.Tan(AngR)
            txtHaba1.Text = Format(x, "0.00000")
        End If
        Catch ex As Exception
            ' Non-numeric text in any of the boxes involved, including the depth read in
            ' CheckFukasa, ends here.
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Requires a filled, positive depth before any slope value is derived; zero is rejected here.
    ''' Non-numeric text throws to the caller.
    ''' </summary>
    Private Function CheckFukasa()
        If txtDepth.Text = "" Then
            If English = True Then
                MessageBox.Show("First, Input a depth.", "Confirmation")
            Else
                MessageBox.Show("先に深さを入れて下さい。", "確認")
            End If
            Return (False)
        End If
        Depth = txtDepth.Text
        If Depth <= 0 Then
            If English = True Then
                MsgBox("Depth is 0 or Minus Value.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("深さが入っていないか、マイナス値が入っています。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Return (False)
        End If
        Return (True)
    End Function
End Class
