<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Contenedor_openglDEPRECATED
    Inherits System.Windows.Forms.UserControl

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
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.jButtonModoPunto = New System.Windows.Forms.Button()
        Me.jButtonModoMidiendo = New System.Windows.Forms.Button()
        Me.ButtonModoAudiencias = New System.Windows.Forms.Button()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.checkAuto = New System.Windows.Forms.CheckBox()
        Me.menuContextual = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AsdfToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SdfsdfToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.menuContextual.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(5, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 20)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "3D"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Button4)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Button2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.jButtonModoPunto)
        Me.SplitContainer1.Panel1.Controls.Add(Me.jButtonModoMidiendo)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ButtonModoAudiencias)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ComboBox3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Button1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CheckBox2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ComboBox2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ComboBox1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Button3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.checkAuto)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label1)
        Me.SplitContainer1.Panel1MinSize = 40
        Me.SplitContainer1.Panel2MinSize = 40
        Me.SplitContainer1.Size = New System.Drawing.Size(521, 375)
        Me.SplitContainer1.SplitterDistance = 70
        Me.SplitContainer1.TabIndex = 3
        '
        'Button4
        '
        Me.Button4.ContextMenuStrip = Me.menuContextual
        Me.Button4.Location = New System.Drawing.Point(425, 10)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(82, 23)
        Me.Button4.TabIndex = 13
        Me.Button4.Text = "To report"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.ContextMenuStrip = Me.menuContextual
        Me.Button2.Location = New System.Drawing.Point(425, 37)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(82, 23)
        Me.Button2.TabIndex = 12
        Me.Button2.Text = "Export Img"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'jButtonModoPunto
        '
        Me.jButtonModoPunto.Location = New System.Drawing.Point(206, 39)
        Me.jButtonModoPunto.Name = "jButtonModoPunto"
        Me.jButtonModoPunto.Size = New System.Drawing.Size(60, 23)
        Me.jButtonModoPunto.TabIndex = 11
        Me.jButtonModoPunto.Text = "Point"
        Me.jButtonModoPunto.UseVisualStyleBackColor = True
        '
        'jButtonModoMidiendo
        '
        Me.jButtonModoMidiendo.Location = New System.Drawing.Point(140, 39)
        Me.jButtonModoMidiendo.Name = "jButtonModoMidiendo"
        Me.jButtonModoMidiendo.Size = New System.Drawing.Size(60, 23)
        Me.jButtonModoMidiendo.TabIndex = 10
        Me.jButtonModoMidiendo.Text = "Measure"
        Me.jButtonModoMidiendo.UseVisualStyleBackColor = True
        '
        'ButtonModoAudiencias
        '
        Me.ButtonModoAudiencias.Location = New System.Drawing.Point(62, 38)
        Me.ButtonModoAudiencias.Name = "ButtonModoAudiencias"
        Me.ButtonModoAudiencias.Size = New System.Drawing.Size(72, 23)
        Me.ButtonModoAudiencias.TabIndex = 9
        Me.ButtonModoAudiencias.Text = "Audience"
        Me.ButtonModoAudiencias.UseVisualStyleBackColor = True
        '
        'ComboBox3
        '
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Items.AddRange(New Object() {"Default", "Plan", "Side", "Front", "Not used", "Not used", "Not used", "Not used", "Not used", "Save 1", "Save 2", "Save 3", "Save 4", "Save 5"})
        Me.ComboBox3.Location = New System.Drawing.Point(62, 11)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(72, 21)
        Me.ComboBox3.TabIndex = 8
        Me.ComboBox3.Text = "Default"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(140, 10)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(60, 23)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "Rotate"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(363, 41)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(56, 17)
        Me.CheckBox2.TabIndex = 6
        Me.CheckBox2.Text = "Phase"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'ComboBox2
        '
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {"1/3 oct.", "1 oct.", "2 oct.", "Full R.", "dB A"})
        Me.ComboBox2.Location = New System.Drawing.Point(272, 39)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(75, 21)
        Me.ComboBox2.TabIndex = 1
        Me.ComboBox2.Text = "1/3 oct."
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"20 Hz", "25 Hz", "31 Hz", "40 Hz", "50 Hz", "63 Hz", "80 Hz", "100 Hz", "125 Hz", "160 Hz", "200 Hz", "250 Hz", "315 Hz", "400 Hz", "500 Hz", "630 Hz", "800 Hz", "1 kHz", "1.25 kHz", "1.6 kHz", "2 kHz", "2.5 kHz", "3.15 kHz", "4 kHz", "5 kHz", "6.3 kHz", "8 kHz", "10 kHz", "12.5 kHz", "16 kHz"})
        Me.ComboBox1.Location = New System.Drawing.Point(272, 10)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(75, 21)
        Me.ComboBox1.TabIndex = 0
        Me.ComboBox1.Text = "1 kHz"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(206, 11)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(60, 23)
        Me.Button3.TabIndex = 5
        Me.Button3.Text = "HD"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'checkAuto
        '
        Me.checkAuto.AutoSize = True
        Me.checkAuto.Location = New System.Drawing.Point(363, 13)
        Me.checkAuto.Name = "checkAuto"
        Me.checkAuto.Size = New System.Drawing.Size(48, 17)
        Me.checkAuto.TabIndex = 3
        Me.checkAuto.Text = "Auto"
        Me.checkAuto.UseVisualStyleBackColor = True
        '
        'menuContextual
        '
        Me.menuContextual.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AsdfToolStripMenuItem, Me.SdfsdfToolStripMenuItem})
        Me.menuContextual.Name = "menuContextual"
        Me.menuContextual.Size = New System.Drawing.Size(107, 48)
        '
        'AsdfToolStripMenuItem
        '
        Me.AsdfToolStripMenuItem.Name = "AsdfToolStripMenuItem"
        Me.AsdfToolStripMenuItem.Size = New System.Drawing.Size(96, 22)
        Me.AsdfToolStripMenuItem.Text = "asdf"
        '
        'SdfsdfToolStripMenuItem
        '
        Me.SdfsdfToolStripMenuItem.Name = "SdfsdfToolStripMenuItem"
        Me.SdfsdfToolStripMenuItem.Size = New System.Drawing.Size(106, 22)
        Me.SdfsdfToolStripMenuItem.Text = "sdfsdf"
        '
        'Contenedor_opengl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.SplitContainer1)
        Me.Name = "Contenedor_opengl"
        Me.Size = New System.Drawing.Size(521, 375)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.menuContextual.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents checkAuto As System.Windows.Forms.CheckBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonModoAudiencias As System.Windows.Forms.Button
    Friend WithEvents jButtonModoMidiendo As System.Windows.Forms.Button
    Friend WithEvents jButtonModoPunto As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents menuContextual As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AsdfToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SdfsdfToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
