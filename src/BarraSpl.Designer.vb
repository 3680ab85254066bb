<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BarraSpl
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
        Me.jBarra = New System.Windows.Forms.PictureBox()
        CType(Me.jBarra, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'jBarra
        '
        Me.jBarra.BackColor = System.Drawing.Color.Black
        Me.jBarra.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jBarra.Location = New System.Drawing.Point(0, 0)
        Me.jBarra.Name = "jBarra"
        Me.jBarra.Size = New System.Drawing.Size(30, 300)
        Me.jBarra.TabIndex = 0
        Me.jBarra.TabStop = False
        '
        'BarraSpl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.jBarra)
        Me.Name = "BarraSpl"
        Me.Size = New System.Drawing.Size(30, 300)
        CType(Me.jBarra, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents jBarra As System.Windows.Forms.PictureBox

End Class
