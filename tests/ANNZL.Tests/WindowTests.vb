''' <summary>
''' Checks the main window's look, the three menu windows and the clear button. Each test runs in
''' its own Driver, so Form1 is shown at the start and disposed at the end.
''' </summary>
Public Class WindowTests

    <Fact>
    Public Sub Form1_ShowsWithItsIconAndLogo()
        Using d As New Driver
            Assert.True(d.Form.Visible)
            ' The window icon is expected at 16 pixels wide.
            Assert.Equal(16, d.Form.Icon.Width)
            ' The logo image is expected at 73 by 73 pixels.
            Assert.Equal(New Drawing.Size(73, 73), d.Form.PictureBox1.Image.Size)
        End Using
    End Sub

    <Fact>
    Public Sub MenuItems_ShowTheirWindowsWithText()
        Using d As New Driver
            d.Click(d.Form.TipsToolStripMenuItem)
            d.Click(d.Form.TutorialesToolStripMenuItem)
            d.Click(d.Form.AcercaDeToolStripMenuItem)
            ' Each window is still open after its click, so showing it does not block Click.
            Dim tips = Application.OpenForms.OfType(Of ANN_ZL.wtips)().Single()
            Dim tuts = Application.OpenForms.OfType(Of ANN_ZL.wtuts)().Single()
            Dim about = Application.OpenForms.OfType(Of ANN_ZL.wade)().Single()
            Assert.Equal({"Tips", "Tutoriales", "Acerca de"}, {tips.Text, tuts.Text, about.Text})
            Assert.True(tips.Visible AndAlso tuts.Visible AndAlso about.Visible)
            Assert.Contains("C:\xx\MTT\ANNZL", tips.TextBox1.Text)
            Assert.Contains("ResultadosDelTest.csv", tuts.TextBox1.Text)
            ' The version is read from the assembly that holds wade, the one My.Application.Info
            ' reports on.
            Assert.Contains("Versión " & about.GetType().Assembly.GetName().Version.ToString(), about.TextBox1.Text)
            ' They are closed here because Driver.Dispose disposes only Form1.
            tips.Close()
            tuts.Close()
            about.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Limpiar_EmptiesTheFields()
        Using d As New Driver
            Dim f = d.Form
            f.rutaentr.Text = "x"
            f.vglobal.Text = "1 - 2"
            ' Button6 must empty every field listed below, including the file paths and both
            ' result labels set above.
            d.Click(f.Button6)
            For Each field As Control In {f.ninputx, f.ninterx, f.noutputx, f.mux, f.momx, f.nepocasx, f.errglobpromx, f.errindmaxx, f.rutaentr, f.rutatest, f.nregx, f.nregtestx, f.vglobal, f.vindividual}
                Assert.Equal("", field.Text)
            Next
        End Using
    End Sub
End Class
