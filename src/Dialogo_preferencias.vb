' Mirrors shared preference settings into the dialog's controls and writes user edits back to
' them. The settings cover the measurement unit, the auto and HD grid widths, audience colouring,
' lasers, update checks, signal type, audience transparency and zoom type. actualizarControles
' fills the controls while the shared controles_deshabilitados flag is raised, so the change
' handlers, which test that flag first, do not echo the values back. Each handler stores the new
' value and then, depending on the setting, calls guardarPreferencias, variacion_en_sistema, or
' both.
Imports System.Windows.Forms

Public Class Dialogo_preferencias

    ''' <summary>
    ''' Pushes the current settings into every control; the caller's flag state is saved and
    ''' restored, so a call made while the flag is already raised leaves it raised.
    ''' </summary>
    Sub actualizarControles()

        Dim resolucionAuto, resolucionHD As Integer

        Dim estado_preconfigurado As Boolean
        estado_preconfigurado = controles_deshabilitados
        ' Raised before any control is touched, so the SelectedIndex, Checked and Value
        ' assignments below do not run the handlers' save and refresh code.
        controles_deshabilitados = True

        If unidad_de_medida = METRO Then
            Button5.Text = "meters"
        Else
            Button5.Text = "feet"
        End If

        resolucionHD = 0
        resolucionAuto = 0

        ' Maps the auto grid width to its combo index; a width with no entry, such as 1.5, selects
        ' the 1 m item.
        If Ancho_de_cuadrilatero = 1 / 2 Then
            resolucionAuto = RESOLUTION_LOW_05M
        ElseIf Ancho_de_cuadrilatero = 1 Then
            resolucionAuto = RESOLUTION_LOW_1M
        ElseIf Ancho_de_cuadrilatero = 2 Then
            resolucionAuto = RESOLUTION_LOW_2M
        ElseIf Ancho_de_cuadrilatero = 3 Then
            resolucionAuto = RESOLUTION_LOW_3M
        ElseIf Ancho_de_cuadrilatero = 4 Then
            resolucionAuto = RESOLUTION_LOW_4M
        ElseIf Ancho_de_cuadrilatero = 5 Then
            resolucionAuto = RESOLUTION_LOW_5M
        Else
            resolucionAuto = RESOLUTION_LOW_1M
        End If

        ComboBoxResolucionAuto.SelectedIndex = resolucionAuto

        ' Same mapping for the HD width; a width with no entry, such as 2, selects the 0.25 m
        ' item.
        If Ancho_de_cuadrilatero_HD = 1 / 4 Then
            resolucionHD = RESOLUTION_HI_025M
        ElseIf Ancho_de_cuadrilatero_HD = 1 / 2 Then
            resolucionHD = RESOLUTION_HI_05M
        ElseIf Ancho_de_cuadrilatero_HD = 3 / 4 Then
            resolucionHD = RESOLUTION_HI_075M
        ElseIf Ancho_de_cuadrilatero_HD = 1 Then
            resolucionHD = RESOLUTION_HI_1M
        Else
            resolucionHD = RESOLUTION_HI_025M
        End If

        ComboBoxResolucionHD.SelectedIndex = resolucionHD

        jComboAudiencesColor.SelectedIndex = audienciasColoreadas
        jLasers.Checked = laserEnabled

        jLookUpdates.Checked = lookForUpdates
        jSignalType.SelectedIndex = SignalType
        ' The control's Value is a Decimal, so the stored ratio is converted with CDec.
        jTransparencyRatio.Value = CDec(transparencyRatio_forAudiences)


        jTipoDeZoom.SelectedIndex = tipoDeZoom

        controles_deshabilitados = estado_preconfigurado

    End Sub

    Private Sub jLookUpdates_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles jLookUpdates.CheckedChanged
        ' Skips the save while actualizarControles or the constructor is setting the box.
        If controles_deshabilitados Then Exit Sub
        lookForUpdates = jLookUpdates.Checked
        guardarPreferencias()
    End Sub


    Private Sub jLasers_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles jLasers.CheckedChanged
        If controles_deshabilitados Then Exit Sub
        laserEnabled = jLasers.Checked
        guardarPreferencias()
        variacion_en_sistema(False)
    End Sub

    ''' <summary>
    ''' Toggles between METRO and PIE and mirrors the label on the direct form's unit button. Unlike
    ''' the other handlers, this one does not test controles_deshabilitados.
    ''' </summary>
    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click

        If unidad_de_medida = METRO Then
            unidad_de_medida = PIE
            Button5.Text = "feet"
            My.Forms.direct.ButtonFeetMeters.Text = "feet"
        Else
            unidad_de_medida = METRO
            Button5.Text = "meters"
            My.Forms.direct.ButtonFeetMeters.Text = "meters"
        End If

        ' Saves first, then refreshes the controls and the unit-dependent values.
        guardarPreferencias()

        actualiza_controles()
        actualizaPorCambioUnidad()

    End Sub


    Private Sub jComboAudiencesColor_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles jComboAudiencesColor.SelectedIndexChanged
        If controles_deshabilitados Then Exit Sub

        Dim x As Integer
        x = jComboAudiencesColor.SelectedIndex
        audienciasColoreadas = x
        guardarPreferencias()
        variacionEnAudiencias()
    End Sub

    Private Sub ComboBoxResolucionHD_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxResolucionHD.SelectedIndexChanged
        If controles_deshabilitados Then Exit Sub
        Dim valor As Double
        Dim selectedIndex As Integer
        selectedIndex = ComboBoxResolucionHD.SelectedIndex

        ' Turns the selected index back into a width in metres, reversing the mapping in
        ' actualizarControles.
        If (selectedIndex = RESOLUTION_HI_025M) Then
            valor = 0.25
        ElseIf (selectedIndex = RESOLUTION_HI_05M) Then
            valor = 1 / 2
        ElseIf (selectedIndex = RESOLUTION_HI_075M) Then
            valor = 3 / 4
        ElseIf (selectedIndex = RESOLUTION_HI_1M) Then
            valor = 1
        End If

        Ancho_de_cuadrilatero_HD = valor
        variacion_en_sistema(False)
        guardarPreferencias()
    End Sub

    Private Sub ComboBoxResolucionAuto_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxResolucionAuto.SelectedIndexChanged
        If controles_deshabilitados Then Exit Sub
        Dim valor As Double
        Dim selectedIndex As Integer
        selectedIndex = ComboBoxResolucionAuto.SelectedIndex

        If (selectedIndex = Math.Round(RESOLUTION_LOW_05M)) Then
            valor = 1 / 2
        ElseIf (selectedIndex = Math.Round(RESOLUTION_LOW_1M)) Then
            valor = 1
        ElseIf (selectedIndex = RESOLUTION_LOW_2M) Then
            valor = 2
        ElseIf (selectedIndex = RESOLUTION_LOW_3M) Then
            valor = 3
        ElseIf (selectedIndex = RESOLUTION_LOW_4M) Then
            valor = 4
        ElseIf (selectedIndex = RESOLUTION_LOW_5M) Then
            valor = 5
        End If

        ' Visible planes are numbered from 1 to numeroDePlanos. Each one that is on recomputes its
        ' points for the new width before variacion_en_sistema(True) runs, so the refresh sees the
        ' updated points.
        Ancho_de_cuadrilatero = valor

        For i As Integer = 1 To acceso.project.numeroDePlanos
            If acceso.project.plano(i).isOn Then
                acceso.project.plano(i).actualizar_puntos()
            End If
        Next
        variacion_en_sistema(True)
        guardarPreferencias()
    End Sub

