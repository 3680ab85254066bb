''' <summary>
''' Stores an undo snapshot of a project's speakers, microphones and audience planes in 1-based
''' slots up to each count field. AutoCopiaProject fills it from a live Projecto and builds a new
''' object in every used slot. AutoCopiaProject_undo_corrimiento then copies another snapshot into
''' the speaker and plane objects already there.
''' </summary>
Public Class ProjectoParaUndo

    Public numeroMaximoDeSpeakers As Integer = 300
    ''' <summary>
    ''' Array sizes come from the maximum fields when the object is built, giving indices 0 to the
    ''' project's maxima (300 speakers, 50 mics, 200 planes).
    ''' Index 0 is never filled, and changing a maximum later does not resize its array.
    ''' </summary>
    Public speaker(numeroMaximoDeSpeakers) As Speakers
    Public numeroMaximoDeMics As Integer = 50
    Public mic(numeroMaximoDeMics) As Microfono
    Public numeroMaximoDePlanos As Integer = 200
    Public plano(numeroMaximoDePlanos) As Superficie_de_audienciaPARA_UNDO
    Public numeroDeSpeakers As Integer
    Public numeroDeMics As Integer
    Public numeroDePlanos As Integer

    ''' <summary>
    ''' Reuses the speaker and plane objects in slots 1 to pro's counts, so those slots must already
    ''' hold objects, as they do after AutoCopiaProject. Microphones are rebuilt on each call, and
    ''' slots above the new counts keep their old contents.
    ''' </summary>
    Public Sub AutoCopiaProject_undo_corrimiento(ByVal pro As ProjectoParaUndo)
        Me.numeroDeSpeakers = pro.numeroDeSpeakers
        For i = 1 To pro.numeroDeSpeakers
            Me.speaker(i).autoCopiaOtroSpeaker(pro.speaker(i))
        Next
        Me.numeroDeMics = pro.numeroDeMics
        For i = 1 To pro.numeroDeMics
            Me.mic(i) = New Microfono(1)
            Me.mic(i).autoCopiaOtroMic(pro.mic(i))
        Next
        Me.numeroDePlanos = pro.numeroDePlanos
        For i = 1 To pro.numeroDePlanos
            Me.plano(i).autoCopiaOtraAudienciaREAL(pro.plano(i))
        Next
    End Sub
    ''' <summary>
    ''' Each loop runs from 1 to the source count, so a count above the matching maximum indexes
    ''' past the end of the array.
    ''' </summary>
    Public Sub AutoCopiaProject(ByVal pro As Projecto)
        Me.numeroDeSpeakers = pro.numeroDeSpeakers
        For i = 1 To pro.numeroDeSpeakers
            Me.speaker(i) = New Speakers(1)
            Me.speaker(i).autoCopiaOtroSpeaker(pro.speaker(i))
        Next
        Me.numeroDeMics = pro.numeroDeMics
        For i = 1 To pro.numeroDeMics
            Me.mic(i) = New Microfono(i)
            Me.mic(i).autoCopiaOtroMic(pro.mic(i))
        Next
        Me.numeroDePlanos = pro.numeroDePlanos
        For i = 1 To pro.numeroDePlanos
            Me.plano(i) = New Superficie_de_audienciaPARA_UNDO
            Me.plano(i).autoCopiaOtraAudienciaPARA_UNDO(pro.plano(i))
        Next
    End Sub
End Class
