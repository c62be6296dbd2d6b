Imports Microsoft.Win32

Public Class LicenceTests
    Implements IDisposable

    Private ReadOnly Lang As New Language(False)

    Private Shared Sub RemoveMarks()
        ' throwOnMissingSubKey False makes the delete pass when the keys are absent; it runs
        ' before and after each test so the registry starts and ends without these keys.
        Registry.LocalMachine.DeleteSubKeyTree("Software\Mnte", False)
        Registry.Users.DeleteSubKeyTree("SOFTWARE\BvupOD", False)
    End Sub

    <Fact>
    Public Sub MenuRefusesWithTheStandInAndOpensNoScreen()
        FormMainTests.WithIni("JAPANESE", "",
            Sub()
                Dim menu As New FormMain
                menu.Show()
                Try
                    ' Each of these menu buttons must show the same refusal and open no form.
                    For Each btn In {menu.btnRadius, menu.btnCalc, menu.btnInR, menu.btnInRB, menu.btnVslotR}
                        Dim d = Dialogs.Run(Sub() btn.PerformClick())
                        Assert.Equal({"正常なKadomen_UserMath.dllファイルがありません。"}, d.Messages)
                        Assert.Empty(d.Forms)
                        ' Only the menu itself stays open.
                        Assert.Equal({"FormMain"}, Application.OpenForms.Cast(Of Form).Select(Function(f) f.Name))
                    Next
                Finally
                    menu.Close()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub MarkOfKadoYesReadsBackAsValid()
        RemoveMarks()
        Try
            Dim R, S As Boolean
            CheckRegS1(R, S)
            ' With no keys present, CheckRegS1 reports R false.
            Assert.False(R)

            Dim key = CreateSKey(CreateSKey(GetKey(2), "Software"), "Mnte")
            ' Stores the encrypted value under KadoM; CheckRegS1 then reads R and S both true.
            Assert.True(SetRegistry(key, "KadoM", New Simple3Des("SECRET_KEY_PLACEHOLDER").EncryptData("KadoYes")))
            CheckRegS1(R, S)
            Assert.True(R)
            Assert.True(S)
        Finally
            RemoveMarks()
        End Try
    End Sub

    <Fact>
    Public Sub MaintenanceMovesTheLicenceOutOnlyAfterConfirmation()
        RemoveMarks()
        Try
            Dim R, S As Boolean
            Dim mente As New UserFormMente
            mente.Show()
            ' Cancel on the confirmation shows only the question and writes no key, so both checks
            ' stay false.
            Dim d = Dialogs.Run(Sub() mente.btnRemove.PerformClick(), DialogResult.Cancel)
            Assert.Single(d.Messages)
            CheckRegS1(R, S)
            Assert.False(R)
            CheckRegS2(R, S)
            Assert.False(R)

            ' After OK the form closes itself, and both checks now read R true with S false.
            d = Dialogs.Run(Sub() mente.btnRemove.PerformClick())
            Assert.Equal("このパソコンからライセンスが外されました。", d.Messages.Last())
            Assert.True(mente.IsDisposed)
            CheckRegS1(R, S)
            Assert.True(R)
            Assert.False(S)
            CheckRegS2(R, S)
            Assert.True(R)
            Assert.False(S)
        Finally
            RemoveMarks()
        End Try
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Lang.Dispose()
    End Sub
End Class
