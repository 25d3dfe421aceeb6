''' <summary>
''' Loads, trains and tests a small neural network with one hidden layer and sigmoid units, all from
''' this form. The buttons pass their data through fixed files under C:\xx\MTT\ANNZL. The
''' training-load button scales each column of the chosen file by 1.1 times that column's maximum.
''' It writes the scaled rows to entnorm, with the maxima as row 0, and the test-load button reuses
''' those maxima to write testnorm in the same layout. The training button reads entnorm, runs
''' backpropagation with momentum over shuffled records, plots the error after each epoch and saves
''' both weight matrices as CSV files. The test button reads testnorm and those weight files and
''' writes the expected and predicted outputs, both scaled back, to ResultadosDelTest.csv, so it
''' depends on files the other buttons wrote earlier.
''' </summary>
Public Class Form1

    ''' <summary>
    ''' Terminates the whole application at once through the End statement.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        End
    End Sub

    ''' <summary>
    ''' Reads the raw training records, scales each column and writes the result to entnorm, the
    ''' file the training button reads.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Any runtime error jumps to err_cargaentr, which shows the message and closes both file
        ' numbers. Such errors include non-numeric text in a count box, a missing file, too few
        ' fields or a record count above 100.
        On Error GoTo err_cargaentr

        Dim ganancia As Single

        ' Rows 1 to 100 hold records and row 0 later holds each column's maximum. The 12 columns
        ' cover the largest layout the training button accepts, 7 inputs plus 5 outputs.
        Dim x(100, 12) As Single
        Dim auxentrada As String
        Dim entrenormstr As String

        muac.ShowDialog()
        ' With no file name set, the handler stops before any file is touched.
        If muac.FileName = "" Then
            Exit Sub
        Else
            rutaentr.Text = muac.FileName
        End If
        Dim nreg As Integer
        Dim ninput As Integer
        Dim noutput As Integer
        Dim m As Integer
        Dim n As Integer
        Dim o As Integer

        nreg = CInt(nregx.Text)
        ninput = CInt(ninputx.Text)
        noutput = CInt(noutputx.Text)
        For m = 1 To 100
            For n = 1 To 12
                x(m, n) = 0
            Next
        Next

        ' Input returns the next comma- or line-delimited field in sequence. Each record must
        ' therefore supply its ninput inputs and then its noutput outputs, in that order. Each
        ' field becomes a Single through implicit conversion on the next lines.
        FileOpen(1, muac.FileName, OpenMode.Input)
        For m = 1 To nreg
            For n = 1 To ninput + noutput
                Input(1, auxentrada)
                x(m, n) = auxentrada
            Next
        Next
        FileClose(1)

        ' Takes the maximum of each column over all 100 rows. Unfilled rows are 0 and ganancia
        ' starts at 0, so a column with no positive value gets a maximum of 0.
        For n = 1 To 12
            ganancia = 0
            For m = 1 To 100
                If x(m, n) > ganancia Then
                    ganancia = x(m, n)
                End If
            Next
            ' Row 0 carries the maxima. It is written as the first line of entnorm and read back
            ' as the gains by the test-load and test buttons.
            x(0, n) = ganancia
        Next
        'Normalización de entradas
        For n = 1 To 12
            For m = 1 To 100
                ' Columns whose maximum is 0 are left as read, which avoids a division by zero.
                If x(0, n) > 0 Then
                    ' With a column maximum of 50 the divisor is 55, so 50 becomes about 0.909 and
                    ' 11 becomes 0.2. Non-negative scaled values therefore stay below 1, inside
                    ' the range a sigmoid output can reach.
                    x(m, n) = x(m, n) / (1.1 * x(0, n))
                End If
            Next
        Next

        entrenormstr = "C:\xx\MTT\ANNZL\entnorm"
        FileOpen(2, entrenormstr, OpenMode.Output)
        ' All 101 rows are written, 12 comma-separated values each, whatever nreg is, with the
        ' gains in row 0 first.
        For m = 0 To 100
            WriteLine(2, x(m, 1), x(m, 2), x(m, 3), x(m, 4), x(m, 5), x(m, 6), x(m, 7), x(m, 8), x(m, 9), x(m, 10), x(m, 11), x(m, 12))
        Next
        FileClose(2)

        ' The text was just set to a non-empty file name, so the message appears after every
        ' successful load.
        If rutaentr.Text <> "" Then
            MsgBox(nreg & " registros de entrenamiento cargados")
        End If
        Exit Sub

err_cargaentr:
        ' A non-zero error number converts to True.
        If Err.Number Then
            MsgBox(Err.Description)
            FileClose(1)
            FileClose(2)
            Exit Sub
        End If
