''' <summary>
''' Lists the project's authorized speakers with their prices and totals them, then adds the cost of
''' the extra amplifiers set in six numeric inputs. inicialiar must run before actualizarControles,
''' because it fills the numericUpDownAmplificadores slots 1 to 6 that actualizarControles writes
''' into. Editing any of those inputs stores the new count in project.numeroDeAmps under the
''' control's Tag and rebuilds both text boxes. The shared Config.controles_deshabilitados flag
''' keeps the dialog's own value writes from re-entering the change handler.
''' </summary>
Public Class Dialogo_Precios
    Public project As Projecto = Acceso.project
    ''' <summary>
    ''' Seven slots, indexed 0 to 6; slot 0 is never filled, so indices 1 to 6 line up with
    ''' amplifier model numbers.
    ''' </summary>
    Public numericUpDownAmplificadores(6) As NumericUpDown

    Public Sub actualizarControles2sdf()
        Dim precioTotal As Double = project.getPrecioTotal()
        Dim pesoTotal As Double = project.getPesoTotal()
        Dim pesoTotal_ton As Double = pesoTotal / 1000D
        pesoTotal = Math.Round(pesoTotal * 10D) / 10D
        ' Tons come from the unrounded kilograms, e.g. 1234.56 kg shows as 1234.6 kg and 1.23 Ton.
        pesoTotal_ton = Math.Round(pesoTotal_ton * 100D) / 100D
        Dim text6 As String = "Total MRSP cost : " & CStr(precioTotal) & " USD" & vbCrLf
        text6 = text6 & ("Total weight (kg) : " & CStr(pesoTotal) & vbCrLf)
        text6 = text6 & ("Total weight (Ton) : " & CStr(pesoTotal_ton))
        Me.TextBox1.Text = text6
    End Sub

    Public Sub actualizarControles()
        Dim tmp As Boolean = Config.controles_deshabilitados
        ' The flag is set here so the Value writes below do not fire the change handler again. The
        ' saved value is restored at the end rather than False, so an outer caller that had
        ' already set it keeps it.
        Config.controles_deshabilitados = True

        Dim model As Model
        Dim tabulador1 As String = vbTab 'semiindentación
        Dim salto As String = vbCrLf
        Dim text1 As String = "Spk nº" & tabulador1 & "Model" & tabulador1 & tabulador1 & "MSRP(USD)" & salto
        Dim numbero As Double
        Dim precio As Double

        text1 = text1 & salto
        numbero = 0
        ' Called before the loop reads each speaker's autorizado flag.
        project.autorizacionDeCajas()

        For i As Integer = 1 To project.numeroDeSpeakers

            If project.speaker(i).autorizado Then

                model = project.speaker(i).getModel()
                ' These four names get a single tab before the price and the rest get two, so the
                ' price column lines up.
                If (model.getName().Equals("TH212 End") Or model.getName().Equals("TH212 Side") Or model.getName().Equals("TH115 MINI") Or model.getName().Equals("SH MICRO")) Then
                    text1 = text1 & i & tabulador1 & model.getName() & tabulador1 & model.getPrecio() & salto
                    numbero = numbero + model.getPrecio()
                Else
                    ' Omni speakers are left out of both the list and the total.
                    If model.getName().Equals("Omni") Then Continue For
                    text1 = text1 & i & tabulador1 & model.getName() & tabulador1 & tabulador1 & model.getPrecio() & salto
                    numbero = numbero + model.getPrecio()
                End If


            End If

        Next

        text1 = text1 & salto
        text1 += "Total:" & tabulador1 & tabulador1 & tabulador1 & numbero
        TextBox1.Text = text1

        For i As Integer = 1 To Models.numeroDeModelosAmplificador
            numericUpDownAmplificadores(i).Value = project.numeroDeAmps(i)
        Next

        precio = 0
        For i As Integer = 1 To Models.numeroDeModelosAmplificador
            ' Cost is the sum of count times unit price, e.g. 2 of model 1 at 500 plus 1 of model
            ' 3 at 800 gives 1800.
            precio = precio + project.numeroDeAmps(i) * Models.amplifierModel(i).precio
        Next

        Dim extraAmpsStr As String = "Extra Amps total: " & precio
        ' E.g. speakers at 3000 plus amplifiers at 1800 give 4800.
        Dim totalPrice As Double = numbero + precio
        extraAmpsStr += vbCrLf & "Project total (USD): " & totalPrice
        totalConAmps.Text = extraAmpsStr

        Config.controles_deshabilitados = tmp
    End Sub

    Public Sub inicialiar()
        numericUpDownAmplificadores(1) = NumericUpDown1
        numericUpDownAmplificadores(2) = NumericUpDown2
        numericUpDownAmplificadores(3) = NumericUpDown3
        numericUpDownAmplificadores(4) = NumericUpDown4
        numericUpDownAmplificadores(5) = NumericUpDown5
        numericUpDownAmplificadores(6) = NumericUpDown6

        ComboBox1.Text = Models.amplifierModel(1).nombre
        ComboBox2.Text = Models.amplifierModel(2).nombre
        ComboBox3.Text = Models.amplifierModel(3).nombre
        ComboBox4.Text = Models.amplifierModel(4).nombre
        ComboBox5.Text = Models.amplifierModel(5).nombre
        ComboBox6.Text = Models.amplifierModel(6).nombre
    End Sub

    Private Sub mostrarTodosLosModelos()
        Dim model As Model
        Dim tabulador1 As String = vbTab 'semiindentación
        Dim salto As String = vbCrLf
        Dim text1 As String = "Spk nº" & tabulador1 & "Model" & tabulador1 & "MSRP(USD)" & salto
        Dim numbero As Double

        text1 = text1 & salto
        numbero = 0
        project.autorizacionDeCajas()

        ' Lists catalog models, not project speakers, and shows no total. With 20 models and 3
        ' hidden, this shows indices 1 to 16.
        For i As Integer = 1 To Models.numero_de_modelos_speaker - 1 - Models.NUMERO_DE_SPEAKERS_OCULTOS

            model = Models.speakerModel(i)

            If (model.getName().Equals("TH212 End") Or model.getName().Equals("TH212 Side") Or model.getName().Equals("TH115 MINI") Or model.getName().Equals("SH MICRO")) Then
                text1 = text1 & i & tabulador1 & model.getName() & tabulador1 & model.getPrecio() & salto
            Else
                text1 = text1 & i & tabulador1 & model.getName() & tabulador1 & tabulador1 & model.getPrecio() & salto
            End If
        Next
        Me.TextBox1.Text = text1
    End Sub

    Private Sub Dialogo_Precios_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged, NumericUpDown2.ValueChanged, NumericUpDown3.ValueChanged, NumericUpDown4.ValueChanged, NumericUpDown5.ValueChanged, NumericUpDown6.ValueChanged
        If Config.controles_deshabilitados Then Return
        ' The Tag is read late-bound from the sender and must hold that control's amplifier index,
        ' 1 to 6.
        Dim indice As Integer = sender.tag
        project.numeroDeAmps(indice) = sender.value
        actualizarControles()
    End Sub
End Class
