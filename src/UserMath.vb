Imports System.IO
Imports System.Text.RegularExpressions
Imports KadoMentori

Namespace Global.Kadomen_UserMath

    ''' <summary>
    ''' Reads the NC programs the machining screens write: plot data for the viewers and the
    ''' machining time.
    ''' </summary>
    Public Module UserMath
        ''' <summary>Pmd(3): start height for GetNcTime.</summary>
        Public Pmd(3) As Double
        ''' <summary>Rapid and cutting times (minutes) found by GetNcTime.</summary>
        Public RapidTime, CutTime As Double

        ''' <summary>V slot with a ball: File10 with the ball drawn at each pass along Y.</summary>
        Public Function ncplot1(ByVal path As String) As Integer
            Return WriteFile10(path, True)
        End Function

        Public Function ncplot2(ByVal path As String) As Integer
            Return WriteFile10(path, False)
        End Function

        ''' <summary>G00 at FastX/FastY/FastZ (axes together), G01 at the current F.</summary>
        Public Function GetNcTime(ByVal path As String) As Integer
            Dim mv As New List(Of Double())
            If ReadNc(path, Pmd(3), mv) = 1 Then Return 1
            RapidTime = 0 : CutTime = 0
            For Each m In mv
                Dim dx = Math.Abs(m(4) - m(1)), dy = Math.Abs(m(5) - m(2)), dz = Math.Abs(m(6) - m(3))
                If m(0) = 0 Then
                    RapidTime += Math.Max(dx / FastX, Math.Max(dy / FastY, dz / FastZ)) * G00Hosei
                Else
                    CutTime += Math.Sqrt(dx * dx + dy * dy + dz * dz) / m(7) * G01Hosei
                End If
            Next
            Return 0
        End Function

        ''' <summary>
        ''' Writes 1011 (feed) / 1012 (rapid) records "x1 y1 z1 x2 y2 z2", with ball a 1014 circle
        ''' "x y z r 2" before each feed along Y, then -9999; sets Area1 to the path's extent.
        ''' </summary>
        Private Function WriteFile10(ByVal path As String, ByVal ball As Boolean) As Integer
            Dim mv As New List(Of Double())
            If ReadNc(path, RapidZ, mv) = 1 Then Return 1
            Dim a = kadoMath.Area1
            For i = 1 To 3
                a(i) = If(i = 3, RapidZ, 0) : a(i + 3) = a(i)
            Next
            Try
                Using sw As New StreamWriter(CommonModule.Curdr & "\File10")
                    For Each m In mv
                        For i = 1 To 6
                            Dim k = (i - 1) Mod 3 + 1
                            a(k) = Math.Min(a(k), m(i)) : a(k + 3) = Math.Max(a(k + 3), m(i))
                        Next
                        If ball AndAlso m(0) = 1 AndAlso m(2) <> m(5) Then
                            sw.WriteLine("1014")
                            sw.WriteLine(N(m(1)) & " " & N(m(2)) & " " & N(m(3) + CutR2) & " " & N(CutR2) & " 2")
                        End If
                        sw.WriteLine(If(m(0) = 1, "1011", "1012"))
                        sw.WriteLine(String.Join(" ", m.Skip(1).Take(6).Select(Function(v) N(v))))
                    Next
                    sw.WriteLine("-9999")
                End Using
            Catch ex As Exception
                Return 1
            End Try
            Return 0
        End Function

        Private Function N(ByVal v As Double) As String
            Return v.ToString("0.000", Globalization.CultureInfo.InvariantCulture)
        End Function

        ''' <summary>
        ''' Fills mv with the moves from X0 Y0 Z z0: {G code, x1, y1, z1, x2, y2, z2, F}. G00/G01
        ''' and X Y Z F are modal; G92 sets the position without moving. Returns 1 for a file it
        ''' cannot read or a word other than G00 G01 G90 G92 X Y Z F S M01 M02 M03 M05.
        ''' </summary>
        Private Function ReadNc(ByVal path As String, ByVal z0 As Double, ByVal mv As List(Of Double())) As Integer
            Dim cur() As Double = {0, 0, 0, z0}
            Dim g As Double = 0, f As Double = 0
            Try
                For Each line In File.ReadAllLines(path)
                    Dim s = Regex.Replace(line, "\(.*?\)|\s", "").ToUpper()
                    If s = "" Or s = "%" Then Continue For
                    If Not Regex.IsMatch(s, "^([A-Z][-+]?[0-9.]+)+$") Then Return 1
                    Dim p = CType(cur.Clone(), Double())
                    Dim moved = False, g92 = False
                    For Each w As Match In Regex.Matches(s, "([A-Z])([-+]?[0-9.]+)")
                        Dim v = Val(w.Groups(2).Value)
                        Select Case w.Groups(1).Value
                            Case "G"
                                If v = 0 Or v = 1 Then
                                    g = v
                                ElseIf v = 92 Then
                                    g92 = True
                                ElseIf v <> 90 Then
                                    Return 1
                                End If
                            Case "X", "Y", "Z"
                                p(" XYZ".IndexOf(w.Groups(1).Value)) = v : moved = True
                            Case "F"
                                f = v
                            Case "M"
                                If Not {1.0, 2.0, 3.0, 5.0}.Contains(v) Then Return 1
                            Case "S"
                            Case Else
                                Return 1
                        End Select
                    Next
                    If moved And Not g92 Then mv.Add({g, cur(1), cur(2), cur(3), p(1), p(2), p(3), f})
                    cur = p
                Next
            Catch ex As Exception
                Return 1
            End Try
            Return 0
        End Function
    End Module

End Namespace
