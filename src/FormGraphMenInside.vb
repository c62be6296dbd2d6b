''' <summary>
''' Viewer for FormDInside and FormDInsideR: the FormGraphVslotR viewer with the slanted wall and
''' its corner radius as the stock.
''' </summary>
Public Class FormGraphMenInside
    Inherits FormGraphVslotR

    Private Sub FormGraphMenInside_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If English Then
            Me.Text = "Diagonal Inside R  ( Grid 10mm )"
        Else
            Me.Text = "斜め内側Ｒ面　描画　（　ピッチ　１０ｍｍ　）"
        End If
    End Sub

    ''' <summary>
    ''' The stock Kozai outlined at Z 0, and the cut section at StartY and EndY joined along Y: top,
    ''' wall from X -LengX down to PntR, the CentR arc to the floor at -Depth, floor to X Kozai.x2.
    ''' </summary>
    Protected Overrides Sub plotKozai()
        Dim lines(4) As Line
        Dim xs() As Double = {Kozai.x1, -LengX, PntR.x, CentR.cpt.x, Kozai.x2}
        Dim zs() As Double = {0, 0, PntR.y, -Depth, -Depth}
        Dim pnto(4) As Pnt3D
        For i As Integer = 1 To 4
            pnto(i) = New Pnt3D
        Next
        pnto(1).X = xs(1) : pnto(1).Y = StartY : pnto(1).Z = 0
        pnto(2).X = xs(2) : pnto(2).Y = StartY : pnto(2).Z = zs(2)
        pnto(3).X = xs(2) : pnto(3).Y = EndY : pnto(3).Z = zs(2)
        pnto(4).X = xs(1) : pnto(4).Y = EndY : pnto(4).Z = 0
        FilPolygn(Brushes.PeachPuff, pnto)

        myPen.Color = Color.Magenta
        myPen.Width = 2
        myPenC.Color = Color.Magenta : myPenC.Width = 2
        For Each y As Double In {StartY, EndY}
            For i As Integer = 0 To 3
                ' PntR から床までは円弧
                If i <> 2 Then GoLine({0, xs(i), y, zs(i)}, {0, xs(i + 1), y, zs(i + 1)})
            Next
            dspArc({0, CentR.cpt.x, y, CentR.cpt.y, CentR.r, 270 - AngD, 270, 2})
        Next
        For i As Integer = 0 To 4
            GoLine({0, xs(i), StartY, zs(i)}, {0, xs(i), EndY, zs(i)})
        Next

        myPen.Color = Color.White
        Kozai.Get4Line(lines)
        For i As Integer = 1 To 4
            GoLinL(lines(i), 0, 0)
        Next
        myPenC.Color = Color.Yellow : myPenC.Width = 1
    End Sub
End Class
