' Binds three dialog controls to the shared probe settings probeOnMics, probeOnAudiences and
' probeTipoDePonderacion. actualizarControles copies the settings into the controls while
' controles_deshabilitados is raised, so the change handlers return early instead of writing the
' values back. When the user edits a control, its handler stores the new value and calls
' variacion_en_sistema(False).
Imports System
Imports System.Windows.Forms

Public Class Dialogo_probes

    Private Sub jProbeMics_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles jProbeMics.CheckedChanged
        If controles_deshabilitados Then Exit Sub
        probeOnMics = jProbeMics.Checked
        variacion_en_sistema(False)
    End Sub

    Public Sub actualizarControles()
        Dim old_val As Boolean = controles_deshabilitados
        controles_deshabilitados = True
        jProbeMics.Checked = probeOnMics
        jProbeAudiences.Checked = probeOnAudiences
        ' Any weighting other than A is shown as index 1.
        If (probeTipoDePonderacion = ANCHO_BANDA_PONDERACION_A) Then
            jTipoPonderacion.SelectedIndex = 0
        Else
            jTipoPonderacion.SelectedIndex = 1
        End If
        controles_deshabilitados = old_val
    End Sub

    Private Sub jProbeAudiences_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles jProbeAudiences.CheckedChanged
        If controles_deshabilitados Then Exit Sub

        probeOnAudiences = jProbeAudiences.Checked
        variacion_en_sistema(False)
    End Sub

    Private Sub jTipoPonderacion_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles jTipoPonderacion.SelectedIndexChanged
        If controles_deshabilitados Then Exit Sub
        Dim indice As Integer = jTipoPonderacion.SelectedIndex
        ' Index 0 maps to A weighting. Every other index maps to Z, including -1 when nothing is
        ' selected.
        Select Case indice
            Case 0 : probeTipoDePonderacion = ANCHO_BANDA_PONDERACION_A
            Case Else : probeTipoDePonderacion = ANCHO_BANDA_PONDERACION_Z
        End Select
        variacion_en_sistema(False)
    End Sub
End Class
