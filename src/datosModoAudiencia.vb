Public Class datosModoAudiencia

    Public Shared p1 As New punto3d
    Public Shared p2 As New punto3d
    Public Shared p3 As New punto3d

    Public Shared booleanP1Elegido As Boolean = False
    Public Shared booleanP2Elegido As Boolean = False
    Public Shared booleanP3Elegido As Boolean = False

    Public Shared recibiendoAudienciaYNoPunto As Boolean = False

    Public Shared audienciaAuxiliar As New Superficie_de_audiencia
    Public Shared existeAudienciaAuxiliar As Boolean = False

    Public Shared Sub setAudienciaAuxiliar(ByVal audiencia As Superficie_de_audiencia)

        existeAudienciaAuxiliar = True
        audienciaAuxiliar.setUbicacion(audiencia.ubicacion)
        audienciaAuxiliar.ancho1 = audiencia.ancho1
        audienciaAuxiliar.ancho2 = audiencia.ancho2
        audienciaAuxiliar.L = audiencia.L
        audienciaAuxiliar.setAlfa(audiencia.getAlfa)
        audienciaAuxiliar.setRotacion(audiencia.getRotacion)
        audienciaAuxiliar.ancho1 = audiencia.ancho1
        audienciaAuxiliar.setOn(True)
        audienciaAuxiliar.actualizar_puntos()

    End Sub
    Public Shared Function getAudienciaAuxiliar()

        Return audienciaAuxiliar

    End Function


    Public Shared Sub resetP1P2P3()

        booleanP1Elegido = False
        booleanP2Elegido = False
        booleanP3Elegido = False

    End Sub

    Public Shared Sub reset()

        booleanP1Elegido = False
        booleanP2Elegido = False
        booleanP3Elegido = False

    End Sub

    Public Shared Sub recibe_punto(ByVal p As punto3d)

        If booleanP1Elegido = False And booleanP2Elegido = False And booleanP3Elegido = False Then
            p1.x = p.x
            p1.y = p.y
            p1.z = p.z
            booleanP1Elegido = True
            Exit Sub
        End If

        If booleanP1Elegido = True And booleanP2Elegido = False And booleanP3Elegido = False Then
            If is2doPuntoValido(p) = True Then
                p2.x = p.x
                p2.y = p.y
                p2.z = p1.z
                booleanP2Elegido = True
                Exit Sub
            End If
        End If

        If booleanP1Elegido = True And booleanP2Elegido = True And booleanP3Elegido = False Then
            If is3erPuntoValido(p) = True Then
                p3.x = p.x
                p3.y = p.y
                p3.z = p.z
                booleanP3Elegido = True
                Exit Sub
            End If
        End If

    End Sub

    Public Shared Function getBooleanEligiendoSegundoPunto()

        Dim respuesta As Boolean = False
        If booleanP1Elegido = True And booleanP2Elegido = False And booleanP3Elegido = False Then
            respuesta = True
        End If

        Return respuesta

    End Function

    Public Shared Function getBooleanEligiendoTercerPunto()

        Dim respuesta As Boolean = False
        If booleanP1Elegido = True And booleanP2Elegido = True And booleanP3Elegido = False Then
            respuesta = True
        End If

        Return respuesta

    End Function

    Public Shared Function isAudienciaLista()

        Return booleanP3Elegido

    End Function

    Public Shared Function getAudiencia(ByVal punto3 As punto3d)

        Dim audiencia As New Superficie_de_audiencia
        Dim H As New punto3d

        'Para calcular el ángulo de inclinación alfa tengo que calcular H y L, o sea que tengo que calcular el punto medio de p4p6,p2p1 y p3

        Dim p_medio_entre_p4p6p2p1_izquierdo As New punto3d
        'p4p6p2p1 es auxiliar
        p_medio_entre_p4p6p2p1_izquierdo.x = (p2.x + p1.x) / 2.0
        p_medio_entre_p4p6p2p1_izquierdo.y = (p2.y + p1.y) / 2.0
        p_medio_entre_p4p6p2p1_izquierdo.z = p1.z

        'Para calcular H y L tengo que considerar p1 y p2 en el origen (0,0,0) , asi que rotemos la figura obtenida (a partir de p4p6p2p1) hasta que quede paralela al eje x, el p3 debera rotarse a la par. Luego tambien marcar puntos para h y L en esta figura, rotarlos y volverlos a su situacion original

        Dim p_medio_entre_p4p6p2p1_centrado_en_eje_z_origen As New punto3d
        p_medio_entre_p4p6p2p1_centrado_en_eje_z_origen.x = p_medio_entre_p4p6p2p1_izquierdo.x
        p_medio_entre_p4p6p2p1_centrado_en_eje_z_origen.y = p_medio_entre_p4p6p2p1_izquierdo.y
        p_medio_entre_p4p6p2p1_centrado_en_eje_z_origen.z = p1.z

        'Ahora rotemos de modo que queden p1 y p2 paralelos al eje y

        Dim auxp2, auxp1 As New punto3d

        auxp2.x = p2.x - p_medio_entre_p4p6p2p1_izquierdo.x
        auxp2.y = p2.y - p_medio_entre_p4p6p2p1_izquierdo.y
        auxp2.z = p2.z - p_medio_entre_p4p6p2p1_izquierdo.z

        auxp1.x = p1.x - p_medio_entre_p4p6p2p1_izquierdo.x
        auxp1.y = p1.y - p_medio_entre_p4p6p2p1_izquierdo.y
        auxp1.z = p1.z - p_medio_entre_p4p6p2p1_izquierdo.z

        Dim angulo As Double = Math.Atan2(auxp2.x, -auxp2.y)

        '(se va a rotar    p2   ,   p1 paralela al eje y)
        auxp2 = rotar_en_z(auxp2, sexagesimal(-angulo))
        'auxp1 no lo voy a usar mas

        'Ahora quiero rotar el p3 y tomar las alturas de la figura resultante:
        Dim p3_centrado_en_origen, puntoW20, L As New punto3d

        p3_centrado_en_origen.x = punto3.x - p_medio_entre_p4p6p2p1_izquierdo.x
        p3_centrado_en_origen.y = punto3.y - p_medio_entre_p4p6p2p1_izquierdo.y
        p3_centrado_en_origen.z = punto3.z - p_medio_entre_p4p6p2p1_izquierdo.z

        p3_centrado_en_origen = rotar_en_z(p3_centrado_en_origen, sexagesimal(-angulo))


        'Para calcular alfa necesito h y L
        puntoW20.x = p3_centrado_en_origen.x
        puntoW20.y = -p3_centrado_en_origen.y
        puntoW20.z = p3_centrado_en_origen.z

        L.x = (puntoW20.x + p3_centrado_en_origen.x) / 2.0
        L.y = (puntoW20.y + p3_centrado_en_origen.y) / 2.0
        L.z = puntoW20.z

        Dim alfa_radianes As Double

        Dim HL_distancia As Double = distancia_3d(L, H)

        alfa_radianes = Math.Asin(L.z / HL_distancia)
        Dim angulo_inclinacion_alfa As Double = sexagesimal(alfa_radianes)

        audiencia.setAlfa(angulo_inclinacion_alfa)
        audiencia.L = HL_distancia
        audiencia.ancho2 = distancia_3d(puntoW20, p3_centrado_en_origen)


        audiencia.ancho1 = distancia_3d(p1, p2)
        audiencia.setUbicacion(p_medio_entre_p4p6p2p1_centrado_en_eje_z_origen)

        audiencia.setRotacion((sexagesimal(angulo)))

        audiencia.actualizar_puntos()

        If audiencia.ancho1 > audiencia.ancho2 And audiencia.getAlfa < 0 Then

            audiencia.ubicacion.x = (audiencia.p(6).x + audiencia.p(4).x) / 2.0
            audiencia.ubicacion.y = (audiencia.p(6).y + audiencia.p(4).y) / 2.0
            audiencia.ubicacion.z = (audiencia.p(6).z + audiencia.p(4).z) / 2.0
            audiencia.setRotacion(audiencia.getRotacion + 180)

            If audiencia.getRotacion > 360 Then
                audiencia.setRotacion(audiencia.getRotacion - 360)
            End If

            audiencia.setAlfa(-audiencia.getAlfa)

            Dim anchoAux As Double = audiencia.ancho1

            audiencia.ancho1 = audiencia.ancho2

            audiencia.ancho2 = anchoAux

        End If

        Return audiencia

    End Function

    Public Shared Function is2doPuntoValido(ByVal punto As punto3d)

        Dim sovaOno As Boolean = True
        'Verifica que el segundo punto no esté muy cerca del primero
        If distancia_3d(p1, punto) < 0.3 Then
            sovaOno = False
        End If

        Return sovaOno

    End Function

    Public Shared Function is3erPuntoValido(ByVal punto3 As punto3d)

        Dim sovaOno As Boolean = True

        If booleanP1Elegido = False And booleanP2Elegido = False Then

            MsgBox("Error.")

            Return False

        End If


        If distancia_3d(p1, punto3) < 2 Then
            sovaOno = False
        End If

        If distancia_3d(p2, punto3) < 2 Then
            sovaOno = False
        End If

        Return sovaOno

    End Function

End Class
