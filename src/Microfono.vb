''' <summary>
''' Holds one microphone's on state, solo flag and colour as three integer channels, along with a
''' line-drawn icon whose location is the measuring point and two stored response curves. The
''' constructor builds the icon and picks a colour from the shared palette by the microphone's
''' number. capturarMemoria later fills the curves by asking the project for the level at the icon's
''' location. Functions with no declared type return Object.
''' </summary>
<Serializable()> Public Class Microfono

    Public estado As Boolean
    Public image As ImagenAntigua

    Private solo As Boolean
    Public autorizado As Boolean = False

    Public numero_propio As Integer = 0

    Public colorR, colorG, colorB As Integer

    Public memoria(1000) As Double

    'sirve para que pueda mostrar la respuesta de frecuencia en la ventana de audiencia 2d
    Public flagDebesMostrarFRGrabada As Boolean = False

    'para grabar una respuesta de frecuencia para comparar, y mostrarla en el dialogo de micros.
    Public memoriaCurvaNormal As curva_de_respuesta
    Public memoriaCurvaSmooth As curva_de_respuesta

    'para graficar el icono en la ventana 2d:
    Public puntoParaIndicador2d As Point

    Public Sub New(ByVal myNumero As Integer)

        estado = False
        image = New ImagenAntigua

        image.setUbicacion_X(10)

        numero_propio = myNumero

        memoriaCurvaNormal = New curva_de_respuesta
        memoriaCurvaSmooth = New curva_de_respuesta

        ' Refills the shared palette from Colores on every construction, so all microphones read
        ' the same ten colours; slot 0 is not filled here.
        coloresMics(1) = Colores.coloresDeMics(1)
        coloresMics(2) = Colores.coloresDeMics(2)
        coloresMics(3) = Colores.coloresDeMics(3)
        coloresMics(4) = Colores.coloresDeMics(4)
        coloresMics(5) = Colores.coloresDeMics(5)
        coloresMics(6) = Colores.coloresDeMics(6)
        coloresMics(7) = Colores.coloresDeMics(7)
        coloresMics(8) = Colores.coloresDeMics(8)
        coloresMics(9) = Colores.coloresDeMics(9)
        coloresMics(10) = Colores.coloresDeMics(10)


        ' Numbers up to 10 take their palette colour, so microphone 3 takes coloresMics(3), and
        ' higher numbers take blue. numero_propio must not be negative, because it indexes the
        ' array.
        If numero_propio <= 10 Then
            colorR = coloresMics(numero_propio).R
            colorG = coloresMics(numero_propio).G
            colorB = coloresMics(numero_propio).B
        Else
            colorR = Color.Blue.R
            colorG = Color.Blue.G
            colorB = Color.Blue.B
        End If

        ' Ten lines in the icon's own coordinates: a 0.3-long segment along x at the origin, a
        ' drop from x 0.15 to z -1.7, and a cross at that depth along x and y. Linea 5 to 10 form
        ' a 0.05 square around the origin in the x-z plane, with both diagonals.
        image.numero_de_lineas = 10
        image.linea(1).vertice1.x = 0
        image.linea(1).vertice1.y = 0
        image.linea(1).vertice1.z = 0
        image.linea(1).vertice2.x = 0.3
        image.linea(1).vertice2.y = 0
        image.linea(1).vertice2.z = 0

        image.linea(2).vertice1.x = 0.15
        image.linea(2).vertice1.y = 0
        image.linea(2).vertice1.z = 0
        image.linea(2).vertice2.x = 0.15
        image.linea(2).vertice2.y = 0
        image.linea(2).vertice2.z = -1.7

        image.linea(3).vertice1.x = -0.1
        image.linea(3).vertice1.y = 0
        image.linea(3).vertice1.z = -1.7
        image.linea(3).vertice2.x = 0.4
        image.linea(3).vertice2.y = 0
        image.linea(3).vertice2.z = -1.7

        image.linea(4).vertice1.x = 0.15
        image.linea(4).vertice1.y = 0.25
        image.linea(4).vertice1.z = -1.7
        image.linea(4).vertice2.x = 0.15
        image.linea(4).vertice2.y = -0.25
        image.linea(4).vertice2.z = -1.7

        image.linea(5).vertice1.x = 0.025
        image.linea(5).vertice1.y = 0
        image.linea(5).vertice1.z = 0.025
        image.linea(5).vertice2.x = -0.025
        image.linea(5).vertice2.y = 0
        image.linea(5).vertice2.z = 0.025

        image.linea(6).vertice1.x = -0.025
        image.linea(6).vertice1.y = 0
        image.linea(6).vertice1.z = 0.025
        image.linea(6).vertice2.x = -0.025
        image.linea(6).vertice2.y = 0
        image.linea(6).vertice2.z = -0.025

        image.linea(7).vertice1.x = -0.025
        image.linea(7).vertice1.y = 0
        image.linea(7).vertice1.z = -0.025
        image.linea(7).vertice2.x = 0.025
        image.linea(7).vertice2.y = 0
        image.linea(7).vertice2.z = -0.025

        image.linea(8).vertice1.x = 0.025
        image.linea(8).vertice1.y = 0
        image.linea(8).vertice1.z = -0.025
        image.linea(8).vertice2.x = 0.025
        image.linea(8).vertice2.y = 0
        image.linea(8).vertice2.z = 0.025

        image.linea(9).vertice1.x = -0.025
        image.linea(9).vertice1.y = 0
        image.linea(9).vertice1.z = 0.025
        image.linea(9).vertice2.x = 0.025
        image.linea(9).vertice2.y = 0
        image.linea(9).vertice2.z = -0.025

        image.linea(10).vertice1.x = 0.025
        image.linea(10).vertice1.y = 0
        image.linea(10).vertice1.z = 0.025
        image.linea(10).vertice2.x = -0.025
        image.linea(10).vertice2.y = 0
        image.linea(10).vertice2.z = -0.025

        puntoParaIndicador2d = New Point


    End Sub


    ''' <summary>
    ''' Copies only the location and on state; colour, solo and the stored curves stay as they were.
    ''' </summary>
    Sub autoCopiaOtroMic(ByVal m As Microfono)
        image.ubicacion.x = m.image.ubicacion.x
        image.ubicacion.y = m.image.ubicacion.y
        image.ubicacion.z = m.image.ubicacion.z

        estado = m.estado

    End Sub


    Sub setSolo(ByVal valor As Boolean)
        solo = valor
    End Sub

    Function getSolo()
        Return solo
    End Function

    ''' <summary>
    ''' Each curve keeps its own frequencies. For each index from 0 up to and including
    ''' numero_de_frecuencias, the project computes the level at the icon's location, with False as
    ''' the last argument for the normal curve and True for the smooth one.
    ''' </summary>
    Sub capturarMemoria()

        Dim n As Integer
        For n = 0 To memoriaCurvaNormal.numero_de_frecuencias
            memoriaCurvaNormal.dato(n).nivel = acceso.project.calculaSplLentoPara_R_F(Me.image.ubicacion, memoriaCurvaNormal.dato(n).frecuencia, False)
        Next
        For n = 0 To memoriaCurvaSmooth.numero_de_frecuencias
            memoriaCurvaSmooth.dato(n).nivel = acceso.project.calculaSplLentoPara_R_F(Me.image.ubicacion, memoriaCurvaSmooth.dato(n).frecuencia, True)
        Next

    End Sub

    ''' <summary>
    ''' FromArgb with three channels gives a fully opaque colour and throws if any channel is
    ''' outside 0 to 255. The setters below do not check the range, so callers must keep the values
    ''' within it.
    ''' </summary>
    Function getColorListoWindows()
        Dim a As Drawing.Color = Drawing.Color.FromArgb(colorR, colorG, colorB)
        Return a
    End Function

    Function isOn()
        Return estado
    End Function

    Function getImage()
        Return image
    End Function

    ''' <summary>
    ''' Restores the palette colour for numbers up to 10. Higher numbers take
    ''' Colores.micsColorPorDefecto here, while the constructor gives them blue.
    ''' </summary>
    Sub setDefaultColor()
        If numero_propio <= 10 Then
            colorR = coloresMics(numero_propio).R
            colorG = coloresMics(numero_propio).G
            colorB = coloresMics(numero_propio).B
        Else
            colorR = Colores.micsColorPorDefecto.R
            colorG = Colores.micsColorPorDefecto.G
            colorB = Colores.micsColorPorDefecto.B
        End If
    End Sub

    Sub setOn(ByVal bool As Boolean)
        estado = bool
    End Sub

    Function get_numero_propio()
        Return numero_propio
    End Function

    Sub setColorR(ByVal valor As Integer)
        colorR = valor
    End Sub

    Sub setColorG(ByVal valor As Integer)
        colorG = valor
    End Sub

    Sub setColorB(ByVal valor As Integer)
        colorB = valor
    End Sub

    Sub setColor(ByVal color_ As Color)
        colorR = color_.R
        colorG = color_.G
        colorB = color_.B
    End Sub

    Sub setColor(ByVal R As Integer, ByVal G As Integer, ByVal B As Integer)
        colorR = R
        colorG = G
        colorB = B
    End Sub


    ''' <summary>
    ''' One array for every microphone, indexed 0 to 10.
    ''' </summary>
    Public Shared coloresMics(0 To 10) As Color


End Class