888:
    End Sub

    ''' <summary>
    ''' Reads test records like the training loader, but scales them with the training maxima so
    ''' both sets share one scale.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        On Error GoTo err_cargatest

        Dim ganancia As Single
        Dim x(100, 12) As Single
        Dim auxentrada As String
        Dim testnormstr As String
        Dim entrenormstr As String
        Dim ws(12) As Single

        muac.ShowDialog()
        If muac.FileName = "" Then
            Exit Sub
        Else
            rutatest.Text = muac.FileName
        End If
        Dim nreg As Integer
        Dim ninput As Integer
        Dim noutput As Integer
        Dim m As Integer
        Dim n As Integer
        Dim o As Integer

        ' The test button reads at most 10 test records, because its arrays have rows 0 to 10.
        nreg = CInt(nregtestx.Text)
        ninput = CInt(ninputx.Text)
        noutput = CInt(noutputx.Text)
        For m = 0 To 100
            For n = 1 To 12
                x(m, n) = 0
            Next
        Next

        FileOpen(1, muac.FileName, OpenMode.Input)
        For m = 1 To nreg
            For n = 1 To ninput + noutput
                Input(1, auxentrada)
                x(m, n) = auxentrada
            Next
        Next
        FileClose(1)

        'lee las ganacias
        entrenormstr = "C:\xx\MTT\ANNZL\entnorm"
        ' The first 12 fields of entnorm are its row 0, the training maxima, so the training file
        ' must have been loaded first. Otherwise the missing file goes to the error handler.
        FileOpen(3, entrenormstr, OpenMode.Input)
        For n = 1 To 12
            Input(3, auxentrada)
            ws(n) = auxentrada
        Next
        FileClose(3)
        For n = 1 To 12
            x(0, n) = ws(n)
        Next

        'Normalización de entradas
        For n = 1 To 12
            For m = 1 To 100
                If x(0, n) > 0 Then
                    ' Same rule as for training data. A test value above the training maximum
                    ' scales past 0.909: with maximum 50, the value 60 becomes 60 / 55, about
                    ' 1.09.
                    x(m, n) = x(m, n) / (1.1 * x(0, n))
                End If
            Next
        Next
        ' Row 0 of testnorm carries the training gains, which the test button uses to scale
        ' outputs back.
        testnormstr = "C:\xx\MTT\ANNZL\testnorm"
        FileOpen(2, testnormstr, OpenMode.Output)
        For m = 0 To 100
            WriteLine(2, x(m, 1), x(m, 2), x(m, 3), x(m, 4), x(m, 5), x(m, 6), x(m, 7), x(m, 8), x(m, 9), x(m, 10), x(m, 11), x(m, 12))
        Next
        FileClose(2)

        If rutatest.Text <> "" Then
            MsgBox(nreg & " registros de test cargados")
        End If
        Exit Sub

err_cargatest:
        If Err.Number Then
            MsgBox(Err.Description)
            FileClose(1)
            FileClose(2)
            ' File 3 is closed as well, because the error may come while entnorm is being read.
            FileClose(3)
            Exit Sub
        End If
888:
    End Sub

    ''' <summary>
    ''' Trains the network on entnorm with per-record backpropagation and momentum, plots the errors
    ''' and saves the weights.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        On Error GoTo err_pesosent

        vglobal.Text = ""
        vindividual.Text = ""
        Dim confirmacion As String
        ' Only an exact uppercase C continues. Cancelling the box returns an empty string and
        ' keeps the current weight files.
        confirmacion = InputBox("Está a punto de cambiar los pesos sinápticos." & ControlChars.Cr & "Si desea continuar, ingrese C", "Cambio de pesos sinápticos")
        If confirmacion <> "C" Then
            MsgBox("Los pesos sinápticos permanecen sin cambios")
            Exit Sub
        End If

        Dim ganancia As Single
        Dim ganglobalprom As Single

        Dim respa As String
        Dim mipen As Pen
        mipen = New Pen(Color.Black, 2)

        Dim newreg As Integer
        Dim newepo As Integer

        Dim dsumin As Single
        Dim dsumout As Single

        Dim errglobalprom As Single
        Dim errindmax As Single

        Dim x(100, 12) As Single
        ' Each row of y holds up to 7 inputs plus a constant bias column.
        Dim y(100, 8) As Single
        Dim salidaesperada(100, 5) As Single
        Dim inputreg(8) As Single
        Dim output(5) As Single
        Dim outputreg(5) As Single
        Dim errind(100) As Single
        Dim match_res(5) As Single
        ' w1 has one row per input plus bias (up to 8) and one column per hidden node (up to 15).
        ' w2 has one row per hidden node plus bias (up to 16) and one column per output (up to 5).
        ' Row and column 0 are unused.
        Dim w1(8, 15) As Single
        Dim wanterior1(8, 15) As Single
        Dim wamomenterior1(8, 15) As Single
        Dim dw1(8, 15) As Single
        Dim w2(16, 5) As Single
        Dim wanterior2(16, 5) As Single
        Dim wamomenterior2(16, 5) As Single
        Dim dw2(16, 5) As Single
        Dim ins(16) As Single
        Dim outputint(16) As Single
        Dim err1(16) As Single
        Dim tpin(5) As Single
        Dim w0 As Single
        Dim n As Integer
        Dim m As Integer

        ' Holds the pixel x coordinate for each of the 100 plot slots.
        Dim epocaaux_X_y(320) As Integer
        Dim epocaaux_Y_y As Single
        Dim epocaaux_X_x As Integer
        Dim ninput As Integer
        Dim nintermedia As Integer
        Dim noutput As Integer
        Dim nregent As Integer
        Dim nentepoc As Integer
        Dim mu As Single
        Dim momentum As Single
        Dim maxerrindperm As Single
        Dim errglobalpermit As Single
        Dim rutaent As String
        Dim color_e As Color
        Dim color_bg As Color
        Dim grafpaintglobal As Graphics
        Dim grafpaintindividual As Graphics
        Dim tipo As Integer

        ninput = CInt(ninputx.Text)
        nintermedia = CInt(ninterx.Text)
        noutput = CInt(noutputx.Text)
        nregent = CInt(nregx.Text)
        nentepoc = CInt(nepocasx.Text)
        mu = CSng(mux.Text)
        momentum = CSng(momx.Text)
        maxerrindperm = CSng(errindmaxx.Text)
        errglobalpermit = CSng(errglobpromx.Text)
        rutaent = rutaentr.Text

        'Gráficos
        grafpaintglobal = eglobal.CreateGraphics
        grafpaintindividual = eindividual.CreateGraphics
        grafpaintglobal.Clear(Color.White)
        grafpaintindividual.Clear(Color.White)
        ' The x axis runs along y = 230 from x = 20 to 380, and the y axis runs along x = 20. The
        ' tick at x = 340 marks slot 100 (20 + 3.2 × 100), and the tick at y = 30 marks the top
        ' label.
        grafpaintglobal.DrawLine(mipen, 20, 230, 380, 230)
        grafpaintglobal.DrawLine(mipen, 20, 20, 20, 230)
        grafpaintglobal.DrawLine(mipen, 340, 235, 340, 225)
        grafpaintglobal.DrawLine(mipen, 15, 30, 25, 30)
        If nentepoc >= 100 Then
            grafpaintglobal.DrawString("Epoca=" & nentepoc, New Font(FontFamily.GenericSansSerif, 8, FontStyle.Regular), New SolidBrush(Color.Black), 305, 233)
        Else
            grafpaintglobal.DrawString("Muy pocas épocas para graficar", New Font(FontFamily.GenericSansSerif, 8, FontStyle.Regular), New SolidBrush(Color.Black), 200, 233)
        End If
        ' The global plot uses 1 pixel per percent, so 200% lands at y = 30.
        grafpaintglobal.DrawString("E=200%", New Font(FontFamily.GenericSansSerif, 8, FontStyle.Regular), New SolidBrush(Color.Black), 26, 23)

        grafpaintindividual.DrawLine(mipen, 20, 230, 380, 230)
        grafpaintindividual.DrawLine(mipen, 20, 20, 20, 230)
        grafpaintindividual.DrawLine(mipen, 340, 235, 340, 225)
        grafpaintindividual.DrawLine(mipen, 15, 30, 25, 30)
        If nentepoc >= 100 Then
            grafpaintindividual.DrawString("Epoca=" & nentepoc, New Font(FontFamily.GenericSansSerif, 8, FontStyle.Regular), New SolidBrush(Color.Black), 305, 233)
        Else
            grafpaintindividual.DrawString("Muy pocas épocas para graficar", New Font(FontFamily.GenericSansSerif, 8, FontStyle.Regular), New SolidBrush(Color.Black), 200, 233)
        End If

        ' The individual plot uses 0.23 pixels per percent, so 900% lands 207 pixels above the
        ' axis, at y = 23.
        grafpaintindividual.DrawString("E=900%", New Font(FontFamily.GenericSansSerif, 8, FontStyle.Regular), New SolidBrush(Color.Black), 26, 23)

        'Chequeo de parametros
        If ninput < 1 Or ninput > 7 Then
            MsgBox("Error de parámetros, reintente")
            Exit Sub
        End If

        If nintermedia < 1 Or nintermedia > 15 Then
            MsgBox("Error de parámetros, reintente")
            Exit Sub
        End If

        If noutput < 1 Or noutput > 5 Then
            MsgBox("Error de parámetros, reintente")
            Exit Sub
        End If

        If nregent < 1 Or nregent > 100 Then
            MsgBox("Error de parámetros, reintente")
            Exit Sub
        End If

        ' At least one epoch is required, and nregent ≥ 1 above keeps the per-epoch average from
        ' dividing by zero.
        If nentepoc < 1 Then
            MsgBox("Error de parámetros, reintente")
            Exit Sub
        End If

        If maxerrindperm < 0 Then
            MsgBox("Error de parámetros, reintente")
            Exit Sub
        End If

        If errglobalpermit < 0 Then
            MsgBox("Error de parámetros, reintente")
            Exit Sub
        End If

        ' tipo is fixed at 1, so every activation step below applies the logistic sigmoid.
        tipo = 1

        'Arreglo con las coordenadas del eje x de las gráficas (100 direcciones, 3.2 px cada una a partir de x = 20)
        'Se grafica un punto cada (epocas de entrenamiento / 100) epocas
        'El índice del eje x se obtiene dividiendo la epoca por ese valor y redondeando
        Dim epoca_resultados As Single
        Dim i1 As Integer
        ' epocas de entrenamiento / 100 direcciones del eje x
        epoca_resultados = CSng(nentepoc / 100)
        For i1 = 1 To 100
            ' Slot 1 maps to x = 23 and slot 100 to x = 340, which is the end tick.
            epocaaux_X_y(i1) = CInt(20 + 3.2 * (i1))
        Next
        ' El valor de las coordenadas en "y" se obtienen directamente de la actualización de los parametros

        'Limpia el array de la entrada normalizada
        For m = 0 To 100
            For n = 1 To 12
                x(m, n) = 0
            Next
        Next
        'Lee la entrada normalizada
        FileOpen(1, "C:\xx\MTT\ANNZL\entnorm", OpenMode.Input)
        ' Row 0, the gains, has to be read first because Input consumes fields strictly in order,
        ' even though only rows 1 to nregent are used.
        For m = 0 To nregent
            For n = 1 To 12
                Input(1, respa)
                x(m, n) = respa
            Next
        Next
        FileClose(1)

        'Guarda la entrada en arrays para su procesamiento
        For m = 1 To nregent
            For n = 1 To ninput
                y(m, n) = x(m, n)
            Next
            ' A constant 1 in column ninput + 1 makes that row of w1 act as the bias of each
            ' hidden node.
            y(m, ninput + 1) = 1
        Next
        For m = 1 To nregent
            For n = 1 To noutput
                ' Targets follow the inputs. With 3 inputs and 2 outputs they are columns 4 and 5.
                salidaesperada(m, n) = x(m, ninput + n)
            Next
        Next

        'Limpia los pesos sinapticos
        For m = 1 To 8
            For n = 1 To 15
                w1(m, n) = 0
            Next
        Next
        For m = 1 To 16
            For n = 1 To 5
                w2(m, n) = 0
            Next
        Next

        'Inicializa los pesos sinapticos con valores aleatorios
        ' Randomize() - Asignación de semilla, una vez para los pesos y el orden de los registros
        Randomize()
        For m = 1 To (ninput + 1)
            For n = 1 To nintermedia
                ' Rnd returns values in [0, 1), so each starting weight falls in [-0.5, 0.5).
                w1(m, n) = Rnd() - 0.5
            Next
        Next
        For m = 1 To (nintermedia + 1)
            For n = 1 To noutput
                w2(m, n) = Rnd() - 0.5
            Next
        Next

        'Limpia el paso de deltas para updateo
        For m = 1 To 8
            For n = 1 To 15
                wamomenterior1(m, n) = 0
            Next
        Next
        For m = 1 To 16
            For n = 1 To 5
                wamomenterior2(m, n) = 0
            Next
        Next
        For m = 1 To 8
            For n = 1 To 15
                wanterior1(m, n) = 0
            Next
        Next
        For m = 1 To 16
            For n = 1 To 5
                wanterior2(m, n) = 0
            Next
        Next

        '**************************************************
        '*UPDATEO DE VAlORES SINAPTICOS
        '**************************************************
        '*Valores de prueba:
        ' nregent = Cantidad de registros de entrenamiento
        ' nentepoc = Nro de epocas (eje x)
        ' noutput = capa de output
        ' ninput = Capa de entrada
        ' nintermedia = Capa intermedia
        ' manejo de vector de inputs: y(m,n) = Entrada
        ' = y(m,ninput+1)=1 - Uso de BIAS
        ' manejo de vector de inputs: x(m,n) = Entrada (respaldo)
        '**************************************************
        For i = 1 To nentepoc

            ' Valores Auxiliares para indexar los valores que se vana aleatorizar
            Dim valoresaraleatorizar(100) As Integer
            ' Cleared every epoch. Positions 1 to nregent receive a shuffled order of the record
            ' numbers.
            For rng = 1 To 100
                valoresaraleatorizar(rng) = 0
            Next

            ' Asignación de los valores random a "random(l)"
            For c1 = 1 To nregent
                Dim x1 As Integer
                Dim x3 As Integer
                Dim x2 As Integer
                Dim banager As Integer
