' PLACEHOLDER: to be written.
Public Class FormNcTime
    Inherits Form
    Friend LblFile As New Label
End Class
