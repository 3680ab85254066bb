''' <summary>
''' Shared state for clicking floor points and measuring between them. Each guardaCandidatoEnMemoria
''' moves the remembered point into pAnterior and stores the candidate. From the second click on, it
''' records the distance between the last two points. altura is stepped by incrementoAltura scaled
''' by Config.unidad_de_medida.
''' </summary>
Public Class datosModoPuntoPiso

    Public Shared ultimaDistanciaMedida As Double

    Public Shared pMemoria As New punto3d
    Public Shared pCandidato As New punto3d
    Public Shared altura As Double = 0.0

    Public Shared incrementoAltura As Double = 0.5

    Public Shared pAnterior As New punto3d

    Public Shared dosPuntoHanSidoClickeados As Boolean = False

    Public Shared numeroDePuntosClickeados As Integer = 0
    Public Shared Sub guardaCandidatoEnMemoria()

        numeroDePuntosClickeados = numeroDePuntosClickeados + 1

        pAnterior.x = pMemoria.x
        pAnterior.y = pMemoria.y
        pAnterior.z = pMemoria.z

        pMemoria.x = pCandidato.x
        pMemoria.y = pCandidato.y
        pMemoria.z = pCandidato.z

        ' After clicks A, B and C, ultimaDistanciaMedida holds the distance from B to C.
        If numeroDePuntosClickeados >= 2 Then

            dosPuntoHanSidoClickeados = True
            ultimaDistanciaMedida = distancia_3d(pAnterior, pMemoria)

        End If

    End Sub

    Public Shared Sub reset()

        ' New instances replace the points, but pAnterior and ultimaDistanciaMedida are kept.
        pMemoria = New punto3d
        pCandidato = New punto3d
        altura = 0.0
        dosPuntoHanSidoClickeados = False
        numeroDePuntosClickeados = 0

    End Sub

    Public Shared Sub aumentarAltura()

        altura += incrementoAltura * Config.unidad_de_medida


    End Sub

    Public Shared Sub disminuirAltura()

        altura -= incrementoAltura * Config.unidad_de_medida


    End Sub
End Class
