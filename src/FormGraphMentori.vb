''' <summary>
''' Viewer for FormRadius: the FormGraphVslotR viewer with the corner as its stock. The corner's
''' apex is at X 0 Z 0; its faces fall by the angle AngD (TanG) to either side, and the chamfer is
''' cut flat at LengX2.
''' </summary>
Public Class FormGraphMentori
    Inherits FormGraphVslotR

    Private Sub FormGraphMentori_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If English Then
            Me.Text = "Corner Cut  ( Grid 10mm )"
        Else
            Me.Text = "角面取り　描画　（　ピッチ　１０ｍｍ　）"
        End If
    End Sub

    ''' <summary>
    ''' The corner section at StartY and EndY joined along Y: the stock faces in white, drawn down
    ''' to twice the chamfer depth, and the chamfer at LengX2 filled and outlined in magenta.
    ''' </summary>
    Protected Overrides Sub plotKozai()
        Dim zb As Double = 2 * LengX2
        ' 左の面、面取り左端、頂点、面取り右端、右の面
        Dim xs() As Double = {zb * TanG, LengX2 * TanG, 0, -LengX2 / TanG, -zb / TanG}
        Dim zs() As Double = {zb, LengX2, 0, LengX2, zb}
        Dim pnto(4) As Pnt3D
        For i As Integer = 1 To 4
            pnto(i) = New Pnt3D With {.Z = LengX2}
        Next
        pnto(1).X = xs(1) : pnto(1).Y = StartY
        pnto(2).X = xs(3) : pnto(2).Y = StartY
        pnto(3).X = xs(3) : pnto(3).Y = EndY
        pnto(4).X = xs(1) : pnto(4).Y = EndY
        FilPolygn(Brushes.Pink, pnto)

        myPen.Color = Color.White
        myPen.Width = 2
        For i As Integer = 0 To 4
            GoLine({0, xs(i), StartY, zs(i)}, {0, xs(i), EndY, zs(i)})
            If i < 4 Then
                GoLine({0, xs(i), StartY, zs(i)}, {0, xs(i + 1), StartY, zs(i + 1)})
                GoLine({0, xs(i), EndY, zs(i)}, {0, xs(i + 1), EndY, zs(i + 1)})
            End If
        Next
        myPen.Color = Color.Magenta
        GoLine({0, xs(1), StartY, LengX2}, {0, xs(3), StartY, LengX2})
        GoLine({0, xs(1), EndY, LengX2}, {0, xs(3), EndY, LengX2})
    End Sub
End Class
