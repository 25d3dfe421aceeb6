<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the real Form1 as a user does, in a working folder of its own that holds C:/xx/MTT/ANNZL
''' (where MONO_IOMAP=all maps the program's C:\xx\MTT\ANNZL).
''' </summary>
Friend Class Driver
    Implements IDisposable

    Public ReadOnly Form As New ANN_ZL.Form1
    Public ReadOnly Folder As String
    ' The text of each message box that the clicks showed, in order.
    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly previous As String = Environment.CurrentDirectory
    Private ReadOnly work As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())

    Public Sub New()
        Folder = Path.Combine(work, "C:", "xx", "MTT", "ANNZL")
        Directory.CreateDirectory(Folder)
        Environment.CurrentDirectory = work
        Form.Show()
    End Sub

    ''' <summary>Writes a file of the working folder, one line a record, and returns its path.</summary>
    Public Function Write(name As String, ParamArray lines As String()) As String
        File.WriteAllLines(Path.Combine(Folder, name), lines)
        Return Path.Combine(Folder, name)
    End Function

    ''' <summary>The comma-separated fields of each line of a file of the working folder, unquoted.</summary>
    Public Function Read(name As String) As String()()
        Return File.ReadAllLines(Path.Combine(Folder, name)).Select(Function(l) l.Split(","c).Select(Function(f) f.Trim(""""c)).ToArray()).ToArray()
    End Function

    ''' <summary>
    ''' Clicks a button, or a menu item, and answers each dialog that it opens: the file dialog opens
    ''' file, InputBox gets reply, and each message box is read and closed.
    ''' </summary>
    Public Sub Click(item As Object, Optional file As String = Nothing, Optional reply As String = Nothing)
        If file IsNot Nothing Then Form.muac.FileName = file
        Using timer As New Timer With {.Interval = 20}
            AddHandler timer.Tick, Sub() Answer(reply)
            timer.Start()
            item.PerformClick()
        End Using
    End Sub

    Private Sub Answer(reply As String)
        For Each dialog In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToArray()
            ' Mono's message box form keeps its text in this field and draws it itself.
            Dim text = dialog.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            If text IsNot Nothing Then Messages.Add(text.GetValue(dialog))
            For Each box In dialog.Controls.OfType(Of TextBox)()
                box.Text = reply
            Next
            dialog.AcceptButton.PerformClick()
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Dispose()
        Environment.CurrentDirectory = previous
        Directory.Delete(work, True)
    End Sub
End Class
