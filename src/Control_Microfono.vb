''' <summary>
''' A user control that edits one Microfono: it shows the microphone's on state, position, color,
''' solo flag and recorded-response flag, and writes user edits back to it. setMic must run before
''' any handler, because every handler dereferences mic. Most edit handlers return early while
''' Config.controles_deshabilitados is set; otherwise they update the microphone and call
''' variacion_en_sistema. That method notifies Manejador, records this control as the last one used,
''' and refreshes or clears the SPL readout. actualizar copies the microphone's values into the
''' widgets with that flag raised, so the widgets' change events do not feed back into the
''' microphone.
''' </summary>
Public Class Control_Microfono

    Private mic As Microfono 'microfono que controla el usuario
    Private numero_de_id As Integer
    Public panelOculto As Panel 'panel que se muestra solo cuando el .mic es seleccionado
    Sub setMic(ByVal mic_ As Microfono)
        mic = mic_
        numero_de_id = mic.numero_propio  'es igual al valor del item que lo propaga (Lista Microfonos) posicion +1
        jSet.Text = numero_de_id
    End Sub

    Sub variacion_en_sistema()
        Manejador.variacion_en_Mics()
        ' Records the last-used microphone control by the microphone's numero_propio.
        Controles.setUltimoControlUtilizadoMics(mic.numero_propio)

        If Config.mostrarSplEnControlesMicrofonos = True Then
            calculaYMuestraSumaAcustica()
        End If
        ' This runs after the SPL step, so an off microphone ends with an empty readout even when
        ' the SPL setting is on.
        If mic.isOn = False Then
            resetSumaAcustica()
        End If
    End Sub
    Sub actualizar()
        'Config.controles_deshabilitados=true; bloquea los controles para que no produzcan eventos
        Dim bloqueo_actual As Boolean = Config.controles_deshabilitados
        Config.controles_deshabilitados = True
        'hasta aqui
        jOn.Checked = mic.isOn
        Dim image_ As ImagenAntigua = mic.getImage
        ' Positions are stored in internal units and shown divided by Config.unidad_de_medida; the
        ' X/Y/Z handlers multiply back. For example, x = 250 with a unit of 100 shows 2.5.
        jX.Value = image_.ubicacion.x / Config.unidad_de_medida
        jY.Value = image_.ubicacion.y / Config.unidad_de_medida
        jZ.Value = image_.ubicacion.z / Config.unidad_de_medida
        jLabelActions.Text = mic.numero_propio
        jSet.Text = mic.numero_propio
        jColorButton.BackColor = Color.FromArgb(mic.colorR, mic.colorG, mic.colorB)
        jCheckMuestraFRGrabada.Checked = mic.flagDebesMostrarFRGrabada

        'Código que gestiona si el boton de S debe aparecer blanco o rojo
        Dim mic_solo_actual As Boolean = mic.getSolo
        ' The solo button's "off" color is the control's own background, the same as in
        ' jSolo_Click.
        Dim color_original As Color = Me.BackColor
        If mic_solo_actual = True Then
            jSolo.BackColor = Color.Red
        Else
            jSolo.BackColor = color_original
        End If
        Config.controles_deshabilitados = bloqueo_actual
    End Sub

    Private Sub jOn_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles jOn.CheckedChanged
        If Config.controles_deshabilitados = True Then
            Exit Sub
        End If
        mic.estado = sender.checked
        ' The image points are recomputed before the system is notified, so downstream code sees
        ' the new state.
        mic.image.actualizar_puntos()
        variacion_en_sistema()
    End Sub

    Sub setBackgroundColor(ByVal color_ As Color)
        panelUbicacion.BackColor = color_
    End Sub

    Private Sub jX_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles jX.ValueChanged
        If Config.controles_deshabilitados = True Then
            Exit Sub
        End If
        ' Converts the spinner value back to internal units, the inverse of the division in
        ' actualizar.
        mic.image.setUbicacion_X(sender.value * Config.unidad_de_medida)
        mic.image.actualizar_puntos()
        variacion_en_sistema()
    End Sub

    Private Sub jY_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles jY.ValueChanged
        If Config.controles_deshabilitados = True Then
            Exit Sub
        End If
        mic.image.setUbicacion_Y(sender.value * Config.unidad_de_medida)
        mic.image.actualizar_puntos()
        variacion_en_sistema()
    End Sub

    Private Sub jZ_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles jZ.ValueChanged

        If Config.controles_deshabilitados = True Then
            Exit Sub
        End If
        mic.image.setUbicacion_Z(sender.value * Config.unidad_de_medida)
        mic.image.actualizar_puntos()
        variacion_en_sistema()
    End Sub

    Private Sub jSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jSet.Click
        If Config.controles_deshabilitados = True Then
            Exit Sub
        End If
        ' Moves the microphone to the point held in datosModoPuntoPiso.pMemoria and switches it
        ' on. actualizar then refreshes the spinners with events blocked, so the X/Y/Z handlers do
        ' not fire again.
        mic.image.setUbicacionXYZ(datosModoPuntoPiso.pMemoria.x, datosModoPuntoPiso.pMemoria.y, datosModoPuntoPiso.pMemoria.z) 'obtiene las coordenadasd e la memoria, para ponerselas al
        mic.image.actualizar_puntos()
        mic.setOn(True)
        actualizar()
        variacion_en_sistema()
    End Sub


    Sub New()
        InitializeComponent()
        ' panelOculto starts as an empty panel.
        panelOculto = New Panel
    End Sub

    'Ubicar
    Private Sub jBotonLocate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jBotonLocate.Click

        Dim punto_inicial, punto_final As punto3d
        punto_inicial = mic.image.ubicacion
        punto_final = New punto3d


        Dim pVersorDireccionMic As New punto3d
        ' When x and y are not both zero, the target lies 10 units out along the normalized
        ' direction from the origin and 5 units higher. For example, (3,4,0) normalizes to
        ' (0.6,0.8,0) and gives (9,12,5). Otherwise a fixed offset of (-10,-10,+5) is used.
        If punto_inicial.x <> 0 Or punto_inicial.y <> 0 Then
            pVersorDireccionMic.x = (punto_inicial.x)
            pVersorDireccionMic.y = (punto_inicial.y)
            pVersorDireccionMic.z = (punto_inicial.z)

            pVersorDireccionMic = Calculador.normalizaVector(pVersorDireccionMic)

            punto_final.x = punto_inicial.x + (pVersorDireccionMic.x * 10)
            punto_final.y = punto_inicial.y + (pVersorDireccionMic.y * 10)
            punto_final.z = punto_inicial.z + 5

        Else
            punto_final.x = punto_inicial.x - 10
            punto_final.y = punto_inicial.y - 10
            punto_final.z = punto_inicial.z + 5
        End If

        ' Hands both points to CamaraDeVideo; this handler does not change the microphone or call
        ' variacion_en_sistema.
        CamaraDeVideo.setApunta_y_Ubicacion_a_la_que_hay_que_ir(punto_inicial, punto_final)

    End Sub


    'Opciones del Micrófono
    Private Sub jColorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jColorButton.Click

        Dim colorDialog As New ColorDialog()
        ' The color changes only on OK; Cancel leaves it as it was.
        If colorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            mic.setColor(colorDialog.Color)
            jColorButton.BackColor = Color.FromArgb(mic.colorR, mic.colorG, mic.colorB)
            variacion_en_sistema()
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jGrabaMemoria.Click
        ' The flag is set before capturing, so the stored response is shown; actualizar then ticks
        ' the checkbox to match.
        mic.flagDebesMostrarFRGrabada = True
        mic.capturarMemoria()
        actualizar()
        variacion_en_sistema()

    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jCheckMuestraFRGrabada.CheckedChanged
        mic.flagDebesMostrarFRGrabada = jCheckMuestraFRGrabada.Checked
        variacion_en_sistema()
    End Sub

    'BOTON SOLO
    Private Sub jSolo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jSolo.Click
        If Config.controles_deshabilitados = True Then
            Exit Sub
        End If

        Dim mic_solo_actual As Boolean = mic.getSolo
        Dim color_original As Color = Me.BackColor

        If mic_solo_actual = True Then
            jSolo.BackColor = color_original
            mic.setSolo(False)
        Else
            jSolo.BackColor = Color.Red
            mic.setSolo(True)
        End If
        ' The project re-evaluates which microphones are active after the solo change, before the
        ' system is notified.
        acceso.project.autorizacionDeMicrofonos()
        variacion_en_sistema()

    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        calculaYMuestraSumaAcustica()

    End Sub



    'Função de somatoria acustica
    Sub resetSumaAcustica()
        ' An empty readout marks a microphone that is off.
        TextBox1.Text = ""
    End Sub

    Sub calculaYMuestraSumaAcustica()
        Dim project As Projecto = acceso.project
        Dim posicion As Integer = mic.numero_propio
        ' The project's box authorization runs first, so the SPL uses current sources.
        project.autorizacionDeCajas()
        ' Looks up the microphone in the project's list by numero_propio and weights the SPL with
        ' Config.probeTipoDePonderacion.
        Dim spl As Double = project.calculaSPLPonderado(project.mic(posicion).image.ubicacion, Config.probeTipoDePonderacion)
        spl = Math.Round(spl)
        Dim texto As String
        texto = spl & " dB"
        ' The threshold is tested after rounding, so 59.6 becomes 60 and displays "60 dB", while
        ' 59.4 displays "-".
        If spl < 60 Then
            texto = "-"
        End If
        TextBox1.Text = texto

    End Sub
End Class
