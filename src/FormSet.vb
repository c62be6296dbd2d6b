' PLACEHOLDER: to be written.
Public Class FormSet
    Inherits Form
End Class
