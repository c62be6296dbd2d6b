' STAND-IN: the customer's licence file Kadomen_UserMath.dll cannot be had. This class has only
' the members UserRightCheck.UserCheckRight calls, and it always refuses: it answers no request,
' names no program and gives no user code, so the licence check never passes with it.
Public Class RightUser

    Public CustomerName As String = ""
    Public MachineName As String = ""

    Public Function Ask(ByVal Request As String) As String
        Return ""
    End Function

    Public Function PrName(ByVal Name As String) As String
        Return ""
    End Function

    Public Sub User(ByVal Question As String, ByRef UserCode1 As String, ByRef UserCode2 As String)
        UserCode1 = ""
        UserCode2 = ""
    End Sub

End Class
