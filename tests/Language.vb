''' <summary>
''' Sets the language a test checks its texts in, and puts back the one before it when disposed,
''' so the tests pass in any order.
''' </summary>
Public Class Language
    Implements IDisposable

    Private ReadOnly Before As Boolean = English

    Public Sub New(ByVal english As Boolean)
        CommonModule.English = english
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        English = Before
    End Sub
End Class
