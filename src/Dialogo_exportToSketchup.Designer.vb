<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialogo_exportToSketchup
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
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CheckBoxSpeakers = New System.Windows.Forms.CheckBox()
        Me.CheckBoxAudiencias = New System.Windows.Forms.CheckBox()
        Me.CheckBoxDrawing = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(134, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Export Project to Sketchup"
        '
        'CheckBoxSpeakers
        '
        Me.CheckBoxSpeakers.AutoSize = True
        Me.CheckBoxSpeakers.Checked = True
        Me.CheckBoxSpeakers.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxSpeakers.Location = New System.Drawing.Point(6, 37)
        Me.CheckBoxSpeakers.Name = "CheckBoxSpeakers"
        Me.CheckBoxSpeakers.Size = New System.Drawing.Size(71, 17)
        Me.CheckBoxSpeakers.TabIndex = 4
        Me.CheckBoxSpeakers.Text = "Speakers"
        Me.CheckBoxSpeakers.UseVisualStyleBackColor = True
        '
        'CheckBoxAudiencias
        '
        Me.CheckBoxAudiencias.AutoSize = True
        Me.CheckBoxAudiencias.Checked = True
        Me.CheckBoxAudiencias.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxAudiencias.Location = New System.Drawing.Point(6, 60)
        Me.CheckBoxAudiencias.Name = "CheckBoxAudiencias"
        Me.CheckBoxAudiencias.Size = New System.Drawing.Size(100, 17)
        Me.CheckBoxAudiencias.TabIndex = 5
        Me.CheckBoxAudiencias.Text = "Audience areas"
        Me.CheckBoxAudiencias.UseVisualStyleBackColor = True
        '
        'CheckBoxDrawing
        '
        Me.CheckBoxDrawing.AutoSize = True
        Me.CheckBoxDrawing.Location = New System.Drawing.Point(6, 83)
        Me.CheckBoxDrawing.Name = "CheckBoxDrawing"
        Me.CheckBoxDrawing.Size = New System.Drawing.Size(65, 17)
        Me.CheckBoxDrawing.TabIndex = 6
        Me.CheckBoxDrawing.Text = "Drawing"
        Me.CheckBoxDrawing.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.CheckBoxDrawing)
        Me.Panel1.Controls.Add(Me.CheckBoxSpeakers)
        Me.Panel1.Controls.Add(Me.CheckBoxAudiencias)
        Me.Panel1.Location = New System.Drawing.Point(12, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(222, 140)
        Me.Panel1.TabIndex = 7
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(6, 106)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(203, 23)
        Me.Button2.TabIndex = 10
        Me.Button2.Text = "OK"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Dialogo_exportToSketchup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(245, 165)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "Dialogo_exportToSketchup"
        Me.ShowIcon = False
        Me.Text = " Export to Sketchup"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxSpeakers As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxAudiencias As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxDrawing As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
