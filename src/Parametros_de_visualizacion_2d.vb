''' <summary>
''' Plan view mapping between metres and canvas pixels. The scale is factor_de_zoom_inicial *
''' factorzoom pixels per metre; xizquierdo is the x at the left edge and yabajo the y at the
''' bottom edge, with y growing upward.
''' </summary>
Public Class Parametros_de_visualizacion_2d

    Public ancho_de_canvas As Integer
    Public alto_de_canvas As Integer

    ''' <summary>
    ''' At factorzoom 1 the canvas shows a tenth of its width in metres, as
    ''' SoundField2d_planview.DIBUJA_EL_MUNDO reckons factorzoom from ancho_inicial.
    ''' </summary>
    Public factor_de_zoom_inicial As Double = 10
    Public factorzoom As Double = 1
    Public ancho_inicial As Double
    Public alto_inicial As Double
    Public ancho As Double

    Public xizquierdo As Double
    Public yabajo As Double
    ' View origin and cursor point kept at mouse-down for the drag.
    Public xizquierdo__ As Double
    Public yabajo__ As Double
    Public xinicio As Double
    Public yinicio As Double
    ' Point under the cursor.
    Public x_inmediato As Double
    Public y_inmediato As Double

    ' Each wheel step scales by this factor.
    Dim paso_de_zoom As Double = 1.25

    ''' <summary>
    ''' The origin starts at the centre of the canvas.
    ''' </summary>
    Sub New(ByVal ancho_ As Integer, ByVal alto_ As Integer)
        ancho_de_canvas = ancho_
        alto_de_canvas = alto_
        xizquierdo = -ancho_de_canvas / 2 / escala()
        yabajo = -alto_de_canvas / 2 / escala()
    End Sub

    Private Function escala() As Double
        Return factor_de_zoom_inicial * factorzoom
    End Function

    Function ordenada(ByVal x As Double) As Double
        Return (x - xizquierdo) * escala()
    End Function

    Function ordenada_invertida(ByVal px As Double) As Double
        Return xizquierdo + px / escala()
    End Function

    Function absisa(ByVal y As Double) As Double
        Return alto_de_canvas - (y - yabajo) * escala()
    End Function

    Function absisa_invertida(ByVal py As Double) As Double
        Return yabajo + (alto_de_canvas - py) / escala()
    End Function

    Sub zoomin()
        zoom(paso_de_zoom)
    End Sub

    Sub zoomout()
        zoom(1 / paso_de_zoom)
    End Sub

    ' The point at the centre of the canvas stays in place.
    Private Sub zoom(ByVal factor As Double)
        Dim xcentro As Double = ordenada_invertida(ancho_de_canvas / 2)
        Dim ycentro As Double = absisa_invertida(alto_de_canvas / 2)
        factorzoom = factorzoom * factor
        xizquierdo = xcentro - ancho_de_canvas / 2 / escala()
        yabajo = ycentro - alto_de_canvas / 2 / escala()
    End Sub
End Class
