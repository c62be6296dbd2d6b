' PLACEHOLDER: to be written (viewer for FormDInside and FormDInsideR).
Public Class FormGraphMenInside
    Inherits FormGraphVslotR
End Class
