Public Class MeshDirect
    'para USO del módulo de direct que permite dar suavidad a las mallas. 
    Public numeroMaximoDeTriangulos As Integer = 1000000
    ''' <summary>
    ''' Holds 1,000,001 references, and this class creates none of the entries.
    ''' </summary>
    Public tr(numeroMaximoDeTriangulos) As Triangulos
    Public numeroDeTriangulos As Integer = 0
    Private estado As Boolean = False
    Private transparencia As Double = 50
    Private showFaceOwnColor As Boolean = False

    ''' <summary>
    ''' Only the count and the on flag are reset. Entries in tr and the transparency and face-colour
    ''' settings stay as they were.
    ''' </summary>
    Sub resetMesh()
        'resetea el mesh para un nuevo proyecto.
        numeroDeTriangulos = 0
        estado = False
    End Sub

    Sub setTransparencia(ByVal valor As Double)
        transparencia = valor
    End Sub

    Function getTransparencia()
        Return transparencia
    End Function

    Sub setShowFaceOwnColor(ByVal valor As Boolean)
        showFaceOwnColor = valor
    End Sub

    Function isShowingFaceOwnColor()
        Return showFaceOwnColor
    End Function

    Public Function isOn()
        Return Me.estado
    End Function

    Public Sub setOn(ByVal b As Boolean)
        estado = b
    End Sub

End Class
