''' <summary>
''' Keeps one user-interface control per speaker, microphone, audience plane and layer of the
''' current Projecto in shared fixed-size arrays, and keeps those controls in step with the project.
''' A project is first bound with recibe_projecto_inicial_y_crea_controles, which builds every
''' control. Later the actualiza_* methods push project data back into the existing controls. When
''' element counts change, preparacion_cambio_de_project and then adaptarse_a_project grow or hide
''' controls. The setSelected* methods turn clicks into selection state on the project elements and
''' matching background colors, and most bulk updates raise Config.controles_deshabilitados while
''' they run and put back the caller's value afterwards.
''' </summary>
Public Class Controles

    ''' <summary>
    ''' Project whose elements the controls mirror. Every loop takes its counts from here, so it is
    ''' Nothing until one of the binding methods runs, and any other call before then throws
    ''' NullReferenceException.
    ''' </summary>
    Shared project As Projecto

    ''' <summary>
    ''' Slots are used from index 1 to the element count, leaving index 0 empty. The upper bound is
    ''' 300 here (200 for mics and audiences, 50 for layers), and an element count past that bound
    ''' makes the loops throw IndexOutOfRangeException.
    ''' </summary>
    Public Shared c_speaker(300) As Control_Speaker
    Public Shared c_audiencia(200) As ControlAudiencia
    Public Shared c_mic(200) As Control_Microfono
    Public Shared c_layer(50) As ControlLayer_

    ''' <summary>
    ''' Element counts recorded by preparacion_cambio_de_project; adaptarse_a_project compares them
    ''' with the new project's counts to decide which controls to create or hide.
    ''' </summary>
    Public Shared memoria_de_numero_de_speakers As Integer
    Public Shared memoria_de_numero_de_mics As Integer
    Public Shared memoria_de_numero_de_audiencias As Integer
    Public Shared memoria_de_numero_de_layers As Integer

    ''' <summary>
    ''' Single data control shared for the whole run. It is initialized with the project at first
    ''' binding and refreshed by actualizaControlesDatos.
    ''' </summary>
    Public Shared controlesDatos As New ControlDatosProjecto()

    ''' <summary>
    ''' Stores the project and records its speaker count. It then builds fresh controls for
    ''' speakers, audiences, mics and layers in that order, and only after that initializes the data
    ''' control with the same project.
    ''' </summary>
    Public Shared Sub recibe_projecto_inicial_y_crea_controles(ByVal pr As Projecto)
        project = pr
        memoria_de_numero_de_speakers = project.numeroDeSpeakers

        inicializa_controles_speaker()
        inicializa_controles_audiencias()
        inicializa_controles_mics()
        inicializa_controles_layers()

        controlesDatos.inicializar(project)

    End Sub

    Public Shared minY_speakers As Integer = 10
    Public Shared separacion_vertical_speakers As Integer = 30

    ''' <summary>
    ''' Refreshes every control group from the project: speakers, mics, audiences and layers, then
    ''' the global crossover dialog, and finally the data control. The controls for each index up to
    ''' the current counts must already exist.
    ''' </summary>
    Public Shared Sub actualiza_controles()
        actualiza_controles_speaker()
        actualiza_controles_mics()
        actualiza_controles_audiencias()
        actualiza_controles_layers()
        Dialogo_globalCrossover.actualizarControles()
        actualizaControlesDatos()
    End Sub
    Public Shared Sub actualizaControlesDatos()
        controlesDatos.actualizar()
    End Sub
    ''' <summary>
    ''' Index of the control currently painted gray as last used in each group. The value 0 means
    ''' none, which works because slot 0 is never filled.
    ''' </summary>
    Public Shared ultimoControlUtilizadoSpeakers As Integer = 0
    Public Shared ultimoControlUtilizadoMics As Integer = 0
    Public Shared ultimoControlUtilizadoAudiencias As Integer = 0


    ''' <summary>
    ''' Returns the previously marked speaker control to the system control color and paints the new
    ''' one gray. Passing the same number twice resets it and then repaints it, so it stays gray.
    ''' </summary>
    Public Shared Sub setUltimoControlUtilizadoSpeakers(ByVal numero As Integer)
        If ultimoControlUtilizadoSpeakers <> 0 Then
            Dim colorDefault As Color = System.Drawing.SystemColors.Control
            c_speaker(ultimoControlUtilizadoSpeakers).setBackgroundColor(colorDefault)
        End If
        c_speaker(numero).setBackgroundColor(Color.Gray)
        ultimoControlUtilizadoSpeakers = numero
    End Sub

    ''' <summary>
    ''' Toggles selection on speaker numero and, with shift, extends the selection as a range. Each
    ''' touched control is recolored from the isSelected value that results, not from dejarlo_true
    ''' directly.
    ''' </summary>
    Public Shared Sub setSelectedControlSpeakers(ByVal numero As Integer, ByVal shift As Boolean)

        ' Target state for every speaker touched: the opposite of numero's current selection.
        Dim dejarlo_true As Boolean
        If project.speaker(numero).isSelected Then
            dejarlo_true = False
        Else
            dejarlo_true = True
        End If

        If shift = True Then
            Dim primeroencontrado As Integer = 0
            Dim ultimoencontrado As Integer = 0
            Dim encontrado As Boolean = False
            ' The downward scan leaves the lowest selected index here, and the upward scan below
            ' leaves the highest. With speakers 4 to 6 selected, primeroencontrado is 4 and
            ' ultimoencontrado is 6.
            For a = project.numeroDeSpeakers To 1 Step -1
                If project.speaker(a).isSelected Then
                    primeroencontrado = a
                    encontrado = True
                End If
            Next
            For a = 1 To project.numeroDeSpeakers
                If project.speaker(a).isSelected Then
                    ultimoencontrado = a
                    encontrado = True
                End If
            Next

            ' With 4 to 6 selected, shift-clicking 2 sets speakers 2 through 6, and shift-clicking
            ' 9 sets 9 down to 4. A clicked speaker outside the range is unselected, so
            ' dejarlo_true is True there. Shift-clicking 5, inside the range, matches neither
            ' branch and changes nothing.
            If encontrado = True Then
                If numero < primeroencontrado Then
                    For a = numero To ultimoencontrado
                        project.speaker(a).setSelected(dejarlo_true)
                        If project.speaker(a).isSelected Then
                            c_speaker(a).setBackgroundColor(Colores.controlBackgroundSeleccionado)
                        Else
                            c_speaker(a).setBackgroundColor(Colores.controlBackgroundNormal)
                        End If
                    Next
                End If
                If numero > ultimoencontrado Then
                    For a = numero To primeroencontrado Step -1
                        project.speaker(a).setSelected(dejarlo_true)
                        If project.speaker(a).isSelected Then
                            c_speaker(a).setBackgroundColor(Colores.controlBackgroundSeleccionado)
                        Else
                            c_speaker(a).setBackgroundColor(Colores.controlBackgroundNormal)
                        End If
                    Next
                End If

            Else
                ' Shift with nothing selected behaves like a plain click: everything is cleared
                ' and numero becomes selected.
                For a = 1 To project.numeroDeSpeakers
                    project.speaker(a).setSelected(False)
                    c_speaker(a).setBackgroundColor(Colores.controlBackgroundNormal)
                Next
                project.speaker(numero).setSelected(dejarlo_true)
                If project.speaker(numero).isSelected Then
                    c_speaker(numero).setBackgroundColor(Colores.controlBackgroundSeleccionado)
                Else
                    c_speaker(numero).setBackgroundColor(Colores.controlBackgroundNormal)
                End If
            End If
        Else
            ' Plain click: clear every speaker, then apply the toggle to numero alone. Clicking
            ' the only selected speaker therefore leaves none selected.
            For a = 1 To project.numeroDeSpeakers
                project.speaker(a).setSelected(False)
                c_speaker(a).setBackgroundColor(Colores.controlBackgroundNormal)
            Next
            project.speaker(numero).setSelected(dejarlo_true)
            If project.speaker(numero).isSelected Then
                c_speaker(numero).setBackgroundColor(Colores.controlBackgroundSeleccionado)
            Else
                c_speaker(numero).setBackgroundColor(Colores.controlBackgroundNormal)
            End If
        End If

    End Sub


    ''' <summary>
    ''' Rebinds each speaker control to its speaker before recoloring, so the color follows the
    ''' project's current selection state; the caller's flag value is restored at the end.
    ''' </summary>
    Public Shared Sub actualizaColorDeFondoEnControlesSpeakers()
        Dim controles_deshabilitados_memoria As Boolean = Config.controles_deshabilitados
        Config.controles_deshabilitados = True
        For a = 1 To project.numeroDeSpeakers
            c_speaker(a).recibe_speaker(project.speaker(a))
            c_speaker(a).actualizarColorDeFondoSegunSeleccionado()
        Next
        Config.controles_deshabilitados = controles_deshabilitados_memoria
    End Sub
    ''' <summary>
    ''' Shows the position-adjust dialog at a fixed spot (20 from the top, 500 from the left), owned
    ''' by direct, and fills its controls after Config.inhabilitarControles. The saved flag is put
    ''' back before the last-used 3D window is switched into speaker position adjustment mode and
    ''' redrawn.
    ''' </summary>
    Public Shared Sub haceAparecerDialogo_modo_ajuste()
        Dim memoria As Boolean = Config.controles_deshabilitados
        Config.inhabilitarControles()

        Dialogo_modo_ajuste_ubicacion_speaker.Owner = direct
        Dialogo_modo_ajuste_ubicacion_speaker.actualizarControles()
        Dialogo_modo_ajuste_ubicacion_speaker.Visible = True
        Dialogo_modo_ajuste_ubicacion_speaker.Top = 20
        Dialogo_modo_ajuste_ubicacion_speaker.Left = 500

        Config.controles_deshabilitados = memoria

        Manejador.ultimaVentana3dOcupada.setModoDeTrabajo(SoundField_Open_Gl.MODO_AJUSTE_POSICION_SPEAKER)
        Manejador.ultimaVentana3dOcupada.Refresh()

    End Sub

    ''' <summary>
    ''' Same selection rules as setSelectedControlSpeakers, applied to audience planes and their
    ''' controls, with counts taken from numeroDePlanos.
    ''' </summary>
    Public Shared Sub setSelectedControlAudiences(ByVal numero As Integer, ByVal shift As Boolean)
        Dim dejarlo_true As Boolean
        If project.plano(numero).isSelected Then
            dejarlo_true = False
        Else
            dejarlo_true = True
        End If

        If shift = True Then
            Dim primeroencontrado As Integer = 0
            Dim ultimoencontrado As Integer = 0
            Dim encontrado As Boolean = False
            For a = project.numeroDePlanos To 1 Step -1
                If project.plano(a).isSelected Then
                    primeroencontrado = a
                    encontrado = True
                End If
            Next
            For a = 1 To project.numeroDePlanos
                If project.plano(a).isSelected Then
                    ultimoencontrado = a
                    encontrado = True
                End If
            Next

            If encontrado = True Then
                If numero < primeroencontrado Then
                    For a = numero To ultimoencontrado
                        project.plano(a).setSelected(dejarlo_true)
                        If project.plano(a).isSelected Then
                            c_audiencia(a).setBackgroundColor(Colores.controlBackgroundSeleccionado)
                        Else
                            c_audiencia(a).setBackgroundColor(Colores.controlBackgroundNormal)
                        End If
                    Next
                End If
                If numero > ultimoencontrado Then
                    For a = numero To primeroencontrado Step -1
                        project.plano(a).setSelected(dejarlo_true)
                        If project.plano(a).isSelected Then
                            c_audiencia(a).setBackgroundColor(Colores.controlBackgroundSeleccionado)
                        Else
                            c_audiencia(a).setBackgroundColor(Colores.controlBackgroundNormal)
                        End If
                    Next
                End If

            Else
                For a = 1 To project.numeroDePlanos
                    project.plano(a).setSelected(False)
                    c_audiencia(a).setBackgroundColor(Colores.controlBackgroundNormal)
                Next
                project.plano(numero).setSelected(dejarlo_true)
                If project.plano(numero).isSelected Then
                    c_audiencia(numero).setBackgroundColor(Colores.controlBackgroundSeleccionado)
                Else
                    c_audiencia(numero).setBackgroundColor(Colores.controlBackgroundNormal)
                End If
            End If
        Else
            For a = 1 To project.numeroDePlanos
                project.plano(a).setSelected(False)
                c_audiencia(a).setBackgroundColor(Colores.controlBackgroundNormal)
            Next
            project.plano(numero).setSelected(dejarlo_true)
            If project.plano(numero).isSelected Then
                c_audiencia(numero).setBackgroundColor(Colores.controlBackgroundSeleccionado)
            Else
                c_audiencia(numero).setBackgroundColor(Colores.controlBackgroundNormal)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same gray last-used marking as for speakers, applied to audience controls;
    ''' setUltimoControlUtilizadoMics below does the same for mic controls.
    ''' </summary>
    Public Shared Sub setUltimoControlUtilizadoAudiencias(ByVal numero As Integer)
        If ultimoControlUtilizadoAudiencias <> 0 Then
            Dim colorDefault As Color = System.Drawing.SystemColors.Control
            c_audiencia(ultimoControlUtilizadoAudiencias).setBackgroundColor(colorDefault)
        End If
        c_audiencia(numero).setBackgroundColor(Color.Gray)
        ultimoControlUtilizadoAudiencias = numero
    End Sub
    Public Shared Sub setUltimoControlUtilizadoMics(ByVal numero As Integer)
        If ultimoControlUtilizadoMics <> 0 Then
            Dim colorDefault As Color = System.Drawing.SystemColors.Control
            c_mic(ultimoControlUtilizadoMics).setBackgroundColor(colorDefault)
        End If
        c_mic(numero).setBackgroundColor(Color.Gray)
        ultimoControlUtilizadoMics = numero
    End Sub


    ''' <summary>
    ''' Replaces every slot from 1 to the speaker count with a new control that is bound to its
    ''' speaker and filled in. Control objects held earlier in those slots are dropped from the
    ''' array.
    ''' </summary>
    Public Shared Sub inicializa_controles_speaker()
        Dim controles_deshabilitados_memoria As Boolean = Config.controles_deshabilitados
        Config.controles_deshabilitados = True
        For a = 1 To project.numeroDeSpeakers
            c_speaker(a) = New Control_Speaker
            c_speaker(a).recibe_speaker(project.speaker(a))
            c_speaker(a).actualizar()
        Next
        Config.controles_deshabilitados = controles_deshabilitados_memoria
    End Sub
    ''' <summary>
    ''' Layer controls are bound through inicializar here. The later layer refreshes only call
    ''' actualizar and never rebind.
    ''' </summary>
    Public Shared Sub inicializa_controles_layers()
        Dim controles_deshabilitados_memoria As Boolean = Config.controles_deshabilitados
        Config.controles_deshabilitados = True
        For a = 1 To project.numeroDeLayers
            c_layer(a) = New ControlLayer_
            c_layer(a).inicializar(project.layer(a))
            c_layer(a).actualizar()
        Next
        Config.controles_deshabilitados = controles_deshabilitados_memoria
    End Sub

    ''' <summary>
    ''' Reuses the existing controls and rebinds each one to the speaker at the same index first. A
    ''' slot without a control throws NullReferenceException.
    ''' </summary>
    Public Shared Sub actualiza_controles_speaker()
        Dim controles_deshabilitados_memoria As Boolean = Config.controles_deshabilitados
        Config.controles_deshabilitados = True
        For a = 1 To project.numeroDeSpeakers
            c_speaker(a).recibe_speaker(project.speaker(a))
            c_speaker(a).actualizar()
        Next
        Config.controles_deshabilitados = controles_deshabilitados_memoria

    End Sub

    ''' <summary>
    ''' Must run while the old project is still bound, since adaptarse_a_project reads these counts
    ''' after the swap.
    ''' </summary>
    Public Shared Sub preparacion_cambio_de_project()
        memoria_de_numero_de_speakers = project.numeroDeSpeakers
        memoria_de_numero_de_mics = project.numeroDeMics
        memoria_de_numero_de_audiencias = project.numeroDePlanos
    End Sub
    ''' <summary>
    ''' Binds the new project and adjusts only the groups whose count changed. Controls at indices
    ''' both projects share are kept as they are.
    ''' </summary>
    Public Shared Sub adaptarse_a_project(ByVal project_ As Projecto)
        project = project_
        Dim controles_deshabilitados_memoria As Boolean = Config.controles_deshabilitados
        Config.controles_deshabilitados = True
        ' Growth, e.g. from 5 to 8 speakers: new controls are made for 6, 7 and 8 and bound, but
        ' not refreshed with actualizar here.
        If memoria_de_numero_de_speakers < project.numeroDeSpeakers Then 'añaden más, gracias a que el project ha cambiado
            For a = memoria_de_numero_de_speakers + 1 To project.numeroDeSpeakers
                c_speaker(a) = New Control_Speaker
                c_speaker(a).recibe_speaker(project.speaker(a))
            Next
        ElseIf memoria_de_numero_de_speakers > project.numeroDeSpeakers Then 'quitan speakers
            For a = project.numeroDeSpeakers + 1 To memoria_de_numero_de_speakers
                c_speaker(a).panelcrossover.Visible = False
                c_speaker(a).panelmodelo.Visible = False
                c_speaker(a).panelprocess.Visible = False
                c_speaker(a).panelrotacion.Visible = False
                c_speaker(a).panelubicacion.Visible = False
                c_speaker(a).panelcrossover.Parent = c_speaker(a).panelOculto
                c_speaker(a).panelmodelo.Parent = c_speaker(a).panelOculto
                c_speaker(a).panelprocess.Parent = c_speaker(a).panelOculto
                c_speaker(a).panelrotacion.Parent = c_speaker(a).panelOculto
                c_speaker(a).panelubicacion.Parent = c_speaker(a).panelOculto
            Next
        End If
        ' Mics follow the same grow-or-hide rule, with a single location panel per control.
        If memoria_de_numero_de_mics < project.numeroDeMics Then 'añaden más, gracias a que el project ha cambiado
            For a = memoria_de_numero_de_mics + 1 To project.numeroDeMics
                c_mic(a) = New Control_Microfono
                c_mic(a).setMic(project.mic(a))
            Next
        ElseIf memoria_de_numero_de_mics > project.numeroDeMics Then 'quitan mics
            For a = project.numeroDeMics + 1 To memoria_de_numero_de_mics
                c_mic(a).panelUbicacion.Visible = False
                c_mic(a).panelUbicacion.Parent = c_mic(a).panelOculto
            Next
        End If
        ' Audiences follow the same rule with location, rotation and dimension panels. Layer
        ' controls are not adjusted by this method.
        If memoria_de_numero_de_audiencias < project.numeroDePlanos Then 'añaden más, gracias a que el project ha cambiado
            For a = memoria_de_numero_de_audiencias + 1 To project.numeroDePlanos
                c_audiencia(a) = New ControlAudiencia
                c_audiencia(a).setAudiencia(project.plano(a))
            Next
        ElseIf memoria_de_numero_de_audiencias > project.numeroDePlanos Then 'quitan audiencias
            For a = project.numeroDePlanos + 1 To memoria_de_numero_de_audiencias
                c_audiencia(a).panel_de_ubicacion.Visible = False
                c_audiencia(a).panel_de_rotacion.Visible = False
                c_audiencia(a).panel_de_dimensiones.Visible = False
                c_audiencia(a).panel_de_ubicacion.Parent = c_audiencia(a).panelOculto
                c_audiencia(a).panel_de_rotacion.Parent = c_audiencia(a).panelOculto
                c_audiencia(a).panel_de_dimensiones.Parent = c_audiencia(a).panelOculto
            Next
        End If
        Config.controles_deshabilitados = controles_deshabilitados_memoria
    End Sub
    ''' <summary>
    ''' Same pattern as the speaker initialization: each slot up to the mic count gets a new
    ''' control, bound with setMic and filled in.
    ''' </summary>
    Public Shared Sub inicializa_controles_mics()
        Dim controles_deshabilitados_memoria As Boolean = Config.controles_deshabilitados
        Config.controles_deshabilitados = True
        For a = 1 To project.numeroDeMics
            c_mic(a) = New Control_Microfono
            c_mic(a).setMic(project.mic(a))
            c_mic(a).actualizar()
        Next
        Config.controles_deshabilitados = controles_deshabilitados_memoria
    End Sub
    Public Shared Sub actualiza_controles_layers()
        Dim controles_deshabilitados_memoria As Boolean = Config.controles_deshabilitados
        Config.controles_deshabilitados = True
        For a = 1 To project.numeroDeLayers
            c_layer(a).actualizar()
        Next
        Config.controles_deshabilitados = controles_deshabilitados_memoria
    End Sub
    ''' <summary>
    ''' Besides refreshing the layer controls, this redraws the layer shown on each speaker and
    ''' audience control, so a layer change appears on its elements. Mic controls are not touched.
    ''' </summary>
    Public Shared Sub actualiza_controles_layers_EN_ELEMENTOS()
        Dim controles_deshabilitados_memoria As Boolean = Config.controles_deshabilitados
        Config.controles_deshabilitados = True
        For a = 1 To project.numeroDeLayers
            c_layer(a).actualizar()
        Next

        For a = 1 To project.numeroDeSpeakers
            c_speaker(a).actualizar_layer()
        Next
        For a = 1 To project.numeroDePlanos
            c_audiencia(a).actualizar_layer()
        Next
        Config.controles_deshabilitados = controles_deshabilitados_memoria
    End Sub

    ''' <summary>
    ''' Rebinds each existing mic control to the mic at the same index before refreshing it. The
    ''' slots must already hold controls.
    ''' </summary>
    Public Shared Sub actualiza_controles_mics()

        Dim controles_deshabilitados_memoria As Boolean = Config.controles_deshabilitados
        Config.controles_deshabilitados = True
        For a = 1 To project.numeroDeMics
            c_mic(a).setMic(project.mic(a))
            c_mic(a).actualizar()
        Next
        Config.controles_deshabilitados = controles_deshabilitados_memoria
    End Sub
    ''' <summary>
    ''' Only mics that are on have their level box emptied; mics that are off keep whatever text
    ''' they had.
    ''' </summary>
    Public Shared Sub resetSplEnMics()
        For a = 1 To project.numeroDeMics
            If project.mic(a).isOn Then
                c_mic(a).TextBox1.Text = ""
            End If
        Next
    End Sub
    ''' <summary>
    ''' Runs the acoustic sum only for mics that are on, so mics that are off are neither calculated
    ''' nor updated.
    ''' </summary>
    Public Shared Sub mostrarSplEnMics()
        For a = 1 To project.numeroDeMics
            If project.mic(a).isOn Then
                c_mic(a).calculaYMuestraSumaAcustica()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Builds a new audience control for each plane from 1 to numeroDePlanos, replacing whatever
    ''' those slots held.
    ''' </summary>
    Public Shared Sub inicializa_controles_audiencias()

        Dim controles_deshabilitados_memoria As Boolean = Config.controles_deshabilitados
        Config.controles_deshabilitados = True
        For a = 1 To project.numeroDePlanos
            c_audiencia(a) = New ControlAudiencia
            c_audiencia(a).setAudiencia(project.plano(a))
            c_audiencia(a).actualizar()
        Next
        Config.controles_deshabilitados = controles_deshabilitados_memoria
    End Sub

    Public Shared Sub actualiza_controles_audiencias()
        Dim controles_deshabilitados_memoria As Boolean = Config.controles_deshabilitados
        Config.controles_deshabilitados = True
        For a = 1 To project.numeroDePlanos
            c_audiencia(a).setAudiencia(project.plano(a))
            c_audiencia(a).actualizar()
        Next
        Config.controles_deshabilitados = controles_deshabilitados_memoria
    End Sub

    ''' <summary>
    ''' Builds a control only for the element at the current count. The new speaker must therefore
    ''' already be appended to the project when this runs.
    ''' </summary>
    Public Shared Sub añade_controles_para_speakers(ByVal numero_de_controles_nuevos As Integer)
        c_speaker(project.numeroDeSpeakers) = New Control_Speaker
        c_speaker(project.numeroDeSpeakers).recibe_speaker(project.speaker(project.numeroDeSpeakers))
        c_speaker(project.numeroDeSpeakers).actualizar()
    End Sub
    ''' <summary>
    ''' As for speakers, the new mic must already be the last one in the project.
    ''' </summary>
    Public Shared Sub añade_controles_para_mics(ByVal numero_de_controles_nuevos As Integer)
        c_mic(project.numeroDeMics) = New Control_Microfono
        c_mic(project.numeroDeMics).setMic(project.mic(project.numeroDeMics))
        c_mic(project.numeroDeMics).actualizar()
    End Sub
    ''' <summary>
    ''' As for speakers, the new audience plane must already be the last one in the project.
    ''' </summary>
    Public Shared Sub añade_controles_para_audiencias(ByVal numero_de_controles_nuevos As Integer)
        c_audiencia(project.numeroDePlanos) = New ControlAudiencia
        c_audiencia(project.numeroDePlanos).setAudiencia(project.plano(project.numeroDePlanos))
        c_audiencia(project.numeroDePlanos).actualizar()


    End Sub

    ''' <summary>
    ''' Covers speaker controls only; mic, audience and layer panels are left as they are.
    ''' </summary>
    Public Shared Sub esconde_todo()
        esconde_controles_speakers()
    End Sub
    ''' <summary>
    ''' Hides the five panels of each speaker control without moving them under panelOculto, unlike
    ''' the shrink path in adaptarse_a_project.
    ''' </summary>
    Public Shared Sub esconde_controles_speakers()
        For a = 1 To project.numeroDeSpeakers
            c_speaker(a).panelcrossover.Visible = False
            c_speaker(a).panelmodelo.Visible = False
            c_speaker(a).panelprocess.Visible = False
            c_speaker(a).panelrotacion.Visible = False
            c_speaker(a).panelubicacion.Visible = False
        Next
    End Sub
End Class
