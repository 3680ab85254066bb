''' <summary>
''' Plain data holder: a line count, a line array indexed 0 to numero_maximo_de_lineas, and a mesh.
''' </summary>
Public Class dibujoDeSpeaker

    Public numero_de_lineas As Integer = 0
    Public Shared numero_maximo_de_lineas As Integer = 1000000
    Public linea(numero_maximo_de_lineas) As Linea
    Public mesh As MeshDirect


    Public Sub New()

    End Sub

End Class
