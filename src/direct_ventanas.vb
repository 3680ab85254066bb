Partial Public Class direct
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens a new window with a frequency response, registered with Manejador so it redraws on
    ''' every change. At the window limit nothing opens.
    ''' </summary>
    Private Sub crea_new_frequency_response()
        Dim res As Respuesta_de_frecuencia
        If Manejador.numero_de_respuesta >= Manejador.numero_MAXIMO_de_respuesta Then Exit Sub
        Config.controles_deshabilitados = True
        Dim F1 As New Form
        F1.Icon = Icon
        F1.Text = "Frequency response - Direct"
        F1.Width = 600
        F1.Height = 350
        res = New Respuesta_de_frecuencia
        res.recibe_inicializacion(project)
        Manejador.recibe_respuesta_de_frecuencia(res)
        res.Parent = F1
        res.Dock = DockStyle.Fill
        F1.Visible = True
        AddHandler F1.FormClosed, AddressOf res.form_closed
        res.dibuja_respuesta()
        F1.Owner = Me
        Config.controles_deshabilitados = False
    End Sub

    ''' <summary>
    ''' Opens a new window with an SPL bar. Manejador keeps five bars at most; past that the new
    ''' bar is not repainted on changes.
    ''' </summary>
    Private Sub crea_new_barra_spl()
        Config.controles_deshabilitados = True
        Dim F1 As New Form
        F1.Icon = Icon
        F1.Text = "SPL"
        F1.ShowIcon = False
        F1.Width = 80
        F1.Height = 400
        Dim barra As New BarraSpl
        Manejador.recibe_barra_spl(barra)
        barra.Parent = F1
        barra.Dock = DockStyle.Fill
        F1.Visible = True
        barra.PintaBarraSpl()
        F1.Owner = Me
        Config.controles_deshabilitados = False
    End Sub
End Class
