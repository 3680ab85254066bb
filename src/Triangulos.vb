''' <summary>
''' One face of a mesh: corners p(1) to p(3), its layer name and its own colour r, g, b (0 to 255).
''' </summary>
<Serializable()> _
Public Class Triangulos
    Public p(3) As punto3d
    Public r, g, b As Integer
    Public layer As String
    Public Sub New()
        For i As Integer = 1 To 3
            p(i) = New punto3d
        Next
    End Sub
End Class
