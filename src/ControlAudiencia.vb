' Edits one audience surface held in plano through a WinForms control, and setAudiencia must bind
' that surface before any handler runs, since every handler reads or writes it. Each edit handler
' returns at once while the shared Config.controles_deshabilitados flag is raised. Otherwise it
' scales the control value by Config.unidad_de_medida into plano, recomputes its points with
' actualizar_puntos, and ends with variacion_en_sistema. The reverse path, actualizar, divides
' plano's values back into the controls with the flag raised, so those writes do not loop back
' into the handlers. Copy and paste has two forms: the buttons share a surface through static
' fields, while the menu items pass an audience number to the project.
Imports System
Imports System.Windows.Forms
Imports OpenTK
Imports OpenTK.Graphics
Imports OpenTK.Graphics.OpenGL

Public Class ControlAudiencia
    ''' <summary>
    ''' Surface this control edits; it stays Nothing until setAudiencia runs.
    ''' </summary>
    Private plano As Superficie_de_audiencia
    ''' <summary>
    ''' Own number of the bound surface, used by jCopyButton as the copy source; 0 until
    ''' setAudiencia runs.
    ''' </summary>
    Private numero_de_id As Integer = 0
    ''' <summary>
    ''' Shared by every ControlAudiencia, so a copy made in one control can be pasted in another.
    ''' </summary>
    Private Shared memoria_audiencia As Superficie_de_audiencia

    ''' <summary>
    ''' Shared Shift state, kept by jSelect's KeyDown and KeyUp handlers and passed on when
    ''' selecting, so a click can add to the selection.
    ''' </summary>
    Public Shared shiftApretado As Boolean = False
    ''' <summary>
    ''' Stays 0 until a copy button is pressed, and jPasteButton does nothing while it is 0.
    ''' </summary>
    Private Shared indice_de_copy_paste As Integer = 0

    ''' <summary>
    ''' Binds the surface and shows its number on the set button and two labels; controls are not
    ''' refilled here, so callers use actualizar for that.
    ''' </summary>
    Public Sub setAudiencia(ByVal plano_ As Superficie_de_audiencia)
        Me.plano = plano_
        numero_de_id = plano.get_numero_propio
        jSet.Text = numero_de_id
        jlabel_de_n_para_properties.Text = numero_de_id
        jlabel_para_n_rotacion.Text = numero_de_id
    End Sub
    ''' <summary>
    ''' Every edit ends here so Manejador learns the system changed.
    ''' </summary>
    Public Sub variacion_en_sistema()
        Manejador.variacion_en_sistema(True)
    End Sub
    Public Sub setBackgroundColor(ByVal color_ As Color)
        panelActions.BackColor = color_
        panel_de_dimensiones.BackColor = color_
        panel_de_rotacion.BackColor = color_
        panel_de_ubicacion.BackColor = color_
    End Sub
    Private Sub jOn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jOn.CheckedChanged
        If Config.controles_deshabilitados Then Return
        plano.estado = sender.checked
        plano.actualizar_puntos()
        variacion_en_sistema()
    End Sub

    ''' <summary>
    ''' Control values are in display units and stored values are multiplied by unidad_de_medida;
    ''' with a factor of 2, a control value of 5 stores 10.
    ''' </summary>
    Private Sub jX_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles jX.ValueChanged
        If Config.controles_deshabilitados Then Return
        plano.ubicacion.x = sender.value * Config.unidad_de_medida
        plano.actualizar_puntos()
        variacion_en_sistema()
    End Sub

    Private Sub jY_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles jY.ValueChanged
        If Config.controles_deshabilitados Then Return
        plano.ubicacion.y = sender.value * Config.unidad_de_medida
        plano.actualizar_puntos()
        variacion_en_sistema()
    End Sub

    Private Sub jZ_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles jZ.ValueChanged
        If Config.controles_deshabilitados Then Return
        plano.ubicacion.z = sender.value * Config.unidad_de_medida
        plano.actualizar_puntos()
        variacion_en_sistema()
    End Sub

    ''' <summary>
    ''' L must stay above zero and at most maximoL. The clamp branches write the corrected value
    ''' back with the flag clear, so the change event re-enters this handler with a valid value, and
    ''' that pass takes the Else branch that rebuilds points, refreshes jH and notifies.
    ''' </summary>
    Private Sub jL_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles jL.ValueChanged
        If Config.controles_deshabilitados Then Return
        plano.L = sender.value * Config.unidad_de_medida
        If (plano.L <= 0) Then
            plano.L = 1.0
            jL.Value = 1.0 / Config.unidad_de_medida
        ElseIf plano.L > Superficie_de_audiencia.maximoL Then
            plano.L = Superficie_de_audiencia.maximoL
            jL.Value = Superficie_de_audiencia.maximoL / Config.unidad_de_medida
        Else
            plano.actualizar_puntos()
            ' Height is derived from L and the inclination, so jH is refreshed whenever L changes.
            actualizaControl_h()
            variacion_en_sistema()
        End If
    End Sub

    ''' <summary>
    ''' Unlike L, a width of zero is allowed. When widths are locked, the twin control is set with
    ''' the flag raised so jAncho2's handler does not echo the change back. The raw sender value is
    ''' copied because both controls use the same display units.
    ''' </summary>
    Private Sub jAncho1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles jAncho1.ValueChanged
        If Config.controles_deshabilitados Then Return
        plano.ancho1 = sender.value * Config.unidad_de_medida
        If (plano.ancho1 < 0) Then
            plano.ancho1 = 0.0
            jAncho1.Value = 0.0
        ElseIf plano.ancho1 > Superficie_de_audiencia.maximoAncho Then
            plano.ancho1 = Superficie_de_audiencia.maximoAncho
            jAncho1.Value = Superficie_de_audiencia.maximoAncho / Config.unidad_de_medida
        Else
            If plano.locked_anchos Then
                Config.controles_deshabilitados = True
                jAncho2.Value = sender.value
                plano.ancho2 = plano.ancho1
                Config.controles_deshabilitados = False
            End If
            plano.actualizar_puntos()
            variacion_en_sistema()
        End If
    End Sub

    ''' <summary>
    ''' Mirror of jAncho1_ValueChanged with the roles of the two widths swapped.
    ''' </summary>
    Private Sub jAncho2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles jAncho2.ValueChanged
        If Config.controles_deshabilitados Then Return
        plano.ancho2 = sender.value * Config.unidad_de_medida
        If (plano.ancho2 < 0) Then
            plano.ancho2 = 0.0
            jAncho2.Value = 0.0
        ElseIf plano.ancho2 > Superficie_de_audiencia.maximoAncho Then
            plano.ancho2 = Superficie_de_audiencia.maximoAncho
            jAncho2.Value = Superficie_de_audiencia.maximoAncho / Config.unidad_de_medida
        Else
            If plano.locked_anchos Then
                Config.controles_deshabilitados = True
                jAncho1.Value = sender.value
                plano.ancho1 = plano.ancho2
                Config.controles_deshabilitados = False
            End If
            plano.actualizar_puntos()
            variacion_en_sistema()
        End If
    End Sub

    ''' <summary>
    ''' Inclination is limited to the range -90 to 90 and is passed unscaled. An out-of-range value
    ''' is written back as the limit, which re-enters the handler to apply it. jH follows, since
    ''' height depends on the angle.
    ''' </summary>
    Private Sub jInclinationY_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles jInclinationY.ValueChanged
        If Config.controles_deshabilitados Then Return

        If (jInclinationY.Value > 90) Then
            jInclinationY.Value = 90
        ElseIf (jInclinationY.Value < -90) Then
            jInclinationY.Value = -90
        Else
            plano.setAlfa(sender.value)
            plano.actualizar_puntos()
            actualizaControl_h()
            variacion_en_sistema()
        End If
    End Sub

    ''' <summary>
    ''' Saves and restores the flag instead of clearing it, so a caller such as actualizar that
    ''' already raised it keeps it raised after this returns.
    ''' </summary>
    Private Sub actualizaControl_h()
        Dim h As Double = plano.getH()

        Dim dc As Boolean = Config.controles_deshabilitados
        Config.controles_deshabilitados = True
        jH.Value = h / Config.unidad_de_medida
        Config.controles_deshabilitados = dc
    End Sub

    ''' <summary>
    ''' Rotation wraps into -180 to 180: 190 becomes -170 and -200 becomes 160. The wrapped write
    ''' re-enters the handler, which then applies it.
    ''' </summary>
    Private Sub jRotacionZ_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles jRotacionZ.ValueChanged
        If Config.controles_deshabilitados Then Return
        If (jRotacionZ.Value > 180) Then
            jRotacionZ.Value = jRotacionZ.Value - 360
        ElseIf (jRotacionZ.Value < -180) Then
            jRotacionZ.Value = jRotacionZ.Value + 360
        Else
            plano.setRotacion(sender.value)
            plano.actualizar_puntos()
            variacion_en_sistema()
        End If
    End Sub

    ''' <summary>
    ''' Only records the lock; the widths are equalized on the next width edit, not now.
    ''' </summary>
    Private Sub jLockAnchos_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jLockAnchos.CheckedChanged
        If Config.controles_deshabilitados Then Return
        plano.locked_anchos = sender.checked
    End Sub

    Private Sub ControlAudiencia_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    ''' <summary>
    ''' Remembers the source number and surface for jPasteButton in any control.
    ''' </summary>
    Private Sub jCopyButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jCopyButton.Click
        indice_de_copy_paste = numero_de_id
        memoria_audiencia = plano
    End Sub

    ''' <summary>
    ''' Copies state, position, name, L, widths, lock, inclination and rotation from the remembered
    ''' surface. Colour, layer, solo and transparency are left as they were. The controls are then
    ''' refilled from plano.
    ''' </summary>
    Private Sub jPasteButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jPasteButton.Click
        If indice_de_copy_paste <> 0 Then
            Dim numero_de_id_temp As Integer = indice_de_copy_paste

            plano.estado = memoria_audiencia.estado
            plano.ubicacion.x = memoria_audiencia.ubicacion.x
            plano.ubicacion.y = memoria_audiencia.ubicacion.y
            plano.ubicacion.z = memoria_audiencia.ubicacion.z
            plano.nombre = memoria_audiencia.nombre
            plano.L = memoria_audiencia.L
            plano.ancho1 = memoria_audiencia.ancho1
            plano.ancho2 = memoria_audiencia.ancho2
            plano.locked_anchos = memoria_audiencia.locked_anchos
            plano.setAlfa(memoria_audiencia.getAlfa())
            plano.setRotacion(memoria_audiencia.getRotacion())

            plano.actualizar_puntos()
            Me.actualizar()
            variacion_en_sistema()
        End If
    End Sub

    ''' <summary>
    ''' Raises the flag for the whole refill so that setting Value and Checked does not write back
    ''' into plano or notify. The flag's earlier value is restored at the end.
    ''' </summary>
    Public Sub actualizar()
        Dim dc As Boolean = Config.controles_deshabilitados
        Config.controles_deshabilitados = True
        jOn.Checked = plano.estado
        jX.Value = plano.ubicacion.x / Config.unidad_de_medida
        jY.Value = plano.ubicacion.y / Config.unidad_de_medida
        jZ.Value = plano.ubicacion.z / Config.unidad_de_medida
        jName.Text = plano.nombre
        jL.Value = plano.L / Config.unidad_de_medida
        jAncho1.Value = plano.ancho1 / Config.unidad_de_medida
        jAncho2.Value = plano.ancho2 / Config.unidad_de_medida
        jLockAnchos.Checked = plano.locked_anchos
        jInclinationY.Value = plano.getAlfa()
        jRotacionZ.Value = plano.getRotacion()

        Dim color_de_fondo As Color = Me.BackColor


        ' The solo button shows red while the surface is in solo and takes the control's own
        ' background colour otherwise; jSolo_Click uses the same convention.
        If plano.getSolo() Then
            jSolo.BackColor = Color.Red
        Else
            jSolo.BackColor = color_de_fondo
        End If


        jlabel_de_n_para_properties.Text = plano.get_numero_propio
        jlabel_para_n_rotacion.Text = plano.get_numero_propio
        jLabelActions.Text = plano.get_numero_propio
        jSet.Text = plano.get_numero_propio

        jColorButton.BackColor = Color.FromArgb(plano.colorR, plano.colorG, plano.colorB)

        actualizar_layer()
        actualizaControl_h()
        Config.controles_deshabilitados = dc

    End Sub

    ''' <summary>
    ''' Layers are numbered from 1, so list index i-1 holds layer i; jLayer_SelectedIndexChanged
    ''' adds the 1 back.
    ''' </summary>
    Public Sub actualizar_layer()
        Dim dc As Boolean = Config.controles_deshabilitados
        Config.controles_deshabilitados = True
        jLayer.Items.Clear()
        Dim i As Integer
        For i = 1 To acceso.project.numeroDeLayers
            jLayer.Items.Add(acceso.project.layer(i).getNombre())
        Next
        jLayer.Text = acceso.project.layer(plano.getLayer()).getNombre()
        Config.controles_deshabilitados = dc
    End Sub

    ''' <summary>
    ''' Tab indexes 100 to 108 set the Tab order of the numeric fields: X, Y, Z, height,
    ''' inclination, rotation, L and the two widths.
    ''' </summary>
    Public Sub New()

        InitializeComponent()
        panelOculto = New Panel()
        jX.TabIndex = 100
        jY.TabIndex = 101
        jZ.TabIndex = 102
        jH.TabIndex = 103
        jInclinationY.TabIndex = 104
        jRotacionZ.TabIndex = 105
        jL.TabIndex = 106
        jAncho1.TabIndex = 107
        jAncho2.TabIndex = 108

    End Sub

    Public panelOculto As Panel

    ''' <summary>
    ''' Builds the look-at pair for the camera. It copies the normal into a fresh punto3d, lowers x
    ''' by 0.3, and takes hacia as desde plus 20 times that vector. At the origin, a normal of
    ''' (0,0,1) gives hacia (-6,0,20).
    ''' </summary>
    Private Sub locate()
        Dim desde, hacia As punto3d
        desde = plano.ubicacion
        hacia = New punto3d
        Dim vector As New punto3d
        vector.x = plano.vector_normal.x
        vector.y = plano.vector_normal.y
        vector.z = plano.vector_normal.z

        If vector.x <> 0 Or vector.y <> 0 Then
            vector.x = vector.x - 0.3
            hacia.x = 20 * vector.x + desde.x
            hacia.y = 20 * vector.y + desde.y
            hacia.z = 20 * vector.z + desde.z
        Else
            vector.x = vector.x - 0.3
            hacia.x = 20 * vector.x + desde.x
            hacia.y = 20 * vector.y + desde.y
            hacia.z = 20 * vector.z + desde.z
        End If
        CamaraDeVideo.setApunta_y_Ubicacion_a_la_que_hay_que_ir(desde, hacia)
    End Sub

    Private Sub jBotonLocate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jBotonLocate.Click
        locate()
    End Sub


    ''' <summary>
    ''' A cancelled dialog changes nothing. On OK the button colour is rebuilt from the components
    ''' plano stored, not from the dialog.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jColorButton.Click
        Dim m_objNuevoColor As New ColorDialog

        If (m_objNuevoColor.ShowDialog() = DialogResult.OK) Then
            plano.setColor(m_objNuevoColor.Color)
            jColorButton.BackColor = Color.FromArgb(plano.colorR, plano.colorG, plano.colorB)
            variacion_en_sistema()
        End If
    End Sub
    ''' <summary>
    ''' Takes location, widths, L, inclination and rotation from the audience drawn in audience mode
    ''' and switches the surface on. Name, colour and layer are kept.
    ''' </summary>
    Private Sub autoAsignaAudienciaDibujada()

        Dim audienciaAuxiliar As Superficie_de_audiencia = New Superficie_de_audiencia
        audienciaAuxiliar = datosModoAudiencia.getAudienciaAuxiliar()

        plano.setUbicacion(audienciaAuxiliar.ubicacion)

        plano.ancho1 = audienciaAuxiliar.ancho1
        plano.ancho2 = audienciaAuxiliar.ancho2
        plano.L = audienciaAuxiliar.L
        plano.setAlfa(audienciaAuxiliar.getAlfa())
        plano.setRotacion(audienciaAuxiliar.getRotacion())

        plano.setOn(True)

        plano.actualizar_puntos()
        Me.actualizar()
        variacion_en_sistema()
    End Sub
    ''' <summary>
    ''' The mode data decides the source: a drawn audience replaces the geometry, otherwise only the
    ''' location is taken from a picked point.
    ''' </summary>
    Private Sub jSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jSet.Click
        If datosModoAudiencia.recibiendoAudienciaYNoPunto = True Then
            autoAsignaAudienciaDibujada()
        Else
            autoAsignaUbicacionDePoint()
        End If
    End Sub

    ''' <summary>
    ''' Only the location changes; size and angles are kept and the surface is switched on.
    ''' </summary>
    Private Sub autoAsignaUbicacionDePoint()
        plano.setUbicacion(datosModoPuntoPiso.pMemoria)
        plano.actualizar_puntos()
        plano.setOn(True)
        Me.actualizar()
        variacion_en_sistema()
    End Sub

    ''' <summary>
    ''' Toggles solo and keeps the button colour in step, red meaning solo.
    ''' </summary>
    Private Sub jSolo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jSolo.Click
        If Config.controles_deshabilitados Then Return
        Dim solo_osea_su_estado_activo As Boolean = plano.getSolo()
        Dim color_de_fondo As Color = Me.BackColor
        If solo_osea_su_estado_activo Then
            jSolo.BackColor = color_de_fondo
            plano.setSolo(False)
        Else
            jSolo.BackColor = Color.Red
            plano.setSolo(True)
        End If
        variacion_en_sistema()
    End Sub

    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click
        copyAudiencia()

    End Sub
    ''' <summary>
    ''' Paste goes ahead only when a number has been copied, meaning it is nonzero and no greater
    ''' than numeroDePlanos. The project copies from that audience into this one, and the controls
    ''' are then refilled.
    ''' </summary>
    Private Sub pasteAudiencia()
        Dim audiencia_en_memoria As Superficie_de_audiencia = acceso.project.plano(Projecto.copiedAudience)
        If acceso.project.numeroDePlanos >= Projecto.copiedAudience And Projecto.copiedAudience <> 0 Then
            acceso.project.copyPasteAudiencia(Projecto.copiedAudience, plano.numero_de_id)
            actualizar()
            variacion_en_sistema()
        End If
    End Sub
    ''' <summary>
    ''' Stores only the source number, so the project reads the source's data at paste time.
    ''' </summary>
    Private Sub copyAudiencia()
        Projecto.copiedAudience = plano.numero_de_id
    End Sub

    Private Sub jSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jSelect.Click
        Controles.setSelectedControlAudiences(plano.numero_de_id, shiftApretado)

    End Sub

    ''' <summary>
    ''' Focusing on hover lets jSelect receive the Shift key events that drive shiftApretado.
    ''' </summary>
    Private Sub jSelect_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jSelect.MouseEnter
        jSelect.Focus()

    End Sub

    Private Sub jSelect_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles jSelect.KeyDown
        If (e.KeyCode = System.Windows.Forms.Keys.ShiftKey) Then shiftApretado = True

    End Sub

    Private Sub jSelect_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles jSelect.KeyUp
        If (e.KeyCode = System.Windows.Forms.Keys.ShiftKey) Then shiftApretado = False

    End Sub

    Private Sub PasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem.Click
        pasteAudiencia()
    End Sub

    Private Sub PasteToMultipleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToMultipleToolStripMenuItem.Click
        pasteAudienciaMultiple()
    End Sub
    ''' <summary>
    ''' Uses the same guard as pasteAudiencia, then refreshes every audience control, since the
    ''' paste can touch several audiences.
    ''' </summary>
    Private Sub pasteAudienciaMultiple()
        If acceso.project.numeroDePlanos >= Projecto.copiedAudience And Projecto.copiedAudience <> 0 Then
            acceso.project.copyPasteAudienciaMultiple()
            Controles.actualiza_controles_audiencias()
            variacion_en_sistema()
        End If
    End Sub

    Private Sub ResetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetToolStripMenuItem.Click
        resetAudiencia()

    End Sub
    ''' <summary>
    ''' Resets this surface and then the selected audiences, then refreshes all audience controls.
    ''' </summary>
    Private Sub resetAudiencia()
        plano.resetAudiencia()
        acceso.project.resetAAudienciasSeleccionadas()
        Controles.actualiza_controles_audiencias()
        variacion_en_sistema()
    End Sub

    ''' <summary>
    ''' Name is stored on each key release, with no change notification.
    ''' </summary>
    Private Sub jName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles jName.KeyUp
        If Config.controles_deshabilitados Then Return
        plano.setNombre(jName.Text)

    End Sub

    Private Sub jLayer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jLayer.SelectedIndexChanged
        If Config.controles_deshabilitados Then Return
        Dim layer_destino As Integer = jLayer.SelectedIndex + 1
        plano.setLayer(layer_destino)
        variacion_en_sistema()

    End Sub

    Private Sub LocateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LocateToolStripMenuItem.Click
        locate()
    End Sub

    ''' <summary>
    ''' A new height keeps the horizontal run x = L·cos(alfa) fixed and solves for the slope: L =
    ''' √(x²+h²) and alfa = atan(h/x). With L 10 and alfa 0, x is 10, and a height of 10 gives L ≈
    ''' 14.14 and alfa 45. actualizar then shows the new L and inclination.
    ''' </summary>
    Private Sub jH_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jH.ValueChanged
        If Config.controles_deshabilitados Then Exit Sub
        Dim h As Double = System.Convert.ToDouble(jH.Value) * Config.unidad_de_medida

        Dim alfa As Double = plano.getAlfa()
        Dim l As Double = plano.L
        Dim x As Double = l * Math.Cos(Calculador.radian(alfa))

        Dim L_temporal As Double = Math.Sqrt(x * x + h * h)
        Dim Alfa_temporal As Double = Calculador.sexagesimal(Math.Atan(h / x))

        plano.setAlfa(Alfa_temporal)
        plano.setL(L_temporal)
        plano.actualizar_puntos()
        Me.actualizar()
        variacion_en_sistema()



    End Sub

    ''' <summary>
    ''' Selecting from 0 over 20 characters highlights the whole entry on focus or click, so typing
    ''' replaces it.
    ''' </summary>
    Private Sub jX_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles jX.Enter, jY.Enter, jZ.Enter, jL.Enter, jAncho1.Enter, jAncho2.Enter, jInclinationY.Enter, jRotacionZ.Enter, jH.Enter
        sender.Select(0, 20)
    End Sub

    Private Sub jX_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles jX.MouseClick, jY.MouseClick, jZ.MouseClick, jL.MouseClick, jAncho1.MouseClick, jAncho2.MouseClick, jInclinationY.MouseClick, jRotacionZ.MouseClick, jH.MouseClick
        sender.Select(0, 20)
    End Sub
    ''' <summary>
    ''' Makes a copy mirrored across the X axis: y and rotation are negated, so 30 becomes -30. The
    ''' target is the next free audience. If none is free (-1), a new one is added and taken as the
    ''' last index. The full copy comes first and then location and rotation are overwritten.
    ''' </summary>
    Private Sub mirrorToX()
        Dim ubicacion_temp As New punto3d

        ubicacion_temp.x = plano.ubicacion.x
        ubicacion_temp.y = -plano.ubicacion.y
        ubicacion_temp.z = plano.ubicacion.z

        Dim rotacion_temp As Double = -plano.getRotacion()
        Dim auxi As Integer = acceso.project.determinaSiguienteAudienciaDisponible()

        If auxi = -1 Then
            acceso.mainForm.añadeUnaAudiencia()
            auxi = acceso.project.numeroDePlanos
        End If
        acceso.project.copyPasteAudiencia(plano.numero_de_id, auxi)

        acceso.project.plano(auxi).setUbicacion(ubicacion_temp)
        acceso.project.plano(auxi).setRotacion(rotacion_temp)


        acceso.project.plano(auxi).actualizar_puntos()
        Controles.actualiza_controles_audiencias()

        Manejador.variacion_en_sistema(True)

    End Sub

    ''' <summary>
    ''' Mirrors across the Y axis: x is negated and rotation becomes 180 minus it, wrapped into -180
    ''' to 180. So 30 gives 150 and -90 gives 270, which wraps to -90. Unlike mirrorToX, the copy is
    ''' also switched on.
    ''' </summary>
    Private Sub mirrorToY()
        Dim ubicacion_temp As New punto3d

        ubicacion_temp.x = -plano.ubicacion.x
        ubicacion_temp.y = plano.ubicacion.y
        ubicacion_temp.z = plano.ubicacion.z

        Dim rotacion_temp As Double = 180 - plano.getRotacion()
        If rotacion_temp < -180 Then rotacion_temp = rotacion_temp + 360
        If rotacion_temp > 180 Then rotacion_temp = rotacion_temp - 360

        Dim auxi As Integer = acceso.project.determinaSiguienteAudienciaDisponible()

        If auxi = -1 Then
            acceso.mainForm.añadeUnaAudiencia()
            auxi = acceso.project.numeroDePlanos
        End If
        acceso.project.copyPasteAudiencia(plano.numero_de_id, auxi)

        acceso.project.plano(auxi).setUbicacion(ubicacion_temp)
        acceso.project.plano(auxi).setRotacion(rotacion_temp)


        acceso.project.plano(auxi).actualizar_puntos()
        acceso.project.plano(auxi).setOn(True)
        Controles.actualiza_controles_audiencias()

        Manejador.variacion_en_sistema(True)

    End Sub
    Private Sub MirrorToXToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MirrorToXToolStripMenuItem.Click
        mirrorToX()
    End Sub

    Private Sub MirrorToYToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MirrorToYToolStripMenuItem.Click
        mirrorToY()

    End Sub

    ''' <summary>
    ''' Acts only when the project texture is loaded; the surface then adapts to it and the controls
    ''' are refilled.
    ''' </summary>
    Private Sub TieToExternalImageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (acceso.project.textura.texturaIsCargada) Then
            plano.adaptateATextura(acceso.project.textura)
            actualizar()
            variacion_en_sistema()
        End If
    End Sub

    Private Sub TranparencyToogleToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TranparencyToogleToolStripMenuItem.Click
        If (plano.isTransparente) Then
            plano.setTransparent(False)
        Else
            plano.setTransparent(True)
        End If
        variacion_en_sistema()
    End Sub
End Class
