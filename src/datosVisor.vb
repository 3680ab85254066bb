''' <summary>
''' Holds process-wide shared state for the viewer and the report: sizes, mouse and selection
''' points, a batch of text labels, and report images with comments, plus per-instance project text
''' fields. Most reset routines clear counters or flags rather than the stored contents.
''' </summary>
Public Class datosTamaño
    Public Shared tamañoX, tamañoY As Integer
    Public Shared posicion3d As New Point
    Public Shared tamaño3d As New Point
End Class

Public Class datosModoRectanguloSeleccionador
    Public Shared p1, p2 As New Point
    Public Shared p1YaEstaElegido As Boolean = False

    ''' <summary>
    ''' Only the flag is cleared; p1 and p2 keep their old values.
    ''' </summary>
    Public Shared Sub resetDatos()
        p1YaEstaElegido = False
    End Sub
End Class

Public Class datosModoRotarSpeaker
    Public Shared pDown As New Point
    Public Shared inclinando As Boolean = False
    Public Shared numeroDeSpeaker As Integer = 1

    Public Shared Sub reset()
        inclinando = False
    End Sub

    Public Shared Sub cambioModo()
        inclinando = Not inclinando
    End Sub

    Public Shared Sub guardaMouseDown(ByVal x As Integer, ByVal y As Integer)
        pDown.X = x
        pDown.Y = y
    End Sub
End Class

Public Class datosMouse
    Public Shared pDown As New Point

    Public Shared Sub guardaMouseDown(ByVal x As Integer, ByVal y As Integer)
        pDown.X = x
        pDown.Y = y
    End Sub
End Class

Public Class datosParaTextoEnLote
    ''' <summary>
    ''' Entries run from index 1 up to numeroDeTextos, and index 0 stays unused. The arrays span
    ''' indices 0–1000, so 1000 texts fit before a reset.
    ''' </summary>
    Public Shared numeroDeTextos As Integer = 0
    Public Shared texto(1000) As String
    Public Shared punto(1000) As Point

    Public Shared Sub tragateTextoYPunto(ByVal s As String, ByVal p As Point)
        numeroDeTextos = numeroDeTextos + 1
        texto(numeroDeTextos) = s
        punto(numeroDeTextos) = New Point
        punto(numeroDeTextos).X = p.X
        punto(numeroDeTextos).Y = p.Y
    End Sub

    Public Shared Sub reset()
        ' Only the counter is cleared; old entries remain and are overwritten by later calls.
        numeroDeTextos = 0
    End Sub
End Class

Public Class datosReporte
    Public Shared numeroDeImagenPrincipal As Integer
    Public Shared numeroMaximoImagenes As Integer = 50
    ''' <summary>
    ''' Sized from numeroMaximoImagenes' initial value of 50 when the class initializes, giving
    ''' indices 0–50. Images and comments are used from index 1.
    ''' </summary>
    Public Shared imagen(numeroMaximoImagenes) As Bitmap
    Public Shared numeroDeImagenes As Integer = 0
    Public Shared comentario(numeroMaximoImagenes) As String
    Public Shared logoContractor As New Bitmap(100, 100)
    Public Shared existeLogoContractor As Boolean = False

    Public Shared Sub recibeImagen(ByVal im As Bitmap)
        numeroDeImagenes = numeroDeImagenes + 1
        ' Stores a copy of the bitmap, so the caller may dispose of or change its own.
        imagen(numeroDeImagenes) = New Bitmap(im)
    End Sub

    Public Shared Sub borraImagen(ByVal n As Integer)
        If numeroDeImagenes = 0 Then Exit Sub
        If numeroDeImagenes = 1 Then
            numeroDeImagenes = 0
            Exit Sub
        End If
        ' Shifts later images and comments down by one to close the gap at n. For example, with 3
        ' images, removing 1 moves 2→1 and 3→2, leaving a count of 2.
        For k = n To numeroDeImagenes - 1
            imagen(k) = imagen(k + 1)
            comentario(k) = comentario(k + 1)
        Next
        numeroDeImagenes = numeroDeImagenes - 1
    End Sub

    Public Shared Sub recibeComentario(ByVal n As Integer, ByVal s As String)
        comentario(n) = s
    End Sub

    Public Shared Sub recibeLogoContractor(ByVal im As Bitmap)
        existeLogoContractor = True
        logoContractor = im
    End Sub

    Public Shared Sub reset()
        numeroDeImagenes = 0
        numeroDeImagenPrincipal = 0
    End Sub
End Class

Public Class datosVisor3d
End Class

Public Class datosProyecto
    Public projectName As String = ""
    Public projectNumber As String = ""
    Public projectClient As String = ""
    Public projectAddress As String = ""
    Public projectCreatedBy As String = ""
    Public projectDate As String = ""
    Public projectComments As String = ""

    Public Sub reset()
        projectName = ""
        projectNumber = ""
        projectClient = ""
        projectAddress = ""
        projectCreatedBy = ""
        projectDate = ""
        projectComments = ""
    End Sub
End Class
