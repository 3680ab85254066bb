''' <summary>
''' Mesh quadrilateral with corner points indexed 1–4 (slot 0 is unused) plus a center point.
''' </summary>
<Serializable()>
Public Class Cuadrilatero_de_malla
    Public p() As punto3d
    Public punto_central As punto3d

    Public Sub New()
        ReDim p(4)
        punto_central = New punto3d
        For N = 1 To 4
            p(N) = New punto3d

        Next
    End Sub
End Class
