''' <summary>
''' Checks that converting 1000 Hz to an ISO band index and back gives exactly 1000 again, once
''' Constantes is initialised.
''' </summary>
Public Class ConstantesTests
    <Fact>
    Public Sub IsoBandsRoundTripBetweenFrequencyAndIndex()
        Constantes.inicializar()
        Dim indice As Integer = Constantes.get_numero_de_frecuencia_iso(1000)
        Assert.Equal(1000.0, CDbl(Constantes.get_frecuencia_iso(indice)))
    End Sub
End Class
