''' <summary>
''' Dialog that reports speaker weights in kilograms and pounds, both rounded to one decimal.
''' inicializar must run first, since it sets project from acceso and fills the model combo. The
''' button sums the weights of the project's authorized speakers, and picking a model in the combo
''' shows that model's own weight.
''' </summary>
Public Class Dialogo_pesos
    Dim project As Projecto

    Public Sub inicializar()
        project = acceso.project

        jComboModelos.Items.Clear()
        ' Takes models from index 1 and leaves out the last Models.NUMERO_DE_SPEAKERS_OCULTOS
        ' entries.
        For i As Integer = 1 To Models.numero_de_modelos_speaker - Models.NUMERO_DE_SPEAKERS_OCULTOS
            jComboModelos.Items.Add(Models.speakerModel(i).getName())
        Next

    End Sub

    Public Sub calculaYMuestraPesoTotal()

        Dim pesoLibras As Double
        Dim pesoKilosRedondeado As Double

        Dim pesoKilos As Double = 0
        ' Runs before the loop, which reads each speaker's autorizado flag.
        project.autorizacionDeCajas()

        For i = 1 To project.numeroDeSpeakers
            If project.speaker(i).autorizado Then
                pesoKilos += project.speaker(i).modelo.getPesoKg()
            End If
        Next i


        ' convierto a libras y redondeo
        pesoKilosRedondeado = Math.Round(pesoKilos * 10) / 10
        ' Pounds come from the unrounded kilos: for example, 12.34 kg shows as 12.3 kg, and 12.34
        ' × 2.205 = 27.2097 shows as 27.2 lb.
        pesoLibras = Math.Round(pesoKilos * 2.205 * 10) / 10
        ' The Double is converted to text implicitly.
        jPesoTotalKilos.Text = pesoKilosRedondeado
        jPesoTotalLibras.Text = pesoLibras
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        calculaYMuestraPesoTotal()
    End Sub

    Private Sub jComboModelos_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jComboModelos.SelectedIndexChanged
        Dim modelo As Model
        Dim nombre As String
        Dim pesoKg As Double
        Dim pesoKgRedondeado As Double
        Dim pesoLbs As Double
        ' Selection changes are ignored while Config.controles_deshabilitados is set.
        If (Config.controles_deshabilitados) Then Exit Sub
        nombre = jComboModelos.Text

        modelo = Models.getModelByName(nombre)

        pesoKg = modelo.getPesoKg()

        pesoKgRedondeado = Math.Round(pesoKg * 10) / 10
        ' Uses the same one-decimal rounding and 2.205 factor as the total.
        pesoLbs = Math.Round(pesoKg * 2.205 * 10) / 10

        jPesoUnitarioKg.Text = pesoKgRedondeado
        jPesoUnitarioLb.Text = pesoLbs
    End Sub

End Class
