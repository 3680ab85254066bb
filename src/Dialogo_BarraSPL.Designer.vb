<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialogo_BarraSPL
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.jMaximoBarras = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.jMinimoBarras = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.jMinimoColores = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.jRangoColores = New System.Windows.Forms.NumericUpDown()
        Me.jRedondear = New System.Windows.Forms.CheckBox()
        Me.jMultiplo = New System.Windows.Forms.NumericUpDown()
        Me.jDefault = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        CType(Me.jMaximoBarras, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.jMinimoBarras, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.jMinimoColores, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.jRangoColores, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.jMultiplo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.jMaximoBarras)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.jMinimoBarras)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.jMinimoColores)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.jRangoColores)
        Me.Panel1.Controls.Add(Me.jRedondear)
        Me.Panel1.Controls.Add(Me.jMultiplo)
        Me.Panel1.Controls.Add(Me.jDefault)
        Me.Panel1.Location = New System.Drawing.Point(12, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(264, 190)
        Me.Panel1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Bar maximum (dB) :"
        '
        'jMaximoBarras
        '
        Me.jMaximoBarras.Location = New System.Drawing.Point(180, 10)
        Me.jMaximoBarras.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.jMaximoBarras.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.jMaximoBarras.Name = "jMaximoBarras"
        Me.jMaximoBarras.Size = New System.Drawing.Size(70, 20)
        Me.jMaximoBarras.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(150, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Bar minimum (dB) :"
        '
        'jMinimoBarras
        '
        Me.jMinimoBarras.Location = New System.Drawing.Point(180, 38)
        Me.jMinimoBarras.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.jMinimoBarras.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.jMinimoBarras.Name = "jMinimoBarras"
        Me.jMinimoBarras.Size = New System.Drawing.Size(70, 20)
        Me.jMinimoBarras.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(150, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Colour minimum (dB) :"
        '
        'jMinimoColores
        '
        Me.jMinimoColores.Location = New System.Drawing.Point(180, 66)
        Me.jMinimoColores.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.jMinimoColores.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.jMinimoColores.Name = "jMinimoColores"
        Me.jMinimoColores.Size = New System.Drawing.Size(70, 20)
        Me.jMinimoColores.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 98)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(150, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Colour dynamic range (dB) :"
        '
        'jRangoColores
        '
        Me.jRangoColores.Location = New System.Drawing.Point(180, 94)
        Me.jRangoColores.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.jRangoColores.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.jRangoColores.Name = "jRangoColores"
        Me.jRangoColores.Size = New System.Drawing.Size(70, 20)
        Me.jRangoColores.TabIndex = 7
        '
        'jRedondear
        '
        Me.jRedondear.AutoSize = True
        Me.jRedondear.Location = New System.Drawing.Point(6, 124)
        Me.jRedondear.Name = "jRedondear"
        Me.jRedondear.Size = New System.Drawing.Size(160, 17)
        Me.jRedondear.TabIndex = 8
        Me.jRedondear.Text = "Round to multiples of (dB) :"
        Me.jRedondear.UseVisualStyleBackColor = True
        '
        'jMultiplo
        '
        Me.jMultiplo.Location = New System.Drawing.Point(180, 122)
        Me.jMultiplo.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.jMultiplo.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.jMultiplo.Name = "jMultiplo"
        Me.jMultiplo.Size = New System.Drawing.Size(70, 20)
        Me.jMultiplo.TabIndex = 9
        Me.jMultiplo.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'jDefault
        '
        Me.jDefault.Location = New System.Drawing.Point(180, 156)
        Me.jDefault.Name = "jDefault"
        Me.jDefault.Size = New System.Drawing.Size(70, 23)
        Me.jDefault.TabIndex = 10
        Me.jDefault.Text = "Default"
        Me.jDefault.UseVisualStyleBackColor = True
        '
        'Dialogo_BarraSPL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(288, 214)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "Dialogo_BarraSPL"
        Me.ShowIcon = False
        Me.Text = "SPL color scale"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.jMaximoBarras, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.jMinimoBarras, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.jMinimoColores, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.jRangoColores, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.jMultiplo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents jMaximoBarras As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents jMinimoBarras As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents jMinimoColores As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents jRangoColores As System.Windows.Forms.NumericUpDown
    Friend WithEvents jRedondear As System.Windows.Forms.CheckBox
    Friend WithEvents jMultiplo As System.Windows.Forms.NumericUpDown
    Friend WithEvents jDefault As System.Windows.Forms.Button
End Class
