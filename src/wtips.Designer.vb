<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class wtips
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox1.Lines = New String() {"N° Input: de 1 a 7. N° Intermedia: de 1 a 15. N° Output: de 1 a 5.", "Se admiten hasta 100 registros de entrenamiento y hasta 10 registros de test.", "Cargue el Set de Entrenam. antes que el Set de Test: el set de test se normaliza con los máximos del set de entrenamiento.", "Cada registro del archivo CSV contiene primero las entradas y luego las salidas esperadas, separadas por coma.", "Para entrenar, ingrese C cuando se lo pida el programa; cualquier otra respuesta deja los pesos sinápticos sin cambios.", "Los archivos se guardan en C:\xx\MTT\ANNZL, carpeta que debe existir.", "Con menos de 100 épocas no se grafica el error."}
        Me.TextBox1.Location = New System.Drawing.Point(0, 0)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(434, 211)
        Me.TextBox1.TabIndex = 0
        '
        'wtips
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(434, 211)
        Me.Controls.Add(Me.TextBox1)
        Me.Name = "wtips"
        Me.Text = "Tips"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
End Class
