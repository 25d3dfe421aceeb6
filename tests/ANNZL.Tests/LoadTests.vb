''' <summary>
''' Checks that loading a training or test CSV writes a normalized copy of it: the first line holds
''' the training column maxima, then each record divided by 1.1 times those maxima, then zero rows.
''' LoadTraining must run before the test-set load, because the test file is scaled by the training
''' maxima and not by its own.
''' </summary>
Public Class LoadTests

    ' Three training records of 2 inputs and 1 output; the column maxima are 10, 40 and 5.
    Private Shared ReadOnly training As String() = {"10,20,5", "5,40,2", "8,10,4"}
    ''' <summary>
    ''' AssertScaled uses these maxima for the test file too, so a test value above its training
    ''' maximum scales to more than 1.
    ''' </summary>
    Private Shared ReadOnly maxima As Double() = {10, 40, 5}

    ''' <summary>
    ''' Sets 2 inputs, 1 output and the record count from the lines, then clicks Button1 with the
    ''' file dialog pointed at train.csv.
    ''' </summary>
    Private Shared Sub LoadTraining(d As Driver, ParamArray lines As String())
        d.Form.ninputx.Text = "2"
        d.Form.noutputx.Text = "1"
        d.Form.nregx.Text = CStr(lines.Length)
        d.Click(d.Form.Button1, d.Write("train.csv", lines))
    End Sub

    ' Each value of the records, divided by 1.1 times its column's training maximum.
    Private Shared Sub AssertScaled(records As String(), rows As String()())
        For m = 1 To records.Length
            Dim values = records(m - 1).Split(","c)
            For n = 0 To 2
                ' Row 0 holds the maxima, so record m sits at row m; for example, 5 in column 0
                ' gives 5/(1.1*10)=0.45455, checked to 5 decimal places.
                Assert.Equal(CDbl(values(n)) / (1.1 * maxima(n)), CDbl(rows(m)(n)), 5)
            Next
        Next
        ' Every row after the records must hold only "0".
        Assert.All(rows.Skip(records.Length + 1), Sub(row) Assert.All(row, Sub(v) Assert.Equal("0", v)))
    End Sub

    <Fact>
    Public Sub SetDeEntrenam_WritesColumnMaximaThenScaledRecords()
        Using d As New Driver
            LoadTraining(d, training)
            Assert.Equal(Path.Combine(d.Folder, "train.csv"), d.Form.rutaentr.Text)
            Assert.Equal({"3 registros de entrenamiento cargados"}, d.Messages)
            Dim rows = d.Read("entnorm")
            ' The file is always 101 lines of 12 columns: the maxima line plus 100 record rows,
            ' with unused columns set to 0.
            Assert.Equal(101, rows.Length)
            Assert.Equal({"10", "40", "5", "0", "0", "0", "0", "0", "0", "0", "0", "0"}, rows(0))
            AssertScaled(training, rows)
        End Using
    End Sub

    <Fact>
    Public Sub SetDeEntrenam_ShowsTheErrorAndWritesNothing_OnANonNumericField()
        Using d As New Driver
            LoadTraining(d, "10,abc,5")
            Assert.Contains("abc", d.Messages.Single())
            ' A field that can't be parsed is reported, and no entnorm file is left behind.
            Assert.False(File.Exists(Path.Combine(d.Folder, "entnorm")))
        End Using
    End Sub

    <Fact>
    Public Sub SetDeTest_ScalesByTheTrainingMaxima()
        Using d As New Driver
            LoadTraining(d, training)
            Dim test = {"20,10,1", "4,8,2"}
            d.Form.nregtestx.Text = "2"
            d.Click(d.Form.Button2, d.Write("test.csv", test))
            Assert.Equal(Path.Combine(d.Folder, "test.csv"), d.Form.rutatest.Text)
            Assert.Equal("2 registros de test cargados", d.Messages.Last())
            Dim rows = d.Read("testnorm")
            ' The header repeats the training maxima, so test value 20 in column 0 scales to
            ' 20/11, about 1.818.
            Assert.Equal(d.Read("entnorm")(0), rows(0))
            AssertScaled(test, rows)
        End Using
    End Sub
End Class
