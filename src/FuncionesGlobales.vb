' Shared helpers that add speakers and microphones to the shared project, open the main form's
' tool dialogs and reset the SPL colour and bar settings. The add routines raise the shared
' controles_deshabilitados flag, bump the project count, build the object and its controls, and
' place them on the main form before lowering the flag. The dialog openers save the flag and
' restore it rather than clearing it.
Imports System.Math
Public Class FuncionesGlobales
    ''' <summary>
    ''' Shared project whose counts and 1-based speaker and mic arrays the add routines extend; it
    ''' must be assigned before any of them runs.
    ''' </summary>
    Public Shared project As Projecto
    Shared Sub añadeUnSpeaker()
        ' At the limit nothing is added: with a maximum of 4 and 4 speakers the call returns,
        ' while with 3 it creates speaker(4).
        If (project.numeroDeSpeakers = project.verdadero_maximo_de_speakers) Then
            Exit Sub
        End If

        controles_deshabilitados = True
        ' The count is raised first so the new object, its controls and its placement all use the
        ' new 1-based number.
        project.numeroDeSpeakers = project.numeroDeSpeakers + 1


        project.speaker(project.numeroDeSpeakers) = New Speakers(project.numeroDeSpeakers)

        Controles.añade_controles_para_speakers(1)
        acceso.mainForm.ubica_control_speaker_por_numero(project.numeroDeSpeakers)
        controles_deshabilitados = False
    End Sub

    Shared Sub añadeUnaAudiencia()
        acceso.mainForm.añadeUnaAudiencia()
    End Sub

    Shared Sub resetBarrasSpl()
        redondearAMultiploDB = False
        multiplodBParaRedondear = 1.0
        minimoSplParaColores = default_MinimoSplParaColores
        rangoDinamicoParaListaDeColoresSPL = default_RangoDinamicoParaListaDeColoresSPL
        minimoSplParaBarras = default_MinimoSplParaBarras
        maximoSplParaBarras = default_MaximoSplParaBarras
        reduccionRelativa = reduccionRelativaDEFAULT
        ' The defaults are written before these calls so the bar and system refresh read the reset
        ' values.
        variacion_en_BARRA_spl()
        variacion_en_sistema(True)
    End Sub
    Shared Sub añadeUnMic()
        If (project.numeroDeMics = project.verdadero_maximo_de_mics) Then
            Exit Sub
        End If

        controles_deshabilitados = True
        project.numeroDeMics = project.numeroDeMics + 1


        project.mic(project.numeroDeMics) = New Microfono(project.numeroDeMics)

        Controles.añade_controles_para_mics(1)
        acceso.mainForm.ubica_control_mic_por_numero(project.numeroDeMics)
        controles_deshabilitados = False
    End Sub

    Shared Sub muestraDoToSelected()
        Dim previo = controles_deshabilitados
        controles_deshabilitados = True
        Dialogo_doToSelected.inicializar()
        Dialogo_doToSelected.Owner = acceso.mainForm
        ' The dialog is shown through Visible rather than ShowDialog, so the flag is restored as
        ' soon as the dialog appears, not when it closes.
        Dialogo_doToSelected.Visible = True
        controles_deshabilitados = previo
    End Sub

    Shared Sub muestraDoToAudiences()
        Dim previo = controles_deshabilitados
        controles_deshabilitados = True
        Dialogo_DoToAudiences.inicializar()
        Dialogo_DoToAudiences.Owner = acceso.mainForm
        Dialogo_DoToAudiences.Visible = True
        controles_deshabilitados = previo
    End Sub

    Shared Sub muestraDialogoPesosYMedidas()
        Dim previo = controles_deshabilitados
        controles_deshabilitados = True
        Dialogo_pesos.inicializar()
        Dialogo_pesos.Owner = acceso.mainForm
        Dialogo_pesos.Visible = True
        controles_deshabilitados = previo
    End Sub

End Class
