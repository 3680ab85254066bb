' Handles keyboard and mouse input for the OpenGL view and draws 2D text overlays, with separate
' handling for each working mode. Each keyPressed_ and mouse_up_ routine serves one value of
' modo_de_trabajo: it switches modes through setModoDeTrabajo, changes project objects such as
' mics, speakers and audiences, then usually calls Manejador.variacion_en_sistema and repaints.
' The text routines push the projection and modelview matrices, set up an ortho view in pixel
' coordinates, draw background boxes and then the QFont text, pop both matrices, and re-enable
' blending. Camera jumps store a target through the shared CamaraDeVideo setters and then run
' IrDondeHayQueIr.
Imports OpenTK
Imports OpenTK.Input
Imports OpenTK.Graphics
Imports OpenTK.Graphics.OpenGL
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports Aud

Partial Public Class SoundField_Open_Gl
	Inherits GLControl

	''' <summary>
	''' Draws one string at pixel position (x, y) on an opaque background box. A Font and a QFont
	''' are created for each call and disposed before it returns.
	''' </summary>
	Public Sub dibujaTextoEnCoordenadas2dRESPALDOFEB2018(ByVal texto As String, ByVal x As Integer, ByVal y As Integer, ByVal tamaño As Single)

		Dim fuente1 As Font = New Font("arial", tamaño)
		Dim qFont As New QuickFont.QFont(fuente1)

		Dim tam As New SizeF
		tam = qFont.Measure(texto)

		''Begin Ortho Mode
		GL.MatrixMode(MatrixMode.Projection)
		GL.PushMatrix()
		GL.LoadIdentity()
		' Top is 0 and bottom is Height, so y grows downward and x, y match the control's pixel
		' coordinates. Near 0 and far 1 give a thin depth range.
		GL.Ortho(0, Me.Width, Me.Height, 0, 0, 1)
		GL.MatrixMode(MatrixMode.Modelview)
		GL.PushMatrix()
		GL.LoadIdentity()
		' Depth writes are turned off so the box and text don't hide later 3D geometry. Blending
		' is turned off so the box is drawn opaque.
		GL.DepthMask(False)
		GL.Disable(EnableCap.Blend)
		GL.Color3(Config.coloresUI.backColorDeTextoEnPantalla3d)
		GL.Begin(PrimitiveType.Quads)
		' The box pads the measured text by 4 px left and right and by 1 px above and below. For
		' x=10, y=20 and a text of 50x12, the corners run from (6,19) to (64,33).
		GL.Vertex2(x - 4, y - 1)
		GL.Vertex2(x + tam.Width + 4, y - 1)
		GL.Vertex2(x + tam.Width + 4, y + tam.Height + 1)
		GL.Vertex2(x - 4, y + tam.Height + 1)
		GL.End()

		' Tell QFont to prepare for printing text:
		qFont.Options.Colour = Me.coloresUI.textoEnPantalla3d

		QuickFont.QFont.Begin()

		' The modelview was reset to identity above, so this translation alone puts the text
		' origin at (x, y) in pixel coordinates.
		GL.Translate(x, y, 0)
		' Print text at translation given above:
		qFont.Print(texto)
		' QFont draws glyphs from textures, so texturing is switched off here and depth writes are
		' restored before the matrices are popped.
		GL.Disable(EnableCap.Texture2D)
		GL.DepthMask(True)
		'End Ortho Mode
		GL.PopMatrix()
		GL.MatrixMode(MatrixMode.Projection)
		GL.PopMatrix()
		GL.MatrixMode(MatrixMode.Modelview)

		QuickFont.QFont.End()
		qFont.Dispose()
		fuente1.Dispose()

		' Blending is turned back on no matter what its state was before the call.
		GL.Enable(EnableCap.Blend)

		' When the view has a locally loaded texture, it is loaded again from the project's
		' texture path after the text is drawn.
		If texturaCargadaLocalmente Then
			cargar_textura_de_file(project.textura.texturePath)
		End If

	End Sub
	''' <summary>
	''' Draws every entry of datosParaTextoEnLote, indices 1 to numeroDeTextos, at its stored pixel
	''' point. The first loop draws all background boxes and the second draws all texts, so no box
	''' covers text drawn earlier. With zero texts, both loops are skipped but the matrix push and
	''' pop still run.
	''' </summary>
	Public Sub dibujaTextoEnCoordenadas2d_EN_LOTE(ByVal tamaño As Single)


		Dim xDondeApareceTexto As Integer = 10
		Dim yDondeApareceTexto As Integer = 10

		Dim fuente1 As Font = New Font("arial", tamaño)
		Dim qFont As New QuickFont.QFont(fuente1)

		Dim tam As New SizeF

		''Begin Ortho Mode
		GL.MatrixMode(MatrixMode.Projection)
		GL.PushMatrix()
		GL.LoadIdentity()
		GL.Ortho(0, Me.Width, Me.Height, 0, 0, 1)
		GL.MatrixMode(MatrixMode.Modelview)
		GL.PushMatrix()
		GL.LoadIdentity()
		GL.DepthMask(False)
		GL.Disable(EnableCap.Blend)

		'pongo los cuadros blancos
		GL.Color3(Config.coloresUI.backColorDeTextoEnPantalla3d)

		' Indexing is 1-based; the starting values 10,10 are always overwritten inside the loops.
		For i As Integer = 1 To datosParaTextoEnLote.numeroDeTextos
			tam = qFont.Measure(datosParaTextoEnLote.texto(i))
			xDondeApareceTexto = datosParaTextoEnLote.punto(i).X
			yDondeApareceTexto = datosParaTextoEnLote.punto(i).Y
			GL.Begin(PrimitiveType.Quads)
			GL.Vertex2(xDondeApareceTexto - 4, yDondeApareceTexto - 1)
			GL.Vertex2(xDondeApareceTexto + tam.Width + 4, yDondeApareceTexto - 1)
			GL.Vertex2(xDondeApareceTexto + tam.Width + 4, yDondeApareceTexto + tam.Height + 1)
			GL.Vertex2(xDondeApareceTexto - 4, yDondeApareceTexto + tam.Height + 1)
			GL.End()
		Next

		' Tell QFont to prepare for printing text:
		qFont.Options.Colour = Me.coloresUI.textoEnPantalla3d


		'Escribo los textos
		For i As Integer = 1 To datosParaTextoEnLote.numeroDeTextos
			' Begin and End wrap each text separately, so each Translate falls within its own
			' Begin/End pair.
			QuickFont.QFont.Begin()
			xDondeApareceTexto = datosParaTextoEnLote.punto(i).X
			yDondeApareceTexto = datosParaTextoEnLote.punto(i).Y
			GL.Translate(xDondeApareceTexto, yDondeApareceTexto, 0)
			' Print text at translation given above:
			qFont.Print(datosParaTextoEnLote.texto(i))
			QuickFont.QFont.End()
		Next
		qFont.Dispose()
		fuente1.Dispose()

		GL.Disable(EnableCap.Texture2D)
		GL.DepthMask(True)
		'End Ortho Mode
		GL.PopMatrix()
		GL.MatrixMode(MatrixMode.Projection)
		GL.PopMatrix()
		GL.MatrixMode(MatrixMode.Modelview)

		GL.Enable(EnableCap.Blend)

		If texturaCargadaLocalmente Then
			cargar_textura_de_file(project.textura.texturePath)
		End If
	End Sub

	''' <summary>
	''' Flies the camera to a point near speaker n. The fixed offset (-5,1,2) in the speaker's own
	''' frame is rotated about x, then y, then z by the speaker's rotations, and is then added to
	''' the speaker's location.
	''' </summary>
	Public Sub irHaciaAtrasDelParlanteParaAjusteFino(ByVal n As Integer)
		Dim speaker As Speakers = project.speaker(n)
		CamaraDeVideo.setHayQueIr(True)
		Dim punto_hacia_donde_hay_que_ir As punto3d = New punto3d
		'Establezco el puinto hacia dode hay que ir segun el parlanteElegido
		punto_hacia_donde_hay_que_ir.x = speaker.forma.getUbicacionX
		punto_hacia_donde_hay_que_ir.y = speaker.forma.getUbicacionY
		punto_hacia_donde_hay_que_ir.z = speaker.forma.getUbicacionZ


		Dim vectorDirector As punto3d = New punto3d
		vectorDirector.x = -5
		vectorDirector.y = 1
		vectorDirector.z = 2

		' The rotation order matters; applying x, y and z in a different order gives a different
		' point for a speaker rotated on more than one axis.
		vectorDirector = Calculador.rotar_en_x(vectorDirector, speaker.forma.getRotacion_x)
		vectorDirector = Calculador.rotar_en_y(vectorDirector, speaker.forma.getRotacion_y)
		vectorDirector = Calculador.rotar_en_z(vectorDirector, speaker.forma.getRotacion_z)
		' If the rotations leave the offset unchanged, a speaker at (3,0,4) gives the point
		' (-2,1,6).
		vectorDirector.x = vectorDirector.x + speaker.forma.getUbicacionX
		vectorDirector.y = vectorDirector.y + speaker.forma.getUbicacionY
		vectorDirector.z = vectorDirector.z + speaker.forma.getUbicacionZ

		' The speaker location is passed first and the offset point second.
		CamaraDeVideo.setApunta_y_Ubicacion_a_la_que_hay_que_ir(punto_hacia_donde_hay_que_ir, vectorDirector)


		' The animation runs on Manejador.ultimaVentana3dOcupada, which need not be this control.
		Manejador.ultimaVentana3dOcupada.IrDondeHayQueIr(25, 700)
		Manejador.ultimaVentana3dOcupada.Refresh()

	End Sub
	Public Sub andate_A_MODO_NORMAL()
		setModoDeTrabajo(MODO_NORMAL)
	End Sub
	''' <summary>
	''' Escape or S leaves shadow mode and notifies the system of the change.
	''' </summary>
	Private Sub keyPressed_MODO_SOMBRAS(ByVal e As System.Windows.Forms.KeyEventArgs)

		If (e.KeyCode = Keys.Escape) Or (e.KeyCode = Keys.S) Then
			setModoDeTrabajo(MODO_NORMAL)
			Manejador.variacion_en_sistema(False)
		End If
	End Sub
	''' <summary>
	''' Also hides the speaker position dialog before returning to normal mode.
	''' </summary>
	Private Sub keyPressed_MODO_AJUSTE_POSICION_SPEAKER(ByVal e As System.Windows.Forms.KeyEventArgs)
		If (e.KeyCode = Keys.Escape) Or (e.KeyCode = Keys.S) Then
			Dialogo_modo_ajuste_ubicacion_speaker.Visible = False
			setModoDeTrabajo(MODO_NORMAL)
			Manejador.variacion_en_sistema(False)
		End If
	End Sub

	''' <summary>
	''' Key map for normal mode. Ctrl is read from My.Computer.Keyboard at handling time, not from
	''' e. Every key ends with a Refresh, including keys that are not mapped.
	''' </summary>
	Private Sub keyPressed_MODO_NORMAL(ByVal e As System.Windows.Forms.KeyEventArgs)
		Select Case e.KeyCode
			' Each press zooms in or out twice, which doubles the step of a single zoom call.
			Case Keys.I
				camara.zoomIn()
				camara.zoomIn()
			Case Keys.O
				camara.zoomOut()
				camara.zoomOut()
			Case Keys.A
				' Ctrl+A enters mouse audience mode without calling variacion_en_sistema; plain A
				' enters audience mode and does call it.
				If My.Computer.Keyboard.CtrlKeyDown() Then
					setModoDeTrabajo(MODO_AUDIENCIA_MOUSE)
				Else
					setModoDeTrabajo(MODO_AUDIENCIA)
					Manejador.variacion_en_sistema(False)
				End If
			Case Keys.Z
				If My.Computer.Keyboard.CtrlKeyDown() Then
					undo() ' undo
				Else
					laserToggle()
				End If
			Case Keys.H ' sombras
				setModoDeTrabajo(MODO_SOMBRAS)
				Manejador.variacion_en_sistema(False)
			Case Keys.S
				'si aprieto la s y tambien control ctrl
				If My.Computer.Keyboard.CtrlKeyDown() Then
					acceso.mainForm.externoManejadorSaveFile()
				Else
					setModoDeTrabajo(MODO_RECTANGULO_SELECCIONADOR)
					Manejador.variacion_en_sistema(False)
				End If

			Case Keys.M ' alguna medicion de punto
				coverageTheMovie()
			Case Keys.P 'mic positioner
				setModoDeTrabajo(MODO_SELECCIONA_PUNTO_EN_PISO)
			Case Keys.Space 'space
				setModoDeTrabajo(MODO_SELECCIONA_SPEAKER)
			Case Keys.R ' probar mics
				toggleProbeOnMics()
			Case Keys.Q
				toggleMoveRotateCamera()

			Case Keys.D1
				viewPlan()
			Case Keys.D2
				viewSide()
			Case Keys.D3
				viewFront()
			Case Keys.D
				FuncionesGlobales.muestraDoToSelected()

		End Select

		Me.Refresh()
	End Sub
	''' <summary>
	''' Flips Config.laserEnabled, then refreshes the preferences dialog so its controls show the
	''' new value.
	''' </summary>
	Public Sub laserToggle()
		Dim lao As Boolean = Config.laserEnabled
		If lao = True Then
			Config.laserEnabled = False
		Else
			Config.laserEnabled = True
		End If
		Manejador.variacion_en_sistema(False)
		Dialogo_preferencias.actualizarControles()


	End Sub
	Public Sub undo()
		Manejador.llamadaAUndo()

	End Sub
	''' <summary>
	''' Any camera mode other than NORMAL_ROTACION switches to NORMAL_ROTACION. The button shows "M"
	''' with the selected colour in drag mode and "R" with the normal colour in rotation mode.
	''' </summary>
	Public Sub toggleMoveRotateCamera()
		If camara.getModo = CamaraDeVideo.MODO_NORMAL_ROTACION Then
			camara.setModo(CamaraDeVideo.MODO_DRAGGED)
			botonMoveRotate.Text = "M"
			botonMoveRotate.BackColor = Colores.controlBackgroundSeleccionado
		Else
			camara.setModo(CamaraDeVideo.MODO_NORMAL_ROTACION)
			botonMoveRotate.Text = "R"
			botonMoveRotate.BackColor = Colores.controlBackgroundNormal
		End If
	End Sub
	''' <summary>
	''' Escape works in two steps. If a first point is chosen, only the points are cleared; if none
	''' is chosen, the view also returns to normal mode.
	''' </summary>
	Private Sub keyPressed_MODO_AUDIENCIA(ByVal e As System.Windows.Forms.KeyEventArgs)
		Select Case e.KeyCode
			Case Keys.Escape
				If datosModoAudiencia.booleanP1Elegido = False Then
					setModoDeTrabajo(MODO_NORMAL)

				End If
				datosModoAudiencia.resetP1P2P3()
		End Select
		Me.Refresh()
	End Sub
	''' <summary>
	''' Same two-step Escape as audience mode, using datosModoMidiendo.
	''' </summary>
	Private Sub keyPressed_MODO_MIDIENDO(ByVal e As System.Windows.Forms.KeyEventArgs)
		'verifico si se apreito escape
		Select Case e.KeyCode
			Case Keys.Escape
				If datosModoMidiendo.booleanP1Elegido = False Then
					setModoDeTrabajo(MODO_NORMAL)
				End If
				datosModoMidiendo.reset()
		End Select
		Me.Refresh()
	End Sub

	''' <summary>
	''' R switches the rotation sub-mode and repaints; Escape returns to normal mode.
	''' </summary>
	Private Sub keyPressed_MODO_ROTAR_SPEAKER_CON_MOUSE(ByVal e As System.Windows.Forms.KeyEventArgs)
		Select Case e.KeyCode
			Case Keys.R
				datosModoRotarSpeaker.cambioModo()
				Me.Refresh()
			Case Keys.Escape
				setModoDeTrabajo(MODO_NORMAL)
				Manejador.variacion_en_sistema(False)
		End Select

	End Sub

	''' <summary>
	''' Escape and S both clear the selection rectangle and return to normal mode.
	''' variacion_en_sistema runs after every key, including keys that are not handled.
	''' </summary>
	Private Sub keyPressed_MODO_RECTANGULO_SELECCIONADOR(ByVal e As System.Windows.Forms.KeyEventArgs)
		Select Case e.KeyCode
			Case Keys.Escape
				datosModoRectanguloSeleccionador.resetDatos()
				setModoDeTrabajo(MODO_NORMAL)
			Case Keys.S
				datosModoRectanguloSeleccionador.resetDatos()
				setModoDeTrabajo(MODO_NORMAL)
			Case Keys.D
				FuncionesGlobales.muestraDoToSelected()
			Case Keys.C
				project.copiarMultiplesCajasSeleccionadas()
		End Select
		Manejador.variacion_en_sistema(False)
	End Sub

	Private Sub keyPressed_MODO_SELECCIONA_PUNTO_EN_PISO(ByVal e As System.Windows.Forms.KeyEventArgs)
		Select Case e.KeyCode
			' The first Escape clears the clicked points; a second Escape with zero points leaves
			' the mode.
			Case Keys.Escape ' si hay mas de cero puntos ubiado con enter-escape
				If datosModoPuntoPiso.numeroDePuntosClickeados = 0 Then
					setModoDeTrabajo(MODO_NORMAL)
				End If
				datosModoPuntoPiso.reset()
				Manejador.variacion_en_sistema(False)
			Case Keys.M
				Dim numeroMic As Integer
				' Reuses a parked mic if one exists. Otherwise it adds a mic and takes the last
				' index, numeroDeMics, as the new one.
				numeroMic = determinaSiguienteMicrofonoDisponible()
				If numeroMic = -1 Then
					FuncionesGlobales.añadeUnMic()
					numeroMic = project.numeroDeMics
				End If
				'pongo el mic enn la posicion elegida
				Dim p As punto3d = New punto3d
				p.setPoint3d(datosModoPuntoPiso.pCandidato)
				project.mic(numeroMic).image.setUbicacionXYZ(p.x, p.y, p.z)
				project.mic(numeroMic).image.actualizar_puntos()
				project.mic(numeroMic).setOn(True)
				Controles.c_mic(numeroMic).actualizar()
				Manejador.variacion_en_sistema(False)
				Manejador.resetUndo()
			Case Keys.Enter
				' This is the only branch that passes True to variacion_en_sistema.
				project.instalaUnSpeakerEnPunto(datosModoPuntoPiso.pCandidato, 0)
				Manejador.variacion_en_sistema(True)
				Manejador.resetUndo()
			Case Keys.A
				Dim numeroAudiencia As Integer
				' Same reuse-or-append pattern as mics, with numeroDePlanos taken as the index of
				' the added audience.
				numeroAudiencia = project.determinaSiguienteAudienciaDisponible()
				If numeroAudiencia = -1 Then
					acceso.mainForm.añadeUnaAudiencia()
					numeroAudiencia = project.numeroDePlanos
				End If
				Dim p As punto3d = New punto3d
				p.setPoint3d(datosModoPuntoPiso.pCandidato)
				project.plano(numeroAudiencia).setUbicacion(p)
				project.plano(numeroAudiencia).actualizar_puntos()
				project.plano(numeroAudiencia).setOn(True)
				Controles.actualiza_controles_audiencias()
				Manejador.variacion_en_sistema(False)
				Manejador.resetUndo()
			Case Keys.V
				' Pasting needs at least one clicked floor point.
				If datosModoPuntoPiso.numeroDePuntosClickeados >= 1 Then
					project.pegarMultiplesCajasCopiadas()
					Controles.actualiza_controles_speaker()
					datosModoPuntoPiso.reset()
					Manejador.variacion_en_sistema(False)
				End If

			Case Keys.L 'gii a laposicion
				Dim puntoDondeEstoyClickeando As punto3d = New punto3d
				puntoDondeEstoyClickeando.setPoint3d(datosModoPuntoPiso.pCandidato)
				Dim puntoHaciaDondeApuntaCamaraAAlcanzar As punto3d = New punto3d
				Dim ubicacionCamaraAAlcanzar As punto3d = New punto3d
				' The offset from camera target to camera position is kept. For a camera at
				' (10,5,0) aimed at (0,0,0) and a click at (2,0,3), the second point is (12,5,3).
				' The view then keeps the same direction and distance but is centred on the
				' clicked point.
				ubicacionCamaraAAlcanzar.x = camara.ubicacion.x - camara.apunta.x
				ubicacionCamaraAAlcanzar.y = camara.ubicacion.y - camara.apunta.y
				ubicacionCamaraAAlcanzar.z = camara.ubicacion.z - camara.apunta.z
				puntoHaciaDondeApuntaCamaraAAlcanzar.x = puntoDondeEstoyClickeando.x + ubicacionCamaraAAlcanzar.x
				puntoHaciaDondeApuntaCamaraAAlcanzar.y = puntoDondeEstoyClickeando.y + ubicacionCamaraAAlcanzar.y
				puntoHaciaDondeApuntaCamaraAAlcanzar.z = puntoDondeEstoyClickeando.z + ubicacionCamaraAAlcanzar.z
				' Normal mode is set before the animation runs, and this mode is set again
				' afterwards.
				setModoDeTrabajo(MODO_NORMAL)
				CamaraDeVideo.setApunta_y_Ubicacion_a_la_que_hay_que_ir(puntoDondeEstoyClickeando, puntoHaciaDondeApuntaCamaraAAlcanzar)
				IrDondeHayQueIr(20, 800)
				setModoDeTrabajo(MODO_SELECCIONA_PUNTO_EN_PISO)
			Case Keys.Z
				' Z alone does nothing here; undo needs Ctrl.
				If My.Computer.Keyboard.CtrlKeyDown() Then
					undo() ' undo solo si control
					Manejador.variacion_en_sistema(False)
				End If
		End Select

	End Sub

	''' <summary>
	''' Returns the first mic that is off and sits exactly at (10,0,0), or -1 if none does. Exact
	''' equality is used, so a mic moved even slightly is not reused.
	''' </summary>
	Private Function determinaSiguienteMicrofonoDisponible()
		Dim j As Integer = -1
		For i As Integer = 1 To project.numeroDeMics
			If project.mic(i).isOn = False And project.mic(i).image.ubicacion.x = 10 And project.mic(i).image.ubicacion.y = 0 And project.mic(i).image.ubicacion.z = 0 Then
				j = i
				Exit For
			End If
		Next
		Return j
	End Function
	''' <summary>
	''' Only Escape is handled; every key repaints.
	''' </summary>
	Private Sub keyPressed_MODO_ESFERA(ByVal e As System.Windows.Forms.KeyEventArgs)
		Select Case e.KeyCode
			Case Keys.Escape
				setModoDeTrabajo(MODO_NORMAL)
		End Select
		Me.Refresh()
	End Sub

	''' <summary>
	''' Only Escape is handled; every key repaints.
	''' </summary>
	Private Sub keyPressed_MODO_SELECCIONA_PUNTO_EN_LINEA(ByVal e As System.Windows.Forms.KeyEventArgs)
		Select Case e.KeyCode
			Case Keys.Escape
				setModoDeTrabajo(MODO_NORMAL)
		End Select
		Me.Refresh()
	End Sub
	''' <summary>
	''' Keys in wireframe mode: digits place mics, Enter installs a speaker, and L moves the camera,
	''' with the same math as in floor-point mode.
	''' </summary>
	Private Sub keyPressed_MODO_SELECCIONA_PUNTO_EN_WIREFRAME(ByVal e As System.Windows.Forms.KeyEventArgs)
		Select Case e.KeyCode
			Case Keys.Escape
				setModoDeTrabajo(MODO_NORMAL)
		End Select

		' Codes 49 to 57 are the top-row keys D1 to D9, so D3 (51) places mic 3. D0 (48) is
		' excluded, and the mic must already exist.
		If e.KeyCode <= 57 And e.KeyCode > 48 Then
			Dim numeroMic As Integer
			numeroMic = e.KeyCode - 48
			project.mic(numeroMic).image.setUbicacionXYZ(datosModoPuntoEnWireframe.pCandidato.x, datosModoPuntoEnWireframe.pCandidato.y, datosModoPuntoEnWireframe.pCandidato.z)
			project.mic(numeroMic).image.actualizar_puntos()
			project.mic(numeroMic).setOn(True)
			Controles.c_mic(numeroMic).actualizar()
			Manejador.variacion_en_sistema(False)
			Manejador.resetUndo()
		End If
		' 13 is Keys.Enter.
		If e.KeyCode = 13 Then 'enter
			project.instalaUnSpeakerEnPunto(datosModoPuntoEnWireframe.pCandidato, 0)
			Manejador.variacion_en_sistema(False)
			Manejador.resetUndo()
		End If
		' 76 is Keys.L.
		If e.KeyCode = 76 Then 'gii a laposicion
			Dim puntoDondeEstoyClickeando As punto3d = New punto3d
			puntoDondeEstoyClickeando.setPoint3d(datosModoPuntoEnWireframe.pCandidato)
			Dim puntoHaciaDondeApuntaCamaraAAlcanzar As punto3d = New punto3d
			Dim ubicacionCamaraAAlcanzar As punto3d = New punto3d
			ubicacionCamaraAAlcanzar.x = camara.ubicacion.x - camara.apunta.x
			ubicacionCamaraAAlcanzar.y = camara.ubicacion.y - camara.apunta.y
			ubicacionCamaraAAlcanzar.z = camara.ubicacion.z - camara.apunta.z
			puntoHaciaDondeApuntaCamaraAAlcanzar.x = puntoDondeEstoyClickeando.x + ubicacionCamaraAAlcanzar.x
			puntoHaciaDondeApuntaCamaraAAlcanzar.y = puntoDondeEstoyClickeando.y + ubicacionCamaraAAlcanzar.y
			puntoHaciaDondeApuntaCamaraAAlcanzar.z = puntoDondeEstoyClickeando.z + ubicacionCamaraAAlcanzar.z
			setModoDeTrabajo(MODO_NORMAL)
			CamaraDeVideo.setApunta_y_Ubicacion_a_la_que_hay_que_ir(puntoDondeEstoyClickeando, puntoHaciaDondeApuntaCamaraAAlcanzar)
			IrDondeHayQueIr(20, 800)
			setModoDeTrabajo(MODO_SELECCIONA_PUNTO_EN_WIREFRAME)
		End If


		Me.Refresh()
	End Sub

	Private Sub InitializeComponent()
		Me.SuspendLayout()
		'
		'SoundField_Open_Gl
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.Name = "SoundField_Open_Gl"
		Me.ResumeLayout(False)

	End Sub

	Private Sub MoxToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

	End Sub

	Private Sub mouse_doubleClick()


	End Sub

	''' <summary>
	''' Double-clicks act only in speaker selection mode.
	''' </summary>
	Private Sub SoundField_Open_Gl_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDoubleClick
		If modo_de_trabajo = MODO_SELECCIONA_SPEAKER Then
			mouse_doubleClic_MODO_SELECCIONA_SPEAKER(e)
		End If
	End Sub

	Private Sub mouse_doubleClic_MODO_SELECCIONA_SPEAKER(ByVal e As System.Windows.Forms.MouseEventArgs)
		' The speaker is taken from the nearest-speaker field, not from e's mouse position.
		Dim n As Integer = nDeSpeakerMasCercanoSeleccionando ' este es el mas cercano a la posicion actual del mouse


		haceAparecerControlFlotante(n)


	End Sub

	''' <summary>
	''' Opens a separate topmost 1100x110 window that hosts a floating speaker control for the given
	''' speaker. The disabled-controls flag is held True while the control is filled, then restored
	''' to its earlier value.
	''' </summary>
	Private Sub haceAparecerControlFlotante(ByVal numeroDeSpeaker As Integer)


		Dim bloqueaControles As Boolean = Config.controles_deshabilitados

		Config.controles_deshabilitados = True
		Dim formularioFlotante As Form = New Form
		formularioFlotante.Icon = My.Forms.direct.Icon
		Dim controlSpk As New Control_Speaker
		controlSpk.recibe_speaker(project.speaker(numeroDeSpeaker))
		controlSpk.setTipoDeControlSpeaker_normal_o_flotante(Control_Speaker.TIPO_CONTROL_SPEAKER_FLOTANTE)
		controlSpk.actualizar()
		controlSpk.mueveControlesParaFlotar()
		controlSpk.jPanelFlotante.Top = 5
		controlSpk.jPanelFlotante.Left = 5
		' The control's floating panel is moved into the new form, so the panel is shown there at
		' (5,5).
		controlSpk.jPanelFlotante.Parent = formularioFlotante
		formularioFlotante.Width = 1100
		formularioFlotante.Height = 110
		formularioFlotante.Visible = True
		formularioFlotante.TopMost = True
		Config.controles_deshabilitados = bloqueaControles

	End Sub
	Private Sub SoundField_Open_Gl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

	End Sub

	Private Sub SoundField_Open_Gl_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
		mouse_up(e)
	End Sub

	''' <summary>
	''' Mouse release is routed by working mode; in modes not listed, it does nothing.
	''' </summary>
	Private Sub mouse_up(ByVal e As System.Windows.Forms.MouseEventArgs)
		If modo_de_trabajo = MODO_RECTANGULO_SELECCIONADOR Then
			mouse_up_MODO_RECTANGULO_SELECCIONADOR(e)
		ElseIf modo_de_trabajo = MODO_ROTAR_SPEAKER_CON_MOUSE Then
			mouse_up_MODO_ROTAR_SPEAKER_CON_MOUSE(e)
		ElseIf modo_de_trabajo = MODO_AUDIENCIA_MOUSE Then
			mouse_up_MODO_AUDIENCIA_MOUSE(e)
		ElseIf modo_de_trabajo = MODO_MOVER_SPEAKER Then
			mouse_up_MODO_MOVER_SPEAKER(e)
		End If

	End Sub
	Private Sub mouse_up_MODO_MOVER_SPEAKER(ByVal e As System.Windows.Forms.MouseEventArgs)
		Controles.actualiza_controles_speaker()

	End Sub
	''' <summary>
	''' Audience controls refresh only when a drag actually changed an audience.
	''' </summary>
	Private Sub mouse_up_MODO_AUDIENCIA_MOUSE(ByVal e As System.Windows.Forms.MouseEventArgs)
		If datosModoAudienciaMouse.modificandoAudiencia Then
			Controles.actualiza_controles_audiencias()
		End If


	End Sub
	Private Sub mouse_up_MODO_ROTAR_SPEAKER_CON_MOUSE(ByVal e As System.Windows.Forms.MouseEventArgs)

		Controles.actualiza_controles_speaker()

	End Sub
	''' <summary>
	''' Releasing the mouse clears the selection rectangle and invalidates the control so the
	''' rectangle is erased on the next paint.
	''' </summary>
	Private Sub mouse_up_MODO_RECTANGULO_SELECCIONADOR(ByVal e As System.Windows.Forms.MouseEventArgs)

		datosModoRectanguloSeleccionador.resetDatos()
		Me.Invalidate()

	End Sub

End Class
