''' <summary>
''' Builds and holds a shared ground grid of 3D segments lying on the z = 0 plane. inicializar
''' creates grilla_10m, fills it through z_configura_grilla_10m, and points grilla_actual at it. The
''' fill writes into an ImagenAntigua that already exists, so it must run after grilla_10m is
''' constructed. It overwrites the object's default figure lines and leaves its line count at 24.
''' </summary>
Public Class Grillas3d
    Public Shared grilla_10m, grilla_actual As ImagenAntigua
    ''' <summary>
    ''' grilla_actual ends up referring to the same object as grilla_10m, so a change through one is
    ''' seen through the other.
    ''' </summary>
    Shared Sub inicializar()
        grilla_10m = New ImagenAntigua
        z_configura_grilla_10m()
        grilla_actual = New ImagenAntigua
        grilla_actual = grilla_10m
    End Sub
    Public Shared Sub z_configura_grilla_10m()
        Dim delta, d0, x As Double
        Dim i, j As Integer
        'LINEAS VERTICALES
        d0 = 50
        delta = 10
        ' With d0 = 50 and delta = 10, each loop emits six lines (0, 10, ..., 50 or 0, -10, ...,
        ' -50), so j ends at 24. The line at offset 0 is written by both the positive and the
        ' negative loop of each direction.
        j = 0.0
        For x = 0.0 To d0 Step delta
            j = j + 1
            grilla_10m.linea(j).vertice1.x = x
            grilla_10m.linea(j).vertice1.y = -d0
            grilla_10m.linea(j).vertice1.z = 0.0
            grilla_10m.linea(j).vertice2.x = x
            grilla_10m.linea(j).vertice2.y = d0
            grilla_10m.linea(j).vertice2.z = 0.0
        Next

        For x = 0.0 To -d0 Step -delta
            j = j + 1
            grilla_10m.linea(j).vertice1.x = x
            grilla_10m.linea(j).vertice1.y = -d0
            grilla_10m.linea(j).vertice1.z = 0.0
            grilla_10m.linea(j).vertice2.x = x
            grilla_10m.linea(j).vertice2.y = d0
            grilla_10m.linea(j).vertice2.z = 0.0
        Next

        ' These lines run along x, from -50 to 50, and use the loop value as their y offset.
        For x = 0.0 To d0 Step delta
            j = j + 1
            grilla_10m.linea(j).vertice1.x = -d0
            grilla_10m.linea(j).vertice1.y = x
            grilla_10m.linea(j).vertice1.z = 0.0
            grilla_10m.linea(j).vertice2.x = d0
            grilla_10m.linea(j).vertice2.y = x
            grilla_10m.linea(j).vertice2.z = 0.0
        Next

        For x = 0.0 To -d0 Step -delta
            j = j + 1
            grilla_10m.linea(j).vertice1.x = -d0
            grilla_10m.linea(j).vertice1.y = x
            grilla_10m.linea(j).vertice1.z = 0.0
            grilla_10m.linea(j).vertice2.x = d0
            grilla_10m.linea(j).vertice2.y = x
            grilla_10m.linea(j).vertice2.z = 0.0
        Next
        grilla_10m.numero_de_lineas = j
    End Sub
End Class
