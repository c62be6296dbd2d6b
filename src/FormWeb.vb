''' <summary>The news page at the address of the menu's link.</summary>
Public Class FormWeb

    Private Sub FormWeb_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If English Then Me.Text = "New Information"
        WebBrowser1.Navigate("http://www.machineshop.example")
    End Sub

End Class
