Imports System.IO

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
    ' SKELETON: members to be written.
    Public grp As Graphics
    Public myPen As New Pen(Color.White, 1)
    Public myPenC As New Pen(Color.Yellow, 1)
    Public myPenD As New Pen(Color.Yellow, 1)
    Public Ssr As StreamReader
    Public Scal, xp, yp As Double
    Public Area1(6) As Double
    Public bxy(3) As Double

    Public Sub rot3dp(ByVal ia() As Integer, ByVal ang() As Double)
    End Sub
    Public Sub gorot(ByVal p() As Double)
    End Sub
    Public Sub MaxMinArea(ByVal area() As Double)
    End Sub
    Public Sub setscale(ByVal width As Integer, ByVal height As Integer, ByVal ratio As Double)
    End Sub
    Public Sub carln(ByVal type As Integer, ByVal pitch As Double, ByVal pen As Pen)
    End Sub
    Public Sub cenln(ByVal pen As Pen)
    End Sub
    Public Sub zahyokei(ByVal pen As Pen)
    End Sub
    Public Sub FilPolygn(ByVal brush As Brush, ByVal pts() As Pnt3D)
    End Sub
    Public Sub GoLinL(ByVal ln As Line, ByVal z1 As Double, ByVal z2 As Double)
    End Sub
    Public Sub GoLinP(ByVal p1 As Pnt2D, ByVal z1 As Double, ByVal p2 As Pnt2D, ByVal z2 As Double)
    End Sub
    Public Sub GoLine(ByVal a() As Double, ByVal b() As Double)
    End Sub
    Public Sub GoLineD(ByVal a() As Double, ByVal b() As Double)
    End Sub
    Public Sub movf2(ByVal n As Integer, ByVal src() As Double, ByVal i As Integer, ByVal dst() As Double, ByVal j As Integer)
    End Sub
    Public Sub dspCir(ByVal par() As Double)
    End Sub
    Public Sub dspArc(ByVal par() As Double)
    End Sub
    Public Sub pltArr(ByVal par() As Double)
    End Sub
End Module
