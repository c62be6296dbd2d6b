''' <summary>A point in space.</summary>
Public Class Pnt3D
    Public X, Y, Z As Double
End Class

''' <summary>A point in the plane.</summary>
Public Class Pnt2D
    Public x, y As Double
End Class

''' <summary>A circle: centre cpt and radius r.</summary>
Public Class Circle
    Public cpt As New Pnt2D
    Public r As Double
End Class

''' <summary>A line from sP to eP.</summary>
Public Class Line
    Public sP As New Pnt2D
    Public eP As New Pnt2D

    Public Sub New()
    End Sub

    Public Sub New(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double)
        sP.x = x1 : sP.y = y1
        eP.x = x2 : eP.y = y2
    End Sub
End Class

''' <summary>A rectangle in the XY plane from (x1, y1) to (x2, y2): the stock.</summary>
Public Class Box
    Public x1, y1, x2, y2 As Double

    Public Sub New(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double)
        Me.x1 = x1 : Me.y1 = y1
        Me.x2 = x2 : Me.y2 = y2
    End Sub

    ''' <summary>Fills lines(1..4) with the edges.</summary>
    Public Sub Get4Line(ByVal lines() As Line)
        lines(1) = New Line(x1, y1, x2, y1)
        lines(2) = New Line(x2, y1, x2, y2)
        lines(3) = New Line(x2, y2, x1, y2)
        lines(4) = New Line(x1, y2, x1, y1)
    End Sub
End Class

