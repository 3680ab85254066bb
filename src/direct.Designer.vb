Partial Class direct
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(direct))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.panelSpeakers = New System.Windows.Forms.Panel()
        Me.TabControlspeakers = New System.Windows.Forms.TabControl()
        Me.tab_speakers_location = New System.Windows.Forms.TabPage()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.panel_speakers_location = New System.Windows.Forms.Panel()
        Me.tab_speakers_crossover = New System.Windows.Forms.TabPage()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.panel_speakers_crossover = New System.Windows.Forms.Panel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TabControl3 = New System.Windows.Forms.TabControl()
        Me.tabAudiencesLocation = New System.Windows.Forms.TabPage()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label207 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label212 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.panel_audiences_location = New System.Windows.Forms.Panel()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.panel_mics_location = New System.Windows.Forms.Panel()
        Me.tabLayers = New System.Windows.Forms.TabPage()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.jPanelDeLayers = New System.Windows.Forms.Panel()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.GuardaProyectoDirect = New System.Windows.Forms.SaveFileDialog()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportSketchupModelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UndoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WindowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.New3dToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewFRToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainLayoutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NormalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VisualizationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HalfScreenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FloatWindowsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearSoloToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearMuteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AllSpeakersOnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AllSpeakersOffToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AllAudiencesOnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AllAudiencesOffToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WireframeEditorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.XToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TextureEditorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DoToSelectedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DoToAudiencesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportClusterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BoxesWeightsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProjectEditorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfigToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SPLColorsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PreferencesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AirAttenuationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GlobalCrossoverToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShortcutsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProbesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LinksToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AbreProyectoDirect = New System.Windows.Forms.OpenFileDialog()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.signalTypeCombo = New System.Windows.Forms.ComboBox()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.ButtonFeetMeters = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.panelSpeakers.SuspendLayout()
        Me.TabControlspeakers.SuspendLayout()
        Me.tab_speakers_location.SuspendLayout()
        Me.tab_speakers_crossover.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabControl3.SuspendLayout()
        Me.tabAudiencesLocation.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.tabLayers.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.jPanelDeLayers.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.tabLayers)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Location = New System.Drawing.Point(10, 833)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(6)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(2400, 558)
        Me.TabControl1.TabIndex = 8
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.panelSpeakers)
        Me.TabPage1.Location = New System.Drawing.Point(8, 39)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(6)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(6)
        Me.TabPage1.Size = New System.Drawing.Size(2384, 511)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Speakers"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'panelSpeakers
        '
        Me.panelSpeakers.Controls.Add(Me.TabControlspeakers)
        Me.panelSpeakers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelSpeakers.Location = New System.Drawing.Point(6, 6)
        Me.panelSpeakers.Margin = New System.Windows.Forms.Padding(6)
        Me.panelSpeakers.Name = "panelSpeakers"
        Me.panelSpeakers.Size = New System.Drawing.Size(2372, 499)
        Me.panelSpeakers.TabIndex = 0
        '
        'TabControlspeakers
        '
        Me.TabControlspeakers.Controls.Add(Me.tab_speakers_location)
        Me.TabControlspeakers.Controls.Add(Me.tab_speakers_crossover)
        Me.TabControlspeakers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlspeakers.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControlspeakers.ItemSize = New System.Drawing.Size(53, 15)
        Me.TabControlspeakers.Location = New System.Drawing.Point(0, 0)
        Me.TabControlspeakers.Margin = New System.Windows.Forms.Padding(6)
        Me.TabControlspeakers.Name = "TabControlspeakers"
        Me.TabControlspeakers.SelectedIndex = 0
        Me.TabControlspeakers.Size = New System.Drawing.Size(2372, 499)
        Me.TabControlspeakers.TabIndex = 1
        '
        'tab_speakers_location
        '
        Me.tab_speakers_location.Controls.Add(Me.Label41)
        Me.tab_speakers_location.Controls.Add(Me.Button4)
        Me.tab_speakers_location.Controls.Add(Me.Label40)
        Me.tab_speakers_location.Controls.Add(Me.Label35)
        Me.tab_speakers_location.Controls.Add(Me.Label36)
        Me.tab_speakers_location.Controls.Add(Me.Label34)
        Me.tab_speakers_location.Controls.Add(Me.Label31)
        Me.tab_speakers_location.Controls.Add(Me.Label32)
        Me.tab_speakers_location.Controls.Add(Me.Label33)
        Me.tab_speakers_location.Controls.Add(Me.Label30)
        Me.tab_speakers_location.Controls.Add(Me.Label4)
        Me.tab_speakers_location.Controls.Add(Me.Label3)
        Me.tab_speakers_location.Controls.Add(Me.Label2)
        Me.tab_speakers_location.Controls.Add(Me.Label1)
        Me.tab_speakers_location.Controls.Add(Me.panel_speakers_location)
        Me.tab_speakers_location.Location = New System.Drawing.Point(8, 23)
        Me.tab_speakers_location.Margin = New System.Windows.Forms.Padding(6)
        Me.tab_speakers_location.Name = "tab_speakers_location"
        Me.tab_speakers_location.Padding = New System.Windows.Forms.Padding(6)
        Me.tab_speakers_location.Size = New System.Drawing.Size(2356, 468)
        Me.tab_speakers_location.TabIndex = 0
        Me.tab_speakers_location.Text = "Location"
        Me.tab_speakers_location.UseVisualStyleBackColor = True
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(2000, 25)
        Me.Label41.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(47, 26)
        Me.Label41.TabIndex = 12
        Me.Label41.Text = "Opt"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(12, 12)
        Me.Button4.Margin = New System.Windows.Forms.Padding(6)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(78, 44)
        Me.Button4.TabIndex = 0
        Me.Button4.Text = "New"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(222, 25)
        Me.Label40.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(56, 26)
        Me.Label40.TabIndex = 12
        Me.Label40.Text = "Solo"
        Me.Label40.Visible = False
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(1610, 25)
        Me.Label35.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(118, 26)
        Me.Label35.TabIndex = 11
        Me.Label35.Text = "Delay (ms)"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(1474, 25)
        Me.Label36.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(105, 26)
        Me.Label36.TabIndex = 10
        Me.Label36.Text = "Gain (dB)"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(876, 27)
        Me.Label34.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(71, 26)
        Me.Label34.TabIndex = 9
        Me.Label34.Text = "Model"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(1348, 25)
        Me.Label31.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(91, 26)
        Me.Label31.TabIndex = 8
        Me.Label31.Text = "Spin (X)"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(1204, 25)
        Me.Label32.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(82, 26)
        Me.Label32.TabIndex = 7
        Me.Label32.Text = "Incl (Y)"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(1058, 25)
        Me.Label33.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(96, 26)
        Me.Label33.TabIndex = 6
        Me.Label33.Text = "Horiz (Z)"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(290, 25)
        Me.Label30.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(41, 26)
        Me.Label30.TabIndex = 5
        Me.Label30.Text = "Inv"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(686, 25)
        Me.Label4.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(30, 30)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Z"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Green
        Me.Label3.Location = New System.Drawing.Point(536, 25)
        Me.Label3.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 30)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Y"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(390, 25)
        Me.Label2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 30)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "X"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(110, 25)
        Me.Label1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 26)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "On"
        '
        'panel_speakers_location
        '
        Me.panel_speakers_location.AutoScroll = True
        Me.panel_speakers_location.Location = New System.Drawing.Point(0, 58)
        Me.panel_speakers_location.Margin = New System.Windows.Forms.Padding(6)
        Me.panel_speakers_location.Name = "panel_speakers_location"
        Me.panel_speakers_location.Size = New System.Drawing.Size(2340, 377)
        Me.panel_speakers_location.TabIndex = 0
        '
        'tab_speakers_crossover
        '
        Me.tab_speakers_crossover.Controls.Add(Me.Label14)
        Me.tab_speakers_crossover.Controls.Add(Me.panel_speakers_crossover)
        Me.tab_speakers_crossover.Controls.Add(Me.Label15)
        Me.tab_speakers_crossover.Controls.Add(Me.Label16)
        Me.tab_speakers_crossover.Location = New System.Drawing.Point(8, 23)
        Me.tab_speakers_crossover.Margin = New System.Windows.Forms.Padding(6)
        Me.tab_speakers_crossover.Name = "tab_speakers_crossover"
        Me.tab_speakers_crossover.Size = New System.Drawing.Size(2356, 468)
        Me.tab_speakers_crossover.TabIndex = 3
        Me.tab_speakers_crossover.Text = "Crossover"
        Me.tab_speakers_crossover.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(732, 13)
        Me.Label14.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(155, 26)
        Me.Label14.TabIndex = 5194
        Me.Label14.Text = "Slope (dB/Oct)"
        '
        'panel_speakers_crossover
        '
        Me.panel_speakers_crossover.AutoScroll = True
        Me.panel_speakers_crossover.Location = New System.Drawing.Point(0, 63)
        Me.panel_speakers_crossover.Margin = New System.Windows.Forms.Padding(6)
        Me.panel_speakers_crossover.Name = "panel_speakers_crossover"
        Me.panel_speakers_crossover.Size = New System.Drawing.Size(2346, 373)
        Me.panel_speakers_crossover.TabIndex = 7
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(556, 13)
        Me.Label15.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(59, 26)
        Me.Label15.TabIndex = 5192
        Me.Label15.Text = "Type"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(384, 13)
        Me.Label16.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(74, 26)
        Me.Label16.TabIndex = 5193
        Me.Label16.Text = "x-Freq"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Panel1)
        Me.TabPage2.Location = New System.Drawing.Point(8, 39)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(6)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(6)
        Me.TabPage2.Size = New System.Drawing.Size(2384, 511)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Audiences"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.TabControl3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(6, 6)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(6)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(2372, 499)
        Me.Panel1.TabIndex = 0
        '
        'TabControl3
        '
        Me.TabControl3.Controls.Add(Me.tabAudiencesLocation)
        Me.TabControl3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl3.ItemSize = New System.Drawing.Size(53, 15)
        Me.TabControl3.Location = New System.Drawing.Point(0, 0)
        Me.TabControl3.Margin = New System.Windows.Forms.Padding(6)
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.SelectedIndex = 0
        Me.TabControl3.Size = New System.Drawing.Size(2376, 496)
        Me.TabControl3.TabIndex = 1
        '
        'tabAudiencesLocation
        '
        Me.tabAudiencesLocation.Controls.Add(Me.Label43)
        Me.tabAudiencesLocation.Controls.Add(Me.Label42)
        Me.tabAudiencesLocation.Controls.Add(Me.Label9)
        Me.tabAudiencesLocation.Controls.Add(Me.Label5)
        Me.tabAudiencesLocation.Controls.Add(Me.Label6)
        Me.tabAudiencesLocation.Controls.Add(Me.Label207)
        Me.tabAudiencesLocation.Controls.Add(Me.Label7)
        Me.tabAudiencesLocation.Controls.Add(Me.Label8)
        Me.tabAudiencesLocation.Controls.Add(Me.Label212)
        Me.tabAudiencesLocation.Controls.Add(Me.Label18)
        Me.tabAudiencesLocation.Controls.Add(Me.Label19)
        Me.tabAudiencesLocation.Controls.Add(Me.Label20)
        Me.tabAudiencesLocation.Controls.Add(Me.Button1)
        Me.tabAudiencesLocation.Controls.Add(Me.Label21)
        Me.tabAudiencesLocation.Controls.Add(Me.panel_audiences_location)
        Me.tabAudiencesLocation.Location = New System.Drawing.Point(8, 23)
        Me.tabAudiencesLocation.Margin = New System.Windows.Forms.Padding(6)
        Me.tabAudiencesLocation.Name = "tabAudiencesLocation"
        Me.tabAudiencesLocation.Padding = New System.Windows.Forms.Padding(6)
        Me.tabAudiencesLocation.Size = New System.Drawing.Size(2360, 465)
        Me.tabAudiencesLocation.TabIndex = 0
        Me.tabAudiencesLocation.Text = "Properties"
        Me.tabAudiencesLocation.UseVisualStyleBackColor = True
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(908, 21)
        Me.Label43.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(24, 26)
        Me.Label43.TabIndex = 2046
        Me.Label43.Text = "h"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(2000, 27)
        Me.Label42.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(47, 26)
        Me.Label42.TabIndex = 2045
        Me.Label42.Text = "Opt"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(660, 25)
        Me.Label9.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(71, 26)
        Me.Label9.TabIndex = 2044
        Me.Label9.Text = "Name"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(1664, 21)
        Me.Label5.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(58, 26)
        Me.Label5.TabIndex = 2043
        Me.Label5.Text = "Lock"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(1276, 21)
        Me.Label6.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(24, 26)
        Me.Label6.TabIndex = 2038
        Me.Label6.Text = "L"
        '
        'Label207
        '
        Me.Label207.AutoSize = True
        Me.Label207.Location = New System.Drawing.Point(1010, 21)
        Me.Label207.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label207.Name = "Label207"
        Me.Label207.Size = New System.Drawing.Size(76, 26)
        Me.Label207.TabIndex = 2039
        Me.Label207.Text = "Incl(Y)"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(1534, 21)
        Me.Label7.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(86, 26)
        Me.Label7.TabIndex = 2042
        Me.Label7.Text = "Width 2"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(1398, 21)
        Me.Label8.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(86, 26)
        Me.Label8.TabIndex = 2040
        Me.Label8.Text = "Width 1"
        '
        'Label212
        '
        Me.Label212.AutoSize = True
        Me.Label212.Location = New System.Drawing.Point(1124, 21)
        Me.Label212.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label212.Name = "Label212"
        Me.Label212.Size = New System.Drawing.Size(96, 26)
        Me.Label212.TabIndex = 2041
        Me.Label212.Text = "Horiz (Z)"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Blue
        Me.Label18.Location = New System.Drawing.Point(490, 21)
        Me.Label18.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(30, 30)
        Me.Label18.TabIndex = 26
        Me.Label18.Text = "Z"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Green
        Me.Label19.Location = New System.Drawing.Point(370, 21)
        Me.Label19.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(30, 30)
        Me.Label19.TabIndex = 25
        Me.Label19.Text = "Y"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Red
        Me.Label20.Location = New System.Drawing.Point(240, 21)
        Me.Label20.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(31, 30)
        Me.Label20.TabIndex = 24
        Me.Label20.Text = "X"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(6, 6)
        Me.Button1.Margin = New System.Windows.Forms.Padding(6)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(76, 44)
        Me.Button1.TabIndex = 19
        Me.Button1.Text = "New"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(90, 25)
        Me.Label21.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(41, 26)
        Me.Label21.TabIndex = 1
        Me.Label21.Text = "On"
        '
        'panel_audiences_location
        '
        Me.panel_audiences_location.AutoScroll = True
        Me.panel_audiences_location.Location = New System.Drawing.Point(0, 58)
        Me.panel_audiences_location.Margin = New System.Windows.Forms.Padding(6)
        Me.panel_audiences_location.Name = "panel_audiences_location"
        Me.panel_audiences_location.Size = New System.Drawing.Size(2354, 396)
        Me.panel_audiences_location.TabIndex = 0
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Panel2)
        Me.TabPage6.Location = New System.Drawing.Point(8, 39)
        Me.TabPage6.Margin = New System.Windows.Forms.Padding(6)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(2384, 511)
        Me.TabPage6.TabIndex = 3
        Me.TabPage6.Text = "Mics"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.TabControl2)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(6)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(2384, 511)
        Me.Panel2.TabIndex = 1
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage3)
        Me.TabControl2.Location = New System.Drawing.Point(6, 6)
        Me.TabControl2.Margin = New System.Windows.Forms.Padding(6)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(2362, 502)
        Me.TabControl2.TabIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.CheckBox1)
        Me.TabPage3.Controls.Add(Me.Label10)
        Me.TabPage3.Controls.Add(Me.Label11)
        Me.TabPage3.Controls.Add(Me.Label12)
        Me.TabPage3.Controls.Add(Me.Button3)
        Me.TabPage3.Controls.Add(Me.Label13)
        Me.TabPage3.Controls.Add(Me.panel_mics_location)
        Me.TabPage3.Location = New System.Drawing.Point(8, 39)
        Me.TabPage3.Margin = New System.Windows.Forms.Padding(6)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(6)
        Me.TabPage3.Size = New System.Drawing.Size(2346, 455)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "Properties"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(1000, 15)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(134, 29)
        Me.CheckBox1.TabIndex = 24
        Me.CheckBox1.Text = "Show Spl"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(582, 12)
        Me.Label10.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(30, 30)
        Me.Label10.TabIndex = 23
        Me.Label10.Text = "Z"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Green
        Me.Label11.Location = New System.Drawing.Point(428, 12)
        Me.Label11.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(30, 30)
        Me.Label11.TabIndex = 22
        Me.Label11.Text = "Y"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Red
        Me.Label12.Location = New System.Drawing.Point(266, 12)
        Me.Label12.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(31, 30)
        Me.Label12.TabIndex = 21
        Me.Label12.Text = "X"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(6, 6)
        Me.Button3.Margin = New System.Windows.Forms.Padding(6)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(82, 44)
        Me.Button3.TabIndex = 20
        Me.Button3.Text = "New"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(108, 13)
        Me.Label13.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(40, 25)
        Me.Label13.TabIndex = 6
        Me.Label13.Text = "On"
        '
        'panel_mics_location
        '
        Me.panel_mics_location.AutoScroll = True
        Me.panel_mics_location.Location = New System.Drawing.Point(6, 60)
        Me.panel_mics_location.Margin = New System.Windows.Forms.Padding(6)
        Me.panel_mics_location.Name = "panel_mics_location"
        Me.panel_mics_location.Size = New System.Drawing.Size(2334, 385)
        Me.panel_mics_location.TabIndex = 5
        '
        'tabLayers
        '
        Me.tabLayers.Controls.Add(Me.Panel5)
        Me.tabLayers.Location = New System.Drawing.Point(8, 39)
        Me.tabLayers.Margin = New System.Windows.Forms.Padding(6)
        Me.tabLayers.Name = "tabLayers"
        Me.tabLayers.Size = New System.Drawing.Size(2384, 511)
        Me.tabLayers.TabIndex = 5
        Me.tabLayers.Text = "Layers"
        Me.tabLayers.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Label26)
        Me.Panel5.Controls.Add(Me.jPanelDeLayers)
        Me.Panel5.Location = New System.Drawing.Point(6, 6)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(6)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(634, 396)
        Me.Panel5.TabIndex = 583
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label26.Location = New System.Drawing.Point(26, 19)
        Me.Label26.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(77, 26)
        Me.Label26.TabIndex = 20
        Me.Label26.Text = "Layers"
        '
        'jPanelDeLayers
        '
        Me.jPanelDeLayers.AutoScroll = True
        Me.jPanelDeLayers.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.jPanelDeLayers.Controls.Add(Me.Label39)
        Me.jPanelDeLayers.Controls.Add(Me.Label38)
        Me.jPanelDeLayers.Location = New System.Drawing.Point(26, 63)
        Me.jPanelDeLayers.Margin = New System.Windows.Forms.Padding(6)
        Me.jPanelDeLayers.Name = "jPanelDeLayers"
        Me.jPanelDeLayers.Size = New System.Drawing.Size(586, 415)
        Me.jPanelDeLayers.TabIndex = 0
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label39.Location = New System.Drawing.Point(132, 10)
        Me.Label39.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(71, 26)
        Me.Label39.TabIndex = 5200
        Me.Label39.Text = "Name"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label38.Location = New System.Drawing.Point(16, 10)
        Me.Label38.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(41, 26)
        Me.Label38.TabIndex = 5199
        Me.Label38.Text = "On"
        '
        'TabPage4
        '
        Me.TabPage4.Location = New System.Drawing.Point(8, 39)
        Me.TabPage4.Margin = New System.Windows.Forms.Padding(6)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(2384, 511)
        Me.TabPage4.TabIndex = 4
        Me.TabPage4.Text = "Project"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.EditToolStripMenuItem, Me.WindowToolStripMenuItem, Me.ActionsToolStripMenuItem, Me.ToolsToolStripMenuItem, Me.ConfigToolStripMenuItem, Me.LinksToolStripMenuItem})
        Me.MenuStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(12, 4, 0, 4)
        Me.MenuStrip1.Size = New System.Drawing.Size(2428, 44)
        Me.MenuStrip1.TabIndex = 17
        Me.MenuStrip1.Text = "File"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripMenuItem, Me.OpenToolStripMenuItem, Me.SaveToolStripMenuItem, Me.SaveAsToolStripMenuItem, Me.ImportSketchupModelToolStripMenuItem, Me.ToolStripMenuItem1})
        Me.FileToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(64, 36)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'NewToolStripMenuItem
        '
        Me.NewToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewToolStripMenuItem.Name = "NewToolStripMenuItem"
        Me.NewToolStripMenuItem.Size = New System.Drawing.Size(342, 36)
        Me.NewToolStripMenuItem.Text = "New"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(342, 36)
        Me.OpenToolStripMenuItem.Text = "Open"
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(342, 36)
        Me.SaveToolStripMenuItem.Text = "Save"
        '
        'SaveAsToolStripMenuItem
        '
        Me.SaveAsToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveAsToolStripMenuItem.Name = "SaveAsToolStripMenuItem"
        Me.SaveAsToolStripMenuItem.Size = New System.Drawing.Size(342, 36)
        Me.SaveAsToolStripMenuItem.Text = "Save As"
        '
        'ImportSketchupModelToolStripMenuItem
        '
        Me.ImportSketchupModelToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImportSketchupModelToolStripMenuItem.Name = "ImportSketchupModelToolStripMenuItem"
        Me.ImportSketchupModelToolStripMenuItem.Size = New System.Drawing.Size(342, 36)
        Me.ImportSketchupModelToolStripMenuItem.Text = "Import Sketchup model"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(342, 36)
        Me.ToolStripMenuItem1.Text = "Export to Sketchup"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UndoToolStripMenuItem})
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(67, 36)
        Me.EditToolStripMenuItem.Text = "Edit"
        '
        'UndoToolStripMenuItem
        '
        Me.UndoToolStripMenuItem.Name = "UndoToolStripMenuItem"
        Me.UndoToolStripMenuItem.Size = New System.Drawing.Size(148, 36)
        Me.UndoToolStripMenuItem.Text = "Undo"
        '
        'WindowToolStripMenuItem
        '
        Me.WindowToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.New3dToolStripMenuItem, Me.NewFRToolStripMenuItem, Me.MainLayoutToolStripMenuItem})
        Me.WindowToolStripMenuItem.Name = "WindowToolStripMenuItem"
        Me.WindowToolStripMenuItem.Size = New System.Drawing.Size(114, 36)
        Me.WindowToolStripMenuItem.Text = "Window"
        '
        'New3dToolStripMenuItem
        '
        Me.New3dToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.New3dToolStripMenuItem.Name = "New3dToolStripMenuItem"
        Me.New3dToolStripMenuItem.Size = New System.Drawing.Size(172, 36)
        Me.New3dToolStripMenuItem.Text = "New 3d"
        '
        'NewFRToolStripMenuItem
        '
        Me.NewFRToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewFRToolStripMenuItem.Name = "NewFRToolStripMenuItem"
        Me.NewFRToolStripMenuItem.Size = New System.Drawing.Size(172, 36)
        Me.NewFRToolStripMenuItem.Text = "New FR"
        '
        'MainLayoutToolStripMenuItem
        '
        Me.MainLayoutToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NormalToolStripMenuItem, Me.VisualizationToolStripMenuItem, Me.HalfScreenToolStripMenuItem, Me.FloatWindowsToolStripMenuItem})
        Me.MainLayoutToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainLayoutToolStripMenuItem.Name = "MainLayoutToolStripMenuItem"
        Me.MainLayoutToolStripMenuItem.Size = New System.Drawing.Size(172, 36)
        Me.MainLayoutToolStripMenuItem.Text = "Layout"
        '
        'NormalToolStripMenuItem
        '
        Me.NormalToolStripMenuItem.Name = "NormalToolStripMenuItem"
        Me.NormalToolStripMenuItem.Size = New System.Drawing.Size(241, 36)
        Me.NormalToolStripMenuItem.Text = "Normal"
        '
        'VisualizationToolStripMenuItem
        '
        Me.VisualizationToolStripMenuItem.Name = "VisualizationToolStripMenuItem"
        Me.VisualizationToolStripMenuItem.Size = New System.Drawing.Size(241, 36)
        Me.VisualizationToolStripMenuItem.Text = "Full screen"
        '
        'HalfScreenToolStripMenuItem
        '
        Me.HalfScreenToolStripMenuItem.Name = "HalfScreenToolStripMenuItem"
        Me.HalfScreenToolStripMenuItem.Size = New System.Drawing.Size(241, 36)
        Me.HalfScreenToolStripMenuItem.Text = "Half screen"
        '
        'FloatWindowsToolStripMenuItem
        '
        Me.FloatWindowsToolStripMenuItem.Name = "FloatWindowsToolStripMenuItem"
        Me.FloatWindowsToolStripMenuItem.Size = New System.Drawing.Size(241, 36)
        Me.FloatWindowsToolStripMenuItem.Text = "Float windows"
        '
        'ActionsToolStripMenuItem
        '
        Me.ActionsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ClearSoloToolStripMenuItem, Me.ClearMuteToolStripMenuItem, Me.AllSpeakersOnToolStripMenuItem, Me.AllSpeakersOffToolStripMenuItem, Me.AllAudiencesOnToolStripMenuItem, Me.AllAudiencesOffToolStripMenuItem})
        Me.ActionsToolStripMenuItem.Name = "ActionsToolStripMenuItem"
        Me.ActionsToolStripMenuItem.Size = New System.Drawing.Size(105, 36)
        Me.ActionsToolStripMenuItem.Text = "Actions"
        '
        'ClearSoloToolStripMenuItem
        '
        Me.ClearSoloToolStripMenuItem.Name = "ClearSoloToolStripMenuItem"
        Me.ClearSoloToolStripMenuItem.Size = New System.Drawing.Size(268, 36)
        Me.ClearSoloToolStripMenuItem.Text = "Clear Solo"
        '
        'ClearMuteToolStripMenuItem
        '
        Me.ClearMuteToolStripMenuItem.Name = "ClearMuteToolStripMenuItem"
        Me.ClearMuteToolStripMenuItem.Size = New System.Drawing.Size(268, 36)
        Me.ClearMuteToolStripMenuItem.Text = "Clear Mute"
        '
        'AllSpeakersOnToolStripMenuItem
        '
        Me.AllSpeakersOnToolStripMenuItem.Name = "AllSpeakersOnToolStripMenuItem"
        Me.AllSpeakersOnToolStripMenuItem.Size = New System.Drawing.Size(268, 36)
        Me.AllSpeakersOnToolStripMenuItem.Text = "All speakers on"
        '
        'AllSpeakersOffToolStripMenuItem
        '
        Me.AllSpeakersOffToolStripMenuItem.Name = "AllSpeakersOffToolStripMenuItem"
        Me.AllSpeakersOffToolStripMenuItem.Size = New System.Drawing.Size(268, 36)
        Me.AllSpeakersOffToolStripMenuItem.Text = "All speakers off"
        '
        'AllAudiencesOnToolStripMenuItem
        '
        Me.AllAudiencesOnToolStripMenuItem.Name = "AllAudiencesOnToolStripMenuItem"
        Me.AllAudiencesOnToolStripMenuItem.Size = New System.Drawing.Size(268, 36)
        Me.AllAudiencesOnToolStripMenuItem.Text = "All audiences on"
        '
        'AllAudiencesOffToolStripMenuItem
        '
        Me.AllAudiencesOffToolStripMenuItem.Name = "AllAudiencesOffToolStripMenuItem"
        Me.AllAudiencesOffToolStripMenuItem.Size = New System.Drawing.Size(268, 36)
        Me.AllAudiencesOffToolStripMenuItem.Text = "All audiences off"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WireframeEditorToolStripMenuItem, Me.XToolStripMenuItem, Me.TextureEditorToolStripMenuItem, Me.DoToSelectedToolStripMenuItem, Me.DoToAudiencesToolStripMenuItem, Me.ImportClusterToolStripMenuItem, Me.BoxesWeightsToolStripMenuItem, Me.ProjectEditorToolStripMenuItem})
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(82, 36)
        Me.ToolsToolStripMenuItem.Text = "Tools"
        '
        'WireframeEditorToolStripMenuItem
        '
        Me.WireframeEditorToolStripMenuItem.Name = "WireframeEditorToolStripMenuItem"
        Me.WireframeEditorToolStripMenuItem.Size = New System.Drawing.Size(271, 36)
        Me.WireframeEditorToolStripMenuItem.Text = "Wireframe editor"
        '
        'XToolStripMenuItem
        '
        Me.XToolStripMenuItem.Name = "XToolStripMenuItem"
        Me.XToolStripMenuItem.Size = New System.Drawing.Size(271, 36)
        Me.XToolStripMenuItem.Text = "Import image"
        '
        'TextureEditorToolStripMenuItem
        '
        Me.TextureEditorToolStripMenuItem.Name = "TextureEditorToolStripMenuItem"
        Me.TextureEditorToolStripMenuItem.Size = New System.Drawing.Size(271, 36)
        Me.TextureEditorToolStripMenuItem.Text = "Image editor"
        '
        'DoToSelectedToolStripMenuItem
        '
        Me.DoToSelectedToolStripMenuItem.Name = "DoToSelectedToolStripMenuItem"
        Me.DoToSelectedToolStripMenuItem.Size = New System.Drawing.Size(271, 36)
        Me.DoToSelectedToolStripMenuItem.Text = "Do to Selected"
        '
        'DoToAudiencesToolStripMenuItem
        '
        Me.DoToAudiencesToolStripMenuItem.Name = "DoToAudiencesToolStripMenuItem"
        Me.DoToAudiencesToolStripMenuItem.Size = New System.Drawing.Size(271, 36)
        Me.DoToAudiencesToolStripMenuItem.Text = "Do to Audiences"
        '
        'ImportClusterToolStripMenuItem
        '
        Me.ImportClusterToolStripMenuItem.Name = "ImportClusterToolStripMenuItem"
        Me.ImportClusterToolStripMenuItem.Size = New System.Drawing.Size(271, 36)
        Me.ImportClusterToolStripMenuItem.Text = "Import Cluster"
        '
        'BoxesWeightsToolStripMenuItem
        '
        Me.BoxesWeightsToolStripMenuItem.Name = "BoxesWeightsToolStripMenuItem"
        Me.BoxesWeightsToolStripMenuItem.Size = New System.Drawing.Size(271, 36)
        Me.BoxesWeightsToolStripMenuItem.Text = "Weights"
        '
        'ProjectEditorToolStripMenuItem
        '
        Me.ProjectEditorToolStripMenuItem.Name = "ProjectEditorToolStripMenuItem"
        Me.ProjectEditorToolStripMenuItem.Size = New System.Drawing.Size(271, 36)
        Me.ProjectEditorToolStripMenuItem.Text = "Project editor"
        '
        'ConfigToolStripMenuItem
        '
        Me.ConfigToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SPLColorsToolStripMenuItem, Me.PreferencesToolStripMenuItem, Me.AirAttenuationToolStripMenuItem, Me.GlobalCrossoverToolStripMenuItem, Me.ShortcutsToolStripMenuItem, Me.ProbesToolStripMenuItem})
        Me.ConfigToolStripMenuItem.Name = "ConfigToolStripMenuItem"
        Me.ConfigToolStripMenuItem.Size = New System.Drawing.Size(98, 36)
        Me.ConfigToolStripMenuItem.Text = "Config"
        '
        'SPLColorsToolStripMenuItem
        '
        Me.SPLColorsToolStripMenuItem.Name = "SPLColorsToolStripMenuItem"
        Me.SPLColorsToolStripMenuItem.Size = New System.Drawing.Size(269, 36)
        Me.SPLColorsToolStripMenuItem.Text = "SPL Color Scale"
        '
        'PreferencesToolStripMenuItem
        '
        Me.PreferencesToolStripMenuItem.Name = "PreferencesToolStripMenuItem"
        Me.PreferencesToolStripMenuItem.Size = New System.Drawing.Size(269, 36)
        Me.PreferencesToolStripMenuItem.Text = "Preferences"
        '
        'AirAttenuationToolStripMenuItem
        '
        Me.AirAttenuationToolStripMenuItem.Name = "AirAttenuationToolStripMenuItem"
        Me.AirAttenuationToolStripMenuItem.Size = New System.Drawing.Size(269, 36)
        Me.AirAttenuationToolStripMenuItem.Text = "Air attenuation"
        '
        'GlobalCrossoverToolStripMenuItem
        '
        Me.GlobalCrossoverToolStripMenuItem.Name = "GlobalCrossoverToolStripMenuItem"
        Me.GlobalCrossoverToolStripMenuItem.Size = New System.Drawing.Size(269, 36)
        Me.GlobalCrossoverToolStripMenuItem.Text = "Global Crossover"
        '
        'ShortcutsToolStripMenuItem
        '
        Me.ShortcutsToolStripMenuItem.Name = "ShortcutsToolStripMenuItem"
        Me.ShortcutsToolStripMenuItem.Size = New System.Drawing.Size(269, 36)
        Me.ShortcutsToolStripMenuItem.Text = "Shortcuts"
        '
        'ProbesToolStripMenuItem
        '
        Me.ProbesToolStripMenuItem.Name = "ProbesToolStripMenuItem"
        Me.ProbesToolStripMenuItem.Size = New System.Drawing.Size(269, 36)
        Me.ProbesToolStripMenuItem.Text = "Probes"
        '
        'LinksToolStripMenuItem
        '
        Me.LinksToolStripMenuItem.Name = "LinksToolStripMenuItem"
        Me.LinksToolStripMenuItem.Size = New System.Drawing.Size(80, 36)
        Me.LinksToolStripMenuItem.Text = "Links"
        '
        'AbreProyectoDirect
        '
        Me.AbreProyectoDirect.FileName = "OpenFileDialog1"
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Button2)
        Me.Panel3.Controls.Add(Me.signalTypeCombo)
        Me.Panel3.Controls.Add(Me.Button10)
        Me.Panel3.Controls.Add(Me.Button6)
        Me.Panel3.Controls.Add(Me.Button9)
        Me.Panel3.Controls.Add(Me.Button8)
        Me.Panel3.Controls.Add(Me.Button7)
        Me.Panel3.Controls.Add(Me.ButtonFeetMeters)
        Me.Panel3.Location = New System.Drawing.Point(1300, 58)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(6)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1098, 73)
        Me.Panel3.TabIndex = 19
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(512, 6)
        Me.Button2.Margin = New System.Windows.Forms.Padding(6)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(146, 50)
        Me.Button2.TabIndex = 8
        Me.Button2.Text = "Levels :"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'signalTypeCombo
        '
        Me.signalTypeCombo.FormattingEnabled = True
        Me.signalTypeCombo.Items.AddRange(New Object() {"Average Levels", "Peak"})
        Me.signalTypeCombo.Location = New System.Drawing.Point(670, 12)
        Me.signalTypeCombo.Margin = New System.Windows.Forms.Padding(6)
        Me.signalTypeCombo.Name = "signalTypeCombo"
        Me.signalTypeCombo.Size = New System.Drawing.Size(238, 33)
        Me.signalTypeCombo.TabIndex = 6
        '
        'Button10
        '
        Me.Button10.Image = My.Resources.Resources.iconoguardar
        Me.Button10.Location = New System.Drawing.Point(338, 12)
        Me.Button10.Margin = New System.Windows.Forms.Padding(6)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(60, 50)
        Me.Button10.TabIndex = 5
        Me.Button10.UseVisualStyleBackColor = True
        Me.Button10.Visible = False
        '
        'Button6
        '
        Me.Button6.Image = My.Resources.Resources.iconoguardar
        Me.Button6.Location = New System.Drawing.Point(266, 12)
        Me.Button6.Margin = New System.Windows.Forms.Padding(6)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(60, 50)
        Me.Button6.TabIndex = 4
        Me.Button6.UseVisualStyleBackColor = True
        Me.Button6.Visible = False
        '
        'Button9
        '
        Me.Button9.Image = My.Resources.Resources.iconoguardar
        Me.Button9.Location = New System.Drawing.Point(156, 12)
        Me.Button9.Margin = New System.Windows.Forms.Padding(6)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(60, 50)
        Me.Button9.TabIndex = 3
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Image = My.Resources.Resources.iconoabrir
        Me.Button8.Location = New System.Drawing.Point(84, 12)
        Me.Button8.Margin = New System.Windows.Forms.Padding(6)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(60, 50)
        Me.Button8.TabIndex = 2
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Image = My.Resources.Resources.icononuevo
        Me.Button7.Location = New System.Drawing.Point(12, 12)
        Me.Button7.Margin = New System.Windows.Forms.Padding(6)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(60, 50)
        Me.Button7.TabIndex = 1
        Me.Button7.UseVisualStyleBackColor = True
        '
        'ButtonFeetMeters
        '
        Me.ButtonFeetMeters.Location = New System.Drawing.Point(944, 12)
        Me.ButtonFeetMeters.Margin = New System.Windows.Forms.Padding(6)
        Me.ButtonFeetMeters.Name = "ButtonFeetMeters"
        Me.ButtonFeetMeters.Size = New System.Drawing.Size(146, 50)
        Me.ButtonFeetMeters.TabIndex = 0
        Me.ButtonFeetMeters.Text = "feet"
        Me.ButtonFeetMeters.UseVisualStyleBackColor = True
        '
        'direct
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(12.0!, 25.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(2428, 1387)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(5974, 3781)
        Me.MinimumSize = New System.Drawing.Size(2434, 1331)
        Me.Name = "direct"
        Me.ShowIcon = False
        Me.Text = "Direct"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.panelSpeakers.ResumeLayout(False)
        Me.TabControlspeakers.ResumeLayout(False)
        Me.tab_speakers_location.ResumeLayout(False)
        Me.tab_speakers_location.PerformLayout()
        Me.tab_speakers_crossover.ResumeLayout(False)
        Me.tab_speakers_crossover.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.TabControl3.ResumeLayout(False)
        Me.tabAudiencesLocation.ResumeLayout(False)
        Me.tabAudiencesLocation.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.tabLayers.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.jPanelDeLayers.ResumeLayout(False)
        Me.jPanelDeLayers.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
