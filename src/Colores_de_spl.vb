''' <summary>
''' The SPL colour scales: index 0 (the lowest level, Config.minimoSplParaColores) is blue, and the
''' scale runs through cyan, green and yellow to red at numeroDeColorMaximo, the lowest level plus
''' Config.rangoDinamicoParaListaDeColoresSPL.
''' </summary>
Public Module Colores_de_spl
    Public numeroDeColorMaximo As Integer = 1000
    Public numeroDeColorMaximo2 As Integer = 1000
    Public color_spl(numeroDeColorMaximo) As Color
    Public color_spl2(numeroDeColorMaximo2) As Color

    Public Sub inicializar()
        ' Four equal stretches, each moving one channel: blue, cyan, green, yellow, red.
        For i As Integer = 0 To numeroDeColorMaximo
            Dim t As Double = 4 * i / numeroDeColorMaximo
            Dim tramo As Integer = Math.Min(3, Math.Floor(t))
            Dim v As Integer = CInt(255 * (t - tramo))
            Select Case tramo
                Case 0
                    color_spl(i) = Color.FromArgb(0, v, 255)
                Case 1
                    color_spl(i) = Color.FromArgb(0, 255, 255 - v)
                Case 2
                    color_spl(i) = Color.FromArgb(v, 255, 0)
                Case Else
                    color_spl(i) = Color.FromArgb(255, 255 - v, 0)
            End Select
            color_spl2(i) = color_spl(i)
        Next
    End Sub

    ''' <summary>
    ''' Levels below the range take index 0 and levels above it the last index.
    ''' </summary>
    Public Function get_indice_de_color_from_spl(ByVal spl As Double) As Integer
        Dim indice As Double = (spl - minimoSplParaColores) / rangoDinamicoParaListaDeColoresSPL * numeroDeColorMaximo
        Return CInt(Math.Max(0, Math.Min(numeroDeColorMaximo, indice)))
    End Function

    Public Function get_color_from_indice_de_color(ByVal indice As Integer) As Color
        Return color_spl(Math.Max(0, Math.Min(numeroDeColorMaximo, indice)))
    End Function

    Public Function get_color_from_spl(ByVal spl As Double) As Color
        Return color_spl(get_indice_de_color_from_spl(spl))
    End Function

End Module
