<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialogo_modo_ajuste_ubicacion_speaker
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
        Me.Label5 = New System.Windows.Forms.Label()
        Me.nDeSpeaker_NumericUpDown4 = New System.Windows.Forms.NumericUpDown()
        Me.forward = New System.Windows.Forms.Button()
        Me.backwards = New System.Windows.Forms.Button()
        Me.leftButton1 = New System.Windows.Forms.Button()
        Me.right_Button2 = New System.Windows.Forms.Button()
        Me.DownButton3 = New System.Windows.Forms.Button()
        Me.UpButton4 = New System.Windows.Forms.Button()
        Me.fine = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.rotacionHorizontal = New System.Windows.Forms.NumericUpDown()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.spin = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.inclinacion = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        CType(Me.nDeSpeaker_NumericUpDown4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.rotacionHorizontal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.spin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.inclinacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(12, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(106, 20)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "SPEAKER Nº"
        '
        'nDeSpeaker_NumericUpDown4
        '
        Me.nDeSpeaker_NumericUpDown4.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nDeSpeaker_NumericUpDown4.Location = New System.Drawing.Point(124, 15)
        Me.nDeSpeaker_NumericUpDown4.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nDeSpeaker_NumericUpDown4.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.nDeSpeaker_NumericUpDown4.Name = "nDeSpeaker_NumericUpDown4"
        Me.nDeSpeaker_NumericUpDown4.Size = New System.Drawing.Size(89, 29)
        Me.nDeSpeaker_NumericUpDown4.TabIndex = 8
        '
        'forward
        '
        Me.forward.BackColor = System.Drawing.Color.Red
        Me.forward.Location = New System.Drawing.Point(3, 27)
        Me.forward.Name = "forward"
        Me.forward.Size = New System.Drawing.Size(75, 23)
        Me.forward.TabIndex = 10
        Me.forward.Text = "Forward"
        Me.forward.UseVisualStyleBackColor = False
        '
        'backwards
        '
        Me.backwards.BackColor = System.Drawing.Color.Red
        Me.backwards.Location = New System.Drawing.Point(3, 56)
        Me.backwards.Name = "backwards"
        Me.backwards.Size = New System.Drawing.Size(75, 23)
        Me.backwards.TabIndex = 11
        Me.backwards.Text = "Backwards"
        Me.backwards.UseVisualStyleBackColor = False
        '
        'leftButton1
        '
        Me.leftButton1.BackColor = System.Drawing.Color.Green
        Me.leftButton1.Location = New System.Drawing.Point(111, 56)
        Me.leftButton1.Name = "leftButton1"
        Me.leftButton1.Size = New System.Drawing.Size(75, 23)
        Me.leftButton1.TabIndex = 13
        Me.leftButton1.Text = "Left"
        Me.leftButton1.UseVisualStyleBackColor = False
        '
        'right_Button2
        '
        Me.right_Button2.BackColor = System.Drawing.Color.Green
        Me.right_Button2.Location = New System.Drawing.Point(111, 27)
        Me.right_Button2.Name = "right_Button2"
        Me.right_Button2.Size = New System.Drawing.Size(75, 23)
        Me.right_Button2.TabIndex = 12
        Me.right_Button2.Text = "Right"
        Me.right_Button2.UseVisualStyleBackColor = False
        '
        'DownButton3
        '
        Me.DownButton3.BackColor = System.Drawing.Color.Blue
        Me.DownButton3.Location = New System.Drawing.Point(220, 56)
        Me.DownButton3.Name = "DownButton3"
        Me.DownButton3.Size = New System.Drawing.Size(75, 23)
        Me.DownButton3.TabIndex = 15
        Me.DownButton3.Text = "Down"
        Me.DownButton3.UseVisualStyleBackColor = False
        '
        'UpButton4
        '
        Me.UpButton4.BackColor = System.Drawing.Color.Blue
        Me.UpButton4.Location = New System.Drawing.Point(220, 27)
        Me.UpButton4.Name = "UpButton4"
        Me.UpButton4.Size = New System.Drawing.Size(75, 23)
        Me.UpButton4.TabIndex = 14
        Me.UpButton4.Text = "Up"
        Me.UpButton4.UseVisualStyleBackColor = False
        '
        'fine
        '
        Me.fine.AutoSize = True
        Me.fine.Location = New System.Drawing.Point(219, 15)
        Me.fine.Name = "fine"
        Me.fine.Size = New System.Drawing.Size(98, 17)
        Me.fine.TabIndex = 16
        Me.fine.Text = "Fine movement"
        Me.fine.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(242, 199)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 17
        Me.Button1.Text = "Locate"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.forward)
        Me.Panel1.Controls.Add(Me.backwards)
        Me.Panel1.Controls.Add(Me.right_Button2)
        Me.Panel1.Controls.Add(Me.DownButton3)
        Me.Panel1.Controls.Add(Me.leftButton1)
        Me.Panel1.Controls.Add(Me.UpButton4)
        Me.Panel1.Location = New System.Drawing.Point(12, 50)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(305, 88)
        Me.Panel1.TabIndex = 18
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(99, 13)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "Relative to speaker"
        '
        'rotacionHorizontal
        '
        Me.rotacionHorizontal.Location = New System.Drawing.Point(75, 19)
        Me.rotacionHorizontal.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.rotacionHorizontal.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.rotacionHorizontal.Name = "rotacionHorizontal"
        Me.rotacionHorizontal.Size = New System.Drawing.Size(68, 20)
        Me.rotacionHorizontal.TabIndex = 19
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.spin)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.inclinacion)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.rotacionHorizontal)
        Me.Panel2.Location = New System.Drawing.Point(16, 145)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(301, 48)
        Me.Panel2.TabIndex = 20
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(238, 4)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(28, 13)
        Me.Label6.TabIndex = 24
        Me.Label6.Text = "Spin"
        '
        'spin
        '
        Me.spin.Location = New System.Drawing.Point(223, 19)
        Me.spin.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.spin.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.spin.Name = "spin"
        Me.spin.Size = New System.Drawing.Size(68, 20)
        Me.spin.TabIndex = 23
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(164, 3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 13)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "Incl"
        '
        'inclinacion
        '
        Me.inclinacion.Location = New System.Drawing.Point(149, 19)
        Me.inclinacion.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.inclinacion.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.inclinacion.Name = "inclinacion"
        Me.inclinacion.Size = New System.Drawing.Size(68, 20)
        Me.inclinacion.TabIndex = 21
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(90, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 13)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "Horz"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 13)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "Rotation"
        '
        'Dialogo_modo_ajuste_ubicacion_speaker
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(324, 228)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.fine)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.nDeSpeaker_NumericUpDown4)
        Me.Name = "Dialogo_modo_ajuste_ubicacion_speaker"
        Me.ShowIcon = False
        Me.Text = "Speaker movement"
        CType(Me.nDeSpeaker_NumericUpDown4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.rotacionHorizontal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.spin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.inclinacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents nDeSpeaker_NumericUpDown4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents forward As System.Windows.Forms.Button
    Friend WithEvents backwards As System.Windows.Forms.Button
    Friend WithEvents leftButton1 As System.Windows.Forms.Button
    Friend WithEvents right_Button2 As System.Windows.Forms.Button
    Friend WithEvents DownButton3 As System.Windows.Forms.Button
    Friend WithEvents UpButton4 As System.Windows.Forms.Button
    Friend WithEvents fine As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rotacionHorizontal As System.Windows.Forms.NumericUpDown
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents spin As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents inclinacion As System.Windows.Forms.NumericUpDown
End Class
