''' <summary>
''' Hosts the OpenGL sound-field view next to an SPL colour bar and ties this container's buttons,
''' combo boxes and context menu to them. The constructor builds both controls, docks them into the
''' two panels of SplitContainer2 and registers the bar with Manejador before asking it to update.
''' Most handlers first check the shared flag Config.controles_deshabilitados, which code sets
''' around its own control changes so those changes do not re-enter the handlers. Mode helpers
''' toggle the view's working mode, lock the parent Form's size while a mode is active, and usually
''' notify Manejador afterwards. Five camera memory slots live in shared fields of CamaraDeVideo;
''' ComboBox3 saves the current camera into them and loads them back. Screen captures of bar plus
''' view feed either a BMP save dialog or the report data.
''' </summary>
Public Class Contenedor_opengl2

    ''' <summary>
    ''' Public so other code can reach the view directly; getSoundfield returns the same instance.
    ''' </summary>
    Public soundfield As SoundField_Open_Gl
    Public barra As BarraSpl


    Public Sub New()
        InitializeComponent()

        soundfield = New SoundField_Open_Gl
        ' Passes Button1 to the view; this container's Button1 click handler asks the view to
        ' toggle between moving and rotating the camera.
        soundfield.botonMoveRotate = Button1
        ' Parenting to the second panel before docking with Fill makes the view take up that
        ' panel's whole area and resize with it.
        soundfield.Parent = SplitContainer2.Panel2
        soundfield.Dock = DockStyle.Fill

        ' Gives the view the auto-paint checkbox, whose state the view's auto_paint flag mirrors
        ' through CheckBox1_CheckedChanged.
        soundfield.setControlesContainer(checkAuto)


        barra = New BarraSpl
        ' The bar is registered with Manejador before variacion_en_BARRA_spl is called at the end
        ' of setup, and ComboBox2 later calls it again after changing barra.modo.
        Manejador.recibe_barra_spl(barra)
        barra.Top = 0
        barra.Left = 0
        barra.Parent = SplitContainer2.Panel1
        barra.Dock = DockStyle.Fill
        barra.PintaBarraSpl()
        Manejador.variacion_en_BARRA_spl()

        ' This menu holds the mode items whose Click handlers appear near the end of the class.
        soundfield.ContextMenuStrip = menuStripDeOpenGl

    End Sub


    ''' <summary>
    ''' Declared without a return type, so it returns Object and callers must cast it to
    ''' SoundField_Open_Gl.
    ''' </summary>
    Public Function getSoundfield()
        Return soundfield

    End Function

    '--------------------
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles checkAuto.CheckedChanged
        ' Code sets this flag to True while it changes controls itself (ComboBox3 reselect,
        ' balloon mode, tef dialog), so the handler returns without acting on those changes.
        If Config.controles_deshabilitados = True Then
            Exit Sub
        End If

        ' With auto paint on, the field is recomputed before redrawing; with it off, Refresh only
        ' redraws the last computed field.
        soundfield.auto_paint = checkAuto.Checked
        If soundfield.auto_paint = True Then
            soundfield.Calcula_campo_sonoro()
        End If
        soundfield.Refresh()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        ' Refresh paints synchronously, so the HD flag applies to exactly one paint and is cleared
        ' right after it.
        soundfield.modo_hd = True
        soundfield.Refresh()
        soundfield.modo_hd = False

    End Sub

    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        If Config.controles_deshabilitados = True Then
            Exit Sub
        End If

        ' Late-bound access on sender; it works because only CheckBox2 raises this event.
        soundfield.fase_activada = sender.checked

        ' Like the auto checkbox, a phase change recomputes only when auto paint is on.
        If (soundfield.auto_paint = True) Then
            soundfield.Calcula_campo_sonoro()
        End If
        soundfield.Refresh()
    End Sub


    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged

        If Config.controles_deshabilitados = True Then
            Exit Sub
        End If
        Dim indice = ComboBox1.SelectedIndex
        ' ISO band numbers are 1-based while the combo index is 0-based, so selecting the first
        ' entry (index 0) asks for band 1.
        Dim frecuencia As Double = get_frecuencia_iso(indice + 1)
        soundfield.frecuencia_f1 = frecuencia
        ' A new frequency always recomputes the field, whatever auto_paint is.
        soundfield.Calcula_campo_sonoro()
        soundfield.Refresh()

    End Sub


    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        If Config.controles_deshabilitados = True Then
            Exit Sub
        End If
        Dim ancho_de_banda As Integer
        ' The combo index itself is the band-width code; it must line up with the
        ' ANCHO_BANDA_PONDERACION_A and _Z constants tested below.
        ancho_de_banda = sender.SelectedIndex
        soundfield.ancho_de_banda = ancho_de_banda
        soundfield.Calcula_campo_sonoro()

        ' For the A- and Z-weighted codes no single frequency applies, so the frequency picker is
        ' hidden and the bar shows absolute values; any other code shows the picker and relative
        ' values.
        If ancho_de_banda = ANCHO_BANDA_PONDERACION_A Or ancho_de_banda = ANCHO_BANDA_PONDERACION_Z Then
            ComboBox1.Visible = False
            barra.modo = BarraSpl.MODO_ABSOLUTO
        Else
            ComboBox1.Visible = True
            barra.modo = BarraSpl.MODO_RELATIVO
        End If

        ' Tells Manejador the bar changed, after its modo is set.
        Manejador.variacion_en_BARRA_spl()

        soundfield.Refresh()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        soundfield.toggleMoveRotateCamera()
    End Sub

    Private Sub ComboBox3_MouseEnter(sender As Object, e As EventArgs) Handles ComboBox3.MouseEnter


    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox3.SelectedIndexChanged


        If Config.controles_deshabilitados = True Then
            Exit Sub
        End If


        ' Every view choice first returns the view to normal mode.
        soundfield.setModoDeTrabajo(SoundField_Open_Gl.MODO_NORMAL)

        Dim indice As Integer
        Dim indice_actual As Integer
        indice = ComboBox3.SelectedIndex
        indice_actual = ComboBox3.SelectedIndex

        Dim punto_ubicacion_memoria_i As New punto3d
        Dim punto_apunta_memoria_i As punto3d

        ' The current camera position and target are copied into new points before any view
        ' change, so a Save entry stores where the camera was when the user picked it.
        punto_ubicacion_memoria_i.x = CDbl(soundfield.camara.getUbicacion().x)
        punto_ubicacion_memoria_i.y = CDbl(soundfield.camara.getUbicacion().y)
        punto_ubicacion_memoria_i.z = CDbl(soundfield.camara.getUbicacion().z)

        punto_apunta_memoria_i = New punto3d
        punto_apunta_memoria_i.x = CDbl(soundfield.camara.getObjetivo().x)
        punto_apunta_memoria_i.y = CDbl(soundfield.camara.getObjetivo().y)
        punto_apunta_memoria_i.z = CDbl(soundfield.camara.getObjetivo().z)


        ' Index map: 0 to 3 are preset views, 4 to 8 load slots 1 to 5, and 9 to 13 save slots 1
        ' to 5.
        If indice = 0 Then
            soundfield.viewdefault()
        ElseIf indice = 1 Then
            soundfield.viewPlan()
        ElseIf indice = 2 Then
            soundfield.viewSide()
        ElseIf indice = 3 Then
            soundfield.viewFront()
        ElseIf indice = 4 Then
            loadMemoriaZoom(1)
        ElseIf indice = 5 Then
            loadMemoriaZoom(2)
        ElseIf indice = 6 Then
            loadMemoriaZoom(3)
        ElseIf indice = 7 Then
            loadMemoriaZoom(4)
        ElseIf indice = 8 Then
            loadMemoriaZoom(5)
        ElseIf indice = 9 Then
            saveMemoriaZoom(1, punto_apunta_memoria_i, punto_ubicacion_memoria_i)
        ElseIf indice = 10 Then
            saveMemoriaZoom(2, punto_apunta_memoria_i, punto_ubicacion_memoria_i)
        ElseIf indice = 11 Then
            saveMemoriaZoom(3, punto_apunta_memoria_i, punto_ubicacion_memoria_i)
        ElseIf indice = 12 Then
            saveMemoriaZoom(4, punto_apunta_memoria_i, punto_ubicacion_memoria_i)
        ElseIf indice = 13 Then
            saveMemoriaZoom(5, punto_apunta_memoria_i, punto_ubicacion_memoria_i)
        End If

        ' The list is rebuilt on every selection so each Load entry reflects whether its slot now
        ' holds data.
        ComboBox3.Items.Clear()
        ComboBox3.Items.Add("Default")
        ComboBox3.Items.Add("Plan")
        ComboBox3.Items.Add("Side")
        ComboBox3.Items.Add("Front")
        ' Six elements, indexes 0 to 5; index 0 is unused so the index matches the slot number.
        Dim listadevalores(5) As Double

        ' A slot is listed as unused when |x|+|y| is zero, that is when its x and y are both zero,
        ' as loadMemoriaZoom treats it.
        listadevalores(1) = Math.Abs(CamaraDeVideo.ubicacionMemoria1.x) + Math.Abs(CamaraDeVideo.ubicacionMemoria1.y)
        listadevalores(2) = Math.Abs(CamaraDeVideo.ubicacionMemoria2.x) + Math.Abs(CamaraDeVideo.ubicacionMemoria2.y)
        listadevalores(3) = Math.Abs(CamaraDeVideo.ubicacionMemoria3.x) + Math.Abs(CamaraDeVideo.ubicacionMemoria3.y)
        listadevalores(4) = Math.Abs(CamaraDeVideo.ubicacionMemoria4.x) + Math.Abs(CamaraDeVideo.ubicacionMemoria4.y)
        listadevalores(5) = Math.Abs(CamaraDeVideo.ubicacionMemoria5.x) + Math.Abs(CamaraDeVideo.ubicacionMemoria5.y)

        If listadevalores(1) = 0 Then
            ComboBox3.Items.Add("Not used")
        Else
            ComboBox3.Items.Add("Load 1")
        End If

        If listadevalores(2) = 0 Then
            ComboBox3.Items.Add("Not used")
        Else
            ComboBox3.Items.Add("Load 2")
        End If

        If listadevalores(3) = 0 Then
            ComboBox3.Items.Add("Not used")
        Else
            ComboBox3.Items.Add("Load 3")
        End If

        If listadevalores(4) = 0 Then
            ComboBox3.Items.Add("Not used")
        Else
            ComboBox3.Items.Add("Load 4")
        End If

        If listadevalores(5) = 0 Then
            ComboBox3.Items.Add("Not used")
        Else
            ComboBox3.Items.Add("Load 5")
        End If

        ' Save entries are always listed, whatever the slots hold, keeping indexes 9 to 13 stable.
        ComboBox3.Items.Add("Save 1")
        ComboBox3.Items.Add("Save 2")
        ComboBox3.Items.Add("Save 3")
        ComboBox3.Items.Add("Save 4")
        ComboBox3.Items.Add("Save 5")

        ' Guards the reselect below, which would otherwise re-run this handler and rebuild the
        ' list again.
        Config.controles_deshabilitados = True
        ' After a save, selection moves to the matching Load entry: Save 2 is index 10, and 10 - 5
        ' = 5 is Load 2. Indexes 0 to 8 are reselected as they were.
        If indice_actual > 8 Then
            ComboBox3.SelectedIndex = indice_actual - 5
        Else
            ComboBox3.SelectedIndex = indice_actual
        End If

        Config.controles_deshabilitados = False
    End Sub

    ''' <summary>
    ''' Shared, so it writes CamaraDeVideo's shared slots without an instance. New points are built
    ''' and filled coordinate by coordinate, so the slot does not hold the caller's point objects. A
    ''' slot number outside 1 to 5 stores nothing.
    ''' </summary>
    Public Shared Sub saveMemoriaZoom(ByVal i As Integer, ByVal aa As punto3d, ByVal uu As punto3d)
        ' i es el numero de memoria ....

        Dim ubicacion As New punto3d
        Dim apunta As New punto3d
        ubicacion.x = uu.x
        ubicacion.y = uu.y
        ubicacion.z = uu.z

        apunta.x = aa.x
        apunta.y = aa.y
        apunta.z = aa.z

        If (i = 1) Then
            CamaraDeVideo.ubicacionMemoria1 = ubicacion
            CamaraDeVideo.apuntaMemoria1 = apunta
        ElseIf (i = 2) Then
            CamaraDeVideo.ubicacionMemoria2 = ubicacion
            CamaraDeVideo.apuntaMemoria2 = apunta
        ElseIf (i = 3) Then
            CamaraDeVideo.ubicacionMemoria3 = ubicacion
            CamaraDeVideo.apuntaMemoria3 = apunta
        ElseIf (i = 4) Then
            CamaraDeVideo.ubicacionMemoria4 = ubicacion
            CamaraDeVideo.apuntaMemoria4 = apunta
        ElseIf (i = 5) Then
            CamaraDeVideo.ubicacionMemoria5 = ubicacion
            CamaraDeVideo.apuntaMemoria5 = apunta
        End If

    End Sub

    ''' <summary>
    ''' Reads the slot's shared target and position; an unrecognised slot number leaves the freshly
    ''' created points in place.
    ''' </summary>
    Private Sub loadMemoriaZoom(ByVal i As Integer)

        Dim ubicacion As New punto3d
        Dim apunta As New punto3d

        If (i = 1) Then
            ubicacion = CamaraDeVideo.ubicacionMemoria1
            apunta = CamaraDeVideo.apuntaMemoria1
        ElseIf (i = 2) Then
            ubicacion = CamaraDeVideo.ubicacionMemoria2
            apunta = CamaraDeVideo.apuntaMemoria2
        ElseIf (i = 3) Then
            ubicacion = CamaraDeVideo.ubicacionMemoria3
            apunta = CamaraDeVideo.apuntaMemoria3
        ElseIf (i = 4) Then
            ubicacion = CamaraDeVideo.ubicacionMemoria4
            apunta = CamaraDeVideo.apuntaMemoria4
        ElseIf (i = 5) Then
            ubicacion = CamaraDeVideo.ubicacionMemoria5
            apunta = CamaraDeVideo.apuntaMemoria5
        End If

        ' A slot whose x and y are both zero counts as empty and the camera is not moved; z is not
        ' checked.
        If (ubicacion.x = 0 And ubicacion.y = 0) Then
            Exit Sub
        End If

        ' The destination is set on CamaraDeVideo first, and IrDondeHayQueIr is then called on the
        ' view with 20 and 1000 to move the camera there.
        CamaraDeVideo.setApunta_y_Ubicacion_a_la_que_hay_que_ir(apunta, ubicacion)

        soundfield.IrDondeHayQueIr(20, 1000)
    End Sub


    ''' <summary>
    ''' Toggles between the selection-rectangle mode and normal mode; unlike the other modes it
    ''' leaves the parent Form's size limits alone.
    ''' </summary>
    Private Sub irA_MODO_SELECCIONA_MULTIPLES_SPEAKER()
        If soundfield.getModoDeTrabajo() = SoundField_Open_Gl.MODO_RECTANGULO_SELECCIONADOR Then
            soundfield.setModoDeTrabajo(SoundField_Open_Gl.MODO_NORMAL)
        Else
            soundfield.setModoDeTrabajo(SoundField_Open_Gl.MODO_RECTANGULO_SELECCIONADOR)
        End If
        Manejador.variacion_en_sistema(False)

    End Sub

    ''' <summary>
    ''' Entering the mode fixes the parent Form's size by setting its minimum and maximum to the
    ''' current size; leaving restores limits of 200x200 to 3000x3000. DirectCast throws if Parent
    ''' is not a Form.
    ''' </summary>
    Private Sub irA_MODO_AUDIENCIA_EN_PISO()

        If soundfield.getModoDeTrabajo() = SoundField_Open_Gl.MODO_AUDIENCIA_EN_PISO Then
            soundfield.setModoDeTrabajo(SoundField_Open_Gl.MODO_NORMAL)
            Dim parentForm As Form = DirectCast(Me.Parent, Form)
            Dim maxsize As New Size(3000, 3000)
            Dim minisize As New Size(200, 200)
            parentForm.MaximumSize = maxsize
            parentForm.MinimumSize = minisize
        Else
            soundfield.setModoDeTrabajo(SoundField_Open_Gl.MODO_AUDIENCIA_EN_PISO)
            Dim parentForm As Form = DirectCast(Me.Parent, Form)
            parentForm.MaximumSize = parentForm.Size
            parentForm.MinimumSize = parentForm.Size
        End If
        Manejador.variacion_en_sistema(False)

    End Sub


    ''' <summary>
    ''' Same toggle and size lock as the floor-audience mode, for the audience mode.
    ''' </summary>
    Private Sub irA_MODO_AUDIENCIAS()
        If soundfield.getModoDeTrabajo() = SoundField_Open_Gl.MODO_AUDIENCIA Then
            soundfield.setModoDeTrabajo(SoundField_Open_Gl.MODO_NORMAL)
            Dim parentForm As Form = DirectCast(Me.Parent, Form)
            Dim maxsize As New Size(3000, 3000)
            Dim minisize As New Size(200, 200)
            parentForm.MaximumSize = maxsize
            parentForm.MinimumSize = minisize
        Else
            soundfield.setModoDeTrabajo(SoundField_Open_Gl.MODO_AUDIENCIA)
            Dim parentForm As Form = DirectCast(Me.Parent, Form)
            parentForm.MaximumSize = parentForm.Size
            parentForm.MinimumSize = parentForm.Size
        End If
        Manejador.variacion_en_sistema(False)

    End Sub

    Private Sub jButtonModoMidiendo_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Same size-locking toggle, but it redraws the view instead of notifying Manejador.
    ''' </summary>
    Private Sub irA_MODO_MIDIENDO()

        If soundfield.getModoDeTrabajo() = SoundField_Open_Gl.MODO_MIDIENDO Then
            soundfield.setModoDeTrabajo(SoundField_Open_Gl.MODO_NORMAL)
            Dim parentForm As Form = DirectCast(Me.Parent, Form)
            Dim maxsize As New Size(3000, 3000)
            Dim minisize As New Size(200, 200)
            parentForm.MaximumSize = maxsize
            parentForm.MinimumSize = minisize
            soundfield.Refresh()
        Else
            soundfield.setModoDeTrabajo(SoundField_Open_Gl.MODO_MIDIENDO)
            Dim parentForm As Form = DirectCast(Me.Parent, Form)
            parentForm.MaximumSize = parentForm.Size
            parentForm.MinimumSize = parentForm.Size
            soundfield.Refresh()
        End If
    End Sub

    Private Sub jButtonPoint_Click(sender As Object, e As EventArgs)

    End Sub


    ''' <summary>
    ''' Same size-locking toggle for picking a floor point, with one redraw after either branch.
    ''' </summary>
    Private Sub irA_MODO_PUNTO_EN_PISO()

        If soundfield.getModoDeTrabajo() = SoundField_Open_Gl.MODO_SELECCIONA_PUNTO_EN_PISO Then
            soundfield.setModoDeTrabajo(SoundField_Open_Gl.MODO_NORMAL)

            Dim parentForm As Form = DirectCast(Me.Parent, Form)
            Dim maxsize As New Size(3000, 3000)
            Dim minisize As New Size(200, 200)
            parentForm.MaximumSize = maxsize
            parentForm.MinimumSize = minisize

        Else
            soundfield.setModoDeTrabajo(SoundField_Open_Gl.MODO_SELECCIONA_PUNTO_EN_PISO)
            Dim parentForm As Form = DirectCast(Me.Parent, Form)
            parentForm.MaximumSize = parentForm.Size
            parentForm.MinimumSize = parentForm.Size
        End If
        soundfield.Refresh()

    End Sub



    ''' <summary>
    ''' The captured bitmap is disposed whether or not the user saved it, and the dialog is disposed
    ''' afterwards too.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        Dim bmp As Bitmap

        bmp = DirectCast(Me.capturaOpenGl(), Bitmap)

        Dim FileSaveDialog As New SaveFileDialog
        FileSaveDialog.Filter = ("BMP file |*.bmp")
        FileSaveDialog.Title = ("Save an image")
        FileSaveDialog.FileName = ""
        FileSaveDialog.RestoreDirectory = True
        If FileSaveDialog.ShowDialog = DialogResult.OK Then
            bmp.Save(FileSaveDialog.FileName, System.Drawing.Imaging.ImageFormat.Bmp)
        End If
        bmp.Dispose()
        FileSaveDialog.Dispose()

    End Sub

    ''' <summary>
    ''' Returns Object holding a Bitmap. Width is bar plus view and height is the view's, so with a
    ''' 60-pixel bar and an 800x600 view the image is 860x600. CopyFromScreen reads screen pixels,
    ''' so the result shows whatever is visible at that screen area.
    ''' </summary>
    Public Function capturaOpenGl()

        Dim ancho = barra.Width + soundfield.Width
        Dim alto As Integer = soundfield.Height

        Dim size = New Size(ancho, alto)
        Dim sourcePoint = Me.PointToScreen(barra.Location)
        ' The copy starts at this screen point, taken from the bar's Location passed through the
        ' bar's own PointToScreen.
        sourcePoint = Me.barra.PointToScreen(barra.Location)
        Dim bmp As New Bitmap(size.Width, size.Height)
        Dim g = Graphics.FromImage(bmp)
        g.CopyFromScreen(sourcePoint.X, sourcePoint.Y, 0, 0, size)
        g.Dispose()

        Return bmp

    End Function

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles botonReport.Click

        Dim bmp As Bitmap
        bmp = DirectCast(Me.capturaOpenGl(), Bitmap)
        ' The bitmap is disposed right after recibeImagen returns, so it is only usable during
        ' that call.
        datosReporte.recibeImagen(bmp)
        bmp.Dispose()

    End Sub


    Private Sub SHITToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SHITToolStripMenuItem.Click
        ' Moves the project origin to the point held in datosModoPuntoPiso.pMemoria, then notifies
        ' Manejador and updates the other controls so they show the shifted coordinates.
        acceso.project.moveOriginTo(datosModoPuntoPiso.pMemoria.x, datosModoPuntoPiso.pMemoria.y, datosModoPuntoPiso.pMemoria.z)

        Manejador.variacion_en_sistema(False)
        Controles.actualiza_controles()
    End Sub


    Private Sub irA_MODO_SELECCIONA_SPEAKER()

        If soundfield.getModoDeTrabajo() = SoundField_Open_Gl.MODO_SELECCIONA_SPEAKER Then
            soundfield.setModoDeTrabajo(SoundField_Open_Gl.MODO_NORMAL)

            Dim parentForm As Form = DirectCast(Me.Parent, Form)
            Dim maxsize As New Size(3000, 3000)
            Dim minisize As New Size(200, 200)
            parentForm.MaximumSize = maxsize
            parentForm.MinimumSize = minisize

        Else
            soundfield.setModoDeTrabajo(SoundField_Open_Gl.MODO_SELECCIONA_SPEAKER)

            Dim parentForm As Form = DirectCast(Me.Parent, Form)
            parentForm.MaximumSize = parentForm.Size
            parentForm.MinimumSize = parentForm.Size
        End If

        Manejador.variacion_en_sistema(False)
    End Sub

    ''' <summary>
    ''' Entering balloon mode forces auto paint on; the flag guard keeps the checkAuto handler from
    ''' recomputing and redrawing while the box is ticked here. Leaving the mode does not turn auto
    ''' paint back off.
    ''' </summary>
    Private Sub irA_MODO_BALLOON()

        If soundfield.getModoDeTrabajo() = SoundField_Open_Gl.MODO_ESFERA Then
            soundfield.setModoDeTrabajo(SoundField_Open_Gl.MODO_NORMAL)
        Else
            Config.controles_deshabilitados = True
            checkAuto.Checked = True
            soundfield.auto_paint = True

            Config.controles_deshabilitados = False
            soundfield.setModoDeTrabajo(SoundField_Open_Gl.MODO_ESFERA)
        End If

        Manejador.variacion_en_sistema(False)
    End Sub

    Private Sub CoverageTheMovieToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CoverageTheMovieToolStripMenuItem.Click
        soundfield.coverageTheMovie()
    End Sub

    Private Sub irA_MODO_SOMBRAS()
        If soundfield.getModoDeTrabajo() = SoundField_Open_Gl.MODO_SOMBRAS Then
            ' The field is recomputed before returning to normal mode when leaving shadows;
            ' entering shadows does not recompute.
            soundfield.Calcula_campo_sonoro()
            soundfield.setModoDeTrabajo(SoundField_Open_Gl.MODO_NORMAL)
        Else
            soundfield.setModoDeTrabajo(SoundField_Open_Gl.MODO_SOMBRAS)
        End If

        Manejador.variacion_en_sistema(False)
    End Sub

    Private Sub irA_MODO_NORMAL()

        ' Unlike the toggles, this always recomputes the field and sets normal mode, whatever the
        ' current mode.
        soundfield.Calcula_campo_sonoro()
        soundfield.setModoDeTrabajo(SoundField_Open_Gl.MODO_NORMAL)

        Manejador.variacion_en_sistema(False)
    End Sub


    Private Sub CopyViewSettingsToolStripMenuItem_Click(sender As Object, e As EventArgs)


        MsgBox("error")

    End Sub

    Private Sub PasteViewSettingsToolStripMenuItem_Click(sender As Object, e As EventArgs)
        MsgBox("error")
    End Sub

    Private Sub PROOFOFCONCEPTToolStripMenuItem_Click(sender As Object, e As EventArgs)
        soundfield.crazySpeaker()
    End Sub

    Private Sub irA_MODO_SELECCIONA_PUNTO_EN_WIREFRAME()
        ' Only enters this mode and locks the parent Form's size; this method has no branch that
        ' leaves it.
        soundfield.setModoDeTrabajo(SoundField_Open_Gl.MODO_SELECCIONA_PUNTO_EN_WIREFRAME)

        Dim parentForm As Form = DirectCast(Me.Parent, Form)

        parentForm.MaximumSize = parentForm.Size
        parentForm.MinimumSize = parentForm.Size

        soundfield.Refresh()

    End Sub

    Private Sub ModeFineSpeakerPlacementToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub NormalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NormalToolStripMenuItem.Click
        irA_MODO_NORMAL()
    End Sub

    Private Sub SelectSpeakerToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles SelectSpeakerToolStripMenuItem1.Click
        irA_MODO_SELECCIONA_SPEAKER()
    End Sub

    Private Sub CreateAudienceAreaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CreateAudienceAreaToolStripMenuItem.Click
        irA_MODO_AUDIENCIAS()
    End Sub

    Private Sub MeasureDistanceToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MeasureDistanceToolStripMenuItem.Click
        irA_MODO_MIDIENDO()
    End Sub


    Private Sub FineSpeakerPlacementToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FineSpeakerPlacementToolStripMenuItem.Click
        Controles.haceAparecerDialogo_modo_ajuste()
    End Sub

    Private Sub SelectPointOnTheFloorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SelectPointOnTheFloorToolStripMenuItem.Click
        irA_MODO_PUNTO_EN_PISO()
    End Sub

    Private Sub BalloonToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BalloonToolStripMenuItem.Click
        irA_MODO_BALLOON()
    End Sub


    Private Sub ProbeOnMicsToogleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProbeOnMicsToogleToolStripMenuItem.Click
        soundfield.toggleProbeOnMics()
    End Sub

    Private Sub ProbeOnAudiencesToggleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProbeOnAudiencesToggleToolStripMenuItem.Click
        soundfield.toggleProbeOnAudiencias()
    End Sub

    Private Sub SelectPointOnWireframeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SelectPointOnWireframeToolStripMenuItem.Click
        soundfield.toggleModoSelectPointEnWireframe()
    End Sub

    Private Sub SelectMultipleSpeakersToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SelectMultipleSpeakersToolStripMenuItem.Click
        irA_MODO_SELECCIONA_MULTIPLES_SPEAKER()
    End Sub

    Private Sub ShadowsToolStripMenuItem_Click(sender As Object, e As EventArgs)
        irA_MODO_SOMBRAS()
    End Sub

    Private Sub ComboBox3_TextChanged(sender As Object, e As EventArgs) Handles ComboBox3.TextChanged
        ' Runs on every text change in ComboBox3, including the list rebuild; only exact matches
        ' of these keywords open their tool windows.
        Dim textopasado As String = ComboBox3.Text
        If textopasado = "dranonia" Then
            Dialogo_dranoniaTools.inicializar()
            Dialogo_dranoniaTools.Visible = True
        ElseIf textopasado = "tool" Then
            ModificadorRespuesta.inicializar()
            ModificadorRespuesta.actualizarControles()
            ModificadorRespuesta.Visible = True
        ElseIf textopasado = "tef" Then
            ' The guard is held while the tef window is shown so handlers reached during that
            ' change return early.
            Config.controles_deshabilitados = True
            tefImport.Visible = True
            tefImport.TopMost = True
            Config.controles_deshabilitados = False
        ElseIf textopasado = "util" Then
            UTILITARIO.Visible = True
        ElseIf textopasado = "arrivals" Then
            Dialogo_arrivals1.Visible = True
            Dialogo_arrivals1.Owner = acceso.mainForm
        ElseIf textopasado = "audiences" Then
            Dialogo_DoToAudiences.Owner = acceso.mainForm
            Dialogo_DoToAudiences.Visible = True
            Dialogo_DoToAudiences.inicializar()
        ElseIf textopasado = "ddt" Then
            acceso.mainForm.manejadorDDT3dfile()
        ElseIf textopasado = "jalmeto" Then
            secretWindow.Visible = True
        End If

    End Sub

    Private Sub SelectPointOnLineToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub ShowFrequencyToggleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShowFrequencyToggleToolStripMenuItem.Click

        ' Flips the frequency label on or off and redraws without recomputing the field.
        soundfield.mostrarFrecuencia = Not soundfield.mostrarFrecuencia
        soundfield.Refresh()
    End Sub

    Private Sub SelectPointInLineToolStripMenuItem_Click(sender As Object, e As EventArgs)
        soundfield.toggleModoSelectPuntoEnLinea()
    End Sub

    Private Sub SelectPointInLineToolStripMenuItem_Click_1(sender As Object, e As EventArgs)

        MsgBox("New function in development. Soon available")

    End Sub

    Private Sub CreateAudienceOnFloorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CreateAudienceOnFloorToolStripMenuItem.Click
        ' Toggles the floor-audience mode through the size-locking helper above.
        irA_MODO_AUDIENCIA_EN_PISO()
    End Sub
End Class
