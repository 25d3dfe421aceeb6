<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form is adding a dispose to clean up components
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.noutputx = New System.Windows.Forms.TextBox
        Me.ninterx = New System.Windows.Forms.TextBox
        Me.ninputx = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.rutaentr = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.nregx = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.rutatest = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.nregtestx = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Button3 = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.momx = New System.Windows.Forms.TextBox
        Me.mux = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.errindmaxx = New System.Windows.Forms.TextBox
        Me.errglobpromx = New System.Windows.Forms.TextBox
        Me.nepocasx = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.muac = New System.Windows.Forms.OpenFileDialog
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.eglobal = New System.Windows.Forms.PictureBox
        Me.eindividual = New System.Windows.Forms.PictureBox
        Me.Button7 = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.vglobal = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.vindividual = New System.Windows.Forms.Label
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.TipsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TutorialesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AcercaDeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.eglobal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eindividual, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.noutputx)
        Me.GroupBox1.Controls.Add(Me.ninterx)
        Me.GroupBox1.Controls.Add(Me.ninputx)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 43)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(196, 102)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Arquitectura"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(136, 73)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(48, 13)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "De 1 a 5"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(136, 52)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(54, 13)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "De 1 a 15"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(136, 33)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "De 1 a 7"
        '
        'noutputx
        '
        Me.noutputx.Location = New System.Drawing.Point(88, 70)
        Me.noutputx.Name = "noutputx"
        Me.noutputx.Size = New System.Drawing.Size(42, 20)
        Me.noutputx.TabIndex = 5
        Me.noutputx.Text = "2"
        Me.noutputx.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ninterx
        '
        Me.ninterx.Location = New System.Drawing.Point(88, 50)
        Me.ninterx.Name = "ninterx"
        Me.ninterx.Size = New System.Drawing.Size(42, 20)
        Me.ninterx.TabIndex = 4
        Me.ninterx.Text = "5"
        Me.ninterx.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ninputx
        '
        Me.ninputx.Location = New System.Drawing.Point(88, 29)
        Me.ninputx.Name = "ninputx"
        Me.ninputx.Size = New System.Drawing.Size(42, 20)
        Me.ninputx.TabIndex = 3
        Me.ninputx.Text = "6"
        Me.ninputx.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(25, 73)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "N° Output:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(74, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "N° Intermedia:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(32, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "N° Input:"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(699, 57)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(103, 23)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Set de Entrenam."
        Me.Button1.UseVisualStyleBackColor = True
        '
        'rutaentr
        '
        Me.rutaentr.Enabled = False
        Me.rutaentr.Location = New System.Drawing.Point(808, 45)
        Me.rutaentr.Multiline = True
        Me.rutaentr.Name = "rutaentr"
        Me.rutaentr.Size = New System.Drawing.Size(156, 47)
        Me.rutaentr.TabIndex = 2
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(984, 35)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(79, 13)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "N° de registros:"
        '
        'nregx
        '
        Me.nregx.Location = New System.Drawing.Point(1000, 51)
        Me.nregx.Name = "nregx"
        Me.nregx.Size = New System.Drawing.Size(42, 20)
        Me.nregx.TabIndex = 5
        Me.nregx.Text = "10"
        Me.nregx.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(1005, 74)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(37, 13)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "<=100"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(699, 127)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(103, 23)
        Me.Button2.TabIndex = 7
        Me.Button2.Text = "Set de Test"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'rutatest
        '
        Me.rutatest.Enabled = False
        Me.rutatest.Location = New System.Drawing.Point(808, 115)
        Me.rutatest.Multiline = True
        Me.rutatest.Name = "rutatest"
        Me.rutatest.Size = New System.Drawing.Size(156, 47)
        Me.rutatest.TabIndex = 8
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(1005, 149)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(31, 13)
        Me.Label10.TabIndex = 11
        Me.Label10.Text = "<=10"
        '
        'nregtestx
        '
        Me.nregtestx.Location = New System.Drawing.Point(1000, 126)
        Me.nregtestx.Name = "nregtestx"
        Me.nregtestx.Size = New System.Drawing.Size(42, 20)
        Me.nregtestx.TabIndex = 10
        Me.nregtestx.Text = "4"
        Me.nregtestx.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(984, 110)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(79, 13)
        Me.Label11.TabIndex = 9
        Me.Label11.Text = "N° de registros:"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(988, 419)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.TabIndex = 12
        Me.Button3.Text = "Finalizar"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.momx)
        Me.GroupBox2.Controls.Add(Me.mux)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Location = New System.Drawing.Point(237, 43)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(185, 70)
        Me.GroupBox2.TabIndex = 13
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Parámetros de Aprendizaje"
        '
        'momx
        '
        Me.momx.Location = New System.Drawing.Point(127, 42)
        Me.momx.Name = "momx"
        Me.momx.Size = New System.Drawing.Size(44, 20)
        Me.momx.TabIndex = 3
        Me.momx.Text = "0.4"
        Me.momx.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'mux
        '
        Me.mux.Location = New System.Drawing.Point(127, 20)
        Me.mux.Name = "mux"
        Me.mux.Size = New System.Drawing.Size(44, 20)
        Me.mux.TabIndex = 2
        Me.mux.Text = "0.6"
        Me.mux.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(59, 45)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(62, 13)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "Momentum:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(8, 23)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(113, 13)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Factor de Aprendizaje:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.errindmaxx)
        Me.GroupBox3.Controls.Add(Me.errglobpromx)
        Me.GroupBox3.Controls.Add(Me.nepocasx)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Location = New System.Drawing.Point(450, 42)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(219, 103)
        Me.GroupBox3.TabIndex = 14
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Criterio de Detención"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(194, 58)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(15, 13)
        Me.Label19.TabIndex = 8
        Me.Label19.Text = "%"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(194, 78)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(15, 13)
        Me.Label18.TabIndex = 7
        Me.Label18.Text = "%"
        '
        'errindmaxx
        '
        Me.errindmaxx.Location = New System.Drawing.Point(133, 75)
        Me.errindmaxx.Name = "errindmaxx"
        Me.errindmaxx.Size = New System.Drawing.Size(55, 20)
        Me.errindmaxx.TabIndex = 6
        Me.errindmaxx.Text = "0"
        Me.errindmaxx.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'errglobpromx
        '
        Me.errglobpromx.Location = New System.Drawing.Point(133, 55)
        Me.errglobpromx.Name = "errglobpromx"
        Me.errglobpromx.Size = New System.Drawing.Size(55, 20)
        Me.errglobpromx.TabIndex = 5
        Me.errglobpromx.Text = "0"
        Me.errglobpromx.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'nepocasx
        '
        Me.nepocasx.Location = New System.Drawing.Point(133, 34)
        Me.nepocasx.Name = "nepocasx"
        Me.nepocasx.Size = New System.Drawing.Size(55, 20)
        Me.nepocasx.TabIndex = 4
        Me.nepocasx.Text = "1000"
        Me.nepocasx.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(14, 78)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(117, 13)
        Me.Label17.TabIndex = 3
        Me.Label17.Text = "Error máximo individual:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(15, 58)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(109, 13)
        Me.Label16.TabIndex = 2
        Me.Label16.Text = "Error global promedio:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(14, 39)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(113, 13)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "N° máximo de épocas:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(11, 20)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(113, 13)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Lo primero que ocurra:"
        '
        'muac
        '
        Me.muac.Filter = "Delimitado por coma (*.csv) |*.csv"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(22, 231)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(75, 23)
        Me.Button4.TabIndex = 15
        Me.Button4.Text = "Entrenar"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(988, 201)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(75, 23)
        Me.Button6.TabIndex = 17
        Me.Button6.Text = "Limpiar"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'eglobal
        '
        Me.eglobal.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.eglobal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.eglobal.Location = New System.Drawing.Point(120, 192)
        Me.eglobal.Name = "eglobal"
        Me.eglobal.Size = New System.Drawing.Size(400, 250)
        Me.eglobal.TabIndex = 18
        Me.eglobal.TabStop = False
        '
        'eindividual
        '
        Me.eindividual.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.eindividual.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.eindividual.Location = New System.Drawing.Point(564, 192)
        Me.eindividual.Name = "eindividual"
        Me.eindividual.Size = New System.Drawing.Size(400, 250)
        Me.eindividual.TabIndex = 19
        Me.eindividual.TabStop = False
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(22, 296)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(75, 23)
        Me.Button7.TabIndex = 20
        Me.Button7.Text = "Testear"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(227, 208)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(186, 16)
        Me.Label8.TabIndex = 21
        Me.Label8.Text = "Error global promedio (%)"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(666, 208)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(196, 16)
        Me.Label20.TabIndex = 22
        Me.Label20.Text = "Error máximo individual (%)"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(230, 224)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(82, 15)
        Me.Label21.TabIndex = 23
        Me.Label21.Text = "Epoca - Error:"
        '
        'vglobal
        '
        Me.vglobal.AutoSize = True
        Me.vglobal.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.vglobal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vglobal.Location = New System.Drawing.Point(325, 224)
        Me.vglobal.Name = "vglobal"
        Me.vglobal.Size = New System.Drawing.Size(0, 15)
        Me.vglobal.TabIndex = 24
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(674, 224)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(82, 15)
        Me.Label22.TabIndex = 25
        Me.Label22.Text = "Epoca - Error:"
        '
        'vindividual
        '
        Me.vindividual.AutoSize = True
        Me.vindividual.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.vindividual.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vindividual.Location = New System.Drawing.Point(765, 224)
        Me.vindividual.Name = "vindividual"
        Me.vindividual.Size = New System.Drawing.Size(0, 15)
        Me.vindividual.TabIndex = 26
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TipsToolStripMenuItem, Me.TutorialesToolStripMenuItem, Me.AcercaDeToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1084, 24)
        Me.MenuStrip1.TabIndex = 27
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'TipsToolStripMenuItem
        '
        Me.TipsToolStripMenuItem.Name = "TipsToolStripMenuItem"
        Me.TipsToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.TipsToolStripMenuItem.Text = "Tips"
        '
        'TutorialesToolStripMenuItem
        '
        Me.TutorialesToolStripMenuItem.Name = "TutorialesToolStripMenuItem"
        Me.TutorialesToolStripMenuItem.Size = New System.Drawing.Size(70, 20)
        Me.TutorialesToolStripMenuItem.Text = "Tutoriales"
        '
        'AcercaDeToolStripMenuItem
        '
        Me.AcercaDeToolStripMenuItem.Name = "AcercaDeToolStripMenuItem"
        Me.AcercaDeToolStripMenuItem.Size = New System.Drawing.Size(71, 20)
        Me.AcercaDeToolStripMenuItem.Text = "Acerca de"
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Image = My.Resources.Resources.glog01
        Me.PictureBox1.Location = New System.Drawing.Point(24, 369)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(73, 73)
        Me.PictureBox1.TabIndex = 28
        Me.PictureBox1.TabStop = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1084, 465)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.vindividual)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.vglobal)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.eindividual)
        Me.Controls.Add(Me.eglobal)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.nregtestx)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.rutatest)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.nregx)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.rutaentr)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximumSize = New System.Drawing.Size(1100, 504)
        Me.MinimumSize = New System.Drawing.Size(1100, 504)
        Me.Name = "Form1"
        Me.Text = "ANN-0 (Backpropagation)"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.eglobal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eindividual, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents noutputx As System.Windows.Forms.TextBox
    Friend WithEvents ninterx As System.Windows.Forms.TextBox
    Friend WithEvents ninputx As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents rutaentr As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents nregx As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents rutatest As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents nregtestx As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents momx As System.Windows.Forms.TextBox
    Friend WithEvents mux As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents errindmaxx As System.Windows.Forms.TextBox
    Friend WithEvents errglobpromx As System.Windows.Forms.TextBox
    Friend WithEvents nepocasx As System.Windows.Forms.TextBox
    Friend WithEvents muac As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents eglobal As System.Windows.Forms.PictureBox
    Friend WithEvents eindividual As System.Windows.Forms.PictureBox
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents vglobal As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents vindividual As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents TipsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TutorialesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AcercaDeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

End Class
