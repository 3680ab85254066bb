''' <summary>
''' Plan view window: a SoundField2d_planview under a strip with its Auto checkbox.
''' </summary>
Public Class Contenedor_SF2d_plan

    Public soundfield As SoundField2d_planview

    Public Sub New()
        InitializeComponent()

        soundfield = New SoundField2d_planview
        soundfield.Parent = SplitContainer1.Panel2
        soundfield.Dock = DockStyle.Fill
        soundfield.setControlesContainer(checkAuto)
    End Sub

    ''' <summary>
    ''' With Auto on the map is generated again; otherwise only grid, speakers and mics are drawn.
    ''' </summary>
    Private Sub checkAuto_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles checkAuto.CheckedChanged
        If Config.controles_deshabilitados = True Then Exit Sub
        soundfield.auto_paint = checkAuto.Checked
        soundfield.DIBUJA_EL_MUNDO(soundfield.auto_paint, False)
    End Sub
End Class
