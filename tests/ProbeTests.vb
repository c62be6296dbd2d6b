Public Class ProbeTests
    <Fact>
    Public Sub MessageBoxIsClosed()
        Dim d = Dialogs.Run(Sub() MsgBox("hello"))
        Assert.Equal({"hello"}, d.Messages)
        Dim r As MsgBoxResult
        d = Dialogs.Run(Sub() r = MessageBox.Show("q", "c", MessageBoxButtons.OKCancel), DialogResult.Cancel)
        Assert.Equal(DialogResult.Cancel, CType(r, DialogResult))
    End Sub
End Class
