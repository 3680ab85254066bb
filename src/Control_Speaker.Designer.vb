<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Control_Speaker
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
        Me.components = New System.ComponentModel.Container()
        Me.panelubicacion = New System.Windows.Forms.Panel()
        Me.jSelect = New System.Windows.Forms.Button()
        Me.jOn = New System.Windows.Forms.CheckBox()
        Me.jSolo = New System.Windows.Forms.Button()
        Me.jMute = New System.Windows.Forms.Button()
        Me.jInv = New System.Windows.Forms.CheckBox()
        Me.jX = New System.Windows.Forms.NumericUpDown()
        Me.jY = New System.Windows.Forms.NumericUpDown()
        Me.jZ = New System.Windows.Forms.NumericUpDown()
        Me.panelmodelo = New System.Windows.Forms.Panel()
        Me.jModelo = New System.Windows.Forms.ComboBox()
        Me.panelrotacion = New System.Windows.Forms.Panel()
        Me.jRotacionZ = New System.Windows.Forms.NumericUpDown()
        Me.jInclinacionY = New System.Windows.Forms.NumericUpDown()
        Me.jSpinX = New System.Windows.Forms.NumericUpDown()
        Me.panelprocess = New System.Windows.Forms.Panel()
        Me.jGain = New System.Windows.Forms.NumericUpDown()
        Me.jDelay = New System.Windows.Forms.NumericUpDown()
        Me.jLayer = New System.Windows.Forms.ComboBox()
        Me.jOpciones = New System.Windows.Forms.Button()
        Me.panelcrossover = New System.Windows.Forms.Panel()
        Me.jLabelCrossover = New System.Windows.Forms.Label()
        Me.jCrossoverOn = New System.Windows.Forms.CheckBox()
        Me.jGlobal = New System.Windows.Forms.CheckBox()
        Me.jFrecuencia = New System.Windows.Forms.NumericUpDown()
        Me.jTipo = New System.Windows.Forms.ComboBox()
        Me.jPendiente = New System.Windows.Forms.ComboBox()
        Me.jPanelFlotante = New System.Windows.Forms.Panel()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteToMultipleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LocateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.panelubicacion.SuspendLayout()
        Me.panelmodelo.SuspendLayout()
        Me.panelrotacion.SuspendLayout()
        Me.panelprocess.SuspendLayout()
        Me.panelcrossover.SuspendLayout()
        Me.jPanelFlotante.SuspendLayout()
        CType(Me.jX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.jY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.jZ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.jRotacionZ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.jInclinacionY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.jSpinX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.jGain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.jDelay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.jFrecuencia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'panelubicacion
        '
        Me.panelubicacion.Controls.Add(Me.jSelect)
        Me.panelubicacion.Controls.Add(Me.jOn)
        Me.panelubicacion.Controls.Add(Me.jSolo)
        Me.panelubicacion.Controls.Add(Me.jMute)
        Me.panelubicacion.Controls.Add(Me.jInv)
        Me.panelubicacion.Controls.Add(Me.jX)
        Me.panelubicacion.Controls.Add(Me.jY)
        Me.panelubicacion.Controls.Add(Me.jZ)
        Me.panelubicacion.Controls.Add(Me.panelmodelo)
        Me.panelubicacion.Controls.Add(Me.panelrotacion)
        Me.panelubicacion.Controls.Add(Me.panelprocess)
        Me.panelubicacion.Controls.Add(Me.jLayer)
        Me.panelubicacion.Controls.Add(Me.jOpciones)
        Me.panelubicacion.Location = New System.Drawing.Point(6, 6)
        Me.panelubicacion.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.panelubicacion.Name = "panelubicacion"
        Me.panelubicacion.Size = New System.Drawing.Size(2080, 54)
        Me.panelubicacion.TabIndex = 0
        '
        'jSelect
        '
        Me.jSelect.Location = New System.Drawing.Point(6, 6)
        Me.jSelect.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.jSelect.Name = "jSelect"
        Me.jSelect.Size = New System.Drawing.Size(90, 42)
        Me.jSelect.TabIndex = 0
        Me.jSelect.Text = "1"
        Me.jSelect.UseVisualStyleBackColor = True
        '
        'jOn
        '
        Me.jOn.AutoSize = True
        Me.jOn.Location = New System.Drawing.Point(116, 13)
        Me.jOn.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.jOn.Name = "jOn"
        Me.jOn.Size = New System.Drawing.Size(28, 27)
        Me.jOn.TabIndex = 1
        Me.jOn.UseVisualStyleBackColor = True
        '
        'jSolo
        '
        Me.jSolo.Location = New System.Drawing.Point(160, 6)
        Me.jSolo.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.jSolo.Name = "jSolo"
        Me.jSolo.Size = New System.Drawing.Size(52, 42)
        Me.jSolo.TabIndex = 2
        Me.jSolo.Text = "S"
        Me.jSolo.UseVisualStyleBackColor = True
        '
        'jMute
        '
        Me.jMute.Location = New System.Drawing.Point(218, 6)
        Me.jMute.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.jMute.Name = "jMute"
        Me.jMute.Size = New System.Drawing.Size(52, 42)
        Me.jMute.TabIndex = 3
        Me.jMute.Text = "M"
        Me.jMute.UseVisualStyleBackColor = True
        '
        'jInv
        '
        Me.jInv.AutoSize = True
        Me.jInv.Location = New System.Drawing.Point(296, 13)
        Me.jInv.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.jInv.Name = "jInv"
        Me.jInv.Size = New System.Drawing.Size(28, 27)
        Me.jInv.TabIndex = 4
        Me.jInv.UseVisualStyleBackColor = True
        '
        'jX
        '
        Me.jX.DecimalPlaces = 1
        Me.jX.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jX.Location = New System.Drawing.Point(350, 6)
        Me.jX.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.jX.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.jX.Minimum = New Decimal(New Integer() {100000000, 0, 0, -2147483648})
        Me.jX.Name = "jX"
        Me.jX.Size = New System.Drawing.Size(134, 37)
        Me.jX.TabIndex = 5
        '
        'jY
        '
        Me.jY.DecimalPlaces = 1
        Me.jY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jY.Location = New System.Drawing.Point(496, 6)
        Me.jY.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.jY.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.jY.Minimum = New Decimal(New Integer() {100000000, 0, 0, -2147483648})
        Me.jY.Name = "jY"
        Me.jY.Size = New System.Drawing.Size(134, 37)
        Me.jY.TabIndex = 6
        '
        'jZ
        '
        Me.jZ.DecimalPlaces = 1
        Me.jZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jZ.Location = New System.Drawing.Point(642, 6)
        Me.jZ.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.jZ.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.jZ.Minimum = New Decimal(New Integer() {100000000, 0, 0, -2147483648})
        Me.jZ.Name = "jZ"
        Me.jZ.Size = New System.Drawing.Size(134, 37)
        Me.jZ.TabIndex = 7
        '
        'panelmodelo
        '
        Me.panelmodelo.Controls.Add(Me.jModelo)
        Me.panelmodelo.Location = New System.Drawing.Point(790, 0)
        Me.panelmodelo.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.panelmodelo.Name = "panelmodelo"
        Me.panelmodelo.Size = New System.Drawing.Size(256, 54)
        Me.panelmodelo.TabIndex = 7
        '
        'jModelo
        '
        Me.jModelo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.jModelo.FormattingEnabled = True
        Me.jModelo.Location = New System.Drawing.Point(6, 6)
        Me.jModelo.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.jModelo.Name = "jModelo"
        Me.jModelo.Size = New System.Drawing.Size(244, 33)
        Me.jModelo.TabIndex = 0
        '
        'panelrotacion
        '
        Me.panelrotacion.Controls.Add(Me.jRotacionZ)
        Me.panelrotacion.Controls.Add(Me.jInclinacionY)
        Me.panelrotacion.Controls.Add(Me.jSpinX)
        Me.panelrotacion.Location = New System.Drawing.Point(1046, 0)
        Me.panelrotacion.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.panelrotacion.Name = "panelrotacion"
        Me.panelrotacion.Size = New System.Drawing.Size(438, 54)
        Me.panelrotacion.TabIndex = 8
        '
        'jRotacionZ
        '
        Me.jRotacionZ.DecimalPlaces = 1
        Me.jRotacionZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jRotacionZ.Location = New System.Drawing.Point(6, 6)
        Me.jRotacionZ.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.jRotacionZ.Maximum = New Decimal(New Integer() {360, 0, 0, 0})
        Me.jRotacionZ.Minimum = New Decimal(New Integer() {360, 0, 0, -2147483648})
        Me.jRotacionZ.Name = "jRotacionZ"
        Me.jRotacionZ.Size = New System.Drawing.Size(134, 37)
        Me.jRotacionZ.TabIndex = 0
        '
        'jInclinacionY
        '
        Me.jInclinacionY.DecimalPlaces = 1
        Me.jInclinacionY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jInclinacionY.Location = New System.Drawing.Point(152, 6)
        Me.jInclinacionY.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.jInclinacionY.Maximum = New Decimal(New Integer() {360, 0, 0, 0})
        Me.jInclinacionY.Minimum = New Decimal(New Integer() {360, 0, 0, -2147483648})
        Me.jInclinacionY.Name = "jInclinacionY"
        Me.jInclinacionY.Size = New System.Drawing.Size(134, 37)
        Me.jInclinacionY.TabIndex = 1
        '
        'jSpinX
        '
        Me.jSpinX.DecimalPlaces = 1
        Me.jSpinX.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jSpinX.Location = New System.Drawing.Point(298, 6)
        Me.jSpinX.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.jSpinX.Maximum = New Decimal(New Integer() {360, 0, 0, 0})
        Me.jSpinX.Minimum = New Decimal(New Integer() {360, 0, 0, -2147483648})
        Me.jSpinX.Name = "jSpinX"
        Me.jSpinX.Size = New System.Drawing.Size(134, 37)
        Me.jSpinX.TabIndex = 2
        '
        'panelprocess
        '
        Me.panelprocess.Controls.Add(Me.jGain)
        Me.panelprocess.Controls.Add(Me.jDelay)
        Me.panelprocess.Location = New System.Drawing.Point(1484, 0)
        Me.panelprocess.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.panelprocess.Name = "panelprocess"
        Me.panelprocess.Size = New System.Drawing.Size(260, 54)
        Me.panelprocess.TabIndex = 9
        '
        'jGain
        '
        Me.jGain.DecimalPlaces = 1
        Me.jGain.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jGain.Location = New System.Drawing.Point(6, 6)
        Me.jGain.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.jGain.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.jGain.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.jGain.Name = "jGain"
        Me.jGain.Size = New System.Drawing.Size(118, 37)
        Me.jGain.TabIndex = 0
        '
        'jDelay
        '
        Me.jDelay.DecimalPlaces = 2
        Me.jDelay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jDelay.Location = New System.Drawing.Point(136, 6)
        Me.jDelay.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.jDelay.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.jDelay.Name = "jDelay"
        Me.jDelay.Size = New System.Drawing.Size(118, 37)
        Me.jDelay.TabIndex = 1
        '
        'jLayer
        '
        Me.jLayer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.jLayer.FormattingEnabled = True
        Me.jLayer.Location = New System.Drawing.Point(1750, 6)
        Me.jLayer.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.jLayer.Name = "jLayer"
        Me.jLayer.Size = New System.Drawing.Size(236, 33)
        Me.jLayer.TabIndex = 10
        '
        'jOpciones
        '
        Me.jOpciones.Location = New System.Drawing.Point(2000, 6)
        Me.jOpciones.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.jOpciones.Name = "jOpciones"
        Me.jOpciones.Size = New System.Drawing.Size(64, 42)
        Me.jOpciones.TabIndex = 11
        Me.jOpciones.Text = "..."
        Me.jOpciones.UseVisualStyleBackColor = True
        '
        'panelcrossover
        '
        Me.panelcrossover.Controls.Add(Me.jLabelCrossover)
        Me.panelcrossover.Controls.Add(Me.jCrossoverOn)
        Me.panelcrossover.Controls.Add(Me.jGlobal)
        Me.panelcrossover.Controls.Add(Me.jFrecuencia)
        Me.panelcrossover.Controls.Add(Me.jTipo)
        Me.panelcrossover.Controls.Add(Me.jPendiente)
        Me.panelcrossover.Location = New System.Drawing.Point(6, 66)
        Me.panelcrossover.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.panelcrossover.Name = "panelcrossover"
        Me.panelcrossover.Size = New System.Drawing.Size(900, 54)
        Me.panelcrossover.TabIndex = 1
        '
        'jLabelCrossover
        '
        Me.jLabelCrossover.AutoSize = True
        Me.jLabelCrossover.Location = New System.Drawing.Point(16, 15)
        Me.jLabelCrossover.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.jLabelCrossover.Name = "jLabelCrossover"
        Me.jLabelCrossover.Size = New System.Drawing.Size(24, 25)
        Me.jLabelCrossover.TabIndex = 0
        Me.jLabelCrossover.Text = "1"
        '
        'jCrossoverOn
        '
        Me.jCrossoverOn.AutoSize = True
        Me.jCrossoverOn.Location = New System.Drawing.Point(100, 13)
        Me.jCrossoverOn.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.jCrossoverOn.Name = "jCrossoverOn"
        Me.jCrossoverOn.Size = New System.Drawing.Size(60, 27)
        Me.jCrossoverOn.TabIndex = 1
        Me.jCrossoverOn.Text = "On"
        Me.jCrossoverOn.UseVisualStyleBackColor = True
        '
        'jGlobal
        '
        Me.jGlobal.AutoSize = True
        Me.jGlobal.Location = New System.Drawing.Point(200, 13)
        Me.jGlobal.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.jGlobal.Name = "jGlobal"
        Me.jGlobal.Size = New System.Drawing.Size(96, 27)
        Me.jGlobal.TabIndex = 2
        Me.jGlobal.Text = "Global"
        Me.jGlobal.UseVisualStyleBackColor = True
        '
        'jFrecuencia
        '
        Me.jFrecuencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jFrecuencia.Location = New System.Drawing.Point(364, 6)
        Me.jFrecuencia.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.jFrecuencia.Maximum = New Decimal(New Integer() {20000, 0, 0, 0})
        Me.jFrecuencia.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.jFrecuencia.Name = "jFrecuencia"
        Me.jFrecuencia.Size = New System.Drawing.Size(150, 37)
        Me.jFrecuencia.TabIndex = 3
        '
        'jTipo
        '
        Me.jTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.jTipo.FormattingEnabled = True
        Me.jTipo.Items.AddRange(New Object() {"Linkwitz-Riley", "Butterworth"})
        Me.jTipo.Location = New System.Drawing.Point(536, 6)
        Me.jTipo.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.jTipo.Name = "jTipo"
        Me.jTipo.Size = New System.Drawing.Size(170, 33)
        Me.jTipo.TabIndex = 4
        '
        'jPendiente
        '
        Me.jPendiente.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.jPendiente.FormattingEnabled = True
        Me.jPendiente.Items.AddRange(New Object() {"6", "12", "18", "24"})
        Me.jPendiente.Location = New System.Drawing.Point(712, 6)
        Me.jPendiente.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.jPendiente.Name = "jPendiente"
        Me.jPendiente.Size = New System.Drawing.Size(120, 33)
        Me.jPendiente.TabIndex = 5
        '
        'jPanelFlotante
        '
        Me.jPanelFlotante.Location = New System.Drawing.Point(6, 132)
        Me.jPanelFlotante.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.jPanelFlotante.Name = "jPanelFlotante"
        Me.jPanelFlotante.Size = New System.Drawing.Size(2120, 120)
        Me.jPanelFlotante.TabIndex = 2
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyToolStripMenuItem, Me.PasteToolStripMenuItem, Me.PasteToMultipleToolStripMenuItem, Me.ResetToolStripMenuItem, Me.LocateToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(260, 164)
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(259, 32)
        Me.CopyToolStripMenuItem.Text = "Copy"
        '
        'PasteToolStripMenuItem
        '
        Me.PasteToolStripMenuItem.Name = "PasteToolStripMenuItem"
        Me.PasteToolStripMenuItem.Size = New System.Drawing.Size(259, 32)
        Me.PasteToolStripMenuItem.Text = "Paste"
        '
        'PasteToMultipleToolStripMenuItem
        '
        Me.PasteToMultipleToolStripMenuItem.Name = "PasteToMultipleToolStripMenuItem"
        Me.PasteToMultipleToolStripMenuItem.Size = New System.Drawing.Size(259, 32)
        Me.PasteToMultipleToolStripMenuItem.Text = "Paste to selected"
        '
        'ResetToolStripMenuItem
        '
        Me.ResetToolStripMenuItem.Name = "ResetToolStripMenuItem"
        Me.ResetToolStripMenuItem.Size = New System.Drawing.Size(259, 32)
        Me.ResetToolStripMenuItem.Text = "Reset (and selected)"
        '
        'LocateToolStripMenuItem
        '
        Me.LocateToolStripMenuItem.Name = "LocateToolStripMenuItem"
        Me.LocateToolStripMenuItem.Size = New System.Drawing.Size(259, 32)
        Me.LocateToolStripMenuItem.Text = "Locate"
        '
        'Control_Speaker
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(12.0!, 25.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.panelubicacion)
        Me.Controls.Add(Me.panelcrossover)
        Me.Controls.Add(Me.jPanelFlotante)
        Me.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.Name = "Control_Speaker"
        Me.Size = New System.Drawing.Size(2140, 260)
        CType(Me.jX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.jY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.jZ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.jRotacionZ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.jInclinacionY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.jSpinX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.jGain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.jDelay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.jFrecuencia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.panelubicacion.ResumeLayout(False)
        Me.panelubicacion.PerformLayout()
        Me.panelmodelo.ResumeLayout(False)
        Me.panelmodelo.PerformLayout()
        Me.panelrotacion.ResumeLayout(False)
        Me.panelrotacion.PerformLayout()
        Me.panelprocess.ResumeLayout(False)
        Me.panelprocess.PerformLayout()
        Me.panelcrossover.ResumeLayout(False)
        Me.panelcrossover.PerformLayout()
        Me.jPanelFlotante.ResumeLayout(False)
        Me.jPanelFlotante.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panelubicacion As System.Windows.Forms.Panel
    Friend WithEvents jSelect As System.Windows.Forms.Button
    Friend WithEvents jOn As System.Windows.Forms.CheckBox
    Friend WithEvents jSolo As System.Windows.Forms.Button
    Friend WithEvents jMute As System.Windows.Forms.Button
    Friend WithEvents jInv As System.Windows.Forms.CheckBox
    Friend WithEvents jX As System.Windows.Forms.NumericUpDown
    Friend WithEvents jY As System.Windows.Forms.NumericUpDown
    Friend WithEvents jZ As System.Windows.Forms.NumericUpDown
    Friend WithEvents panelmodelo As System.Windows.Forms.Panel
    Friend WithEvents jModelo As System.Windows.Forms.ComboBox
    Friend WithEvents panelrotacion As System.Windows.Forms.Panel
    Friend WithEvents jRotacionZ As System.Windows.Forms.NumericUpDown
    Friend WithEvents jInclinacionY As System.Windows.Forms.NumericUpDown
    Friend WithEvents jSpinX As System.Windows.Forms.NumericUpDown
    Friend WithEvents panelprocess As System.Windows.Forms.Panel
    Friend WithEvents jGain As System.Windows.Forms.NumericUpDown
    Friend WithEvents jDelay As System.Windows.Forms.NumericUpDown
    Friend WithEvents jLayer As System.Windows.Forms.ComboBox
    Friend WithEvents jOpciones As System.Windows.Forms.Button
    Friend WithEvents panelcrossover As System.Windows.Forms.Panel
    Friend WithEvents jLabelCrossover As System.Windows.Forms.Label
    Friend WithEvents jCrossoverOn As System.Windows.Forms.CheckBox
    Friend WithEvents jGlobal As System.Windows.Forms.CheckBox
    Friend WithEvents jFrecuencia As System.Windows.Forms.NumericUpDown
    Friend WithEvents jTipo As System.Windows.Forms.ComboBox
    Friend WithEvents jPendiente As System.Windows.Forms.ComboBox
    Friend WithEvents jPanelFlotante As System.Windows.Forms.Panel
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteToMultipleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ResetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LocateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
