''' <summary>
''' Shared state for editing audience areas with the mouse. It tracks the chosen and candidate
''' audience, whether the user is selecting or modifying, and which single property is being
''' changed. cambioAModificando moves from selecting to modifying, recibeCambioModo picks the
''' property, and reset returns to selecting.
''' </summary>
Public Class datosModoAudienciaMouse

    Public Shared numeroDeAudiencia As Integer = 1

    ''' <summary>
    ''' 0 means no candidate, and cambioAModificando then does nothing. reset leaves this value
    ''' untouched.
    ''' </summary>
    Public Shared numeroCandidato As Integer = 0

    Public Shared modificandoL As Boolean = False

    Public Shared modificandoInclinacion As Boolean = False

    Public Shared modificandoRotacion As Boolean = False

    Public Shared modificandoW1 As Boolean = False
    Public Shared modificandoW2 As Boolean = False
    Public Shared modificandoH As Boolean = False
    Public Shared seleccionandoAudiencia As Boolean = True
    Public Shared modificandoAudiencia As Boolean = False

    Public Shared Sub reset()

        numeroDeAudiencia = 1
        modificandoL = False
        modificandoInclinacion = False
        modificandoRotacion = False
        modificandoW1 = False
        modificandoW2 = False
        modificandoH = False
        seleccionandoAudiencia = True
        modificandoAudiencia = False

    End Sub

    Public Shared Sub cambioAModificando()

        If numeroCandidato <> 0 Then
            numeroDeAudiencia = numeroCandidato
            seleccionandoAudiencia = False
            modificandoAudiencia = True
            ' Rotation is the property edited by default on entering modify mode.
            modificandoRotacion = True
        End If

    End Sub
    ''' <summary>
    ''' All property flags are cleared first, so at most one ends up set. Values 49 through 54
    ''' select rotation, inclination, H, L, W1 and W2 in that order. Any other k leaves none
    ''' selected.
    ''' </summary>
    Public Shared Sub recibeCambioModo(ByVal k As Integer)
        modificandoL = False
        modificandoInclinacion = False
        modificandoRotacion = False
        modificandoW1 = False
        modificandoW2 = False
        modificandoH = False

        If k = 49 Then
            modificandoRotacion = True

        End If
        If k = 50 Then
            modificandoInclinacion = True

        End If
        If k = 51 Then

            modificandoH = True

        End If
        If k = 52 Then
            modificandoL = True

        End If
        If k = 53 Then
            modificandoW1 = True

        End If
        If k = 54 Then
            modificandoW2 = True

        End If
    End Sub


End Class
