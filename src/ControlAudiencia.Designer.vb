<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ControlAudiencia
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
        Me.components = New System.ComponentModel.Container
        Me.jSet = New System.Windows.Forms.Button
        Me.jZ = New System.Windows.Forms.NumericUpDown
        Me.jY = New System.Windows.Forms.NumericUpDown
        Me.jX = New System.Windows.Forms.NumericUpDown
        Me.jCopyButton = New System.Windows.Forms.Button
        Me.jPasteButton = New System.Windows.Forms.Button
        Me.jName = New System.Windows.Forms.TextBox
        Me.jOn = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label409 = New System.Windows.Forms.Label
        Me.Label206 = New System.Windows.Forms.Label
        Me.Label207 = New System.Windows.Forms.Label
        Me.Label237 = New System.Windows.Forms.Label
        Me.Button393 = New System.Windows.Forms.Button
        Me.Label208 = New System.Windows.Forms.Label
        Me.Label212 = New System.Windows.Forms.Label
        Me.jPerspective = New System.Windows.Forms.ComboBox
        Me.jRotacionZ = New System.Windows.Forms.NumericUpDown
        Me.Label410 = New System.Windows.Forms.Label
        Me.jAncho1 = New System.Windows.Forms.NumericUpDown
        Me.jAncho2 = New System.Windows.Forms.NumericUpDown
        Me.jInclinationY = New System.Windows.Forms.NumericUpDown
        Me.jL = New System.Windows.Forms.NumericUpDown
        Me.jLockAnchos = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.panel_de_ubicacion = New System.Windows.Forms.Panel
        Me.jH = New System.Windows.Forms.NumericUpDown
        Me.jLayer = New System.Windows.Forms.ComboBox
        Me.jSelect = New System.Windows.Forms.Button
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PasteToMultipleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ResetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LocateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MirrorToXToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MirrorToYToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TranparencyToogleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.jSolo = New System.Windows.Forms.Button
        Me.jColorButton = New System.Windows.Forms.Button
        Me.jBotonLocate = New System.Windows.Forms.Button
        Me.panel_de_dimensiones = New System.Windows.Forms.Panel
        Me.jlabel_de_n_para_properties = New System.Windows.Forms.Label
        Me.panel_de_rotacion = New System.Windows.Forms.Panel
        Me.jlabel_para_n_rotacion = New System.Windows.Forms.Label
        Me.panelActions = New System.Windows.Forms.Panel
        Me.jLabelActions = New System.Windows.Forms.Label
        CType(Me.jZ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.jY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.jX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.jRotacionZ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.jAncho1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.jAncho2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.jInclinationY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.jL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panel_de_ubicacion.SuspendLayout()
        CType(Me.jH, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.panel_de_dimensiones.SuspendLayout()
        Me.panel_de_rotacion.SuspendLayout()
        Me.panelActions.SuspendLayout()
        Me.SuspendLayout()
        '
        'jSet
        '
        Me.jSet.BackColor = System.Drawing.SystemColors.Control
        Me.jSet.Location = New System.Drawing.Point(4, 5)
        Me.jSet.Name = "jSet"
        Me.jSet.Size = New System.Drawing.Size(36, 20)
        Me.jSet.TabIndex = 1897
        Me.jSet.Tag = "1"
        Me.jSet.Text = "1"
        Me.jSet.UseVisualStyleBackColor = False
        '
        'jZ
        '
        Me.jZ.DecimalPlaces = 1
        Me.jZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jZ.Location = New System.Drawing.Point(228, 3)
        Me.jZ.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.jZ.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147483648})
        Me.jZ.Name = "jZ"
        Me.jZ.Size = New System.Drawing.Size(57, 22)
        Me.jZ.TabIndex = 1895
        Me.jZ.Tag = "1"
        '
        'jY
        '
        Me.jY.DecimalPlaces = 1
        Me.jY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jY.Location = New System.Drawing.Point(166, 3)
        Me.jY.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.jY.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147483648})
        Me.jY.Name = "jY"
        Me.jY.Size = New System.Drawing.Size(57, 22)
        Me.jY.TabIndex = 1894
        Me.jY.Tag = "1"
        '
        'jX
        '
        Me.jX.DecimalPlaces = 1
        Me.jX.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jX.Location = New System.Drawing.Point(103, 3)
        Me.jX.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.jX.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147483648})
        Me.jX.Name = "jX"
        Me.jX.Size = New System.Drawing.Size(57, 22)
        Me.jX.TabIndex = 1893
        Me.jX.Tag = "1"
        '
        'jCopyButton
        '
        Me.jCopyButton.Location = New System.Drawing.Point(122, 4)
        Me.jCopyButton.Name = "jCopyButton"
        Me.jCopyButton.Size = New System.Drawing.Size(26, 23)
        Me.jCopyButton.TabIndex = 1896
        Me.jCopyButton.Tag = "1"
        Me.jCopyButton.Text = "C"
        Me.jCopyButton.UseVisualStyleBackColor = True
        '
        'jPasteButton
        '
        Me.jPasteButton.Location = New System.Drawing.Point(154, 4)
        Me.jPasteButton.Name = "jPasteButton"
        Me.jPasteButton.Size = New System.Drawing.Size(26, 23)
        Me.jPasteButton.TabIndex = 1898
        Me.jPasteButton.Tag = "1"
        Me.jPasteButton.Text = "P"
        Me.jPasteButton.UseVisualStyleBackColor = True
        '
        'jName
        '
        Me.jName.Location = New System.Drawing.Point(291, 4)
        Me.jName.MaxLength = 30000
        Me.jName.Name = "jName"
        Me.jName.Size = New System.Drawing.Size(108, 20)
        Me.jName.TabIndex = 1899
        Me.jName.Tag = "1"
        '
        'jOn
        '
        Me.jOn.AutoSize = True
        Me.jOn.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jOn.Location = New System.Drawing.Point(46, 9)
        Me.jOn.Name = "jOn"
        Me.jOn.Size = New System.Drawing.Size(15, 14)
        Me.jOn.TabIndex = 1892
        Me.jOn.Tag = "1"
        Me.jOn.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(53, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(14, 13)
        Me.Label1.TabIndex = 1900
        Me.Label1.Text = "X"
        '
        'Label409
        '
        Me.Label409.AutoSize = True
        Me.Label409.Location = New System.Drawing.Point(874, 20)
        Me.Label409.Name = "Label409"
        Me.Label409.Size = New System.Drawing.Size(31, 13)
        Me.Label409.TabIndex = 2036
        Me.Label409.Text = "Lock"
        '
        'Label206
        '
        Me.Label206.AutoSize = True
        Me.Label206.Location = New System.Drawing.Point(640, 20)
        Me.Label206.Name = "Label206"
        Me.Label206.Size = New System.Drawing.Size(13, 13)
        Me.Label206.TabIndex = 2025
        Me.Label206.Text = "L"
        '
        'Label207
        '
        Me.Label207.AutoSize = True
        Me.Label207.Location = New System.Drawing.Point(502, 20)
        Me.Label207.Name = "Label207"
        Me.Label207.Size = New System.Drawing.Size(55, 13)
        Me.Label207.TabIndex = 2026
        Me.Label207.Text = "Inclination"
        '
        'Label237
        '
        Me.Label237.AutoSize = True
        Me.Label237.Location = New System.Drawing.Point(797, 20)
        Me.Label237.Name = "Label237"
        Me.Label237.Size = New System.Drawing.Size(44, 13)
        Me.Label237.TabIndex = 2033
        Me.Label237.Text = "Width 2"
        '
        'Button393
        '
        Me.Button393.BackColor = System.Drawing.SystemColors.Control
        Me.Button393.Location = New System.Drawing.Point(11, 96)
        Me.Button393.Name = "Button393"
        Me.Button393.Size = New System.Drawing.Size(28, 20)
        Me.Button393.TabIndex = 2037
        Me.Button393.Tag = "1"
        Me.Button393.Text = "1"
        Me.Button393.UseVisualStyleBackColor = False
        '
        'Label208
        '
        Me.Label208.AutoSize = True
        Me.Label208.Location = New System.Drawing.Point(710, 21)
        Me.Label208.Name = "Label208"
        Me.Label208.Size = New System.Drawing.Size(44, 13)
        Me.Label208.TabIndex = 2027
        Me.Label208.Text = "Width 1"
        '
        'Label212
        '
        Me.Label212.AutoSize = True
        Me.Label212.Location = New System.Drawing.Point(565, 20)
        Me.Label212.Name = "Label212"
        Me.Label212.Size = New System.Drawing.Size(50, 13)
        Me.Label212.TabIndex = 2028
        Me.Label212.Text = "Rotación"
        '
        'jPerspective
        '
        Me.jPerspective.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jPerspective.FormattingEnabled = True
        Me.jPerspective.Items.AddRange(New Object() {"Normal", "Inverted"})
        Me.jPerspective.Location = New System.Drawing.Point(346, 3)
        Me.jPerspective.Name = "jPerspective"
        Me.jPerspective.Size = New System.Drawing.Size(75, 23)
        Me.jPerspective.TabIndex = 2038
        Me.jPerspective.Tag = "1"
        Me.jPerspective.Text = "Normal"
        Me.jPerspective.Visible = False
        '
        'jRotacionZ
        '
        Me.jRotacionZ.DecimalPlaces = 1
        Me.jRotacionZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jRotacionZ.Location = New System.Drawing.Point(562, 3)
        Me.jRotacionZ.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.jRotacionZ.Minimum = New Decimal(New Integer() {10000000, 0, 0, -2147483648})
        Me.jRotacionZ.Name = "jRotacionZ"
        Me.jRotacionZ.Size = New System.Drawing.Size(57, 22)
        Me.jRotacionZ.TabIndex = 2032
        Me.jRotacionZ.Tag = "1"
        '
        'Label410
        '
        Me.Label410.AutoSize = True
        Me.Label410.Location = New System.Drawing.Point(336, 131)
        Me.Label410.Name = "Label410"
        Me.Label410.Size = New System.Drawing.Size(63, 13)
        Me.Label410.TabIndex = 2039
        Me.Label410.Text = "Perspective"
        '
        'jAncho1
        '
        Me.jAncho1.DecimalPlaces = 1
        Me.jAncho1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jAncho1.Location = New System.Drawing.Point(692, 2)
        Me.jAncho1.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.jAncho1.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147483648})
        Me.jAncho1.Name = "jAncho1"
        Me.jAncho1.Size = New System.Drawing.Size(65, 22)
        Me.jAncho1.TabIndex = 2031
        Me.jAncho1.Tag = "1"
        Me.jAncho1.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'jAncho2
        '
        Me.jAncho2.DecimalPlaces = 1
        Me.jAncho2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jAncho2.Location = New System.Drawing.Point(763, 2)
        Me.jAncho2.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.jAncho2.Minimum = New Decimal(New Integer() {100000, 0, 0, -2147483648})
        Me.jAncho2.Name = "jAncho2"
        Me.jAncho2.Size = New System.Drawing.Size(65, 22)
        Me.jAncho2.TabIndex = 2034
        Me.jAncho2.Tag = "1"
        Me.jAncho2.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'jInclinationY
        '
        Me.jInclinationY.DecimalPlaces = 1
        Me.jInclinationY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jInclinationY.Location = New System.Drawing.Point(499, 4)
        Me.jInclinationY.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.jInclinationY.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.jInclinationY.Name = "jInclinationY"
        Me.jInclinationY.Size = New System.Drawing.Size(57, 22)
        Me.jInclinationY.TabIndex = 2030
        Me.jInclinationY.Tag = "1"
        '
        'jL
        '
        Me.jL.DecimalPlaces = 1
        Me.jL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jL.Location = New System.Drawing.Point(625, 2)
        Me.jL.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.jL.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147483648})
        Me.jL.Name = "jL"
        Me.jL.Size = New System.Drawing.Size(61, 22)
        Me.jL.TabIndex = 2029
        Me.jL.Tag = "1"
        Me.jL.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'jLockAnchos
        '
        Me.jLockAnchos.AutoSize = True
        Me.jLockAnchos.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jLockAnchos.Location = New System.Drawing.Point(840, 6)
        Me.jLockAnchos.Name = "jLockAnchos"
        Me.jLockAnchos.Size = New System.Drawing.Size(15, 14)
        Me.jLockAnchos.TabIndex = 2035
        Me.jLockAnchos.Tag = "1"
        Me.jLockAnchos.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(178, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(14, 13)
        Me.Label2.TabIndex = 2040
        Me.Label2.Text = "X"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(250, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(14, 13)
        Me.Label3.TabIndex = 2041
        Me.Label3.Text = "X"
        '
        'panel_de_ubicacion
        '
        Me.panel_de_ubicacion.Controls.Add(Me.jH)
        Me.panel_de_ubicacion.Controls.Add(Me.jLayer)
        Me.panel_de_ubicacion.Controls.Add(Me.jSelect)
        Me.panel_de_ubicacion.Controls.Add(Me.jSolo)
        Me.panel_de_ubicacion.Controls.Add(Me.jColorButton)
        Me.panel_de_ubicacion.Controls.Add(Me.jL)
        Me.panel_de_ubicacion.Controls.Add(Me.jLockAnchos)
        Me.panel_de_ubicacion.Controls.Add(Me.jInclinationY)
        Me.panel_de_ubicacion.Controls.Add(Me.jAncho2)
        Me.panel_de_ubicacion.Controls.Add(Me.jRotacionZ)
        Me.panel_de_ubicacion.Controls.Add(Me.jAncho1)
        Me.panel_de_ubicacion.Controls.Add(Me.jSet)
        Me.panel_de_ubicacion.Controls.Add(Me.jOn)
        Me.panel_de_ubicacion.Controls.Add(Me.jName)
        Me.panel_de_ubicacion.Controls.Add(Me.jX)
        Me.panel_de_ubicacion.Controls.Add(Me.jY)
        Me.panel_de_ubicacion.Controls.Add(Me.jZ)
        Me.panel_de_ubicacion.Location = New System.Drawing.Point(6, 36)
        Me.panel_de_ubicacion.Name = "panel_de_ubicacion"
        Me.panel_de_ubicacion.Size = New System.Drawing.Size(1085, 30)
        Me.panel_de_ubicacion.TabIndex = 2042
        '
        'jH
        '
        Me.jH.DecimalPlaces = 1
        Me.jH.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jH.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.jH.Location = New System.Drawing.Point(437, 4)
        Me.jH.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.jH.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.jH.Name = "jH"
        Me.jH.Size = New System.Drawing.Size(57, 22)
        Me.jH.TabIndex = 2046
        Me.jH.Tag = "1"
        '
        'jLayer
        '
        Me.jLayer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jLayer.FormattingEnabled = True
        Me.jLayer.Location = New System.Drawing.Point(871, 2)
        Me.jLayer.Name = "jLayer"
        Me.jLayer.Size = New System.Drawing.Size(118, 23)
        Me.jLayer.TabIndex = 5208
        Me.jLayer.Tag = "1"
        '
        'jSelect
        '
        Me.jSelect.ContextMenuStrip = Me.ContextMenuStrip1
        Me.jSelect.Location = New System.Drawing.Point(995, 3)
        Me.jSelect.Name = "jSelect"
        Me.jSelect.Size = New System.Drawing.Size(30, 22)
        Me.jSelect.TabIndex = 2047
        Me.jSelect.UseVisualStyleBackColor = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyToolStripMenuItem, Me.PasteToolStripMenuItem, Me.PasteToMultipleToolStripMenuItem, Me.ResetToolStripMenuItem, Me.LocateToolStripMenuItem, Me.MirrorToXToolStripMenuItem, Me.MirrorToYToolStripMenuItem, Me.TranparencyToogleToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(183, 180)
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.CopyToolStripMenuItem.Text = "Copy"
        '
        'PasteToolStripMenuItem
        '
        Me.PasteToolStripMenuItem.Name = "PasteToolStripMenuItem"
        Me.PasteToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.PasteToolStripMenuItem.Text = "Paste"
        '
        'PasteToMultipleToolStripMenuItem
        '
        Me.PasteToMultipleToolStripMenuItem.Name = "PasteToMultipleToolStripMenuItem"
        Me.PasteToMultipleToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.PasteToMultipleToolStripMenuItem.Text = "Paste to multiple"
        '
        'ResetToolStripMenuItem
        '
        Me.ResetToolStripMenuItem.Name = "ResetToolStripMenuItem"
        Me.ResetToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.ResetToolStripMenuItem.Text = "Reset"
        '
        'LocateToolStripMenuItem
        '
        Me.LocateToolStripMenuItem.Name = "LocateToolStripMenuItem"
        Me.LocateToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.LocateToolStripMenuItem.Text = "Locate"
        '
        'MirrorToXToolStripMenuItem
        '
        Me.MirrorToXToolStripMenuItem.Name = "MirrorToXToolStripMenuItem"
        Me.MirrorToXToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.MirrorToXToolStripMenuItem.Text = "Mirror across X"
        '
        'MirrorToYToolStripMenuItem
        '
        Me.MirrorToYToolStripMenuItem.Name = "MirrorToYToolStripMenuItem"
        Me.MirrorToYToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.MirrorToYToolStripMenuItem.Text = "Mirror across Y"
        '
        'TranparencyToogleToolStripMenuItem
        '
        Me.TranparencyToogleToolStripMenuItem.Name = "TranparencyToogleToolStripMenuItem"
        Me.TranparencyToogleToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.TranparencyToogleToolStripMenuItem.Text = "Transparency toggle"
        '
        'jSolo
        '
        Me.jSolo.BackColor = System.Drawing.SystemColors.Control
        Me.jSolo.Location = New System.Drawing.Point(67, 5)
        Me.jSolo.Name = "jSolo"
        Me.jSolo.Size = New System.Drawing.Size(30, 20)
        Me.jSolo.TabIndex = 2046
        Me.jSolo.Tag = "1"
        Me.jSolo.Text = "S"
        Me.jSolo.UseVisualStyleBackColor = False
        '
        'jColorButton
        '
        Me.jColorButton.BackColor = System.Drawing.SystemColors.Control
        Me.jColorButton.Location = New System.Drawing.Point(405, 2)
        Me.jColorButton.Name = "jColorButton"
        Me.jColorButton.Size = New System.Drawing.Size(26, 23)
        Me.jColorButton.TabIndex = 2046
        Me.jColorButton.Tag = "1"
        Me.jColorButton.UseVisualStyleBackColor = False
        '
        'jBotonLocate
        '
        Me.jBotonLocate.Location = New System.Drawing.Point(965, 146)
        Me.jBotonLocate.Name = "jBotonLocate"
        Me.jBotonLocate.Size = New System.Drawing.Size(30, 22)
        Me.jBotonLocate.TabIndex = 15
        Me.jBotonLocate.Text = "L"
        Me.jBotonLocate.UseVisualStyleBackColor = True
        '
        'panel_de_dimensiones
        '
        Me.panel_de_dimensiones.Controls.Add(Me.jlabel_de_n_para_properties)
        Me.panel_de_dimensiones.Controls.Add(Me.jPerspective)
        Me.panel_de_dimensiones.Location = New System.Drawing.Point(6, 148)
        Me.panel_de_dimensiones.Name = "panel_de_dimensiones"
        Me.panel_de_dimensiones.Size = New System.Drawing.Size(444, 30)
        Me.panel_de_dimensiones.TabIndex = 2043
        '
        'jlabel_de_n_para_properties
        '
        Me.jlabel_de_n_para_properties.AutoSize = True
        Me.jlabel_de_n_para_properties.Location = New System.Drawing.Point(8, 7)
        Me.jlabel_de_n_para_properties.Name = "jlabel_de_n_para_properties"
        Me.jlabel_de_n_para_properties.Size = New System.Drawing.Size(13, 13)
        Me.jlabel_de_n_para_properties.TabIndex = 2045
        Me.jlabel_de_n_para_properties.Text = "1"
        '
        'panel_de_rotacion
        '
        Me.panel_de_rotacion.Controls.Add(Me.jlabel_para_n_rotacion)
        Me.panel_de_rotacion.Location = New System.Drawing.Point(3, 216)
        Me.panel_de_rotacion.Name = "panel_de_rotacion"
        Me.panel_de_rotacion.Size = New System.Drawing.Size(189, 30)
        Me.panel_de_rotacion.TabIndex = 2044
        '
        'jlabel_para_n_rotacion
        '
        Me.jlabel_para_n_rotacion.AutoSize = True
        Me.jlabel_para_n_rotacion.Location = New System.Drawing.Point(11, 9)
        Me.jlabel_para_n_rotacion.Name = "jlabel_para_n_rotacion"
        Me.jlabel_para_n_rotacion.Size = New System.Drawing.Size(13, 13)
        Me.jlabel_para_n_rotacion.TabIndex = 2046
        Me.jlabel_para_n_rotacion.Text = "1"
        '
        'panelActions
        '
        Me.panelActions.Controls.Add(Me.jLabelActions)
        Me.panelActions.Controls.Add(Me.jCopyButton)
        Me.panelActions.Controls.Add(Me.jPasteButton)
        Me.panelActions.Location = New System.Drawing.Point(234, 216)
        Me.panelActions.Name = "panelActions"
        Me.panelActions.Size = New System.Drawing.Size(237, 28)
        Me.panelActions.TabIndex = 2045
        '
        'jLabelActions
        '
        Me.jLabelActions.AutoSize = True
        Me.jLabelActions.Location = New System.Drawing.Point(8, 8)
        Me.jLabelActions.Name = "jLabelActions"
        Me.jLabelActions.Size = New System.Drawing.Size(13, 13)
        Me.jLabelActions.TabIndex = 16
        Me.jLabelActions.Text = "1"
        '
        'ControlAudiencia
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.panelActions)
        Me.Controls.Add(Me.panel_de_rotacion)
        Me.Controls.Add(Me.panel_de_dimensiones)
        Me.Controls.Add(Me.jBotonLocate)
        Me.Controls.Add(Me.panel_de_ubicacion)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label409)
        Me.Controls.Add(Me.Label206)
        Me.Controls.Add(Me.Label237)
        Me.Controls.Add(Me.Label207)
        Me.Controls.Add(Me.Button393)
        Me.Controls.Add(Me.Label208)
        Me.Controls.Add(Me.Label410)
        Me.Controls.Add(Me.Label212)
        Me.Controls.Add(Me.Label1)
        Me.Name = "ControlAudiencia"
        Me.Size = New System.Drawing.Size(1209, 338)
        CType(Me.jZ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.jY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.jX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.jRotacionZ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.jAncho1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.jAncho2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.jInclinationY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.jL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panel_de_ubicacion.ResumeLayout(False)
        Me.panel_de_ubicacion.PerformLayout()
        CType(Me.jH, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.panel_de_dimensiones.ResumeLayout(False)
        Me.panel_de_dimensiones.PerformLayout()
        Me.panel_de_rotacion.ResumeLayout(False)
        Me.panel_de_rotacion.PerformLayout()
        Me.panelActions.ResumeLayout(False)
        Me.panelActions.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents jSet As System.Windows.Forms.Button
    Friend WithEvents jZ As System.Windows.Forms.NumericUpDown
    Friend WithEvents jY As System.Windows.Forms.NumericUpDown
    Friend WithEvents jX As System.Windows.Forms.NumericUpDown
    Friend WithEvents jCopyButton As System.Windows.Forms.Button
    Friend WithEvents jPasteButton As System.Windows.Forms.Button
    Friend WithEvents jName As System.Windows.Forms.TextBox
    Friend WithEvents jOn As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label409 As System.Windows.Forms.Label
    Friend WithEvents Label206 As System.Windows.Forms.Label
    Friend WithEvents Label207 As System.Windows.Forms.Label
    Friend WithEvents Label237 As System.Windows.Forms.Label
    Friend WithEvents Button393 As System.Windows.Forms.Button
    Friend WithEvents Label208 As System.Windows.Forms.Label
    Friend WithEvents Label212 As System.Windows.Forms.Label
    Friend WithEvents jPerspective As System.Windows.Forms.ComboBox
    Friend WithEvents jRotacionZ As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label410 As System.Windows.Forms.Label
    Friend WithEvents jAncho1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents jAncho2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents jInclinationY As System.Windows.Forms.NumericUpDown
    Friend WithEvents jL As System.Windows.Forms.NumericUpDown
    Friend WithEvents jLockAnchos As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents panel_de_ubicacion As System.Windows.Forms.Panel
    Friend WithEvents panel_de_dimensiones As System.Windows.Forms.Panel
    Friend WithEvents panel_de_rotacion As System.Windows.Forms.Panel
    Friend WithEvents jlabel_de_n_para_properties As System.Windows.Forms.Label
    Friend WithEvents jlabel_para_n_rotacion As System.Windows.Forms.Label
    Friend WithEvents panelActions As System.Windows.Forms.Panel
    Friend WithEvents jLabelActions As System.Windows.Forms.Label
    Friend WithEvents jBotonLocate As System.Windows.Forms.Button
    Friend WithEvents jColorButton As System.Windows.Forms.Button
    Friend WithEvents jSolo As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteToMultipleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ResetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents jSelect As System.Windows.Forms.Button
    Friend WithEvents jLayer As System.Windows.Forms.ComboBox
    Friend WithEvents LocateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents jH As System.Windows.Forms.NumericUpDown
    Friend WithEvents MirrorToXToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MirrorToYToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TranparencyToogleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
