<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialogo_globalCrossover
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.jFrecuencia = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.jTipo = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.jPendiente = New System.Windows.Forms.ComboBox()
        CType(Me.jFrecuencia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Frequency (Hz)"
        '
        'jFrecuencia
        '
        Me.jFrecuencia.Location = New System.Drawing.Point(120, 12)
        Me.jFrecuencia.Maximum = New Decimal(New Integer() {20000, 0, 0, 0})
        Me.jFrecuencia.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.jFrecuencia.Name = "jFrecuencia"
        Me.jFrecuencia.Size = New System.Drawing.Size(100, 20)
        Me.jFrecuencia.TabIndex = 1
        Me.jFrecuencia.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Type"
        '
        'jTipo
        '
        Me.jTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.jTipo.FormattingEnabled = True
        Me.jTipo.Items.AddRange(New Object() {"Linkwitz-Riley", "Butterworth"})
        Me.jTipo.Location = New System.Drawing.Point(120, 45)
        Me.jTipo.Name = "jTipo"
        Me.jTipo.Size = New System.Drawing.Size(120, 21)
        Me.jTipo.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 81)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Slope (dB/Oct)"
        '
        'jPendiente
        '
        Me.jPendiente.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.jPendiente.FormattingEnabled = True
        Me.jPendiente.Items.AddRange(New Object() {"6", "12", "18", "24"})
        Me.jPendiente.Location = New System.Drawing.Point(120, 78)
        Me.jPendiente.Name = "jPendiente"
        Me.jPendiente.Size = New System.Drawing.Size(60, 21)
        Me.jPendiente.TabIndex = 5
        '
        'Dialogo_globalCrossover
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(254, 116)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.jFrecuencia)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.jTipo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.jPendiente)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Dialogo_globalCrossover"
        Me.ShowIcon = False
        Me.Text = "Global crossover"
        CType(Me.jFrecuencia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents jFrecuencia As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents jTipo As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents jPendiente As System.Windows.Forms.ComboBox
End Class
