Public Class dialogo_ModificadorDeWireframe
    ''' <summary>
    ''' The project whose drawing this dialog edits in place; it must be set before setProyecto
    ''' runs, since every copy and transform reads project.dibujo.
    ''' </summary>
    Public project As Projecto

    ''' <summary>
    ''' A snapshot of the drawing taken by setProyecto. Cancel reads only its line count from it.
    ''' </summary>
    Dim dibujoOriginal As Dibujo_de_direct
    ''' <summary>
    ''' The untransformed snapshot that every preview starts from. Scale, rotation and offset are
    ''' always applied to these stored coordinates, never to the drawing's current ones, so moving a
    ''' control repeatedly does not compound earlier changes.
    ''' </summary>
    Dim dibujoMemoria As Dibujo_de_direct
    ''' <summary>
    ''' Copies line end points and triangle corners, coordinate by coordinate, into freshly created
    ''' Linea and Triangulos objects. The drawing keeps no references to them, so later edits to
    ''' project.dibujo leave the snapshot unchanged. dibujoOriginal must already exist.
    ''' </summary>
    Public Sub copiarDibujo()
        dibujoOriginal.numero_de_lineas = project.dibujo.numero_de_lineas

        ' Lines and triangles are indexed from 1 to their counts, so the target arrays must hold
        ' those indexes.
        For i = 1 To project.dibujo.numero_de_lineas
            dibujoOriginal.linea(i) = New Linea()
            dibujoOriginal.linea(i).p1.x = project.dibujo.linea(i).p1.x
            dibujoOriginal.linea(i).p1.y = project.dibujo.linea(i).p1.y
            dibujoOriginal.linea(i).p1.z = project.dibujo.linea(i).p1.z
            dibujoOriginal.linea(i).p2.x = project.dibujo.linea(i).p2.x
            dibujoOriginal.linea(i).p2.y = project.dibujo.linea(i).p2.y
            dibujoOriginal.linea(i).p2.z = project.dibujo.linea(i).p2.z
        Next i

        dibujoOriginal.mesh.numeroDeTriangulos = project.dibujo.mesh.numeroDeTriangulos
        For i = 1 To project.dibujo.mesh.numeroDeTriangulos
            dibujoOriginal.mesh.tr(i) = New Triangulos()
            For k = 1 To 3
                dibujoOriginal.mesh.tr(i).p(k).x = project.dibujo.mesh.tr(i).p(k).x
                dibujoOriginal.mesh.tr(i).p(k).y = project.dibujo.mesh.tr(i).p(k).y
                dibujoOriginal.mesh.tr(i).p(k).z = project.dibujo.mesh.tr(i).p(k).z
            Next
        Next

    End Sub
    ''' <summary>
    ''' Call once when the dialog opens, before any control handler can fire. It takes two separate
    ''' snapshots of the current drawing, and the preview and Cancel both read from the second one.
    ''' </summary>
    Public Sub setProyecto()
        dibujoOriginal = New Dibujo_de_direct()
        copiarDibujo()

        dibujoMemoria = New Dibujo_de_direct()
        dibujoMemoria.numero_de_lineas = project.dibujo.numero_de_lineas

        For i = 1 To project.dibujo.numero_de_lineas
            dibujoMemoria.linea(i) = New Linea()
            dibujoMemoria.linea(i).p1.x = project.dibujo.linea(i).p1.x
            dibujoMemoria.linea(i).p1.y = project.dibujo.linea(i).p1.y
            dibujoMemoria.linea(i).p1.z = project.dibujo.linea(i).p1.z
            dibujoMemoria.linea(i).p2.x = project.dibujo.linea(i).p2.x
            dibujoMemoria.linea(i).p2.y = project.dibujo.linea(i).p2.y
            dibujoMemoria.linea(i).p2.z = project.dibujo.linea(i).p2.z
        Next i

        dibujoMemoria.mesh.numeroDeTriangulos = project.dibujo.mesh.numeroDeTriangulos
        For i = 1 To project.dibujo.mesh.numeroDeTriangulos
            dibujoMemoria.mesh.tr(i) = New Triangulos()
            For k = 1 To 3
                dibujoMemoria.mesh.tr(i).p(k).x = project.dibujo.mesh.tr(i).p(k).x
                dibujoMemoria.mesh.tr(i).p(k).y = project.dibujo.mesh.tr(i).p(k).y
                dibujoMemoria.mesh.tr(i).p(k).z = project.dibujo.mesh.tr(i).p(k).z
            Next
        Next
    End Sub
    ''' <summary>
    ''' Each transform control recomputes the whole preview. The controles_deshabilitados check
    ''' stops recomputation while actualizarControles is setting values.
    ''' </summary>
    Private Sub jRotacion_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jRotacion.ValueChanged
        If (controles_deshabilitados) Then Exit Sub
        hazLaModificacion()
    End Sub

    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jXdelta.ValueChanged
        If (controles_deshabilitados) Then Exit Sub
        hazLaModificacion()
    End Sub

    ''' <summary>
    ''' Rebuilds the preview in a fixed order: scale about the origin, then rotate about z, then
    ''' translate. Rotation therefore turns the scaled shape about the origin, and the offset is
    ''' added afterwards, so the offset itself is neither scaled nor rotated. For example, x = 3
    ''' with scale 2 becomes 6 before rotation, then gains dx.
    ''' </summary>
    Private Sub hazLaModificacion()
        Dim escala As Double = jEscala.Value

        ' Line ends are read from the snapshot's p1 and p2 but written to vertice1 and vertice2.
        ' Triangle corners are written straight back to p(j).
        For i As Integer = 1 To project.dibujo.numero_de_lineas
            project.dibujo.linea(i).vertice1.x = dibujoMemoria.linea(i).p1.x * escala
            project.dibujo.linea(i).vertice1.y = dibujoMemoria.linea(i).p1.y * escala
            project.dibujo.linea(i).vertice1.z = dibujoMemoria.linea(i).p1.z * escala
            project.dibujo.linea(i).vertice2.x = dibujoMemoria.linea(i).p2.x * escala
            project.dibujo.linea(i).vertice2.y = dibujoMemoria.linea(i).p2.y * escala
            project.dibujo.linea(i).vertice2.z = dibujoMemoria.linea(i).p2.z * escala
        Next i

        For i As Integer = 1 To project.dibujo.mesh.numeroDeTriangulos
            For j As Integer = 1 To 3
                project.dibujo.mesh.tr(i).p(j).x = dibujoMemoria.mesh.tr(i).p(j).x * escala
                project.dibujo.mesh.tr(i).p(j).y = dibujoMemoria.mesh.tr(i).p(j).y * escala
                project.dibujo.mesh.tr(i).p(j).z = dibujoMemoria.mesh.tr(i).p(j).z * escala
            Next
        Next


        ' Rotation works on the already scaled values written above, so it must come after the
        ' scaling loops.
        Dim giro As Double = jRotacion.Value
        For i As Integer = 1 To project.dibujo.numero_de_lineas
            project.dibujo.linea(i).vertice1 = Calculador.rotar_en_z(project.dibujo.linea(i).vertice1, giro)
            project.dibujo.linea(i).vertice2 = Calculador.rotar_en_z(project.dibujo.linea(i).vertice2, giro)
        Next i
        For i As Integer = 1 To project.dibujo.mesh.numeroDeTriangulos
            For j As Integer = 1 To 3
                project.dibujo.mesh.tr(i).p(j) = Calculador.rotar_en_z(project.dibujo.mesh.tr(i).p(j), giro)
            Next
        Next


        ' The offsets are given in the unit scaled by unidad_de_medida. For example, a delta of 2
        ' with unidad_de_medida 10 moves points by 20.
        Dim dx As Double = jXdelta.Value * unidad_de_medida
        Dim dy As Double = jYdelta.Value * unidad_de_medida
        Dim dz As Double = jZdelta.Value * unidad_de_medida

        For i As Integer = 1 To project.dibujo.numero_de_lineas
            project.dibujo.linea(i).vertice1.x = project.dibujo.linea(i).vertice1.x + dx
            project.dibujo.linea(i).vertice2.x = project.dibujo.linea(i).vertice2.x + dx
            project.dibujo.linea(i).vertice1.y = project.dibujo.linea(i).vertice1.y + dy
            project.dibujo.linea(i).vertice2.y = project.dibujo.linea(i).vertice2.y + dy
            project.dibujo.linea(i).vertice1.z = project.dibujo.linea(i).vertice1.z + dz
            project.dibujo.linea(i).vertice2.z = project.dibujo.linea(i).vertice2.z + dz
        Next i
        For i As Integer = 1 To project.dibujo.mesh.numeroDeTriangulos
            For j As Integer = 1 To 3
                project.dibujo.mesh.tr(i).p(j).x = project.dibujo.mesh.tr(i).p(j).x + dx
                project.dibujo.mesh.tr(i).p(j).y = project.dibujo.mesh.tr(i).p(j).y + dy
                project.dibujo.mesh.tr(i).p(j).z = project.dibujo.mesh.tr(i).p(j).z + dz
            Next
        Next

        ' Runs only after all vertices hold their final values, then the system is notified so the
        ' change shows.
        project.dibujo.actualizarPuntos()
        Manejador.variacion_en_sistema(False)
    End Sub
    Private Sub NumericUpDown3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jEscala.ValueChanged
        If (controles_deshabilitados) Then Exit Sub
        hazLaModificacion()
    End Sub

    ''' <summary>
    ''' Puts the snapshot's coordinates back into both the p1/p2 and vertice fields of each line and
    ''' into each triangle corner, then closes the dialog. Everything any preview wrote is
    ''' overwritten.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        'CANCELAR
        For i As Integer = 1 To dibujoOriginal.numero_de_lineas
            project.dibujo.linea(i).p1.x = dibujoMemoria.linea(i).p1.x
            project.dibujo.linea(i).p1.y = dibujoMemoria.linea(i).p1.y
            project.dibujo.linea(i).p1.z = dibujoMemoria.linea(i).p1.z
            project.dibujo.linea(i).p2.x = dibujoMemoria.linea(i).p2.x
            project.dibujo.linea(i).p2.y = dibujoMemoria.linea(i).p2.y
            project.dibujo.linea(i).p2.z = dibujoMemoria.linea(i).p2.z
            ' The preview moved the local ends too, from the same snapshot.
            project.dibujo.linea(i).vertice1.setPoint3d(dibujoMemoria.linea(i).p1)
            project.dibujo.linea(i).vertice2.setPoint3d(dibujoMemoria.linea(i).p2)
        Next i
        For i As Integer = 1 To project.dibujo.mesh.numeroDeTriangulos
            For j As Integer = 1 To 3
                project.dibujo.mesh.tr(i).p(j).x = dibujoMemoria.mesh.tr(i).p(j).x
                project.dibujo.mesh.tr(i).p(j).y = dibujoMemoria.mesh.tr(i).p(j).y
                project.dibujo.mesh.tr(i).p(j).z = dibujoMemoria.mesh.tr(i).p(j).z
            Next
        Next

        Manejador.variacion_en_sistema(False)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Keeps the transformed coordinates already written by the last preview. No snapshot is
    ''' restored before the dialog closes.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'Apply
        project.dibujo.actualizarPuntos()
        Manejador.variacion_en_sistema(False)
        Me.Close()
    End Sub

    Private Sub jYdelta_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jYdelta.ValueChanged
        hazLaModificacion()
    End Sub

    Private Sub jZdelta_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jZdelta.ValueChanged
        hazLaModificacion()
    End Sub

    ''' <summary>
    ''' Sets the scale so that a length measured in the drawing becomes the required length.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If jMeasured.Value <= 0 Then Exit Sub
        ' The scale that makes a measured length match the required one, e.g. required 5 and
        ' measured 2 give 2.5. The guard above excludes division by zero and negative scales. A
        ' result outside jEscala's range of 0.01 to 1000 is not applied.
        Dim escala As Double = jRequired.Value / jMeasured.Value
        If escala < jEscala.Minimum Or escala > jEscala.Maximum Then Exit Sub
        ' Setting the value raises jEscala.ValueChanged, which redraws the preview with the new
        ' scale unless controls are disabled.
        jEscala.Value = escala
    End Sub

    ''' <summary>
    ''' Keeps the transparency ratio between 10 and 100. An out-of-range value is replaced by the
    ''' limit, which raises this handler again. That second call applies the limit, so a value of 5
    ''' ends up applied as 10.
    ''' </summary>
    Private Sub NumericUpDown1_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jTransparencyRatio.ValueChanged
        If (controles_deshabilitados) Then Exit Sub
        Dim ratio As Integer = jTransparencyRatio.Value
        If (ratio < 10) Then
            jTransparencyRatio.Value = 10
            Exit Sub
        End If
        If (ratio > 100) Then
            jTransparencyRatio.Value = 100
            Exit Sub
        End If
        acceso.project.dibujo.mesh.setTransparencia(ratio)
        Me.variacion_en_sistema()
    End Sub
    ''' <summary>
    ''' Tells the system the drawing changed; the False argument is passed on unchanged.
    ''' </summary>
    Private Sub variacion_en_sistema()
        Manejador.variacion_en_sistema(False)
    End Sub
    ''' <summary>
    ''' Copies the drawing's display state into the checkboxes and the transparency box. The flag is
    ''' raised so these assignments do not fire their handlers and write back to the drawing. The
    ''' earlier value is restored rather than cleared, so a caller that had already disabled the
    ''' controls keeps them disabled.
    ''' </summary>
    Public Sub actualizarControles()
        Dim previo = controles_deshabilitados
        controles_deshabilitados = True
        jShowWireframe.Checked = project.dibujo.isOn()
        jShowFaces.Checked = project.dibujo.mesh.isOn()
        jShowFaceColorCheckbox.Checked = project.dibujo.mesh.isShowingFaceOwnColor()
        jTransparencyRatio.Value = project.dibujo.mesh.getTransparencia()
        controles_deshabilitados = previo
    End Sub

    ''' <summary>
    ''' The display toggles act immediately on the drawing and its mesh. They do not depend on the
    ''' transform snapshot, and Cancel does not undo them.
    ''' </summary>
    Private Sub jShowWireframe_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jShowWireframe.CheckedChanged
        If (controles_deshabilitados) Then Exit Sub
        project.dibujo.setOn(jShowWireframe.Checked)
        Me.variacion_en_sistema()
    End Sub

    Private Sub jShowFaces_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jShowFaces.CheckedChanged
        If (controles_deshabilitados) Then Exit Sub
        project.dibujo.mesh.setOn(jShowFaces.Checked)
        Me.variacion_en_sistema()
    End Sub

    Private Sub jShowFaceColorCheckbox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jShowFaceColorCheckbox.CheckedChanged
        If (controles_deshabilitados) Then Exit Sub
        project.dibujo.mesh.setShowFaceOwnColor(jShowFaceColorCheckbox.Checked)
        Me.variacion_en_sistema()
    End Sub

    ''' <summary>
    ''' Reports the current line and triangle counts.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        MsgBox("Lines: " & project.dibujo.numero_de_lineas & " - Faces: " & project.dibujo.mesh.numeroDeTriangulos)
    End Sub
End Class
