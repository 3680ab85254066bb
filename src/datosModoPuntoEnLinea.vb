''' <summary>
''' Shared state for choosing a line, then a point; reset starts at the line-choosing step.
''' </summary>
Public Class datosModoPuntoEnLinea

    Public Shared eligiendoLinea As Boolean = False
    Public Shared eligiendoPunto As Boolean = False
    Public Shared nDeLineaCandidata As Integer = 1

    Public Shared Sub reset()

        eligiendoLinea = True
        eligiendoPunto = False

    End Sub

End Class
