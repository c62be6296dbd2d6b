Namespace Global.Kadomen_UserMath

    ''' <summary>
    ''' Reads the NC programs the machining screens write: plot data for the viewers and the
    ''' machining time.
    ''' </summary>
    Public Module UserMath
        ' SKELETON: members to be written.
        Public Pmd(3) As Double

        Public Function ncplot1(ByVal path As String) As Integer
            Return 1
        End Function
        Public Function ncplot2(ByVal path As String) As Integer
            Return 1
        End Function
        Public Function GetNcTime(ByVal path As String) As Integer
            Return 1
        End Function
    End Module

End Namespace
