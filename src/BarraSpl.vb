''' <summary>
''' SPL legend beside a view: the colours of Colores_de_spl from maximoSplParaBarras at the top to
''' minimoSplParaBarras at the bottom, with their dB labels.
''' </summary>
Public Class BarraSpl

    Public Shared MODO_ABSOLUTO As Integer = 0
    Public Shared MODO_RELATIVO As Integer = 1

    ''' <summary>
    ''' In MODO_RELATIVO the labels read the level minus Config.reduccionRelativa, so the
    ''' reference level reads 0. The 3D view starts at two octaves, a relative bandwidth.
    ''' </summary>
    Public modo As Integer = MODO_RELATIVO

    Dim numero_de_identificacion As Integer = 0

    Sub set_numero_de_identificacion(ByVal index As Integer)
        numero_de_identificacion = index
    End Sub

    Public Sub PintaBarraSpl()
        ' A minimised window leaves no pixel to paint.
        If jBarra.Width < 1 Or jBarra.Height < 1 Then Exit Sub

        Dim bmp As New Bitmap(jBarra.Width, jBarra.Height)
        Dim g As Graphics = Graphics.FromImage(bmp)
        Dim pen As New Pen(Color.Black, 1)
        Dim rango As Double = maximoSplParaBarras - minimoSplParaBarras
        Dim alto As Integer = jBarra.Height

        ' One row per pixel, each in the colour the views give its level.
        For y As Integer = 0 To alto - 1
            pen.Color = get_color_from_spl(maximoSplParaBarras - rango * y / alto)
            g.DrawLine(pen, 0, y, jBarra.Width, y)
        Next

        ' Labels at whole multiples of the first step that leaves 15 px between them.
        Dim paso As Double = 50
        For Each p As Double In New Double() {1, 2, 5, 10, 20, 50}
            If p * alto / rango >= 15 Then
                paso = p
                Exit For
            End If
        Next

        Dim fuente As New Font("arial", 7)
        Dim referencia As Double = 0
        If modo = MODO_RELATIVO Then referencia = reduccionRelativa

        Dim nivel As Double = Math.Ceiling(minimoSplParaBarras / paso) * paso
        Do While nivel <= maximoSplParaBarras
            Dim y As Integer = (maximoSplParaBarras - nivel) / rango * alto
            pen.Color = Color.Black
            g.DrawLine(pen, 0, y, 4, y)
            g.DrawString(CStr(Math.Round(nivel - referencia)), fuente, Brushes.Black, 4, y - 6)
            nivel += paso
        Loop

        jBarra.Image = bmp
    End Sub

    Private Sub BarraSpl_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        If controles_deshabilitados Then Exit Sub
        PintaBarraSpl()
    End Sub
End Class
