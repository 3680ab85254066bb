''' <summary>
''' Frequency response curve held as a table of frequency, level and phase points. resetear lays the
''' first numero_de_frecuencias+1 points on a logarithmic grid with flat level and phase. nivel_en
''' reads the level at any frequency by linear interpolation between neighbouring points.
''' </summary>
Public Class curva_de_respuesta

    Public numero_de_frecuencias As Integer
    Public numero_maximo_de_frecuencias As Integer
    Public dato() As frecuencia_gain_angulo
    Public amplitud_volatil As Single
    Public fase_volatil As Single

    Public Sub New()
        numero_de_frecuencias = 500
        numero_maximo_de_frecuencias = 10000
        ' Entries 0–10000 are allocated, but resetear and nivel_en only use entries up to
        ' numero_de_frecuencias.
        ReDim dato(numero_maximo_de_frecuencias)
        For i = 0 To numero_maximo_de_frecuencias
            dato(i) = New frecuencia_gain_angulo
        Next
        resetear()
    End Sub

    Public Sub resetear()
        Dim N As Integer
        Dim exp_ As Double

        N = Me.numero_de_frecuencias
        ' log2(1000) is about 9.966 octaves. With N = 500, point 0 is at 20 Hz, point 250 is at
        ' about 632.5 Hz, and point 500 is at 20000 Hz.
        exp_ = (Math.Log10(1000) / Math.Log10(2))
        For i = 0 To N

            dato(i).frecuencia = 20.0 * (2 ^ ((exp_ / N) * i))
            dato(i).nivel = 0.0
            dato(i).angulo_de_fase = 0.0

        Next

    End Sub

    ''' <summary>
    ''' Finds the first point at or above f by linear search and returns the exact level at either
    ''' end. It returns −100 outside the range.
    ''' </summary>
    Public Function nivel_en(ByVal frecuencia_ As Single)

        Dim f As Single = frecuencia_

        Dim i_anterior As Integer = 1
        Dim i_siguiente As Integer = 1
        For i = 0 To numero_de_frecuencias
            If dato(i).frecuencia >= f Then
                i_siguiente = i
                i_anterior = i - 1
                Exit For
            End If
        Next

        If f = dato(0).frecuencia Then
            Return dato(0).nivel
        End If
        If f = dato(numero_de_frecuencias).frecuencia Then
            Return dato(numero_de_frecuencias).nivel
        End If

        If f < dato(0).frecuencia Or f > dato(numero_de_frecuencias).frecuencia Then
            Return (-100)
        End If

        Dim df_sup As Single
        Dim df_inf As Single

        df_inf = f - dato(i_anterior).frecuencia
        df_sup = dato(i_siguiente).frecuencia - f

        Dim nivel_ As Single

        ' Each neighbour is weighted by the distance to the other one. For example, f midway
        ' between levels −2 and −4 gives −3.
        nivel_ = (df_inf * dato(i_siguiente).nivel + df_sup * dato(i_anterior).nivel) / (dato(i_siguiente).frecuencia - dato(i_anterior).frecuencia)

        Return nivel_

    End Function


End Class
