''' <summary>
''' Hosts a sound-field drawing canvas in the right panel of a split container and maps the form's
''' checkboxes, combo boxes and buttons onto that canvas's settings, its camera and a recalculation
''' of the field. Most handlers return early while controles_deshabilitados is set, then change one
''' canvas property, recalculate when needed and call Refresh to redraw. Camera viewpoints can be
''' saved into, and restored from, five shared memory slots on CamaraDeVideo. Saving copies the
''' camera's current location and target. Loading hands them to the camera as a destination and asks
''' the canvas to move there.
''' </summary>
Public Class Contenedor_Dibujador
    'lienzo de dibujo
    Public lienzo As SoundField_dibujador

    ''' <summary>
    ''' InitializeComponent must run first so that SplitContainer1 exists before the canvas is
    ''' attached to it. Every handler below dereferences lienzo, so it has to be created here.
    ''' </summary>
    Public Sub New()
        InitializeComponent()

        ' creamos el canvas

        lienzo = New SoundField_dibujador()
        lienzo.Parent = Me.SplitContainer1.Panel2 ' esta linea puede que no sea la mejor
        ' Docking with Fill makes the canvas resize along with Panel2.
        lienzo.Dock = DockStyle.Fill

    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If controles_deshabilitados Then
            Exit Sub
        End If
        ' The field is only recalculated when auto painting is being switched on. Switching it off
        ' just redraws.
        lienzo.auto_paint = CheckBox1.Checked
        If (lienzo.auto_paint = True) Then
            lienzo.Calcula_campo_sonoro()
        End If
        lienzo.Refresh()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' elimina todas las autolocalizaciones
        lienzo.project.dibujo.setNumeroDeLineas(0)
        lienzo.Refresh()

        variacion_de_dibujo()
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged

        If controles_deshabilitados Then
            Exit Sub
        End If
        ' sender is read late-bound, so this handler only works for a control that has a Checked
        ' property.
        lienzo.fase_activada = sender.checked
        If (lienzo.auto_paint = True) Then
            lienzo.Calcula_campo_sonoro()
        End If
        lienzo.Refresh()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        If controles_deshabilitados Then
            Exit Sub
        End If
        Dim frecuencia As Double
        Dim index As Integer

        index = ComboBox1.SelectedIndex 'tambien nos sirve para calcular la frecuencia f1

        ' The list index is zero-based but get_frecuencia_iso is called one-based. Selecting the
        ' first entry, index 0, asks for frequency 1.
        frecuencia = get_frecuencia_iso(index + 1)

        lienzo.frecuencia_f1 = frecuencia
        lienzo.Calcula_campo_sonoro()

        lienzo.Refresh()
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        If controles_deshabilitados Then
            Exit Sub
        End If
        ' This handler recalculates the field whether or not auto painting is on.
        Dim seleccion As Integer = sender.SelectedIndex
        Dim ancho_de_banda As Integer
        Select Case seleccion
            Case 0 : ancho_de_banda = ANCHO_BANDA_TERCIO_OCTAVA
            Case 1 : ancho_de_banda = ANCHO_BANDA_UNA_OCTAVA
            Case 2 : ancho_de_banda = ANCHO_BANDA_DOS_OCTAVAS
            Case 3 : ancho_de_banda = ANCHO_BANDA_PONDERACION_Z
        End Select
        ' The canvas receives the selected index itself.
        lienzo.ancho_de_banda = seleccion
        lienzo.Calcula_campo_sonoro()

        lienzo.Refresh()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The button toggles between the two camera modes. The other branch goes back to mode 0.
        If lienzo.camara.getModo = CamaraDeVideo.MODO_NORMAL_ROTACION Then
            lienzo.camara.setModo(CamaraDeVideo.MODO_DRAGGED)
            Button1.Text = "Move"
        Else
            lienzo.camara.setModo(0)
            Button1.Text = "Rotate"
        End If


    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged

        If controles_deshabilitados Then
            Exit Sub
        End If
        Dim i As Integer
        Dim posi_actual, apuntando_actual As punto3d
        i = Me.ComboBox3.SelectedIndex

        posi_actual = New punto3d()
        ' The current location and target are copied before any view change, so a save entry
        ' records the view that was showing when it was picked.
        posi_actual.x = lienzo.camara.getUbicacion.x
        posi_actual.y = lienzo.camara.getUbicacion.y
        posi_actual.z = lienzo.camara.getUbicacion.z

        apuntando_actual = New punto3d()
        apuntando_actual.x = lienzo.camara.getObjetivo.x
        apuntando_actual.y = lienzo.camara.getObjetivo.y
        apuntando_actual.z = lienzo.camara.getObjetivo.z

        ' Indices 0-3 pick preset views, 4-8 restore slots 1-5, and 9-13 save slots 1-5. For
        ' example, index 11 saves into slot 3.
        If i = 0 Then
            lienzo.viewPlan()
        ElseIf i = 1 Then
            lienzo.viewSide()
        ElseIf i = 2 Then
            lienzo.viewFront()
        ElseIf i = 3 Then
            lienzo.viewdefault()
        ElseIf i = 4 Then
            loadMemoriaZoom(1)
        ElseIf i = 5 Then
            loadMemoriaZoom(2)
        ElseIf i = 6 Then
            loadMemoriaZoom(3)
        ElseIf i = 7 Then
            loadMemoriaZoom(4)
        ElseIf i = 8 Then
            loadMemoriaZoom(5)
        ElseIf i = 9 Then
            saveMemoriaZoom(1, apuntando_actual, posi_actual)
        ElseIf i = 10 Then
            saveMemoriaZoom(2, apuntando_actual, posi_actual)
        ElseIf i = 11 Then
            saveMemoriaZoom(3, apuntando_actual, posi_actual)
        ElseIf i = 12 Then
            saveMemoriaZoom(4, apuntando_actual, posi_actual)
        ElseIf i = 13 Then
            saveMemoriaZoom(5, apuntando_actual, posi_actual)
        End If
    End Sub

    ''' <summary>
    ''' aa is the target and uu is the location, the reverse of the order the names suggest. The
    ''' slots are Shared on CamaraDeVideo, so they are common to every container. A slot number
    ''' outside 1-5 stores nothing.
    ''' </summary>
    Public Shared Sub saveMemoriaZoom(ByVal i As Integer, ByVal aa As punto3d, ByVal uu As punto3d)
        Dim pp As New punto3d
        Dim pa As New punto3d
        pp.x = uu.x
        pp.y = uu.y
        pp.z = uu.z

        pa.x = aa.x
        pa.y = aa.y
        pa.z = aa.z


        ' Fresh punto3d objects are stored, so the slot is not tied to the instances the caller
        ' passed in.
        If (i = 1) Then
            CamaraDeVideo.ubicacionMemoria1 = pp
            CamaraDeVideo.apuntaMemoria1 = pa
        ElseIf (i = 2) Then
            CamaraDeVideo.ubicacionMemoria2 = pp
            CamaraDeVideo.apuntaMemoria2 = pa
        ElseIf (i = 3) Then
            CamaraDeVideo.ubicacionMemoria3 = pp
            CamaraDeVideo.apuntaMemoria3 = pa
        ElseIf (i = 4) Then
            CamaraDeVideo.ubicacionMemoria4 = pp
            CamaraDeVideo.apuntaMemoria4 = pa
        ElseIf (i = 5) Then
            CamaraDeVideo.ubicacionMemoria5 = pp
            CamaraDeVideo.apuntaMemoria5 = pa
        End If

    End Sub

    ''' <summary>
    ''' A slot number outside 1-5 leaves ubi as a new punto3d. That new point then fails the empty
    ''' check below.
    ''' </summary>
    Private Sub loadMemoriaZoom(ByVal i As Integer)
        Dim ubi As New punto3d
        Dim apunta As New punto3d
        If (i = 1) Then
            ubi = CamaraDeVideo.ubicacionMemoria1
            apunta = CamaraDeVideo.apuntaMemoria1

        ElseIf (i = 2) Then
            ubi = CamaraDeVideo.ubicacionMemoria2
            apunta = CamaraDeVideo.apuntaMemoria2
        ElseIf (i = 3) Then
            ubi = CamaraDeVideo.ubicacionMemoria3
            apunta = CamaraDeVideo.apuntaMemoria3
        ElseIf (i = 4) Then
            ubi = CamaraDeVideo.ubicacionMemoria4
            apunta = CamaraDeVideo.apuntaMemoria4
        ElseIf (i = 5) Then
            ubi = CamaraDeVideo.ubicacionMemoria5
            apunta = CamaraDeVideo.apuntaMemoria5
        End If

        'si no hay nada guardado no hacemos nada
        If ubi.x = 0 And ubi.y = 0 Then
            Exit Sub
        End If

        'iniciamos persona virtual con la nueva ubicacion

        CamaraDeVideo.setApunta_y_Ubicacion_a_la_que_hay_que_ir(apunta, ubi)

        ' The destination is set on CamaraDeVideo first, and then the canvas moves the camera
        ' there.
        lienzo.IrDondeHayQueIr(20, 1000)

    End Sub
End Class
