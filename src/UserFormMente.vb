''' <summary>
''' Licence maintenance: after a confirmation, removes the licence from this computer by writing
''' marks at the keys MakeRegS1/S2 use that do not decrypt to "KadoYes", so the next check answers
''' that the licence was moved out.
''' </summary>
Public Class UserFormMente

    Private Sub UserFormMente_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If English Then
            Me.Text = "Maintenance"
            Label1.Text = "Remove the License from This Computer."
            btnRemove.Text = "REMOVE"
            btnCancel.Text = "CANCEL"
        End If
    End Sub

    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        Dim Ans As DialogResult
        If English Then
            Ans = MessageBox.Show("Remove the License from This Computer?", "Confirmation", MessageBoxButtons.OKCancel)
        Else
            Ans = MessageBox.Show("このパソコンからライセンスを外します。よろしいですか？", "確認", MessageBoxButtons.OKCancel)
        End If
        If Ans = DialogResult.Cancel Then Exit Sub

        If Not (MoveOut(GetKey(2), "Software", "Mnte", "KadoM") And MoveOut(GetKey(3), "SOFTWARE", "BvupOD", "Lbepnfo")) Then
            If English Then
                MsgBox("Can't write in Registory.")
            Else
                MsgBox("レジストリに書き込めません。")
            End If
            Exit Sub
        End If

        If English Then
            MsgBox("License is moved out of This Computer.")
        Else
            MsgBox("このパソコンからライセンスが外されました。")
        End If
        Me.Close()
    End Sub

    ''' <summary>Writes a mark that exists but is not "KadoYes" at root\key1\key2, value name.</summary>
    Private Function MoveOut(ByVal RKey As Microsoft.Win32.RegistryKey, ByVal key1 As String, ByVal key2 As String, ByVal name As String) As Boolean
        Dim TripleDES As New Simple3Des("SECRET_KEY_PLACEHOLDER")

        RKey = CreateSKey(RKey, key1)
        If RKey Is Nothing Then Return False
        RKey = CreateSKey(RKey, key2)
        If RKey Is Nothing Then Return False

        Return SetRegistry(RKey, name, TripleDES.EncryptData("KadoNo"))
    End Function

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

End Class