333:
                ' Rnd() - Genera numero random entre 0 y 1
                ' Se multiplica x nreg y se le suma 1, se incrementa un iterador para indexar su proximo valor
                ' Rnd() is in [0,1), so x1 falls in 1..nregent.
                x1 = CInt(Int(nregent * Rnd() + 1))
                ' The scan covers positions 1 to c1. Position c1 is still 0 from the reset and x1
                ' is at least 1, so only earlier picks can match. A match jumps back to draw
                ' again, so later positions need more retries as fewer numbers remain.
                banager = 0
                ' Comparación de X1 con todos los valores dentro del arreglo de indexación.
                For x3 = 1 To c1
                    If x1 = valoresaraleatorizar(x3) Then
                        ' Si el valor hace match con alguno ya ingresado en el valoresaraleatorizar no se acepta
                        ' y se reintenta la creación
                        banager = 1
                    End If
                Next
                If banager = 0 Then
                    ' Si el valor recién creado no hace match con alguno ya ingresado dentro del valoresaraleatorizar, se acepta
                    ' y se continúa con el siguiente indice.
                    valoresaraleatorizar(c1) = x1
                Else
                    ' En caso de match se repite la generación sobre el mismo indice
                    ' hasta que salga un valor random que no esté dentro de los valores ya seleccionados
                    GoTo 333
                End If
            Next

            ' Comienzo de inicio de updateo de los pesos sinápticos (random = valor entre 1 y nreg)
            For c1 = 1 To nregent
                Dim random As Integer
                ' Each record is visited once per epoch in shuffled order, and the weights change
                ' after every record rather than once per epoch.
                random = valoresaraleatorizar(c1)
                ' Copia las entradas al vector de entradas para formula de prop
                For j = 1 To ninput + 1
                    inputreg(j) = y(random, j)
                Next

                'Cálculo de Sumatoria de Entradas ponderadas por sus pesos
                For nodmiddle = 1 To nintermedia
                    dsumin = 0
                    For j = 1 To ninput + 1
                        ' Weighted sum for one hidden node, including the bias weight. Inputs
                        ' (0.2, 1) with weights (0.5, -0.1) give 0.0.
                        dsumin = dsumin + inputreg(j) * w1(j, nodmiddle)
                    Next
                    ins(nodmiddle) = dsumin
                Next

                'Aplicación de Función de Activación (0 es FP, 1 es SIGM)
                For nodmiddle = 1 To nintermedia
                    If tipo = 1 Then
                        ' Logistic function. A sum of 0 gives 0.5, and large positive sums
                        ' approach 1.
                        ins(nodmiddle) = 1 / (1 + Math.Exp(-1 * ins(nodmiddle)))
                    End If
                Next
                ' The extra hidden node is fixed at 1 after activation, so the last row of w2 acts
                ' as each output's bias.
                ins(nintermedia + 1) = 1

                ' Cálculo de Sumatoria de Entradas ponderadas por sus pesos
                For nodmiddle = 1 To noutput
                    dsumout = 0
                    For k = 1 To nintermedia + 1
                        dsumout = dsumout + ins(k) * w2(k, nodmiddle)
                    Next
                    output(nodmiddle) = dsumout
                Next

                ' Aplicación de Función de Activación (0 es FP, 1 es SIGM)
                For nodmiddle = 1 To noutput
                    If tipo = 1 Then
                        outputreg(nodmiddle) = 1 / (1 + Math.Exp(-1 * output(nodmiddle)))
                    End If
                Next

                For nodmiddle = 1 To noutput
                    ' Error is output minus target. This sign is why the updates below subtract
                    ' their steps.
                    match_res(nodmiddle) = outputreg(nodmiddle) - salidaesperada(random, nodmiddle)
                Next

                'Cálculo de la suma de errores cuadráticos
                errglobalprom = 0
                For nodmiddle = 1 To noutput
                    errglobalprom = errglobalprom + match_res(nodmiddle) * match_res(nodmiddle)
                Next

                'Cálculo del porcentaje de error
                ganancia = 0
                For nodmiddle = 1 To noutput
                    ganancia = ganancia + salidaesperada(random, nodmiddle) * salidaesperada(random, nodmiddle)
                Next
                If ganancia <> 0 Then
                    ' Relative error as a percentage: 100 × sqrt(squared errors / squared
                    ' targets). Targets (0.6, 0.8) give 1.0, and errors (0.1, 0) give 0.01, so the
                    ' record scores 10%. Records whose targets are all 0 score 0.
                    errind(random) = 100 * Math.Sqrt(errglobalprom / ganancia)
                Else
                    errind(random) = 0
                End If

                'Cálculo del diferencial de pesos en la capa de output
                For nodmiddle = 1 To noutput
                    ' Output delta is the error times the sigmoid slope out × (1 − out). An output
                    ' of 0.7 has slope 0.21.
                    tpin(nodmiddle) = match_res(nodmiddle) * outputreg(nodmiddle) * (1 - outputreg(nodmiddle))
                Next
                For nodmiddle = 1 To noutput
                    For nodo2 = 1 To nintermedia + 1
                        ' Each gradient for w2 is the output delta times the hidden activation,
                        ' including the bias activation of 1.
                        dw2(nodo2, nodmiddle) = tpin(nodmiddle) * ins(nodo2)
                    Next
                Next

                'Cálculo del error retropropagado
                For nodmiddle = 1 To (nintermedia + 1)
                    dsumout = 0
                    For nodo2 = 1 To noutput
                        ' Sends the output deltas back through w2 before w2 changes for this
                        ' record. The w2 update further down must stay after this loop.
                        dsumout = dsumout + tpin(nodo2) * w2(nodmiddle, nodo2)
                    Next
                    outputint(nodmiddle) = dsumout
                Next

                ' Cálculo del diferencial de pesos y nuevo update de pesos en la capa intermedia
                For nodmiddle = 1 To (nintermedia + 1)
                    ' For the bias node ins is 1, so its term is 0. The dw1 loop only uses hidden
                    ' nodes 1 to nintermedia.
                    err1(nodmiddle) = outputint(nodmiddle) * ins(nodmiddle) * (1 - ins(nodmiddle))
                Next
                For nodmiddle = 1 To nintermedia
                    For nodo2 = 1 To (ninput + 1)
                        dw1(nodo2, nodmiddle) = inputreg(nodo2) * err1(nodmiddle)
                    Next
                Next

                ' Update del diferencial de pesos en la capa input de entrada a la intermedia
                For nodmiddle = 1 To nintermedia
                    For nodo2 = 1 To (ninput + 1)
                        ' Step = momentum × previous step + mu × gradient, and it is subtracted
                        ' from the weight. With mu 0.5, momentum 0.9, previous step 0.02 and
                        ' gradient 0.1, the step is 0.018 + 0.05 = 0.068.
                        wamomenterior1(nodo2, nodmiddle) = momentum * wanterior1(nodo2, nodmiddle) + mu * dw1(nodo2, nodmiddle)
                        w1(nodo2, nodmiddle) = w1(nodo2, nodmiddle) - wamomenterior1(nodo2, nodmiddle)
                        ' Keeps this step as the previous step for the next record.
                        wanterior1(nodo2, nodmiddle) = wamomenterior1(nodo2, nodmiddle)
                    Next
                Next

                ' Update del diferencial de pesos Salida de la capa intermedia a la capa de salida
                For nodmiddle = 1 To noutput
                    For nodo2 = 1 To (nintermedia + 1)
                        ' Same momentum rule for the hidden-to-output weights.
                        wamomenterior2(nodo2, nodmiddle) = momentum * wanterior2(nodo2, nodmiddle) + mu * dw2(nodo2, nodmiddle)
                        w2(nodo2, nodmiddle) = w2(nodo2, nodmiddle) - wamomenterior2(nodo2, nodmiddle)
                        wanterior2(nodo2, nodmiddle) = wamomenterior2(nodo2, nodmiddle)
                    Next
                Next
            Next

            'Final de cada epoca
            'Cálculo del Error global promedio
            errglobalprom = 0
            errindmax = 0
            ' Because every record is visited once per epoch, errind holds this epoch's value for
            ' each record number.
            For o = 1 To nregent
                errglobalprom = errglobalprom + errind(o)
                If errind(o) > errindmax Then
                    errindmax = errind(o)
                End If
            Next
            ' The mean record error in percent is plotted and compared with the global limit.
            errglobalprom = errglobalprom / nregent

            ' With 500 epochs, epoch 5 gives slot 1 and epoch 500 gives slot 100. Math.Round
            ' rounds halves to the even number.
            epocaaux_X_x = Math.Round(i / epoca_resultados)
            ' A point is drawn each time i enters the next of the 100 slots of epoca_resultados
            ' epochs, so about 100 points are drawn whatever the epoch count.
            If Fix(i * 100.0 / nentepoc) <> Fix((i - 1) * 100.0 / nentepoc) Then
                ' Plots at y = 230 minus the percentage, so 0% sits on the axis.
                grafpaintglobal.FillEllipse(Brushes.Red, New Rectangle(epocaaux_X_y(epocaaux_X_x), CInt(230 - errglobalprom), 5, 5))
                vglobal.Text = i & " - " & errglobalprom
                grafpaintindividual.FillEllipse(Brushes.Blue, New Rectangle(epocaaux_X_y(epocaaux_X_x), CInt(230 - 0.23 * errindmax), 5, 5))
                vindividual.Text = i & " - " & errindmax
            End If

            'Termino anticipado por min ratio global promedio
            If errglobalprom < errglobalpermit Then
                MsgBox("El entrenamiento ha finalizado exitosamente debido a que se minimizó el error global promedio")
                vglobal.Text = i & " - " & errglobalprom
                vindividual.Text = i & " - " & errindmax
                ' Both early stops and the normal end reach 777, so the weights are saved in every
                ' case that gets this far.
                GoTo 777
            End If

            'Termino anticipado por max ratio individual
            If errindmax < maxerrindperm Then
                MsgBox("El entrenamiento ha finalizado exitosamente debido a que se minimizó el error individual")
                vglobal.Text = i & " - " & errglobalprom
                vindividual.Text = i & " - " & errindmax
                GoTo 777
            End If
        Next
        MsgBox("El entrenamiento ha finalizado debido a que se alcanzó la cantidad máxima de épocas")
        ' Here errglobalprom and errindmax hold the values of the last epoch.
        vglobal.Text = nentepoc & " - " & errglobalprom
        vindividual.Text = nentepoc & " - " & errindmax
