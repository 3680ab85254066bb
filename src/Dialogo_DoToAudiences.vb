''' <summary>
''' A dialog that adjusts the planes on one layer of the shared project. inicializar copies the
''' project from acceso and fills jLayers with one entry per layer. Each button or spinner then goes
''' through every plane whose layer equals jLayers.SelectedIndex + 1 and that is on, and changes its
''' height, slope, position or rotation. It then calls actualizar_puntos on that plane. After the
''' loop it calls variacionRespuesta, which refreshes the controls and calls
''' variacion_en_sistema(False). inicializar has to run before any handler, because each handler
''' reads project.
''' </summary>
Public Class Dialogo_DoToAudiences

    ''' <summary>
    ''' Set only by inicializar; every handler reads it, so it stays Nothing until inicializar runs.
    ''' </summary>
    Public project As Projecto

    Public Sub inicializar()

        project = acceso.project

        jLayers.Items.Clear()
        ' Layers are numbered from 1, so list item k is layer k + 1, matching the SelectedIndex +
        ' 1 used in every handler.
        For i = 1 To project.numeroDeLayers
            jLayers.Items.Add(project.layer(i).getNombre())
        Next
        ' Setting index 0 requires at least one layer; with an empty list the control throws.
        jLayers.SelectedIndex = 0

    End Sub

    Private Sub Dialogo_DoToAudiences_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


    End Sub

    ''' <summary>
    ''' Raises each selected plane's far edge by one step (0.1 with jFineH) times unidad_de_medida,
    ''' keeping its horizontal run fixed and recomputing length and angle.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click

        Dim incremento As Double = 1
        If jFineH.Checked Then
            incremento = 0.1
        End If


        Dim layer = jLayers.SelectedIndex
        layer += 1
        For i = 1 To project.numeroDePlanos
            If project.plano(i).getLayer = layer And project.plano(i).isOn Then
                Dim Alfa, variacionY, Hipotenusa, nuevaHipotenusa, cateto_adyacente, variacionX As Double

                ' New height is the old rise L·sin(Alfa) plus the step. Example with
                ' unidad_de_medida 1: L 10 and Alfa 30 give a rise of 5 + 1 = 6.
                variacionY = Math.Sin(radian(project.plano(i).getAlfa())) * project.plano(i).L + incremento * unidad_de_medida
                Alfa = project.plano(i).getAlfa
                Hipotenusa = project.plano(i).L
                cateto_adyacente = Hipotenusa * Math.Cos(radian(Alfa))
                nuevaHipotenusa = Math.Sqrt(cateto_adyacente * cateto_adyacente + variacionY * variacionY)
                ' Continuing the example, the run is 10·cos30 ≈ 8.66, the new L is √(75+36) ≈
                ' 10.54 and the new Alfa is atan(6/8.66) ≈ 34.7.
                Alfa = sexagesimal(Math.Atan(variacionY / cateto_adyacente))

                project.plano(i).setL(nuevaHipotenusa)
                project.plano(i).setAlfa(Alfa)
                project.plano(i).actualizar_puntos()
            End If
        Next

        variacionRespuesta()
    End Sub


    ''' <summary>
    ''' Shared tail of every edit: it updates the dialog's controls first, then notifies the rest of
    ''' the system.
    ''' </summary>
    Public Sub variacionRespuesta()
        actualiza_controles_audiencias()
        variacion_en_sistema(False)
    End Sub

    ''' <summary>
    ''' Treats the spinner value as an absolute rise, not a step, so repeated changes do not
    ''' accumulate.
    ''' </summary>
    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        ' While controles_deshabilitados is set, value changes leave the planes untouched.
        If controles_deshabilitados Then
            Exit Sub
        End If

        Dim incremento As Double = sender.value * unidad_de_medida
        Dim layer = jLayers.SelectedIndex
        layer += 1

        For i = 1 To project.numeroDePlanos
            If project.plano(i).getLayer = layer And project.plano(i).isOn Then
                Dim Alfa, variacionY, Hipotenusa, nuevaHipotenusa, cateto_adyacente, variacionX As Double
                ' The rise is replaced outright. Example: L 10, Alfa 30, value 2 keeps the run
                ' 8.66, so L becomes √(75+4) ≈ 8.89 and Alfa ≈ 13.0.
                variacionY = incremento
                Alfa = project.plano(i).getAlfa
                Hipotenusa = project.plano(i).L
                cateto_adyacente = Hipotenusa * Math.Cos(radian(Alfa))
                nuevaHipotenusa = Math.Sqrt(cateto_adyacente * cateto_adyacente + variacionY * variacionY)
                Alfa = sexagesimal(Math.Atan(variacionY / cateto_adyacente))

                project.plano(i).setAlfa(Alfa)
                project.plano(i).setL(nuevaHipotenusa)
                project.plano(i).actualizar_puntos()
            End If
        Next

        variacionRespuesta()
    End Sub

    ''' <summary>
    ''' Sets Z to the spinner value times unidad_de_medida, instead of adding to it as
    ''' moverAudiencias does.
    ''' </summary>
    Private Sub jZ_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jZ.ValueChanged
        If controles_deshabilitados Then
            Exit Sub
        End If

        Dim incremento As Double = sender.value * unidad_de_medida
        Dim layer = jLayers.SelectedIndex
        layer += 1

        For i = 1 To project.numeroDePlanos
            If project.plano(i).getLayer = layer And project.plano(i).isOn Then
                project.plano(i).setUbicacion_Z(incremento)
                project.plano(i).actualizar_puntos()
            End If
        Next
        variacionRespuesta()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        moverAudiencias(1, 0, 0)
    End Sub

    ''' <summary>
    ''' x, y and z are direction signs; each axis moves by sign × step × unidad_de_medida.
    ''' </summary>
    Private Sub moverAudiencias(ByVal x, ByVal y, ByVal z)

        Dim incremento As Double = 1
        If jFine.Checked Then
            incremento = 0.1
        End If

        ' Checked after jFine, so jFast wins when both are on. For example, x = -1 with jFast
        ' moves X by -5·unidad_de_medida.
        If jFast.Checked Then
            incremento = 5.0
        End If
        Dim ix, iy, iz As Double
        ix = x * incremento * unidad_de_medida
        iy = y * incremento * unidad_de_medida
        iz = z * incremento * unidad_de_medida

        Dim layer = jLayers.SelectedIndex
        layer += 1

        For i = 1 To project.numeroDePlanos
            If project.plano(i).getLayer = layer And project.plano(i).isOn Then
                ' Each axis is written separately, so the zero axes are rewritten with their own
                ' value.
                project.plano(i).setUbicacion_X(project.plano(i).ubicacion.x + ix)
                project.plano(i).setUbicacion_Y(project.plano(i).ubicacion.y + iy)
                project.plano(i).setUbicacion_Z(project.plano(i).ubicacion.z + iz)
                project.plano(i).actualizar_puntos()
            End If
        Next

        variacionRespuesta()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        moverAudiencias(-1, 0, 0)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        moverAudiencias(0, 1, 0)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        moverAudiencias(0, -1, 0)
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        moverAudiencias(0, 0, 1)
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        moverAudiencias(0, 0, -1)
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        inclinarAudiencias(1)
    End Sub

    ''' <summary>
    ''' Adds ±5 to Alfa, or ±1 with jFineRotationY, without changing L, unlike the height buttons,
    ''' which keep the run fixed.
    ''' </summary>
    Private Sub inclinarAudiencias(ByVal signo)
        Dim incremento As Double = 5 * signo
        If jFineRotationY.Checked Then
            incremento = 1 * signo
        End If
        Dim layer = jLayers.SelectedIndex
        layer += 1

        For i = 1 To project.numeroDePlanos
            If project.plano(i).getLayer = layer And project.plano(i).isOn Then
                project.plano(i).setAlfa(project.plano(i).getAlfa + incremento)
                project.plano(i).actualizar_puntos()
            End If
        Next
        variacionRespuesta()
    End Sub
    ''' <summary>
    ''' Adds ±5 to each plane's rotation, or ±1 with jFineRotationZ.
    ''' </summary>
    Private Sub rotarAudiencias(ByVal signo As Double)

        Dim incremento As Double = 5 * signo
        If jFineRotationZ.Checked Then
            incremento = 1.0 * signo
        End If
        Dim layer = jLayers.SelectedIndex
        layer += 1

        For i = 1 To project.numeroDePlanos
            If project.plano(i).getLayer = layer And project.plano(i).isOn Then
                project.plano(i).setRotacion(project.plano(i).getRotacion + incremento)
                project.plano(i).actualizar_puntos()
            End If
        Next
        variacionRespuesta()
    End Sub

    ''' <summary>
    ''' The same geometry as Button7 with a negative step, lowering the far edge by 1 or 0.1 units.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click

        Dim incremento As Double = -1
        If jFineH.Checked Then
            incremento = -0.1
        End If


        Dim layer = jLayers.SelectedIndex
        layer += 1
        For i = 1 To project.numeroDePlanos
            If project.plano(i).getLayer = layer And project.plano(i).isOn Then
                Dim Alfa, variacionY, Hipotenusa, nuevaHipotenusa, cateto_adyacente, variacionX As Double

                variacionY = Math.Sin(radian(project.plano(i).getAlfa())) * project.plano(i).L + incremento * unidad_de_medida
                Alfa = project.plano(i).getAlfa
                Hipotenusa = project.plano(i).L
                cateto_adyacente = Hipotenusa * Math.Cos(radian(Alfa))
                nuevaHipotenusa = Math.Sqrt(cateto_adyacente * cateto_adyacente + variacionY * variacionY)
                Alfa = sexagesimal(Math.Atan(variacionY / cateto_adyacente))
                ' When controles_deshabilitados is set, this leaves the whole handler before the
                ' first matching plane changes, and variacionRespuesta is skipped.
                If controles_deshabilitados Then Exit Sub
                project.plano(i).setL(nuevaHipotenusa)
                project.plano(i).setAlfa(Alfa)
                project.plano(i).actualizar_puntos()
            End If
        Next

        variacionRespuesta()

    End Sub

    ''' <summary>
    ''' Tilts the selected planes the opposite way from Button13.
    ''' </summary>
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        inclinarAudiencias(-1)
    End Sub

    ''' <summary>
    ''' Button12 and Button16 rotate the selected planes in opposite directions.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        rotarAudiencias(1)
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        rotarAudiencias(-1)
    End Sub
End Class
