<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ControlLayer_
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.jPanel = New System.Windows.Forms.Panel()
        Me.jNombre = New System.Windows.Forms.TextBox()
        Me.jEstado = New System.Windows.Forms.CheckBox()
        Me.jEsPrincipal = New System.Windows.Forms.CheckBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.jPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'jPanel
        '
        Me.jPanel.Controls.Add(Me.Button1)
        Me.jPanel.Controls.Add(Me.jNombre)
        Me.jPanel.Controls.Add(Me.jEstado)
        Me.jPanel.Location = New System.Drawing.Point(58, 62)
        Me.jPanel.Name = "jPanel"
        Me.jPanel.Size = New System.Drawing.Size(287, 38)
        Me.jPanel.TabIndex = 0
        '
        'jNombre
        '
        Me.jNombre.Location = New System.Drawing.Point(34, 12)
        Me.jNombre.Name = "jNombre"
        Me.jNombre.Size = New System.Drawing.Size(111, 20)
        Me.jNombre.TabIndex = 2
        '
        'jEstado
        '
        Me.jEstado.AutoSize = True
        Me.jEstado.Location = New System.Drawing.Point(13, 12)
        Me.jEstado.Name = "jEstado"
        Me.jEstado.Size = New System.Drawing.Size(15, 14)
        Me.jEstado.TabIndex = 0
        Me.jEstado.UseVisualStyleBackColor = True
        '
        'jEsPrincipal
        '
        Me.jEsPrincipal.AutoSize = True
        Me.jEsPrincipal.Location = New System.Drawing.Point(18, 153)
        Me.jEsPrincipal.Name = "jEsPrincipal"
        Me.jEsPrincipal.Size = New System.Drawing.Size(15, 14)
        Me.jEsPrincipal.TabIndex = 1
        Me.jEsPrincipal.UseVisualStyleBackColor = True
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label39.Location = New System.Drawing.Point(127, 46)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(35, 13)
        Me.Label39.TabIndex = 5197
        Me.Label39.Text = "Name"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label38.Location = New System.Drawing.Point(68, 46)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(21, 13)
        Me.Label38.TabIndex = 5196
        Me.Label38.Text = "On"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label26.Location = New System.Drawing.Point(3, 122)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(38, 13)
        Me.Label26.TabIndex = 5195
        Me.Label26.Text = "In Use"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(151, 10)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(96, 20)
        Me.Button1.TabIndex = 5198
        Me.Button1.Text = "Select speakers"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ControlLayer_
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.jEsPrincipal)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.jPanel)
        Me.Name = "ControlLayer_"
        Me.Size = New System.Drawing.Size(448, 328)
        Me.jPanel.ResumeLayout(False)
        Me.jPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents jPanel As System.Windows.Forms.Panel
    Friend WithEvents jNombre As System.Windows.Forms.TextBox
    Friend WithEvents jEsPrincipal As System.Windows.Forms.CheckBox
    Friend WithEvents jEstado As System.Windows.Forms.CheckBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
