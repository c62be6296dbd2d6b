' Draws a V-slot workpiece and the records read from File10 into PictureBox1 in a chosen 3D view,
' and lets the user zoom by dragging a rectangle. Every drawing request first sets the Graphics
' target grp and then calls MentoriPlot. MentoriPlot clears the picture and, when asked, refits
' the scale. It then draws the workpiece through plotKozai, the optional grid, centre line and
' axes, and finally the File10 records through ncplot20. View buttons refill ia and angL, call
' rot3dp and redraw with reset 1. Toggle buttons, ReDraw and Paint redraw with reset 0, which
' keeps the zoom that MouseUp writes into Scal, xp and yp.
Imports Microsoft.VisualBasic
Imports System
Imports System.Drawing
Imports System.Math
Imports KadoMentori.kadoMath
Imports Kadomen_UserMath
Imports System.IO
Imports System.Windows.Forms

Public Class FormGraphVslotR
    ''' <summary>
    ''' Display switches for the grid (carln), the centre line, the axes and the circle records of
    ''' ncplot20. Each is set true on load and then follows its toolbar button's Checked state.
    ''' </summary>
    Private icl As Boolean
    Private ictr As Boolean
    Private ixyz As Boolean
    Private icir As Boolean

    ''' <summary>
    ''' The view handlers fill these as pairs ia(k)/angL(k) and pass them to rot3dp. Each handler
    ''' writes 0 into ia after its last used pair, and index 0 is never written.
    ''' </summary>
    Private ia(6) As Integer
    Private angL(6) As Double

    ''' <summary>
    ''' View number 1, 2 or 3, set by the view handlers and passed to carln; every oblique view uses
    ''' 1.
    ''' </summary>
    Private type As Integer

    ''' <summary>
    ''' Shared pen; MentoriPlot resets its colour and width before each optional overlay.
    ''' </summary>
    Private nxtPen As New Pen(Color.Silver, 1)
    Private myBrush As New SolidBrush(Color.Red)
    Private Pwidth As Integer 'PictureBox1の幅
    Private Pheight As Integer 'PictureBox1の高さ
    Private isDrag As Boolean = False              '//ドラッグ開始・終了ステータス
    ''' <summary>
    ''' Last reversible frame drawn, in screen coordinates. It is kept so that calling
    ''' DrawReversibleFrame again with the same rectangle erases it.
    ''' </summary>
    Private theRectangle As New Rectangle(New Point(0, 0), New Size(0, 0))
    Private startPoint As Point
    Private endPoint As Point
    ''' <summary>
    ''' Drag corners converted back to PictureBox1 client coordinates for the zoom calculation.
    ''' </summary>
    Private Pos1 As Point
    Private Pos2 As Point


    ''' <summary>
    ''' Starts with all overlays on and the same view as ToolXY, then fits the drawing through
    ''' MaxMinArea and setscale with factor 0.9. The English switch only relabels the form and the
    ''' toolbar.
    ''' </summary>
    Private Sub FormGraphVslotR_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        icl = True
        ictr = True
        ixyz = True
        icir = True


        ToolBtnCarline.Checked = True   'checked で true 
        ToolBtnCentLine.Checked = True   'checked で true 
        ToolBtnAxis.Checked = True   'checked で true 
        ToolBtnCir.Checked = True   'checked で true 

        type = 1
        ia(1) = 0
        rot3dp(ia, angL)
        MaxMinArea(Area1)
        Pwidth = Me.PictureBox1.Width
        Pheight = Me.PictureBox1.Height
        setscale(Pwidth, Pheight, 0.9)


        If English Then
            Me.Text = "V Slot Ball  ( Grid 10mm )"
            ToolDisplay.Text = "ReDraw"
            ToolBtnCarline.Text = " Grid "
            ToolBtnCentLine.Text = "Center Line"
            ToolBtnAxis.Text = "  Axis  "
            ToolBtnCir.Text = "Circle"
            ToolEnd.Text = "Close"
        End If

    End Sub

    Private Sub ToolDisplay_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolDisplay.Click
        ' Redraws with reset 0, so any zoom from a drag is kept.
        grp = Me.PictureBox1.CreateGraphics()
        MentoriPlot(0)
    End Sub

    ''' <summary>
    ''' reset = 1 refits the view: MaxMinArea and setscale recompute the scale from Area1 and the
    ''' current picture size, which discards any drag zoom. reset = 0 reuses the current scale.
    ''' Layers are drawn in a fixed order, so later ones paint over earlier ones; the File10 records
    ''' always come last. Any exception, including bad File10 content, is shown in a message box and
    ''' the rest of the drawing is skipped.
    ''' </summary>
    Private Sub MentoriPlot(ByVal reset As Integer)

        Try
            grp.Clear(Color.Black)

            If (reset = 1) Then
                MaxMinArea(Area1)
                ' These locals shadow the fields of the same name, so the field values stay
                ' unchanged here.
                Dim Pwidth As Integer
                Dim Pheight As Integer
                Pwidth = Me.PictureBox1.Width
                Pheight = Me.PictureBox1.Height
                setscale(Pwidth, Pheight, 0.9)
            End If
            plotKozai()
            Dim Wid As Double = 10 'carln用マクロ用

            If icl Then    'カーライン
                nxtPen.Color = System.Drawing.Color.MediumBlue
                nxtPen.Width = 1
                carln(type, Wid, nxtPen)
            End If

            If ictr Then    'センターライン
                nxtPen.Color = System.Drawing.Color.GreenYellow
                nxtPen.Width = 2
                cenln(nxtPen)
            End If

            If ixyz Then    '座標

                nxtPen.Color = System.Drawing.Color.Red
                nxtPen.Width = 3
                zahyokei(nxtPen)
            End If

            ncplot20()

            Exit Sub

        Catch ex As Exception

            MsgBox(ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Draws the workpiece as faces spanning StartY to EndY: two flat shoulder faces, the groove as
    ''' a chain of thin strips, two circles and the edge lines. It is overridable, so a derived form
    ''' can replace the whole workpiece drawing. It leaves myPen white and myPenC yellow at width 1
    ''' for the drawing that follows.
    ''' </summary>
    Protected Overridable Sub plotKozai()
        '******************** ＶひりかえしのＰ点へのプロット*****************************
        '*********************** 頭部の塗りつぶし ******************************
        Dim lines(4) As Line
        Dim Lnb = New Line
        Dim Lnc = New Line
        Dim pnto(4) As Pnt3D
        Dim Jpar(5) As Double


        myPen.Color = Color.Magenta
        myPen.Width = 2
        For i As Integer = 1 To 4
            lines(i) = New Line
            pnto(i) = New Pnt3D
        Next

        ' Right shoulder face, from X = Vhaba2 at Z = 0 to X = PntR.x with PntR.y used as Z; Y
        ' runs along the length.
        pnto(1).X = Vhaba2
        pnto(1).Y = StartY
        pnto(1).Z = 0

        pnto(2).X = Vhaba2
        pnto(2).Y = EndY
        pnto(2).Z = 0

        pnto(3).X = PntR.x
        pnto(3).Y = EndY
        pnto(3).z = PntR.y

        pnto(4).x = PntR.x
        pnto(4).Y = StartY
        pnto(4).z = PntR.y

        FilPolygn(Brushes.PeachPuff, pnto)

        ' Mirror image on the negative X side; only X changes, so Y and Z are reused from the face
        ' above.
        pnto(1).X = -Vhaba2
        pnto(2).X = -Vhaba2
        pnto(3).X = -PntR.x
        pnto(4).X = -PntR.x
        FilPolygn(Brushes.PeachPuff, pnto)

        '********************** 凹部の塗りつぶし ２Ｄ（ピッチを１０で刻んだ物）*************************
        nx = (pai - VangR) / AngR  '刻みの数

        ' The groove is swept along a circle of radius LengX around X = 0, Z = -CentZ. Each pass
        ' applies the angle-sum formulas to (psin, pcos) with SinG/CosG, so no Sin or Cos call is
        ' needed inside the loop. The pass count is nx, computed as (pai - VangR) / AngR.
        Dim psin, pcos As Double
        Dim x1, y1, rx1, ry1 As Double
        psin = -SinG2 : pcos = -CosG2

        ' Strips start at the left shoulder edge. pnto(1)/(2) always hold the previous edge and
        ' pnto(3)/(4) the next one, at the same two Y positions.
        pnto(1).X = -PntR.x
        pnto(1).Y = StartY
        pnto(1).z = PntR.y

        pnto(2).X = -PntR.x
        pnto(2).Y = EndY
        pnto(2).z = PntR.y

        pnto(3).Y = EndY : pnto(4).Y = StartY


        For i As Integer = 1 To nx

            x1 = psin * CosG + pcos * SinG       'θ+Ａ方向へのローテション
            y1 = pcos * CosG - psin * SinG

            ' Arc point X = LengX*y1, Z = LengX*x1 - CentZ. Example: with CentZ = 0, x1 = 1 and y1
            ' = 0, the point is X = 0, Z = LengX.
            ry1 = LengX * y1                     'Ｙ方向の変位
            rx1 = LengX * x1 - CentZ            'Ｘ方向の変位
            pnto(3).X = ry1
            pnto(3).z = rx1
            pnto(4).X = ry1
            pnto(4).z = rx1

            FilPolygn(Brushes.Pink, pnto)

            ' The new edge becomes the old edge of the next strip, so neighbouring strips share an
            ' edge with no gap.
            pnto(1).X = pnto(3).X
            pnto(1).z = pnto(3).z
            pnto(2).X = pnto(3).X
            pnto(2).z = pnto(3).z

            psin = x1
            pcos = y1
        Next i

        ' Closing strip from the last arc point to the right shoulder edge, so the fill ends
        ' exactly at (PntR.x, PntR.y) whatever the pass count.
        pnto(3).X = PntR.x
        pnto(3).z = PntR.y
        pnto(4).X = PntR.x
        pnto(4).z = PntR.y
        FilPolygn(Brushes.Pink, pnto)


        '******************* 目の描画  ************************************

        myPenC.Color = Color.Magenta : myPenC.Width = 2

        ' Jpar holds the same centre offset (-CentZ) and LengX as the arc fill. It is drawn once
        ' at StartY and again at EndY; only Jpar(2) changes between the two calls.
        Jpar(1) = 0
        Jpar(2) = StartY
        Jpar(3) = -CentZ
        Jpar(4) = LengX
        Jpar(5) = 2
        dspCir(Jpar)

        Jpar(2) = EndY
        dspCir(Jpar)
        '***************** Ｖ溝後側のラインの作成とプロット　ａ，ｂ　text のラインも*********************

        Dim Lna = New Line(-Vhaba2, StartY, -Vhaba2, EndY)  '手前  (Dan of Na of Vmin)
        Dim Lnf = New Line(Vhaba2, StartY, Vhaba2, EndY)  '後ろ    (Dan of Na of Vmin)

        ' Edges along Y: the shoulder edges at Z = 0 and the rim edges at height PntR.Y. GoLinP
        ' then joins shoulder and rim corners at each end, following the outline of the filled
        ' faces.
        Lnb = New Line(-PntR.x, StartY, -PntR.x, EndY)   '手前上り坂ライン
        Lnc = New Line(PntR.x, StartY, PntR.x, EndY)   '後ろ上り坂ライン


        GoLinL(Lna, 0, 0)
        GoLinL(Lnf, 0, 0)

        GoLinL(Lnb, PntR.Y, PntR.Y)   '手前上り坂ライン
        GoLinL(Lnc, PntR.Y, PntR.Y)   '後ろ上り坂ライン

        GoLinP(Lna.sP, 0, Lnb.sP, PntR.Y)
        GoLinP(Lna.eP, 0, Lnb.eP, PntR.Y)

        GoLinP(Lnf.sP, 0, Lnc.sP, PntR.Y)
        GoLinP(Lnf.eP, 0, Lnc.eP, PntR.Y)

        myPen.color = Color.White
        ' Get4Line fills lines(1) to lines(4), but only lines(1) and lines(3) are drawn.
        Kozai.Get4Line(lines)


        GoLinL(lines(1), 0, 0)
        GoLinL(lines(3), 0, 0)
        myPenC.Color = Color.Yellow : myPenC.Width = 1
    End Sub

    ''' <summary>
    ''' Reads File10 in folder Curdr as pairs of lines: a code line, then a line of space-separated
    ''' numbers copied into par(1), par(2) and so on. Codes 1011 and 1012 draw through GoLine or
    ''' GoLineD after movf2 fills parc. 1013 calls pltArr, 1014 draws a circle only while icir is
    ''' on, and -9988 draws an arc. -9999 or end of file stops reading. Any other code is skipped
    ''' together with its number line.
    ''' </summary>
    Private Sub ncplot20()
        '******************************  分度ごとのプロット　NCファイル予定 ***********************************
        Dim imk As String
        Dim im As Integer
        Dim i As Integer
        Dim stemp As String
        Dim par(10) As Double
        Dim parc(3) As Double

        Using Ssr As New StreamReader(Curdr & "\File10")

        ' These colours stay in effect for every record drawn below.
        myPen.color = Color.Cyan
        myPen.width = 1
        myPenD.color = Color.Yellow
        myPenD.width = 1

        Do
            imk = Ssr.ReadLine()
            If imk Is Nothing Then
                Exit Do
            End If
            ' Implicit conversion: a code line that is not a number throws, and MentoriPlot
            ' reports the error.
            im = imk
            If im = -9999 Then Exit Do
            imk = Ssr.ReadLine()
            ' par is not cleared between records, so slots past the current field count keep
            ' values from earlier records. More than ten fields overrun par, and repeated spaces
            ' give empty fields that fail conversion; both end the drawing through MentoriPlot's
            ' message box. Example: "5 6 7" sets par(1)=5, par(2)=6, par(3)=7.
            Dim spara() As String = imk.Split(" "c)
            i = 0
            For Each stemp In spara
                i = i + 1
                par(i) = stemp
            Next stemp

            If im = 1011 Or im = 1012 Then
                movf2(3, par, 4, parc, 1)           '１点でＤＩスタートの代表点を同一直線上に設定
                If im = 1011 Then
                    GoLine(par, parc)
                Else
                    GoLineD(par, parc)
                End If
            ElseIf im = 1013 Then
                pltArr(par)
            ElseIf im = 1014 And icir Then
                dspCir(par)

            ElseIf im = -9988 Then
                dspArc(par)
            End If

        Loop While imk IsNot Nothing
        End Using

    End Sub
    Private Sub ToolXY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolXY.Click
        ' Each view handler writes its ia/angL pairs, ends the list with ia = 0, applies them with
        ' rot3dp and redraws with reset 1. The scale is therefore refitted to the new view and any
        ' zoom is dropped. XY uses no pairs at all.
        type = 1
        ia(1) = 0
        rot3dp(ia, angL)
        grp = Me.PictureBox1.CreateGraphics()
        MentoriPlot(1)
    End Sub


    Private Sub ToolXZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolXZ.Click
        ' One pair, (3, -90); type 2 is passed on to carln.
        type = 2
        ia(1) = 3
        angL(1) = -90.0#
        ia(2) = 0
        rot3dp(ia, angL)
        grp = Me.PictureBox1.CreateGraphics()
        MentoriPlot(1)
    End Sub


    Private Sub ToolYZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolYZ.Click

        ' Two pairs, (1, -90) then (3, -90); type 3 goes to carln.
        type = 3
        ia(1) = 1
        angL(1) = -90
        ia(2) = 3
        angL(2) = -90
        ia(3) = 0
        rot3dp(ia, angL)
        grp = Me.PictureBox1.CreateGraphics()
        MentoriPlot(1)
    End Sub

    ''' <summary>
    ''' The oblique views share type 1 and the ia values 1 then 3, and differ only in their two
    ''' angles. These are (30, -60) here, (30, -30) in View1a, (-30, -60) in View2, (-150, -60) in
    ''' View3, (-150, -30) in View3a and (150, -60) in View4.
    ''' </summary>
    Private Sub ToolView1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolView1.Click
        type = 1
        ia(1) = 1
        angL(1) = 30
        ia(2) = 3
        angL(2) = -60
        ia(3) = 0
        rot3dp(ia, angL)
        grp = Me.PictureBox1.CreateGraphics()
        MentoriPlot(1)
    End Sub

    Private Sub ToolView1a_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolView1a.Click
        type = 1
        ia(1) = 1
        angL(1) = 30
        ia(2) = 3
        angL(2) = -30
        ia(3) = 0
        rot3dp(ia, angL)
        grp = Me.PictureBox1.CreateGraphics()
        MentoriPlot(1)
    End Sub

    Private Sub ToolView2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolView2.Click
        type = 1
        ia(1) = 1
        angL(1) = -30
        ia(2) = 3
        angL(2) = -60
        ia(3) = 0
        rot3dp(ia, angL)
        grp = Me.PictureBox1.CreateGraphics()
        MentoriPlot(1)
    End Sub

    Private Sub ToolView3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolView3.Click
        type = 1
        ia(1) = 1
        angL(1) = -150
        ia(2) = 3
        angL(2) = -60
        ia(3) = 0
        rot3dp(ia, angL)
        grp = Me.PictureBox1.CreateGraphics()
        MentoriPlot(1)
    End Sub

    Private Sub ToolView3a_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolView3a.Click
        type = 1
        ia(1) = 1
        angL(1) = -150
        ia(2) = 3
        angL(2) = -30
        ia(3) = 0
        rot3dp(ia, angL)
        grp = Me.PictureBox1.CreateGraphics()
        MentoriPlot(1)
    End Sub

    Private Sub ToolView4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolView4.Click
        type = 1
        ia(1) = 1
        angL(1) = 150
        ia(2) = 3
        angL(2) = -60
        ia(3) = 0
        rot3dp(ia, angL)
        grp = Me.PictureBox1.CreateGraphics()
        MentoriPlot(1)
    End Sub

    Private Sub ToolBtnCarline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolBtnCarline.Click

        ' Each overlay toggle copies its button's Checked state into its flag and redraws with
        ' reset 0, keeping the current zoom.
        If ToolBtnCarline.Checked = True Then
            icl = True
        Else
            icl = False
        End If

        grp = Me.PictureBox1.CreateGraphics()
        MentoriPlot(0)

    End Sub

    Private Sub ToolBtnCentLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolBtnCentLine.Click
        If ToolBtnCentLine.Checked = True Then
            ictr = True
        Else
            ictr = False
        End If

        grp = Me.PictureBox1.CreateGraphics()
        MentoriPlot(0)

    End Sub

    Private Sub ToolBtnAxis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolBtnAxis.Click
        If ToolBtnAxis.Checked = True Then
            ixyz = True
        Else
            ixyz = False
        End If

        grp = Me.PictureBox1.CreateGraphics()
        MentoriPlot(0)

    End Sub

    ''' <summary>
    ''' Paint supplies its own Graphics, while the other handlers call CreateGraphics. A full redraw
    ''' runs on every paint, so the picture is rebuilt whenever the control repaints.
    ''' </summary>
    Private Sub PictureBox1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint
        grp = e.Graphics
        MentoriPlot(0)

    End Sub

    Private Sub ToolEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolEnd.Click
        Me.Close()
    End Sub
    Private Sub ToolBtnCir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolBtnCir.Click
        If ToolBtnCir.Checked = True Then
            icir = True
        Else
            icir = False
        End If

        grp = Me.PictureBox1.CreateGraphics()
        MentoriPlot(0)

    End Sub

    ''' <summary>
    ''' The start point is stored and the end point cleared for any button, but only the left button
    ''' starts a drag. Screen coordinates are used because DrawReversibleFrame draws in screen space.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        Dim objCtl As System.Windows.Forms.Control
        If e.Button = Windows.Forms.MouseButtons.Left Then
            isDrag = True
        End If
        objCtl = CType(sender, System.Windows.Forms.Control)
        startPoint = objCtl.PointToScreen(New Point(e.X, e.Y))   '//ドラッグ開始座標を格納
        endPoint = New Point(0, 0)
    End Sub
    '//MouseMoveイベントのイベントハンドラ
    Private Sub PictureBox1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        Dim objCtl As Control
        ' DrawReversibleFrame inverts the pixels it draws, so drawing the previous rectangle again
        ' erases it before the new one appears. Dragging left or up gives a negative width or
        ' height.
        If (isDrag = True) Then
            '//前に描いた四角を消す
            ControlPaint.DrawReversibleFrame(theRectangle, Me.BackColor, FrameStyle.Dashed)
            objCtl = CType(sender, Control)
            'endPointにドラッグ中の座標を取得
            endPoint = objCtl.PointToScreen(New Point(e.X, e.Y))
            Dim wid As Integer = endPoint.X - startPoint.X
            Dim hig As Integer = endPoint.Y - startPoint.Y
            theRectangle = New Rectangle(startPoint.X, startPoint.Y, wid, hig)  '//描画範囲Structureに値をセット
            '///helpより：描画された枠を交互に描いたり消したりする
            ControlPaint.DrawReversibleFrame(theRectangle, Me.BackColor, FrameStyle.Dashed)
        End If
    End Sub

    '//MouseUpイベントのイベントハンドラ
    Private Sub PictureBox1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        ' Turns a dragged rectangle into a zoom: the rectangle's centre moves to the centre of
        ' PictureBox1, and its larger size ratio sets the new scale so that the whole rectangle
        ' stays visible. Scal, xp and yp are not declared in this form. The redraw uses reset 0,
        ' so the new values last until a view button refits.
        Try
            Dim scale1, scale2 As Double
            Dim ix, iy As Integer
            Dim scal1 As Double
            Dim xp1, yp1 As Double
            Dim yp0 As Integer

            isDrag = False          '描画終了
            ' Erases the last frame. Any child control of the form whose screen rectangle overlaps
            ' that frame then gets a BurlyWood background.
            ControlPaint.DrawReversibleFrame(theRectangle, Me.BackColor, FrameStyle.Dashed)
            For i As Integer = 0 To Me.Controls.Count - 1
                Dim r As Rectangle = Me.Controls(i).RectangleToScreen(Me.Controls(i).ClientRectangle)
                If r.IntersectsWith(theRectangle) = True Then
                    Me.Controls(i).BackColor = Color.BurlyWood
                End If
            Next
            ' Emptied so that the first erase in the next drag does not act on this frame.
            theRectangle = New Rectangle(0, 0, 0, 0)            '//過去の描画を初期化

            '　第１点から第２点までを囲まれた範囲で新しい枠とし、描画する。
            If startPoint.X = 0 And startPoint.Y = 0 Then Exit Sub '情報手抜かり　マウスクリックのみの時(その場合枠は表示されない的
            ' endPoint stays at (0,0) unless MouseMove ran during a left-button drag, so a plain
            ' click or a right-button press stops here.
            If endPoint.X = 0 And endPoint.Y = 0 Then Exit Sub  '情報手抜かり　マウスクリックのみの時(その場合枠は表示されない的
            'クリック―距離がすくない時も同様にやる場所（とりあえず１０）
            If Math.Abs(startPoint.X - endPoint.X) < 10 Or Math.Abs(startPoint.Y - endPoint.Y) < 10 Then Exit Sub

            Pos1 = PictureBox1.PointToClient(startPoint)    '始点変換
            Pos2 = PictureBox1.PointToClient(endPoint)    '終点変換
            'クリック―距離がすくない時も同様にやる場所（とりあえず１０）
            If Math.Abs(Pos1.X - Pos2.X) < 10 Or Math.Abs(Pos1.Y - Pos2.Y) < 10 Then Exit Sub

            ' ix and iy are the centre of PictureBox1 in pixels.
            Pwidth = Me.PictureBox1.Width : Pheight = Me.PictureBox1.Height : ix = Pwidth / 2 : iy = Pheight / 2 'PictureBox1の幅と高さ
            scale1 = Math.Abs(Pos2.X - Pos1.X) / Pwidth  'X軸の倍率
            scale2 = Math.Abs(Pos2.Y - Pos1.Y) / Pheight  'Y軸の倍率
            ' The larger ratio is taken so that both sides fit. Example: a 400 x 300 picture and a
            ' 100 x 50 drag give scale1 = 0.25 and scale2 ≈ 0.167. scal1 is 0.25, so Scal grows
            ' fourfold and the rectangle fills 400 x 200 pixels.
            If scale1 > scale2 Then  'X軸の倍率とY軸の倍率を比較して小さい方を採用
                scal1 = scale1
            Else
                scal1 = scale2
            End If

            ' The rectangle's pixel centre is converted to model units with the current xp, yp and
            ' Scal. The Y offset is yp minus the pixel value, because screen Y grows downward.
            xp1 = (CInt((Pos1.X + Pos2.X) / 2) - xp) / Scal  '新しい枠の中心座標
            yp0 = CInt((Pos1.Y + Pos2.Y) / 2)
            yp1 = (yp - yp0) / Scal

            Scal = Scal / scal1         '新しい枠に倍率変更
            ' Places that model point at the picture centre. Example: xp = 200, Scal = 2 and a
            ' centre at pixel 300 give xp1 = 50. After Scal becomes 8, with ix = 200, xp = 200 -
            ' 400 = -200, and 50 maps back to -200 + 50*8 = 200, the centre.
            xp = ix - xp1 * Scal        '新しい枠を画面中心に移動
            yp = iy + yp1 * Scal        '新しい枠を画面中心に移動

            grp = Me.PictureBox1.CreateGraphics()
            MentoriPlot(0)
            ' Reset so that the next release without a drag is caught by the guards above.
            startPoint = New Point(0, 0) : endPoint = New Point(0, 0)   '//ドラッグ開始点、終了点を初期化
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
