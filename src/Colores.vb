' Holds the application's color palette as Shared fields read by controls, speaker drawings,
' microphone markers, frequency-response plots and OpenGL text. Every field keeps the default,
' empty Color value until inicializar runs, so it has to be called before any of them are read.
' Calling it again just assigns the same colors once more. Apart from the microphone array, the
' fields are independent values with no links between them.
Imports System.Drawing
Public Class Colores
    Public Shared controlBackgroundSeleccionado As Drawing.Color
    Public Shared controlBackgroundNormal As Drawing.Color
    Public Shared botonBackgroundSeleccionado As Drawing.Color
    Public Shared colorForegroundNormal As Drawing.Color
    Public Shared colorForegroundSeleccionado As Drawing.Color
    Public Shared colorDeFacesSpeaker_NORMAL As Drawing.Color
    Public Shared colorDeFacesSpeaker_SELECCIONANDO As Drawing.Color
    Public Shared colorNormalDeLineasSpeaker As Drawing.Color
    Public Shared colorSeleccionadoDeLineasSpeaker As Drawing.Color

    ''' <summary>
    ''' Eleven slots, indices 0 to 10; inicializar fills only 1 to 10, so index 0 keeps the default
    ''' color.
    ''' </summary>
    Public Shared coloresDeMics(10) As Drawing.Color

    Public Shared FRrejillas As Drawing.Color
    Public Shared FRfondo As Drawing.Color             'color de fondo de las graphicas
    Public Shared FRletras As Drawing.Color
    Public Shared FRfondoDeTexto As Drawing.Color

    Public Shared audienciasColorPorDefecto As Drawing.Color
    Public Shared micsColorPorDefecto As Drawing.Color

    Public Shared colorTextoNormalEnOpenGl As Drawing.Color
    Public Shared sombraTrue As Drawing.Color
    Public Shared sombraFalse As Drawing.Color


    Public Shared Sub inicializar()

        botonBackgroundSeleccionado = Drawing.Color.LightGray
        Colores.controlBackgroundSeleccionado = Drawing.Color.Gray
        Colores.controlBackgroundNormal = SystemColors.Control

        'colores de los mics
        Dim i As Integer
        ' Each slot from 1 to 10 first receives a default color here, then its real color just
        ' below.
        For i = 1 To 10
            coloresDeMics(i) = New Drawing.Color
        Next

        coloresDeMics(1) = Drawing.Color.Red
        coloresDeMics(2) = Drawing.Color.Blue
        coloresDeMics(3) = Drawing.Color.Lime
        coloresDeMics(4) = Drawing.Color.Cyan
        coloresDeMics(5) = Drawing.Color.Black
        coloresDeMics(6) = Drawing.Color.White
        coloresDeMics(7) = Drawing.Color.Pink
        coloresDeMics(8) = Drawing.Color.Magenta
        coloresDeMics(9) = Drawing.Color.Orange
        coloresDeMics(10) = Drawing.Color.Yellow

        ' FromArgb with three arguments gives a fully opaque color, so this is solid black.
        colorDeFacesSpeaker_NORMAL = Drawing.Color.FromArgb(0, 0, 0)
        colorDeFacesSpeaker_SELECCIONANDO = Drawing.Color.Red


        colorNormalDeLineasSpeaker = Drawing.Color.FromArgb(255, 255, 255)
        colorSeleccionadoDeLineasSpeaker = Drawing.Color.Black

        colorForegroundNormal = Drawing.Color.Black
        colorForegroundSeleccionado = Drawing.Color.Red

        ' Sets four plot colors on one line: grid, background, lettering and text background.
        FRrejillas = Drawing.Color.FromArgb(128, 128, 128) : FRfondo = Drawing.Color.FromArgb(150, 150, 150) : FRletras = Drawing.Color.FromArgb(0, 0, 0) : FRfondoDeTexto = Drawing.Color.LightGray
        audienciasColorPorDefecto = Drawing.Color.FromArgb(100, 220, 100)
        micsColorPorDefecto = Drawing.Color.FromArgb(0, 0, 250)
        colorTextoNormalEnOpenGl = Drawing.Color.Blue

        sombraTrue = Drawing.Color.FromArgb(0, 0, 50)
        sombraFalse = Drawing.Color.FromArgb(0, 240, 0)
    End Sub

End Class
