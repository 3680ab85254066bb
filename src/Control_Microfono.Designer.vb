<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Control_Microfono
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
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
        Me.jSet = New System.Windows.Forms.Button()
        Me.jOn = New System.Windows.Forms.CheckBox()
        Me.jZ = New System.Windows.Forms.NumericUpDown()
        Me.jY = New System.Windows.Forms.NumericUpDown()
        Me.jX = New System.Windows.Forms.NumericUpDown()
        Me.panelUbicacion = New System.Windows.Forms.Panel()
        Me.jSolo = New System.Windows.Forms.Button()
        Me.jCheckMuestraFRGrabada = New System.Windows.Forms.CheckBox()
        Me.jGrabaMemoria = New System.Windows.Forms.Button()
        Me.jColorButton = New System.Windows.Forms.Button()
        Me.jBotonLocate = New System.Windows.Forms.Button()
        Me.panelActions = New System.Windows.Forms.Panel()
        Me.jLabelActions = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.jZ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.jY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.jX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelUbicacion.SuspendLayout()
        Me.panelActions.SuspendLayout()
        Me.SuspendLayout()
        '
        'jSet
        '
        Me.jSet.Location = New System.Drawing.Point(6, 6)
        Me.jSet.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.jSet.Name = "jSet"
        Me.jSet.Size = New System.Drawing.Size(64, 42)
        Me.jSet.TabIndex = 12
        Me.jSet.Text = "1"
        Me.jSet.UseVisualStyleBackColor = True
        '
        'jOn
        '
        Me.jOn.AutoSize = True
        Me.jOn.Location = New System.Drawing.Point(90, 13)
        Me.jOn.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.jOn.Name = "jOn"
        Me.jOn.Size = New System.Drawing.Size(28, 27)
        Me.jOn.TabIndex = 11
        Me.jOn.UseVisualStyleBackColor = True
        '
        'jZ
        '
        Me.jZ.DecimalPlaces = 1
        Me.jZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jZ.Location = New System.Drawing.Point(510, 6)
        Me.jZ.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.jZ.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.jZ.Minimum = New Decimal(New Integer() {100000000, 0, 0, -2147483648})
        Me.jZ.Name = "jZ"
        Me.jZ.Size = New System.Drawing.Size(134, 37)
        Me.jZ.TabIndex = 10
        '
        'jY
        '
        Me.jY.DecimalPlaces = 1
        Me.jY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jY.Location = New System.Drawing.Point(364, 6)
        Me.jY.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.jY.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.jY.Minimum = New Decimal(New Integer() {100000000, 0, 0, -2147483648})
        Me.jY.Name = "jY"
        Me.jY.Size = New System.Drawing.Size(134, 37)
        Me.jY.TabIndex = 9
        '
        'jX
        '
        Me.jX.DecimalPlaces = 1
        Me.jX.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jX.Location = New System.Drawing.Point(218, 6)
        Me.jX.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.jX.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.jX.Minimum = New Decimal(New Integer() {100000000, 0, 0, -2147483648})
        Me.jX.Name = "jX"
        Me.jX.Size = New System.Drawing.Size(134, 37)
        Me.jX.TabIndex = 8
        '
        'panelUbicacion
        '
        Me.panelUbicacion.Controls.Add(Me.Label1)
        Me.panelUbicacion.Controls.Add(Me.TextBox1)
        Me.panelUbicacion.Controls.Add(Me.jSolo)
        Me.panelUbicacion.Controls.Add(Me.jCheckMuestraFRGrabada)
        Me.panelUbicacion.Controls.Add(Me.jGrabaMemoria)
        Me.panelUbicacion.Controls.Add(Me.jColorButton)
        Me.panelUbicacion.Controls.Add(Me.jSet)
        Me.panelUbicacion.Controls.Add(Me.jBotonLocate)
        Me.panelUbicacion.Controls.Add(Me.jX)
        Me.panelUbicacion.Controls.Add(Me.jOn)
        Me.panelUbicacion.Controls.Add(Me.jY)
        Me.panelUbicacion.Controls.Add(Me.jZ)
        Me.panelUbicacion.Location = New System.Drawing.Point(6, 6)
        Me.panelUbicacion.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.panelUbicacion.Name = "panelUbicacion"
        Me.panelUbicacion.Size = New System.Drawing.Size(1192, 54)
        Me.panelUbicacion.TabIndex = 13
        '
        'jSolo
        '
        Me.jSolo.Location = New System.Drawing.Point(142, 6)
        Me.jSolo.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.jSolo.Name = "jSolo"
        Me.jSolo.Size = New System.Drawing.Size(64, 42)
        Me.jSolo.TabIndex = 15
        Me.jSolo.Text = "S"
        Me.jSolo.UseVisualStyleBackColor = True
        '
        'jCheckMuestraFRGrabada
        '
        Me.jCheckMuestraFRGrabada.AutoSize = True
        Me.jCheckMuestraFRGrabada.Location = New System.Drawing.Point(948, 15)
        Me.jCheckMuestraFRGrabada.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.jCheckMuestraFRGrabada.Name = "jCheckMuestraFRGrabada"
        Me.jCheckMuestraFRGrabada.Size = New System.Drawing.Size(28, 27)
        Me.jCheckMuestraFRGrabada.TabIndex = 15
        Me.jCheckMuestraFRGrabada.UseVisualStyleBackColor = True
        '
        'jGrabaMemoria
        '
        Me.jGrabaMemoria.BackColor = System.Drawing.SystemColors.Control
        Me.jGrabaMemoria.Location = New System.Drawing.Point(884, 6)
        Me.jGrabaMemoria.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.jGrabaMemoria.Name = "jGrabaMemoria"
        Me.jGrabaMemoria.Size = New System.Drawing.Size(52, 44)
        Me.jGrabaMemoria.TabIndex = 2048
        Me.jGrabaMemoria.Tag = "1"
        Me.jGrabaMemoria.Text = "R"
        Me.jGrabaMemoria.UseVisualStyleBackColor = False
        '
        'jColorButton
        '
        Me.jColorButton.BackColor = System.Drawing.SystemColors.Control
        Me.jColorButton.Location = New System.Drawing.Point(820, 6)
        Me.jColorButton.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.jColorButton.Name = "jColorButton"
        Me.jColorButton.Size = New System.Drawing.Size(52, 44)
        Me.jColorButton.TabIndex = 2047
        Me.jColorButton.Tag = "1"
        Me.jColorButton.UseVisualStyleBackColor = False
        '
        'jBotonLocate
        '
        Me.jBotonLocate.Location = New System.Drawing.Point(656, 6)
        Me.jBotonLocate.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.jBotonLocate.Name = "jBotonLocate"
        Me.jBotonLocate.Size = New System.Drawing.Size(152, 42)
        Me.jBotonLocate.TabIndex = 15
        Me.jBotonLocate.Text = "Locate"
        Me.jBotonLocate.UseVisualStyleBackColor = True
        '
        'panelActions
        '
        Me.panelActions.Controls.Add(Me.jLabelActions)
        Me.panelActions.Location = New System.Drawing.Point(40, 123)
        Me.panelActions.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.panelActions.Name = "panelActions"
        Me.panelActions.Size = New System.Drawing.Size(400, 54)
        Me.panelActions.TabIndex = 14
        '
        'jLabelActions
        '
        Me.jLabelActions.AutoSize = True
        Me.jLabelActions.Location = New System.Drawing.Point(16, 15)
        Me.jLabelActions.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.jLabelActions.Name = "jLabelActions"
        Me.jLabelActions.Size = New System.Drawing.Size(24, 25)
        Me.jLabelActions.TabIndex = 16
        Me.jLabelActions.Text = "1"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(1052, 12)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(100, 31)
        Me.TextBox1.TabIndex = 2050
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(994, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 25)
        Me.Label1.TabIndex = 2051
        Me.Label1.Text = "SPL"
        '
        'Control_Microfono
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(12.0!, 25.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.panelActions)
        Me.Controls.Add(Me.panelUbicacion)
        Me.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.Name = "Control_Microfono"
        Me.Size = New System.Drawing.Size(1204, 575)
        CType(Me.jZ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.jY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.jX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelUbicacion.ResumeLayout(False)
        Me.panelUbicacion.PerformLayout()
        Me.panelActions.ResumeLayout(False)
        Me.panelActions.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents jSet As System.Windows.Forms.Button
    Friend WithEvents jOn As System.Windows.Forms.CheckBox
    Friend WithEvents jZ As System.Windows.Forms.NumericUpDown
    Friend WithEvents jY As System.Windows.Forms.NumericUpDown
    Friend WithEvents jX As System.Windows.Forms.NumericUpDown
    Friend WithEvents panelUbicacion As System.Windows.Forms.Panel
    Friend WithEvents panelActions As System.Windows.Forms.Panel
    Friend WithEvents jLabelActions As System.Windows.Forms.Label
    Friend WithEvents jBotonLocate As System.Windows.Forms.Button
    Friend WithEvents jColorButton As System.Windows.Forms.Button
    Friend WithEvents jCheckMuestraFRGrabada As System.Windows.Forms.CheckBox
    Friend WithEvents jGrabaMemoria As System.Windows.Forms.Button
    Friend WithEvents jSolo As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox

End Class
