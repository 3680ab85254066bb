' Declares the controls of a Windows Forms window as WithEvents fields so that event handlers in
' the rest of this partial class can bind to them with Handles clauses. It also holds a few public
' fields for a project object, two view objects and save state, and overrides disposal. Each
' control field stays Nothing until something assigns it, and any handler bound with Handles
' starts receiving events only from that moment. The components container, when present, is
' released together with the form.
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class direct
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents makes Visual Basic move every Handles binding whenever the field is reassigned.
    ''' It detaches from the old object and attaches to the new one, so swapping a control instance
    ''' keeps its handlers working. Friend exposes each field to the whole assembly, not only to
    ''' this form.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Containers such as these panels own their child controls through their Controls collections,
    ''' so disposing a panel also disposes what it holds.
    ''' </summary>
    Friend WithEvents panelSpeakers As System.Windows.Forms.Panel
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents TabControlspeakers As System.Windows.Forms.TabControl
    Friend WithEvents tab_speakers_location As System.Windows.Forms.TabPage
    Friend WithEvents tab_speakers_crossover As System.Windows.Forms.TabPage
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents panel_speakers_location As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents panel_mics_location As System.Windows.Forms.Panel
    Friend WithEvents panel_speakers_crossover As System.Windows.Forms.Panel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TabControl3 As System.Windows.Forms.TabControl
    Friend WithEvents tabAudiencesLocation As System.Windows.Forms.TabPage
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents panel_audiences_location As System.Windows.Forms.Panel
    ''' <summary>
    ''' Because the save and open dialogs are WithEvents fields, their FileOk events can be handled
    ''' with Handles clauses. Reusing one instance keeps its last FileName between calls.
    ''' </summary>
    Friend WithEvents GuardaProyectoDirect As System.Windows.Forms.SaveFileDialog
    ''' <summary>
    ''' The menu items declared below are separate fields, so each Click event can be handled on its
    ''' own even when items share a parent menu.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AbreProyectoDirect As System.Windows.Forms.OpenFileDialog
    Friend WithEvents NewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WindowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents New3dToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewFRToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ImportSketchupModelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents ButtonFeetMeters As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label207 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label212 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents SaveAsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents MainLayoutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NormalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VisualizationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HalfScreenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents jPanelDeLayers As System.Windows.Forms.Panel
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents FloatWindowsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tabLayers As System.Windows.Forms.TabPage
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents ToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WireframeEditorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents XToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextureEditorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConfigToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SPLColorsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PreferencesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AirAttenuationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents GlobalCrossoverToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShortcutsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProbesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LinksToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DoToSelectedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UndoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportClusterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' While this ComboBox is Nothing, reading SelectedIndex or SelectedItem throws a
    ''' NullReferenceException, so any code that reads it must run only after it has been assigned.
    ''' </summary>
    Friend WithEvents signalTypeCombo As System.Windows.Forms.ComboBox
    Friend WithEvents BoxesWeightsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClearSoloToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClearMuteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AllSpeakersOnToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AllSpeakersOffToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AllAudiencesOnToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AllAudiencesOffToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents ProjectEditorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DoToAudiencesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The Checked property of a new CheckBox is False until it is set, and CheckedChanged fires
    ''' only when that value actually changes.
    ''' </summary>
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' A public field with no property wrapper, so any code that holds the form can replace the
    ''' project without the form being notified. It is Nothing until assigned.
    ''' </summary>
    Public project As Projecto


    ''' <summary>
    ''' Private field, unlike the neighbouring view objects, so only this class can reach it. It is
    ''' Nothing until assigned.
    ''' </summary>
    Private soundfield2d_inicial_plan As Contenedor_SF2d_plan

    ''' <summary>
    ''' Public so that other code can reach this OpenGL view object directly through the form. It is
    ''' Nothing until assigned.
    ''' </summary>
    Public contenedorOpenGlInicial As Contenedor_opengl2
    ''' <summary>
    ''' Public reference of type Respuesta_de_frecuencia, Nothing until assigned. Callers must check
    ''' for Nothing before use.
    ''' </summary>
    Public respuestaInicial As Respuesta_de_frecuencia

    ''' <summary>
    ''' A Boolean field starts as False, so a new form reads as not saved until code sets this flag.
    ''' </summary>
    Public proyecto_guardado_boolean As Boolean
    ''' <summary>
    ''' Starts as Nothing, not an empty string. A check written as = "" also treats Nothing as
    ''' equal, but members such as Length throw on Nothing.
    ''' </summary>
    Public ruta_proyecto_guardado As String
    ''' <summary>
    ''' Plain String field with no validation. It starts as Nothing, like the path above.
    ''' </summary>
    Public proyecto_nuevo_after_load As String

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally pair guarantees that the base disposal runs even if releasing the
        ' components throws.
        Try
            ' disposing is True on an explicit Dispose call and False when called from the
            ' finalizer, where managed objects must not be touched. components can also be Nothing
            ' when no container was ever created, and AndAlso skips the second test when the first
            ' is False.
            If disposing AndAlso components IsNot Nothing Then
                ' Disposing the container also disposes every component registered in it, such as
                ' timers or tooltips added to it.
                components.Dispose()
            End If
        Finally
            ' The base Form disposal releases the window handle and the child controls. It runs
            ' last so the components are gone before the form tears itself down.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
