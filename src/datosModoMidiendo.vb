''' <summary>
''' Shared state for a measuring mode. Successive recibe_punto calls alternate between copying the
''' point into p1 and marking it chosen, and clearing that mark; reset also clears it.
''' </summary>
Public Class datosModoMidiendo

    Public Shared numeroDePuntos As Integer
    Public Shared p1 = New punto3d
    Public Shared p2 = New punto3d
    Public Shared booleanP1Elegido = False
    Public Shared booleanP2Elegido = False

    Public Shared Sub recibe_punto(ByVal p As punto3d)

        If booleanP1Elegido = False And booleanP2Elegido = False Then
            p1.x = p.x
            p1.y = p.y
            p1.z = p.z
            booleanP1Elegido = True
            Exit Sub
        End If

        If booleanP1Elegido = True And booleanP2Elegido = False Then

            booleanP1Elegido = False

            Exit Sub

        End If

    End Sub

    Public Shared Sub reset()

        booleanP1Elegido = False

    End Sub

End Class
