' PLACEHOLDER: to be written (viewer for FormRadius).
Public Class FormGraphMentori
    Inherits FormGraphVslotR
End Class