#Region "controlesFinos"

    Private Sub jSignalType_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles jSignalType.SelectedIndexChanged
        If controles_deshabilitados = True Then Exit Sub
        ' setSignalType receives the raw combo index. This handler triggers a refresh but does not
        ' call guardarPreferencias.
        setSignalType(jSignalType.SelectedIndex)
        variacion_en_sistema(True)
    End Sub

    Private Sub jTransparencyRatio_ValueChanged(sender As System.Object, e As System.EventArgs) Handles jTransparencyRatio.ValueChanged

        If (controles_deshabilitados = True) Then Exit Sub

        Dim valor_deseado As Integer
        valor_deseado = System.Convert.ToInt32(jTransparencyRatio.Value)
        ' Values outside 10 to 100 are clamped by writing the bound back into the control. That
        ' raises ValueChanged again, and the second pass stores the clamped value. For example, 5
        ' becomes 10, and the re-entry saves 10.
        If (valor_deseado < 10) Then

            jTransparencyRatio.Value = 10
            Exit Sub
        End If

        If (valor_deseado > 100) Then
            jTransparencyRatio.Value = 100
            Exit Sub
        End If

        ' Only a value within the range reaches the shared setting.
        transparencyRatio_forAudiences = valor_deseado

        variacion_en_sistema(True)


    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles jTipoDeZoom.SelectedIndexChanged
        If (controles_deshabilitados = True) Then Exit Sub

        Dim selectedIndex As Integer
        selectedIndex = jTipoDeZoom.SelectedIndex

        ' Any index other than the simple zoom index, including -1, selects directional zoom.
        If (selectedIndex = CamaraDeVideo.TIPO_DE_ZOOM_SIMPLE) Then
            tipoDeZoom = CamaraDeVideo.TIPO_DE_ZOOM_SIMPLE
        Else
            tipoDeZoom = CamaraDeVideo.TIPO_DE_ZOOM_DIRECCIONAL
        End If

        guardarPreferencias()

    End Sub

#End Region

    Sub New()

        ' Esta llamada se requiere en el diseñador.
        Dim controles_deshabilitados_previo As Boolean = Config.controles_deshabilitados
        ' Raising the flag keeps the change events fired while InitializeComponent sets the
        ' initial control values from overwriting the stored preferences. The earlier state is
        ' restored afterwards.
        Config.controles_deshabilitados = True
        InitializeComponent()
        ' Añada cualquier inicialización después de la llamada a InitializeComponent().
        Config.controles_deshabilitados = controles_deshabilitados_previo

    End Sub

End Class
