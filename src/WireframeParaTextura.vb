''' <summary>
''' Models a flat rectangle that carries a texture, with its corners set from a position, a rotation
''' about z and a width. actualizarPuntos derives the length from the bitmap's aspect ratio, builds
''' the corners with the near edge centred on `ubicacion`, rotates them about that point and then
''' translates them. resetTEXTURA clears the position and width but does not rebuild `p`, so
''' actualizarPuntos must run after it.
''' </summary>
Public Class WireframeParaTextura
    Public estado As Boolean = True

    Public texturaIsCargada As Boolean
    Public id_textura As Integer
    Public texturePath As String
    Public textureFileName As String = ""
    Public ubicacion As punto3d 'posicion inferior izquierda
    Public rotacion As Double
    Public escala As Double
    Public ancho As Double = 20
    Public largo As Double = 20
    Public anchoBitmap As Double

    Public largoBitmap As Double
    Public p(4) As punto3d '4 puntos que definen los limites del rectangulo

    Public Sub New()
        ubicacion = New punto3d
        For i = 1 To 4
            p(i) = New punto3d
        Next
        actualizarPuntos()

    End Sub
    Public Sub resetTEXTURA()
      texturaIsCargada = False
      ubicacion.x = 0
      ubicacion.y = 0
      ubicacion.z = 0
      ancho = 20
      estado = True

    End Sub
    Public Sub actualizarPuntos()
        ' Keeps the bitmap's proportions: ancho 20 with a 400 by 200 bitmap gives largo = 20 * 200
        ' / 400 = 10. Until both bitmap sizes are set, this is 0/0 in Double and largo becomes
        ' NaN.
        largo = ((ancho * largoBitmap) / anchoBitmap)
        Dim p_(4) As punto3d
        For i = 1 To 4
            p_(i) = New punto3d
        Next

        'caso simple de rotacion 0
        p_(1).y = -ancho / 2
        p_(1).x = 0
        p_(2).y = ancho / 2
        p_(2).x = 0
        p_(3).y = ancho / 2
        p_(3).x = largo
        p_(4).y = -ancho / 2
        p_(4).x = largo

        p_(1).z = -0.1
        p_(2).z = -0.1
        p_(3).z = -0.1
        p_(4).z = -0.1

        ' Rotating before translating makes `ubicacion` the pivot, because the near edge is
        ' centred on the local origin.
        For i = 1 To 4
            p_(i) = Calculador.rotar_en_z(p_(i), rotacion)
        Next

        'trasladar
        For i = 1 To 4
            p_(i).x = p_(i).x + ubicacion.x
            p_(i).y = p_(i).y + ubicacion.y
            p_(i).z = p_(i).z + ubicacion.z
        Next

        ' Reorders the corners so that, before rotation, p(1) to p(4) are (largo, +ancho/2), (0,
        ' +ancho/2), (0, -ancho/2) and (largo, -ancho/2). This traces the rectangle's boundary in
        ' order, all at z = -0.1 relative to `ubicacion`.
        p(1) = p_(3)
        p(2) = p_(2)
        p(3) = p_(1)
        p(4) = p_(4)



    End Sub

End Class
