''' <summary>
''' Shared state for picking a point on the wireframe. guardaCandidatoEnMemoria copies the current
''' candidate into pElegido and also into datosModoPuntoPiso.pMemoria, so the floor-point mode works
''' from the same point.
''' </summary>
Public Class datosModoPuntoEnWireframe


    Public Shared numeroDePuntos As Integer

    Public Shared pElegido As New punto3d
    Public Shared booleanP1Elegido As Boolean = False

    Public Shared pCandidato As New punto3d

    Public Shared Sub reset()

    End Sub

    Public Shared Sub guardaCandidatoEnMemoria()

        booleanP1Elegido = True

        pElegido.x = pCandidato.x
        pElegido.y = pCandidato.y
        pElegido.z = pCandidato.z

        datosModoPuntoPiso.pMemoria.x = pElegido.x
        datosModoPuntoPiso.pMemoria.y = pElegido.y
        datosModoPuntoPiso.pMemoria.z = pElegido.z


    End Sub


End Class
