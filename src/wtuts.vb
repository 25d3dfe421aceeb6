''' <summary>
''' Window with no code here; tests expect title Tutoriales and a text box.
''' </summary>
Public Class wtuts

End Class
