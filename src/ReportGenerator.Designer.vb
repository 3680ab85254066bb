<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportGenerator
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportGenerator))
        Me.jPanel = New System.Windows.Forms.Panel()
        Me.jComments = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.jDate = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.jCreatedBy = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.jAddress = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.jClient = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.jn = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.jName = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.jComboUnidadPeso = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.jNumeroDeImagen = New System.Windows.Forms.NumericUpDown()
        Me.jComentario = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.jCheckPrincipal = New System.Windows.Forms.CheckBox()
        Me.GuardaPDF = New System.Windows.Forms.SaveFileDialog()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.jContractorLogo = New System.Windows.Forms.PictureBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.jPanel.SuspendLayout()
        CType(Me.jNumeroDeImagen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.jContractorLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'jPanel
        '
        Me.jPanel.Controls.Add(Me.jComments)
        Me.jPanel.Controls.Add(Me.Label39)
        Me.jPanel.Controls.Add(Me.jDate)
        Me.jPanel.Controls.Add(Me.Label26)
        Me.jPanel.Controls.Add(Me.jCreatedBy)
        Me.jPanel.Controls.Add(Me.Label37)
        Me.jPanel.Controls.Add(Me.jAddress)
        Me.jPanel.Controls.Add(Me.Label38)
        Me.jPanel.Controls.Add(Me.jClient)
        Me.jPanel.Controls.Add(Me.Label24)
        Me.jPanel.Controls.Add(Me.jn)
        Me.jPanel.Controls.Add(Me.Label23)
        Me.jPanel.Controls.Add(Me.jName)
        Me.jPanel.Controls.Add(Me.Label17)
        Me.jPanel.Location = New System.Drawing.Point(12, 12)
        Me.jPanel.Name = "jPanel"
        Me.jPanel.Size = New System.Drawing.Size(340, 293)
        Me.jPanel.TabIndex = 13
        '
        'jComments
        '
        Me.jComments.Enabled = False
        Me.jComments.Location = New System.Drawing.Point(81, 162)
        Me.jComments.Multiline = True
        Me.jComments.Name = "jComments"
        Me.jComments.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.jComments.Size = New System.Drawing.Size(248, 120)
        Me.jComments.TabIndex = 15
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(5, 165)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(59, 13)
        Me.Label39.TabIndex = 14
        Me.Label39.Text = "Comments:"
        '
        'jDate
        '
        Me.jDate.Enabled = False
        Me.jDate.Location = New System.Drawing.Point(81, 136)
        Me.jDate.Name = "jDate"
        Me.jDate.Size = New System.Drawing.Size(248, 20)
        Me.jDate.TabIndex = 13
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(3, 139)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(33, 13)
        Me.Label26.TabIndex = 12
        Me.Label26.Text = "Date:"
        '
        'jCreatedBy
        '
        Me.jCreatedBy.Enabled = False
        Me.jCreatedBy.Location = New System.Drawing.Point(81, 110)
        Me.jCreatedBy.Name = "jCreatedBy"
        Me.jCreatedBy.Size = New System.Drawing.Size(248, 20)
        Me.jCreatedBy.TabIndex = 11
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(3, 113)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(61, 13)
        Me.Label37.TabIndex = 10
        Me.Label37.Text = "Created by:"
        '
        'jAddress
        '
        Me.jAddress.Enabled = False
        Me.jAddress.Location = New System.Drawing.Point(81, 84)
        Me.jAddress.Name = "jAddress"
        Me.jAddress.Size = New System.Drawing.Size(248, 20)
        Me.jAddress.TabIndex = 9
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(3, 87)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(48, 13)
        Me.Label38.TabIndex = 8
        Me.Label38.Text = "Address:"
        '
        'jClient
        '
        Me.jClient.Enabled = False
        Me.jClient.Location = New System.Drawing.Point(81, 58)
        Me.jClient.Name = "jClient"
        Me.jClient.Size = New System.Drawing.Size(248, 20)
        Me.jClient.TabIndex = 7
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(3, 61)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(36, 13)
        Me.Label24.TabIndex = 6
        Me.Label24.Text = "Client:"
        '
        'jn
        '
        Me.jn.Enabled = False
        Me.jn.Location = New System.Drawing.Point(81, 32)
        Me.jn.Name = "jn"
        Me.jn.Size = New System.Drawing.Size(248, 20)
        Me.jn.TabIndex = 5
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(3, 35)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(58, 13)
        Me.Label23.TabIndex = 4
        Me.Label23.Text = "Project Nº:"
        '
        'jName
        '
        Me.jName.Enabled = False
        Me.jName.Location = New System.Drawing.Point(81, 6)
        Me.jName.Name = "jName"
        Me.jName.Size = New System.Drawing.Size(248, 20)
        Me.jName.TabIndex = 3
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(3, 9)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(72, 13)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Project name:"
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(91, 317)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(248, 23)
        Me.Button11.TabIndex = 10
        Me.Button11.Text = "Export Pdf"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'jComboUnidadPeso
        '
        Me.jComboUnidadPeso.FormattingEnabled = True
        Me.jComboUnidadPeso.Items.AddRange(New Object() {"lbs", "kg"})
        Me.jComboUnidadPeso.Location = New System.Drawing.Point(91, 354)
        Me.jComboUnidadPeso.Name = "jComboUnidadPeso"
        Me.jComboUnidadPeso.Size = New System.Drawing.Size(121, 21)
        Me.jComboUnidadPeso.TabIndex = 16
        Me.jComboUnidadPeso.Text = "lbs"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 357)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 13)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Weight unit:"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(91, 381)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(199, 23)
        Me.Button2.TabIndex = 18
        Me.Button2.Text = "Add/Change Your logo"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(398, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 13)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "Image nº"
        '
        'jNumeroDeImagen
        '
        Me.jNumeroDeImagen.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jNumeroDeImagen.Location = New System.Drawing.Point(454, 18)
        Me.jNumeroDeImagen.Name = "jNumeroDeImagen"
        Me.jNumeroDeImagen.Size = New System.Drawing.Size(48, 26)
        Me.jNumeroDeImagen.TabIndex = 20
        '
        'jComentario
        '
        Me.jComentario.Location = New System.Drawing.Point(576, 18)
        Me.jComentario.MaxLength = 45
        Me.jComentario.Name = "jComentario"
        Me.jComentario.Size = New System.Drawing.Size(248, 20)
        Me.jComentario.TabIndex = 22
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(516, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 13)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "Comment:"
        '
        'jCheckPrincipal
        '
        Me.jCheckPrincipal.AutoSize = True
        Me.jCheckPrincipal.Enabled = False
        Me.jCheckPrincipal.Location = New System.Drawing.Point(401, 56)
        Me.jCheckPrincipal.Name = "jCheckPrincipal"
        Me.jCheckPrincipal.Size = New System.Drawing.Size(170, 17)
        Me.jCheckPrincipal.TabIndex = 23
        Me.jCheckPrincipal.Text = "Use this image as cover image"
        Me.jCheckPrincipal.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(401, 79)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(600, 377)
        Me.PictureBox1.TabIndex = 25
        Me.PictureBox1.TabStop = False
        '
        'jContractorLogo
        '
        Me.jContractorLogo.Location = New System.Drawing.Point(91, 410)
        Me.jContractorLogo.Name = "jContractorLogo"
        Me.jContractorLogo.Size = New System.Drawing.Size(300, 200)
        Me.jContractorLogo.TabIndex = 26
        Me.jContractorLogo.TabStop = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(296, 381)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(95, 23)
        Me.Button1.TabIndex = 27
        Me.Button1.Text = "Reset logo"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(830, 16)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(133, 23)
        Me.Button3.TabIndex = 28
        Me.Button3.Text = "Delete img"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'ReportGenerator
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1091, 742)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.jContractorLogo)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.jCheckPrincipal)
        Me.Controls.Add(Me.jComentario)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.jNumeroDeImagen)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.jPanel)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.jComboUnidadPeso)
        Me.Controls.Add(Me.Button11)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ReportGenerator"
        Me.Text = "ReportGenerator"
        Me.jPanel.ResumeLayout(False)
        Me.jPanel.PerformLayout()
        CType(Me.jNumeroDeImagen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.jContractorLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents jPanel As System.Windows.Forms.Panel
    Friend WithEvents jComments As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents jDate As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents jCreatedBy As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents jAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents jClient As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents jn As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents jName As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents jComboUnidadPeso As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents jNumeroDeImagen As System.Windows.Forms.NumericUpDown
    Friend WithEvents jComentario As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents jCheckPrincipal As System.Windows.Forms.CheckBox
    Friend WithEvents GuardaPDF As System.Windows.Forms.SaveFileDialog
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents jContractorLogo As System.Windows.Forms.PictureBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
End Class