''' <summary>
''' Rotation and drawing for the angle calculator and the NC viewers.
''' </summary>
Public Module kadoMath
    Public grp As Graphics
    Public myPen As New Pen(Color.White, 1)
    Public myPenC As New Pen(Color.Yellow, 1)
    Public myPenD As New Pen(Color.Yellow, 1)
    Public Scal, xp, yp As Double
    Public Area1(6) As Double
    Public bxy(3) As Double

    Private rm(,) As Double = {{1, 0, 0}, {0, 1, 0}, {0, 0, 1}}   '回転行列
    Private smin(1), smax(1) As Double  '回転後の２Ｄ範囲
    Private emin(2), emax(2) As Double  '３Ｄ範囲（Area1 と素材）

    ''' <summary>
    ''' Builds rm from the pairs ia(k), ang(k) from k = 1 until a code of 0: 1 about Z, 2 about Y,
    ''' 3 about X, degrees counter-clockwise. The first pair is applied first to a point.
    ''' </summary>
    Public Sub rot3dp(ByVal ia() As Integer, ByVal ang() As Double)
        Dim m(2, 2), t(2, 2) As Double
        rm = New Double(,) {{1, 0, 0}, {0, 1, 0}, {0, 0, 1}}
        Dim k As Integer = 1
        Do While k <= UBound(ia) AndAlso ia(k) <> 0
            Dim c As Double = Math.Cos(ang(k) * Math.PI / 180)
            Dim s As Double = Math.Sin(ang(k) * Math.PI / 180)
            Select Case ia(k)
                Case 1 : m = New Double(2, 2) {{c, -s, 0}, {s, c, 0}, {0, 0, 1}}
                Case 2 : m = New Double(2, 2) {{c, 0, s}, {0, 1, 0}, {-s, 0, c}}
                Case Else : m = New Double(2, 2) {{1, 0, 0}, {0, c, -s}, {0, s, c}}
            End Select
            For i As Integer = 0 To 2
                For j As Integer = 0 To 2
                    t(i, j) = m(i, 0) * rm(0, j) + m(i, 1) * rm(1, j) + m(i, 2) * rm(2, j)
                Next
            Next
            rm = t.Clone()
            k = k + 1
        Loop
    End Sub

    ''' <summary>Turns p(1..3) in place about bxy(1..3).</summary>
    Public Sub gorot(ByVal p() As Double)
        Dim v(2) As Double
        For i As Integer = 0 To 2
            v(i) = p(i + 1) - bxy(i + 1)
        Next
        For i As Integer = 0 To 2
            p(i + 1) = rm(i, 0) * v(0) + rm(i, 1) * v(1) + rm(i, 2) * v(2) + bxy(i + 1)
        Next
    End Sub

    ' 回転後の点を画面座標へ
    Private Function pix(ByVal x As Double, ByVal y As Double, ByVal z As Double) As PointF
        Dim u As Double = rm(0, 0) * x + rm(0, 1) * y + rm(0, 2) * z
        Dim v As Double = rm(1, 0) * x + rm(1, 1) * y + rm(1, 2) * z
        Return New PointF(CSng(xp + u * Scal), CSng(yp - v * Scal))
    End Function

    Private Sub dline(ByVal pen As Pen, ByVal x1 As Double, ByVal y1 As Double, ByVal z1 As Double,
                      ByVal x2 As Double, ByVal y2 As Double, ByVal z2 As Double)
        grp.DrawLine(pen, pix(x1, y1, z1), pix(x2, y2, z2))
    End Sub

    ''' <summary>
    ''' Keeps the 3-D extent of area(1..6) and the stock Kozai (at Z 0), and the 2-D extent of its
    ''' corners through the current rotation.
    ''' </summary>
    Public Sub MaxMinArea(ByVal area() As Double)
        For i As Integer = 0 To 2
            emin(i) = Math.Min(area(i + 1), area(i + 4))
            emax(i) = Math.Max(area(i + 1), area(i + 4))
        Next
        emin(0) = Math.Min(emin(0), Math.Min(Kozai.x1, Kozai.x2))
        emax(0) = Math.Max(emax(0), Math.Max(Kozai.x1, Kozai.x2))
        emin(1) = Math.Min(emin(1), Math.Min(Kozai.y1, Kozai.y2))
        emax(1) = Math.Max(emax(1), Math.Max(Kozai.y1, Kozai.y2))
        emin(2) = Math.Min(emin(2), 0)
        emax(2) = Math.Max(emax(2), 0)

        smin(0) = Double.MaxValue : smin(1) = Double.MaxValue
        smax(0) = -Double.MaxValue : smax(1) = -Double.MaxValue
        For n As Integer = 0 To 7
            Dim c() As Double = {If((n And 1) <> 0, emax(0), emin(0)), If((n And 2) <> 0, emax(1), emin(1)), If((n And 4) <> 0, emax(2), emin(2))}
            For i As Integer = 0 To 1
                Dim s As Double = rm(i, 0) * c(0) + rm(i, 1) * c(1) + rm(i, 2) * c(2)
                smin(i) = Math.Min(smin(i), s)
                smax(i) = Math.Max(smax(i), s)
            Next
        Next
    End Sub

    ''' <summary>Fits the extent to ratio of the picture, centred.</summary>
    Public Sub setscale(ByVal width As Integer, ByVal height As Integer, ByVal ratio As Double)
        Dim dx As Double = smax(0) - smin(0)
        Dim dy As Double = smax(1) - smin(1)
        Scal = Double.MaxValue
        If dx > 0.000001 Then Scal = width * ratio / dx
        If dy > 0.000001 Then Scal = Math.Min(Scal, height * ratio / dy)
        If Scal = Double.MaxValue Then Scal = 1      '大きさのない範囲
        xp = width / 2 - (smin(0) + smax(0)) / 2 * Scal
        yp = height / 2 + (smin(1) + smax(1)) / 2 * Scal
    End Sub

    ''' <summary>
    ''' Grid at pitch over the extent rounded out to the pitch: XY plane (type 1), XZ (2), YZ (3).
    ''' </summary>
    Public Sub carln(ByVal type As Integer, ByVal pitch As Double, ByVal pen As Pen)
        Dim a(2), b(2) As Double
        For i As Integer = 0 To 2
            a(i) = Math.Floor(emin(i) / pitch) * pitch
            b(i) = Math.Ceiling(emax(i) / pitch) * pitch
        Next
        ' 格子の２軸
        Dim h As Integer = If(type = 3, 1, 0)
        Dim v As Integer = If(type = 1, 1, 2)
        Dim p1(2), p2(2) As Double
        For n As Integer = 0 To CInt((b(h) - a(h)) / pitch)
            p1(h) = a(h) + n * pitch : p1(v) = a(v)
            p2(h) = p1(h) : p2(v) = b(v)
            dline(pen, p1(0), p1(1), p1(2), p2(0), p2(1), p2(2))
        Next
        For n As Integer = 0 To CInt((b(v) - a(v)) / pitch)
            p1(v) = a(v) + n * pitch : p1(h) = a(h)
            p2(v) = p1(v) : p2(h) = b(h)
            dline(pen, p1(0), p1(1), p1(2), p2(0), p2(1), p2(2))
        Next
    End Sub

    ''' <summary>Centre lines through X 0 and Y 0 in the XY plane, across the extent.</summary>
    Public Sub cenln(ByVal pen As Pen)
        dline(pen, emin(0), 0, 0, emax(0), 0, 0)
        dline(pen, 0, emin(1), 0, 0, emax(1), 0)
    End Sub

    ''' <summary>X, Y and Z axes at the origin, 60 pixels long, labelled.</summary>
    Public Sub zahyokei(ByVal pen As Pen)
        Dim L As Double = 60 / Scal
        Dim names() As String = {"X", "Y", "Z"}
        Dim o As PointF = pix(0, 0, 0)
        Using f As New Font(FontFamily.GenericSansSerif, 10), br As New SolidBrush(pen.Color)
            For i As Integer = 0 To 2
                Dim e As PointF = pix(If(i = 0, L, 0), If(i = 1, L, 0), If(i = 2, L, 0))
                grp.DrawLine(pen, o, e)
                grp.DrawString(names(i), f, br, e)
            Next
        End Using
    End Sub

    ''' <summary>Fills the polygon pts(1..n).</summary>
    Public Sub FilPolygn(ByVal brush As Brush, ByVal pts() As Pnt3D)
        Dim p(UBound(pts) - 1) As PointF
        For i As Integer = 1 To UBound(pts)
            p(i - 1) = pix(pts(i).X, pts(i).Y, pts(i).Z)
        Next
        grp.FillPolygon(brush, p)
    End Sub

    Public Sub GoLinL(ByVal ln As Line, ByVal z1 As Double, ByVal z2 As Double)
        dline(myPen, ln.sP.x, ln.sP.y, z1, ln.eP.x, ln.eP.y, z2)
    End Sub

    Public Sub GoLinP(ByVal p1 As Pnt2D, ByVal z1 As Double, ByVal p2 As Pnt2D, ByVal z2 As Double)
        dline(myPen, p1.x, p1.y, z1, p2.x, p2.y, z2)
    End Sub

    Public Sub GoLine(ByVal a() As Double, ByVal b() As Double)
        dline(myPen, a(1), a(2), a(3), b(1), b(2), b(3))
    End Sub

    ''' <summary>Rapid moves: dashed, with myPenD.</summary>
    Public Sub GoLineD(ByVal a() As Double, ByVal b() As Double)
        myPenD.DashStyle = Drawing2D.DashStyle.Dash
        dline(myPenD, a(1), a(2), a(3), b(1), b(2), b(3))
    End Sub

    Public Sub movf2(ByVal n As Integer, ByVal src() As Double, ByVal i As Integer, ByVal dst() As Double, ByVal j As Integer)
        For k As Integer = 0 To n - 1
            dst(j + k) = src(i + k)
        Next
    End Sub

    ' 円弧を折れ線で：中心 c, 半径 r, 角度 a0→a1（度、反時計回り）, 平面 1 XY, 2 XZ, 3 YZ
    Private Sub arcLine(ByVal cx As Double, ByVal cy As Double, ByVal cz As Double, ByVal r As Double,
                        ByVal a0 As Double, ByVal a1 As Double, ByVal plane As Integer)
        Dim n As Integer = Math.Max(2, CInt(Math.Ceiling((a1 - a0) / 5)))
        Dim p(n) As PointF
        For k As Integer = 0 To n
            Dim t As Double = (a0 + (a1 - a0) * k / n) * Math.PI / 180
            Dim u As Double = r * Math.Cos(t), v As Double = r * Math.Sin(t)
            Select Case plane
                Case 2 : p(k) = pix(cx + u, cy, cz + v)
                Case 3 : p(k) = pix(cx, cy + u, cz + v)
                Case Else : p(k) = pix(cx + u, cy + v, cz)
            End Select
        Next
        grp.DrawLines(myPenC, p)
    End Sub

    ''' <summary>Circle: centre par(1..3), radius par(4), plane par(5).</summary>
    Public Sub dspCir(ByVal par() As Double)
        arcLine(par(1), par(2), par(3), par(4), 0, 360, CInt(par(5)))
    End Sub

    ''' <summary>Arc: centre par(1..3), radius par(4), from par(5) to par(6) degrees, plane par(7).</summary>
    Public Sub dspArc(ByVal par() As Double)
        Dim a1 As Double = par(6)
        If a1 <= par(5) Then a1 = a1 + 360
        arcLine(par(1), par(2), par(3), par(4), par(5), a1, CInt(par(7)))
    End Sub

    ''' <summary>Arrow from par(1..3) to par(4..6) with a head of 10 pixels.</summary>
    Public Sub pltArr(ByVal par() As Double)
        Dim s As PointF = pix(par(1), par(2), par(3))
        Dim e As PointF = pix(par(4), par(5), par(6))
        grp.DrawLine(myPen, s, e)
        Dim d As Double = Math.Sqrt((e.X - s.X) ^ 2 + (e.Y - s.Y) ^ 2)
        If d = 0 Then Exit Sub
        Dim ux As Double = (s.X - e.X) / d, uy As Double = (s.Y - e.Y) / d
        For Each t As Double In {0.4, -0.4}
            grp.DrawLine(myPen, e, New PointF(CSng(e.X + 10 * (ux * Math.Cos(t) - uy * Math.Sin(t))),
                                              CSng(e.Y + 10 * (ux * Math.Sin(t) + uy * Math.Cos(t)))))
        Next
    End Sub
End Module
