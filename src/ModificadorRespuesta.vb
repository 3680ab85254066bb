''' <summary>
''' A form that edits the first speaker's model: one reduction value per frequency band through
''' thirty numeric controls, plus a maximum SPL. inicializar takes the model from the project, fills
''' the array n so that n(k) is NumericUpDownk, then loads the controls with actualizarControles.
''' Each user edit goes into the model and then calls variacion_en_sistema(False). The shared flag
''' controles_deshabilitados is set while the form fills its own controls, so the handlers ignore
''' those changes. Button2 saves the model as a text file.
''' </summary>
Public Class ModificadorRespuesta
    Public model As Model
    Public project As Projecto
    Public n(31) As NumericUpDown
    Public Sub actualizarControles()
        ' Without the flag, each assignment below would fire a ValueChanged handler that writes
        ' the value back to the model and calls variacion_en_sistema. It must be cleared at the
        ' end, or later user edits are ignored.
        controles_deshabilitados = True
        ' Band Fi goes to control n(Fi), so inicializar must fill n first, or n(Fi) is Nothing.
        For Fi = 1 To 30
            n(Fi).Value = model.reduccion_frecuencia(Fi)
        Next
        max.Value = model.getMaxSpl
        controles_deshabilitados = False
    End Sub
    ''' <summary>
    ''' Reloads every control from the model's current values.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        actualizarControles()
    End Sub
    Public Sub inicializar()
        project = acceso.project
        model = project.speaker(1).modelo
        For Fi = 1 To 30
            n(Fi) = New NumericUpDown

        Next
        ' This index order is what lets actualizarControles match band Fi to NumericUpDownFi.
        n(1) = NumericUpDown1
        n(2) = NumericUpDown2
        n(3) = NumericUpDown3
        n(4) = NumericUpDown4
        n(5) = NumericUpDown5
        n(6) = NumericUpDown6
        n(7) = NumericUpDown7
        n(8) = NumericUpDown8
        n(9) = NumericUpDown9
        n(10) = NumericUpDown10
        n(11) = NumericUpDown11
        n(12) = NumericUpDown12
        n(13) = NumericUpDown13
        n(14) = NumericUpDown14
        n(15) = NumericUpDown15
        n(16) = NumericUpDown16
        n(17) = NumericUpDown17
        n(18) = NumericUpDown18
        n(19) = NumericUpDown19
        n(20) = NumericUpDown20
        n(21) = NumericUpDown21
        n(22) = NumericUpDown22
        n(23) = NumericUpDown23
        n(24) = NumericUpDown24
        n(25) = NumericUpDown25
        n(26) = NumericUpDown26
        n(27) = NumericUpDown27
        n(28) = NumericUpDown28
        n(29) = NumericUpDown29
        n(30) = NumericUpDown30

        ' Runs only after n is complete, because actualizarControles reads every entry.
        actualizarControles()
    End Sub
    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown7.ValueChanged, NumericUpDown8.ValueChanged, NumericUpDown9.ValueChanged, NumericUpDown10.ValueChanged, NumericUpDown11.ValueChanged, NumericUpDown12.ValueChanged, NumericUpDown13.ValueChanged, NumericUpDown14.ValueChanged, NumericUpDown15.ValueChanged, NumericUpDown16.ValueChanged, NumericUpDown17.ValueChanged, NumericUpDown18.ValueChanged, NumericUpDown19.ValueChanged, NumericUpDown20.ValueChanged, NumericUpDown5.ValueChanged, NumericUpDown21.ValueChanged, NumericUpDown22.ValueChanged, NumericUpDown23.ValueChanged, NumericUpDown24.ValueChanged, NumericUpDown25.ValueChanged, NumericUpDown26.ValueChanged, NumericUpDown27.ValueChanged, NumericUpDown28.ValueChanged, NumericUpDown29.ValueChanged, NumericUpDown30.ValueChanged, NumericUpDown6.ValueChanged, NumericUpDown4.ValueChanged, NumericUpDown3.ValueChanged, NumericUpDown2.ValueChanged, NumericUpDown1.ValueChanged
        If controles_deshabilitados Then Return
        ' The band number comes from the control's Tag, not from its place in n. For example, if
        ' NumericUpDown7 has Tag 7, its edits go to reduccion_frecuencia(7).
        Dim p = CInt(sender.tag)

        ' sender is typed Object, so value is resolved at run time.
        model.reduccion_frecuencia(p) = sender.value
        variacion_en_sistema(False)
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim saveMyFile As New SaveFileDialog()
        ' Cancelling the dialog writes nothing.
        If saveMyFile.ShowDialog() <> DialogResult.OK Then Return

        ' The writer owns the stream from OpenFile, and the Finally block closes it even if a
        ' write throws.
        Dim SW As New System.IO.StreamWriter(saveMyFile.OpenFile)
        Try
            SW.WriteLine(System.Convert.ToString(model.getMaxSpl, System.Globalization.CultureInfo.InvariantCulture))
            ' The file holds max SPL, then bands 1 to 31, then the pattern band by band over K 0–36
            ' and L 0–72: 1 + 31 + 31×37×73 = 83,763 lines, with a dot as the decimal separator,
            ' as Val reads them back.
            For F= 1 To 31
                SW.WriteLine(System.Convert.ToString(model.reduccion_frecuencia(F), System.Globalization.CultureInfo.InvariantCulture))
            Next
            For F= 1 To 31
                ' The order is band, then K, then L, with L innermost; a reader must use the same
                ' order.
                For K= 0 To 36
                    For L= 0 To 72
                        SW.WriteLine(System.Convert.ToString(model.patron(F, K, L), System.Globalization.CultureInfo.InvariantCulture))
                    Next
                Next
            Next
        Finally
            SW.Close()
            SW.Dispose()
        End Try
    End Sub
    Private Sub max_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles max.ValueChanged
        If controles_deshabilitados Then Return
        ' Works like the band handler, but for the single maximum SPL value.
        model.setMaxSpl(sender.Value)
        variacion_en_sistema(False)
    End Sub
End Class
