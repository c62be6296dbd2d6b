''' <summary>
''' Settings: the editor and the rapid rates and corrections the machining time uses. OK keeps
''' the values (the menu writes Parameter.ini when it closes); Cancel leaves them.
''' </summary>
Public Class FormSet

    ''' <summary>
    ''' Fills the boxes from the shared settings; the numeric values become text through implicit
    ''' conversion in the current culture.
    ''' </summary>
    Private Sub FormSet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtEditor.Text = UseEditor
        txtFastX.Text = FastX
        txtFastY.Text = FastY
        txtFastZ.Text = FastZ
        txtG00Hosei.Text = G00Hosei
        txtG01Hosei.Text = G01Hosei

        If English Then
            Me.Text = "Parameter"
            Label1.Text = "Editor:"
            Label2.Text = "Rapid X (mm/min):"
            Label3.Text = "Rapid Y (mm/min):"
            Label4.Text = "Rapid Z (mm/min):"
            Label5.Text = "G00 Correction:"
            Label6.Text = "G01 Correction:"
            btnOK.Text = "OK"
            btnCancel.Text = "CANCEL"
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Or evaluates every test rather than stopping at the first failure, and IsNumeric also
        ' accepts forms such as "1.5", so fractional rates get past this check.
        If Not IsNumeric(txtFastX.Text) Or Not IsNumeric(txtFastY.Text) Or Not IsNumeric(txtFastZ.Text) Or
           Not IsNumeric(txtG00Hosei.Text) Or Not IsNumeric(txtG01Hosei.Text) Then
            If English Then
                MsgBox("Input a number.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("数値を入力してください。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Exit Sub
        End If
        ' Only the rates must be positive because GetNcTime divides by them; CInt rounds, so "0.4"
        ' becomes 0 and is refused here. The two corrections are not range-checked.
        If CInt(txtFastX.Text) <= 0 Or CInt(txtFastY.Text) <= 0 Or CInt(txtFastZ.Text) <= 0 Then
            If English Then
                MsgBox("Rapid rate is 0 or Minus Value.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("早送り速度が、０かマイナスです。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Exit Sub
        End If

        ' Nothing is stored until every check has passed, so a refused entry leaves all settings
        ' as they were; the editor text is taken unchecked.
        UseEditor = txtEditor.Text
        FastX = CInt(txtFastX.Text)
        FastY = CInt(txtFastY.Text)
        FastZ = CInt(txtFastZ.Text)
        G00Hosei = CDbl(txtG00Hosei.Text)
        G01Hosei = CDbl(txtG01Hosei.Text)
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

End Class
