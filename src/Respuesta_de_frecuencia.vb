''' <summary>
''' Frequency response window: a visor_de_respuesta_de_frecuencia under a strip with one label
''' per microphone (1 to 10) and the frequency under the cursor.
''' </summary>
Public Class Respuesta_de_frecuencia

    Public visor As visor_de_respuesta_de_frecuencia
    Dim numero_de_identificacion As Integer = 0

    Public Sub New()
        InitializeComponent()

        visor = New visor_de_respuesta_de_frecuencia
        visor.Parent = SplitContainer1.Panel2
        visor.Dock = DockStyle.Fill
    End Sub

    ''' <summary>
    ''' The visor reads project.mic when it takes the labels, so the project comes first.
    ''' </summary>
    Sub recibe_inicializacion(ByRef project_ As Projecto)
        visor.recibe_inicializacion(project_)
        visor.recibe_labels(Label1, Label2, Label3, Label4, Label5, Label6, Label7, Label8, Label9, Label10, labelFrecuencia)
    End Sub

    Sub dibuja_respuesta()
        visor.dibuja_respuesta()
    End Sub

    Sub set_numero_de_identificacion(ByVal index As Integer)
        numero_de_identificacion = index
    End Sub

    ''' <summary>
    ''' Hooked to the FormClosed of the window that holds it, so Manejador stops redrawing it.
    ''' </summary>
    Sub form_closed(ByVal sender As Object, ByVal e As FormClosedEventArgs)
        Manejador.destruye_respuesta(numero_de_identificacion)
    End Sub
End Class
