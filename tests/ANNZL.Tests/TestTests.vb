''' <summary>
''' Runs a test set through a hand-set 1-1-1 network and checks ResultadosDelTest.csv against
''' outputs computed here. Both CSVs are loaded first, because their maxima scale inputs and
''' outputs. The weight files are written after that, before Button7 reads them.
''' </summary>
Public Class TestTests

    Private Shared Function Sigmoid(v As Double) As Double
        Return 1 / (1 + Math.Exp(-v))
    End Function

    <Fact>
    Public Sub Testear_WritesExpectedValuesAndNetworkOutputs()
        Using d As New Driver
            Dim f = d.Form
            f.ninputx.Text = "1"
            f.ninterx.Text = "1"
            f.noutputx.Text = "1"
            f.nregx.Text = "2"
            f.nregtestx.Text = "2"
            ' Training maxima 2 (input) and 4 (output) scale the test set.
            d.Click(f.Button1, d.Write("train.csv", "2,4", "1,2"))
            d.Click(f.Button2, d.Write("test.csv", "2,4", "1,1"))
            ' Hidden node: input weight 2, bias -1; output node: hidden weight 3, bias -1; all else 0.
            Dim zeros15 = String.Join(",", Enumerable.Repeat("0", 15))
            ' The input weights are 8 rows of 15: row 0 is the input weight and row 1 the bias.
            ' Substring(1) drops the first "0" so that the value can take its place.
            d.Write("W-Input-Intermedia.csv", {"2" & zeros15.Substring(1), "-1" & zeros15.Substring(1)}.Concat(Enumerable.Repeat(zeros15, 6)).ToArray())
            ' The hidden-to-output weights are 16 rows of 5, with the hidden weight in row 0 and
            ' the bias in row 1.
            d.Write("W-Intermedia-Output.csv", {"3,0,0,0,0", "-1,0,0,0,0"}.Concat(Enumerable.Repeat("0,0,0,0,0", 14)).ToArray())
            d.Click(f.Button7)
            Assert.Equal("Testeo finalizado exitosamente - Revise el archivo ResultadosDelTest.csv", d.Messages.Last())
            Dim rows = d.Read("ResultadosDelTest.csv")
            Assert.Equal(3, rows.Length)
            ' The header names the expected and network columns for output 1; the other eight
            ' columns are 0.
            Assert.Equal({"Correcto-1", "ANN-1", "0", "0", "0", "0", "0", "0", "0", "0"}, rows(0))
            For Each record In {New With {.Row = 1, .Input = 2.0, .Expected = 4.0}, New With {.Row = 2, .Input = 1.0, .Expected = 1.0}}
                ' The input is scaled by 1.1*2 and the output by 1.1*4. For input 2: 2/2.2=0.909,
                ' sigmoid(0.818)=0.694, sigmoid(1.082)=0.747, and times 4.4 this gives about 3.29.
                Dim ann = Sigmoid(3 * Sigmoid(2 * record.Input / 2.2 - 1) - 1) * 1.1 * 4
                ' The expected column is the test output scaled back, so 1 comes out as 1 even
                ' though the training maximum is 4.
                Assert.Equal(record.Expected, CDbl(rows(record.Row)(0)), 4)
                Assert.Equal(ann, CDbl(rows(record.Row)(1)), 4)
                Assert.Equal(Enumerable.Repeat("0", 8), rows(record.Row).Skip(2))
            Next
        End Using
    End Sub
End Class