777:
        'Guarda los nuevos archivos csv de pesos sinápticos: W-Input-Intermedia.csv y W-Intermedia-Output.csv
        Dim dirpesos1 As String
        Dim dirpesos2 As String
        ' Written as 8 lines of 15 values. Rows past ninput + 1 and columns past nintermedia stay
        ' 0 from the clearing. The test button reads back exactly this 8 × 15 shape.
        dirpesos1 = "C:\xx\MTT\ANNZL\W-Input-Intermedia.csv"
        FileOpen(2, dirpesos1, OpenMode.Output)
        For n = 1 To 8
            WriteLine(2, w1(n, 1), w1(n, 2), w1(n, 3), w1(n, 4), w1(n, 5), w1(n, 6), w1(n, 7), w1(n, 8), w1(n, 9), w1(n, 10), w1(n, 11), w1(n, 12), w1(n, 13), w1(n, 14), w1(n, 15))
        Next
        FileClose(2)

        dirpesos2 = "C:\xx\MTT\ANNZL\W-Intermedia-Output.csv"
        FileOpen(3, dirpesos2, OpenMode.Output)
        ' Written as 16 lines of 5 values, the shape the test button reads.
        For n = 1 To 16
            WriteLine(3, w2(n, 1), w2(n, 2), w2(n, 3), w2(n, 4), w2(n, 5))
        Next
        FileClose(3)

        MsgBox("Entrenamiento exitoso" & ControlChars.Cr & "Los pesos sinápticos han sido guardados en C:\xx\MTT\ANNZL")


        Exit Sub

