<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UTILITARIO
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UTILITARIO))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage16 = New System.Windows.Forms.TabPage()
        Me.Button56 = New System.Windows.Forms.Button()
        Me.Button53 = New System.Windows.Forms.Button()
        Me.TextBox57 = New System.Windows.Forms.TextBox()
        Me.Button52 = New System.Windows.Forms.Button()
        Me.Button51 = New System.Windows.Forms.Button()
        Me.Button49 = New System.Windows.Forms.Button()
        Me.Button48 = New System.Windows.Forms.Button()
        Me.Button50 = New System.Windows.Forms.Button()
        Me.Button47 = New System.Windows.Forms.Button()
        Me.textboxTresPuntoCero = New System.Windows.Forms.TextBox()
        Me.Button46 = New System.Windows.Forms.Button()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Button44 = New System.Windows.Forms.Button()
        Me.Button43 = New System.Windows.Forms.Button()
        Me.Button41 = New System.Windows.Forms.Button()
        Me.Button40 = New System.Windows.Forms.Button()
        Me.Button37 = New System.Windows.Forms.Button()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button36 = New System.Windows.Forms.Button()
        Me.Button35 = New System.Windows.Forms.Button()
        Me.Button34 = New System.Windows.Forms.Button()
        Me.Button33 = New System.Windows.Forms.Button()
        Me.Button32 = New System.Windows.Forms.Button()
        Me.Button31 = New System.Windows.Forms.Button()
        Me.Button30 = New System.Windows.Forms.Button()
        Me.Button29 = New System.Windows.Forms.Button()
        Me.Button28 = New System.Windows.Forms.Button()
        Me.Button27 = New System.Windows.Forms.Button()
        Me.Button26 = New System.Windows.Forms.Button()
        Me.Button25 = New System.Windows.Forms.Button()
        Me.Button24 = New System.Windows.Forms.Button()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.Button38 = New System.Windows.Forms.Button()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.TextBox54 = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.SWeb = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.info_7_meas_date = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.info_6_measurement_by = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.info_1_clfautor = New System.Windows.Forms.TextBox()
        Me.info_4_website = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.info_5_manufacturer = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.info_3_model_name = New System.Windows.Forms.TextBox()
        Me.info_2_model_description = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TextBox53 = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TextBox32 = New System.Windows.Forms.TextBox()
        Me.TextBox52 = New System.Windows.Forms.TextBox()
        Me.TextBox55 = New System.Windows.Forms.TextBox()
        Me.TextBox51 = New System.Windows.Forms.TextBox()
        Me.TextBox49 = New System.Windows.Forms.TextBox()
        Me.TextBox50 = New System.Windows.Forms.TextBox()
        Me.b59 = New System.Windows.Forms.TextBox()
        Me.b58 = New System.Windows.Forms.TextBox()
        Me.b57 = New System.Windows.Forms.TextBox()
        Me.b56 = New System.Windows.Forms.TextBox()
        Me.b55 = New System.Windows.Forms.TextBox()
        Me.b54 = New System.Windows.Forms.TextBox()
        Me.b53 = New System.Windows.Forms.TextBox()
        Me.b52 = New System.Windows.Forms.TextBox()
        Me.b51 = New System.Windows.Forms.TextBox()
        Me.b50 = New System.Windows.Forms.TextBox()
        Me.b49 = New System.Windows.Forms.TextBox()
        Me.a40 = New System.Windows.Forms.TextBox()
        Me.a39 = New System.Windows.Forms.TextBox()
        Me.a38 = New System.Windows.Forms.TextBox()
        Me.a37 = New System.Windows.Forms.TextBox()
        Me.a36 = New System.Windows.Forms.TextBox()
        Me.a35 = New System.Windows.Forms.TextBox()
        Me.a34 = New System.Windows.Forms.TextBox()
        Me.a33 = New System.Windows.Forms.TextBox()
        Me.a32 = New System.Windows.Forms.TextBox()
        Me.a31 = New System.Windows.Forms.TextBox()
        Me.a30 = New System.Windows.Forms.TextBox()
        Me.TextBox48 = New System.Windows.Forms.TextBox()
        Me.TextBox47 = New System.Windows.Forms.TextBox()
        Me.TextBox46 = New System.Windows.Forms.TextBox()
        Me.TextBox45 = New System.Windows.Forms.TextBox()
        Me.TextBox44 = New System.Windows.Forms.TextBox()
        Me.TextBox43 = New System.Windows.Forms.TextBox()
        Me.TextBox42 = New System.Windows.Forms.TextBox()
        Me.TextBox41 = New System.Windows.Forms.TextBox()
        Me.TextBox40 = New System.Windows.Forms.TextBox()
        Me.TextBox39 = New System.Windows.Forms.TextBox()
        Me.TextBox38 = New System.Windows.Forms.TextBox()
        Me.TextBox37 = New System.Windows.Forms.TextBox()
        Me.TextBox36 = New System.Windows.Forms.TextBox()
        Me.TextBox35 = New System.Windows.Forms.TextBox()
        Me.TextBox34 = New System.Windows.Forms.TextBox()
        Me.TextBox33 = New System.Windows.Forms.TextBox()
        Me.elnombre = New System.Windows.Forms.TextBox()
        Me.TextBox31 = New System.Windows.Forms.TextBox()
        Me.TextBox30 = New System.Windows.Forms.TextBox()
        Me.TextBox29 = New System.Windows.Forms.TextBox()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.TabPage13 = New System.Windows.Forms.TabPage()
        Me.finalDxf = New System.Windows.Forms.TextBox()
        Me.inicioDxf = New System.Windows.Forms.TextBox()
        Me.TabPage14 = New System.Windows.Forms.TabPage()
        Me.Button42 = New System.Windows.Forms.Button()
        Me.TextBox56 = New System.Windows.Forms.TextBox()
        Me.Button39 = New System.Windows.Forms.Button()
        Me.TabPage15 = New System.Windows.Forms.TabPage()
        Me.Button45 = New System.Windows.Forms.Button()
        Me.TabPage17 = New System.Windows.Forms.TabPage()
        Me.NumericUpDownInchesObligatorio = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBoxNameObligatorio = New System.Windows.Forms.TextBox()
        Me.Button55 = New System.Windows.Forms.Button()
        Me.Button54 = New System.Windows.Forms.Button()
        Me.guardaPolares = New System.Windows.Forms.SaveFileDialog()
        Me.Button57 = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout()
        Me.TabPage16.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage11.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.TabPage13.SuspendLayout()
        Me.TabPage14.SuspendLayout()
        Me.TabPage15.SuspendLayout()
        Me.TabPage17.SuspendLayout()
        CType(Me.NumericUpDownInchesObligatorio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage16)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage11)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Controls.Add(Me.TabPage10)
        Me.TabControl1.Controls.Add(Me.TabPage12)
        Me.TabControl1.Controls.Add(Me.TabPage13)
        Me.TabControl1.Controls.Add(Me.TabPage14)
        Me.TabControl1.Controls.Add(Me.TabPage15)
        Me.TabControl1.Controls.Add(Me.TabPage17)
        Me.TabControl1.Location = New System.Drawing.Point(6, 4)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(6)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(2040, 987)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage16
        '
        Me.TabPage16.Controls.Add(Me.Button57)
        Me.TabPage16.Controls.Add(Me.Button56)
        Me.TabPage16.Controls.Add(Me.Button53)
        Me.TabPage16.Controls.Add(Me.TextBox57)
        Me.TabPage16.Controls.Add(Me.Button52)
        Me.TabPage16.Controls.Add(Me.Button51)
        Me.TabPage16.Controls.Add(Me.Button49)
        Me.TabPage16.Controls.Add(Me.Button48)
        Me.TabPage16.Controls.Add(Me.Button50)
        Me.TabPage16.Controls.Add(Me.Button47)
        Me.TabPage16.Controls.Add(Me.textboxTresPuntoCero)
        Me.TabPage16.Controls.Add(Me.Button46)
        Me.TabPage16.Location = New System.Drawing.Point(8, 39)
        Me.TabPage16.Name = "TabPage16"
        Me.TabPage16.Size = New System.Drawing.Size(2024, 940)
        Me.TabPage16.TabIndex = 15
        Me.TabPage16.Text = "3.0"
        Me.TabPage16.UseVisualStyleBackColor = True
        '
        'Button56
        '
        Me.Button56.Location = New System.Drawing.Point(97, 536)
        Me.Button56.Name = "Button56"
        Me.Button56.Size = New System.Drawing.Size(351, 73)
        Me.Button56.TabIndex = 9
        Me.Button56.Text = "exportar TODO los modelos para 3.0"
        Me.Button56.UseVisualStyleBackColor = True
        '
        'Button53
        '
        Me.Button53.Location = New System.Drawing.Point(1028, 295)
        Me.Button53.Name = "Button53"
        Me.Button53.Size = New System.Drawing.Size(573, 73)
        Me.Button53.TabIndex = 8
        Me.Button53.Text = "Exportar modelo actualizado"
        Me.Button53.UseVisualStyleBackColor = True
        '
        'TextBox57
        '
        Me.TextBox57.Location = New System.Drawing.Point(1028, 139)
        Me.TextBox57.Multiline = True
        Me.TextBox57.Name = "TextBox57"
        Me.TextBox57.Size = New System.Drawing.Size(573, 137)
        Me.TextBox57.TabIndex = 7
        Me.TextBox57.Text = resources.GetString("TextBox57.Text")
        '
        'Button52
        '
        Me.Button52.Location = New System.Drawing.Point(1028, 54)
        Me.Button52.Name = "Button52"
        Me.Button52.Size = New System.Drawing.Size(573, 73)
        Me.Button52.TabIndex = 6
        Me.Button52.Text = "patrones polares desde klippel. Importar."
        Me.Button52.UseVisualStyleBackColor = True
        '
        'Button51
        '
        Me.Button51.Location = New System.Drawing.Point(111, 329)
        Me.Button51.Name = "Button51"
        Me.Button51.Size = New System.Drawing.Size(351, 73)
        Me.Button51.TabIndex = 5
        Me.Button51.Text = "todos los pesos en codigo"
        Me.Button51.UseVisualStyleBackColor = True
        '
        'Button49
        '
        Me.Button49.Location = New System.Drawing.Point(97, 424)
        Me.Button49.Name = "Button49"
        Me.Button49.Size = New System.Drawing.Size(351, 73)
        Me.Button49.TabIndex = 4
        Me.Button49.Text = "exportar modelo de caja 1 para 3.0"
        Me.Button49.UseVisualStyleBackColor = True
        '
        'Button48
        '
        Me.Button48.Location = New System.Drawing.Point(13, 182)
        Me.Button48.Name = "Button48"
        Me.Button48.Size = New System.Drawing.Size(459, 43)
        Me.Button48.TabIndex = 3
        Me.Button48.Text = "exportar polar baloon de caja 1"
        Me.Button48.UseVisualStyleBackColor = True
        '
        'Button50
        '
        Me.Button50.Location = New System.Drawing.Point(13, 84)
        Me.Button50.Name = "Button50"
        Me.Button50.Size = New System.Drawing.Size(459, 43)
        Me.Button50.TabIndex = 2
        Me.Button50.Text = "exportar colores"
        Me.Button50.UseVisualStyleBackColor = True
        '
        'Button47
        '
        Me.Button47.Location = New System.Drawing.Point(13, 133)
        Me.Button47.Name = "Button47"
        Me.Button47.Size = New System.Drawing.Size(459, 43)
        Me.Button47.TabIndex = 2
        Me.Button47.Text = "exportar colores"
        Me.Button47.UseVisualStyleBackColor = True
        '
        'textboxTresPuntoCero
        '
        Me.textboxTresPuntoCero.Location = New System.Drawing.Point(468, 41)
        Me.textboxTresPuntoCero.Multiline = True
        Me.textboxTresPuntoCero.Name = "textboxTresPuntoCero"
        Me.textboxTresPuntoCero.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.textboxTresPuntoCero.Size = New System.Drawing.Size(543, 801)
        Me.textboxTresPuntoCero.TabIndex = 1
        '
        'Button46
        '
        Me.Button46.Location = New System.Drawing.Point(3, 35)
        Me.Button46.Name = "Button46"
        Me.Button46.Size = New System.Drawing.Size(459, 43)
        Me.Button46.TabIndex = 0
        Me.Button46.Text = "max spl internal Direct"
        Me.Button46.UseVisualStyleBackColor = True
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Button44)
        Me.TabPage1.Controls.Add(Me.Button43)
        Me.TabPage1.Controls.Add(Me.Button41)
        Me.TabPage1.Controls.Add(Me.Button40)
        Me.TabPage1.Controls.Add(Me.Button37)
        Me.TabPage1.Controls.Add(Me.Button36)
        Me.TabPage1.Controls.Add(Me.Button35)
        Me.TabPage1.Controls.Add(Me.Button34)
        Me.TabPage1.Controls.Add(Me.Button33)
        Me.TabPage1.Controls.Add(Me.Button32)
        Me.TabPage1.Controls.Add(Me.Button31)
        Me.TabPage1.Controls.Add(Me.Button30)
        Me.TabPage1.Controls.Add(Me.Button29)
        Me.TabPage1.Controls.Add(Me.Button28)
        Me.TabPage1.Controls.Add(Me.Button27)
        Me.TabPage1.Controls.Add(Me.Button26)
        Me.TabPage1.Controls.Add(Me.Button25)
        Me.TabPage1.Controls.Add(Me.Button24)
        Me.TabPage1.Controls.Add(Me.Button20)
        Me.TabPage1.Controls.Add(Me.Button19)
        Me.TabPage1.Controls.Add(Me.Button18)
        Me.TabPage1.Controls.Add(Me.Button17)
        Me.TabPage1.Controls.Add(Me.NumericUpDown3)
        Me.TabPage1.Controls.Add(Me.Button16)
        Me.TabPage1.Controls.Add(Me.Button15)
        Me.TabPage1.Controls.Add(Me.Button9)
        Me.TabPage1.Controls.Add(Me.Button2)
        Me.TabPage1.Controls.Add(Me.Button1)
        Me.TabPage1.Controls.Add(Me.TextBox1)
        Me.TabPage1.Location = New System.Drawing.Point(8, 39)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(6)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(6)
        Me.TabPage1.Size = New System.Drawing.Size(2024, 940)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "wireframes "
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Button44
        '
        Me.Button44.Location = New System.Drawing.Point(121, 817)
        Me.Button44.Margin = New System.Windows.Forms.Padding(6)
        Me.Button44.Name = "Button44"
        Me.Button44.Size = New System.Drawing.Size(408, 88)
        Me.Button44.TabIndex = 28
        Me.Button44.Text = "esconder controles"
        Me.Button44.UseVisualStyleBackColor = True
        '
        'Button43
        '
        Me.Button43.Location = New System.Drawing.Point(1602, 156)
        Me.Button43.Margin = New System.Windows.Forms.Padding(6)
        Me.Button43.Name = "Button43"
        Me.Button43.Size = New System.Drawing.Size(210, 71)
        Me.Button43.TabIndex = 27
        Me.Button43.Text = "max spl real todas las cajas"
        Me.Button43.UseVisualStyleBackColor = True
        '
        'Button41
        '
        Me.Button41.Location = New System.Drawing.Point(64, 46)
        Me.Button41.Margin = New System.Windows.Forms.Padding(6)
        Me.Button41.Name = "Button41"
        Me.Button41.Size = New System.Drawing.Size(234, 98)
        Me.Button41.TabIndex = 26
        Me.Button41.Text = "clf"
        Me.Button41.UseVisualStyleBackColor = True
        '
        'Button40
        '
        Me.Button40.Location = New System.Drawing.Point(1508, 46)
        Me.Button40.Margin = New System.Windows.Forms.Padding(6)
        Me.Button40.Name = "Button40"
        Me.Button40.Size = New System.Drawing.Size(210, 71)
        Me.Button40.TabIndex = 25
        Me.Button40.Text = "max spl caja 1"
        Me.Button40.UseVisualStyleBackColor = True
        '
        'Button37
        '
        Me.Button37.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button37.Location = New System.Drawing.Point(1498, 706)
        Me.Button37.Margin = New System.Windows.Forms.Padding(6)
        Me.Button37.Name = "Button37"
        Me.Button37.Size = New System.Drawing.Size(314, 63)
        Me.Button37.TabIndex = 24
        Me.Button37.Text = "precios a java"
        Me.Button37.UseVisualStyleBackColor = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(142, 76)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(141, 36)
        Me.ToolStripMenuItem1.Text = "hola"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(141, 36)
        Me.ToolStripMenuItem2.Text = "chao"
        '
        'Button36
        '
        Me.Button36.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button36.Location = New System.Drawing.Point(1200, 619)
        Me.Button36.Margin = New System.Windows.Forms.Padding(6)
        Me.Button36.Name = "Button36"
        Me.Button36.Size = New System.Drawing.Size(606, 63)
        Me.Button36.TabIndex = 23
        Me.Button36.Text = "texto para ingresar precios"
        Me.Button36.UseVisualStyleBackColor = True
        '
        'Button35
        '
        Me.Button35.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button35.Location = New System.Drawing.Point(1200, 546)
        Me.Button35.Margin = New System.Windows.Forms.Padding(6)
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(606, 63)
        Me.Button35.TabIndex = 22
        Me.Button35.Text = "texto necesario para ingresar sensibilidades e impedancias"
        Me.Button35.UseVisualStyleBackColor = True
        '
        'Button34
        '
        Me.Button34.Location = New System.Drawing.Point(1360, 258)
        Me.Button34.Margin = New System.Windows.Forms.Padding(6)
        Me.Button34.Name = "Button34"
        Me.Button34.Size = New System.Drawing.Size(270, 71)
        Me.Button34.TabIndex = 21
        Me.Button34.Text = "test exporta a sketchup" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2"
        Me.Button34.UseVisualStyleBackColor = True
        '
        'Button33
        '
        Me.Button33.Location = New System.Drawing.Point(1200, 258)
        Me.Button33.Margin = New System.Windows.Forms.Padding(6)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(148, 71)
        Me.Button33.TabIndex = 20
        Me.Button33.Text = "test exporta a dxf"
        Me.Button33.UseVisualStyleBackColor = True
        '
        'Button32
        '
        Me.Button32.Location = New System.Drawing.Point(1316, 156)
        Me.Button32.Margin = New System.Windows.Forms.Padding(6)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(264, 71)
        Me.Button32.TabIndex = 19
        Me.Button32.Text = "test exporta a sketchup"
        Me.Button32.UseVisualStyleBackColor = True
        '
        'Button31
        '
        Me.Button31.Location = New System.Drawing.Point(702, 558)
        Me.Button31.Margin = New System.Windows.Forms.Padding(6)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(486, 85)
        Me.Button31.TabIndex = 18
        Me.Button31.Text = "Exporta caja 1 en modelo completo 3.0"
        Me.Button31.UseVisualStyleBackColor = True
        '
        'Button30
        '
        Me.Button30.Location = New System.Drawing.Point(932, 692)
        Me.Button30.Margin = New System.Windows.Forms.Padding(6)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(150, 44)
        Me.Button30.TabIndex = 17
        Me.Button30.Text = "Button30"
        Me.Button30.UseVisualStyleBackColor = True
        '
        'Button29
        '
        Me.Button29.Location = New System.Drawing.Point(702, 463)
        Me.Button29.Margin = New System.Windows.Forms.Padding(6)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(486, 85)
        Me.Button29.TabIndex = 16
        Me.Button29.Text = "Exporta todas las cajas en formato completo 3.0"
        Me.Button29.UseVisualStyleBackColor = True
        '
        'Button28
        '
        Me.Button28.Location = New System.Drawing.Point(1200, 483)
        Me.Button28.Margin = New System.Windows.Forms.Padding(6)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(380, 48)
        Me.Button28.TabIndex = 15
        Me.Button28.Text = "para subir porotos"
        Me.Button28.UseVisualStyleBackColor = True
        '
        'Button27
        '
        Me.Button27.Location = New System.Drawing.Point(394, 692)
        Me.Button27.Margin = New System.Windows.Forms.Padding(6)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(408, 88)
        Me.Button27.TabIndex = 14
        Me.Button27.Text = "probando exportar todo a sketchup"
        Me.Button27.UseVisualStyleBackColor = True
        '
        'Button26
        '
        Me.Button26.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button26.Location = New System.Drawing.Point(64, 600)
        Me.Button26.Margin = New System.Windows.Forms.Padding(6)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(296, 60)
        Me.Button26.TabIndex = 13
        Me.Button26.Text = "Exporta pesos y medidas"
        Me.Button26.UseVisualStyleBackColor = True
        '
        'Button25
        '
        Me.Button25.Location = New System.Drawing.Point(1200, 694)
        Me.Button25.Margin = New System.Windows.Forms.Padding(6)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(296, 85)
        Me.Button25.TabIndex = 12
        Me.Button25.Text = "exporta todas las cajas para plugin sketchup"
        Me.Button25.UseVisualStyleBackColor = True
        '
        'Button24
        '
        Me.Button24.Location = New System.Drawing.Point(808, 635)
        Me.Button24.Margin = New System.Windows.Forms.Padding(6)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(380, 54)
        Me.Button24.TabIndex = 11
        Me.Button24.Text = "exporta caja 1 para plugin sketchup"
        Me.Button24.UseVisualStyleBackColor = True
        '
        'Button20
        '
        Me.Button20.Location = New System.Drawing.Point(808, 737)
        Me.Button20.Margin = New System.Windows.Forms.Padding(6)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(304, 73)
        Me.Button20.TabIndex = 10
        Me.Button20.Text = "importa desde ddt legacy direct export"
        Me.Button20.UseVisualStyleBackColor = True
        '
        'Button19
        '
        Me.Button19.Location = New System.Drawing.Point(1200, 362)
        Me.Button19.Margin = New System.Windows.Forms.Padding(6)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(380, 110)
        Me.Button19.TabIndex = 9
        Me.Button19.Text = "todos los modelos cambiando max-spl en formato java"
        Me.Button19.UseVisualStyleBackColor = True
        '
        'Button18
        '
        Me.Button18.Location = New System.Drawing.Point(64, 331)
        Me.Button18.Margin = New System.Windows.Forms.Padding(6)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(240, 94)
        Me.Button18.TabIndex = 8
        Me.Button18.Text = "lo suma al texto"
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Button17
        '
        Me.Button17.Location = New System.Drawing.Point(64, 190)
        Me.Button17.Margin = New System.Windows.Forms.Padding(6)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(234, 75)
        Me.Button17.TabIndex = 7
        Me.Button17.Text = "carga maxspl spk1"
        Me.Button17.UseVisualStyleBackColor = True
        '
        'NumericUpDown3
        '
        Me.NumericUpDown3.Location = New System.Drawing.Point(64, 277)
        Me.NumericUpDown3.Margin = New System.Windows.Forms.Padding(6)
        Me.NumericUpDown3.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.NumericUpDown3.Name = "NumericUpDown3"
        Me.NumericUpDown3.Size = New System.Drawing.Size(240, 31)
        Me.NumericUpDown3.TabIndex = 6
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(1200, 156)
        Me.Button16.Margin = New System.Windows.Forms.Padding(6)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(104, 71)
        Me.Button16.TabIndex = 5
        Me.Button16.Text = "x"
        Me.Button16.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(1200, 46)
        Me.Button15.Margin = New System.Windows.Forms.Padding(6)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(296, 98)
        Me.Button15.TabIndex = 4
        Me.Button15.Text = "Todos los nombres de modelos de direct al texto"
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(394, 462)
        Me.Button9.Margin = New System.Windows.Forms.Padding(6)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(296, 181)
        Me.Button9.TabIndex = 3
        Me.Button9.Text = "Exporta caja 1 completa en formato 2.0"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button2.Location = New System.Drawing.Point(64, 462)
        Me.Button2.Margin = New System.Windows.Forms.Padding(6)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(312, 127)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "Exporta wireframe de speakermodels en formato java"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(70, 671)
        Me.Button1.Margin = New System.Windows.Forms.Padding(6)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(234, 98)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Importa salida de plugin skp y genera wireframe de caja vb.net"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(372, 46)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox1.Size = New System.Drawing.Size(812, 373)
        Me.TextBox1.TabIndex = 0
        '
        'TabPage11
        '
        Me.TabPage11.Controls.Add(Me.Button38)
        Me.TabPage11.Controls.Add(Me.Button23)
        Me.TabPage11.Controls.Add(Me.Button22)
        Me.TabPage11.Controls.Add(Me.Button21)
        Me.TabPage11.Controls.Add(Me.TextBox54)
        Me.TabPage11.Location = New System.Drawing.Point(8, 39)
        Me.TabPage11.Margin = New System.Windows.Forms.Padding(6)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Size = New System.Drawing.Size(2024, 940)
        Me.TabPage11.TabIndex = 10
        Me.TabPage11.Text = "FM"
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'Button38
        '
        Me.Button38.Location = New System.Drawing.Point(724, 442)
        Me.Button38.Margin = New System.Windows.Forms.Padding(6)
        Me.Button38.Name = "Button38"
        Me.Button38.Size = New System.Drawing.Size(698, 150)
        Me.Button38.TabIndex = 6
        Me.Button38.Text = resources.GetString("Button38.Text")
        Me.Button38.UseVisualStyleBackColor = True
        '
        'Button23
        '
        Me.Button23.Location = New System.Drawing.Point(34, 408)
        Me.Button23.Margin = New System.Windows.Forms.Padding(6)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(530, 75)
        Me.Button23.TabIndex = 5
        Me.Button23.Text = "importa patron a caja 1"
        Me.Button23.UseVisualStyleBackColor = True
        '
        'Button22
        '
        Me.Button22.Location = New System.Drawing.Point(34, 217)
        Me.Button22.Margin = New System.Windows.Forms.Padding(6)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(530, 179)
        Me.Button22.TabIndex = 4
        Me.Button22.Text = "Después de lo anterior," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "EXPORTAR caja en formato " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "max-spl -> respuesta31 -> patron" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(max spl de 130)"
        Me.Button22.UseVisualStyleBackColor = True
        '
        'Button21
        '
        Me.Button21.Location = New System.Drawing.Point(34, 27)
        Me.Button21.Margin = New System.Windows.Forms.Padding(6)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(530, 179)
        Me.Button21.TabIndex = 3
        Me.Button21.Text = "IMPORTA patrones 2d" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "primero horizontal y luego vertical," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "salidos desde virtual fft" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Al final los" & _
            " carga al sh50 modelo 1"
        Me.Button21.UseVisualStyleBackColor = True
        '
        'TextBox54
        '
        Me.TextBox54.Location = New System.Drawing.Point(576, 27)
        Me.TextBox54.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox54.Multiline = True
        Me.TextBox54.Name = "TextBox54"
        Me.TextBox54.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox54.Size = New System.Drawing.Size(842, 373)
        Me.TextBox54.TabIndex = 2
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Button3)
        Me.TabPage2.Controls.Add(Me.TextBox2)
        Me.TabPage2.Location = New System.Drawing.Point(8, 39)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(6)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(6)
        Me.TabPage2.Size = New System.Drawing.Size(2024, 940)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "v_radiante"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(12, 37)
        Me.Button3.Margin = New System.Windows.Forms.Padding(6)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(296, 181)
        Me.Button3.TabIndex = 3
        Me.Button3.Text = "Importa salida de plugin skp y genera wireframe de caja vb.net"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(320, 37)
        Me.TextBox2.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox2.Size = New System.Drawing.Size(1140, 373)
        Me.TextBox2.TabIndex = 2
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Button4)
        Me.TabPage3.Controls.Add(Me.TextBox3)
        Me.TabPage3.Location = New System.Drawing.Point(8, 39)
        Me.TabPage3.Margin = New System.Windows.Forms.Padding(6)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(2024, 940)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "solo para Ramiro"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(6, 33)
        Me.Button4.Margin = New System.Windows.Forms.Padding(6)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(296, 181)
        Me.Button4.TabIndex = 3
        Me.Button4.Text = "ffff" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Button4.UseVisualStyleBackColor = True
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(314, 33)
        Me.TextBox3.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox3.Multiline = True
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox3.Size = New System.Drawing.Size(1140, 373)
        Me.TextBox3.TabIndex = 2
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Button5)
        Me.TabPage4.Location = New System.Drawing.Point(8, 39)
        Me.TabPage4.Margin = New System.Windows.Forms.Padding(6)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(2024, 940)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "exportar polar"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(34, 71)
        Me.Button5.Margin = New System.Windows.Forms.Padding(6)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(296, 181)
        Me.Button5.TabIndex = 4
        Me.Button5.Text = "de la caja 1"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Button7)
        Me.TabPage5.Controls.Add(Me.TextBox4)
        Me.TabPage5.Controls.Add(Me.NumericUpDown2)
        Me.TabPage5.Controls.Add(Me.NumericUpDown1)
        Me.TabPage5.Controls.Add(Me.Button6)
        Me.TabPage5.Controls.Add(Me.PictureBox1)
        Me.TabPage5.Location = New System.Drawing.Point(8, 39)
        Me.TabPage5.Margin = New System.Windows.Forms.Padding(6)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(2024, 940)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "color scale"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(234, 363)
        Me.Button7.Margin = New System.Windows.Forms.Padding(6)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(150, 44)
        Me.Button7.TabIndex = 5
        Me.Button7.Text = "Button7"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(816, 200)
        Me.TextBox4.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox4.Multiline = True
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(840, 558)
        Me.TextBox4.TabIndex = 4
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown2.Location = New System.Drawing.Point(234, 273)
        Me.NumericUpDown2.Margin = New System.Windows.Forms.Padding(6)
        Me.NumericUpDown2.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(240, 51)
        Me.NumericUpDown2.TabIndex = 3
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown1.Location = New System.Drawing.Point(234, 206)
        Me.NumericUpDown1.Margin = New System.Windows.Forms.Padding(6)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(240, 51)
        Me.NumericUpDown1.TabIndex = 2
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(28, 363)
        Me.Button6.Margin = New System.Windows.Forms.Padding(6)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(150, 44)
        Me.Button6.TabIndex = 1
        Me.Button6.Text = "Button6"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(28, 75)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(6)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1824, 96)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Label4)
        Me.TabPage6.Controls.Add(Me.TextBox8)
        Me.TabPage6.Controls.Add(Me.Label3)
        Me.TabPage6.Controls.Add(Me.TextBox7)
        Me.TabPage6.Controls.Add(Me.Label2)
        Me.TabPage6.Controls.Add(Me.TextBox6)
        Me.TabPage6.Controls.Add(Me.Label1)
        Me.TabPage6.Controls.Add(Me.TextBox5)
        Me.TabPage6.Controls.Add(Me.Button8)
        Me.TabPage6.Location = New System.Drawing.Point(8, 39)
        Me.TabPage6.Margin = New System.Windows.Forms.Padding(6)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(2024, 940)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "patron ideal"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(30, 271)
        Me.Label4.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(215, 25)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Freq at which is omni"
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(330, 271)
        Me.TextBox8.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(98, 31)
        Me.TextBox8.TabIndex = 7
        Me.TextBox8.Text = "200"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(30, 221)
        Me.Label3.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(287, 25)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Freq for start going into omni"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(330, 221)
        Me.TextBox7.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(98, 31)
        Me.TextBox7.TabIndex = 5
        Me.TextBox7.Text = "500"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(174, 177)
        Me.Label2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(137, 25)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "ver coverage"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(330, 171)
        Me.TextBox6.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(98, 31)
        Me.TextBox6.TabIndex = 3
        Me.TextBox6.Text = "20"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(174, 127)
        Me.Label1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(141, 25)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Hor coverage"
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(330, 121)
        Me.TextBox5.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(98, 31)
        Me.TextBox5.TabIndex = 1
        Me.TextBox5.Text = "90"
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(36, 338)
        Me.Button8.Margin = New System.Windows.Forms.Padding(6)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(396, 44)
        Me.Button8.TabIndex = 0
        Me.Button8.Text = "exporta patron"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.SWeb)
        Me.TabPage7.Controls.Add(Me.Label5)
        Me.TabPage7.Controls.Add(Me.info_7_meas_date)
        Me.TabPage7.Controls.Add(Me.Label52)
        Me.TabPage7.Controls.Add(Me.info_6_measurement_by)
        Me.TabPage7.Controls.Add(Me.Label51)
        Me.TabPage7.Controls.Add(Me.info_1_clfautor)
        Me.TabPage7.Controls.Add(Me.info_4_website)
        Me.TabPage7.Controls.Add(Me.Label20)
        Me.TabPage7.Controls.Add(Me.Label50)
        Me.TabPage7.Controls.Add(Me.Label48)
        Me.TabPage7.Controls.Add(Me.info_5_manufacturer)
        Me.TabPage7.Controls.Add(Me.Label19)
        Me.TabPage7.Controls.Add(Me.info_3_model_name)
        Me.TabPage7.Controls.Add(Me.info_2_model_description)
        Me.TabPage7.Controls.Add(Me.Label49)
        Me.TabPage7.Controls.Add(Me.Button10)
        Me.TabPage7.Location = New System.Drawing.Point(8, 39)
        Me.TabPage7.Margin = New System.Windows.Forms.Padding(6)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(2024, 940)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "direct to PE"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'SWeb
        '
        Me.SWeb.Location = New System.Drawing.Point(234, 675)
        Me.SWeb.Margin = New System.Windows.Forms.Padding(6)
        Me.SWeb.Name = "SWeb"
        Me.SWeb.Size = New System.Drawing.Size(396, 31)
        Me.SWeb.TabIndex = 29
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(42, 681)
        Me.Label5.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(174, 25)
        Me.Label5.TabIndex = 28
        Me.Label5.Text = "Sensibilidad web"
        '
        'info_7_meas_date
        '
        Me.info_7_meas_date.Location = New System.Drawing.Point(234, 571)
        Me.info_7_meas_date.Margin = New System.Windows.Forms.Padding(6)
        Me.info_7_meas_date.Name = "info_7_meas_date"
        Me.info_7_meas_date.Size = New System.Drawing.Size(396, 31)
        Me.info_7_meas_date.TabIndex = 27
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(42, 577)
        Me.Label52.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(197, 25)
        Me.Label52.TabIndex = 26
        Me.Label52.Text = "Measurement date:"
        '
        'info_6_measurement_by
        '
        Me.info_6_measurement_by.Location = New System.Drawing.Point(234, 515)
        Me.info_6_measurement_by.Margin = New System.Windows.Forms.Padding(6)
        Me.info_6_measurement_by.Name = "info_6_measurement_by"
        Me.info_6_measurement_by.Size = New System.Drawing.Size(396, 31)
        Me.info_6_measurement_by.TabIndex = 25
        Me.info_6_measurement_by.Text = "Northwind Acoustics"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(42, 521)
        Me.Label51.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(178, 25)
        Me.Label51.TabIndex = 24
        Me.Label51.Text = "Measurement by:"
        '
        'info_1_clfautor
        '
        Me.info_1_clfautor.Location = New System.Drawing.Point(234, 265)
        Me.info_1_clfautor.Margin = New System.Windows.Forms.Padding(6)
        Me.info_1_clfautor.Name = "info_1_clfautor"
        Me.info_1_clfautor.Size = New System.Drawing.Size(396, 31)
        Me.info_1_clfautor.TabIndex = 15
        Me.info_1_clfautor.Text = "Northwind Acoustics"
        '
        'info_4_website
        '
        Me.info_4_website.Location = New System.Drawing.Point(234, 421)
        Me.info_4_website.Margin = New System.Windows.Forms.Padding(6)
        Me.info_4_website.Name = "info_4_website"
        Me.info_4_website.Size = New System.Drawing.Size(396, 31)
        Me.info_4_website.TabIndex = 23
        Me.info_4_website.Text = "www.northwindacoustics.example"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(102, 377)
        Me.Label20.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(136, 25)
        Me.Label20.TabIndex = 16
        Me.Label20.Text = "Model name:"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(102, 427)
        Me.Label50.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(103, 25)
        Me.Label50.TabIndex = 22
        Me.Label50.Text = "Web-site:"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(42, 471)
        Me.Label48.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(145, 25)
        Me.Label48.TabIndex = 18
        Me.Label48.Text = "Manufacturer:"
        '
        'info_5_manufacturer
        '
        Me.info_5_manufacturer.Location = New System.Drawing.Point(234, 465)
        Me.info_5_manufacturer.Margin = New System.Windows.Forms.Padding(6)
        Me.info_5_manufacturer.Name = "info_5_manufacturer"
        Me.info_5_manufacturer.Size = New System.Drawing.Size(396, 31)
        Me.info_5_manufacturer.TabIndex = 19
        Me.info_5_manufacturer.Text = "Northwind Acoustics"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(46, 271)
        Me.Label19.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(127, 25)
        Me.Label19.TabIndex = 14
        Me.Label19.Text = "CLF Author:"
        '
        'info_3_model_name
        '
        Me.info_3_model_name.Location = New System.Drawing.Point(234, 371)
        Me.info_3_model_name.Margin = New System.Windows.Forms.Padding(6)
        Me.info_3_model_name.Name = "info_3_model_name"
        Me.info_3_model_name.Size = New System.Drawing.Size(396, 31)
        Me.info_3_model_name.TabIndex = 17
        '
        'info_2_model_description
        '
        Me.info_2_model_description.Location = New System.Drawing.Point(234, 315)
        Me.info_2_model_description.Margin = New System.Windows.Forms.Padding(6)
        Me.info_2_model_description.Name = "info_2_model_description"
        Me.info_2_model_description.Size = New System.Drawing.Size(396, 31)
        Me.info_2_model_description.TabIndex = 21
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(42, 321)
        Me.Label49.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(188, 25)
        Me.Label49.TabIndex = 20
        Me.Label49.Text = "Model description:"
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(30, 37)
        Me.Button10.Margin = New System.Windows.Forms.Padding(6)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(630, 181)
        Me.Button10.TabIndex = 2
        Me.Button10.Text = "Genera salida de PE para caja 1"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.Panel1)
        Me.TabPage8.Location = New System.Drawing.Point(8, 39)
        Me.TabPage8.Margin = New System.Windows.Forms.Padding(6)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(2024, 940)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "clf"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.TextBox53)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.Button11)
        Me.Panel1.Controls.Add(Me.TextBox10)
        Me.Panel1.Controls.Add(Me.TextBox9)
        Me.Panel1.Location = New System.Drawing.Point(10, 6)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(6)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1812, 1160)
        Me.Panel1.TabIndex = 0
        '
        'TextBox53
        '
        Me.TextBox53.Location = New System.Drawing.Point(880, 915)
        Me.TextBox53.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox53.Multiline = True
        Me.TextBox53.Name = "TextBox53"
        Me.TextBox53.Size = New System.Drawing.Size(804, 179)
        Me.TextBox53.TabIndex = 23
        Me.TextBox53.Text = "<CABINET-SYSTEM>" & Global.Microsoft.VisualBasic.ChrW(9) & "<on-axis> " & Global.Microsoft.VisualBasic.ChrW(9) & "<+x>" & Global.Microsoft.VisualBasic.ChrW(9) & "<up>" & Global.Microsoft.VisualBasic.ChrW(9) & "<+z>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "<CABINET> " & Global.Microsoft.VisualBasic.ChrW(9) & "<EDGES> " & Global.Microsoft.VisualBasic.ChrW(9) & "1 " & Global.Microsoft.VisualBasic.ChrW(9) & "<ORIGIN> " & Global.Microsoft.VisualBasic.ChrW(9) & "0 " & Global.Microsoft.VisualBasic.ChrW(9) & "0" & Global.Microsoft.VisualBasic.ChrW(9) & "0"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.TextBox32)
        Me.Panel2.Controls.Add(Me.TextBox52)
        Me.Panel2.Controls.Add(Me.TextBox55)
        Me.Panel2.Controls.Add(Me.TextBox51)
        Me.Panel2.Controls.Add(Me.TextBox49)
        Me.Panel2.Controls.Add(Me.TextBox50)
        Me.Panel2.Controls.Add(Me.b59)
        Me.Panel2.Controls.Add(Me.b58)
        Me.Panel2.Controls.Add(Me.b57)
        Me.Panel2.Controls.Add(Me.b56)
        Me.Panel2.Controls.Add(Me.b55)
        Me.Panel2.Controls.Add(Me.b54)
        Me.Panel2.Controls.Add(Me.b53)
        Me.Panel2.Controls.Add(Me.b52)
        Me.Panel2.Controls.Add(Me.b51)
        Me.Panel2.Controls.Add(Me.b50)
        Me.Panel2.Controls.Add(Me.b49)
        Me.Panel2.Controls.Add(Me.a40)
        Me.Panel2.Controls.Add(Me.a39)
        Me.Panel2.Controls.Add(Me.a38)
        Me.Panel2.Controls.Add(Me.a37)
        Me.Panel2.Controls.Add(Me.a36)
        Me.Panel2.Controls.Add(Me.a35)
        Me.Panel2.Controls.Add(Me.a34)
        Me.Panel2.Controls.Add(Me.a33)
        Me.Panel2.Controls.Add(Me.a32)
        Me.Panel2.Controls.Add(Me.a31)
        Me.Panel2.Controls.Add(Me.a30)
        Me.Panel2.Controls.Add(Me.TextBox48)
        Me.Panel2.Controls.Add(Me.TextBox47)
        Me.Panel2.Controls.Add(Me.TextBox46)
        Me.Panel2.Controls.Add(Me.TextBox45)
        Me.Panel2.Controls.Add(Me.TextBox44)
        Me.Panel2.Controls.Add(Me.TextBox43)
        Me.Panel2.Controls.Add(Me.TextBox42)
        Me.Panel2.Controls.Add(Me.TextBox41)
        Me.Panel2.Controls.Add(Me.TextBox40)
        Me.Panel2.Controls.Add(Me.TextBox39)
        Me.Panel2.Controls.Add(Me.TextBox38)
        Me.Panel2.Controls.Add(Me.TextBox37)
        Me.Panel2.Controls.Add(Me.TextBox36)
        Me.Panel2.Controls.Add(Me.TextBox35)
        Me.Panel2.Controls.Add(Me.TextBox34)
        Me.Panel2.Controls.Add(Me.TextBox33)
        Me.Panel2.Controls.Add(Me.elnombre)
        Me.Panel2.Controls.Add(Me.TextBox31)
        Me.Panel2.Controls.Add(Me.TextBox30)
        Me.Panel2.Controls.Add(Me.TextBox29)
        Me.Panel2.Controls.Add(Me.TextBox28)
        Me.Panel2.Controls.Add(Me.TextBox27)
        Me.Panel2.Controls.Add(Me.TextBox26)
        Me.Panel2.Controls.Add(Me.TextBox25)
        Me.Panel2.Controls.Add(Me.TextBox24)
        Me.Panel2.Controls.Add(Me.TextBox11)
        Me.Panel2.Controls.Add(Me.TextBox23)
        Me.Panel2.Controls.Add(Me.TextBox12)
        Me.Panel2.Controls.Add(Me.TextBox22)
        Me.Panel2.Controls.Add(Me.TextBox13)
        Me.Panel2.Controls.Add(Me.TextBox21)
        Me.Panel2.Controls.Add(Me.TextBox14)
        Me.Panel2.Controls.Add(Me.TextBox20)
        Me.Panel2.Controls.Add(Me.TextBox15)
        Me.Panel2.Controls.Add(Me.TextBox19)
        Me.Panel2.Controls.Add(Me.TextBox16)
        Me.Panel2.Controls.Add(Me.TextBox18)
        Me.Panel2.Controls.Add(Me.TextBox17)
        Me.Panel2.Location = New System.Drawing.Point(208, 56)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(6)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1552, 848)
        Me.Panel2.TabIndex = 22
        '
        'TextBox32
        '
        Me.TextBox32.Location = New System.Drawing.Point(1158, 787)
        Me.TextBox32.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Size = New System.Drawing.Size(352, 31)
        Me.TextBox32.TabIndex = 39
        Me.TextBox32.Text = "16000"
        '
        'TextBox52
        '
        Me.TextBox52.BackColor = System.Drawing.Color.LightCoral
        Me.TextBox52.Location = New System.Drawing.Point(1112, 417)
        Me.TextBox52.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox52.Name = "TextBox52"
        Me.TextBox52.Size = New System.Drawing.Size(180, 31)
        Me.TextBox52.TabIndex = 79
        Me.TextBox52.Text = "1000"
        '
        'TextBox55
        '
        Me.TextBox55.Location = New System.Drawing.Point(766, 787)
        Me.TextBox55.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox55.Name = "TextBox55"
        Me.TextBox55.Size = New System.Drawing.Size(376, 31)
        Me.TextBox55.TabIndex = 38
        Me.TextBox55.Text = "<MAXBAND>"
        '
        'TextBox51
        '
        Me.TextBox51.Location = New System.Drawing.Point(998, 417)
        Me.TextBox51.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox51.Name = "TextBox51"
        Me.TextBox51.Size = New System.Drawing.Size(98, 31)
        Me.TextBox51.TabIndex = 78
        Me.TextBox51.Text = "<power>"
        '
        'TextBox49
        '
        Me.TextBox49.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.TextBox49.Location = New System.Drawing.Point(398, 167)
        Me.TextBox49.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox49.Name = "TextBox49"
        Me.TextBox49.Size = New System.Drawing.Size(352, 31)
        Me.TextBox49.TabIndex = 77
        '
        'TextBox50
        '
        Me.TextBox50.Location = New System.Drawing.Point(6, 167)
        Me.TextBox50.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox50.Name = "TextBox50"
        Me.TextBox50.Size = New System.Drawing.Size(376, 31)
        Me.TextBox50.TabIndex = 76
        Me.TextBox50.Text = "<INFOFILE>"
        '
        'b59
        '
        Me.b59.Location = New System.Drawing.Point(1158, 717)
        Me.b59.Margin = New System.Windows.Forms.Padding(6)
        Me.b59.Name = "b59"
        Me.b59.Size = New System.Drawing.Size(352, 31)
        Me.b59.TabIndex = 75
        Me.b59.Text = "<relative>" & Global.Microsoft.VisualBasic.ChrW(9) & "<SIGN>" & Global.Microsoft.VisualBasic.ChrW(9) & "<actual>"
        '
        'b58
        '
        Me.b58.Location = New System.Drawing.Point(1158, 667)
        Me.b58.Margin = New System.Windows.Forms.Padding(6)
        Me.b58.Name = "b58"
        Me.b58.Size = New System.Drawing.Size(352, 31)
        Me.b58.TabIndex = 74
        Me.b58.Text = "<default>"
        '
        'b57
        '
        Me.b57.Location = New System.Drawing.Point(1158, 617)
        Me.b57.Margin = New System.Windows.Forms.Padding(6)
        Me.b57.Name = "b57"
        Me.b57.Size = New System.Drawing.Size(352, 31)
        Me.b57.TabIndex = 73
        Me.b57.Text = "<none>"
        '
        'b56
        '
        Me.b56.Location = New System.Drawing.Point(1158, 567)
        Me.b56.Margin = New System.Windows.Forms.Padding(6)
        Me.b56.Name = "b56"
        Me.b56.Size = New System.Drawing.Size(352, 31)
        Me.b56.TabIndex = 72
        Me.b56.Text = "at 1m"
        '
        'b55
        '
        Me.b55.Location = New System.Drawing.Point(1158, 517)
        Me.b55.Margin = New System.Windows.Forms.Padding(6)
        Me.b55.Name = "b55"
        Me.b55.Size = New System.Drawing.Size(352, 31)
        Me.b55.TabIndex = 71
        Me.b55.Text = "<nodata>"
        '
        'b54
        '
        Me.b54.Location = New System.Drawing.Point(1158, 467)
        Me.b54.Margin = New System.Windows.Forms.Padding(6)
        Me.b54.Name = "b54"
        Me.b54.Size = New System.Drawing.Size(352, 31)
        Me.b54.TabIndex = 70
        Me.b54.Text = "<Fullsphere>"
        '
        'b53
        '
        Me.b53.Location = New System.Drawing.Point(1308, 417)
        Me.b53.Margin = New System.Windows.Forms.Padding(6)
        Me.b53.Name = "b53"
        Me.b53.Size = New System.Drawing.Size(202, 31)
        Me.b53.TabIndex = 69
        Me.b53.Text = "<method>" & Global.Microsoft.VisualBasic.ChrW(9) & "<aes2-1984>"
        '
        'b52
        '
        Me.b52.Location = New System.Drawing.Point(1158, 367)
        Me.b52.Margin = New System.Windows.Forms.Padding(6)
        Me.b52.Name = "b52"
        Me.b52.Size = New System.Drawing.Size(352, 31)
        Me.b52.TabIndex = 68
        '
        'b51
        '
        Me.b51.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.b51.Location = New System.Drawing.Point(1158, 317)
        Me.b51.Margin = New System.Windows.Forms.Padding(6)
        Me.b51.Name = "b51"
        Me.b51.Size = New System.Drawing.Size(352, 31)
        Me.b51.TabIndex = 67
        Me.b51.Text = "4"
        '
        'b50
        '
        Me.b50.Location = New System.Drawing.Point(1158, 267)
        Me.b50.Margin = New System.Windows.Forms.Padding(6)
        Me.b50.Name = "b50"
        Me.b50.Size = New System.Drawing.Size(352, 31)
        Me.b50.TabIndex = 66
        '
        'b49
        '
        Me.b49.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.b49.Location = New System.Drawing.Point(1158, 217)
        Me.b49.Margin = New System.Windows.Forms.Padding(6)
        Me.b49.Name = "b49"
        Me.b49.Size = New System.Drawing.Size(352, 31)
        Me.b49.TabIndex = 65
        Me.b49.Text = "110"
        '
        'a40
        '
        Me.a40.Location = New System.Drawing.Point(766, 717)
        Me.a40.Margin = New System.Windows.Forms.Padding(6)
        Me.a40.Name = "a40"
        Me.a40.Size = New System.Drawing.Size(376, 31)
        Me.a40.TabIndex = 56
        Me.a40.Text = "<BALLOON-REF>"
        '
        'a39
        '
        Me.a39.Location = New System.Drawing.Point(766, 667)
        Me.a39.Margin = New System.Windows.Forms.Padding(6)
        Me.a39.Name = "a39"
        Me.a39.Size = New System.Drawing.Size(376, 31)
        Me.a39.TabIndex = 55
        Me.a39.Text = "<BALLOON-ARC-ORDER>"
        '
        'a38
        '
        Me.a38.Location = New System.Drawing.Point(766, 617)
        Me.a38.Margin = New System.Windows.Forms.Padding(6)
        Me.a38.Name = "a38"
        Me.a38.Size = New System.Drawing.Size(376, 31)
        Me.a38.TabIndex = 54
        Me.a38.Text = "<BALLOON-SYMMETRY>"
        '
        'a37
        '
        Me.a37.Location = New System.Drawing.Point(766, 567)
        Me.a37.Margin = New System.Windows.Forms.Padding(6)
        Me.a37.Name = "a37"
        Me.a37.Size = New System.Drawing.Size(376, 31)
        Me.a37.TabIndex = 53
        Me.a37.Text = "<AXIAL-SPECTRUM-INFO>"
        '
        'a36
        '
        Me.a36.Location = New System.Drawing.Point(766, 517)
        Me.a36.Margin = New System.Windows.Forms.Padding(6)
        Me.a36.Name = "a36"
        Me.a36.Size = New System.Drawing.Size(376, 31)
        Me.a36.TabIndex = 52
        Me.a36.Text = "<AXIAL-SPECTRUM>"
        '
        'a35
        '
        Me.a35.Location = New System.Drawing.Point(766, 467)
        Me.a35.Margin = New System.Windows.Forms.Padding(6)
        Me.a35.Name = "a35"
        Me.a35.Size = New System.Drawing.Size(376, 31)
        Me.a35.TabIndex = 51
        Me.a35.Text = "<RADIATION>"
        '
        'a34
        '
        Me.a34.Location = New System.Drawing.Point(766, 417)
        Me.a34.Margin = New System.Windows.Forms.Padding(6)
        Me.a34.Name = "a34"
        Me.a34.Size = New System.Drawing.Size(216, 31)
        Me.a34.TabIndex = 50
        Me.a34.Text = "<TOTMAXINPUT>"
        '
        'a33
        '
        Me.a33.Location = New System.Drawing.Point(766, 367)
        Me.a33.Margin = New System.Windows.Forms.Padding(6)
        Me.a33.Name = "a33"
        Me.a33.Size = New System.Drawing.Size(376, 31)
        Me.a33.TabIndex = 49
        Me.a33.Text = "<IMPEDANCE-INFO>"
        '
        'a32
        '
        Me.a32.Location = New System.Drawing.Point(766, 317)
        Me.a32.Margin = New System.Windows.Forms.Padding(6)
        Me.a32.Name = "a32"
        Me.a32.Size = New System.Drawing.Size(376, 31)
        Me.a32.TabIndex = 48
        Me.a32.Text = "<IMPEDANCE>"
        '
        'a31
        '
        Me.a31.Location = New System.Drawing.Point(766, 267)
        Me.a31.Margin = New System.Windows.Forms.Padding(6)
        Me.a31.Name = "a31"
        Me.a31.Size = New System.Drawing.Size(376, 31)
        Me.a31.TabIndex = 47
        Me.a31.Text = "<SENSITIVITY-INFO>"
        '
        'a30
        '
        Me.a30.Location = New System.Drawing.Point(766, 217)
        Me.a30.Margin = New System.Windows.Forms.Padding(6)
        Me.a30.Name = "a30"
        Me.a30.Size = New System.Drawing.Size(376, 31)
        Me.a30.TabIndex = 46
        Me.a30.Text = "<SENSITIVITY>"
        '
        'TextBox48
        '
        Me.TextBox48.Location = New System.Drawing.Point(1158, 167)
        Me.TextBox48.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox48.Name = "TextBox48"
        Me.TextBox48.Size = New System.Drawing.Size(352, 31)
        Me.TextBox48.TabIndex = 45
        Me.TextBox48.Text = "<Passive>"
        '
        'TextBox47
        '
        Me.TextBox47.Location = New System.Drawing.Point(1158, 117)
        Me.TextBox47.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox47.Name = "TextBox47"
        Me.TextBox47.Size = New System.Drawing.Size(352, 31)
        Me.TextBox47.TabIndex = 44
        Me.TextBox47.Text = "2.83"
        '
        'TextBox46
        '
        Me.TextBox46.Location = New System.Drawing.Point(1158, 67)
        Me.TextBox46.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox46.Name = "TextBox46"
        Me.TextBox46.Size = New System.Drawing.Size(352, 31)
        Me.TextBox46.TabIndex = 43
        Me.TextBox46.Text = "1"
        '
        'TextBox45
        '
        Me.TextBox45.Location = New System.Drawing.Point(1158, 17)
        Me.TextBox45.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox45.Size = New System.Drawing.Size(352, 31)
        Me.TextBox45.TabIndex = 42
        Me.TextBox45.Text = "Semi-Anechoic"
        '
        'TextBox44
        '
        Me.TextBox44.Location = New System.Drawing.Point(398, 767)
        Me.TextBox44.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.Size = New System.Drawing.Size(352, 31)
        Me.TextBox44.TabIndex = 41
        Me.TextBox44.Text = "Tef Analyser"
        '
        'TextBox43
        '
        Me.TextBox43.Location = New System.Drawing.Point(398, 717)
        Me.TextBox43.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.Size = New System.Drawing.Size(352, 31)
        Me.TextBox43.TabIndex = 40
        Me.TextBox43.Text = "2020-JAN-04"
        '
        'TextBox42
        '
        Me.TextBox42.Location = New System.Drawing.Point(398, 667)
        Me.TextBox42.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.Size = New System.Drawing.Size(352, 31)
        Me.TextBox42.TabIndex = 39
        Me.TextBox42.Text = "info@northwindacoustics.example"
        '
        'TextBox41
        '
        Me.TextBox41.Location = New System.Drawing.Point(398, 617)
        Me.TextBox41.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.Size = New System.Drawing.Size(352, 31)
        Me.TextBox41.TabIndex = 38
        Me.TextBox41.Text = "Northwind Acoustics"
        '
        'TextBox40
        '
        Me.TextBox40.Location = New System.Drawing.Point(398, 567)
        Me.TextBox40.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.Size = New System.Drawing.Size(352, 31)
        Me.TextBox40.TabIndex = 37
        Me.TextBox40.Text = "16000"
        '
        'TextBox39
        '
        Me.TextBox39.Location = New System.Drawing.Point(398, 517)
        Me.TextBox39.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.Size = New System.Drawing.Size(352, 31)
        Me.TextBox39.TabIndex = 36
        Me.TextBox39.Text = "50"
        '
        'TextBox38
        '
        Me.TextBox38.Location = New System.Drawing.Point(398, 467)
        Me.TextBox38.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.Size = New System.Drawing.Size(352, 31)
        Me.TextBox38.TabIndex = 35
        Me.TextBox38.Text = "20"
        '
        'TextBox37
        '
        Me.TextBox37.Location = New System.Drawing.Point(398, 417)
        Me.TextBox37.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Size = New System.Drawing.Size(352, 31)
        Me.TextBox37.TabIndex = 34
        Me.TextBox37.Text = "Hanging"
        '
        'TextBox36
        '
        Me.TextBox36.Location = New System.Drawing.Point(398, 367)
        Me.TextBox36.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Size = New System.Drawing.Size(352, 31)
        Me.TextBox36.TabIndex = 33
        Me.TextBox36.Text = "black"
        '
        'TextBox35
        '
        Me.TextBox35.Location = New System.Drawing.Point(398, 317)
        Me.TextBox35.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.Size = New System.Drawing.Size(352, 31)
        Me.TextBox35.TabIndex = 32
        Me.TextBox35.Text = "-"
        '
        'TextBox34
        '
        Me.TextBox34.Location = New System.Drawing.Point(398, 267)
        Me.TextBox34.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Size = New System.Drawing.Size(352, 31)
        Me.TextBox34.TabIndex = 31
        Me.TextBox34.Text = "http://www.northwindacoustics.example"
        '
        'TextBox33
        '
        Me.TextBox33.Location = New System.Drawing.Point(398, 217)
        Me.TextBox33.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Size = New System.Drawing.Size(352, 31)
        Me.TextBox33.TabIndex = 30
        Me.TextBox33.Text = "Northwind Acoustics"
        '
        'elnombre
        '
        Me.elnombre.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.elnombre.Location = New System.Drawing.Point(398, 117)
        Me.elnombre.Margin = New System.Windows.Forms.Padding(6)
        Me.elnombre.Name = "elnombre"
        Me.elnombre.Size = New System.Drawing.Size(352, 31)
        Me.elnombre.TabIndex = 29
        Me.elnombre.Text = "J2a"
        '
        'TextBox31
        '
        Me.TextBox31.Location = New System.Drawing.Point(398, 73)
        Me.TextBox31.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Size = New System.Drawing.Size(352, 31)
        Me.TextBox31.TabIndex = 28
        Me.TextBox31.Text = "1"
        '
        'TextBox30
        '
        Me.TextBox30.Location = New System.Drawing.Point(398, 17)
        Me.TextBox30.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Size = New System.Drawing.Size(352, 31)
        Me.TextBox30.TabIndex = 27
        '
        'TextBox29
        '
        Me.TextBox29.Location = New System.Drawing.Point(766, 167)
        Me.TextBox29.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New System.Drawing.Size(376, 31)
        Me.TextBox29.TabIndex = 26
        Me.TextBox29.Text = "<TYPE>"
        '
        'TextBox28
        '
        Me.TextBox28.Location = New System.Drawing.Point(766, 117)
        Me.TextBox28.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(376, 31)
        Me.TextBox28.TabIndex = 25
        Me.TextBox28.Text = "<MEASUREMENT-INPUTVOLTAGE>"
        '
        'TextBox27
        '
        Me.TextBox27.Location = New System.Drawing.Point(766, 67)
        Me.TextBox27.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(376, 31)
        Me.TextBox27.TabIndex = 24
        Me.TextBox27.Text = "<MEASUREMENT-DISTANCE>"
        '
        'TextBox26
        '
        Me.TextBox26.Location = New System.Drawing.Point(766, 17)
        Me.TextBox26.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(376, 31)
        Me.TextBox26.TabIndex = 23
        Me.TextBox26.Text = "<MEASUREMENT-ENVIRONMENT>"
        '
        'TextBox25
        '
        Me.TextBox25.Location = New System.Drawing.Point(6, 767)
        Me.TextBox25.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(376, 31)
        Me.TextBox25.TabIndex = 22
        Me.TextBox25.Text = "<MEASUREMENT-NOTE>"
        '
        'TextBox24
        '
        Me.TextBox24.Location = New System.Drawing.Point(6, 717)
        Me.TextBox24.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(376, 31)
        Me.TextBox24.TabIndex = 21
        Me.TextBox24.Text = "<MEASUREMENT-DATE>"
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(6, 17)
        Me.TextBox11.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(376, 31)
        Me.TextBox11.TabIndex = 8
        Me.TextBox11.Text = "<CLF2>"
        '
        'TextBox23
        '
        Me.TextBox23.Location = New System.Drawing.Point(6, 667)
        Me.TextBox23.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(376, 31)
        Me.TextBox23.TabIndex = 20
        Me.TextBox23.Text = "<MEASUREMENT-EMAIL>"
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(6, 67)
        Me.TextBox12.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(376, 31)
        Me.TextBox12.TabIndex = 9
        Me.TextBox12.Text = "<VERSION>"
        '
        'TextBox22
        '
        Me.TextBox22.Location = New System.Drawing.Point(6, 617)
        Me.TextBox22.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(376, 31)
        Me.TextBox22.TabIndex = 19
        Me.TextBox22.Text = "<MEASUREMENT-CONTACT>"
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(6, 117)
        Me.TextBox13.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(376, 31)
        Me.TextBox13.TabIndex = 10
        Me.TextBox13.Text = "<MODELNAME>"
        '
        'TextBox21
        '
        Me.TextBox21.Location = New System.Drawing.Point(6, 567)
        Me.TextBox21.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(376, 31)
        Me.TextBox21.TabIndex = 18
        Me.TextBox21.Text = "<MAXBAND>"
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(6, 217)
        Me.TextBox14.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(376, 31)
        Me.TextBox14.TabIndex = 11
        Me.TextBox14.Text = "<MANUFACTURER>"
        '
        'TextBox20
        '
        Me.TextBox20.Location = New System.Drawing.Point(6, 517)
        Me.TextBox20.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(376, 31)
        Me.TextBox20.TabIndex = 17
        Me.TextBox20.Text = "<MINBAND>"
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(6, 267)
        Me.TextBox15.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(376, 31)
        Me.TextBox15.TabIndex = 12
        Me.TextBox15.Text = "<WEB-SITE>"
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(6, 467)
        Me.TextBox19.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(376, 31)
        Me.TextBox19.TabIndex = 16
        Me.TextBox19.Text = "<WEIGHT>"
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(6, 317)
        Me.TextBox16.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(376, 31)
        Me.TextBox16.TabIndex = 13
        Me.TextBox16.Text = "<DESCRIPTION>"
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(6, 417)
        Me.TextBox18.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(376, 31)
        Me.TextBox18.TabIndex = 15
        Me.TextBox18.Text = "<MOUNTING>"
        '
        'TextBox17
        '
        Me.TextBox17.Location = New System.Drawing.Point(6, 367)
        Me.TextBox17.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(376, 31)
        Me.TextBox17.TabIndex = 14
        Me.TextBox17.Text = "<COLORS>"
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(208, 0)
        Me.Button11.Margin = New System.Windows.Forms.Padding(6)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(344, 44)
        Me.Button11.TabIndex = 5
        Me.Button11.Text = "de la caja 1 con tabs"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(30, 915)
        Me.TextBox10.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox10.Multiline = True
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(888, 158)
        Me.TextBox10.TabIndex = 7
        Me.TextBox10.Text = "<CABINET-SYSTEM>" & Global.Microsoft.VisualBasic.ChrW(9) & "<on-axis>" & Global.Microsoft.VisualBasic.ChrW(9) & "<+x>" & Global.Microsoft.VisualBasic.ChrW(9) & "<up>" & Global.Microsoft.VisualBasic.ChrW(9) & "<+z>" & _
            Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & _
            Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & _
            Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & _
            Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<CABINET>" & Global.Microsoft.VisualBasic.ChrW(9) & "<Trapezoidal>" & Global.Microsoft.VisualBasic.ChrW(9) & "-0.20" & Global.Microsoft.VisualBasic.ChrW(9) & "0.10" & Global.Microsoft.VisualBasic.ChrW(9) & "-0.10" & Global.Microsoft.VisualBasic.ChrW(9) & "0.10" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "-0.20" & Global.Microsoft.VisualBasic.ChrW(9) & "0.20" & Global.Microsoft.VisualBasic.ChrW(9) & "-0.10" & Global.Microsoft.VisualBasic.ChrW(9) & "0.10" & Global.Microsoft.VisualBasic.ChrW(9) & "-0.20" & Global.Microsoft.VisualBasic.ChrW(9) & "0.20" & _
            Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & _
            Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & _
            Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & _
            Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & _
            Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<CLF2END>"
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(30, 240)
        Me.TextBox9.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox9.Multiline = True
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(318, 366)
        Me.TextBox9.TabIndex = 6
        Me.TextBox9.Text = resources.GetString("TextBox9.Text")
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.Button12)
        Me.TabPage9.Location = New System.Drawing.Point(8, 39)
        Me.TabPage9.Margin = New System.Windows.Forms.Padding(6)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(2024, 940)
        Me.TabPage9.TabIndex = 8
        Me.TabPage9.Text = "for gll"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(52, 40)
        Me.Button12.Margin = New System.Windows.Forms.Padding(6)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(344, 44)
        Me.Button12.TabIndex = 6
        Me.Button12.Text = "de la caja 1 con tabs"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.Button14)
        Me.TabPage10.Controls.Add(Me.Button13)
        Me.TabPage10.Location = New System.Drawing.Point(8, 39)
        Me.TabPage10.Margin = New System.Windows.Forms.Padding(6)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Size = New System.Drawing.Size(2024, 940)
        Me.TabPage10.TabIndex = 9
        Me.TabPage10.Text = "POLAR a 2d"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(870, 38)
        Me.Button14.Margin = New System.Windows.Forms.Padding(6)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(292, 223)
        Me.Button14.TabIndex = 1
        Me.Button14.Text = "exporta colores lista completa en formato r g b 3 lineas cada color. Primera line" & _
            "a indica el numero de colores"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(78, 65)
        Me.Button13.Margin = New System.Windows.Forms.Padding(6)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(344, 169)
        Me.Button13.TabIndex = 0
        Me.Button13.Text = "EXPORTA caja 1 para programa 2d en formato max spl respuesta31 y 31x72 patron"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'TabPage12
        '
        Me.TabPage12.Location = New System.Drawing.Point(8, 39)
        Me.TabPage12.Margin = New System.Windows.Forms.Padding(6)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Size = New System.Drawing.Size(2024, 940)
        Me.TabPage12.TabIndex = 11
        Me.TabPage12.Text = "pesos"
        Me.TabPage12.UseVisualStyleBackColor = True
        '
        'TabPage13
        '
        Me.TabPage13.Controls.Add(Me.finalDxf)
        Me.TabPage13.Controls.Add(Me.inicioDxf)
        Me.TabPage13.Location = New System.Drawing.Point(8, 39)
        Me.TabPage13.Margin = New System.Windows.Forms.Padding(6)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Size = New System.Drawing.Size(2024, 940)
        Me.TabPage13.TabIndex = 12
        Me.TabPage13.Text = "dxf"
        Me.TabPage13.UseVisualStyleBackColor = True
        '
        'finalDxf
        '
        Me.finalDxf.Location = New System.Drawing.Point(712, 92)
        Me.finalDxf.Margin = New System.Windows.Forms.Padding(6)
        Me.finalDxf.Multiline = True
        Me.finalDxf.Name = "finalDxf"
        Me.finalDxf.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.finalDxf.Size = New System.Drawing.Size(664, 219)
        Me.finalDxf.TabIndex = 2
        Me.finalDxf.Text = "0" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ENDSEC" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "0" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "EOF"
        '
        'inicioDxf
        '
        Me.inicioDxf.Location = New System.Drawing.Point(32, 92)
        Me.inicioDxf.Margin = New System.Windows.Forms.Padding(6)
        Me.inicioDxf.Multiline = True
        Me.inicioDxf.Name = "inicioDxf"
        Me.inicioDxf.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.inicioDxf.Size = New System.Drawing.Size(664, 219)
        Me.inicioDxf.TabIndex = 1
        Me.inicioDxf.Text = resources.GetString("inicioDxf.Text")
        '
        'TabPage14
        '
        Me.TabPage14.Controls.Add(Me.Button42)
        Me.TabPage14.Controls.Add(Me.TextBox56)
        Me.TabPage14.Controls.Add(Me.Button39)
        Me.TabPage14.Location = New System.Drawing.Point(8, 39)
        Me.TabPage14.Margin = New System.Windows.Forms.Padding(6)
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.Size = New System.Drawing.Size(2024, 940)
        Me.TabPage14.TabIndex = 13
        Me.TabPage14.Text = "para JS"
        Me.TabPage14.UseVisualStyleBackColor = True
        '
        'Button42
        '
        Me.Button42.Location = New System.Drawing.Point(148, 150)
        Me.Button42.Margin = New System.Windows.Forms.Padding(6)
        Me.Button42.Name = "Button42"
        Me.Button42.Size = New System.Drawing.Size(300, 87)
        Me.Button42.TabIndex = 2
        Me.Button42.Text = "Modelo1 a JS"
        Me.Button42.UseVisualStyleBackColor = True
        '
        'TextBox56
        '
        Me.TextBox56.Location = New System.Drawing.Point(512, 65)
        Me.TextBox56.Margin = New System.Windows.Forms.Padding(6)
        Me.TextBox56.Multiline = True
        Me.TextBox56.Name = "TextBox56"
        Me.TextBox56.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox56.Size = New System.Drawing.Size(1336, 467)
        Me.TextBox56.TabIndex = 1
        '
        'Button39
        '
        Me.Button39.Location = New System.Drawing.Point(298, 65)
        Me.Button39.Margin = New System.Windows.Forms.Padding(6)
        Me.Button39.Name = "Button39"
        Me.Button39.Size = New System.Drawing.Size(150, 44)
        Me.Button39.TabIndex = 0
        Me.Button39.Text = "Button39"
        Me.Button39.UseVisualStyleBackColor = True
        '
        'TabPage15
        '
        Me.TabPage15.Controls.Add(Me.Button45)
        Me.TabPage15.Location = New System.Drawing.Point(8, 39)
        Me.TabPage15.Name = "TabPage15"
        Me.TabPage15.Size = New System.Drawing.Size(2024, 940)
        Me.TabPage15.TabIndex = 14
        Me.TabPage15.Text = "rh"
        Me.TabPage15.UseVisualStyleBackColor = True
        '
        'Button45
        '
        Me.Button45.Location = New System.Drawing.Point(19, 33)
        Me.Button45.Name = "Button45"
        Me.Button45.Size = New System.Drawing.Size(515, 170)
        Me.Button45.TabIndex = 0
        Me.Button45.Text = "Button45"
        Me.Button45.UseVisualStyleBackColor = True
        '
        'TabPage17
        '
        Me.TabPage17.Controls.Add(Me.NumericUpDownInchesObligatorio)
        Me.TabPage17.Controls.Add(Me.Label7)
        Me.TabPage17.Controls.Add(Me.Label6)
        Me.TabPage17.Controls.Add(Me.TextBoxNameObligatorio)
        Me.TabPage17.Controls.Add(Me.Button55)
        Me.TabPage17.Controls.Add(Me.Button54)
        Me.TabPage17.Location = New System.Drawing.Point(8, 39)
        Me.TabPage17.Name = "TabPage17"
        Me.TabPage17.Size = New System.Drawing.Size(2024, 940)
        Me.TabPage17.TabIndex = 16
        Me.TabPage17.Text = "RC"
        Me.TabPage17.UseVisualStyleBackColor = True
        '
        'NumericUpDownInchesObligatorio
        '
        Me.NumericUpDownInchesObligatorio.Location = New System.Drawing.Point(446, 211)
        Me.NumericUpDownInchesObligatorio.Name = "NumericUpDownInchesObligatorio"
        Me.NumericUpDownInchesObligatorio.Size = New System.Drawing.Size(110, 31)
        Me.NumericUpDownInchesObligatorio.TabIndex = 6
        Me.NumericUpDownInchesObligatorio.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(245, 217)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(195, 25)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "Inches (obligatorio)"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(71, 167)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(188, 25)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Name (obligatorio)"
        '
        'TextBoxNameObligatorio
        '
        Me.TextBoxNameObligatorio.Location = New System.Drawing.Point(265, 164)
        Me.TextBoxNameObligatorio.Name = "TextBoxNameObligatorio"
        Me.TextBoxNameObligatorio.Size = New System.Drawing.Size(285, 31)
        Me.TextBoxNameObligatorio.TabIndex = 3
        '
        'Button55
        '
        Me.Button55.Location = New System.Drawing.Point(45, 308)
        Me.Button55.Name = "Button55"
        Me.Button55.Size = New System.Drawing.Size(469, 82)
        Me.Button55.TabIndex = 2
        Me.Button55.Text = "import to model 1"
        Me.Button55.UseVisualStyleBackColor = True
        '
        'Button54
        '
        Me.Button54.Location = New System.Drawing.Point(45, 56)
        Me.Button54.Name = "Button54"
        Me.Button54.Size = New System.Drawing.Size(469, 82)
        Me.Button54.TabIndex = 1
        Me.Button54.Text = "export modelo de la caja 1 to bynary"
        Me.Button54.UseVisualStyleBackColor = True
        '
        'Button57
        '
        Me.Button57.Location = New System.Drawing.Point(97, 626)
        Me.Button57.Name = "Button57"
        Me.Button57.Size = New System.Drawing.Size(351, 73)
        Me.Button57.TabIndex = 10
        Me.Button57.Text = "GENERAR inicializar 3"
        Me.Button57.UseVisualStyleBackColor = True
        '
        'UTILITARIO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(12.0!, 25.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(2122, 1013)
        Me.Controls.Add(Me.TabControl1)
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.Name = "UTILITARIO"
        Me.Text = "UTILITARIO"
        Me.TopMost = True
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage16.ResumeLayout(False)
        Me.TabPage16.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage11.ResumeLayout(False)
        Me.TabPage11.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage13.ResumeLayout(False)
        Me.TabPage13.PerformLayout()
        Me.TabPage14.ResumeLayout(False)
        Me.TabPage14.PerformLayout()
        Me.TabPage15.ResumeLayout(False)
        Me.TabPage17.ResumeLayout(False)
        Me.TabPage17.PerformLayout()
        CType(Me.NumericUpDownInchesObligatorio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private components As System.ComponentModel.IContainer
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents b59 As System.Windows.Forms.TextBox
    Friend WithEvents b58 As System.Windows.Forms.TextBox
    Friend WithEvents b57 As System.Windows.Forms.TextBox
    Friend WithEvents b56 As System.Windows.Forms.TextBox
    Friend WithEvents b55 As System.Windows.Forms.TextBox
    Friend WithEvents b54 As System.Windows.Forms.TextBox
    Friend WithEvents b53 As System.Windows.Forms.TextBox
    Friend WithEvents b52 As System.Windows.Forms.TextBox
    Friend WithEvents b50 As System.Windows.Forms.TextBox
    Friend WithEvents a40 As System.Windows.Forms.TextBox
    Friend WithEvents a39 As System.Windows.Forms.TextBox
    Friend WithEvents a38 As System.Windows.Forms.TextBox
    Friend WithEvents a37 As System.Windows.Forms.TextBox
    Friend WithEvents a36 As System.Windows.Forms.TextBox
    Friend WithEvents a35 As System.Windows.Forms.TextBox
    Friend WithEvents a34 As System.Windows.Forms.TextBox
    Friend WithEvents a33 As System.Windows.Forms.TextBox
    Friend WithEvents a32 As System.Windows.Forms.TextBox
    Friend WithEvents a31 As System.Windows.Forms.TextBox
    Friend WithEvents a30 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox48 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox47 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox46 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox45 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox44 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox43 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox42 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox41 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox40 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox39 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox38 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox35 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox34 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
End Class
