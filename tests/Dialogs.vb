''' <summary>
''' Closes the modal message boxes and dialogs a screen opens while a test drives it, and keeps
''' what they said, so no test waits on a window.
''' </summary>
Public Class Dialogs
    ''' <summary>Texts of the message boxes closed, in order.</summary>
    Public Messages As New List(Of String)
    ''' <summary>The other modal forms closed, in order.</summary>
    Public Forms As New List(Of Form)
    ''' <summary>What a message box answers.</summary>
    Public Answer As DialogResult = DialogResult.OK
    ''' <summary>Called with each modal form before it is closed.</summary>
    Public OnForm As Action(Of Form)

    Public Shared Function Run(ByVal act As Action, Optional ByVal answer As DialogResult = DialogResult.OK,
                               Optional ByVal onForm As Action(Of Form) = Nothing) As Dialogs
        Dim d As New Dialogs With {.Answer = answer, .OnForm = onForm}
        Dim t As New Timer With {.Interval = 30}
        AddHandler t.Tick, Sub() d.CloseModal()
        t.Start()
        Try
            act()
        Finally
            t.Stop()
            t.Dispose()
        End Try
        Return d
    End Function

    Private Sub CloseModal()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Modal OrElse Not f.Visible OrElse Forms.Contains(f) Then Continue For
            Dim text = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            If text IsNot Nothing Then
                Messages.Add(CStr(text.GetValue(f)))
                f.DialogResult = Answer
            Else
                ' Posted, so a message box the form opens is closed by a later tick.
                Forms.Add(f)
                f.BeginInvoke(Sub()
                                  If OnForm IsNot Nothing Then OnForm(f)
                                  f.Close()
                              End Sub)
            End If
        Next
    End Sub
End Class
