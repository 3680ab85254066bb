''' <summary>
''' Lists each switched-on speaker's 3D distance to the first microphone's image and its arrival
''' time, both rounded to one decimal. actualizar relies on project having been set when the form
''' loaded.
''' </summary>
Public Class Dialogo_arrivals1
    Public project As Projecto

    Private Sub Dialogo_arrivals1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        project = acceso.project
    End Sub

    Public Sub actualizar()
        Dim s As String = ""
        Dim s2 As String

        s2 = vbCrLf

        Dim m As Microfono
        m = project.mic(1)

        Dim a As Speakers
        Dim d As Double

        For k = 1 To project.numeroDeSpeakers
            If project.speaker(k).isOn Then
                a = project.speaker(k)
                d = distancia_3d(a.forma.ubicacion, m.image.ubicacion)
                Dim t As Double
                ' Example: d = 6.88 gives 0.02 s, which the next line turns into 20 ms.
                t = d / 344
                t = 1000 * t
                d = Math.Round(d * 10) / 10
                t = Math.Round(t * 10) / 10
                s = s & "Spk " & k & " : " & d & " m - t: " & t & " ms" & s2
            End If
        Next
        TextBox1.Text = s
    End Sub
End Class