err_pesosent:
        If Err.Number Then
            MsgBox(Err.Description)
            FileClose(1)
            FileClose(2)
            FileClose(3)
            Exit Sub
        End If
888:
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim grafpaint As Graphics
        Dim res As Integer
        grafpaint = eglobal.CreateGraphics
        res = 0
        ' Draws one red dot where 0% sits on the global plot's axis.
        grafpaint.FillEllipse(Brushes.Red, New Rectangle(21, 230 - res, 5, 5))
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Clears every parameter, path and result box and both plots. The files on disk are left
    ''' unchanged.
    ''' </summary>
    Private Sub Button6_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ninputx.Text = ""
        ninterx.Text = ""
        noutputx.Text = ""
        mux.Text = ""
        momx.Text = ""
        nepocasx.Text = ""
        errglobpromx.Text = ""
        errindmaxx.Text = ""
        rutaentr.Text = ""
        rutatest.Text = ""
        nregx.Text = ""
        nregtestx.Text = ""
        vglobal.Text = ""
        vindividual.Text = ""
        Dim grafpaintglobal As Graphics
        Dim grafpaintindividual As Graphics
        grafpaintglobal = eglobal.CreateGraphics
        grafpaintindividual = eindividual.CreateGraphics
        grafpaintglobal.Clear(Color.White)
        grafpaintindividual.Clear(Color.White)
    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click

    End Sub

    ''' <summary>
    ''' Runs the saved network forward on testnorm and writes the expected and predicted outputs in
    ''' the original units.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        On Error GoTo err_testing
        Dim m As Integer
        Dim n As Integer
        Dim o As Integer
        Dim p As Integer
        Dim suma As Single

        ' Rows 0 to 10 limit the test to 10 records. Row 0 of x receives the training gains.
        Dim x(10, 12) As Double
        Dim w1(8, 15) As Double
        Dim w2(16, 5) As Double
        Dim testnorm(10, 8) As Double
        Dim salidaesperada(10, 5) As Double
        Dim testinput(8) As Double
        Dim output(5) As Double
        Dim outputint(16) As Double
        Dim outputnorm(5) As Double
        ' Row 0 holds headers. Columns 1 to noutput hold expected values, and the next noutput
        ' columns hold predictions, so up to 10 columns for 5 outputs.
        Dim resulttest(10, 10) As String
        Dim s As String

        Dim nregtest As Integer
        Dim ninput As Integer
        Dim nintermedia As Integer
        Dim noutput As Integer
        Dim tipo As Integer

        nregtest = CInt(nregtestx.Text)
        ninput = CInt(ninputx.Text)
        nintermedia = CInt(ninterx.Text)
        noutput = CInt(noutputx.Text)

        tipo = 1

        For m = 0 To 10
            For n = 1 To 12
                x(m, n) = 0
            Next
        Next

        FileOpen(1, "C:\xx\MTT\ANNZL\testnorm", OpenMode.Input)
        ' Input reads in order, so row 0 (the gains) comes first.
        For m = 0 To nregtest
            For n = 1 To 12
                Input(1, s)
                x(m, n) = CSng(s)
            Next
        Next
        FileClose(1)
        For m = 1 To nregtest
            For n = 1 To ninput
                testnorm(m, n) = x(m, n)
            Next
            ' Constant bias input, matching column ninput + 1 in training.
            testnorm(m, ninput + 1) = 1
        Next
        For m = 1 To nregtest
            For n = 1 To 5
                ' Reads five target columns whatever noutput is. Only the first noutput of them
                ' are written out.
                salidaesperada(m, n) = x(m, ninput + n)
            Next
        Next

        For m = 0 To 10
            For n = 1 To 10
                ' Any cell not filled below is written as "0".
                resulttest(m, n) = "0"
            Next
        Next
        For n = 1 To noutput
            ' With 2 outputs the header reads Correcto-1, Correcto-2, ANN-1, ANN-2.
            resulttest(0, n) = "Correcto-" & n
            resulttest(0, n + noutput) = "ANN-" & n
        Next

        For m = 1 To nregtest
            For n = 1 To noutput
                ' Undoes the scaling with value × 1.1 × gain. A scaled 0.2 with gain 50 gives 11.
                resulttest(m, n) = salidaesperada(m, n) * 1.1 * x(0, (ninput + n))
            Next
        Next

        For m = 1 To 8
            For n = 1 To 15
                w1(m, n) = 0
            Next
        Next
        For m = 1 To 16
            For n = 1 To 5
                w2(m, n) = 0
            Next
        Next

        'Lectura de los pesos sinapticos
        FileOpen(2, "C:\xx\MTT\ANNZL\W-Input-Intermedia.csv", OpenMode.Input)
        ' Field order matches the 8 × 15 layout that training wrote.
        For m = 1 To 8
            For n = 1 To 15
                Input(2, s) 'lee los pesos sinapticos de matriz 1
                w1(m, n) = s
            Next
        Next
        FileClose(2)

        FileOpen(3, "C:\xx\MTT\ANNZL\W-Intermedia-Output.csv", OpenMode.Input)
        For m = 1 To 16
            For n = 1 To 5
                Input(3, s) 'lee los pesos sinapticos de matriz 2
                w2(m, n) = s
            Next
        Next
        FileClose(3)

        For m = 1 To nregtest
            For n = 1 To (ninput + 1)
                testinput(n) = testnorm(m, n) ' copia las entradas al vector de entradas para formula de prop
            Next
            For n = 1 To nintermedia 'Este for calcula salidas hacia hidden
                suma = 0
                For p = 1 To (ninput + 1)
                    ' Weighted sum for each hidden node, including the bias weight in row ninput +
                    ' 1.
                    suma = suma + testinput(p) * w1(p, n)
                Next
                outputint(n) = suma
            Next
            'En esta sección se le podria adosar los cambios por funcion de activacion
            '**************************************
            For n = 1 To nintermedia
                If tipo = 1 Then
                    ' Same logistic function as training, which the saved weights need in order to
                    ' reproduce the trained outputs.
                    outputint(n) = 1 / (1 + Math.Exp(-1 * outputint(n)))
                End If
            Next
            ' Bias node fixed at 1, as in training.
            outputint(nintermedia + 1) = 1
            '************************************
            For n = 1 To noutput
                suma = 0
                For p = 1 To (nintermedia + 1)
                    suma = suma + outputint(p) * w2(p, n)
                Next
                output(n) = suma
            Next
            '************************************
            For n = 1 To noutput
                If tipo = 1 Then
                    outputnorm(n) = 1 / (1 + Math.Exp(-1 * output(n)))
                End If
            Next
            For n = 1 To noutput
                ' Scales each prediction back to the original units, the same way as the expected
                ' values.
                resulttest(m, noutput + n) = outputnorm(n) * 1.1 * x(0, ninput + n)
            Next
        Next
        ' Overwrites the file with rows 0 to nregtest. WriteLine encloses each string value in
        ' quotation marks.
        FileOpen(4, "C:\xx\MTT\ANNZL\ResultadosDelTest.csv", OpenMode.Output)
        For m = 0 To nregtest
            WriteLine(4, resulttest(m, 1), resulttest(m, 2), resulttest(m, 3), resulttest(m, 4), resulttest(m, 5), resulttest(m, 6), resulttest(m, 7), resulttest(m, 8), resulttest(m, 9), resulttest(m, 10))
        Next
        FileClose(4)

        MsgBox("Testeo finalizado exitosamente - Revise el archivo ResultadosDelTest.csv")

        Exit Sub

err_testing:
        If Err.Number Then
            MsgBox(Err.Description)
            FileClose(1)
            FileClose(2)
            FileClose(3)
            FileClose(4)
            Exit Sub
        End If
    End Sub

    Private Sub TipsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TipsToolStripMenuItem.Click
        wtips.Show()
    End Sub

    Private Sub TutorialesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TutorialesToolStripMenuItem.Click
        wtuts.Show()
    End Sub

    Private Sub AcercaDeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AcercaDeToolStripMenuItem.Click
        wade.Show()
    End Sub
End Class
