''' <summary>
''' Applies a move, a rotation or a gain step to every selected speaker (Speakers.isSelected), the
''' selection made with the rows' number buttons or the 3D view's selection rectangle.
''' </summary>
Public Class Dialogo_doToSelected

    Public project As Projecto

    ''' <summary>
    ''' Must run before any button handler, since they all read project.
    ''' </summary>
    Public Sub inicializar()
        project = acceso.project
    End Sub

    ''' <summary>
    ''' Refreshes the speaker rows first, then signals the change to the system.
    ''' </summary>
    Public Sub variacionRespuesta()
        actualiza_controles_speaker()
        variacion_en_sistema(True)
    End Sub

    ''' <summary>
    ''' Step of 1 unit, 0.1 with Fine and 5 with Fast; Fast is checked last, so it wins.
    ''' </summary>
    Private Sub moverSeleccionados(ByVal x As Double, ByVal y As Double, ByVal z As Double)
        Dim incremento As Double = 1
        If jFine.Checked Then incremento = 0.1
        If jFast.Checked Then incremento = 5.0
        incremento = incremento * unidad_de_medida

        For i = 1 To project.numeroDeSpeakers
            If project.speaker(i).isSelected Then
                With project.speaker(i).forma
                    .setUbicacion_X(.getUbicacionX + x * incremento)
                    .setUbicacion_Y(.getUbicacionY + y * incremento)
                    .setUbicacion_Z(.getUbicacionZ + z * incremento)
                    .actualizar_puntos()
                End With
            End If
        Next
        variacionRespuesta()
    End Sub

    ''' <summary>
    ''' Steps of 5 degrees, 1 with Fine. Horizontal (Z) goes the way the rows show it, which is the
    ''' negated rotacion_z.
    ''' </summary>
    Private Sub rotarSeleccionados(ByVal horizontal As Double, ByVal inclinacion As Double)
        Dim incremento As Double = 5
        If jFineRotacion.Checked Then incremento = 1

        For i = 1 To project.numeroDeSpeakers
            If project.speaker(i).isSelected Then
                With project.speaker(i).forma
                    .setRotacion_z(.getRotacion_z - horizontal * incremento)
                    .setRotacion_y(.getRotacion_y + inclinacion * incremento)
                    .actualizar_puntos()
                End With
            End If
        Next
        variacionRespuesta()
    End Sub

    Private Sub cambiarGainSeleccionados(ByVal dB As Double)
        For i = 1 To project.numeroDeSpeakers
            If project.speaker(i).isSelected Then
                project.speaker(i).setGain(project.speaker(i).getGain + dB)
            End If
        Next
        variacionRespuesta()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        moverSeleccionados(1, 0, 0)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        moverSeleccionados(-1, 0, 0)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        moverSeleccionados(0, 1, 0)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        moverSeleccionados(0, -1, 0)
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        moverSeleccionados(0, 0, 1)
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        moverSeleccionados(0, 0, -1)
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        rotarSeleccionados(1, 0)
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        rotarSeleccionados(-1, 0)
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        rotarSeleccionados(0, 1)
    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        rotarSeleccionados(0, -1)
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        cambiarGainSeleccionados(1)
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        cambiarGainSeleccionados(-1)
    End Sub
End Class
