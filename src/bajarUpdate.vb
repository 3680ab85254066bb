''' <summary>
''' Shown by Config.revisaVersion when the served version file differs from Config.version.
''' </summary>
Public Class bajarUpdate

    Public Sub inicializar(ByVal nuevaVersion As String, ByVal novedades As String, ByVal direccionDeDescarga As String)
        Label1.Text = "A new version is available: " + nuevaVersion
        TextBox1.Text = novedades
        LinkLabel1.Text = direccionDeDescarga
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Process.Start(LinkLabel1.Text)
    End Sub
End Class
