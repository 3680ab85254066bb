''' <summary>
''' Geometry and acoustics helpers. Angles are in degrees; the functions that give a point or vector
''' return a new punto3d and leave the one passed unchanged.
''' </summary>
Public Module Calculador

    ''' <summary>
    ''' Unlike funciones.distancia3d, coincident points give 0, not 0.1: the callers use it to find
    ''' a mic standing on a speaker and an eye on its target.
    ''' </summary>
    Public Function distancia_3d(ByVal p1 As punto3d, ByVal p2 As punto3d) As Double
        Return distancia_3d(p1.x, p1.y, p1.z, p2.x, p2.y, p2.z)
    End Function

    Public Function distancia_3d(ByVal x1 As Double, ByVal y1 As Double, ByVal z1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal z2 As Double) As Double
        Return Math.Sqrt((x1 - x2) ^ 2 + (y1 - y2) ^ 2 + (z1 - z2) ^ 2)
    End Function

    Public Function distancia2d(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double) As Double
        Return Math.Sqrt((x1 - x2) ^ 2 + (y1 - y2) ^ 2)
    End Function

    Public Function radian(ByVal angulo As Double) As Double
        Return funciones.radian(angulo)
    End Function

    Public Function sexagesimal(ByVal radian As Double) As Double
        Return funciones.sexagesimal(radian)
    End Function

    ''' <summary>
    ''' Turns y toward z: 90 takes (0, 1, 0) to (0, 0, 1).
    ''' </summary>
    Public Function rotar_en_x(ByVal p As punto3d, ByVal angulo As Double) As punto3d
        Dim c As Double = Math.Cos(radian(angulo))
        Dim s As Double = Math.Sin(radian(angulo))
        Return New punto3d(p.x, p.y * c - p.z * s, p.y * s + p.z * c)
    End Function

    ''' <summary>
    ''' Turns x toward z, as the audience tilt does: alfa takes (1, 0, 0) to (cos alfa, 0, sin alfa).
    ''' </summary>
    Public Function rotar_en_y(ByVal p As punto3d, ByVal angulo As Double) As punto3d
        Dim c As Double = Math.Cos(radian(angulo))
        Dim s As Double = Math.Sin(radian(angulo))
        Return New punto3d(p.x * c - p.z * s, p.y, p.x * s + p.z * c)
    End Function

    ''' <summary>
    ''' Turns x toward y (counterclockwise seen from above): 90 takes (1, 0, 0) to (0, 1, 0).
    ''' </summary>
    Public Function rotar_en_z(ByVal p As punto3d, ByVal angulo As Double) As punto3d
        Dim c As Double = Math.Cos(radian(angulo))
        Dim s As Double = Math.Sin(radian(angulo))
        Return New punto3d(p.x * c - p.y * s, p.x * s + p.y * c, p.z)
    End Function

    Public Function normalizaVector(ByVal v As punto3d) As punto3d
        Return normalizaVectorConLargo(v, 1)
    End Function

    Public Function normalizaVectorConLargo(ByVal v As punto3d, ByVal largo As Double) As punto3d
        Dim modulo As Double = Math.Sqrt(v.x ^ 2 + v.y ^ 2 + v.z ^ 2)
        Return New punto3d(v.x * largo / modulo, v.y * largo / modulo, v.z * largo / modulo)
    End Function

    Public Function Calcula_vector_desde_p1_a_p2(ByVal p1 As punto3d, ByVal p2 As punto3d) As punto3d
        Return New punto3d(p2.x - p1.x, p2.y - p1.y, p2.z - p1.z)
    End Function

    ''' <summary>
    ''' Air absorption over the distance (m) at frequency f (Hz), temperature (°C) and relative
    ''' humidity (%), at one standard atmosphere, after ISO 9613-1. It is returned as a negative
    ''' level in dB, ready to be added: 1 kHz at 20 °C and 70 % loses about 0.5 dB over 100 m.
    ''' </summary>
    Public Function atenuacion_por_aire(ByVal f As Single, ByVal temperatura As Single, ByVal humedad As Single, ByVal distancia As Single) As Double
        Dim T As Double = temperatura + 273.15
        Dim tr As Double = T / 293.15
        ' Molar concentration of water vapour (%) from the saturation pressure over 1 atm.
        Dim h As Double = humedad * 10 ^ (-6.8346 * (273.16 / T) ^ 1.261 + 4.6151)
        Dim frO As Double = 24 + 40400 * h * (0.02 + h) / (0.391 + h)
        Dim frN As Double = tr ^ -0.5 * (9 + 280 * h * Math.Exp(-4.17 * (tr ^ (-1 / 3) - 1)))
        Dim alfa As Double = 8.686 * f ^ 2 * (0.0000000000184 * tr ^ 0.5 + tr ^ -2.5 * (0.01275 * Math.Exp(-2239.1 / T) / (frO + f ^ 2 / frO) + 0.1068 * Math.Exp(-3352.0 / T) / (frN + f ^ 2 / frN)))
        Return -alfa * distancia
    End Function

End Module
