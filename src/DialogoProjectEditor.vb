''' <summary>
''' Moves the whole project scene by one fixed step along a single axis, with one button for each
''' direction of X, Y and Z. The step is scaled by three mutually exclusive speed checkboxes and by
''' Config.unidad_de_medida. inicializar must run before any button is pressed, because project
''' stays Nothing until then. Each move shifts speakers, planes and microphones that are on, every
''' drawing line and mesh triangle, and a loaded texture. It then reports the change to Manejador
''' and refreshes Controles.
''' </summary>
Public Class DialogoProjectEditor
    ''' <summary>
    ''' Reference taken from acceso.project in inicializar and used by every move.
    ''' </summary>
    Dim project As Projecto
    Public Sub inicializar()
        project = acceso.project
    End Sub
    Private Sub CheckBox3_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles jFast.CheckedChanged
        ' Setting Checked below raises the other checkboxes' handlers, and this shared flag makes
        ' those nested calls exit at once instead of cascading.
        If Config.controles_deshabilitados Then Exit Sub
        Config.controles_deshabilitados = True
        If jFast.Checked Then
            jSlow.Checked = False
            jNormal.Checked = False
            jFast.Checked = True
        Else
            jSlow.Checked = False
            jNormal.Checked = True
            jFast.Checked = False
        End If
        Config.controles_deshabilitados = False
    End Sub


    ''' <summary>
    ''' Button1 and Button2 move along X by +1 and -1 steps.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        modificaElProjecto(1.0, 0.0, 0.0)
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        modificaElProjecto(-1.0, 0.0, 0.0)
    End Sub

    Private Sub modificaElProjecto(x As Double, y As Double, z As Double)

        ' Normal speed is 1.0, slow is 0.1 and fast is 5.0. For example, Button2 with fast checked
        ' and a unit of u gives rota_x = -1 × 5 × u = -5u, while rota_y and rota_z stay 0.
        Dim escalamiento As Double = 1.0

        'Grado de cambio
        If jSlow.Checked Then escalamiento = 0.1
        If jFast.Checked Then escalamiento = 5.0

        Dim rota_x As Double = x * escalamiento * Config.unidad_de_medida
        Dim rota_y As Double = y * escalamiento * Config.unidad_de_medida
        Dim rota_z As Double = z * escalamiento * Config.unidad_de_medida

        'MODIFICA LA POSICION DE LOS speakerS
        For i = 1 To project.numeroDeSpeakers
            ' Speakers that are off keep their old position.
            If project.speaker(i).isOn Then
                project.speaker(i).forma.setUbicacion_X(project.speaker(i).forma.getUbicacionX + rota_x)
                project.speaker(i).forma.setUbicacion_Y(project.speaker(i).forma.getUbicacionY + rota_y)
                project.speaker(i).forma.setUbicacion_Z(project.speaker(i).forma.getUbicacionZ + rota_z)
                ' Called once per speaker, after all three setters, so it sees the complete new
                ' location.
                project.speaker(i).forma.actualizar_puntos()
            End If
        Next

        'actualiza los planos
        For i = 1 To project.numeroDePlanos
            If project.plano(i).isOn Then
                project.plano(i).setUbicacion_X(project.plano(i).ubicacion.x + rota_x)
                project.plano(i).setUbicacion_Y(project.plano(i).ubicacion.y + rota_y)
                project.plano(i).setUbicacion_Z(project.plano(i).ubicacion.z + rota_z)
                project.plano(i).actualizar_puntos()
            End If
        Next

        'modifica las posiciones de los micrófonos
        For i = 1 To project.numeroDeMics
            If project.mic(i).isOn Then
                ' Only the microphone image location is shifted, and no refresh call follows it
                ' here.
                project.mic(i).image.setUbicacion_X(project.mic(i).image.ubicacion.x + rota_x)
                project.mic(i).image.setUbicacion_Y(project.mic(i).image.ubicacion.y + rota_y)
                project.mic(i).image.setUbicacion_Z(project.mic(i).image.ubicacion.z + rota_z)
            End If
        Next

        'Modifica las líneas del dibujo
        For n = 1 To project.dibujo.numero_de_lineas
            ' Drawing lines are moved without any on check. Both vertices get the same offset, so
            ' each line keeps its length and direction.
            project.dibujo.linea(n).vertice1.x = project.dibujo.linea(n).vertice1.x + rota_x
            project.dibujo.linea(n).vertice1.y = project.dibujo.linea(n).vertice1.y + rota_y
            project.dibujo.linea(n).vertice1.z = project.dibujo.linea(n).vertice1.z + rota_z

            project.dibujo.linea(n).vertice2.x = project.dibujo.linea(n).vertice2.x + rota_x
            project.dibujo.linea(n).vertice2.y = project.dibujo.linea(n).vertice2.y + rota_y
            project.dibujo.linea(n).vertice2.z = project.dibujo.linea(n).vertice2.z + rota_z

        Next
        'modifica los triangulos del mesh
        Dim mesh As MeshDirect = project.dibujo.mesh
        ' All three vertices of each triangle get the same offset, so the mesh is translated
        ' rigidly.
        For n = 1 To mesh.numeroDeTriangulos
            mesh.tr(n).p(1).x = mesh.tr(n).p(1).x + rota_x
            mesh.tr(n).p(1).y = mesh.tr(n).p(1).y + rota_y
            mesh.tr(n).p(1).z = mesh.tr(n).p(1).z + rota_z

            mesh.tr(n).p(2).x = mesh.tr(n).p(2).x + rota_x
            mesh.tr(n).p(2).y = mesh.tr(n).p(2).y + rota_y
            mesh.tr(n).p(2).z = mesh.tr(n).p(2).z + rota_z

            mesh.tr(n).p(3).x = mesh.tr(n).p(3).x + rota_x
            mesh.tr(n).p(3).y = mesh.tr(n).p(3).y + rota_y
            mesh.tr(n).p(3).z = mesh.tr(n).p(3).z + rota_z
        Next


        ' Called once, after both the lines and the mesh have been shifted.
        project.dibujo.actualizarPuntos()

        ' The texture moves only when one is loaded.
        If project.textura.texturaIsCargada Then
            project.textura.ubicacion.setX(project.textura.ubicacion.x + rota_x)
            project.textura.ubicacion.setY(project.textura.ubicacion.y + rota_y)
            project.textura.ubicacion.setZ(project.textura.ubicacion.z + rota_z)
            project.textura.actualizarPuntos()
        End If

        ' The system is notified only after all geometry has moved, and the controls are refreshed
        ' last.
        variacionEnSistema()

        Controles.actualiza_controles()
    End Sub
    Private Sub variacionEnSistema()
        ' Always passes False for this editor's moves.
        Manejador.variacion_en_sistema(False)
    End Sub
    ''' <summary>
    ''' Same guard pattern as the fast handler: clearing slow falls back to normal.
    ''' </summary>
    Private Sub jSlow_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles jSlow.CheckedChanged
        If Config.controles_deshabilitados Then Exit Sub
        Config.controles_deshabilitados = True
        If jSlow.Checked Then
            jSlow.Checked = True
            jNormal.Checked = False
            jFast.Checked = False
        Else
            jSlow.Checked = False
            jNormal.Checked = True
            jFast.Checked = False
        End If
        Config.controles_deshabilitados = False
    End Sub

    Private Sub jNormal_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles jNormal.CheckedChanged
        If Config.controles_deshabilitados Then Exit Sub
        Config.controles_deshabilitados = True
        ' Both branches end with normal checked, so normal cannot be cleared directly, only by
        ' checking slow or fast.
        If jNormal.Checked Then
            jSlow.Checked = False
            jNormal.Checked = True
            jFast.Checked = False
        Else
            jSlow.Checked = False
            jNormal.Checked = True
            jFast.Checked = False
        End If
        Config.controles_deshabilitados = False
    End Sub

    ''' <summary>
    ''' Button4 and Button3 move along Y by -1 and +1 steps.
    ''' </summary>
    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        modificaElProjecto(0.0, -1.0, 0.0)
    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        modificaElProjecto(0.0, 1.0, 0.0)
    End Sub

    ''' <summary>
    ''' Button6 and Button5 move along Z by -1 and +1 steps.
    ''' </summary>
    Private Sub Button6_Click(sender As System.Object, e As System.EventArgs) Handles Button6.Click
        modificaElProjecto(0.0, 0.0, -1.0)
    End Sub

    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click
        modificaElProjecto(0.0, 0.0, 1.0)
    End Sub
End Class
