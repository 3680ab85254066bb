' Hosts a SoundField_Open_Gl control in the right panel of a split container and wires the
' surrounding toolbar controls to it: auto-paint and phase check boxes, frequency and bandwidth
' combos, a camera rotate/move toggle, a view and camera-memory combo, work-mode buttons, and
' image export. Handlers that change field parameters usually call Calcula_campo_sonoro before
' Refresh so that the repaint shows the recomputed field. Most handlers exit at once while
' Config.controles_deshabilitados is True; the view combo sets that flag while it picks its own
' item from code. The five camera memory slots are shared fields of CamaraDeVideo, written by
' saveMemoriaZoom and read by loadMemoriaZoom.
Imports System.IO
Imports iTextSharp.text.pdf
Imports iTextSharp.text

''' <summary>
''' Container form part; the field control is created in the constructor and stays for the
''' container's lifetime.
''' </summary>
Public Class Contenedor_openglDEPRECATED

    'Variables publicas
    Public soundfield As SoundField_Open_Gl

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        soundfield = New SoundField_Open_Gl
        ' Setting Parent places the control inside Panel2, and Dock Fill then makes it take the
        ' whole panel.
        soundfield.Parent = SplitContainer1.Panel2
        soundfield.Dock = DockStyle.Fill
        ' Passes the auto-paint check box to the field control through setControlesContainer.
        soundfield.setControlesContainer(Me.checkAuto)
    End Sub

    ''' <summary>
    ''' No return type is declared, so callers get the control typed as Object.
    ''' </summary>
    Public Function getSoundfield()
        Return soundfield
    End Function
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkAuto.CheckedChanged

        ' This exit lets code change the check box while the global flag is set without running a
        ' recompute.
        If Config.controles_deshabilitados = True Then Exit Sub 'en ese caso salgo del metodo

        ' Turning auto-paint on recomputes the field before the repaint. Turning it off only
        ' repaints.
        soundfield.auto_paint = checkAuto.Checked
        If soundfield.auto_paint = True Then soundfield.Calcula_campo_sonoro()
        soundfield.Refresh()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        ' Refresh repaints synchronously, so modo_hd is True for exactly one paint and is cleared
        ' as soon as that paint ends.
        soundfield.modo_hd = True
        soundfield.Refresh()
        soundfield.modo_hd = False

    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged

        If Config.controles_deshabilitados = True Then Exit Sub 'en ese caso salgo del metodo

        ' Reads Checked from the sender through late binding. The sender is CheckBox2.
        soundfield.fase_activada = sender.checked
        If soundfield.auto_paint = True Then soundfield.Calcula_campo_sonoro()
        soundfield.Refresh()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged

        If Config.controles_deshabilitados = True Then Exit Sub 'en ese caso salgo del metodo

        Dim newIndex As Integer
        Dim freq As Double

        newIndex = ComboBox1.SelectedIndex

        ' The combo index starts at zero but the lookup is called one-based, so the first item
        ' asks get_frecuencia_iso for entry 1.
        freq = Constantes.get_frecuencia_iso(newIndex + 1)
        soundfield.frecuencia_f1 = freq
        ' Unlike the check boxes, this recomputes whether or not auto_paint is on.
        soundfield.Calcula_campo_sonoro()
        soundfield.Refresh()

    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged

        If Config.controles_deshabilitados = True Then Exit Sub 'en ese caso salgo del metodo

        Dim newIndex As Integer

        newIndex = sender.SelectedIndex

        ' The selected index itself is stored as the bandwidth code, so the combo items must stay
        ' in the same order as the Constantes bandwidth values.
        soundfield.ancho_de_banda = newIndex

        soundfield.Calcula_campo_sonoro()

        ' For the A-weighting and Z-weighting bandwidth codes the frequency combo is disabled; any
        ' other code enables it again.
        If newIndex = Constantes.ANCHO_BANDA_PONDERACION_A Or newIndex = Constantes.ANCHO_BANDA_PONDERACION_Z Then
            ComboBox1.Enabled = False
        Else
            ComboBox1.Enabled = True
        End If

        soundfield.Refresh()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' Toggles between the two camera modes. The button text names the mode that is now active:
        ' "Move" after switching to MODO_DRAGGED and "Rotate" after switching back.
        If (soundfield.camara.getModo = CamaraDeVideo.MODO_NORMAL_ROTACION) Then

            soundfield.camara.setModo(CamaraDeVideo.MODO_DRAGGED)
            Button1.Text = "Move"
        Else
            soundfield.camara.setModo(CamaraDeVideo.MODO_NORMAL_ROTACION)
            Button1.Text = "Rotate"
        End If

    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged

        If Config.controles_deshabilitados = True Then Exit Sub 'en ese caso salgo del metodo

        ' Any view selection first returns the control to normal work mode and clears the
        ' highlight on every mode button.
        soundfield.setModoDeTrabajo(SoundField_Open_Gl.MODO_NORMAL)
        resetColoresForegroundModos()

        Dim newIndex As Integer, index2 As Integer
        Dim apunta As punto3d, ubica As punto3d
        Dim sumaMemoria As Double()

        ' The camera position and target are copied into new values before the dispatch, so a Save
        ' entry stores the pose the camera had when the item was picked.
        ubica = New punto3d
        ubica.x = CType(soundfield.camara.getUbicacion().x(), Double)
        ubica.y = CType(soundfield.camara.getUbicacion().y(), Double)
        ubica.z = CType(soundfield.camara.getUbicacion().z(), Double)
        apunta = New punto3d
        apunta.x = CType(soundfield.camara.getObjetivo().x(), Double)
        apunta.y = CType(soundfield.camara.getObjetivo().y(), Double)
        apunta.z = CType(soundfield.camara.getObjetivo().z(), Double)

        newIndex = ComboBox3.SelectedIndex
        ' The selection is kept in index2 because Items.Clear below drops the current selection.
        index2 = ComboBox3.SelectedIndex

        ' Item layout: 0 to 3 are fixed views, 4 to 8 load slots 1 to 5, and 9 to 13 save slots 1
        ' to 5. For example, index 6 loads slot 3 and index 11 saves slot 3.
        If newIndex = 0 Then
            soundfield.viewdefault()
        ElseIf newIndex = 1 Then
            soundfield.viewPlan()
        ElseIf newIndex = 2 Then
            soundfield.viewSide()
        ElseIf newIndex = 3 Then
            soundfield.viewFront()
        ElseIf newIndex = 4 Then
            loadMemoriaZoom(1)
        ElseIf newIndex = 5 Then
            loadMemoriaZoom(2)
        ElseIf newIndex = 6 Then
            loadMemoriaZoom(3)
        ElseIf newIndex = 7 Then
            loadMemoriaZoom(4)
        ElseIf newIndex = 8 Then
            loadMemoriaZoom(5)
        ElseIf newIndex = 9 Then
            saveMemoriaZoom(1, apunta, ubica)
        ElseIf newIndex = 10 Then
            saveMemoriaZoom(2, apunta, ubica)
        ElseIf newIndex = 11 Then
            saveMemoriaZoom(3, apunta, ubica)
        ElseIf newIndex = 12 Then
            saveMemoriaZoom(4, apunta, ubica)
        ElseIf newIndex = 13 Then
            saveMemoriaZoom(5, apunta, ubica)
        End If

        'se llena el combo box de memorias
        ComboBox3.Items.Clear()

        ' The list is rebuilt after every selection so that the load entries show which slots now
        ' hold a pose.
        ComboBox3.Items.Add("Default")
        ComboBox3.Items.Add("Plan")
        ComboBox3.Items.Add("Side")
        ComboBox3.Items.Add("Front")

        'se crea un array con la suma de los valores absolutos de x e y de las variables de memoria
        ReDim sumaMemoria(5)
        ' A slot is listed as "Not used" when |x|+|y| is zero, that is when its x and y are both zero.
        ' Index 0 of the array is unused.
        sumaMemoria(1) = Math.Abs(CamaraDeVideo.ubicacionMemoria1.x) + Math.Abs(CamaraDeVideo.ubicacionMemoria1.y)
        sumaMemoria(2) = Math.Abs(CamaraDeVideo.ubicacionMemoria2.x) + Math.Abs(CamaraDeVideo.ubicacionMemoria2.y)
        sumaMemoria(3) = Math.Abs(CamaraDeVideo.ubicacionMemoria3.x) + Math.Abs(CamaraDeVideo.ubicacionMemoria3.y)
        sumaMemoria(4) = Math.Abs(CamaraDeVideo.ubicacionMemoria4.x) + Math.Abs(CamaraDeVideo.ubicacionMemoria4.y)
        sumaMemoria(5) = Math.Abs(CamaraDeVideo.ubicacionMemoria5.x) + Math.Abs(CamaraDeVideo.ubicacionMemoria5.y)

        ' An empty slot still gets an entry, so the Save entries always stay at indexes 9 to 13 as
        ' the dispatch above expects.
        If sumaMemoria(1) = 0 Then
            ComboBox3.Items.Add("Not used")
        Else
            ComboBox3.Items.Add("Load 1")
        End If

        If sumaMemoria(2) = 0 Then
            ComboBox3.Items.Add("Not used")
        Else
            ComboBox3.Items.Add("Load 2")
        End If

        If sumaMemoria(3) = 0 Then
            ComboBox3.Items.Add("Not used")
        Else
            ComboBox3.Items.Add("Load 3")
        End If

        If sumaMemoria(4) = 0 Then
            ComboBox3.Items.Add("Not used")
        Else
            ComboBox3.Items.Add("Load 4")
        End If

        If sumaMemoria(5) = 0 Then
            ComboBox3.Items.Add("Not used")
        Else
            ComboBox3.Items.Add("Load 5")
        End If

        ComboBox3.Items.Add("Save 1")
        ComboBox3.Items.Add("Save 2")
        ComboBox3.Items.Add("Save 3")
        ComboBox3.Items.Add("Save 4")
        ComboBox3.Items.Add("Save 5")

        ' The flag is set while the selection is made from code, so the handler's own re-entry
        ' exits at once instead of loading or saving again.
        Config.controles_deshabilitados = True 'se deshabilitan los eventos del control
        ' After a save, the matching Load entry is selected. For example, Save 2 at index 10
        ' becomes index 5, which is Load 2.
        If index2 > 8 Then
            ComboBox3.SelectedIndex = index2 - 5
        Else
            ComboBox3.SelectedIndex = index2
        End If
        Config.controles_deshabilitados = False 'se habilita los eventos del control
    End Sub

    ''' <summary>
    ''' Shared, so it writes the CamaraDeVideo memory fields no matter which container calls it. A
    ''' slot number outside 1 to 5 stores nothing.
    ''' </summary>
    Public Shared Sub saveMemoriaZoom(ByVal i As Integer, ByVal aa As punto3d, ByVal uu As punto3d)

        Dim ubica As punto3d
        Dim apunta As punto3d

        ' The slot gets fresh punto3d objects filled with the coordinates, not the caller's
        ' instances.
        ubica = New punto3d
        apunta = New punto3d
        ubica.x = uu.x
        ubica.y = uu.y
        ubica.z = uu.z
        apunta.x = aa.x
        apunta.y = aa.y
        apunta.z = aa.z

        If i = 1 Then
            CamaraDeVideo.ubicacionMemoria1 = ubica
            CamaraDeVideo.apuntaMemoria1 = apunta
        ElseIf i = 2 Then
            CamaraDeVideo.ubicacionMemoria2 = ubica
            CamaraDeVideo.apuntaMemoria2 = apunta
        ElseIf i = 3 Then
            CamaraDeVideo.ubicacionMemoria3 = ubica
            CamaraDeVideo.apuntaMemoria3 = apunta
        ElseIf i = 4 Then
            CamaraDeVideo.ubicacionMemoria4 = ubica
            CamaraDeVideo.apuntaMemoria4 = apunta
        ElseIf i = 5 Then
            CamaraDeVideo.ubicacionMemoria5 = ubica
            CamaraDeVideo.apuntaMemoria5 = apunta
        End If
    End Sub

    ''' <summary>
    ''' Reads the pose stored in slot i. The slot count of one to five matches the Load entries in
    ''' the view combo.
    ''' </summary>
    Private Sub loadMemoriaZoom(ByVal i As Integer)
        Dim ubica As punto3d
        Dim apunta As punto3d

        ubica = New punto3d
        apunta = New punto3d

        If i = 1 Then
            ubica = CamaraDeVideo.ubicacionMemoria1
            apunta = CamaraDeVideo.apuntaMemoria1
        ElseIf i = 2 Then
            ubica = CamaraDeVideo.ubicacionMemoria2
            apunta = CamaraDeVideo.apuntaMemoria2
        ElseIf i = 3 Then
            ubica = CamaraDeVideo.ubicacionMemoria3
            apunta = CamaraDeVideo.apuntaMemoria3
        ElseIf i = 4 Then
            ubica = CamaraDeVideo.ubicacionMemoria4
            apunta = CamaraDeVideo.apuntaMemoria4
        ElseIf i = 5 Then
            ubica = CamaraDeVideo.ubicacionMemoria5
            apunta = CamaraDeVideo.apuntaMemoria5
        End If

        'si la ubicacion es (0,0) entonces no hay nada en ese lugar

        If ubica.x = 0 And ubica.y = 0 Then Exit Sub

        ' The stored target and position are handed to CamaraDeVideo, and then IrDondeHayQueIr is
        ' called on the control with the arguments 20 and 1000.
        CamaraDeVideo.setApunta_y_Ubicacion_a_la_que_hay_que_ir(apunta, ubica)
        soundfield.IrDondeHayQueIr(20, 1000)


    End Sub

    Private Sub resetColoresForegroundModos() 'este método pone todos los colores de la barra de herramientas 
        'de modo en su color foreground normal, esto se usa por ejemplo cuando se acaba de
        'cambiar de modo, o se entra a un modo de trabajo nuevo, para solo poner de color 
        'foreground seleccionado el boton del modo seleccionado y que los demás esten en su color
        'normal, y evitar tener que decirle a cada boton que ponga si o si su color de fondo
        'seleccionado o no seleccionado.
        ButtonModoAudiencias.ForeColor = Colores.colorForegroundNormal
        ' ButtonModoAudiencias, jButtonModoMidiendo and jButtonModoPunto are the three mode
        ' buttons reset here.
        jButtonModoMidiendo.ForeColor = Colores.colorForegroundNormal
        jButtonModoPunto.ForeColor = Colores.colorForegroundNormal


    End Sub

    ''' <summary>
    ''' Toggle: clicking while audience mode is active returns to normal mode and restores the
    ''' parent form's size limits to 200x200 through 3000x3000. Otherwise audience mode is entered,
    ''' and the form is locked to its current size by setting its minimum and maximum to that size.
    ''' </summary>
    Private Sub ButtonModoAudiencias_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonModoAudiencias.Click
        'si está en modo distinto al normal, hay que volver a modo normal
        resetColoresForegroundModos()
        If (soundfield.getModoDeTrabajo() = SoundField_Open_Gl.MODO_AUDIENCIA) Then

            soundfield.setModoDeTrabajo(SoundField_Open_Gl.MODO_NORMAL)
            ButtonModoAudiencias.ForeColor = Colores.colorForegroundNormal

            Dim minSize As New System.Drawing.Size(200, 200)
            Dim maxSize As New System.Drawing.Size(3000, 3000)
            ' Me.Parent is assigned to a Form variable, so this code needs the container to sit
            ' directly in a Form.
            Dim f As Form = Me.Parent
            f.MaximumSize = maxSize
            f.MinimumSize = minSize
        Else
            'cambiar de modo
            soundfield.setModoDeTrabajo(SoundField_Open_Gl.MODO_AUDIENCIA)
            ButtonModoAudiencias.ForeColor = Colores.colorForegroundSeleccionado

            Dim f As Form = Me.Parent
            f.MaximumSize = f.Size
            f.MinimumSize = f.Size
        End If

    End Sub

    ''' <summary>
    ''' Same toggle and size lock as the audience button, for measuring mode. The button highlight
    ''' is set only when the mode is entered.
    ''' </summary>
    Private Sub jButtonModoMidiendo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jButtonModoMidiendo.Click
        resetColoresForegroundModos()
        If (soundfield.getModoDeTrabajo() = SoundField_Open_Gl.MODO_MIDIENDO) Then
            soundfield.setModoDeTrabajo(SoundField_Open_Gl.MODO_NORMAL)
            Dim minSize As New System.Drawing.Size(200, 200)
            Dim maxSize As New System.Drawing.Size(3000, 3000)
            Dim f As Form = Me.Parent
            f.MaximumSize = maxSize
            f.MinimumSize = minSize
        Else
            soundfield.setModoDeTrabajo(SoundField_Open_Gl.MODO_MIDIENDO)
            jButtonModoMidiendo.ForeColor = Colores.colorForegroundSeleccionado

            Dim f As Form = Me.Parent
            f.MaximumSize = f.Size
            f.MinimumSize = f.Size
        End If
    End Sub

    ''' <summary>
    ''' Same toggle and size lock for floor-point selection. This handler also repaints at the end
    ''' so the mode change shows at once.
    ''' </summary>
    Private Sub jButtonPoint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jButtonModoPunto.Click
        resetColoresForegroundModos()
        If (soundfield.getModoDeTrabajo() = SoundField_Open_Gl.MODO_SELECCIONA_PUNTO_EN_PISO) Then
            soundfield.setModoDeTrabajo(SoundField_Open_Gl.MODO_NORMAL)
            Dim minSize As New System.Drawing.Size(200, 200)
            Dim maxSize As New System.Drawing.Size(3000, 3000)
            Dim f As Form = Me.Parent
            f.MaximumSize = maxSize
            f.MinimumSize = minSize
        Else
            soundfield.setModoDeTrabajo(SoundField_Open_Gl.MODO_SELECCIONA_PUNTO_EN_PISO)
            jButtonModoPunto.ForeColor = Colores.colorForegroundSeleccionado


            Dim f As Form = Me.Parent
            f.MaximumSize = f.Size
            f.MinimumSize = f.Size

        End If
        soundfield.Refresh()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ' The capture is taken before the dialog opens, so it shows the view as it was when the
        ' button was pressed.
        Dim b As Bitmap = soundfield.capturaOpenGl
        Dim s As New SaveFileDialog
        s.Filter = "BMP file |*.bmp"
        s.Title = "Save an image"
        s.FileName = ""
        s.RestoreDirectory = True
        If s.ShowDialog() = DialogResult.OK Then
            b.Save(s.FileName, System.Drawing.Imaging.ImageFormat.Bmp)
        End If
        ' The bitmap and the dialog are disposed whether or not the user saved.
        b.Dispose()
        s.Dispose()

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' The graphics object g is only created and disposed here; the image passed on comes from
        ' capturaOpenGl.
        Dim g As Graphics = soundfield.CreateGraphics
        Dim b As Bitmap = soundfield.capturaOpenGl
        datosReporte.recibeImagen(b) 'recibo object porque sino me pide referencia
        ' b is disposed right after recibeImagen returns, so the image cannot be used through this
        ' instance after that.
        b.Dispose()
        g.Dispose()


    End Sub

    ''' <summary>
    ''' Runs each time the context menu is about to open and shows a message box before the menu
    ''' appears.
    ''' </summary>
    Private Sub menuContextual_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles menuContextual.Opening
        MsgBox("shit")
    End Sub
End Class
