''' <summary>
''' Trains a small network through Button4 and checks why training stops and what it writes.
''' LoadIdentity fixes a 1-3-1 layout and four records. Each test then sets the epoch and error
''' limits and answers the InputBox, and only "C" lets the weights be overwritten. Results are read
''' from the vglobal and vindividual labels and from the two weight CSVs, which stay 8x15 and 16x5
''' whatever the layout.
''' </summary>
Public Class TrainTests

    ' A 1-3-1 network on four records whose output equals the input: it learns them in a few
    ' hundred epochs from any start.
    Private Shared Sub LoadIdentity(d As Driver)
        Dim f = d.Form
        f.ninputx.Text = "1"
        f.ninterx.Text = "3"
        f.noutputx.Text = "1"
        f.nregx.Text = "4"
        d.Click(f.Button1, d.Write("train.csv", "1,1", "2,2", "3,3", "4,4"))
    End Sub

    ' Epoch and error of a label that reads "epoch - error".
    Private Shared Function EpochAndError(label As Label) As Double()
        ' The label "50 - 0.012" gives {50, 0.012}.
        Return label.Text.Split({" - "}, StringSplitOptions.None).Select(Function(v) CDbl(v)).ToArray()
    End Function

    <Fact>
    Public Sub Entrenar_WritesTheWholeWeightMatrices_AfterTheEpochLimit()
        Using d As New Driver
            LoadIdentity(d)
            d.Form.nepocasx.Text = "50"
            ' The reply "C" confirms that the weight files may be overwritten.
            d.Click(d.Form.Button4, reply:="C")
            Assert.Contains("El entrenamiento ha finalizado debido a que se alcanzó la cantidad máxima de épocas", d.Messages)
            Assert.StartsWith("Entrenamiento exitoso", d.Messages.Last())
            ' Both labels show the last epoch, 50, when training stops on the epoch limit.
            Assert.Equal(50, EpochAndError(d.Form.vglobal)(0))
            Assert.Equal(50, EpochAndError(d.Form.vindividual)(0))
            ' Weights in use (input and bias rows of 3 hidden nodes, hidden and bias rows of 1 output) are set, the rest 0.
            For Each w In {New With {.Name = "W-Input-Intermedia.csv", .Rows = 8, .Columns = 15, .UsedRows = 2, .UsedColumns = 3},
                           New With {.Name = "W-Intermedia-Output.csv", .Rows = 16, .Columns = 5, .UsedRows = 4, .UsedColumns = 1}}
                Dim rows = d.Read(w.Name)
                Assert.Equal(w.Rows, rows.Length)
                For m = 0 To w.Rows - 1
                    Assert.Equal(w.Columns, rows(m).Length)
                    For n = 0 To w.Columns - 1
                        ' This compares two booleans, so a cell in the used block must be nonzero
                        ' and every other cell must read 0. For example, input file (1,2), the
                        ' bias of hidden node 3, is set, while (2,0) is 0.
                        Assert.Equal(m < w.UsedRows AndAlso n < w.UsedColumns, CDbl(rows(m)(n)) <> 0)
                    Next
                Next
            Next
        End Using
    End Sub

    <Theory>
    <InlineData("5", "0", "error global promedio", True)>
    <InlineData("0", "10", "error individual", False)>
    Public Sub Entrenar_StopsEarly_WhenAnErrorLimitIsMet(globalLimit As String, individualLimit As String, reason As String, byGlobal As Boolean)
        Using d As New Driver
            LoadIdentity(d)
            ' 5000 epochs is only a ceiling here; each case expects the error limit to stop
            ' training first.
            d.Form.nepocasx.Text = "5000"
            d.Form.errglobpromx.Text = globalLimit
            ' In each case the limit that is not tested is set to 0, and the message names which
            ' limit stopped training.
            d.Form.errindmaxx.Text = individualLimit
            d.Click(d.Form.Button4, reply:="C")
            Assert.Contains("El entrenamiento ha finalizado exitosamente debido a que se minimizó el " & reason, d.Messages)
            Dim result = EpochAndError(If(byGlobal, d.Form.vglobal, d.Form.vindividual))
            ' An epoch of 1 to 4999 shows that training ended before the epoch ceiling.
            Assert.InRange(result(0), 1, 4999)
            ' The error shown must be at or below the limit that stopped training.
            Assert.InRange(result(1), 0, CDbl(If(byGlobal, globalLimit, individualLimit)))
        End Using
    End Sub

    <Theory>
    <InlineData("c", "1", "Los pesos sinápticos permanecen sin cambios")>
    <InlineData("C", "8", "Error de parámetros, reintente")>
    Public Sub Entrenar_KeepsTheWeights_WhenNotConfirmedOrOutOfRange(reply As String, inputs As String, message As String)
        Using d As New Driver
            LoadIdentity(d)
            ' These marker lines survive only if training does not rewrite the files.
            d.Write("W-Input-Intermedia.csv", "kept")
            d.Write("W-Intermedia-Output.csv", "kept")
            ' With 8 inputs the parameter check fails even after confirming with "C"; the
            ' lowercase "c" case shows that confirmation needs exactly "C".
            d.Form.ninputx.Text = inputs
            d.Click(d.Form.Button4, reply:=reply)
            Assert.Equal(message, d.Messages.Last())
            ' Read gives one array of fields per line, so Single() is the only line of the file.
            Assert.Equal({"kept"}, d.Read("W-Input-Intermedia.csv").Single())
            Assert.Equal({"kept"}, d.Read("W-Intermedia-Output.csv").Single())
        End Using
    End Sub
End Class
