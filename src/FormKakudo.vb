Public Class FormKakudo
    Private Sub FormKakudo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This clears the designer's 123.456 sample values so the fields start blank.
        TxtAngle.Text = ""
        TxtTate.Text = ""
        TxtYoko.Text = ""
        '   画面の文字設定
        '   画面の言語設定
        If English Then
            ' The language flag is read only here, at load time. Panel2 is shown only in English
            ' mode. The Japanese branch leaves the form caption, Label1 and the button captions
            ' unchanged.
            Me.Text = "Angle Caluculation"
            Label1.Text = "ANGLE"
            Panel2.Visible = True
            btnClear.Text = "CLEAR"
            btnExe.Text = "CALCULATE"
            btnCancel.Text = "CANCEL"
            LblHeight.Text = "Answer Height"
            LblHaba.Text = "Answer Width"
            LblRightX.Text = "Right side Answer"
            LblRightY1.Text = "Right side Answer"
            LblRightY2.Text = "Right side Answer"
            LblLeftX.Text = "Left side Answer"
            LblLeftY1.Text = "Left side Answer"
            LblLeftY2.Text = "Left side Answer"
        Else
            Panel2.Visible = False
            LblHeight.Text = "答え　高さ"
            LblHaba.Text = "答え　幅"
            LblRightX.Text = "右側　答え"
            LblRightY1.Text = "右側　答え"
            LblRightY2.Text = "右側　答え"
            LblLeftX.Text = "左側　答え"
            LblLeftY1.Text = "左側　答え"
            LblLeftY2.Text = "左側　答え"
        End If
    End Sub
    ''' <summary>
    ''' These label texts must match the ones set in Load for each language.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' Both input boxes and all eight answer labels go back to their placeholder text, so no
        ' result from an earlier calculation stays on screen.
        TxtAngle.Text = ""
        TxtTate.Text = ""
        TxtYoko.Text = ""
        If English Then
            LblHeight.Text = "Answer Height"
            LblHaba.Text = "Answer Width"
            LblRightX.Text = "Right side Answer"
            LblRightY1.Text = "Right side Answer"
            LblRightY2.Text = "Right side Answer"
            LblLeftX.Text = "Left side Answer"
            LblLeftY1.Text = "Left side Answer"
            LblLeftY2.Text = "Left side Answer"
        Else
            LblHeight.Text = "答え　高さ"
            LblHaba.Text = "答え　幅"
            LblRightX.Text = "右側　答え"
            LblRightY1.Text = "右側　答え"
            LblRightY2.Text = "右側　答え"
            LblLeftX.Text = "左側　答え"
            LblLeftY1.Text = "左側　答え"
            LblLeftY2.Text = "左側　答え"
        End If
    End Sub
    Private Sub btnExe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExe.Click
        ' Each array is indexed from 1, so element 0 is never used. In tmp1, tmp2 and tmp3, index
        ' 1 holds x and index 2 holds y.
        Dim itmd(6) As Integer
        Dim dtmd(6) As Double
        Dim tmp1(3) As Double
        Dim tmp2(3) As Double
        Dim tmp3(3) As Double

        '   エラーチェック
        If TxtAngle.Text = "" Or TxtTate.Text = "" Or TxtYoko.Text = "" Then
            ' The blank check comes before conversion, so an empty field gets this message in the
            ' current language instead of a conversion exception.
            If English Then
                MsgBox("Fill out the Blank.", , "Error!")
            Else
                MsgBox("空白の項目があります。空白を埋めてください。", , "エラー！")
            End If
            Exit Sub
        End If

        Dim Angle_txt As Double
        Dim Tate_txt As Double
        Dim Yoko_txt As Double

        Try
            ' Text that is not numeric makes CDbl throw. Its message is shown, and nothing is
            ' computed, so the answer labels keep whatever they showed before.
            Angle_txt = CDbl(TxtAngle.Text)
            Tate_txt = CDbl(TxtTate.Text)
            Yoko_txt = CDbl(TxtYoko.Text)
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try

        '角度チェック
        If Angle_txt <= 0 Or Angle_txt >= 90 Then
            ' Both end values are rejected: 0 and 90 fail, while 45 or 89.9 pass.
            If English Then
                MsgBox("Input Angle between 0 and 90.", , "Error!")
            Else
                MsgBox("角度は、０度と９０度の間で入れて下さい。", , "エラー！")
            End If
            Exit Sub
        End If
        '縦、高さチェック
        If Tate_txt <= 0 Or Yoko_txt <= 0 Then
            ' Either side alone being zero or negative is enough to stop, for example width 5 with
            ' length 0.
            If English Then
                MsgBox("Width or Length is 0 or Minus value.", , "Error!")
            Else
                MsgBox("縦または横の長さが０かマイナスになっています。", , "エラー！")
            End If
            Exit Sub
        End If

        ' The rotation is set up once, before any corner is rotated, and the entered angle is
        ' passed negated.
        itmd(1) = 1     'z軸周り
        itmd(2) = 0
        dtmd(1) = -Angle_txt    '回転角度
        Call rot3dp(itmd, dtmd)

        'endp 次元，点
        bxy(1) = 0          'x
        bxy(2) = 0          'y
        bxy(3) = 0          'z
        'vect 始点  始点から終点までのベクトル計算
        tmp1(1) = Yoko_txt
        tmp1(2) = 0
        '行列を使った回転
        Call gorot(tmp1)
        tmp2(1) = Yoko_txt
        tmp2(2) = -Tate_txt
        '行列を使った回転
        Call gorot(tmp2)
        tmp3(1) = 0
        tmp3(2) = -Tate_txt
        '行列を使った回転
        Call gorot(tmp3)

        '******        画面の答えのフォーマット設定
        LblHeight.Text = Format(-tmp2(2), "0.0000")
        LblHaba.Text = Format(tmp2(1), "0.0000")
        LblRightX.Text = Format(tmp1(1), "0.0000")
        LblRightY1.Text = Format(-tmp1(2), "0.0000")
        ' These are vertical gaps between corners: tmp1 to tmp2 on the right, tmp3 to tmp2 on the
        ' left.
        LblRightY2.Text = Format(tmp1(2) - tmp2(2), "0.0000")
        ' The left corner's x and y are negated so that both are shown as positive offsets from
        ' the origin.
        LblLeftX.Text = Format(-tmp3(1), "0.0000")
        LblLeftY1.Text = Format(-tmp3(2), "0.0000")
        LblLeftY2.Text = Format(tmp3(2) - tmp2(2), "0.0000")
    End Sub
    ''' <summary>
    ''' The form closes without keeping any values.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
    Private Sub LblHeight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblHeight.Click

    End Sub
End Class
