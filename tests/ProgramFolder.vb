''' <summary>
''' The program's folder (Application.StartupPath), where the menu and the screens keep their files.
''' </summary>
Public Module ProgramFolder

    ''' <summary>Runs act, then puts the named files of the program's folder back as they were.</summary>
    Public Sub Keeping(ByVal act As Action, ByVal ParamArray names() As String)
        Dim paths = names.Select(Function(n) Path.Combine(Application.StartupPath, n)).ToArray()
        Dim old = paths.Select(Function(p) If(File.Exists(p), File.ReadAllBytes(p), Nothing)).ToArray()
        Try
            act()
        Finally
            For i = 0 To paths.Length - 1
                If old(i) Is Nothing Then File.Delete(paths(i)) Else File.WriteAllBytes(paths(i), old(i))
            Next
        End Try
    End Sub

End Module
