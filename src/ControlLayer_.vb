''' <summary>
''' User control that shows one Layer_ and edits it. inicializar must run first to bind the layer,
''' and actualizar copies the layer's name, on state and principal flag into the controls. The
''' change handlers write edits back to the layer and notify the rest of the program. The shared
''' Config.controles_deshabilitados flag lets the control be filled without the handlers echoing
''' those values back.
''' </summary>
Public Class ControlLayer_
    Dim layer As Layer_

    Sub inicializar(ByVal laller As Layer_)

        layer = laller

    End Sub

    Sub actualizar()

        ' The handlers are suppressed during the refresh so it does not call setOn or setNombre.
        ' The saved value is restored afterwards, so a caller that had already disabled handling
        ' keeps it disabled.
        Dim estadoInicial As Boolean = Config.controles_deshabilitados
        Config.controles_deshabilitados = True

        jNombre.Text = layer.getNombre()

        jEstado.Checked = layer.isOn()
        jEsPrincipal.Checked = layer.isPrincipal()

        Config.controles_deshabilitados = estadoInicial
    End Sub

    Private Sub ControlLayer__Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub jIsOn_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles jEstado.CheckedChanged

        If Config.controles_deshabilitados = True Then

            Exit Sub

        End If

        Dim estado As Boolean = jEstado.Checked

        layer.setOn(estado)

        Manejador.variacion_en_sistema(False)

    End Sub

    Private Sub jNombre_TextChanged(sender As System.Object, e As System.EventArgs) Handles jNombre.TextChanged

        If Config.controles_deshabilitados = True Then

            Exit Sub

        End If

        Dim nombre As String = jNombre.Text

        layer.setNombre(nombre)

        Controles.actualiza_controles_layers_EN_ELEMENTOS()

    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click

        Dim prjcto As Projecto = acceso.project
        ' This selects exactly the speakers on this layer and clears every other selection;
        ' speakers are indexed from 1.
        For i = 1 To prjcto.numeroDeSpeakers
            prjcto.speaker(i).setSelected(False)
            If prjcto.speaker(i).getLayer = layer.getNumero Then
                prjcto.speaker(i).setSelected(True)
            End If

        Next

        Manejador.variacion_en_sistema(False)


    End Sub

End Class
