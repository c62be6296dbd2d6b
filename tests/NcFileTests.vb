Imports Kadomen_UserMath

Public Class NcFileTests
    Implements IDisposable

    Private ReadOnly Lang As New Language(False)
    Private ReadOnly Dir As String = Path.Combine(Path.GetTempPath(), "NcFileTests")

    ''' <summary>
    ''' Writes test.nc and points Curdr at the same folder, which is where ncplot1 and ncplot2 write
    ''' File10.
    ''' </summary>
    Private Function Nc(ParamArray lines() As String) As String
        Directory.CreateDirectory(Dir)
        CommonModule.Curdr = Dir
        Dim p = Path.Combine(Dir, "test.nc")
        File.WriteAllLines(p, lines)
        Return p
    End Function

    <Fact>
    Public Sub PlotWritesMovesBallAndArea()
        Dim p = Nc("%", "(V SLOT BALL)", "G90G92X0Y0Z10.000", "S1000", "F200", "M03",
                   "G00X5.000Y-2.000", "G00Z1.000", "G01Z-1.000", "G01Y8.000F100", "X3.000",
                   "Y-2.000", "G00Z10.000", "M05", "M02", "%")
        ' RapidZ is the start height counted in the extent; CutR2 0.5 is the ball radius, which
        ' puts the ball centre at Z -0.5 above a tip at -1.
        CommonModule.RapidZ = 50
        CommonModule.CutR2 = 0.5
        Assert.Equal(0, UserMath.ncplot1(p))
        ' Pairs of code and coordinates: 1012 is a rapid and 1011 a feed, each from X Y Z to X Y
        ' Z; 1014 balls follow the moves that end at (5,-2) and (3,8), and -9999 closes the file.
        Assert.Equal({"1012", "0.000 0.000 10.000 5.000 -2.000 10.000",
                      "1012", "5.000 -2.000 10.000 5.000 -2.000 1.000",
                      "1011", "5.000 -2.000 1.000 5.000 -2.000 -1.000",
                      "1014", "5.000 -2.000 -0.500 0.500 2",
                      "1011", "5.000 -2.000 -1.000 5.000 8.000 -1.000",
                      "1011", "5.000 8.000 -1.000 3.000 8.000 -1.000",
                      "1014", "3.000 8.000 -0.500 0.500 2",
                      "1011", "3.000 8.000 -1.000 3.000 -2.000 -1.000",
                      "1012", "3.000 -2.000 -1.000 3.000 -2.000 10.000", "-9999"},
                     File.ReadAllLines(Path.Combine(Dir, "File10")))
        ' The start point X0 Y0 Z RapidZ counts in the extent even though G92 moves it to Z10.
        Assert.Equal({0.0, -2, -1, 5, 8, 50}, kadoMath.Area1.Skip(1))
        ' ncplot2 writes the same moves without ball records.
        Assert.Equal(0, UserMath.ncplot2(p))
        Assert.DoesNotContain("1014", File.ReadAllLines(Path.Combine(Dir, "File10")))
    End Sub

    <Fact>
    Public Sub TimeOfRapidAndFeedMoves()
        ' The last line has no G word, so modal G01 carries over.
        Dim p = Nc("G90G00Z10.000", "G00X300.000Y100.000", "G00Z0", "G01X400.000F100", "X430.000Y140.000")
        CommonModule.FastX = 3000 : CommonModule.FastY = 1000 : CommonModule.FastZ = 500
        CommonModule.G00Hosei = 1 : CommonModule.G01Hosei = 1
        UserMath.Pmd(3) = 10
        Assert.Equal(0, UserMath.GetNcTime(p))
        ' Rapids 0.1 (X and Y together) + 0.02; feeds 100 mm and 50 mm at F100.
        Assert.Equal(0.12, UserMath.RapidTime, 9)
        Assert.Equal(1.5, UserMath.CutTime, 9)
        ' The factors multiply the times: 0.12 × 1.5 = 0.18 and 1.5 × 1.2 = 1.8.
        CommonModule.G00Hosei = 1.5 : CommonModule.G01Hosei = 1.2
        Assert.Equal(0, UserMath.GetNcTime(p))
        Assert.Equal(0.18, UserMath.RapidTime, 9)
        Assert.Equal(1.8, UserMath.CutTime, 9)
    End Sub

    <Fact>
    Public Sub UnknownWordOrMissingFileIsAnError()
        ' The G02 arc and the T word are not handled, so each returns 1, as does a missing file.
        Assert.Equal(1, UserMath.GetNcTime(Nc("G00X0Y0", "G02X10.000Y0R5.000")))
        Assert.Equal(1, UserMath.ncplot2(Nc("T01", "G00X0Y0")))
        Assert.Equal(1, UserMath.ncplot1(Path.Combine(Dir, "none.nc")))
    End Sub

    <Fact>
    Public Sub FormShowsTimes()
        ' 300 mm at FastX 3000 takes 0.10 min and 100 mm at F50 takes 2.00 min.
        Dim p = Nc("G00X300.000", "G01X400.000F50")
        CommonModule.FastX = 3000 : CommonModule.G00Hosei = 1 : CommonModule.G01Hosei = 1
        UserMath.Pmd(3) = 0
        Assert.Equal(0, UserMath.GetNcTime(p))
        Dim shown As New List(Of String)
        ' The same times are shown in both languages with only the unit changing; Lang's Dispose
        ' puts back the English flag.
        For Each eng In {False, True}
            CommonModule.English = eng
            Dim f As New FormNcTime
            f.LblFile.Text = "test.nc"
            Dialogs.Run(Sub() f.ShowDialog(), onForm:=Sub(x) shown.AddRange({f.LblFile.Text, f.LblRapid.Text, f.LblCut.Text, f.LblTotal.Text}))
        Next
        Assert.Equal({"test.nc", "0.10 分", "2.00 分", "2.10 分", "test.nc", "0.10 min", "2.00 min", "2.10 min"}, shown)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Lang.Dispose()
    End Sub
End Class
