''' <summary>
''' Shows the application's title and version, on one line each, in TextBox1 when the window loads.
''' </summary>
Public Class wade

    Private Sub wade_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Text = My.Application.Info.Title & ControlChars.CrLf & "Versión " & My.Application.Info.Version.ToString
    End Sub
End Class
