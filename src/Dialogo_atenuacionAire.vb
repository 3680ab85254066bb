''' <summary>
''' Edits the global air-attenuation settings: the on/off switch, the humidity, and a temperature
''' shown in both Celsius and Fahrenheit. actualizarControles copies the globals into the controls.
''' Each change handler writes back to a global and calls variacion_en_sistema(False). The
''' controles_deshabilitados flag makes handlers skip while code sets control values, so the two
''' temperature boxes do not feed each other in a loop.
''' </summary>
Public Class Dialogo_atenuacionAire
    Public Sub actualizarControles()
        ' Keeps the flag's prior state, which is restored at the end so the caller's setting
        ' survives the updates below.
        Dim y As Boolean = controles_deshabilitados
        inhabilitarControles()
        jAirAttenuation.Checked = atenuacionDelAire
        jHumedad.Value = humedad
        jTempCelcius.Value = temperatura
        Dim c As Single
        Dim f As Single
        c = jTempCelcius.Value
        f = 1.8 * c + 32
        jTempFaren.Value = f
        controles_deshabilitados = y
    End Sub

    Private Sub jAirAttenuation_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jAirAttenuation.CheckedChanged
        If controles_deshabilitados Then Exit Sub
        atenuacionDelAire = sender.checked
        variacion_en_sistema(False)
    End Sub

    Private Sub jTempFaren_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jTempFaren.ValueChanged
        If controles_deshabilitados Then Exit Sub
        ' Out-of-range values are clamped and the handler exits. Setting the value raises
        ' ValueChanged again, which then handles the clamped value. 14–122 °F matches the Celsius
        ' limits of −10 to 50.
        If sender.value < 14 Then
            sender.value = 14
            Exit Sub
        ElseIf sender.value > 122 Then
            sender.value = 122
            Exit Sub
        End If

        Dim f As Single
        Dim c As Single

        ' leemos
        f = sender.value
        ' calculamos
        c = (5 / 9) * (f - 32)

        ' Raised so setting Celsius does not run its handler. For example, 68 °F sets 20 °C.
        controles_deshabilitados = True
        jTempCelcius.Value = c
        controles_deshabilitados = False

        temperatura = c

        variacion_en_sistema(False)
    End Sub

    Private Sub jTempCelcius_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jTempCelcius.ValueChanged
        If controles_deshabilitados Then Exit Sub

        If sender.value < -10 Then
            sender.value = -10
            Exit Sub
        ElseIf sender.value > 50 Then
            sender.value = 50
            Exit Sub
        End If

        temperatura = sender.value

        Dim c As Single
        Dim f As Single

        ' leemos
        c = jTempCelcius.Value
        ' calculamos
        controles_deshabilitados = True
        f = 1.8 * c + 32
        jTempFaren.Value = f
        controles_deshabilitados = False

        variacion_en_sistema(False)
    End Sub

    Private Sub jHumedad_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jHumedad.ValueChanged
        If controles_deshabilitados Then Exit Sub
        humedad = sender.value

        variacion_en_sistema(False)
    End Sub
End Class
