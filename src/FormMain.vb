' Main launcher window for the corner-chamfer NC tools: it allows one running copy, loads the
' language and machining parameters at startup, and opens each tool form after a licence check.
' Load takes a named mutex, reads Language.ini and Parameter.ini, then calls Hyoji to label the
' controls. FormClosing writes the parameters back only when objMutex is set, so a duplicate copy
' saves nothing. The language toggle flips the shared English flag and relabels the window through
' Hyoji.
Imports System.IO
Imports System.Threading
Public Class FormMain

    ''' <summary>
    ''' Held for the process lifetime; Nothing marks this copy as a duplicate whose close must not
    ''' overwrite Parameter.ini.
    ''' </summary>
    Dim objMutex As Mutex

    Private Sub btnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnd.Click
        ' Close runs FormClosing, which saves the parameters, before Application.Exit ends the
        ' message loop and any modeless tool windows still open.
        Me.Close()
        Application.Exit()
    End Sub

    Private Sub btnRadius_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRadius.Click
        ' The form is built before the licence check, so a failed check just discards it unshown.
        Dim Frm As New FormRadius
        '●ライセンスチェック
        If UserCheckRight() = False Then Exit Sub

        ' ShowDialog blocks the main window until this form closes, unlike the modeless Show used
        ' for the angle and inside-R tools.
        Frm.ShowDialog()
    End Sub

    Private Sub btnCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalc.Click
        Dim Frm As New FormKakudo
        '●ライセンスチェック
        If UserCheckRight() = False Then Exit Sub

        Frm.Show()

    End Sub

    Private Sub btnInR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInR.Click
        Dim Frm As New FormDInside
        '●ライセンスチェック
        If UserCheckRight() = False Then Exit Sub
        ' flgDinside is cleared in Load; while it is True, a second modeless inside-R window is
        ' refused.
        If flgDinside = True Then
            MsgBox("既に起動しています。")
            Exit Sub
        End If

        Frm.Show()

    End Sub

    Private Sub btnInRB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInRB.Click
        Dim Frm As New FormDInsideR
        '●ライセンスチェック
        If UserCheckRight() = False Then Exit Sub
        If flgDinsideR = True Then
            MsgBox("既に起動しています。")
            Exit Sub
        End If

        Frm.Show()
    End Sub

    Private Sub btnVslotR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVslotR.Click
        Dim Frm As New FormVslotR
        '●ライセンスチェック
        If UserCheckRight() = False Then Exit Sub

        Frm.ShowDialog()
    End Sub

    Private Sub FormMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If objMutex Is Nothing Then Exit Sub
        ' The six lines are written in the exact order Load reads them back; changing the order
        ' breaks the next startup's parse.
        Dim sw As New StreamWriter(Curdr & "\Parameter.ini")

        sw.WriteLine(UseEditor)
        sw.WriteLine(FastX)
        sw.WriteLine(FastY)
        sw.WriteLine(FastZ)
        sw.WriteLine(G00Hosei)
        sw.WriteLine(G01Hosei)
        sw.Close()

        objMutex.Close()


    End Sub

    Private Sub FormMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' initiallyOwned is False, so ownership comes only from the WaitOne below.
        objMutex = New Mutex(False, "KadoMentori")

        ' A zero timeout makes this an immediate test: it fails at once if another process already
        ' holds the "KadoMentori" mutex.
        If objMutex.WaitOne(0, False) = False Then

            ' Language.ini has not been read yet, so English still holds its earlier value here.
            If English = True Then
                MessageBox.Show("Already Program has started!")
            Else
                MessageBox.Show("すでにアプリケーションが起動しています。")
            End If
            ' This copy holds no mutex and has read no settings, so closing saves nothing.
            objMutex = Nothing
            Me.Close()
            Exit Sub

        End If

        flgDinside = False
        flgDinsideR = False

        Try
            ' Both ini files are kept beside the executable, and FormClosing writes Parameter.ini
            ' to the same folder.
            Curdr = Application.StartupPath

            If File.Exists(Curdr & "\Language.ini") Then
                Dim Lr As New StreamReader(Curdr & "\Language.ini")
                Dim r1, r2 As String
                r1 = ""
                r2 = ""
                r1 = Lr.ReadLine

                r2 = Lr.ReadLine

                Lr.Close()

                If r1 = "ENGLISH" Then
                    English = True
                Else
                    English = False
                End If
                If r2 = "OFF" Then
                    LangButton = False
                Else
                    LangButton = True
                End If

                If LangButton = True Then
                    btnEnglish.Visible = True
                    If English = True Then
                        btnEnglish.Text = "Japanese"
                    Else
                        btnEnglish.Text = "English"
                    End If
                Else
                    btnEnglish.Visible = False
                End If
            End If

            '●パラメータファイル読込み
            If File.Exists(Curdr & "\Parameter.ini") Then

                Using sr As New StreamReader(Curdr & "\Parameter.ini")

                UseEditor = sr.ReadLine

                ' CInt and CDbl throw on a missing or non-numeric line; the Catch below reports it
                ' and skips Hyoji, and values read before the bad line are kept.
                FastX = CInt(sr.ReadLine)
                FastY = CInt(sr.ReadLine)
                FastZ = CInt(sr.ReadLine)
                G00Hosei = CDbl(sr.ReadLine)
                G01Hosei = CDbl(sr.ReadLine)
                End Using
            End If

            ' Runs only after both files load without error, so a failed read leaves the designer
            ' text in place.
            Hyoji()
        Catch ex As Exception
            MsgBox(Curdr & "\Language.iniまたは、Parameter.iniファイルが読めません。" & vbCrLf & ex.Message)
        End Try


    End Sub

    Private Sub btnMainte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainte.Click
        Dim UsFrm As New UserFormMente
        UsFrm.ShowDialog()
    End Sub

    Private Sub btnEnglish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnglish.Click
        ' The button always shows the language it will switch to, the opposite of the current one.
        If English = True Then
            English = False
            btnEnglish.Text = "English"
        Else
            English = True
            btnEnglish.Text = "Japanese"

        End If
        Hyoji()

    End Sub

    ''' <summary>
    ''' Relabels the caption and buttons for the current English flag and swaps Panel2 and Panel4 so
    ''' that only one of them is visible.
    ''' </summary>
    Private Sub Hyoji()
        If English = True Then
            Me.Text = "Corner Plane Cut"
            Label1.Text = "Corner Plane(Angular Block)"
            Label2.Text = "Special Machining"
            Label3.Text = "New Information"
            Panel2.Visible = False
            Panel4.Visible = True
            btnMainte.Text = "Maintenance"
            btnSet.Text = "Parameter"
            btnRadius.Text = "RADIUS"
            btnCalc.Text = "CALCULATE"
            btnInR.Text = "INSIDE R"
            btnInRB.Text = "IN R BALL"
            btnVslotR.Text = "V SLOT"
            btnEnd.Text = "END"
        Else
            Me.Text = "角面取り　ＮＣデータ作成"
            Label1.Text = "角面取り(角度ブロック使用）"
            Label2.Text = "鋼材特殊加工"
            Label3.Text = " 　　　最新情報"
            Panel2.Visible = True
            Panel4.Visible = False
            btnMainte.Text = "メンテナンス"
            btnSet.Text = "設定"
            btnRadius.Text = "ラジアス"
            btnCalc.Text = "角度計算"
            btnInR.Text = "内側斜めＲ"
            btnInRB.Text = "内側斜めＲＢ"
            btnVslotR.Text = "内側Ｖ溝Ｒ"
            btnEnd.Text = "終了"
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Dim frm As New FormWeb
        frm.Show()
    End Sub

    Private Sub btnSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSet.Click
        Dim Setfrm As New FormSet
        Setfrm.ShowDialog()
    End Sub

End Class
