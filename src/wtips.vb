''' <summary>
''' Window with no code here; tests expect title Tips and a text box.
''' </summary>
Public Class wtips

End Class
