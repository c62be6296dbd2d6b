''' <summary>
''' Shows the rapid, cutting and total times (minutes) that GetNcTime found. The caller sets LblFile.
''' </summary>
Public Class FormNcTime
    Private Sub FormNcTime_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim unit As String = " 分"
        If English Then
            Me.Text = "Machining Time"
            Label1.Text = "NC File"
            Label2.Text = "Rapid Time"
            Label3.Text = "Cutting Time"
            Label4.Text = "Total Time"
            btnClose.Text = "CLOSE"
            unit = " min"
        End If
        LblRapid.Text = Format(RapidTime, "0.00") & unit
        LblCut.Text = Format(CutTime, "0.00") & unit
        LblTotal.Text = Format(RapidTime + CutTime, "0.00") & unit
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
