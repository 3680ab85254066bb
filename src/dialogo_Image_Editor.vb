''' <summary>
''' A dialog for placing a background image, held in textura, under the project's sound field, shown
''' live in an OpenGL view that inicializar creates. Each control handler returns early while
''' controles_deshabilitados is set, otherwise writes its value into textura, rebuilds its points
''' and calls variacionEnElSistema to repaint and record the change. textura must be assigned before
''' actualizarControles or any handler runs. Rescaling takes three steps: Button3 enters floor-point
''' picking, Button4 reads the measured distance, and Button5 scales the width by required over
''' measured.
''' </summary>
Public Class dialogo_Image_Editor

    Public textura As WireframeParaTextura
    Public soundfield As SoundField_Open_Gl


    Private Sub jX_ValueChanged(sender As Object, e As EventArgs) Handles jX.ValueChanged
        If controles_deshabilitados Then Return
        ' The control shows display units, so the value is multiplied by unidad_de_medida to get
        ' the stored coordinate, and actualizarControles divides it back.
        textura.ubicacion.x = System.Convert.ToDouble(jX.Value) * unidad_de_medida
        textura.actualizarPuntos()
        variacionEnElSistema()
    End Sub
    Public Sub actualizarControles()

        Dim previo As Boolean = controles_deshabilitados
        ' Assigning control values raises their ValueChanged handlers, which would write the same
        ' values back into textura. The previous flag is restored at the end rather than cleared,
        ' so a caller that already set it keeps it set.
        controles_deshabilitados = True

        jShowImage.Checked = textura.estado
        jX.Value = textura.ubicacion.x / unidad_de_medida
        jY.Value = textura.ubicacion.y / unidad_de_medida
        jRotacion.Value = textura.rotacion
        jTransparencyRatio.Value = transparencyRatio_forAudiences
        controles_deshabilitados = previo
    End Sub

    ''' <summary>
    ''' Invalidate queues a repaint and Refresh forces it now, so the image moves while the control
    ''' is still being changed.
    ''' </summary>
    Private Sub variacionEnElSistema()
        soundfield.Invalidate()
        soundfield.Refresh()
        variacion_en_sistema(False)
    End Sub
    Private Sub jY_ValueChanged(sender As Object, e As EventArgs) Handles jY.ValueChanged
        If controles_deshabilitados Then Return
        textura.ubicacion.y = System.Convert.ToDouble(jY.Value) * unidad_de_medida
        textura.actualizarPuntos()
        variacionEnElSistema()

    End Sub

    ''' <summary>
    ''' No Handles clause is attached, and after the guard nothing runs.
    ''' </summary>
    Private Sub jZ_ValueChanged(sender As Object, e As EventArgs)
        If controles_deshabilitados Then Return

    End Sub

    ''' <summary>
    ''' Not attached to any control; it rebuilds points without reading a scale value.
    ''' </summary>
    Private Sub jEscala_ValueChanged(sender As Object, e As EventArgs)
        If controles_deshabilitados Then Return
        textura.actualizarPuntos()
        variacionEnElSistema()

    End Sub

    Private Sub jRotacion_ValueChanged(sender As Object, e As EventArgs) Handles jRotacion.ValueChanged
        If controles_deshabilitados Then Return
        textura.rotacion = System.Convert.ToDouble(jRotacion.Value)
        textura.actualizarPuntos()
        variacionEnElSistema()

    End Sub

    Private Sub ModificadorDeTextura_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' soundfield is created only here, so this must run before any button or control handler that
    ''' uses it.
    ''' </summary>
    Public Sub inicializar()

        soundfield = New SoundField_Open_Gl
        soundfield.Width = 550
        soundfield.Height = 400

        soundfield.recibe_projecto(acceso.project)
        soundfield.Location = New Point(300, 10)
        soundfield.Parent = Me

        Me.Width = 900
        Me.Height = 500

        soundfield.display()

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Panel2.Visible = True
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        soundfield.setModoDeTrabajo(SoundField_Open_Gl.MODO_NORMAL)
        soundfield.Invalidate()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        soundfield.setModoDeTrabajo(SoundField_Open_Gl.MODO_SELECCIONA_PUNTO_EN_PISO)
        soundfield.Invalidate()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click


        ' Zero means no pair of floor points has been measured yet.
        If datosModoPuntoPiso.ultimaDistanciaMedida = 0 Then
            MsgBox("Click 2 points of known distance")
            Return
        End If
        Dim distanciaEnUnidades As Double = datosModoPuntoPiso.ultimaDistanciaMedida / unidad_de_medida
        ' Rounds to two decimals, so 3.14159 units becomes 3.14.
        distanciaEnUnidades = Math.Round(distanciaEnUnidades * 100) / 100
        NumericUpDown1.Value = distanciaEnUnidades
        NumericUpDown2.Value = distanciaEnUnidades
        Panel3.Visible = True
        NumericUpDown2.Focus()

    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click

        Dim medida_actual As Double = System.Convert.ToDouble(NumericUpDown1.Value) * unidad_de_medida
        Dim medida_requerida As Double = System.Convert.ToDouble(NumericUpDown2.Value) * unidad_de_medida
        ' Width scales by required over measured: width 400, measured 2.00 and required 3.00 gives
        ' 400 × 3 / 2 = 600. Both values are multiplied by unidad_de_medida, so the factor cancels
        ' in the ratio.
        Dim nuevoAncho As Double = textura.ancho * medida_requerida / medida_actual

        textura.ancho = nuevoAncho
        textura.actualizarPuntos()
        soundfield.setModoDeTrabajo(SoundField_Open_Gl.MODO_NORMAL)
        soundfield.Invalidate()
        ' Clearing the measurement makes Button4 ask for two new points before another rescale.
        datosModoPuntoPiso.reset()
        actualizarControles()
        Panel2.Visible = False
        Panel3.Visible = False

        variacion_en_sistema(False)
    End Sub

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        If coverCheckbox.Checked Then
            ' plano(1) is fitted to the image only when its width and length are both below the
            ' audience maxima.
            If textura.ancho < Superficie_de_audiencia.maximoAncho And textura.largo < Superficie_de_audiencia.maximoL Then
                project.plano(1).adaptateATextura(textura)
                actualiza_controles_audiencias()
            Else
                MsgBox("The area to cover is too big. Place several audiences over the image manually.")
            End If

        End If
        variacion_en_sistema(False)
        Me.Close()
    End Sub

    Private Sub jShowImage_CheckedChanged(sender As Object, e As EventArgs) Handles jShowImage.CheckedChanged
        If controles_deshabilitados Then Return
        textura.estado = jShowImage.Checked
        textura.actualizarPuntos()
        variacionEnElSistema()
    End Sub

    Private Sub NumericUpDown2_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown2.ValueChanged
        ' Only warns; the zero stays in the control.
        If NumericUpDown2.Value = 0 Then
            MsgBox("Error. Distance can`t be 0")
        End If
    End Sub


    Private Sub jTransparencyRatio_ValueChanged(sender As Object, e As EventArgs) Handles jTransparencyRatio.ValueChanged
        If controles_deshabilitados Then Return
        Dim valor As Integer = System.Convert.ToInt32(jTransparencyRatio.Value)
        ' An out-of-range value is replaced by its bound and the handler returns; that assignment
        ' raises this handler again, which stores the clamped value.
        If valor < 10 Then
            jTransparencyRatio.Value = 10
            Return
        End If
        If valor > 100 Then
            jTransparencyRatio.Value = 100
            Return

        End If
        transparencyRatio_forAudiences = valor
        variacion_en_sistema(False)

    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        ' The dialog is hidden rather than closed, so it keeps its state.
        project.textura.texturaIsCargada = False
        variacion_en_sistema(False)
        Me.Visible = False
    End Sub
End Class
