' PLACEHOLDER: to be written.
Public Class FormWeb
    Inherits Form
End Class
