<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialogo_pesos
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
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.jPesoTotalLibras = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.jPesoTotalKilos = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.jPesoUnitarioLb = New System.Windows.Forms.TextBox()
        Me.jPesoUnitarioKg = New System.Windows.Forms.TextBox()
        Me.jComboModelos = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(262, 42)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(206, 23)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Refresh"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(178, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Total weight of active loudspeakers:"
        '
        'jPesoTotalLibras
        '
        Me.jPesoTotalLibras.Enabled = False
        Me.jPesoTotalLibras.Location = New System.Drawing.Point(262, 16)
        Me.jPesoTotalLibras.Name = "jPesoTotalLibras"
        Me.jPesoTotalLibras.Size = New System.Drawing.Size(100, 20)
        Me.jPesoTotalLibras.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(296, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(20, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "lbs"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(413, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(19, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "kg"
        '
        'jPesoTotalKilos
        '
        Me.jPesoTotalKilos.Enabled = False
        Me.jPesoTotalKilos.Location = New System.Drawing.Point(368, 16)
        Me.jPesoTotalKilos.Name = "jPesoTotalKilos"
        Me.jPesoTotalKilos.Size = New System.Drawing.Size(100, 20)
        Me.jPesoTotalKilos.TabIndex = 5
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.jPesoTotalLibras)
        Me.Panel1.Controls.Add(Me.jPesoTotalKilos)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Location = New System.Drawing.Point(12, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(525, 79)
        Me.Panel1.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(22, 122)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(99, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Weight of a model :"
        '
        'jPesoUnitarioLb
        '
        Me.jPesoUnitarioLb.Enabled = False
        Me.jPesoUnitarioLb.Location = New System.Drawing.Point(275, 119)
        Me.jPesoUnitarioLb.Name = "jPesoUnitarioLb"
        Me.jPesoUnitarioLb.Size = New System.Drawing.Size(100, 20)
        Me.jPesoUnitarioLb.TabIndex = 8
        '
        'jPesoUnitarioKg
        '
        Me.jPesoUnitarioKg.Enabled = False
        Me.jPesoUnitarioKg.Location = New System.Drawing.Point(381, 119)
        Me.jPesoUnitarioKg.Name = "jPesoUnitarioKg"
        Me.jPesoUnitarioKg.Size = New System.Drawing.Size(100, 20)
        Me.jPesoUnitarioKg.TabIndex = 9
        '
        'jComboModelos
        '
        Me.jComboModelos.FormattingEnabled = True
        Me.jComboModelos.Location = New System.Drawing.Point(127, 119)
        Me.jComboModelos.Name = "jComboModelos"
        Me.jComboModelos.Size = New System.Drawing.Size(142, 21)
        Me.jComboModelos.TabIndex = 10
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(426, 103)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(19, 13)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "kg"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(309, 103)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(20, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "lbs"
        '
        'Dialogo_pesos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(548, 165)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.jComboModelos)
        Me.Controls.Add(Me.jPesoUnitarioLb)
        Me.Controls.Add(Me.jPesoUnitarioKg)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "Dialogo_pesos"
        Me.ShowIcon = False
        Me.Text = "Weight info"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents jPesoTotalLibras As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents jPesoTotalKilos As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents jPesoUnitarioLb As System.Windows.Forms.TextBox
    Friend WithEvents jPesoUnitarioKg As System.Windows.Forms.TextBox
    Friend WithEvents jComboModelos As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
