' Holds one sound-system design: fixed-size arrays of speakers, microphones, audience planes and
' layers, used from index 1, with a live count for each that marks how many slots are in use.
' Editing methods copy, swap, delete, paste and shift items by copying settings between existing
' slot objects rather than moving the objects. The autorizacion methods set each item's autorizado
' flag from its on, mute, solo and layer state. Price and weight refresh the speaker flags
' themselves, while the SPL calculations only read them. A slot counts as free when it is off and
' sits exactly at the origin, which the reset and install methods rely on.
Imports Direct.Funciones
Imports OpenTK
Imports OpenTK.Graphics.OpenGL

''' <summary>
''' Marked serializable so the whole object graph can be saved; the two Shared copy indexes belong
''' to the class and are not part of a serialized instance.
''' </summary>
<Serializable()> _
Public Class Projecto

    ''' <summary>
    ''' VB sizes an array by its last index, so speaker(300) has slots 0 to 300; the loops in this
    ''' class start at 1.
    ''' </summary>
    Public verdadero_maximo_de_speakers As Integer = 300
    Public verdadero_maximo_de_mics As Integer = 50
    Public verdadero_maximo_de_audiencias As Integer = 200
    Public verdadero_maximo_de_layers As Integer = 50

    Public numero_por_defecto_de_speakers As Integer = 10
    Public numero_por_defecto_de_mics As Integer = 10
    Public numero_por_defecto_de_audiencias As Integer = 10
    Public numero_por_defecto_de_layers As Integer = 20

    ''' <summary>
    ''' Field initializers run in declaration order, so these counts take the defaults declared just
    ''' above; placed before them they would start at 0.
    ''' </summary>
    Public numeroDeSpeakers As Integer = numero_por_defecto_de_speakers
    Public numeroDeMics As Integer = numero_por_defecto_de_mics
    Public numeroDePlanos As Integer = numero_por_defecto_de_audiencias
    Public numeroDeLayers As Integer = numero_por_defecto_de_layers

    ''' <summary>
    ''' The arrays are sized from the maximum fields when the object is built, so changing those
    ''' fields afterwards does not resize them.
    ''' </summary>
    Public plano(verdadero_maximo_de_audiencias) As Superficie_de_audiencia
    Public speaker(verdadero_maximo_de_speakers) As Speakers
    Public mic(verdadero_maximo_de_mics) As Microfono
    Public layer(verdadero_maximo_de_layers) As Layer_
    ''' <summary>
    ''' Together with idDeSpeakerCopiado this is the multi-copy list, filled by
    ''' copiarMultiplesCajasSeleccionadas and read by pegarMultiplesCajasCopiadas.
    ''' </summary>
    Public numeroDeSpeakersCopiados As Integer = 0
    Public idDeSpeakerCopiado(verdadero_maximo_de_speakers) As Integer

    ''' <summary>
    ''' Shared by every project instance; they name the source slot for copyPasteSpeakerMultiple and
    ''' copyPasteAudienciaMultiple, and projectRESET leaves them alone. The default 0 names a slot
    ''' the constructor never fills.
    ''' </summary>
    Public Shared copiedSpeaker As Integer = 0
    Public Shared copiedAudience As Integer = 0

    Public datos As datosProyecto

    ''' <summary>
    ''' resetAmplificadores clears indexes 1 to numeroDeModelosAmplificador, so that value must not
    ''' exceed 6.
    ''' </summary>
    Public numeroDeAmps(6) As Integer
    Public textura As WireframeParaTextura
    Private global_crossover As Cross_over


    Public dibujo As Dibujo_de_direct
    ''' <summary>
    ''' Slot chosen by the latest instalaUnSpeakerEnPunto call; pegarMultiplesCajasCopiadas reads it
    ''' right after installing to learn where the new speaker went.
    ''' </summary>
    Public idDeUltimoSpeakerInstaladoAlVuelo As Integer = 0
    'constructor-----------------------------------------------------------------------
    Public Sub New()
        ' clases iniciales
        global_crossover = New Cross_over(100, Cross_over.TYPE_LINKWITZ_RILEY, Cross_over.SLOPE_24dB_OCT)
        ' Builds the default scene: a 100 Hz Linkwitz-Riley 24 dB/oct global crossover, then the
        ' default number of speakers, mics, planes and layers in slots from 1, leaving slot 0 of
        ' each array empty.
        datos = New datosProyecto
        textura = New WireframeParaTextura
        ' Speakers.project is shared, so the most recently constructed project is the one all
        ' speakers point to; it is set before any speaker is created so it is already in place
        ' while they are built.
        Speakers.project = Me
        For n = 1 To numeroDeSpeakers
            speaker(n) = New Speakers(n)
        Next
        For n = 1 To numeroDeMics
            mic(n) = New Microfono(n)
            ' Mics start at x = 10, the same x that projectRESET gives them.
            mic(n).image.setUbicacion_X(10)
        Next
        For n = 1 To numeroDePlanos
            plano(n) = New Superficie_de_audiencia
            plano(n).setNumeroDeId(n)
            plano(n).actualizar_puntos()
            ' The first ten planes take the colour at the same index of coloresDeMics; later
            ' planes share the default audience colour.
            If n <= 10 Then
                plano(n).setColor(coloresDeMics(n))
            Else
                plano(n).setColor(audienciasColorPorDefecto)
            End If
            plano(n).project = Me

        Next

        ' The layer objects must exist before resetLayers, which only sets their state and creates
        ' none.
        For n = 1 To numeroDeLayers
            layer(n) = New Layer_
        Next

        Call resetLayers()

        dibujo = New Dibujo_de_direct

    End Sub

    ''' <summary>
    ''' Calls resetSpeaker only on selected speakers within the current count.
    ''' </summary>
    Public Sub resetASpeakersSeleccionados()
        Dim n As Integer
        For n = 1 To numeroDeSpeakers
            If speaker(n).isSelected Then
                speaker(n).resetSpeaker()
            End If
        Next

    End Sub
    Public Sub resetAAudienciasSeleccionadas()
        Dim n As Integer
        For n = 1 To numeroDePlanos
            If plano(n).isSelected Then
                plano(n).resetAudiencia()
            End If
        Next

    End Sub
    ''' <summary>
    ''' Refreshes the speaker flags first, so the total covers only speakers that are on, unmuted,
    ''' in a layer that is on and, when any speaker is soloed, soloed. With no declared return type,
    ''' callers receive the Double boxed as Object.
    ''' </summary>
    Public Function getPrecioTotal()
        Dim precio As Double = 0
        autorizacionDeCajas()
        For n = 1 To numeroDeSpeakers
            If speaker(n).autorizado Then
                precio += speaker(n).getModel.getPrecio
            End If
        Next
        Return precio
    End Function
    ''' <summary>
    ''' Same filter as getPrecioTotal, summing each authorised model's weight in kilograms.
    ''' </summary>
    Public Function getPesoTotal()
        Dim peso As Double = 0
        autorizacionDeCajas()
        For n = 1 To numeroDeSpeakers
            If speaker(n).autorizado Then
                peso += speaker(n).getModel.getPesoKg
            End If
        Next
        Return peso
    End Function
    ''' <summary>
    ''' Copies placement, size, colour, state and layer from one plane into another; the destination
    ''' keeps its own id and selection. actualizar_puntos runs last so the geometry is rebuilt after
    ''' every size and position field is set.
    ''' </summary>
    Public Sub copyPasteAudiencia(ByVal numeroOrigen As Integer, ByVal numeroDestino As Integer)

        Dim org = plano(numeroOrigen)
        Dim des = plano(numeroDestino)

        des.setOn(org.isOn)
        des.setSolo(org.getSolo)
        des.setUbicacion_X(org.ubicacion.x)
        des.setUbicacion_Y(org.ubicacion.y)
        des.setUbicacion_Z(org.ubicacion.z)
        des.setNombre(org.nombre)
        des.setColorR(org.colorR)
        des.setColorG(org.colorG)
        des.setColorB(org.colorB)
        des.setRotacion(org.getRotacion)
        des.setAlfa(org.getAlfa)
        des.setL(org.L)
        des.setAncho1(org.ancho1)
        des.setAncho2(org.ancho2)
        des.locked_anchos = org.locked_anchos
        des.setLayer(org.getLayer)
        des.actualizar_puntos()

    End Sub

    ''' <summary>
    ''' Shifts the scene so the given point becomes the origin by subtracting it from every speaker,
    ''' mic and plane that is on, every drawing line and mesh vertex, and the texture. Items that
    ''' are off keep their coordinates, so off slots at the origin stay free for the
    ''' determinaSiguiente methods. Example: a speaker at (5, 2, 0) with the origin moved to (3, 1,
    ''' 0) ends at (2, 1, 0).
    ''' </summary>
    Public Sub moveOriginTo(ByVal x As Double, y As Double, z As Double)

        Dim p0ffset As New punto3d
        p0ffset.x = x
        p0ffset.y = y
        p0ffset.z = z
        Dim n, h, i, j, k, k2, k3 As Integer
        For n = 1 To numeroDeSpeakers
            If speaker(n).isOn Then
                speaker(n).forma.setUbicacion_X(speaker(n).forma.getUbicacionX - p0ffset.x)
                speaker(n).forma.setUbicacion_Y(speaker(n).forma.getUbicacionY - p0ffset.y)
                speaker(n).forma.setUbicacion_Z(speaker(n).forma.getUbicacionZ - p0ffset.z)
                speaker(n).actualizar_wireframe()
            End If
        Next
        For n = 1 To numeroDeMics
            If mic(n).isOn Then
                mic(n).image.setUbicacion_X(mic(n).image.ubicacion.x - p0ffset.x)
                mic(n).image.setUbicacion_Y(mic(n).image.ubicacion.y - p0ffset.y)
                mic(n).image.setUbicacion_Z(mic(n).image.ubicacion.z - p0ffset.z)
                mic(n).image.actualizar_puntos()
            End If
        Next
        For n = 1 To numeroDePlanos
            If plano(n).isOn Then
                plano(n).setUbicacion_X(plano(n).ubicacion.x - p0ffset.x)
                plano(n).setUbicacion_Y(plano(n).ubicacion.y - p0ffset.y)
                plano(n).setUbicacion_Z(plano(n).ubicacion.z - p0ffset.z)
                plano(n).actualizar_puntos()
            End If
        Next
        ' Line vertices are rebuilt from p1 and p2, which this method leaves unchanged, so the
        ' line shift is measured from those stored points and not from the current vertices.
        For n = 1 To dibujo.numero_de_lineas
            dibujo.linea(n).vertice1.x = dibujo.linea(n).p1.x - p0ffset.x
            dibujo.linea(n).vertice1.y = dibujo.linea(n).p1.y - p0ffset.y
            dibujo.linea(n).vertice1.z = dibujo.linea(n).p1.z - p0ffset.z

            dibujo.linea(n).vertice2.x = dibujo.linea(n).p2.x - p0ffset.x
            dibujo.linea(n).vertice2.y = dibujo.linea(n).p2.y - p0ffset.y
            dibujo.linea(n).vertice2.z = dibujo.linea(n).p2.z - p0ffset.z
        Next
        ' Mesh corners are shifted in place, so repeated calls add up for them; actualizarPuntos
        ' then refreshes the drawing.
        For n = 1 To dibujo.mesh.numeroDeTriangulos
            For j = 1 To 3
                dibujo.mesh.tr(n).p(j).x = dibujo.mesh.tr(n).p(j).x - p0ffset.x
                dibujo.mesh.tr(n).p(j).y = dibujo.mesh.tr(n).p(j).y - p0ffset.y
                dibujo.mesh.tr(n).p(j).z = dibujo.mesh.tr(n).p(j).z - p0ffset.z
            Next
        Next

        dibujo.actualizarPuntos()

        ' Only x and y of the texture move, and only when one is loaded.
        If textura.texturaIsCargada Then
            textura.ubicacion.x = textura.ubicacion.x - p0ffset.x
            textura.ubicacion.y = textura.ubicacion.y - p0ffset.y
            textura.actualizarPuntos()
        End If


    End Sub

    ''' <summary>
    ''' Clears selection only for speakers within the current count.
    ''' </summary>
    Public Sub resetSelectedSpeakers()
        Dim n As Integer
        For n = 1 To numeroDeSpeakers
            speaker(n).setSelected(False)
        Next
    End Sub
    Public Sub copiarMultiplesCajasSeleccionadas()
        Dim n As Integer
        Dim c As Integer = 0
        For n = 1 To numeroDeSpeakers
            ' idDeSpeakerCopiado has a slot for every speaker. With nothing selected, the count is
            ' not reset, so the previous copy list stays in effect.
            If speaker(n).isSelected Then
                c += 1
                numeroDeSpeakersCopiados = c
                ' Indexes are stored in ascending slot order, starting at position 1 of the list.
                idDeSpeakerCopiado(c) = n
            End If
        Next
    End Sub
    Public Sub selectAllSpeakers(ByVal b As Boolean)
        Dim n As Integer
        For n = 1 To numeroDeSpeakers
            speaker(n).setSelected(b)
        Next
    End Sub
    ''' <summary>
    ''' Pastes the copy list as new speakers arranged around datosModoPuntoPiso.pMemoria. The
    ''' centroid of the sources is found first, and each copy keeps its x and y offset from that
    ''' centroid and its source's height. Example: sources at x = 0 and x = 4 give centroid 2 and
    ''' offsets -2 and +2; with pMemoria.x = 10 the copies land at x = 8 and x = 12.
    ''' </summary>
    Public Sub pegarMultiplesCajasCopiadas()

        Dim pfocal As New punto3d
        Dim pfocalN As punto3d
        Dim pDif As New punto3d
        Dim n, target As Integer
        For n = 1 To numeroDeSpeakersCopiados
            pfocal.x = pfocal.x + speaker(idDeSpeakerCopiado(n)).forma.getUbicacionX
            pfocal.y = pfocal.y + speaker(idDeSpeakerCopiado(n)).forma.getUbicacionY
            pfocal.z = pfocal.z + speaker(idDeSpeakerCopiado(n)).forma.getUbicacionZ
        Next
        pfocal.x = pfocal.x / numeroDeSpeakersCopiados
        pfocal.y = pfocal.y / numeroDeSpeakersCopiados
        pfocal.z = pfocal.z / numeroDeSpeakersCopiados
        pfocalN = New punto3d
        ' Selection is cleared before the loop so that setSelected(True) below leaves exactly the
        ' new copies selected.
        Call resetSelectedSpeakers()
        Dim pos As New punto3d
        For n = 1 To numeroDeSpeakersCopiados
            target = idDeSpeakerCopiado(n)
            pDif.x = speaker(target).forma.getUbicacionX - pfocal.x
            pDif.y = speaker(target).forma.getUbicacionY - pfocal.y
            pDif.z = speaker(target).forma.getUbicacionZ - pfocal.z
            ' Installs a speaker at the origin in a free or newly added slot; because installing
            ' turns it on, the next pass cannot pick the same slot again.
            instalaUnSpeakerEnPunto(New punto3d, 0)
            Dim N_speaker As Integer = idDeUltimoSpeakerInstaladoAlVuelo
            pos.x = datosModoPuntoPiso.pMemoria.x + pDif.x
            pos.y = datosModoPuntoPiso.pMemoria.y + pDif.y
            pos.z = speaker(target).forma.getUbicacionZ
            ' copyPasteSpeaker also copies the source position, so the new position must be set
            ' after it, or the copy would sit on top of its source.
            Call copyPasteSpeaker(target, N_speaker)

            speaker(N_speaker).forma.setUbicacion(pos)
            speaker(N_speaker).actualizar_wireframe()
            speaker(N_speaker).setSelected(True)
        Next

    End Sub
    ''' <summary>
    ''' Copies one speaker's settings into another slot's existing object: state, position, model,
    ''' rotation, gain, delay, crossover choice and layer. Local crossover values are written into
    ''' the object returned by the destination's get_local_crossover, so the destination keeps its
    ''' own crossover instance. Selection is not copied.
    ''' </summary>
    Public Sub copyPasteSpeaker(ByVal numeroOrigen As Integer, ByVal numeroDestino As Integer)
        Dim org As Speakers = speaker(numeroOrigen)
        Dim des As Speakers = speaker(numeroDestino)

        des.setOn(org.isOn)
        des.setSolo(org.getSolo)
        des.setMute(org.getMute)
        des.setPolarity(org.getPolarity)
        des.forma.setUbicacion_X(org.forma.getUbicacionX)
        des.forma.setUbicacion_Y(org.forma.getUbicacionY)
        des.forma.setUbicacion_Z(org.forma.getUbicacionZ)
        des.setModelo(org.getModel)

        des.forma.setRotacion_x(org.forma.getRotacion_x)
        des.forma.setRotacion_y(org.forma.getRotacion_y)
        des.forma.setRotacion_z(org.forma.getRotacion_z)

        des.setGain(org.getGain)
        des.setDelay(org.getDelay)
        des.set_crossover_On(org.getCrossoverIsOn)
        des.setUseGlobalCrossover(org.isUseGlobalCrossover)

        Dim desC As Cross_over = des.get_local_crossover
        Dim orgC As Cross_over = org.get_local_crossover

        desC.setFreq_de_corte(orgC.getFreq_de_corte)
        desC.setOrden(orgC.getOrden)
        desC.setType(orgC.getTipo)
        des.setLayer(org.getLayer)
        des.actualizar_wireframe()
    End Sub
    ''' <summary>
    ''' Every selected speaker within the count takes the settings of slot copiedSpeaker; if that
    ''' slot is itself selected it is copied onto itself.
    ''' </summary>
    Public Sub copyPasteSpeakerMultiple()
        Dim n As Integer
        For n = 1 To numeroDeSpeakers
            If speaker(n).isSelected Then
                copyPasteSpeaker(copiedSpeaker, n)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Same as copyPasteSpeakerMultiple for planes, with copiedAudience as the source.
    ''' </summary>
    Public Sub copyPasteAudienciaMultiple()
        Dim n As Integer
        For n = 1 To numeroDePlanos
            If plano(n).isSelected Then
                copyPasteAudiencia(copiedAudience, n)
            End If
        Next
    End Sub
    ''' <summary>
    ''' True when any speaker, plane or mic is soloed, across all three kinds; the autorizacion
    ''' methods instead judge solo only within their own kind.
    ''' </summary>
    Public Function soloactivado()
        Dim solo_active As Boolean = False
        Dim n As Integer
        For n = 1 To numeroDeSpeakers
            If speaker(n).getSolo Then
                solo_active = True
            End If
        Next
        For n = 1 To numeroDePlanos
            If plano(n).getSolo Then
                solo_active = True
            End If
        Next
        For n = 1 To numeroDeMics
            If mic(n).getSolo Then
                solo_active = True
            End If
        Next
        Return solo_active
    End Function
    Public Sub setNumero_maximo_de_speaker(ByVal n As Integer)
        numeroDeSpeakers = n
        ' Slots 1..n are replaced with new speakers, so their settings are lost. Slots above n
        ' keep their old objects. n must not exceed 300. The copy list named the old slots, so it
        ' is cleared, as projectRESET does.
        numeroDeSpeakersCopiados = 0
        Speakers.numero_de_speakers_creados = 0
        For j = 1 To n
            speaker(j) = New Speakers(j)
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds mics 1 to n as new objects; unlike the constructor it does not move them to x = 10.
    ''' </summary>
    Public Sub setNumero_maximo_de_mics(ByVal n As Integer)

        numeroDeMics = n
        For j = 1 To n
            mic(j) = New Microfono(j)
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds planes 1 to n with only their id set; colour, project link and actualizar_puntos
    ''' are not applied here as the constructor does.
    ''' </summary>
    Public Sub setNumero_maximo_de_audiencias(ByVal n As Integer)

        Me.numeroDePlanos = n
        For j = 1 To n
            plano(j) = New Superficie_de_audiencia
            plano(j).setNumeroDeId(j)
        Next

    End Sub

    ''' <summary>
    ''' Returns the project-wide crossover; with no declared type callers receive it as Object.
    ''' </summary>
    Public Function getCrossover()
        Return global_crossover
    End Function

    ''' <summary>
    ''' A speaker is authorised only if it is on, not muted, in a layer that is on, and, when any
    ''' speaker is soloed, soloed itself. Example: with speakers 2 and 5 soloed, speaker 3 is
    ''' rejected even if on and unmuted. Solo on planes or mics has no effect here.
    ''' </summary>
    Public Sub autorizacionDeCajas()
        Dim any_solo_active As Boolean = False
        Dim n As Integer
        For n = 1 To Me.numeroDeSpeakers
            If Me.speaker(n).getSolo Then any_solo_active = True
        Next

        For n = 1 To Me.numeroDeSpeakers
            speaker(n).autorizado = True
            If Me.speaker(n).isOn = False Then speaker(n).autorizado = False
            If Me.speaker(n).get_mute Then speaker(n).autorizado = False
            If any_solo_active Then
                If Me.speaker(n).getSolo = False Then
                    speaker(n).autorizado = False
                End If
            End If
            ' The layer index comes straight from the speaker, so it must name a layer slot that
            ' has been created.
            If Me.layer(Me.speaker(n).getLayer).isOn = False Then Me.speaker(n).autorizado = False

        Next

    End Sub

    ''' <summary>
    ''' Restores the default layer count and turns those layers on with names "Layer 1", "Layer 2"
    ''' and so on; layers above the count keep their state but fall outside it.
    ''' </summary>
    Public Sub resetLayers()

        numeroDeLayers = numero_por_defecto_de_layers

        For n = 1 To numeroDeLayers
            layer(n).setOn(True)
            layer(n).setNombre("Layer " & n)
            layer(n).setNumero(n)
        Next

    End Sub

    ''' <summary>
    ''' Stores the seven strings in this fixed order: name, number, client, address, author, date,
    ''' comments.
    ''' </summary>
    Public Sub setData(ByVal d1 As String, ByVal d2 As String, ByVal d3 As String, ByVal d4 As String, ByVal d5 As String, ByVal d6 As String, ByVal d7 As String)

        datos.projectName = d1
        datos.projectNumber = d2
        datos.projectClient = d3
        datos.projectAddress = d4
        datos.projectCreatedBy = d5
        datos.projectDate = d6
        datos.projectComments = d7

    End Sub
    Public Sub autorizacionDeMicrofonos()

        '  Procedimiento para permitir que un micro se calcule o no. Son criterios:
        ' 1-No úse micros que están off
        ' 2-No úse microfonos que mides algo cercano a algún altavoz
        ' 3-No deje usar micros que estén muy cerca de un altavoz.

        Dim n, n2, n3 As Integer
        Dim any_solo_active As Boolean = False

        For n = 1 To numeroDeMics
            If mic(n).getSolo Then any_solo_active = True
        Next

        ' Solo is judged only among mics.
        For n = 1 To numeroDeMics
            mic(n).autorizado = True
            If mic(n).isOn = False Then mic(n).autorizado = False
            If any_solo_active Then
                If mic(n).getSolo = False Then
                    mic(n).autorizado = False
                End If
            End If
            For n2 = 1 To numeroDeSpeakers
                If speaker(n2).isOn Then
                    ' Every speaker that is on is tested, whether or not it is muted or
                    ' authorised, so a muted speaker still rejects a mic closer than 0.1 to it.
                    If distancia_3d(mic(n).image.ubicacion, speaker(n2).forma.ubicacion) < 0.1 Then
                        mic(n).autorizado = False
                    End If
                End If
            Next

        Next

    End Sub
    ''' <summary>
    ''' Applies the rules of autorizacionDeCajas to planes, with solo judged only among planes.
    ''' </summary>
    Public Sub autorizacionDeSuperficies()
        Dim any_solo_active As Boolean = False
        Dim n As Integer
        For n = 1 To Me.numeroDePlanos
            If Me.plano(n).getSolo Then any_solo_active = True
        Next

        For n = 1 To Me.numeroDePlanos
            plano(n).autorizado = True
            If Me.plano(n).isOn = False Then plano(n).autorizado = False
            If any_solo_active Then
                If Me.plano(n).getSolo = False Then
                    plano(n).autorizado = False
                End If
            End If
            ' The layer test reads the layers of acceso.project rather than this instance's layer
            ' array; the two agree only when this object is acceso.project.
            If acceso.project.layer(Me.plano(n).getLayer).isOn = False Then Me.plano(n).autorizado = False
        Next
    End Sub

    ''' <summary>
    ''' Both slots are first copied into temporary Speakers objects so that writing into a does not
    ''' lose values still needed for b. The objects stay in their slots, so anything holding
    ''' speaker(a) now sees b's former settings. Selection is not swapped.
    ''' </summary>
    Public Sub intercambiarSpeaker(ByVal a As Integer, ByVal b As Integer)
        'El speaker a y el b intercambian lugares, datos, etc. ¡De ningún modo se pierden cajas!
        Dim swap1 As New Speakers(1)
        Dim swap2 As New Speakers(1)

        swap1.setOn(speaker(a).isOn)
        swap1.setSolo(speaker(a).getSolo)
        swap1.setMute(speaker(a).getMute)
        swap1.setPolarity(speaker(a).getPolarity)
        swap1.forma.setUbicacion_X(speaker(a).forma.getUbicacionX)
        swap1.forma.setUbicacion_Y(speaker(a).forma.getUbicacionY)
        swap1.forma.setUbicacion_Z(speaker(a).forma.getUbicacionZ)
        swap1.setModelo(speaker(a).getModel)

        swap1.forma.setRotacion_x(speaker(a).forma.getRotacion_x)
        swap1.forma.setRotacion_y(speaker(a).forma.getRotacion_y)
        swap1.forma.setRotacion_z(speaker(a).forma.getRotacion_z)

        swap1.setGain(speaker(a).getGain)
        swap1.setDelay(speaker(a).getDelay)
        swap1.set_crossover_On(speaker(a).getCrossoverIsOn)
        swap1.setUseGlobalCrossover(speaker(a).isUseGlobalCrossover)

        Dim desC As Cross_over = swap1.get_local_crossover
        Dim orgC As Cross_over = speaker(a).get_local_crossover

        desC.setFreq_de_corte(orgC.getFreq_de_corte)
        desC.setOrden(orgC.getOrden)
        desC.setType(orgC.getTipo)
        swap1.setLayer(speaker(a).getLayer)
        swap1.actualizar_wireframe()



        swap2.setOn(speaker(b).isOn)
        swap2.setSolo(speaker(b).getSolo)
        swap2.setMute(speaker(b).getMute)
        swap2.setPolarity(speaker(b).getPolarity)
        swap2.forma.setUbicacion_X(speaker(b).forma.getUbicacionX)
        swap2.forma.setUbicacion_Y(speaker(b).forma.getUbicacionY)
        swap2.forma.setUbicacion_Z(speaker(b).forma.getUbicacionZ)
        swap2.setModelo(speaker(b).getModel)

        swap2.forma.setRotacion_x(speaker(b).forma.getRotacion_x)
        swap2.forma.setRotacion_y(speaker(b).forma.getRotacion_y)
        swap2.forma.setRotacion_z(speaker(b).forma.getRotacion_z)

        swap2.setGain(speaker(b).getGain)
        swap2.setDelay(speaker(b).getDelay)

        swap2.set_crossover_On(speaker(b).getCrossoverIsOn)
        swap2.setUseGlobalCrossover(speaker(b).isUseGlobalCrossover)

        desC = swap2.get_local_crossover
        orgC = speaker(b).get_local_crossover

        desC.setFreq_de_corte(orgC.getFreq_de_corte)
        desC.setOrden(orgC.getOrden)
        desC.setType(orgC.getTipo)
        swap2.setLayer(speaker(b).getLayer)
        swap2.actualizar_wireframe()

        'intercambio de datos-------------------------------------------------------------------------------

        speaker(a).setOn(swap2.isOn)
        speaker(a).setSolo(swap2.getSolo)
        speaker(a).setMute(swap2.getMute)
        speaker(a).setPolarity(swap2.getPolarity)
        speaker(a).forma.setUbicacion_X(swap2.forma.getUbicacionX)
        speaker(a).forma.setUbicacion_Y(swap2.forma.getUbicacionY)
        speaker(a).forma.setUbicacion_Z(swap2.forma.getUbicacionZ)
        speaker(a).setModelo(swap2.getModel)

        speaker(a).forma.setRotacion_x(swap2.forma.getRotacion_x)
        speaker(a).forma.setRotacion_y(swap2.forma.getRotacion_y)
        speaker(a).forma.setRotacion_z(swap2.forma.getRotacion_z)

        speaker(a).setGain(swap2.getGain)
        speaker(a).setDelay(swap2.getDelay)
        speaker(a).set_crossover_On(swap2.getCrossoverIsOn)
        speaker(a).setUseGlobalCrossover(swap2.isUseGlobalCrossover)

        desC = speaker(a).get_local_crossover
        orgC = swap2.get_local_crossover

        desC.setFreq_de_corte(orgC.getFreq_de_corte)
        desC.setOrden(orgC.getOrden)
        desC.setType(orgC.getTipo)
        speaker(a).setLayer(swap2.getLayer)
        speaker(a).actualizar_wireframe()

        speaker(b).setOn(swap1.isOn)
        speaker(b).setSolo(swap1.getSolo)
        speaker(b).setMute(swap1.getMute)
        speaker(b).setPolarity(swap1.getPolarity)
        speaker(b).forma.setUbicacion_X(swap1.forma.getUbicacionX)
        speaker(b).forma.setUbicacion_Y(swap1.forma.getUbicacionY)
        speaker(b).forma.setUbicacion_Z(swap1.forma.getUbicacionZ)
        speaker(b).setModelo(swap1.getModel)

        speaker(b).forma.setRotacion_x(swap1.forma.getRotacion_x)
        speaker(b).forma.setRotacion_y(swap1.forma.getRotacion_y)
        speaker(b).forma.setRotacion_z(swap1.forma.getRotacion_z)

        speaker(b).setGain(swap1.getGain)
        speaker(b).setDelay(swap1.getDelay)
        speaker(b).set_crossover_On(swap1.getCrossoverIsOn)
        speaker(b).setUseGlobalCrossover(swap1.isUseGlobalCrossover)

        desC = speaker(b).get_local_crossover
        orgC = swap1.get_local_crossover

        desC.setFreq_de_corte(orgC.getFreq_de_corte)
        desC.setOrden(orgC.getOrden)
        desC.setType(orgC.getTipo)
        speaker(b).setLayer(swap1.getLayer)
        speaker(b).actualizar_wireframe()

    End Sub
    ''' <summary>
    ''' Closes the gap by copying each later speaker's settings one slot down, then shortens the
    ''' count. Example: with 5 speakers, deleting 2 copies 3 into 2, 4 into 3 and 5 into 4, and sets
    ''' the count to 4; slot 5 keeps its object outside the count. Deleting the last slot only
    ''' lowers the count.
    ''' </summary>
    Public Sub deleteSpeaker(ByVal n As Integer)
        For m = n To numeroDeSpeakers - 1
            Call copyPasteSpeaker(m + 1, m)
        Next
        numeroDeSpeakers -= 1

    End Sub

    ''' <summary>
    ''' Puts the project back to its default counts and values without creating new objects.
    ''' Speakers and planes are turned off at the origin, exactly the state the determinaSiguiente
    ''' methods treat as free. Slots above the default counts keep their data but fall outside the
    ''' counts, and the shared copy indexes are not reset.
    ''' </summary>
    Public Sub projectRESET()

        'resets initial data
        numeroDeSpeakers = numero_por_defecto_de_speakers

        ' The created-speakers counter is set to the default count here, whereas
        ' setNumero_maximo_de_speaker sets it to 0 before rebuilding.
        Speakers.numero_de_speakers_creados = numero_por_defecto_de_speakers
        For n = 1 To numeroDeSpeakers
            speaker(n).setOn(False)
            speaker(n).forma.setUbicacion(0, 0, 0)
            speaker(n).forma.setRotacion_x(0)
            speaker(n).forma.setRotacion_y(0)
            speaker(n).forma.setRotacion_z(0)
            speaker(n).setDelay(0)
            speaker(n).setGain(0)
            speaker(n).setModelo(Models.speakerModel(1))

            ' A throwaway crossover supplies the same 100 Hz Linkwitz-Riley 24 dB/oct values as
            ' the global default, copied into each speaker's own crossover.
            Dim C As New Cross_over(100, Cross_over.TYPE_LINKWITZ_RILEY, Cross_over.SLOPE_24dB_OCT)
            Dim desC As Cross_over = speaker(n).get_local_crossover
            desC.setFreq_de_corte(C.getFreq_de_corte)
            desC.setOrden(C.getOrden)
            desC.setType(C.getTipo)
            speaker(n).set_crossover_On(True)
            speaker(n).setUseGlobalCrossover(True)
            speaker(n).setMute(False)
            speaker(n).setPolarity(False)
            speaker(n).setLayer(1)
            speaker(n).setSelected(False)

        Next

        numeroDeMics = numero_por_defecto_de_mics
        For n = 1 To numeroDeMics
            ' Mics go back to (10, 0, 0), off, with their default colour.
            mic(n).image.setUbicacionXYZ(10, 0, 0)
            mic(n).setOn(False)
            mic(n).setDefaultColor()
        Next

        numeroDePlanos = numero_por_defecto_de_audiencias
        For n = 1 To numeroDePlanos
            plano(n).setOn(False)
            plano(n).setUbicacionXYZ(0, 0, 0)
            plano(n).setL(20)
            plano(n).setAncho1(20)
            plano(n).setAncho2(20)
            plano(n).setAlfa(0)
            plano(n).setRotacion(0)
            plano(n).setNombre("")
            plano(n).setTransparent(False)
            If n <= 10 Then
                plano(n).setColor(coloresDeMics(n))
            Else
                plano(n).setColor(audienciasColorPorDefecto)
            End If

            plano(n).setLayer(1)

        Next

        dibujo.resetDrawing()
        Call resetLayers()
        datos.reset()
        Call apagaTexturas()
        numeroDeSpeakersCopiados = 0
        Call resetAmplificadores()

    End Sub

    ''' <summary>
    ''' Clears counts 1 to numeroDeModelosAmplificador; index 0 of numeroDeAmps is not touched.
    ''' </summary>
    Public Sub resetAmplificadores()

        For n = 1 To numeroDeModelosAmplificador
            numeroDeAmps(n) = 0
        Next

    End Sub

    Public Sub autoCopiaProject_Undo(ByVal pro As ProjectoParaUndo)
        ' Procedimiento que copia las condiciones del proyecto anterior en el modelo actual.
        ' Particularmente sirve para la función Undo
        For n = 1 To pro.numeroDeSpeakers
            ' Copies up to pro's counts but leaves this project's own counts unchanged, so slots
            ' copied above the current count stay outside it.
            speaker(n).autoCopiaOtroSpeaker(pro.speaker(n))
        Next
        For n = 1 To pro.numeroDeMics
            mic(n).autoCopiaOtroMic(pro.mic(n))
        Next

        For n = 1 To pro.numeroDePlanos
            plano(n).autoCopiaOtraAudienciaDESDE_UNDO(pro.plano(n))
            plano(n).actualizar_puntos()
        Next

    End Sub

    Public Function determinaSiguienteAudienciaDisponible()
        'Esta función determina cuál es el siguiente plano de audiencia que no está utilizado.
        'Si no hay ningun plano de superficie disponible devuelve -1.
        'Si hay una plano disponible permite su auto creación normal
        Dim disponible As Integer = -1
        Dim hallado As Boolean = False
        For n = 1 To numeroDePlanos
            ' A plane is free only when off and exactly at (0, 0, 0); an off plane left anywhere
            ' else is not reused, and the lowest matching index wins. The result comes back as
            ' Object.
            If plano(n).isOFF And plano(n).ubicacion.x = 0 And plano(n).ubicacion.y = 0 And plano(n).ubicacion.z = 0 Then
                disponible = n
                Exit For
            End If
        Next
        Return disponible
    End Function

    Public Function determinaSiguienteSpeakerDisponible()
        'Esta función determina cuál es el siguiente speaker que no está utilizado.
        'Si no hay ningún speaker disponible devuelve -1.
        'Si hay un speaker disponible permite su auto creación normal
        Dim disponible As Integer = -1
        Dim hallado As Boolean = False
        For n = 1 To numeroDeSpeakers
            ' Same test as for planes: off and exactly at the origin, lowest index first.
            If speaker(n).isOFF And speaker(n).forma.getUbicacionX = 0 And speaker(n).forma.getUbicacionY = 0 And speaker(n).forma.getUbicacionZ = 0 Then
                disponible = n
                Exit For

            End If
        Next
        Return disponible

    End Function

    ''' <summary>
    ''' Places a speaker at p with z rotation rotacion in the lowest free slot; when none is free it
    ''' calls añadeUnSpeaker and uses the last slot of the count. The slot is turned on only after
    ''' it is positioned, and its index is recorded for pegarMultiplesCajasCopiadas.
    ''' </summary>
    Public Sub instalaUnSpeakerEnPunto(ByVal p As punto3d, ByVal rotacion As Double)
        Dim target, N_speaker As Integer
        Dim hay_mas_espacio As Boolean = False

        target = determinaSiguienteSpeakerDisponible()

        If target = -1 Then
            Call añadeUnSpeaker()
            target = numeroDeSpeakers
        End If

        N_speaker = target
        speaker(N_speaker).forma.setUbicacion(p)
        speaker(N_speaker).forma.setRotacion_z(rotacion)
        speaker(N_speaker).actualizar_wireframe()
        speaker(N_speaker).setOn(True)
        c_speaker(N_speaker).actualizar()
        idDeUltimoSpeakerInstaladoAlVuelo = target
    End Sub

    Public Sub apagaTexturas()

        textura.resetTEXTURA()

    End Sub

    ''' <summary>
    ''' Combines nine octave bands from 31 Hz to 8 kHz into one level at p. Each band level in dB
    ''' becomes relative power 10^(L/10), is optionally weighted, summed, and turned back with
    ''' 10·log10. Example: nine unweighted bands at 80 dB sum to 9 × 10^8, giving about 89.5 dB.
    ''' </summary>
    Public Function calculaSPLPonderado(ByVal p As punto3d, ByVal tipoDePonderacion As Integer)
        Dim splFinal As Double = 0
        Dim frecuencias(8) As Double
        Dim A_weighted(8) As Double
        Dim numeroDeFreq_A As Double = 8
        Dim FR As Double = 0
        Dim amplitudes As Double = 0

        'Base octave divisor----------------------------------------------------
        frecuencias(0) = 31
        frecuencias(1) = 63
        frecuencias(2) = 125
        frecuencias(3) = 250
        frecuencias(4) = 500
        frecuencias(5) = 1000
        frecuencias(6) = 2000
        frecuencias(7) = 4000
        frecuencias(8) = 8000
        '-----------------------------------------------------------------------
        A_weighted(0) = 0.0107    '31.5
        A_weighted(1) = 0.048977    '63
        ' At 125 Hz the factor 0.156675 squares to about 0.0245, lowering that band by about 16.1
        ' dB.
        A_weighted(2) = 0.156675    '125
        A_weighted(3) = 0.37153    '250
        A_weighted(4) = 0.69183    '500
        A_weighted(5) = 1        '1000
        A_weighted(6) = 1.1481    '2000
        A_weighted(7) = 1.122    '4000
        A_weighted(8) = 0.881    '8000
        '-----------------------------------------------------------------------

        For n = 0 To 8
            ' Bands use the unsmoothed level, and the speakers' autorizado flags are read as left
            ' by the last autorizacionDeCajas call; this method does not refresh them.
            FR = calculaSplLentoPara_R_F(p, frecuencias(n), False)
            FR = 10 ^ (FR / 10)
            If tipoDePonderacion = Constantes.ANCHO_BANDA_PONDERACION_A Then
                ' Only this constant applies weighting; any other value gives the plain power sum
                ' of the nine bands. The factor is an amplitude, so its square scales the band's
                ' power term, and at 1 kHz it is 1, which leaves that band unchanged.
                FR *= A_weighted(n) ^ 2
            End If
            amplitudes += FR
        Next

        ' A band floored at 0 dB still adds its weight squared, so the sum is positive and the
        ' logarithm finite.
        splFinal = 10 * Math.Log10(amplitudes)
        Return splFinal

    End Function
    ''' <summary>
    ''' Sums every authorised speaker's contribution at punto as a complex pressure: amplitude and
    ''' phase angle become sine and cosine parts, so speakers can reinforce or cancel. The magnitude
    ''' of that sum is averaged over one frequency, or five when isSmooth is true, and returned as
    ''' 20·log10 of the mean.
    ''' </summary>
    Public Function calculaSplLentoPara_R_F(ByVal punto As punto3d, ByVal frecuencia As Double, ByVal isSmooth As Boolean)
        Dim spl As Double
        Dim real As Double
        Dim img As Double
        Dim amp As Double
        Dim freq As Double
        ' One semitone ratio, about 1.0595; smoothing samples ±1 and ±2 semitones. Example: at
        ' 1000 Hz the points are about 1000, 1059.5, 943.9, 1122.5 and 890.9 Hz.
        Dim resolucion As Double = 2 ^ (1 / 12)
        Dim frecuenciaOctave(5) As Double
        Dim amplitudProm As Double
        Dim numeroDePromedios As Integer

        frecuenciaOctave(0) = frecuencia
        frecuenciaOctave(1) = frecuenciaOctave(0) * resolucion
        frecuenciaOctave(2) = frecuenciaOctave(0) / resolucion
        frecuenciaOctave(3) = frecuenciaOctave(0) * (resolucion) ^ 2
        frecuenciaOctave(4) = frecuenciaOctave(0) / (resolucion) ^ 2
        numeroDePromedios = 0
        If isSmooth Then numeroDePromedios = 4
        For n = 0 To numeroDePromedios
            freq = frecuenciaOctave(n)
            ' Each sample is clamped to 20–16000 Hz, so near the edges several samples can fall on
            ' the same clamped value.
            If freq < 20 Then freq = 20
            If freq > 16000 Then freq = 16000
            For m = 1 To numeroDeSpeakers
                If speaker(m).autorizado Then
                    ' The phasor parts are read from amplitud and angulo_de_fase right after
                    ' calcula_spl_3d_lento runs for this point and frequency.
                    speaker(m).calcula_spl_3d_lento(punto, freq)
                    img += speaker(m).amplitud * Math.Sin(speaker(m).angulo_de_fase)
                    real += speaker(m).amplitud * Math.Cos(speaker(m).angulo_de_fase)
                End If
            Next
            amplitudProm += Math.Sqrt((img ^ 2 + real ^ 2))
            ' The parts are cleared per sample, so each sample's magnitude is taken separately;
            ' averaging magnitudes rather than complex sums keeps phase differences between
            ' samples from cancelling.
            img = 0
            real = 0
        Next

        amp = amplitudProm / (numeroDePromedios + 1)
        amplitudProm = 0
        spl = 20 * Math.Log10(amp)
        ' Levels below 1 dB, including the negative infinity Math.Log10 gives for zero amplitude,
        ' are returned as 0.
        If spl < 1 Then spl = 0
        spl = spl
        Return spl
    End Function

End Class
