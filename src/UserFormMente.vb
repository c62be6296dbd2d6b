' PLACEHOLDER: to be written.
Public Class UserFormMente
    Inherits Form
End Class
