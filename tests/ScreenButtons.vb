''' <summary>
''' Checks the buttons every machining screen has beside START, over the files START wrote.
''' </summary>
Public Module ScreenButtons

    ''' <summary>
    ''' Each button opens a viewer of the given type over File10 from its own program and paints it
    ''' with no message; File10 holds the records given beside the button. The program's File10 is put back.
    ''' </summary>
    Public Sub CheckViewers(ByVal viewer As Type, ByVal ParamArray buttons() As (Button, String))
        Dim shown As Form = Nothing, file10 = ""
        Dim paint As Action(Of Form) = Sub(v)
                                           shown = v : v.Refresh() : Application.DoEvents()
                                           file10 = File.ReadAllText(Path.Combine(Curdr, "File10")).Replace(vbLf, "|")
                                       End Sub
        Keeping(Sub()
            For Each b In buttons
                Assert.Empty(Dialogs.Run(AddressOf b.Item1.PerformClick, onForm:=paint).Messages)
                Assert.IsType(viewer, shown)
                Assert.Contains(b.Item2, file10)
            Next
        End Sub, "File10")
    End Sub

    ''' <summary>Each TIME names its program and shows rapid + cutting = total.</summary>
    Public Sub CheckTimes(ByVal ParamArray buttons() As (Button, String))
        FastX = 10000 : FastY = 10000 : FastZ = 5000 : G00Hosei = 1 : G01Hosei = 1
        For Each b In buttons
            Dim t As FormNcTime = Nothing
            Assert.Empty(Dialogs.Run(AddressOf b.Item1.PerformClick, onForm:=Sub(v) t = CType(v, FormNcTime)).Messages)
            Dim mins = {t.LblRapid, t.LblCut, t.LblTotal}.Select(Function(l) Val(l.Text)).ToArray()
            Assert.Equal(b.Item2, t.LblFile.Text)
            Assert.True(mins(0) > 0 And mins(1) > 0)
            Assert.Equal(mins(0) + mins(1), mins(2), 1)
        Next
    End Sub

    ''' <summary>Each EDIT hands its program's path to the editor set in Settings.</summary>
    Public Sub CheckEdits(ByVal dir As String, ByVal ParamArray buttons() As (Button, String))
        Dim marker = Path.Combine(dir, "edited")
        UseEditor = Path.Combine(dir, "editor.sh")
        File.WriteAllText(UseEditor, "#!/bin/sh" & vbLf & "printf %s ""$1"" > " & marker & vbLf)
        Diagnostics.Process.Start("chmod", "+x " & UseEditor).WaitForExit()
        For Each b In buttons
            File.Delete(marker)
            b.Item1.PerformClick()
            Threading.SpinWait.SpinUntil(Function() File.Exists(marker) AndAlso New FileInfo(marker).Length > 0, 5000)
            Assert.EndsWith("\" & b.Item2, File.ReadAllText(marker))
        Next
    End Sub

End Module
