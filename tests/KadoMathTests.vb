Imports System.Drawing

Public Class KadoMathTests
    Implements IDisposable

    ''' <summary>
    ''' Japanese texts for the label and title asserts; restored in Dispose.
    ''' </summary>
    Private ReadOnly Lang As New Language(False)

    ''' <summary>
    ''' Returns a shown FormKakudo with the three inputs typed in; the caller disposes it.
    ''' </summary>
    Private Shared Function Kakudo(ByVal ang As String, ByVal tate As String, ByVal yoko As String) As FormKakudo
        Dim f As New FormKakudo
        f.Show()
        f.TxtAngle.Text = ang : f.TxtTate.Text = tate : f.TxtYoko.Text = yoko
        Return f
    End Function

    <Fact>
    Public Sub KakudoTurnsTheRectangleAndClearEmptiesIt()
        Using f = Kakudo("30", "20", "40")
            f.btnExe.PerformClick()
            ' Angle 30, tate 20, yoko 40: RightX 40cos30 = 34.641, RightY1 40sin30 = 20, RightY2
            ' 20cos30 = 17.3205, LeftX 20sin30 = 10; height is 20 + 17.3205 and width 34.641 − 10.
            Assert.Equal({"37.3205", "24.6410", "34.6410", "20.0000", "17.3205", "10.0000", "17.3205", "20.0000"},
                         {f.LblHeight.Text, f.LblHaba.Text, f.LblRightX.Text, f.LblRightY1.Text, f.LblRightY2.Text,
                          f.LblLeftX.Text, f.LblLeftY1.Text, f.LblLeftY2.Text})
            ' Clear empties the inputs and puts the answer labels back to their captions.
            f.btnClear.PerformClick()
            Assert.Equal({"", "", "", "答え　高さ", "右側　答え"},
                         {f.TxtAngle.Text, f.TxtTate.Text, f.TxtYoko.Text, f.LblHeight.Text, f.LblRightX.Text})
        End Using
    End Sub

    <Fact>
    Public Sub KakudoRefusesABlankAngle90AndText()
        Using f = Kakudo("30", "", "40")
            ' A blank tate gives the blank-field message; angle 90 then gives the range message,
            ' so 90 is refused.
            Dim d = Dialogs.Run(Sub() f.btnExe.PerformClick())
            f.TxtTate.Text = "20" : f.TxtAngle.Text = "90"
            d.Messages.AddRange(Dialogs.Run(Sub() f.btnExe.PerformClick()).Messages)
            Assert.Equal({"空白の項目があります。空白を埋めてください。", "角度は、０度と９０度の間で入れて下さい。"}, d.Messages)
            ' A letter O in place of zero: the single message quotes the bad text, and the answer
            ' labels stay at their captions.
            f.TxtAngle.Text = "3O"
            Assert.Contains("3O", Assert.Single(Dialogs.Run(Sub() f.btnExe.PerformClick()).Messages))
            Assert.Equal("右側　答え", f.LblRightX.Text)
        End Using
    End Sub

    ''' <summary>
    ''' rot3dp sets up the turn and gorot applies it to q, whose slot 0 is padding so that p sits at
    ''' indices 1 to 3; rounding to 9 places removes sine and cosine noise.
    ''' </summary>
    Private Shared Function Turn(ByVal codes() As Integer, ByVal degs() As Double, ParamArray p() As Double) As Double()
        rot3dp(codes, degs)
        Dim q() As Double = {0, p(0), p(1), p(2)}
        gorot(q)
        Return q.Skip(1).Select(Function(v) Math.Round(v, 9)).ToArray()
    End Function

    <Fact>
    Public Sub RotationCodesTurnAboutZYXInListOrder()
        ' bxy is zeroed before and after, because a nonzero value moves the centre of the turn.
        bxy = New Double(3) {}
        ' Code 1 turns about Z: (1,0,0) by 90 gives (0,1,0); code 2 turns about Y and code 3 about
        ' X.
        Assert.Equal({0.0, 1, 0}, Turn({0, 1, 0}, {0, 90}, 1, 0, 0))
        Assert.Equal({1.0, 0, 0}, Turn({0, 2, 0}, {0, 90}, 0, 0, 1))
        Assert.Equal({0.0, 0, 1}, Turn({0, 3, 0}, {0, 90}, 0, 1, 0))
        ' The YZ view: Z -90 first, then X -90.
        Assert.Equal({2.0, 3, 1}, Turn({0, 1, 3, 0}, {0, -90, -90}, 1, 2, 3))
        ' A 0 code ends the list, so the 3 after it is ignored and the point comes back unchanged.
        Assert.Equal({1.0, 2, 3}, Turn({0, 0, 3}, {0, 0, 90}, 1, 2, 3))
        ' bxy(1) = 10 turns about X 10: (11,0,0) goes to (1,0,0), turns to (0,1,0), and returns as
        ' (10,1,0).
        bxy = {0, 10, 0, 0}
        Assert.Equal({10.0, 1, 0}, Turn({0, 1, 0}, {0, 90}, 11, 0, 0))
        bxy = New Double(3) {}
    End Sub

    <Fact>
    Public Sub ViewerFitsTheExtentCentredAndDrawsThroughTheRotation()
        ' Area1 holds the minimum then the maximum X, Y, Z after a padding slot, so the XZ extent
        ' is 40 wide (-10 to 30) and 20 high (-5 to 15).
        Kozai = New Box(0, 8, 0, 8)
        Area1 = {0, -10, 7, -5, 30, 9, 15}
        rot3dp({0, 3, 0}, {0, -90})             ' XZ view
        MaxMinArea(Area1)
        setscale(200, 100, 0.9)
        ' Both axes give 0.9 × 200 / 40 = 0.9 × 100 / 20 = 4.5; centring X 10 and Z 5 gives xp =
        ' 100 − 45 = 55 and yp = 50 + 22.5 = 72.5.
        Assert.Equal({4.5, 55, 72.5}, {Scal, xp, yp})

        Using bmp As New Bitmap(200, 100), g = Graphics.FromImage(bmp)
            grp = g
            myPen.Color = Color.White : myPen.Width = 1
            ' A line across the extent's diagonal; the pixel is xp + x·Scal across and yp − z·Scal
            ' down, so (-10, -5) lands at (10, 95).
            GoLine({0, -10, 8, -5}, {0, 30, 8, 15})
            ' The extent's corners land 10 and 5 pixels in from the edges, its middle at the centre.
            For Each p In {New Point(10, 95), New Point(100, 50), New Point(189, 5)}
                Assert.Equal(Color.White.ToArgb(), bmp.GetPixel(p.X, p.Y).ToArgb())
            Next
        End Using

        ' An all-zero extent falls back to scale 1 with the origin at the picture centre.
        Kozai = New Box(0, 0, 0, 0)
        Area1 = New Double(6) {}
        MaxMinArea(Area1)
        setscale(200, 100, 0.9)
        Assert.Equal({1.0, 100, 50}, {Scal, xp, yp})
    End Sub

    ''' <summary>
    ''' Switches the viewer to its XZ view and returns the colour painted where world X, Z lands,
    ''' using the mapping checked above.
    ''' </summary>
    Private Shared Function DrawnAt(ByVal f As FormGraphVslotR, ByVal x As Double, ByVal z As Double) As Color
        f.ToolXZ.PerformClick()
        Dim pb = f.PictureBox1
        Using bmp As New Bitmap(pb.Width, pb.Height)
            pb.DrawToBitmap(bmp, New Rectangle(0, 0, pb.Width, pb.Height))
            Return bmp.GetPixel(CInt(xp + x * Scal), CInt(yp - z * Scal))
        End Using
    End Function

    ''' <summary>One rapid move in File10, in a folder of its own, for a viewer to draw.</summary>
    Private Shared Sub OneMoveToView()
        ' A folder shared by these tests, made Curdr so the viewers read File10 from it.
        Curdr = Path.Combine(Path.GetTempPath(), "KadoMathTests")
        Directory.CreateDirectory(Curdr)
        ' One 1012 rapid record from (0,0,5) to (-5,20,5), closed by -9999, in the layout ncplot1
        ' writes.
        File.WriteAllText(Curdr & "/File10", "1012" & vbLf & "0 0 5 -5 20 5" & vbLf & "-9999" & vbLf)
        Area1 = {0, -5, 0, -6, 0, 20, 5}
        StartY = 0 : EndY = 20
    End Sub

    <Fact>
    Public Sub ViewersDrawTheirOwnStockAndTitle()
        OneMoveToView()
        Dim cIn, cMe As Color, tIn, tMe As String

        ' Inside R: wall from X -16 at Z 0 down to PntR (-12, -4).
        LengX = 16 : Depth = 6 : AngD = 45 : PntR.x = -12 : PntR.y = -4
        CentR.cpt.x = -8 : CentR.cpt.y = -1 : CentR.r = 5
        Kozai = New Box(-36, 0, 0, 20)
        Dim d = Dialogs.Run(Sub()
                                Using f As New FormGraphMenInside
                                    ' (-14, -2) lies on the wall between X -16 at Z 0 and (-12,
                                    ' -4), so it must carry the stock colour.
                                    f.Show() : tIn = f.Text : cIn = DrawnAt(f, -14, -2)
                                End Using
                            End Sub)
        ' Corner: 30 degrees, chamfered at Z -2 from X -1.155 to 3.464.
        TanG = Math.Tan(Math.PI / 6) : LengX2 = -2
        d.Messages.AddRange(Dialogs.Run(Sub()
                                            Using f As New FormGraphMentori
                                                ' (1.5, -2) lies on the chamfer between X -1.155 and
                                                ' 3.464.
                                                f.Show() : tMe = f.Text : cMe = DrawnAt(f, 1.5, -2)
                                            End Using
                                        End Sub).Messages)
        ' Neither viewer showed a message while opening or painting.
        Assert.Empty(d.Messages)
        Assert.Equal({"斜め内側Ｒ面　描画　（　ピッチ　１０ｍｍ　）", "角面取り　描画　（　ピッチ　１０ｍｍ　）"}, {tIn, tMe})
        Assert.Equal({Color.Magenta.ToArgb(), Color.Magenta.ToArgb()}, {cIn.ToArgb(), cMe.ToArgb()})
    End Sub

    <Fact>
    Public Sub ADraggedRectangleZoomsFromEitherCornerAndAPlainClickDoesNot()
        OneMoveToView()
        TanG = Math.Tan(Math.PI / 6) : LengX2 = -2 : Kozai = New Box(-36, 0, 0, 20)
        Dim d = Dialogs.Run(Sub()
            Using f As New FormGraphMentori
                f.Show()
                ' Invokes Control's protected OnMouseDown, OnMouseMove and OnMouseUp on the
                ' picture box through reflection, so the viewer's mouse handlers run without real
                ' input.
                Dim mouse = Sub(what As String, x As Integer, y As Integer) GetType(Control).GetMethod("OnMouse" & what, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.PictureBox1, {New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)})
                Dim drag = Sub(x0 As Integer, y0 As Integer, x1 As Integer, y1 As Integer)
                               mouse("Down", x0, y0) : mouse("Move", x1, y1) : mouse("Up", x1, y1)
                           End Sub
                Dim fit = Scal
                ' A 200 by 150 pixel drag zooms in past the fitted scale.
                drag(100, 100, 300, 250)
                Dim zoomed = {Scal, xp, yp}
                Assert.True(Scal > fit)
                ' ToolXY redraws at the fitted scale; the same rectangle dragged from the opposite
                ' corner must give the same scale and origin.
                f.ToolXY.PerformClick()
                drag(300, 250, 100, 100)
                Assert.Equal(zoomed, {Scal, xp, yp})
                f.ToolXY.PerformClick()
                ' A drag under 10 pixels is ignored, and so is a click after it.
                drag(100, 100, 105, 105)
                mouse("Down", 300, 300) : mouse("Up", 300, 300)
                Assert.Equal(fit, Scal)
            End Using
        End Sub)
        Assert.Empty(d.Messages)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Lang.Dispose()
    End Sub
End Class
