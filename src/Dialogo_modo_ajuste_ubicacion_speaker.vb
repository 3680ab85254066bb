' Moves and rotates one speaker's wireframe in the project while an adjustment mode is active in a
' 3D view. The selected speaker's number lives in datosModoAjustePosicionSpeaker.nDeSpeakerActual,
' and the move and rotation handlers all read it. Each one changes that speaker's forma, calls
' actualizar_puntos, reports through Manejador.variacion_en_sistema and refreshes the matching
' Controles.c_speaker control. Config.controles_deshabilitados is a shared flag: code that writes
' control values saves it, sets it, then restores it, so ValueChanged handlers return early and
' don't write those values back into the model. Closing the dialog puts the last used 3D window
' back in normal mode.
Imports System
Imports System.Drawing


Public Class Dialogo_modo_ajuste_ubicacion_speaker


    ''' <summary>
    '''  0.1 = 10 centimetros
    ''' </summary>
    ''' <remarks></remarks>
    Dim incremento As Double = 1
    ''' <summary>
    ''' Loads the selected speaker's number and its three rotations into the controls. The old flag
    ''' value is restored rather than set to False, so a call nested inside another guarded block
    ''' doesn't turn the handlers back on too early. The Z and X angles are negated here, just as
    ''' the rotacionHorizontal and spin handlers negate them again, so a value survives the round
    ''' trip with its sign.
    ''' </summary>
    Public Sub actualizarControles()

        Dim a As Boolean = Config.controles_deshabilitados
        Config.controles_deshabilitados = True

        nDeSpeaker_NumericUpDown4.Value = datosModoAjustePosicionSpeaker.nDeSpeakerActual
        rotacionHorizontal.Value = -acceso.project.speaker(datosModoAjustePosicionSpeaker.nDeSpeakerActual).forma.getRotacion_z
        inclinacion.Value = acceso.project.speaker(datosModoAjustePosicionSpeaker.nDeSpeakerActual).forma.getRotacion_y()
        spin.Value = -acceso.project.speaker(datosModoAjustePosicionSpeaker.nDeSpeakerActual).forma.getRotacion_x()

        Config.controles_deshabilitados = a

    End Sub

    Private Sub Dialogo_modo_ajuste_ubicacion_speaker_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub NumericUpDown4_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nDeSpeaker_NumericUpDown4.ValueChanged

        If Config.controles_deshabilitados = True Then Exit Sub

        Dim k As Integer = nDeSpeaker_NumericUpDown4.Value()

        ' Speaker numbers run from 1 to numeroDeSpeakers. Writing Value here fires this handler
        ' again, and that nested run sees a value already in range.
        If k < 1 Then
            nDeSpeaker_NumericUpDown4.Value = 1
            k = 1
        ElseIf k > acceso.project.numeroDeSpeakers Then
            nDeSpeaker_NumericUpDown4.Value = acceso.project.numeroDeSpeakers
            k = acceso.project.numeroDeSpeakers
        Else
            ' A turned-off speaker is still selected; the user only gets a warning.
            If acceso.project.speaker(k).isOFF Then
                MsgBox("That speaker is turned off")
            End If
        End If

        datosModoAjustePosicionSpeaker.nDeSpeakerActual = k

        actualizarControles()
        Manejador.variacion_en_sistema(True)

    End Sub


    Private Sub x_NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Function revisaSiSpeakerEstaApagado()
        Return acceso.project.speaker(datosModoAjustePosicionSpeaker.nDeSpeakerActual).isOFF
    End Function

    Private Sub forward_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles forward.Click


        If revisaSiSpeakerEstaApagado() Then
            MsgBox("That speaker is turned off")
            Exit Sub
        End If


        ' Worked example: incremento is 1, so a coarse step is 1 × unidad_de_medida and a fine
        ' step (f = 0.1) is 0.1 × unidad_de_medida.
        Dim p As New punto3d
        Dim f As Double = 1

        If fine.Checked Then f = 0.1

        p.x = incremento * Config.unidad_de_medida * f
        mueveElSpeaker(p)

    End Sub


    ''' <summary>
    ''' p is an offset in the speaker's own axes. It is turned by the wireframe's X, then Y, then Z
    ''' rotation, so the step follows where the speaker points. The order matters because rotations
    ''' about different axes don't commute. The result is then added to the speaker's location.
    ''' </summary>
    Private Sub mueveElSpeaker(ByVal p As punto3d)

        Dim wire As Wireframe = acceso.project.speaker(datosModoAjustePosicionSpeaker.nDeSpeakerActual).forma


        p = Calculador.rotar_en_x(p, wire.getRotacion_x)
        p = Calculador.rotar_en_y(p, wire.getRotacion_y)
        p = Calculador.rotar_en_z(p, wire.getRotacion_z)
        wire.setUbicacion_X(wire.getUbicacionX + p.x)
        wire.setUbicacion_Y(wire.getUbicacionY + p.y)
        wire.setUbicacion_Z(wire.getUbicacionZ + p.z)


        ' Recomputes the wireframe's points from the new location; it must come after the three
        ' setUbicacion calls or the drawn shape would lag one step behind.
        wire.actualizar_puntos()

        ' Moves pass True here, while the rotation handlers pass False.
        Manejador.variacion_en_sistema(True)

        Controles.c_speaker(datosModoAjustePosicionSpeaker.nDeSpeakerActual).actualizar()

    End Sub

    Private Sub backwards_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles backwards.Click

        If revisaSiSpeakerEstaApagado() Then
            MsgBox("That speaker is turned off")
            Exit Sub
        End If


        Dim p As New punto3d
        Dim f As Double = 1

        If fine.Checked Then f = 0.1

        ' Backwards is the forward step with its sign flipped, along the same local x axis.
        p.x = -incremento * Config.unidad_de_medida * f
        mueveElSpeaker(p)

    End Sub

    Private Sub right_Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles right_Button2.Click

        If revisaSiSpeakerEstaApagado() Then
            MsgBox("That speaker is turned off")
            Exit Sub
        End If

        Dim p As New punto3d
        Dim f As Double = 1

        If fine.Checked Then f = 0.1

        ' Right is negative local y and left is positive local y.
        p.y = -incremento * Config.unidad_de_medida * f
        mueveElSpeaker(p)


    End Sub

    Private Sub leftButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles leftButton1.Click

        If revisaSiSpeakerEstaApagado() Then
            MsgBox("That speaker is turned off")
            Exit Sub
        End If

        Dim p As New punto3d
        Dim f As Double = 1

        If fine.Checked Then f = 0.1

        p.y = incremento * Config.unidad_de_medida * f
        mueveElSpeaker(p)

    End Sub

    Private Sub UpButton4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpButton4.Click

        If revisaSiSpeakerEstaApagado() Then
            MsgBox("That speaker is turned off")
            Exit Sub
        End If

        Dim p As New punto3d
        Dim f As Double = 1

        If fine.Checked Then f = 0.1

        ' Up is positive local z and down is negative local z.
        p.z = incremento * Config.unidad_de_medida * f
        mueveElSpeaker(p)

    End Sub

    Private Sub DownButton3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DownButton3.Click

        If revisaSiSpeakerEstaApagado() Then
            MsgBox("That speaker is turned off")
            Exit Sub
        End If

        Dim p As New punto3d
        Dim f As Double = 1

        If fine.Checked Then f = 0.1

        p.z = -incremento * Config.unidad_de_medida * f
        mueveElSpeaker(p)

    End Sub

    Private Sub Dialogo_modo_ajuste_ubicacion_speaker_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' Leaves the adjustment mode in the last used 3D window and repaints it so the mode change
        ' shows.
        With Manejador.ultimaVentana3dOcupada
            ' termina el modo
            .andate_A_MODO_NORMAL()

            .Refresh()
        End With


    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Reads the speaker number straight from the control rather than from nDeSpeakerActual;
        ' the two match once the ValueChanged handler has run.
        Dim k As Integer = nDeSpeaker_NumericUpDown4.Value()

        If acceso.project.speaker(k).isOn Then
            Manejador.ultimaVentana3dOcupada.irHaciaAtrasDelParlanteParaAjusteFino(nDeSpeaker_NumericUpDown4.Value)
        Else
            MsgBox("That speaker is turned off")
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If revisaSiSpeakerEstaApagado() Then
            MsgBox("That speaker is turned off")
            Exit Sub
        End If

        haceAparecerControlFlotante(datosModoAjustePosicionSpeaker.nDeSpeakerActual)

    End Sub


    ''' <summary>
    ''' Each call builds a new top-most window that hosts a Control_Speaker's floating panel for the
    ''' given speaker. The flag is set while the control is filled, so its setup doesn't trigger
    ''' this dialog's handlers.
    ''' </summary>
    Private Sub haceAparecerControlFlotante(ByVal numeroDeSpeaker As Integer)

        Dim a As Boolean = Config.controles_deshabilitados
        Config.controles_deshabilitados = True

        Dim formu As New Form
        formu.Icon = My.Forms.direct.Icon
        Dim controlSpeaker As New Control_Speaker

        controlSpeaker.recibe_speaker(acceso.project.speaker(numeroDeSpeaker))
        controlSpeaker.setTipoDeControlSpeaker_normal_o_flotante(Control_Speaker.TIPO_CONTROL_SPEAKER_FLOTANTE)
        controlSpeaker.actualizar()
        controlSpeaker.mueveControlesParaFlotar()
        controlSpeaker.jPanelFlotante.Top = 5
        controlSpeaker.jPanelFlotante.Left = 5
        ' Reparenting the panel moves it into formu at offset (5, 5); the form is then sized to
        ' 1100 × 110 around it.
        controlSpeaker.jPanelFlotante.Parent = formu
        formu.Width = 1100
        formu.Height = 110
        formu.Visible = True
        formu.TopMost = True

        Config.controles_deshabilitados = a

    End Sub

    Private Sub rotacionHorizontal_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rotacionHorizontal.ValueChanged

        If Config.controles_deshabilitados = True Then Exit Sub

        ' The control value is stored negated as the Z rotation, matching the negation in
        ' actualizarControles.
        With acceso.project.speaker(datosModoAjustePosicionSpeaker.nDeSpeakerActual).forma

            .setRotacion_z(-sender.value)
            .actualizar_puntos()
            Manejador.variacion_en_sistema(False)
            Controles.c_speaker(datosModoAjustePosicionSpeaker.nDeSpeakerActual).actualizar()
        End With


    End Sub

    Private Sub inclinacion_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles inclinacion.ValueChanged

        If Config.controles_deshabilitados = True Then Exit Sub

        With acceso.project.speaker(datosModoAjustePosicionSpeaker.nDeSpeakerActual).forma

            ' Inclination is stored as the Y rotation without a sign change, as
            ' actualizarControles reads it.
            .setRotacion_y(sender.value)
            .actualizar_puntos()
            Manejador.variacion_en_sistema(False)
            Controles.c_speaker(datosModoAjustePosicionSpeaker.nDeSpeakerActual).actualizar()
        End With

    End Sub

    Private Sub spin_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles spin.ValueChanged

        If Config.controles_deshabilitados = True Then Exit Sub

        With acceso.project.speaker(datosModoAjustePosicionSpeaker.nDeSpeakerActual).forma

            ' Spin is stored negated as the X rotation, matching actualizarControles.
            .setRotacion_x(-sender.value)
            .actualizar_puntos()
            Manejador.variacion_en_sistema(False)
            Controles.c_speaker(datosModoAjustePosicionSpeaker.nDeSpeakerActual).actualizar()
        End With

    End Sub
End Class
