''' <summary>
''' Selects, inverts and duplicates project speakers by model. inicializar caches acceso.project and
''' fills jModelos with speaker model names. It must run before any button, since the handlers read
''' project and jModelos.Text. Each action ends with variacion_en_sistema: Button1 passes False
''' after refreshing controls, while duplication and inversion refresh the speaker controls and then
''' pass True.
''' </summary>
Public Class Dialogo_dranoniaTools
    Private project As Projecto

    Public Sub inicializar()
        ' The flag is saved and later restored rather than cleared, so a caller that had already
        ' raised it still has it raised when this returns.
        Dim old_val As Boolean = controles_deshabilitados
        controles_deshabilitados = True

        project = acceso.project
        With jModelos
            jModelos.Items.Clear()
            ' Speaker models are indexed from 1. When numero_de_modelos_speaker is 0 the list
            ' stays empty.
            For i = 1 To numero_de_modelos_speaker
                jModelos.Items.Add(speakerModel(i).getName)
            Next
        End With
        controles_deshabilitados = old_val
    End Sub

    Private Sub Dialogo_dranoniaTools_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub
   
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Adds every speaker that is on and uses the chosen model to the current selection.
        ' Speakers that are already selected are never deselected here.
        Dim modelo As Model = getModelByName(jModelos.Text)
        With project
            For i = 1 To .numeroDeSpeakers
                If .speaker(i).modelo.Equals(modelo) And .speaker(i).isOn Then
                    .speaker(i).setSelected(True)
                End If
            Next
        End With
        variacionRespuesta()
    End Sub

    Private Sub variacionRespuesta()
        variacion_en_sistema(False)
        actualiza_controles()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' The For bound is evaluated once, so speakers installed during the loop are not
        ' themselves duplicated.
        For i As Integer = 1 To project.numeroDeSpeakers
            If project.speaker(i).isSelected And project.speaker(i).isOn Then
                Dim punto As punto3d = New punto3d
                punto.x = project.speaker(i).forma.getUbicacionX
                punto.y = project.speaker(i).forma.getUbicacionY
                punto.z = project.speaker(i).forma.getUbicacionZ
                Dim rotz As Double = project.speaker(i).forma.getRotacion_z
                ' The copy is installed at the source's position and z rotation. After
                ' copyPasteSpeaker, the position and rotation are set again and the points are
                ' recomputed.
                acceso.project.instalaUnSpeakerEnPunto(punto, rotz)
                Dim id_nuevo As Integer = acceso.project.idDeUltimoSpeakerInstaladoAlVuelo
                acceso.project.copyPasteSpeaker(project.speaker(i).getId, id_nuevo)
                acceso.project.speaker(id_nuevo).forma.setUbicacion(punto)
                acceso.project.speaker(id_nuevo).forma.setRotacion_z(rotz)
                acceso.project.speaker(id_nuevo).forma.actualizar_puntos()

            End If
        Next
        actualiza_controles_speaker()
        variacion_en_sistema(True)

    End Sub

    Private Sub invierteSeleccionDuplicadaPorModelos()
        Dim modelo As Model = getModelByName(jModelos.Text)
        With project
            For i = 1 To .numeroDeSpeakers
                ' Speakers that are off, or that use another model, keep their selection state
                ' unchanged.
                If .speaker(i).isOn Then
                    If .speaker(i).modelo.Equals(modelo) Then
                        If .speaker(i).isSelected Then
                            .speaker(i).setSelected(False)
                        Else 'no esta seleccionado
                            .speaker(i).setSelected(True)
                        End If
                    End If
                End If
            Next
        End With
        actualiza_controles_speaker()
        variacion_en_sistema(True)
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        invierteSeleccionDuplicadaPorModelos()
    End Sub
End Class
