Imports QuickFont

Namespace Manejadores
''' <summary>
''' Shared registry of the open views to refresh when the project changes. Every array is used from
''' index 1 up to its count and slot 0 stays empty, so each holds numero_MAXIMO_ entries.
''' </summary>
Public Class Manejador

    Public Shared project As Projecto

    'todas las ventanas 3dopengl, todas las viristas ventanas 
    Public Shared numero_MAXIMO_de_soundField2d_plan As Integer = 5
    Public Shared numero_MAXIMO_de_soundField_opengl As Integer = 10
    Public Shared numero_MAXIMO_de_respuesta As Integer = 5
    Public Shared numero_MAXIMO_de_barras_spl As Integer = 5

    Public Shared soundField2d_plan(numero_MAXIMO_de_soundField2d_plan) As SoundField2d_planview
    Public Shared soundField_opengl(numero_MAXIMO_de_soundField_opengl) As SoundField_Open_Gl
    Public Shared respuesta(numero_MAXIMO_de_respuesta) As Respuesta_de_frecuencia
    Public Shared barra_spl(numero_MAXIMO_de_barras_spl) As BarraSpl


    Public Shared numero_de_soundField2d_plan As Integer = 0
    Public Shared numero_de_soundField_opengl As Integer = 0
    Public Shared numero_de_respuesta As Integer = 0
    Public Shared numero_de_barras_spl As Integer = 0

    Public Shared boolean_dibujador_en_pantalla As Boolean = False

    Public Shared numeroDeUltimaVentana3dOcupada As Integer = 1

    Public Shared ultimaVentana3dOcupada As SoundField_Open_Gl

    Public Shared numeroMaximoDeUndo = 10
    Public Shared numeroDeUndo = 0
    Public Shared undo(numeroMaximoDeUndo) As ProjectoParaUndo
    Public Shared horaDeUltimoUndoGuardado As New DateTime

    ''' <summary>
    ''' Once five bars are registered, which is the size of barra_spl, the bar is dropped silently.
    ''' A bar's identification number is its slot.
    ''' </summary>
    Shared Sub recibe_barra_spl(ByVal barra As BarraSpl)
        'uso esta funcion para recibir todas las BarrasSpl
        If numero_de_barras_spl >= 5 Then Exit Sub
        numero_de_barras_spl += 1
        barra_spl(numero_de_barras_spl) = New BarraSpl
        barra_spl(numero_de_barras_spl) = barra
        barra_spl(numero_de_barras_spl).set_numero_de_identificacion(numero_de_barras_spl)
    End Sub

    ''' <summary>
    ''' n is a slot of soundField_opengl. The view object itself is kept, so a later slot shift does
    ''' not change which window this refers to.
    ''' </summary>
    Shared Sub setUltimaVentana3dOcupada(ByVal n As Integer)

        numeroDeUltimaVentana3dOcupada = n
        ultimaVentana3dOcupada = soundField_opengl(n)

    End Sub

    ''' <summary>
    ''' There is no bound check here. Callers must keep numero_de_respuesta below
    ''' numero_MAXIMO_de_respuesta, or the next slot lies past the end of the array.
    ''' </summary>
    Shared Sub recibe_respuesta_de_frecuencia(ByVal respuesta_ As Respuesta_de_frecuencia)
        numero_de_respuesta += 1
        respuesta(numero_de_respuesta) = New Respuesta_de_frecuencia
        respuesta(numero_de_respuesta) = respuesta_
        respuesta(numero_de_respuesta).set_numero_de_identificacion(numero_de_respuesta)

    End Sub

    ''' <summary>
    ''' Same rule as recibe_respuesta_de_frecuencia, against numero_MAXIMO_de_soundField2d_plan.
    ''' </summary>
    Shared Sub recibe_soundField_2d_simple_plan(ByVal campo2d As SoundField2d_planview)
        numero_de_soundField2d_plan += 1
        soundField2d_plan(numero_de_soundField2d_plan) = New SoundField2d_planview
        soundField2d_plan(numero_de_soundField2d_plan) = campo2d
        soundField2d_plan(numero_de_soundField2d_plan).set_numero_de_identificacion(numero_de_soundField2d_plan)
    End Sub

    ''' <summary>
    ''' Fills undo slots 1 to numeroMaximoDeUndo, each with fresh speakers and planes for its own
    ''' counts, then sets the count of saved states to zero. Once the program has started, the
    ''' project as it stands is saved as the first state, so that the next change can be undone.
    ''' </summary>
    Shared Sub resetUndo()
        Dim i, j As Integer
        For i = 1 To numeroMaximoDeUndo
            undo(i) = New ProjectoParaUndo
            For j = 1 To undo(i).numeroDeSpeakers
                undo(i).speaker(j) = New Speakers(1)
            Next
            For j = 1 To undo(i).numeroDePlanos
                undo(i).plano(j) = New Superficie_de_audienciaPARA_UNDO
            Next
        Next
        numeroDeUndo = 0
        If Config.elProgramaRealmentePartio Then guardaUndo()
    End Sub

    ''' <summary>
    ''' Same rule as recibe_respuesta_de_frecuencia, against numero_MAXIMO_de_soundField_opengl.
    ''' </summary>
    Shared Sub recibe_soundField_opengl(ByVal canvas As SoundField_Open_Gl)
        numero_de_soundField_opengl = numero_de_soundField_opengl + 1

        Manejador.soundField_opengl(numero_de_soundField_opengl) = New SoundField_Open_Gl
        soundField_opengl(numero_de_soundField_opengl) = canvas
        soundField_opengl(numero_de_soundField_opengl).set_numero_de_identificacion(numero_de_soundField_opengl)

    End Sub

    Shared Sub actualizaVentanasPorCambioDeProyecto()
        Dialogo_atenuacionAire.actualizarControles()
        Dialogo_BarraSPL.actualizarControles()
        Dialogo_globalCrossover.actualizarControles()
        Dialogo_preferencias.actualizarControles()
        Dialogo_Precios.actualizarControles()
    End Sub


    ''' <summary>
    ''' controles_deshabilitados is held True while the auto checkboxes are unticked, because
    ''' setting Checked raises CheckedChanged. The earlier value is restored afterwards rather than
    ''' forced to False.
    ''' </summary>
    Shared Sub apagaAuto()

        Dim br As Boolean = Config.controles_deshabilitados
        Config.controles_deshabilitados = True

        For j = 1 To numero_de_soundField_opengl

            soundField_opengl(j).auto_paint = False
            soundField_opengl(j).checkboxAutoDeContainer.Checked = False

        Next

        For j = 1 To numero_de_soundField2d_plan

            soundField2d_plan(j).auto_paint = False
            soundField2d_plan(j).checkboxAutoDeContainer.Checked = False

        Next

        Config.controles_deshabilitados = br

    End Sub

    ''' <summary>
    ''' Bars are repainted before the general update, and that update also asks for an undo save.
    ''' </summary>
    Shared Sub variacion_en_BARRA_spl()

        Dim i As Integer
        For i = 1 To numero_de_barras_spl
            barra_spl(i).PintaBarraSpl()
        Next
        variacion_en_sistema(True)
    End Sub

    ''' <summary>
    ''' auto_paint is cleared only for the draw and refresh of each 3D view and then put back, so
    ''' this pass redraws without whatever auto_paint enables.
    ''' </summary>
    Shared Sub variacion_de_dibujo()
        Dim i As Integer
        For i = 1 To numero_de_soundField2d_plan
            soundField2d_plan(i).DIBUJA_EL_MUNDO(False, False)
        Next
        Dim br As Boolean
        For i = 1 To numero_de_soundField_opengl
            br = soundField_opengl(i).auto_paint
            soundField_opengl(i).auto_paint = False
            soundField_opengl(i).dibuja_EL_MUNDO()
            soundField_opengl(i).Refresh()
            soundField_opengl(i).auto_paint = br
        Next
    End Sub

    Shared Sub actualizaPorCambioUnidad()

        For i = 1 To numero_de_soundField2d_plan
            soundField2d_plan(i).DIBUJA_EL_MUNDO(soundField2d_plan(i).auto_paint, False)
        Next


    End Sub

    ''' <summary>
    ''' Does nothing while boolean_dibujador_en_pantalla is True.
    ''' </summary>
    Shared Sub variacion_en_Mics()
        If boolean_dibujador_en_pantalla Then Exit Sub
        Dim i As Integer
        For i = 1 To numero_de_soundField2d_plan
            soundField2d_plan(i).DIBUJA_EL_MUNDO(soundField2d_plan(i).auto_paint, False)
        Next
        For i = 1 To numero_de_soundField_opengl
            soundField_opengl(i).Refresh()
        Next
        For i = 1 To numero_de_respuesta
            respuesta(i).dibuja_respuesta()
        Next
        Manejador.guardaUndo()
    End Sub

    ''' <summary>
    ''' The flag is cleared in every open 3D view, not only the active one.
    ''' </summary>
    Shared Sub texturaReemplazada()

        Dim i As Integer
        For i = 1 To numero_de_soundField_opengl
            soundField_opengl(i).texturaCargadaLocalmente = False
        Next

    End Sub


    ''' <summary>
    ''' Skipped entirely while boolean_dibujador_en_pantalla is True. Only 3D views with auto_paint
    ''' recompute the field, but all of them are refreshed. Undo is saved only when asked and
    ''' Config.elProgramaRealmentePartio is set.
    ''' </summary>
    Shared Sub variacion_en_sistema(ByVal seDebeGuardarUndo As Boolean)
        If boolean_dibujador_en_pantalla Then Exit Sub
        Dim i As Integer
        For i = 1 To numero_de_soundField_opengl
            If soundField_opengl(i).auto_paint = True Then soundField_opengl(i).Calcula_campo_sonoro()
            soundField_opengl(i).Refresh()
        Next
        For i = 1 To numero_de_respuesta
            respuesta(i).dibuja_respuesta()
        Next

        If Dialogo_Precios.Visible Then Dialogo_Precios.actualizarControles()


        If seDebeGuardarUndo And Config.elProgramaRealmentePartio Then Manejador.guardaUndo()

        If Dialogo_arrivals1.Visible Then Dialogo_arrivals1.actualizar()

        If Config.mostrarSplEnControlesMicrofonos Then Controles.mostrarSplEnMics()
    End Sub

    Shared Sub _inicializar(ByVal pro As Projecto)

        horaDeUltimoUndoGuardado = Nothing
        ' The time of the last undo save is set two seconds ahead of now.
        horaDeUltimoUndoGuardado = DateTime.Now.AddSeconds(2)

        project = pro

        Manejador.resetUndo()
        Dim i As Integer
        For i = 1 To Manejador.numeroMaximoDeUndo
            Manejador.undo(i) = New ProjectoParaUndo


        Next


    End Sub

    ''' <summary>
    ''' Saves a copy of the project as the newest state. With all numeroMaximoDeUndo slots used,
    ''' every state moves down one slot and the oldest is lost.
    ''' </summary>
    Shared Sub guardaUndo()
        If numeroDeUndo = numeroMaximoDeUndo Then
            For i = 1 To numeroMaximoDeUndo - 1
                undo(i).AutoCopiaProject_undo_corrimiento(undo(i + 1))
            Next
        Else
            numeroDeUndo += 1
        End If
        undo(numeroDeUndo).AutoCopiaProject(project)
        horaDeUltimoUndoGuardado = DateTime.Now
    End Sub

    ''' <summary>
    ''' The newest saved state is the project as it stands, so undo goes back to the one before it
    ''' and drops the newest; the next change is saved in its place.
    ''' </summary>
    Shared Sub llamadaAUndo()
        If numeroDeUndo < 2 Then Exit Sub
        numeroDeUndo -= 1
        project.autoCopiaProject_Undo(undo(numeroDeUndo))
        Controles.actualiza_controles()
        variacion_en_sistema(False)
    End Sub

    ''' <summary>
    ''' Unlike variacion_en_sistema, this runs even while boolean_dibujador_en_pantalla is True and
    ''' touches neither responses nor undo.
    ''' </summary>
    Shared Sub variacionEnAudiencias()
        Dim i As Integer

        For i = 1 To numero_de_soundField_opengl
            If soundField_opengl(i).auto_paint = True Then soundField_opengl(i).Calcula_campo_sonoro()
            soundField_opengl(i).Refresh()
        Next


    End Sub

    ''' <summary>
    ''' index must be in 1 to the current count. Later entries move down one slot, taking it as their
    ''' number, and the count drops by one; the old last slot still holds its reference.
    ''' </summary>
    Shared Sub destruye_plan2d(ByVal index As Integer)
        Dim i As Integer
        For i = index To Manejador.numero_de_soundField2d_plan - 1
            soundField2d_plan(i) = soundField2d_plan(i + 1)
            soundField2d_plan(i).set_numero_de_identificacion(i)
        Next
        numero_de_soundField2d_plan -= 1

    End Sub

    ''' <summary>
    ''' Same rules as destruye_plan2d.
    ''' </summary>
    Shared Sub destruye_opengl(ByVal index As Integer)
        Dim i As Integer
        For i = index To Manejador.numero_de_soundField_opengl - 1
            soundField_opengl(i) = soundField_opengl(i + 1)
            soundField_opengl(i).set_numero_de_identificacion(i)
        Next

        numero_de_soundField_opengl -= 1

    End Sub

    ''' <summary>
    ''' Same rules as destruye_plan2d.
    ''' </summary>
    Shared Sub destruye_respuesta(ByVal index As Integer)
        Dim i As Integer

        For i = index To Manejador.numero_de_respuesta - 1

            'asigno a las variables de la clase el valor de la variable siguente hasta que llegue a la última que es igual a uno menos que el número total
            respuesta(i) = respuesta(i + 1)
            respuesta(i).set_numero_de_identificacion(i)

        Next
        numero_de_respuesta -= 1


    End Sub

End Class
End Namespace
