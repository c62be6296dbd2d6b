''' <summary>
''' Collects V-slot and ball-tool settings, works out the missing slot geometry, and writes two NC
''' programs. The first is a roughing program that steps down the slot walls and then around the
''' bottom arc. The second is a check program that traces the finished profile as one contour. Every
''' action that needs numbers calls analysis first, because analysis validates the text boxes and
''' fills the shared variables that btnExe_Click, the preview buttons and the time estimate read.
''' FilePath and FilePath2 point to the two programs, and the form saves its field values to
''' VslotR.ini beside the executable on closing and reads them back in the same order on load.
''' </summary>
Public Class FormVslotR

    ''' <summary>
    ''' Full path of the main NC program, built as txtDir and txtFile joined with a backslash; set
    ''' by analysis and by btnEdit_Click.
    ''' </summary>
    Dim FilePath As String
    ''' <summary>
    ''' Full path of the check NC program, built from txtDir and txtFile2; set by analysis and by
    ''' btnEditC_Click.
    ''' </summary>
    Dim FilePath2 As String

    ''' <summary>
    ''' Validates the form, derives the missing V-slot values and loads the shared module variables
    ''' used by the writers, previews and time estimate. It returns False after showing a message
    ''' for the first failing check, or for non-numeric text that makes CDbl or CInt throw.
    ''' </summary>
    Private Function analysis()

        ' Blank text is caught here, before any CDbl call, but non-numeric text such as letters
        ' still reaches the conversions below and ends in the Catch, which returns False.
        If txtDia.Text = "" Or txtNokosi.Text = "" Or txtFeed.Text = "" Or txtSpeed.Text = "" Or txtZrapid.Text = "" _
            Or txtRad.Text = "" Or txtYstart.Text = "" Or txtYend.Text = "" Or txtMiniHaba.Text = "" Or txtMaxHaba.Text = "" _
            Or txtFeedD.Text = "" Or txtZkirikomi.Text = "" _
            Or txtDir.Text = "" Or txtFile.Text = "" Or txtFile2.Text = "" Then
            If English Then
                MsgBox("Fill out the Blank.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("空白の項目があります。空白を埋めてください。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            analysis = False
            Exit Function
        ElseIf txtCenZ.Text = "" And txtVmizoZ.Text = "" Then
            If English Then
                MsgBox("Input Depth of circle center or Depth of V slot edge.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("円の中心深さ　または　Ｖ溝角深さ　のどちらかを入力して下さい。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            analysis = False
            Exit Function
        ElseIf txtAng.Text = "" And txtHaba.Text = "" Then
            If English Then
                MsgBox("Input Angle or Width 0f V slot.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("Ｖ溝の角度　または　Ｖ溝の幅　のどちらかを入力して下さい。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            analysis = False
            Exit Function
        Else
            Try
            ' iFlg1 records the source depth (1 for centre depth, 2 for V depth) and iFlg2 the
            ' source slot measure (1 for angle, 2 for width). When both boxes of a pair are
            ' filled, the centre depth and the angle win, and the other box is overwritten with a
            ' derived value.
            Dim iFlg1, iFlg2 As Integer
            If txtCenZ.Text <> "" And txtVmizoZ.Text <> "" Then
                CentZ = CDbl(txtCenZ.Text)
                iFlg1 = 1
            ElseIf txtVmizoZ.Text = "" Then
                CentZ = CDbl(txtCenZ.Text)
                iFlg1 = 1
            Else
                VmizoZ = CDbl(txtVmizoZ.Text)
                iFlg1 = 2
            End If
            If txtAng.Text <> "" And txtHaba.Text <> "" Then
                Vang = CDbl(txtAng.Text)
                iFlg2 = 1
            ElseIf txtHaba.Text = "" Then
                Vang = CDbl(txtAng.Text)
                iFlg2 = 1
            Else
                Vhaba = CDbl(txtHaba.Text)
                iFlg2 = 2

            End If
            CutterD = CDbl(txtDia.Text)
            If CutterD <= 0 Then
                If English Then
                    MsgBox("Cutter Diameter is 0 or Minus Value.", MsgBoxStyle.OkOnly, "Error!")
                Else
                    MsgBox("工具径が入っていないか、マイナスの値が入っています。", MsgBoxStyle.OkOnly, "エラー！")
                End If
                analysis = False
                Exit Function
            End If
            ' CutR2 is the bare ball radius; the remainder is added later to form CutterR.
            CutR2 = CutterD / 2
            NokosiRyo = CDbl(txtNokosi.Text)
            If NokosiRyo < 0 Then
                If English Then
                    MsgBox("Remainder is Minus Value. Input Plus Value.", MsgBoxStyle.OkOnly, "Error!")
                Else
                    MsgBox("残し量に、マイナスの値が入っています。", MsgBoxStyle.OkOnly, "エラー！")
                End If
                analysis = False
                Exit Function
            End If

            LengX = CDbl(txtRad.Text)
            ' The arc must be larger than the ball radius plus remainder. For example, a 6 mm ball
            ' with a 0.2 remainder needs a radius above 3.2.
            If LengX <= CutR2 + NokosiRyo Then
                If English Then
                    MsgBox("Radius is same or less than cutter diameter.", MsgBoxStyle.OkOnly, "Error!")
                Else
                    MsgBox("円の半径が工具径と等しいか、または小さいです。", MsgBoxStyle.OkOnly, "エラー！")
                End If
                analysis = False
                Exit Function
            End If
            pai = Math.PI

            If iFlg2 = 1 Then
                VangR = Vang * pai / 180 ' Degree to Radian conversion
                VangR2 = VangR / 2
                Dim t As Double

                ' With the half angle h known, the arc centre lies t = radius / sin h above the V
                ' apex on the slot axis. For 90 degrees, radius 5 and centre depth 10: t =
                ' 7.07107, V depth = 17.07107, and width = 2 × 17.07107 × tan 45° = 34.14214.
                t = LengX / Math.Sin(VangR2)
                If iFlg1 = 1 Then
                    VmizoZ = CentZ + t
                    txtVmizoZ.Text = Format(VmizoZ, "0.00000")
                Else
                    CentZ = VmizoZ - t
                    txtCenZ.Text = CentZ
                End If
                Vhaba = 2.0 * VmizoZ * Math.Tan(VangR2)
                txtHaba.Text = Format(Vhaba, "0.00000")

            Else
                If iFlg1 = 1 Then
                    ' Width and centre depth are known here. With a = width / (2 × radius),
                    ' requiring sin h = radius / t and tan h = (width / 2) / (centre + t) gives
                    ' (a² − 1)t² − 2·centre·t − (a²·radius² + centre²) = 0, and the larger root is
                    ' used as t. In the same example, width 34.14214, radius 5 and centre 10 give
                    ' a = 3.41421 and t = 7.07107.
                    Dim a, b, c, x1, x2, t As Double
                    a = Vhaba / (2 * LengX)
                    b = a * a - 1
                    c = -2 * CentZ
                    Dim d As Double = -a * a * LengX * LengX - CentZ * CentZ
                    x1 = -c + Math.Sqrt(c * c - 4 * b * d)
                    x2 = -c - Math.Sqrt(c * c - 4 * b * d)
                    x1 = x1 / (2 * b)
                    x2 = x2 / (2 * b)
                    If x1 > x2 Then
                        t = x1
                    Else
                        t = x2
                    End If

                    VmizoZ = CentZ + t
                    txtVmizoZ.Text = Format(VmizoZ, "0.00000")
                    ' The half angle comes from the half width at the surface over the apex depth.
                    VangR2 = Math.Atan2(Vhaba / 2, VmizoZ)

                Else
                    ' With width and V depth known, the half angle follows directly, and the
                    ' centre depth is then found as in the angle branch.
                    VangR2 = Math.Atan2(Vhaba / 2, VmizoZ)
                    Dim t As Double
                    t = LengX / Math.Sin(VangR2)
                    CentZ = VmizoZ - t
                    txtCenZ.Text = Format(CentZ, "0.00000")
                End If
                VangR = VangR2 * 2
                Vang = VangR * 180 / pai
                txtAng.Text = Format(Vang, "0.00000")
            End If

            Vhaba2 = Vhaba / 2

            RapidZ = CDbl(txtZrapid.Text)
            If RapidZ <= 0 Then
                If English Then
                    MsgBox("Rapid Move Z Height is 0 or Minus Value.", MsgBoxStyle.OkOnly, "Error!")
                Else
                    MsgBox("早送り高さ＞０ で入力してください。", MsgBoxStyle.OkOnly, "エラー！")
                End If
                analysis = False
                Exit Function
            End If

            ' CInt rounds fractional text to a whole number, so feed, speed and plunge feed are
            ' always whole values in the output.
            Feed = CInt(txtFeed.Text)
            Speed = CInt(txtSpeed.Text)
            FeedD = CInt(txtFeedD.Text)
            If Feed <= 0 Or Speed <= 0 Or FeedD <= 0 Then
                If English Then
                    MsgBox("Feed Rate or Spindle Speed is Zero, or Minus Value.", MsgBoxStyle.OkOnly, "Error!")
                Else
                    MsgBox("送り速度、または回転数が、０かマイナスです。", MsgBoxStyle.OkOnly, "エラー！")
                End If
                analysis = False
                Exit Function
            End If

            StartY = CDbl(txtYstart.Text)
            EndY = CDbl(txtYend.Text)
            Zkirikomi = CDbl(txtZkirikomi.Text)
            If Zkirikomi <= 0 Then
                If English Then
                    MsgBox("Interval of Surface is 0 or Minus Value.", MsgBoxStyle.OkOnly, "Error!")
                Else
                    MsgBox("表面ピッチが入っていないか、マイナスの値が入っています。", MsgBoxStyle.OkOnly, "エラー！")
                End If
                analysis = False
                Exit Function
            End If

            Xkirikomi = CDbl(txtMiniHaba.Text)
            XMaxkiri = CDbl(txtMaxHaba.Text)
            ' The standard width sets the pass count, and the limit width caps the actual step.
            ' The standard width must therefore be positive and strictly below the limit.
            If Xkirikomi <= 0 Or Xkirikomi >= XMaxkiri Then
                If English Then
                    MsgBox("Input  0 < Standard Cutting Width < Limit Cutting Width", MsgBoxStyle.OkOnly, "Error!")
                Else
                    MsgBox("０＜標準切削幅＜最大切削幅　で入力してください。", MsgBoxStyle.OkOnly, "エラー！")
                End If
                analysis = False
                Exit Function
            End If

            ' G92 = 1 makes both programs set the current position as the work zero instead of
            ' moving to an existing zero.
            If RdoBtnYes.Checked = True Then
                G92 = 1
            Else
                G92 = 0
            End If

            ' all = 1 spreads passes across the whole width at each level; all = 0 cuts only the
            ' two edge passes.
            If rdbAll.Checked = True Then
                all = 1
            Else
                all = 0
            End If

            FilePath = txtDir.Text & "\" & txtFile.Text
            FilePath2 = txtDir.Text & "\" & txtFile2.Text

            ' CutterR is the effective ball radius including the remainder, and RR is the radius
            ' of the circle the ball centre follows inside the arc. For example, radius 5 with a 6
            ' mm ball and a 0.2 remainder gives CutterR 3.2 and RR 1.8.
            CutterR = CutR2 + NokosiRyo
            RR = LengX - CutterR

            ' Angular step whose arc length on the slot radius equals the surface interval, for
            ' example 0.5 / 5 = 0.1 rad; SinG and CosG hold its sine and cosine for stepping
            ' around the arc.
            AngR = Zkirikomi / LengX
            SinG = Math.Sin(AngR)
            CosG = Math.Cos(AngR)

            SinG2 = Math.Sin(VangR2)
            CosG2 = Math.Cos(VangR2)

            ' Point where the wall meets the arc, with X across the slot and Z negative downward.
            ' For radius 5, centre depth 10 and a 45° half angle, it is (3.53553, −13.53553).
            PntR.x = LengX * CosG2
            PntR.y = -CentZ - LengX * SinG2

            ' Box covering the slot width plus 25 on each side in X, and the Y start-to-end range.
            Kozai = New Box(-Vhaba2 - 25, StartY, Vhaba2 + 25, EndY)
            analysis = True
            Catch ex As Exception
                ' Conversion errors from CDbl or CInt land here and make analysis return False.
                MsgBox(ex.Message)
                analysis = False
            End Try

        End If

    End Function


    ''' <summary>
    ''' Writes the roughing program to FilePath and then the check program to FilePath2, using the
    ''' values analysis has just loaded. Any exception shows its message and passes the current
    ''' writer to CloseAfterError.
    ''' </summary>
    Private Sub btnExe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExe.Click
        Dim i As Integer
        Dim nCut, lr, st As Integer
        Dim Ll, X1, X2, DX As Double
        ' Pass X positions are kept at indexes 1 to nCut, so nCut has to stay at or below 100.
        Dim zz(100) As Double
        Dim XS, ZS, Yp, Xp As Double
        Dim NN, XStart As Double
        Dim Z1, Z2, XX As Double
        ' Starts as Nothing so the Catch block has a value to pass even if the failure happens
        ' before a file is opened.
        Dim nc As System.IO.StreamWriter = Nothing
        Try
            If Not analysis() Then Exit Sub
            ' A single confirmation covers both outputs, so either file already existing asks once
            ' before both are overwritten.
            If System.IO.File.Exists(FilePath) = True Or System.IO.File.Exists(FilePath2) = True Then
                If English Then
                    If MessageBox.Show("File Name is already exist.  Over Write? ", "Confirmation", _
                                MessageBoxButtons.OKCancel) = DialogResult.Cancel Then
                        Exit Sub
                    End If
                Else
                    If MessageBox.Show("ファイル名が既に存在します。上書きしますか？", "確認", _
                                MessageBoxButtons.OKCancel) = DialogResult.Cancel Then
                        Exit Sub
                    End If
                End If
            End If


            nc = New System.IO.StreamWriter(FilePath)
            nc.WriteLine("%")
            nc.WriteLine("(V SLOT BALL)")
            nc.WriteLine("(BALL " & Format(CutterD, "0.00") & " PAI " & Format(NokosiRyo, "0.00") & " REMAINDER)")
            nc.WriteLine("(RAPID MOVE HEIGHT " & Format(RapidZ, "0.00") & "  ARC CENTER DEPTH " & Format(CentZ, "0.00") & ")")
            nc.WriteLine("(ARC RADIUS " & Format(LengX, "0.00") & "  V SLOT ANGLE " & Format(Vang, "0.00") & "  SURFACE INTERVAL " & Format(Zkirikomi, "0.00") & ")")
            nc.WriteLine("(Y START " & Format(StartY, "0.00") & "  Y END " & Format(EndY, "0.00") & ")")
            ' With G92, the current spot becomes X0 Y0 at the rapid height; otherwise the program
            ' moves in absolute mode to an existing zero.
            If G92 = 1 Then
                nc.WriteLine("G90G92X0Y0Z" & Format(RapidZ, "0.000"))
            Else
                nc.WriteLine("G90G00Z" & Format(RapidZ, "0.000"))
                nc.WriteLine("G00X0Y0")
            End If
            nc.WriteLine("S" & Format(Speed, "0"))
            nc.WriteLine("F" & Format(Feed, "0"))
            nc.WriteLine("M03")

            ' flg is 0 only for the first level, whose approach rapid stops 10 above the remainder
            ' height; later levels stop 10 above their own ZS.
            Dim flg As Integer = 0

            Dim kiriZ2, kiriX2, tanNN, sinNN, cosNN, rr2, RX2 As Double

            ' Along a wall tilted by half angle h from vertical, one surface interval moves
            ' interval × sin h across and interval × cos h down. kiriZ2 is therefore the X step
            ' per level and kiriX2 the Z step.
            kiriZ2 = Zkirikomi * SinG2
            kiriX2 = Zkirikomi * CosG2

            ' NN is the angle the bottom arc spans, from the wall tangent point to the lowest
            ' point; a 90° slot gives 45°.
            NN = pai / 2 - VangR2

            cosNN = Math.Cos(NN)
            sinNN = Math.Sin(NN)
            tanNN = Math.Tan(NN)

            ' Offset added to the edge position at the top level. With CutterR 3.2 and NN 45°: rr2
            ' = 3.2 × 0.29289 = 0.93726, RX2 = 0.93726 / 1 = 0.93726, and XStart = 1.87452.
            rr2 = CutterR * (1 - sinNN)
            RX2 = CutterR * (1 - cosNN) / tanNN
            XStart = rr2 + RX2

            ' Tool-tip Z (Yp) and X (Xp) when the ball centre sits on the RR circle at the wall
            ' tangent angle; the tip is CutR2 below the centre. With centre depth 10, RR 1.8 and
            ' 45°: Yp = −10 − 1.27279 − 3 = −14.27279 and Xp = 1.27279.
            Yp = -CentZ - RR * SinG2 - CutR2
            Xp = RR * CosG2

            ' The first level is one wall step below the surface plus remainder, and its edge X is
            ' pulled in by one X step.
            ZS = NokosiRyo - kiriX2
            XS = Vhaba2 - CutterR + XStart - kiriZ2

            nc.WriteLine("( ----------------- DIAGONAL CUT ------------------ )")

            ' tt stays −1 until a level has been placed exactly on the tangent point.
            Dim tt As Integer = -1

            Do

                ' Span to divide among inner passes at this level, twice the distance from the
                ' edge X to CutterR.
                Ll = (XS - CutterR) * 2 'Length about X axis
                X1 = XS
                X2 = -XS

                ' Pass count example: with span 20, standard width 3 and limit 4, Fix gives 6 and
                ' DX = 3.33333 is within the limit, so the two edges raise the total to 8. With
                ' limit 3.2, DX exceeds it, so 7 cuts of 2.85714 are used for a total of 9.
                nCut = Fix(Ll / Xkirikomi) ' Number of cutting
                ' A span narrower than the standard width still gets one inner cut instead of
                ' zero, which would divide by zero below.
                If nCut = 0 And Ll > 0 Then nCut = 1 ' 2009/08/01

                If Ll > 0 Then
                    DX = Ll / nCut ' Cutting interval of X axis
                    If DX > XMaxkiri Then ' 2009/01/24
                        nCut = nCut + 1    ' 2009/01/24
                        DX = Ll / nCut    ' 2009/01/24
                    End If
                    ' The two added passes are the edges at ±XS. A span that is zero or negative
                    ' leaves only those two.
                    nCut = nCut + 2
                Else
                    nCut = 2
                End If

                If all = 0 Then
                    nCut = 2
                End If

                ' The parity of nCut and the direction of Y together choose which side the filling
                ' loop starts on; st then flips after every edge entry so the sides alternate.
                lr = nCut Mod 2 ' Go or Back
                If EndY > StartY Then
                    If lr = 0 Then ' Forward cutting
                        st = -1
                    Else
                        st = 1
                    End If
                Else
                    If lr = 0 Then   ' Forward cutting
                        st = 1
                    Else
                        st = -1
                    End If
                End If

                ' Positions are filled from the outside in: the first two entries are the edges at
                ' +XS and −XS, each later pair moves DX inward on its side, and zz(1) becomes the
                ' midpoint of what remains when there are inner passes. Because output runs from 1
                ' to nCut, cutting starts near the middle and finishes on the edges.
                For i = nCut To 1 Step -1
                    If i = 1 And nCut > 2 Then ' First cut
                        zz(i) = (X1 + X2) / 2
                    Else
                        If st < 0 Then   ' Forward cutting
                            zz(i) = X2
                            X2 = X2 + DX
                        Else
                            zz(i) = X1
                            X1 = X1 - DX
                        End If
                        st = st * -1 ' Go and back
                    End If
                Next



                ' Output zig-zags in Y. Pass 1 plunges and runs StartY to EndY at FeedD, then F
                ' restores the normal feed. Each following pass shifts in X and runs back the
                ' other way.
                st = 1
                For i = 1 To nCut
                    If i = 1 Then
                        nc.WriteLine("G00X" & Format(zz(i), "0.000") & "Y" & Format(StartY, "0.000"))
                        If flg = 0 Then
                            nc.WriteLine("G00Z" & Format(NokosiRyo + 10.0, "0.000"))
                            flg = 1
                        Else
                            nc.WriteLine("G00Z" & Format(ZS + 10.0, "0.000"))
                        End If
                        nc.WriteLine("G01Z" & Format(ZS, "0.000"))

                        nc.WriteLine("G01Y" & Format(EndY, "0.000") & "F" & Format(FeedD, "0"))
                        nc.WriteLine("F" & Format(Feed, "0"))
                    Else
                        nc.WriteLine("G01X" & Format(zz(i), "0.000"))
                        If st > 0 Then
                            nc.WriteLine("G01Y" & Format(EndY, "0.000"))
                        Else
                            nc.WriteLine("G01Y" & Format(StartY, "0.000"))
                        End If

                    End If
                    st = st * -1
                Next
                nc.WriteLine("G00Z" & Format(RapidZ, "0.000"))

                ' The loop steps down the wall while more than one Z step remains. After that it
                ' places one level exactly at (Yp, Xp) and sets tt, so the next step drops ZS
                ' below Yp and ends the loop after the tangent level has been cut.
                If tt > 0 Or ZS - Yp > kiriX2 Then
                    ZS = ZS - kiriX2
                    XS = XS - kiriZ2
                Else
                    ZS = Yp
                    XS = Xp
                    tt = 1
                End If

            Loop While ZS >= Yp


            Dim ix As Integer
            Dim SinNN2, CosNN2 As Double
            Dim LX, LZ As Double
            ' analysis has already required LengX > CutterR, so after a successful check this arc
            ' section runs.
            If LengX > CutterR Then

                nc.WriteLine("( ----------------- ARC CUT ------------------ )")
                SinNN2 = SinG2
                CosNN2 = CosG2
                ' AngR is recomputed from NN and nx so that the step angle matches the count used
                ' by both arc loops; SinG and CosG are refreshed to match, and the check program
                ' reuses them later.
                nx = NN / AngR
                AngR = NN / nx
                SinG = Math.Sin(AngR)
                CosG = Math.Cos(AngR)
                ' ----- one point forwered as NN -----
                For i = 1 To nx - 1
                    ' Angle addition gives LX and LZ as the sine and cosine of the previous angle
                    ' plus AngR, starting from the half angle, so each level moves one step
                    ' further round the arc toward the bottom.
                    LX = SinNN2 * CosG + CosNN2 * SinG
                    LZ = CosNN2 * CosG - SinNN2 * SinG

                    ' Z2 is the ball centre's X offset at this angle. The span and pass planning
                    ' below repeat the wall logic with Z1 and Z2 as the two sides.
                    Z2 = RR * LZ
                    Z1 = -Z2


                    XX = (Z2 - CutterR) * 2 'Length about X axis
                    ' The tip depth is CutR2 below the ball centre on the RR circle, matching how
                    ' Yp was derived.
                    ZS = -CentZ - RR * LX - CutR2
                    nCut = Fix(XX / Xkirikomi) ' Number of cutting
                    If nCut = 0 And XX > 0 Then nCut = 1 ' 2009/08/01

                    If XX > 0 Then
                        DX = XX / nCut ' Cutting interval of X axis
                        If DX > XMaxkiri Then ' 2009/01/24
                            nCut = nCut + 1    ' 2009/01/24
                            DX = XX / nCut    ' 2009/01/24
                        End If
                        nCut = nCut + 2
                    Else
                        nCut = 2
                    End If

                    If all = 0 Then
                        nCut = 2
                    End If

                    lr = nCut Mod 2 ' Go or Back
                    If EndY > StartY Then
                        If lr = 0 Then ' Forward cutting
                            st = -1
                        Else
                            st = 1
                        End If
                    Else
                        If lr = 0 Then   ' Forward cutting
                            st = 1
                        Else
                            st = -1
                        End If
                    End If
                    For ix = nCut To 1 Step -1
                        If ix = 1 And nCut > 2 Then ' First cut
                            zz(ix) = (Z1 + Z2) / 2
                        Else
                            If st < 0 Then   ' Forward cutting
                                zz(ix) = Z1
                                Z1 = Z1 + DX
                            Else
                                zz(ix) = Z2
                                Z2 = Z2 - DX
                            End If
                            st = st * -1 ' Go and back
                        End If
                    Next

                    st = 1
                    For ix = 1 To nCut
                        If ix = 1 Then
                            nc.WriteLine("G00X" & Format(zz(ix), "0.000") & "Y" & Format(StartY, "0.000"))
                            nc.WriteLine("G00Z" & Format(ZS + 10.0, "0.000"))
                            nc.WriteLine("G01Z" & Format(ZS, "0.000"))

                            nc.WriteLine("G01Y" & Format(EndY, "0.000") & "F" & Format(FeedD, "0"))
                            nc.WriteLine("F" & Format(Feed, "0"))
                        Else
                            nc.WriteLine("G01X" & Format(zz(ix), "0.000"))
                            If st > 0 Then
                                nc.WriteLine("G01Y" & Format(EndY, "0.000"))
                            Else
                                nc.WriteLine("G01Y" & Format(StartY, "0.000"))
                            End If
                        End If
                        st = st * -1
                    Next

                    nc.WriteLine("G00Z" & Format(RapidZ, "0.000"))
                    ' Carries this angle forward so the next level adds one more step.
                    SinNN2 = LX
                    CosNN2 = LZ
                Next

                ' Final pass along the slot bottom at X0. With centre depth 10, radius 5 and
                ' remainder 0.2, the depth is −14.8.
                ZS = -CentZ - LengX + NokosiRyo
                nc.WriteLine("G00X0Y" & Format(StartY, "0.000"))
                nc.WriteLine("G00Z" & Format(ZS + 10.0, "0.000"))
                nc.WriteLine("G01Z" & Format(ZS, "0.000"))
                nc.WriteLine("G01Y" & Format(EndY, "0.000"))
                nc.WriteLine("G00Z" & Format(RapidZ, "0.000"))
            End If

            nc.WriteLine("G00X0Y0")
            nc.WriteLine("M05")
            nc.WriteLine("M02")
            nc.WriteLine("%")
            nc.Close()


            ' The check program uses the same header as the roughing program so both files
            ' describe the same settings.
            nc = New System.IO.StreamWriter(FilePath2)
            nc.WriteLine("%")
            nc.WriteLine("(CHECK V SLOT BALL)")
            nc.WriteLine("(BALL " & Format(CutterD, "0.00") & " PAI " & Format(NokosiRyo, "0.00") & " REMAINDER)")
            nc.WriteLine("(RAPID MOVE HEIGHT " & Format(RapidZ, "0.00") & "  ARC CENTER DEPTH " & Format(CentZ, "0.00") & ")")
            nc.WriteLine("(ARC RADIUS " & Format(LengX, "0.00") & "  V SLOT ANGLE " & Format(Vang, "0.00") & "  SURFACE INTERVAL " & Format(Zkirikomi, "0.00") & ")")
            nc.WriteLine("(Y START " & Format(StartY, "0.00") & "  Y END " & Format(EndY, "0.00") & ")")
            If G92 = 1 Then
                nc.WriteLine("G90G92X0Y0Z" & Format(RapidZ, "0.000"))
            Else
                nc.WriteLine("G90G00Z" & Format(RapidZ, "0.000"))
                nc.WriteLine("G00X0Y0")
            End If
            nc.WriteLine("S" & Format(Speed, "0"))
            nc.WriteLine("F" & Format(Feed, "0"))
            nc.WriteLine("M03")

            ' The check starts at the surface level with no step. One set of passes clears the
            ' top, then the tool stays down and traces one wall, the arc and the bottom as
            ' continuous X–Z moves.
            ZS = NokosiRyo
            XS = Vhaba2 - CutterR + XStart

            nc.WriteLine("( ----------------- DIAGONAL CUT ------------------ )")

            Ll = (XS - CutterR) * 2 'Length about X axis
            X1 = XS
            X2 = -XS

            nCut = Fix(Ll / Xkirikomi) ' Number of cutting
            If nCut = 0 And Ll > 0 Then nCut = 1 ' 2009/08/01

            If Ll > 0 Then
                DX = Ll / nCut ' Cutting interval of X axis
                If DX > XMaxkiri Then ' 2009/01/24
                    nCut = nCut + 1    ' 2009/01/24
                    DX = Ll / nCut    ' 2009/01/24
                End If
                nCut = nCut + 2
            Else
                nCut = 2
            End If

            If all = 0 Then
                nCut = 2
            End If

            lr = nCut Mod 2 ' Go or Back
            If EndY > StartY Then
                If lr = 0 Then ' Forward cutting
                    st = -1
                Else
                    st = 1
                End If
            Else
                If lr = 0 Then   ' Forward cutting
                    st = 1
                Else
                    st = -1
                End If
            End If

            For i = nCut To 1 Step -1
                If i = 1 And nCut > 2 Then ' First cut
                    zz(i) = (X1 + X2) / 2
                Else
                    If st < 0 Then   ' Forward cutting
                        zz(i) = X2
                        X2 = X2 + DX
                    Else
                        zz(i) = X1
                        X1 = X1 - DX
                    End If
                    st = st * -1 ' Go and back
                End If
            Next

            st = 1
            For i = 1 To nCut
                If i = 1 Then
                    nc.WriteLine("G00X" & Format(zz(i), "0.000") & "Y" & Format(StartY, "0.000"))
                    nc.WriteLine("G00Z" & Format(ZS + 10.0, "0.000"))
                    nc.WriteLine("G01Z" & Format(ZS, "0.000"))
                    nc.WriteLine("G01Y" & Format(EndY, "0.000") & "F" & Format(FeedD, "0"))
                    nc.WriteLine("F" & Format(Feed, "0"))
                Else
                    nc.WriteLine("G01X" & Format(zz(i), "0.000"))
                    If st > 0 Then
                        nc.WriteLine("G01Y" & Format(EndY, "0.000"))
                    Else
                        nc.WriteLine("G01Y" & Format(StartY, "0.000"))
                    End If

                End If
                st = st * -1
            Next
            nc.WriteLine("G00Z" & Format(RapidZ, "0.000"))

            ' When Y runs downward, the traced contour is mirrored to negative X by negating XS,
            ' the X step and Xp; the arc points below are mirrored the same way.
            If StartY > EndY Then
                XS = -XS
                kiriZ2 = -kiriZ2
                Xp = -Xp
            End If

            nc.WriteLine("G00X" & Format(XS, "0.000") & "Y" & Format(StartY, "0.000"))
            nc.WriteLine("G00Z" & Format(ZS + 10.0, "0.000"))
            nc.WriteLine("G01Z" & Format(ZS, "0.000"))


            ' Unlike the roughing loop, this one stops as soon as ZS reaches Yp, with the last
            ' move landing exactly on the tangent point.
            Do
                If ZS - Yp > kiriX2 Then
                    ZS = ZS - kiriX2
                    XS = XS - kiriZ2
                Else
                    ZS = Yp
                    XS = Xp
                End If
                nc.WriteLine("G01X" & Format(XS, "0.000") & "Z" & Format(ZS, "0.000"))
            Loop While ZS > Yp


            If LengX > CutterR Then
                nc.WriteLine("( ----------------- ARC CUT ------------------ )")

                SinNN2 = SinG2
                CosNN2 = CosG2

                ' Uses the step angle that the roughing section recomputed, so it follows the same
                ' arc points as the roughing levels.
                For i = 1 To nx - 1
                    LX = SinNN2 * CosG + CosNN2 * SinG
                    LZ = CosNN2 * CosG - SinNN2 * SinG

                    ZS = -CentZ - RR * LX - CutR2
                    XS = RR * LZ

                    If StartY > EndY Then XS = -XS

                    nc.WriteLine("G01X" & Format(XS, "0.000") & "Z" & Format(ZS, "0.000"))
                    SinNN2 = LX
                    CosNN2 = LZ
                Next

                ZS = -CentZ - LengX + NokosiRyo
                ' Ends the contour at the bottom centre, at the same depth as the roughing bottom
                ' pass.
                nc.WriteLine("G01X0Z" & Format(ZS, "0.000"))
            End If

            ' M01 gives an optional stop for inspection, and M03 restarts the spindle before the
            ' retract and the M05/M02 end.
            nc.WriteLine("M01")
            nc.WriteLine("M03")
            nc.WriteLine("G00Z" & Format(RapidZ, "0.000"))
            nc.WriteLine("G00X0Y0")
            nc.WriteLine("M05")
            nc.WriteLine("M02")
            nc.WriteLine("%")
            nc.Close()
            If English Then
                MessageBox.Show("finished!", "Confirmation")
            Else
                MessageBox.Show("完了！", "確認")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            ' The writer may belong to either output file, or may still be Nothing if the failure
            ' came first.
            CloseAfterError(nc)
        End Try

    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        ' The dialog opens at the folder already typed, and the box changes only when the user
        ' confirms.
        FolderBrowserDialog1.SelectedPath = txtDir.Text
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            txtDir.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs on every way of closing, including btnCancel. A write failure is reported but does not
    ''' stop the form from closing.
    ''' </summary>
    Private Sub FormVslotR_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' One value per line, kept beside the executable, with the last two lines holding the
            ' radio states as 1 or 0. The order must match the reads in FormVslotR_Load.
            Dim inifile As System.IO.StreamWriter = New System.IO.StreamWriter(Curdr & "\VslotR.ini")
            inifile.WriteLine(txtDia.Text)
            inifile.WriteLine(txtFeed.Text)
            inifile.WriteLine(txtSpeed.Text)
            inifile.WriteLine(txtZkirikomi.Text)
            inifile.WriteLine(txtNokosi.Text)
            inifile.WriteLine(txtMiniHaba.Text)
            inifile.WriteLine(txtMaxHaba.Text)
            inifile.WriteLine(txtFeedD.Text)
            inifile.WriteLine(txtZrapid.Text)
            inifile.WriteLine(txtCenZ.Text)
            inifile.WriteLine(txtVmizoZ.Text)
            inifile.WriteLine(txtRad.Text)
            inifile.WriteLine(txtAng.Text)
            inifile.WriteLine(txtHaba.Text)
            inifile.WriteLine(txtYstart.Text)
            inifile.WriteLine(txtYend.Text)
            inifile.WriteLine(txtDir.Text)
            inifile.WriteLine(txtFile.Text)
            inifile.WriteLine(txtFile2.Text)
            If RdoBtnYes.Checked = True Then
                inifile.WriteLine("1")
            Else
                inifile.WriteLine("0")
            End If
            If rdbAll.Checked = True Then
                inifile.WriteLine("1")
            Else
                inifile.WriteLine("0")
            End If
            inifile.Close()
        Catch ex As Exception
            If English Then
                MsgBox(Curdr & "\VslotR.ini file is can't Write." & vbCrLf & ex.Message, MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox(Curdr & "\VslotR.iniファイルが書き込めません。" & vbCrLf & ex.Message, MsgBoxStyle.OkOnly, "エラー！")
            End If
        End Try

    End Sub

    Private Sub FormVslotR_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Curdr is set before the ini file is read, so both the load and the save on closing use
        ' the executable's folder.
        Curdr = Application.StartupPath ' Current Directory
        Try
            ' A missing file leaves the designer defaults, and lines are read in the order
            ' FormVslotR_FormClosing writes them.
            If System.IO.File.Exists(Curdr & "\VslotR.ini") Then
                Using inifile As System.IO.StreamReader = New System.IO.StreamReader(Curdr & "\VslotR.ini")
                txtDia.Text = inifile.ReadLine()
                txtFeed.Text = inifile.ReadLine()
                txtSpeed.Text = inifile.ReadLine()
                txtZkirikomi.Text = inifile.ReadLine()
                txtNokosi.Text = inifile.ReadLine()
                txtMiniHaba.Text = inifile.ReadLine()
                txtMaxHaba.Text = inifile.ReadLine()
                txtFeedD.Text = inifile.ReadLine()
                txtZrapid.Text = inifile.ReadLine()
                txtCenZ.Text = inifile.ReadLine()
                txtVmizoZ.Text = inifile.ReadLine()
                txtRad.Text = inifile.ReadLine()
                txtAng.Text = inifile.ReadLine()
                txtHaba.Text = inifile.ReadLine()
                txtYstart.Text = inifile.ReadLine()
                txtYend.Text = inifile.ReadLine()
                txtDir.Text = inifile.ReadLine()
                txtFile.Text = inifile.ReadLine()
                txtFile2.Text = inifile.ReadLine()
                ' The last two lines restore the radio choices; any value other than 1 selects No
                ' or Outside.
                G92 = inifile.ReadLine()
                all = inifile.ReadLine()
                If G92 = 1 Then
                    RdoBtnYes.Checked = True
                Else
                    RdoBtnNo.Checked = True
                End If
                If all = 1 Then
                    rdbAll.Checked = True
                Else
                    rdbOutside.Checked = True
                End If
                End Using
            End If
            ' In English mode every caption is replaced; otherwise the captions stay as designed.
            If English Then
                Me.Text = "V SLOT BALL TOOL"
                Label1.Text = "V SLOT"
                Label3.Text = "BALL TOOL"
                Label2.Text = "A. Diameter:"
                Label7.Text = "Feed Rate:"
                Label25.Text = "Spindle Speed:"
                Label9.Text = "C. Surface Interval:"
                Label31.Text = "D. Remainder:"
                Label35.Text = "Std. Cutting Width:"
                Label33.Text = "Limit Cutting Width:"
                Label36.Text = "Cutter D Feed:"
                Label4.Text = "Y Axis Start Point is Free."
                Label19.Text = "H. Rapid Move Height:"
                Label20.Text = "I. Arc Center Depth(+):"
                Label6.Text = "J. V slot Depth(+):"
                Label13.Text = "K. Radius:"
                Label39.Text = "L. V slot Angle:"
                Label40.Text = "M. V slot Width:"
                Label27.Text = "N. Y Start Point:"
                Label18.Text = "O. Y End Point:"
                RdoBtnYes.Text = "Yes"
                RdoBtnNo.Text = "No"
                Label15.Text = "Method"
                rdbAll.Text = "All"
                rdbOutside.Text = "Outside"
                Label11.Text = "Check File:"
                Label16.Text = "File Name:"
                Label17.Text = "Write Folder:"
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
            If English Then
                MsgBox(Curdr + "\VslotR.ini can't read." & vbCrLf & ex.Message)
            Else
                MsgBox(Curdr + "\VslotR.iniファイルが読めません。" & vbCrLf & ex.Message)
            End If
        End Try
    End Sub

    Private Sub BtnDisp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDisp.Click
        Dim form1 As New FormGraphVslotR
        ' analysis runs first so the shared geometry is current for the preview. If ncplot1
        ' returns 1, that is treated as an error and the dialog is not shown.
        If Not analysis() Then Exit Sub
        If System.IO.File.Exists(FilePath) = False Then
            If English Then
                MessageBox.Show("There is no NC file.", "Confirmation")
            Else
                MessageBox.Show("ＮＣファイル名が存在しません。", "確認")
            End If
            Exit Sub
        End If
        If ncplot1(FilePath) = 1 Then
            If English Then
                MessageBox.Show("Ther is an Error. and Can't Display.", "Confirmation")
            Else
                MessageBox.Show("エラーがあるので描画できません。", "確認")
            End If
            Exit Sub
        End If
        form1.ShowDialog()
    End Sub

    Private Sub BtnDispCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDispCheck.Click
        Dim form1 As New FormGraphVslotR
        ' Same flow as BtnDisp_Click, but for the check program at FilePath2.
        If Not analysis() Then Exit Sub
        If System.IO.File.Exists(FilePath2) = False Then
            If English Then
                MessageBox.Show("There is no Check NC file.", "Confirmation")
            Else
                MessageBox.Show("チェックＮＣファイル名が存在しません。", "確認")
            End If
            Exit Sub
        End If
        If ncplot1(FilePath2) = 1 Then
            If English Then
                MessageBox.Show("Ther is an Error. and Can't Display.", "Confirmation")
            Else
                MessageBox.Show("エラーがあるので描画できません。", "確認")
            End If
            Exit Sub
        End If
        form1.ShowDialog()
    End Sub

    Private Sub btnEditC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditC.Click
        ' The path is built without calling analysis, so the check file can be opened even when
        ' other fields are invalid.
        If txtDir.Text = "" Or txtFile2.Text = "" Then
            If English Then
                MsgBox("Fill out the Directory & FileName.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("ディレクトリとファイル名を埋めてください。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Exit Sub
        End If
        FilePath2 = txtDir.Text & "\" & txtFile2.Text
        ' Quoting the path keeps folders or names with spaces as one argument to the editor in
        ' UseEditor.
        Shell(UseEditor & " " & """" & FilePath2 & """" & " ", AppWinStyle.NormalFocus)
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
        ' Same as btnEditC_Click, but for the main program.
        FilePath = txtDir.Text & "\" & txtFile.Text
        Shell(UseEditor & " " & """" & FilePath & """" & " ", AppWinStyle.NormalFocus)
    End Sub

    Private Sub BtnTimeA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTimeA.Click
        Dim form1 As New FormNcTime
        If Not analysis() Then Exit Sub
        If System.IO.File.Exists(FilePath) = False Then
            If English Then
                MessageBox.Show("There is no NC file.", "Confirmation")
            Else
                MessageBox.Show("ＮＣファイル名が存在しません。", "確認")
            End If
            Exit Sub
        End If
        ' Pmd(3) receives the rapid height before GetNcTime reads the main program; a return value
        ' of 1 is treated as failure.
        Pmd(3) = RapidZ
        If GetNcTime(FilePath) = 1 Then
            If English Then
                MessageBox.Show("Ther is an Error. and Can't Excecute.", "Confirmation")
            Else
                MessageBox.Show("エラーがあるので実行できません。", "確認")
            End If
            Exit Sub
        End If
        ' The dialog shows only the file name, not the folder.
        form1.LblFile.Text = txtFile.Text
        form1.ShowDialog()
    End Sub

    Private Sub Panel3_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel3.Paint

    End Sub
End Class
