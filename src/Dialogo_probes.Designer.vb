<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialogo_probes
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
        Me.jProbeMics = New System.Windows.Forms.CheckBox()
        Me.jTipoPonderacion = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.jProbeAudiences = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'jProbeMics
        '
        Me.jProbeMics.AutoSize = True
        Me.jProbeMics.Location = New System.Drawing.Point(22, 12)
        Me.jProbeMics.Name = "jProbeMics"
        Me.jProbeMics.Size = New System.Drawing.Size(93, 17)
        Me.jProbeMics.TabIndex = 5230
        Me.jProbeMics.Text = "Probe on mics"
        Me.jProbeMics.UseVisualStyleBackColor = True
        '
        'jTipoPonderacion
        '
        Me.jTipoPonderacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jTipoPonderacion.FormattingEnabled = True
        Me.jTipoPonderacion.Items.AddRange(New Object() {"dB A", "dB Z"})
        Me.jTipoPonderacion.Location = New System.Drawing.Point(92, 68)
        Me.jTipoPonderacion.Name = "jTipoPonderacion"
        Me.jTipoPonderacion.Size = New System.Drawing.Size(66, 23)
        Me.jTipoPonderacion.TabIndex = 5229
        Me.jTipoPonderacion.Tag = "1"
        Me.jTipoPonderacion.Text = "dB A"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label29.Location = New System.Drawing.Point(25, 73)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(61, 13)
        Me.Label29.TabIndex = 5228
        Me.Label29.Text = "Weighting :"
        '
        'jProbeAudiences
        '
        Me.jProbeAudiences.AutoSize = True
        Me.jProbeAudiences.Location = New System.Drawing.Point(22, 35)
        Me.jProbeAudiences.Name = "jProbeAudiences"
        Me.jProbeAudiences.Size = New System.Drawing.Size(122, 17)
        Me.jProbeAudiences.TabIndex = 5227
        Me.jProbeAudiences.Text = "Probe on Audiences"
        Me.jProbeAudiences.UseVisualStyleBackColor = True
        '
        'Dialogo_probes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(182, 104)
        Me.Controls.Add(Me.jProbeMics)
        Me.Controls.Add(Me.jTipoPonderacion)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.jProbeAudiences)
        Me.Name = "Dialogo_probes"
        Me.ShowIcon = False
        Me.Text = "Probes"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents jProbeMics As System.Windows.Forms.CheckBox
    Friend WithEvents jTipoPonderacion As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents jProbeAudiences As System.Windows.Forms.CheckBox
End Class
