<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialogo_links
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.jLinks = New System.Windows.Forms.ListBox()
        Me.jAbrir = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(186, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Double-click a model to open its page"
        '
        'jLinks
        '
        Me.jLinks.FormattingEnabled = True
        Me.jLinks.Location = New System.Drawing.Point(12, 28)
        Me.jLinks.Name = "jLinks"
        Me.jLinks.Size = New System.Drawing.Size(396, 160)
        Me.jLinks.TabIndex = 1
        '
        'jAbrir
        '
        Me.jAbrir.Location = New System.Drawing.Point(333, 195)
        Me.jAbrir.Name = "jAbrir"
        Me.jAbrir.Size = New System.Drawing.Size(75, 23)
        Me.jAbrir.TabIndex = 2
        Me.jAbrir.Text = "Open"
        Me.jAbrir.UseVisualStyleBackColor = True
        '
        'Dialogo_links
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 230)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.jLinks)
        Me.Controls.Add(Me.jAbrir)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Dialogo_links"
        Me.ShowIcon = False
        Me.Text = "Links"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents jLinks As System.Windows.Forms.ListBox
    Friend WithEvents jAbrir As System.Windows.Forms.Button
End Class
