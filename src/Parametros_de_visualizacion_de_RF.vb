''' <summary>
''' Canvas mapping of the frequency response: frequency runs across on a logarithmic scale from
''' frecuencia_izquierda at x 0 to frecuencia_derecha at x ancho_de_canvas, and level runs up from
''' nivel_abajo at the bottom edge to nivel_abajo + rango at the top.
''' </summary>
Public Class Parametros_de_visualizacion_de_RF

    Public ancho_de_canvas As Integer
    Public alto_de_canvas As Integer

    Dim frecuencia_izquierda As Double
    Dim frecuencia_derecha As Double
    Dim nivel_abajo As Double
    Dim rango As Double

    ' Each wheel step narrows or widens the shown span by this factor.
    Dim factor_de_zoom As Double = 0.8

    Dim frecuencia_inmediata As Double
    Dim nivel_inmediato As Double
    Dim frecuencia_en_mouse_down As Double
    Dim nivel_en_mouse_down As Double
    Dim nivel_abajo_en_mouse_down As Double

    Sub New(ByVal ancho As Integer, ByVal alto As Integer, ByVal frecuencia_minima As Double, ByVal frecuencia_maxima As Double, ByVal nivel As Double, ByVal rango_ As Double)
        ancho_de_canvas = ancho
        alto_de_canvas = alto
        frecuencia_izquierda = frecuencia_minima
        frecuencia_derecha = frecuencia_maxima
        nivel_abajo = nivel
        rango = rango_
    End Sub

    ''' <summary>
    ''' Frequency at canvas column x. Half the width is the geometric mean of the two ends.
    ''' </summary>
    Function ordenada_invertida(ByVal x As Double) As Double
        Return frecuencia_izquierda * (frecuencia_derecha / frecuencia_izquierda) ^ (x / ancho_de_canvas)
    End Function

    ''' <summary>
    ''' Canvas row of a level in dB; higher levels sit higher.
    ''' </summary>
    Function absisa(ByVal nivel As Double) As Double
        Return alto_de_canvas - (nivel - nivel_abajo) * alto_de_canvas / rango
    End Function

    ''' <summary>
    ''' Level at canvas row y, to a tenth of a dB, as the level axis labels show it.
    ''' </summary>
    Function absisa_invertida(ByVal y As Double) As Double
        Return Math.Round(nivel_abajo + (alto_de_canvas - y) * rango / alto_de_canvas, 1)
    End Function

    Sub zoom_in_frecuencia()
        zoom_frecuencia(factor_de_zoom)
    End Sub

    Sub zoom_out_frecuencia()
        zoom_frecuencia(1 / factor_de_zoom)
    End Sub

    ' The geometric centre of the span stays in place.
    Private Sub zoom_frecuencia(ByVal factor As Double)
        Dim centro As Double = Math.Sqrt(frecuencia_izquierda * frecuencia_derecha)
        Dim mitad As Double = Math.Sqrt(frecuencia_derecha / frecuencia_izquierda) ^ factor
        frecuencia_izquierda = centro / mitad
        frecuencia_derecha = centro * mitad
    End Sub

    Sub zoom_in_nivel()
        zoom_nivel(factor_de_zoom)
    End Sub

    Sub zoom_out_nivel()
        zoom_nivel(1 / factor_de_zoom)
    End Sub

    ' The level in the middle of the canvas stays in place.
    Private Sub zoom_nivel(ByVal factor As Double)
        Dim centro As Double = nivel_abajo + rango / 2
        rango = rango * factor
        nivel_abajo = centro - rango / 2
    End Sub

    ''' <summary>
    ''' Moves the view so the frequency and level under the cursor at mouse-down sit under (x, y)
    ''' again. The span in octaves and the range in dB do not change.
    ''' </summary>
    Sub calcula_nivel_abajo_y_frecuencia_izquierda_por_mouse_dragged(ByVal x As Double, ByVal y As Double)
        Dim relacion As Double = frecuencia_derecha / frecuencia_izquierda
        frecuencia_izquierda = frecuencia_en_mouse_down / relacion ^ (x / ancho_de_canvas)
        frecuencia_derecha = frecuencia_izquierda * relacion
        nivel_abajo = nivel_en_mouse_down - (alto_de_canvas - y) * rango / alto_de_canvas
    End Sub

    Sub set_frecuencia_inmediata(ByVal f As Double)
        frecuencia_inmediata = f
    End Sub

    Function get_frecuencia_inmediata() As Double
        Return frecuencia_inmediata
    End Function

    Sub set_nivel_inmediato(ByVal n As Double)
        nivel_inmediato = n
    End Sub

    Function get_nivel_inmediato() As Double
        Return nivel_inmediato
    End Function

    Sub set_frecuencia_en_mouse_down(ByVal f As Double)
        frecuencia_en_mouse_down = f
    End Sub

    Sub set_nivel_en_mouse_down(ByVal n As Double)
        nivel_en_mouse_down = n
    End Sub

    Sub set_nivel_abajo_en_mouse_down(ByVal n As Double)
        nivel_abajo_en_mouse_down = n
    End Sub

    Function getNivelAbajo() As Double
        Return nivel_abajo
    End Function
End Class
