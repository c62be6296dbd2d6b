' Turns the numbers typed into this form into two G-code programs for machining an angled corner
' with a tool of diameter CutterD and corner radius Corner. It also lets the user view, edit and
' time those programs. analysis parses and range-checks the inputs into the variables the other
' handlers read, derives the angle's trig values and builds both output paths. Every handler that
' needs those values calls it first and stops when it returns False. btnExe_Click writes the
' layered cutting program to FilePath and a profile-tracing check program to FilePath2. Form load
' and close read and write the inputs to KadoMentori.ini in the startup folder, one value per line
' in one fixed order.
Option Strict Off
Option Explicit On
Imports System.IO
Imports System.Math                    'Mathを使うか云々
Imports Kadomen_UserMath.UserMath
Imports System.Management.ManagementObjectSearcher
Imports Microsoft.Win32
Public Class FormRadius

    ''' <summary>
    ''' Full path of the cutting program. It is rebuilt by analysis or btnEditR_Click from the
    ''' folder and file boxes, and read by the execute, display and time buttons.
    ''' </summary>
    Private FilePath As String
    ''' <summary>
    ''' Full path of the check program, built the same way by analysis or btnEditC_Click.
    ''' </summary>
    Private FilePath2 As String

    ''' <summary>
    ''' Returns a Boolean boxed as Object. Under Option Strict Off, callers can still write "Not
    ''' analysis()" through late binding. On True, every value btnExe_Click needs has been parsed
    ''' and range-checked.
    ''' </summary>
    Private Function analysis() As Object

        ' The blank check runs before any parsing, so an empty box gets this message instead of a
        ' conversion error.
        If txtZrapid.Text = "" Or txtAngD.Text = "" Or txtCLenS.Text = "" Or txtCLenE.Text = "" Or
           txtYstart.Text = "" Or txtYend.Text = "" Or
           txtDia.Text = "" Or txtCornerR.Text = "" Or txtFeed.Text = "" Or txtSpeed.Text = "" Or txtZkirikomi.Text = "" Or txtMiniHaba.Text = "" Or txtMaxHaba.Text = "" Or txtNokosi.Text = "" Or
           txtXNige.Text = "" Or txtDir.Text = "" Or txtFile.Text = "" Or txtFile2.Text = "" Then
            If English Then
                MsgBox("Fill out the Blank.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("空白の項目があります。空白を埋めてください。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            analysis = False
            Exit Function
        End If

        ' CDbl throws InvalidCastException on text that is not a number. The Catch at the end
        ' shows it and returns False, so every button that calls analysis stops there.
        Try
        RapidZ = CDbl(txtZrapid.Text)
        AngD = CDbl(txtAngD.Text)
        ' Keeps SinG, TanG and TanG2 away from zero, because btnExe_Click divides by all three.
        If AngD <= 0 Or AngD >= 90 Then
            If English Then
                MsgBox("Input Angle  0 < Angle < 90 Degree. ", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("角度はプラスで ０°＜角度＜９０°の範囲で入力して下さい。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            analysis = False
            Exit Function
        End If
        LengX = CDbl(txtCLenS.Text)
        LengX2 = CDbl(txtCLenE.Text)
        ' A valid set needs RapidZ > LengX, LengX <= 0 and LengX > LengX2. For example, 50, 0 and
        ' -3 pass, while a start of 0 with an end of 0 fails. Because of this, every layer height
        ' btnExe_Click computes is negative.
        If RapidZ <= LengX Or LengX > 0 Or LengX <= LengX2 Then
            If English Then
                MsgBox("Input　　Rapid move Z Height > 0 => Start Height > End Height .", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("早送り高さ＞ ０ ＞＝角面高さ：始め＞角面高さ：終り　で入力してください。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            analysis = False
            Exit Function
        End If
        StartY = CDbl(txtYstart.Text)
        EndY = CDbl(txtYend.Text)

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
        ' CutR2 is the tool radius, used with Corner to offset X positions.
        CutR2 = CutterD / 2

        Corner = CDbl(txtCornerR.Text)                        'コーナーＲ
        If Corner <= 0 Then
            If English Then
                MsgBox("Corner R is 0 or Minus Value.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("コーナーＲが入っていないか、マイナスの値が入っています。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            analysis = False
            Exit Function
        End If

        ' CInt rounds fractional text to a whole number, so "1200.6" becomes 1201. A value beyond
        ' Integer range throws, and the Catch below reports it.
        Feed = CInt(txtFeed.Text)
        Speed = CInt(txtSpeed.Text)
        If Feed <= 0 Or Speed <= 0 Then
            If English Then
                MsgBox("Feed Rate or Spindle Speed is Zero, or Minus Value.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("送り速度、または回転数が、０かマイナスです。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            analysis = False
            Exit Function
        End If
        Zkirikomi = CDbl(txtZkirikomi.Text)                    'Ｚ切り込み量
        If Zkirikomi <= 0 Then
            If English Then
                MsgBox("Z Down Value is 0 or Minus Value.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("Ｚ切り込み量が、０かマイナスです。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            analysis = False
            Exit Function
        End If
        Xkirikomi = CDbl(txtMiniHaba.Text)                    'Ｘ切り込み量
        XMaxkiri = CDbl(txtMaxHaba.Text)
        ' The standard width sets the number of side passes in btnExe_Click and the limit width
        ' caps each pass. The standard width must be strictly below the limit.
        If Xkirikomi <= 0 Or Xkirikomi >= XMaxkiri Then
            If English Then
                MsgBox("Input  0 < Standard Cutting Width < Limit Cutting Width", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("０＜標準切削幅＜最大切削幅　で入力してください。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            analysis = False
            Exit Function
        End If

        ' Zero is accepted. The remainder raises every cut height and widens the offset radius.
        NokosiRyo = CDbl(txtNokosi.Text)                    '残し量
        If NokosiRyo < 0 Then
            If English Then
                MsgBox("Remainder is Minus Value. Input Plus Value.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("残し量に、マイナスの値が入っています。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            analysis = False
            Exit Function
        End If
        ' Zero is accepted; only negative values are rejected.
        RapidXplus = CDbl(txtXNige.Text)
        If RapidXplus < 0 Then
            If English Then
                MsgBox("X Distance from Material is 0 or Minus Value.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("Ｘ軸逃がし量が入っていないか、マイナス値が入っています。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            analysis = False
            Exit Function
        End If
        ' 1 makes btnExe_Click cut every pass in one Y direction; 2 alternates direction on each
        ' pass.
        If RdoBtn1way.Checked = True Then
            way = 1
        Else
            way = 2
        End If

        If RdoBtnYes.Checked = True Then
            G92 = 1
        Else
            G92 = 0
        End If

        ' AngR2 is the complementary angle. Its trig values serve the opposite face, through
        ' HeightB2 and XZdist2, the same way AngR's values serve the first face.
        AngR = AngD * PI / 180                            '計算用の数値に変換ラジアン
        TanG = Tan(AngR)
        SinG = Sin(AngR)
        CosG = Cos(AngR)
        AngR2 = PI / 2 - AngR
        TanG2 = Tan(AngR2)
        SinG2 = Sin(AngR2)
        CosG2 = Cos(AngR2)

        ' The folder is not checked here. If it does not exist, opening the writer in btnExe_Click
        ' throws and the message is shown there.
        FilePath = txtDir.Text & "\" & txtFile.Text                    '出力ファイル名
        FilePath2 = txtDir.Text & "\" & txtFile2.Text                    '出力ファイル名

        analysis = True
        Catch ex As Exception
            ' Reached on conversion or overflow errors from CDbl and CInt.
            MsgBox(ex.Message)
            analysis = False
        End Try


    End Function

    ''' <summary>
    ''' Writes both programs in one go. The check program is written only if the cutting program
    ''' finishes without an exception.
    ''' </summary>
    Private Sub btnExe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExe.Click
        Dim NCFile As System.IO.StreamWriter = Nothing

        Try

            If Not analysis() Then Exit Sub

            ' One prompt covers both files, and Cancel leaves both untouched. A StreamWriter
            ' opened on a path replaces any existing content.
            If System.IO.File.Exists(FilePath) Or System.IO.File.Exists(FilePath2) Then
                If English Then
                    If MessageBox.Show("File Name is already exist.  Over Write? ", "Confirmation", MessageBoxButtons.OKCancel) = DialogResult.Cancel Then
                        Exit Sub
                    End If
                Else
                    If MessageBox.Show("ファイル名が既に存在します。上書きしますか？", "確認", MessageBoxButtons.OKCancel) = DialogResult.Cancel Then
                        Exit Sub
                    End If
                End If
            End If

            NCFile = New System.IO.StreamWriter(FilePath)

            Dim ZkakeR As Double
            ' The radius the path keeps from the corner: corner R plus the remainder left for
            ' finishing.
            ZkakeR = Corner + NokosiRyo

            Dim sabun As Double
            Dim tekaisu As Integer
            Dim i As Integer, j As Integer, k As Integer

            Dim X As Double, Y As Double, Z As Double

            Dim Ygata As Double
            Dim Xplusfromzero As Double
            Dim KadomenR As Double
            Dim Hikinokori As Double
            Dim Zstart As Double

            Dim Xzeroadjust As Double
            Dim XZdist As Double
            Dim XZdist2 As Double
            Dim HeightB As Double
            Dim HeightB2 As Double

            ' Shifts every computed position by tool radius minus corner radius, so the path
            ' refers to the tool centre.
            Xzeroadjust = CutR2 - Corner                                '左端のＸ座標
            ' Algebraically ZkakeR times tan(AngR/2). At 45° with ZkakeR 2, both XZdist and
            ' XZdist2 are 2 × 0.2929 / 0.7071 = 0.8284.
            XZdist = ZkakeR * (1 - CosG) / SinG
            XZdist2 = ZkakeR * (1 - CosG2) / SinG2
            ' HeightB is the cotangent of the angle and HeightB2 equals TanG. Multiplying by them
            ' turns a depth into a horizontal distance on each face.
            HeightB = 1 / TanG                    '掛け算用保存
            HeightB2 = 1 / TanG2

            ' The first layer is one step below the start height. With LengX 0, Zkirikomi 1 and
            ' 45°, Zstart = -1, Xplusfromzero = 1 + 0.8284 = 1.8284 and Ygata = -1.8284.
            Zstart = LengX - Zkirikomi
            Xplusfromzero = -Zstart * HeightB + XZdist
            Ygata = Zstart * HeightB2 - XZdist2
            ' k stays -1 until the last layer has been clamped to LengX2. After that the loop
            ' steps once more and exits.
            k = -1


            ' Comment lines in the program record the inputs used.
            NCFile.WriteLine("%")
            NCFile.WriteLine("(CORNER CUT)")
            NCFile.WriteLine("(CORNER CUT HEIGHT FROM " & Format(LengX, "0.00") & " TO " & Format(LengX2, "0.00") & ")")
            NCFile.WriteLine("(RADIUS " & Format(CutterD, "0.00") & " PAI  CORNER " & Format(Corner, "0.00") & " R)")
            NCFile.WriteLine("(" & Format(NokosiRyo, "0.00") & " REMAINDER  Z DOWN " & Format(Zkirikomi, "0.00") & ")")
            NCFile.WriteLine("(Y START " & Format(StartY, "0.00") & "  Y END " & Format(EndY, "0.00") & ")")

            ' With G92, the current position becomes X0 Y0 at the rapid height. Without it, the
            ' program moves to absolute X0 Y0 at the rapid height.
            If G92 = 1 Then
                NCFile.WriteLine("G90G92X0Y0Z" & Format(RapidZ, "0.000"))
            Else
                NCFile.WriteLine("G90G00Z" & Format(RapidZ, "0.000"))
                NCFile.WriteLine("G00X0Y0")
            End If
            ' Spindle speed and feed are set once. M03 then starts the spindle before the first
            ' move.
            NCFile.WriteLine("S" & Format(Speed, "0"))
            NCFile.WriteLine("F" & Format(Feed, "0"))
            NCFile.WriteLine("M03")

            'Zstartが＞ 第一角Ｚより    という条件を入れ、NcZstart＜＝Ｚ末端　で終了
            While Zstart + 0.01 >= LengX2
                ' Each loop iteration cuts one Z layer. The 0.01 allowance lets a layer that lands
                ' just below LengX2 through rounding still run. Zstart is always negative, so
                ' Xplusfromzero is above Ygata and the Abs changes nothing. In the example, sabun
                ' = 3.6569.
                sabun = Abs(Xplusfromzero - Ygata)               'Ｘ座標の差分
                ' Passes are the width divided by the standard width, truncated, with a minimum of
                ' 1. Example: Fix(3.6569 / 1.5) = 2 passes of 1.8284. If the limit were 1.8, the
                ' pass count would rise to 3, giving 1.2190 each. Only one extra pass is ever
                ' added.
                tekaisu = Fix(sabun / Xkirikomi)                 '適正回数の算出
                If tekaisu = 0 Then tekaisu = 1                  'Ｚ最初１度だけの切削機能
                KadomenR = sabun / tekaisu                       '引き残し量
                If KadomenR > XMaxkiri Then
                    tekaisu = tekaisu + 1
                    KadomenR = sabun / tekaisu
                End If
                ' Approach point: layer start plus tool offset, plus the X clearance so the tool
                ' arrives clear of the material.
                X = Xplusfromzero + Xzeroadjust + RapidXplus     'Ｘセット
                Z = Zstart + NokosiRyo                           'Ｚセット
                ' Rapid to the clearance X at StartY, rapid to 10 above the cut height, then feed
                ' down to it.
                NCFile.WriteLine("G00X" & Format(X, "0.000") & "Y" & Format(StartY, "0.000"))
                NCFile.WriteLine("G00Z" & Format(Z + 10, "0.000"))
                NCFile.WriteLine("G01Z" & Format(Z, "0.000"))

                ' j tracks the Y direction in two-way mode: positive means the next cut runs
                ' toward EndY.
                j = 1

                '角面切削
                '開始Ｚ＞終了Ｙ
                Hikinokori = Xplusfromzero
                ' Hikinokori starts at Xplusfromzero and drops by KadomenR per pass. After tekaisu
                ' passes it reaches Ygata exactly.
                For i = 1 To tekaisu Step 1
                    Hikinokori = Hikinokori - KadomenR           'Ｘ座標
                    ' Despite its name, Y holds an X coordinate, written after G01X.
                    Y = Hikinokori + Xzeroadjust

                    If way = 1 Then
                        ' In one-way mode, the first pass feeds straight in from the approach
                        ' point. Later passes return to StartY at the rapid height, plunge again,
                        ' then step in X. Every pass cuts toward EndY and then retracts.
                        If i = 1 Then
                            NCFile.WriteLine("G01X" & Format(Y, "0.000"))
                        Else
                            NCFile.WriteLine("G00Y" & Format(StartY, "0.000"))
                            NCFile.WriteLine("G00Z" & Format(Z + 10, "0.000"))
                            NCFile.WriteLine("G01Z" & Format(Z, "0.000"))
                            NCFile.WriteLine("G01X" & Format(Y, "0.000"))
                        End If
                        NCFile.WriteLine("G01Y" & Format(EndY, "0.000"))

                        NCFile.WriteLine("G00Z" & Format(RapidZ, "0.000"))
                    Else
                        NCFile.WriteLine("G01X" & Format(Y, "0.000"))
                        ' Two-way mode stays at cut depth. It steps in X and cuts alternately
                        ' toward EndY and StartY, flipping j each pass.
                        If j > 0.0 Then
                            NCFile.WriteLine("Y" & Format(EndY, "0.000"))
                        Else
                            NCFile.WriteLine("Y" & Format(StartY, "0.000"))
                        End If
                        j = j * -1.0
                    End If

                Next i
                ' In two-way mode the retract happens once per layer, after all passes.
                If way = 2 Then NCFile.WriteLine("G00Z" & Format(RapidZ, "0.000"))
                ' Steps down a full Zkirikomi while more than one step remains above LengX2. Both
                ' faces shift so they match the starting formulas at the new depth. Example with
                ' LengX2 -2.5: layers -1 and -2, then 0.5 is not above 1, so the last layer is
                ' clamped to -2.5.
                If k > 0 Or Zstart - LengX2 > Zkirikomi Then                    'Ｚ座標セット
                    Zstart = Zstart - Zkirikomi                    'ここでＺ座標値が減るので
                    Xplusfromzero = Xplusfromzero + Zkirikomi * HeightB           'Xの加算する量はそこで揃える必要がある
                    Ygata = Ygata - Zkirikomi * HeightB2
                Else
                    ' The final layer is recomputed from LengX2 directly rather than stepped, so
                    ' the last cut lands exactly on the end height.
                    Zstart = LengX2
                    Xplusfromzero = -LengX2 * HeightB + XZdist
                    Ygata = LengX2 * HeightB2 - XZdist2
                    k = 1
                End If

            End While
            '-----------------------------------------------------------
            NCFile.WriteLine("G00X0Y0")
            ' Returns home, stops the spindle (M05) and ends the program (M02).
            NCFile.WriteLine("M05")
            NCFile.WriteLine("M02")
            NCFile.WriteLine("%")
            '-----------------------------------------------------------
            NCFile.Close()

            ' The check program reuses the same depth stepping but follows only the first face,
            ' through Xplusfromzero. Ygata is not reset or used here.
            NCFile = New System.IO.StreamWriter(FilePath2)

            Zstart = LengX - Zkirikomi
            Xplusfromzero = -Zstart * HeightB + XZdist
            ' b marks whether the first layer's Y traverse has been written.
            Dim b As Integer = 0

            k = -1

            NCFile.WriteLine("%")
            NCFile.WriteLine("(CHECK CORNER CUT)")
            NCFile.WriteLine("(CORNER CUT HEIGHT FROM " & Format(LengX, "0.00") & " TO " & Format(LengX2, "0.00") & ")")
            NCFile.WriteLine("(RADIUS " & Format(CutterD, "0.00") & " PAI  CORNER " & Format(Corner, "0.00") & " R)")
            NCFile.WriteLine("(" & Format(NokosiRyo, "0.00") & " REMAINDER  Z DOWN " & Format(Zkirikomi, "0.00") & ")")
            NCFile.WriteLine("(Y START " & Format(StartY, "0.00") & "  Y END " & Format(EndY, "0.00") & ")")
            If G92 = 1 Then
                NCFile.WriteLine("G90G92X0Y0Z" & Format(RapidZ, "0.000"))
            Else
                NCFile.WriteLine("G90G00Z" & Format(RapidZ, "0.000"))
                NCFile.WriteLine("G00X0Y0")
            End If
            NCFile.WriteLine("S" & Format(Speed, "0"))
            NCFile.WriteLine("F" & Format(Feed, "0"))
            NCFile.WriteLine("M03")

            'Zstartが＞ 第一角Ｚより    という条件を入れ、NcZstart＜＝Ｚ末端　で終了
            While Zstart + 0.01 >= LengX2
                X = Xplusfromzero + Xzeroadjust + RapidXplus     'Ｘセット
                Z = Zstart + NokosiRyo                           'Ｚセット
                ' The first layer runs one full Y cut, retracts, and returns to StartY at that
                ' same layer. Later layers are single diagonal G01 X/Z moves at StartY, so the
                ' output traces the corner profile.
                If b = 0 Then
                    NCFile.WriteLine("G00X" & Format(X, "0.000") & "Y" & Format(StartY, "0.000"))
                    NCFile.WriteLine("G00Z" & Format(Z + 10, "0.000"))
                    NCFile.WriteLine("G01Z" & Format(Z, "0.000"))
                    NCFile.WriteLine("G01Y" & Format(EndY, "0.000"))
                    NCFile.WriteLine("G00Z" & Format(RapidZ, "0.000"))
                    NCFile.WriteLine("G00X" & Format(X, "0.000") & "Y" & Format(StartY, "0.000"))
                    NCFile.WriteLine("G00Z" & Format(Z + 10, "0.000"))
                    NCFile.WriteLine("G01Z" & Format(Z, "0.000"))
                    b = 1
                Else
                    NCFile.WriteLine("G01X" & Format(X, "0.000") & "Z" & Format(Z, "0.000"))
                End If

                ' Same step-and-clamp rule as the cutting loop, so the check profile visits the
                ' same layer heights.
                If k > 0 Or Zstart - LengX2 > Zkirikomi Then                    'Ｚ座標セット
                    Zstart = Zstart - Zkirikomi                    'ここでＺ座標値が減るので
                    Xplusfromzero = Xplusfromzero + Zkirikomi * HeightB           'Xの加算する量はそこで揃える必要がある
                Else
                    Zstart = LengX2
                    Xplusfromzero = -LengX2 * HeightB + XZdist
                    k = 1
                End If
            End While
            '-----------------------------------------------------------
            NCFile.WriteLine("M01")
            ' After the optional stop M01, the spindle is restarted before the retract and home
            ' move.
            NCFile.WriteLine("M03")
            NCFile.WriteLine("G00Z" & Format(RapidZ, "0.000"))
            NCFile.WriteLine("G00X0Y0")
            NCFile.WriteLine("M05")
            NCFile.WriteLine("M02")
            NCFile.WriteLine("%")
            '-----------------------------------------------------------
            NCFile.Close()

            If English Then
                MessageBox.Show("finished!", "Confirmation")
            Else
                MessageBox.Show("完了！", "確認")
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
            ' The writer is still Nothing if the error happened before the first file was opened.
            CloseAfterError(NCFile)
        End Try

    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click

        ' Opens the folder dialog at the current folder. Cancel leaves the text unchanged.
        FolderBrowserDialog1.SelectedPath = txtDir.Text
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtDir.Text = FolderBrowserDialog1.SelectedPath
        End If

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.Close()

    End Sub

    Private Sub FormRadius_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Try

            ' The line order must match the reads in FormRadius_Load exactly, since values are
            ' matched to boxes only by position.
            Dim sns As New System.IO.StreamWriter(Curdr & "\KadoMentori.ini")

            sns.WriteLine(txtAngD.Text)
            sns.WriteLine(txtDia.Text)
            sns.WriteLine(txtCornerR.Text)
            sns.WriteLine(txtFeed.Text)
            sns.WriteLine(txtSpeed.Text)
            sns.WriteLine(txtZkirikomi.Text)
            sns.WriteLine(txtMiniHaba.Text)
            sns.WriteLine(txtMaxHaba.Text)
            sns.WriteLine(txtNokosi.Text)
            sns.WriteLine(txtXNige.Text)
            sns.WriteLine(txtZrapid.Text)
            sns.WriteLine(txtCLenS.Text)
            sns.WriteLine(txtCLenE.Text)
            sns.WriteLine(txtYstart.Text)
            sns.WriteLine(txtYend.Text)
            sns.WriteLine(txtDir.Text)
            sns.WriteLine(txtFile.Text)
            sns.WriteLine(txtFile2.Text)
            ' Radio choices are stored as the same codes analysis uses: G92 as 1/0 and way as 1/2.
            If RdoBtnYes.Checked = True Then
                sns.WriteLine("1")
            Else
                sns.WriteLine("0")
            End If
            If RdoBtn1way.Checked = True Then
                sns.WriteLine("1")
            Else
                sns.WriteLine("2")
            End If
            sns.Close()

        Catch ex As Exception
            If English Then
                MsgBox(Curdr + "KadoMentori.ini file is can't Write." & vbCrLf & ex.Message,
                       MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox(Curdr + "KadoMentori.iniファイルが書き込めません。" & vbCrLf & ex.Message,
                       MsgBoxStyle.OkOnly, "エラー！")
            End If
        End Try

    End Sub

    Private Sub FormRadius_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Curdr is set here and is also used by FormRadius_FormClosing to build the ini path.
        Curdr = Application.StartupPath

        Try
            If System.IO.File.Exists(Curdr & "\KadoMentori.ini") Then

                ' Reads the values back in the order FormRadius_FormClosing wrote them. Any other
                ' value in the last two lines selects the No and 2way buttons.
                Using sns As New System.IO.StreamReader(Curdr & "\KadoMentori.ini")

                txtAngD.Text = sns.ReadLine()
                txtDia.Text = sns.ReadLine
                txtCornerR.Text = sns.ReadLine
                txtFeed.Text = sns.ReadLine
                txtSpeed.Text = sns.ReadLine
                txtZkirikomi.Text = sns.ReadLine
                txtMiniHaba.Text = sns.ReadLine
                txtMaxHaba.Text = sns.ReadLine
                txtNokosi.Text = sns.ReadLine
                txtXNige.Text = sns.ReadLine
                txtZrapid.Text = sns.ReadLine
                txtCLenS.Text = sns.ReadLine
                txtCLenE.Text = sns.ReadLine
                txtYstart.Text = sns.ReadLine
                txtYend.Text = sns.ReadLine
                txtDir.Text = sns.ReadLine
                txtFile.Text = sns.ReadLine
                txtFile2.Text = sns.ReadLine
                ' CInt throws on a non-numeric line; the Catch below reports it as an unreadable
                ' ini file.
                G92 = CInt(sns.ReadLine)
                If G92 = 1 Then
                    RdoBtnYes.Checked = True
                Else
                    RdoBtnNo.Checked = True
                End If
                way = CInt(sns.ReadLine)
                If way = 1 Then
                    RdoBtn1way.Checked = True
                Else
                    RdoBtn2way.Checked = True
                End If

                End Using
            End If

            ' Labels are replaced only in English mode; otherwise the form keeps its existing
            ' texts.
            If English = True Then
                Me.Text = "CORNER CUT  RADIUS TOOL"
                Label1.Text = "CORNER CUT"
                Label3.Text = "RADIUS"

                Label2.Text = "A. Diameter:"
                Label4.Text = "B. Corner R"
                Label7.Text = "Feed Rate:"
                Label25.Text = "Spindle Speed:"
                Label9.Text = "D. Z Down Value:"
                Label11.Text = "E. Std. Cutting Width:"
                Label13.Text = "F. Limit Cutting Width:"
                Label31.Text = "G. Remainder:"
                Label24.Text = "H. Distance X:"
                Label15.Text = "Y Axis Start Point is Free."
                Label19.Text = "I. Rapid Move Height"
                Label20.Text = "J. Angle(+)"
                Label33.Text = "K. Start Height"
                Label35.Text = "K. End Height"
                Label27.Text = "L. Y Start Point"
                Label18.Text = "M. Y End Point"

                RdoBtnYes.Text = "Yes"
                RdoBtnNo.Text = "No"
                RdoBtn1way.Text = "1way"
                RdoBtn2way.Text = "2way"
                Label37.Text = "Check File:"
                Label16.Text = "File Name:"
                Label17.Text = "Write Folder:"

                btnSelect.Text = "SELECT"
                BtnDispCheck.Text = "NC CHECK"
                BtnDisp.Text = "NC DISPLAY"
                btnExe.Text = "START"
                btnCancel.Text = "CANCEL"
                btnEditC.Text = "EDIT"
                btnEditR.Text = "EDIT"
                BtnTimeS.Text = "TIME"

            End If


        Catch ex As Exception
            If English Then
                MsgBox(Curdr & "\KadoMentori.ini can't read." & vbCrLf & ex.Message)
            Else
                MsgBox(Curdr & "\KadoMentori.iniファイルが読めません。" & vbCrLf & ex.Message)
            End If

        End Try

    End Sub

    Private Sub BtnDisp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDisp.Click
        Dim FormD As New FormGraphMentori

        ' analysis runs first so FilePath reflects the current boxes. Every input must be valid
        ' even just to display a file.
        If Not analysis() Then Exit Sub

        If IO.File.Exists(FilePath) = False Then
            If English = True Then
                MessageBox.Show("There is no NC file.", "Confirmation")
            Else
                MessageBox.Show("ＮＣファイル名が存在しません。", "確認")
            End If
            Exit Sub
        End If
        ' ncplot2 returning 1 is treated as a failure, and the plot form is not shown.
        If ncplot2(FilePath) = 1 Then
            If English = True Then
                MessageBox.Show("There is an Error. and Can't Display.", "Confirmation")
            Else
                MessageBox.Show("エラーがあるので描画できません。", "確認")
            End If
            Exit Sub
        End If

        FormD.ShowDialog()

    End Sub

    Private Sub BtnDispCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDispCheck.Click
        Dim FormD As New FormGraphMentori
        If Not analysis() Then Exit Sub

        If IO.File.Exists(FilePath2) = False Then
            If English = True Then
                MessageBox.Show("There is no Check NC file.", "Confirmation")
            Else
                MessageBox.Show("チェックＮＣファイル名が存在しません。", "確認")
            End If
            Exit Sub
        End If
        If ncplot2(FilePath2) = 1 Then
            If English = True Then
                MessageBox.Show("There is an Error. and Can't Display.", "Confirmation")
            Else
                MessageBox.Show("エラーがあるので描画できません。", "確認")
            End If
            Exit Sub
        End If

        FormD.ShowDialog()
    End Sub

    Private Sub btnEditC_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEditC.Click

        If txtDir.Text = "" Or txtFile2.Text = "" Then
            If English Then
                MsgBox("Fill out the Directory & FileName.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("ディレクトリとファイル名を埋めてください。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Exit Sub
        End If
        ' Only the folder and file name are needed here, so a file can be edited without the full
        ' validation analysis performs.
        FilePath2 = txtDir.Text & "\" & txtFile2.Text
        ' The path is wrapped in quotes so folder or file names containing spaces reach the editor
        ' as one argument.
        Shell(UseEditor & " """ & FilePath2 & """ ", AppWinStyle.NormalFocus)

    End Sub

    Private Sub btnEditR_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEditR.Click

        If txtDir.Text = "" Or txtFile.Text = "" Then
            If English Then
                MsgBox("Fill out the Directory & FileName.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("ディレクトリとファイル名を埋めてください。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Exit Sub
        End If
        FilePath = txtDir.Text & "\" & txtFile.Text
        Shell(UseEditor & " """ & FilePath & """ ", AppWinStyle.NormalFocus)

    End Sub

    Private Sub BtnTimeS_Click(sender As Object, e As EventArgs) Handles BtnTimeS.Click

        Dim FormT As New FormNcTime
        If Not analysis() Then Exit Sub

        If IO.File.Exists(FilePath) = False Then
            If English = True Then
                MessageBox.Show("There is no NC file.", "Confirmation")
            Else
                MessageBox.Show("ＮＣファイル名が存在しません。", "確認")
            End If
            Exit Sub
        End If
        ' Pmd(3) gets the rapid height before GetNcTime reads the cutting program.
        Pmd(3) = RapidZ
        If GetNcTime(FilePath) = 1 Then
            If English = True Then
                MessageBox.Show("Ther is an Error. and Can't Excecute.", "Confirmation")
            Else
                MessageBox.Show("エラーがあるので実行できません。", "確認")
            End If
            Exit Sub
        End If
        ' The time form shows only the file name, not the full path.
        FormT.LblFile.Text = txtFile.Text

        FormT.ShowDialog()

    End Sub


End Class
