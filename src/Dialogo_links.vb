''' <summary>
''' Lists the speaker models the project uses (speakers that are on), each once, and opens the
''' model's information page (Model.getUrlInfo) in the system's browser when one is chosen.
''' </summary>
Public Class Dialogo_links

    Private modelos As New List(Of Model)

    Public Sub actualizarControles()
        modelos.Clear()
        jLinks.Items.Clear()
        For i = 1 To acceso.project.numeroDeSpeakers
            Dim modelo As Model = acceso.project.speaker(i).getModel
            If acceso.project.speaker(i).isOn And Not modelos.Contains(modelo) Then
                modelos.Add(modelo)
                jLinks.Items.Add(modelo.getName & "   " & modelo.getUrlInfo)
            End If
        Next
    End Sub

    Private Sub abrir()
        If jLinks.SelectedIndex < 0 Then Exit Sub
        System.Diagnostics.Process.Start(modelos(jLinks.SelectedIndex).getUrlInfo)
    End Sub

    Private Sub jLinks_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jLinks.DoubleClick
        abrir()
    End Sub

    Private Sub jAbrir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jAbrir.Click
        abrir()
    End Sub
End Class
