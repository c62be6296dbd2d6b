''' <summary>
''' Values shared by the menu, the settings and the machining screens. Each screen's analysis
''' sets the machining values before it writes or draws an NC program.
''' </summary>
Public Module CommonModule

    '設定
    Public English As Boolean
    Public LangButton As Boolean
    Public Curdr As String
    Public UseEditor As String
    Public FastX As Integer
    Public FastY As Integer
    Public FastZ As Integer
    Public G00Hosei As Double
    Public G01Hosei As Double
    Public flgDinside As Boolean
    Public flgDinsideR As Boolean

    '加工値
    Public pai, RapidZ, AngD, AngR, AngR2, LengX, LengX2, StartY, EndY As Double
    Public CutterD, CutR2, CutterR, Corner, CornerRad, Acorner, Depth As Double
    Public Zkirikomi, Xkirikomi, XMaxkiri, NokosiRyo, RapidXplus, RR, CentZ, VmizoZ As Double
    Public Vang, VangR, VangR2, Vhaba, Vhaba2 As Double
    Public SinG, CosG, TanG, SinG2, CosG2, TanG2 As Double
    Public Feed, Speed, FeedD, G92, way, all, nx As Integer

    Public CentR As New Circle
    Public PntR As New Pnt2D
    Public Kozai As New Box(0, 0, 0, 0)

    ''' <summary>
    ''' Releases a screen's NC file after an error while writing it. Closing writes out what is left
    ''' first, which can fail again as the error just shown did, so that failure is dropped.
    ''' </summary>
    Public Sub CloseAfterError(ByVal writer As System.IO.StreamWriter)
        Try
            If writer IsNot Nothing Then writer.Close()
        Catch
        End Try
    End Sub

End Module
