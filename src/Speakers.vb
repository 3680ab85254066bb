' Holds one speaker's settings, placement and model, and computes the sound it contributes at a
' point in 3D space. The speaker's pose lives in its Wireframe, its directivity and frequency
' response come from its Model, and its crossover is either the shared project crossover or its
' own. calcula_constantes_para_generador fills per-band arrays that calcula_spl_3d_rapido then
' reads for each of the 31 bands. calcula_spl_3d_lento and calcula_spl_3d_lentoPARAAPP work at any
' frequency without those arrays. The calculations store their results in public fields such as
' amplitud and angulo_de_fase, except the last one, which also returns a level in dB.
Imports OpenTK.Graphics.OpenGL
Imports System.Drawing.Imaging

' esta clase sirve para guardar el estado 
' de un speaker, en caso de que se quiera
' hacer un undo en el futuro
<Serializable()> Public Class Speakers
    ''' <summary>
    ''' Shared fields like these three are not part of a serialized instance, but every other field
    ''' except modelo is. Wireframe and Cross_over must therefore be serializable for the whole
    ''' object to serialize.
    ''' </summary>
    Public Shared numero_de_speakers_creados As Integer = 0
    ''' <summary>
    ''' Read by the crossover selection in calcula_constantes_para_generador, calcula_spl_3d_lento
    ''' and calcula_spl_3d_lentoPARAAPP whenever use_global_crossover is True. It must be set before
    ''' those methods run for such speakers.
    ''' </summary>
    Public Shared project As Projecto
    Public Shared numero_de_subbajos_creados As Integer = 0
    Public estado As Boolean = False 'solo sirve para saber si esta en ON o no
    Private numero_propio As Integer = 0 ' este numero lo identifica, me sirve para cuando borro un speaker
    Public forma As Wireframe ' esta es la forma que se dibuja del speaker, y tambien su ubicacion
    Private solo As Boolean
    Private mute As Boolean
    Private inverted_polarity As Boolean
    Private polarity_value As Double
    Private mute_value As Double
    Private gain As Double
    Private delay As Double
    Private group As Integer
    Private crossover_on As Boolean
    Private use_global_crossover As Boolean
    Private local_crossover As Cross_over
    Private layer As Integer = 1
    ''' <summary>
    ''' Left out of serialization, so it is Nothing after an instance is deserialized until
    ''' setModelo assigns it again. actualizar_wireframe and every calculation method read it.
    ''' </summary>
    <NonSerialized()> Public modelo As Model
    ' variables para calculo_------------------------------------
    Public nombre_modelo As String
    Public autorizado As Boolean
    Private reduccion_de_crossover As Double
    ''' <summary>
    ''' reduccion_angulo, amplitud, angulo_de_fase and atenuacionDelAire hold the outputs of the
    ''' last calculation call and are overwritten by each call. Read them right after a call and
    ''' before the next one on the same instance.
    ''' </summary>
    Public reduccion_angulo As Double
    Public distancia As Double
    Public amplitud As Double
    Public reduccion_de_frecuencia As Double
    Public angulo_de_fase As Double
    Private selected As Boolean = False
    Public boleano_permitido_generar_segun_angulo_de_incidencia As Boolean = True
    Public atenuacionDelAire As Double = 0
    ''' <summary>
    ''' Declared with upper bound 31, so each array holds indices 0 to 31.
    ''' calcula_constantes_para_generador fills only 1 to 31, one entry per band from
    ''' Constantes.get_frecuencia_iso, and index 0 is never written.
    ''' </summary>
    Public constante_gain(31) As Double
    Public constante_reduccion_frecuencia(31) As Double
    Public constante_multiplicada_para_amplitud(31) As Double
    Public constante_para_suma_angulo_fase(31) As Double
    Public constante_para_multiplicacion_angulo_fase(31) As Double
    Public constante_numero_de_frecuencia(31) As Integer
    Public constante_reduccion_crossover(31) As Double
    ''' <summary>
    ''' Set by calcula_constantes_para_generador: 20 when phase is computed, so levels become
    ''' pressure-like amplitudes, and 10 otherwise, so levels become powers. calcula_spl_3d_rapido
    ''' divides its exponent by it.
    ''' </summary>
    Public constante_divisor As Double
    ''' <summary>
    ''' miNumero becomes numero_propio, which getId returns. Every other default set here is what
    ''' resetSpeaker later restores, because reset copies from a freshly constructed instance.
    ''' </summary>
    Sub New(ByVal miNumero As Integer)
        estado = False
        forma = New Wireframe()
        solo = False
        mute = False
        inverted_polarity = False
        gain = 0
        delay = 0
        group = 0
        crossover_on = True
        use_global_crossover = True
        local_crossover = New Cross_over(100, Cross_over.TYPE_LINKWITZ_RILEY, Cross_over.SLOPE_24dB_OCT)
        autorizado = True
        numero_propio = miNumero
        modelo = Models.speakerModel(1)
    End Sub
    Sub setModelo(ByVal modelo_ As Model)
        modelo = modelo_
    End Sub
    ''' <summary>
    ''' Declared without a return type, so it returns the Integer boxed as Object. The same holds
    ''' for the other getters in this class.
    ''' </summary>
    Function getLayer()
        Return layer
    End Function
    Sub setLayer(ByVal valor As Integer)
        layer = valor
    End Sub
    Sub setSelected(ByVal s As Boolean)
        selected = s
    End Sub
    Function isSelected()
        Return selected
    End Function
    Sub setGain(ByVal g As Double)
        gain = g
    End Sub
    Function getGain()
        Return gain
    End Function
    Sub setDelay(ByVal d As Double)
        delay = d
    End Sub
    Function getDelay()
        Return delay
    End Function
    Sub set_crossover_On(ByVal b As Boolean)
        crossover_on = b
    End Sub
    ''' <summary>
    ''' Restores defaults by building a throwaway Speakers through the constructor and copying its
    ''' values into this instance, using the same steps as autoCopiaOtroSpeaker. Changing a
    ''' constructor default therefore also changes what a reset produces. Layer, numero_propio and
    ''' the calculation arrays are left untouched.
    ''' </summary>
    Sub resetSpeaker()
        ' crea una caja nueva para copiarle los parametros originales
        Dim helper As New Speakers(1)
        helper.setModelo(Models.speakerModel(1))
        ' primero se resetean parametros
        Me.setOn(helper.isOn())
        Me.setSolo(helper.getSolo)
        Me.setMute(helper.getMute)
        Me.setPolarity(helper.getPolarity)
        ' luego se copia la ubicacion y el gambeto completo
        Me.forma.setUbicacion_X(helper.forma.getUbicacionX)
        Me.forma.setUbicacion_Y(helper.forma.getUbicacionY)
        Me.forma.setUbicacion_Z(helper.forma.getUbicacionZ)
        Me.setModelo(helper.getModel)
        Me.forma.setRotacion_x(helper.forma.getRotacion_x)
        Me.forma.setRotacion_y(helper.forma.getRotacion_y)
        Me.forma.setRotacion_z(helper.forma.getRotacion_z)
        ' Runs only after both position and rotation are written, so the derived points come from
        ' the complete new pose rather than a half-updated one.
        Me.forma.actualizar_puntos()
        Me.setGain(helper.getGain)
        Me.setDelay(helper.getDelay)
        Me.set_crossover_On(helper.getCrossoverIsOn)
        Me.setUseGlobalCrossover(helper.isUseGlobalCrossover)
        ' crossover propio
        Dim crossover_ As Cross_over = Me.get_local_crossover
        Dim crossover_helper As Cross_over = helper.get_local_crossover
        crossover_.setFreq_de_corte(crossover_helper.getFreq_de_corte)
        crossover_.setOrden(crossover_helper.getOrden)
        crossover_.setType(crossover_helper.getTipo)
        Me.setSelected(False)
    End Sub
    ''' <summary>
    ''' Makes this speaker match caja in on/solo/mute/polarity state, pose, model, gain, delay and
    ''' crossover settings. It keeps its own numero_propio, layer and Wireframe object, and always
    ''' ends deselected.
    ''' </summary>
    Sub autoCopiaOtroSpeaker(ByVal caja As Speakers)
        ' COPIA A SI MISMO OTRO SPEAKER

        ' primero se resetean parametros
        Me.setOn(caja.isOn())
        Me.setSolo(caja.getSolo)
        Me.setMute(caja.getMute)
        Me.setPolarity(caja.getPolarity)
        ' luego se copia la ubicacion y el gambeto completo
        Me.forma.setUbicacion_X(caja.forma.getUbicacionX)
        Me.forma.setUbicacion_Y(caja.forma.getUbicacionY)
        Me.forma.setUbicacion_Z(caja.forma.getUbicacionZ)
        Me.setModelo(caja.getModel)
        Me.forma.setRotacion_x(caja.forma.getRotacion_x)
        Me.forma.setRotacion_y(caja.forma.getRotacion_y)
        Me.forma.setRotacion_z(caja.forma.getRotacion_z)
        Me.forma.actualizar_puntos()
        Me.setGain(caja.getGain)
        Me.setDelay(caja.getDelay)
        Me.set_crossover_On(caja.getCrossoverIsOn)
        Me.setUseGlobalCrossover(caja.isUseGlobalCrossover)
        ' crossover propio
        Dim crossover_ As Cross_over = Me.get_local_crossover
        Dim crossover_caja As Cross_over = caja.get_local_crossover
        crossover_.setFreq_de_corte(crossover_caja.getFreq_de_corte)
        crossover_.setOrden(crossover_caja.getOrden)
        crossover_.setType(crossover_caja.getTipo)
        Me.setSelected(False)
    End Sub
    Function isUseGlobalCrossover()
        Return use_global_crossover
    End Function
    Function getInvertedPolarityBoolean()
        Return inverted_polarity
    End Function
    Sub setPolarity(ByVal b As Boolean)
        inverted_polarity = b
    End Sub
    Function get_local_crossover()
        Return local_crossover
    End Function
    Sub setUseGlobalCrossover(ByVal b As Boolean)
        use_global_crossover = b
    End Sub
    Function getForma()
        Return forma
    End Function
    Sub setOn(ByVal encendido As Boolean)
        estado = encendido
    End Sub
    Function getId()
        Return numero_propio
    End Function
    Function getMute()
        Return mute
    End Function
    Function getCrossoverIsOn()
        Return crossover_on
    End Function
    Function getSolo()
        Return solo
    End Function
    Function get_mute()
        Return mute
    End Function
    Function getModel()
        Return modelo
    End Function
    Function getPolarity()
        Return inverted_polarity
    End Function
    Sub setFreqCrossoverPropio(ByVal frec As Double)
        local_crossover.setFreq_de_corte(frec)
    End Sub
    Sub setOrdenCrossoverPropio(ByVal orden As Integer)
        local_crossover.setOrden(orden)
    End Sub
    Sub setTipoCrossoverPropio(ByVal tipo As Integer)
        local_crossover.setType(tipo)
    End Sub
    Sub setMute(ByVal m As Boolean)
        mute = m
    End Sub
    Sub setSolo(ByVal m As Boolean)
        solo = m
    End Sub
    ''' <summary>
    ''' Copies the model's geometry (face count, laser vector, radiating vertex, line and triangle
    ''' vertices) coordinate by coordinate into this speaker's own Wireframe, leaving its location
    ''' and rotation alone. It reads whatever modelo currently is, so it must run after setModelo
    ''' for the drawn shape to follow a model change.
    ''' </summary>
    Sub actualizar_wireframe()
        'primero copio las caras y los vertices
        forma.numero_de_caras = modelo.forma.numero_de_caras
        forma.p_vector_laser.x = modelo.forma.vector_laser.x
        forma.p_vector_laser.y = modelo.forma.vector_laser.y
        forma.p_vector_laser.z = modelo.forma.vector_laser.z

        forma.vertice_radiante.x = modelo.forma.vertice_radiante.x
        forma.vertice_radiante.y = modelo.forma.vertice_radiante.y
        forma.vertice_radiante.z = modelo.forma.vertice_radiante.z

        'ahora copio los valores de cada cara
        forma.dibujo.numeroDeLineas = modelo.forma.dibujo.numeroDeLineas
        ' Both loops are 1-based and run up to the counts just copied, so a model with zero lines
        ' or triangles copies nothing. Entries above the new count keep their old values but fall
        ' outside the count.
        For i As Integer = 1 To forma.dibujo.numeroDeLineas
            forma.dibujo.linea(i).vertice1.x = modelo.forma.dibujo.linea(i).vertice1.x
            forma.dibujo.linea(i).vertice1.y = modelo.forma.dibujo.linea(i).vertice1.y
            forma.dibujo.linea(i).vertice1.z = modelo.forma.dibujo.linea(i).vertice1.z

            forma.dibujo.linea(i).vertice2.x = modelo.forma.dibujo.linea(i).vertice2.x
            forma.dibujo.linea(i).vertice2.y = modelo.forma.dibujo.linea(i).vertice2.y
            forma.dibujo.linea(i).vertice2.z = modelo.forma.dibujo.linea(i).vertice2.z
        Next

        forma.dibujo.numeroDeTriangulos = modelo.forma.dibujo.numeroDeTriangulos
        For i As Integer = 1 To forma.dibujo.numeroDeTriangulos
            forma.dibujo.tr(i).p(1).x = modelo.forma.dibujo.tr(i).p(1).x
            forma.dibujo.tr(i).p(1).y = modelo.forma.dibujo.tr(i).p(1).y
            forma.dibujo.tr(i).p(1).z = modelo.forma.dibujo.tr(i).p(1).z

            forma.dibujo.tr(i).p(2).x = modelo.forma.dibujo.tr(i).p(2).x
            forma.dibujo.tr(i).p(2).y = modelo.forma.dibujo.tr(i).p(2).y
            forma.dibujo.tr(i).p(2).z = modelo.forma.dibujo.tr(i).p(2).z

            forma.dibujo.tr(i).p(3).x = modelo.forma.dibujo.tr(i).p(3).x
            forma.dibujo.tr(i).p(3).y = modelo.forma.dibujo.tr(i).p(3).y
            forma.dibujo.tr(i).p(3).z = modelo.forma.dibujo.tr(i).p(3).z
        Next
        forma.actualizar_puntos()    ' esto es para que se actualicen los normales, radiante y vector laser
    End Sub
    ''' <summary>
    ''' Computes amplitude and phase at point p for one precomputed band, using only the constants
    ''' filled by calcula_constantes_para_generador. That method must have run first with the same
    ''' fase_activada so that constante_divisor matches. Directivity is read at the band index
    ''' itself, with no interpolation between frequencies.
    ''' </summary>
    Sub calcula_spl_3d_rapido(ByVal p As punto3d, ByVal indice_frecuencia As Integer, ByVal fase_activada As Boolean)
        Dim angulo_roll_ As Double
        Dim angulo_yaw_ As Double
        Dim distancia_ As Double
        Dim sweet As New punto3d
        Dim reduccion_pre1 As Double
        Dim reduccion_pre2 As Double
        Dim reduccion_a As Double
        Dim reduccion_b As Double
        Dim reduccion_c As Double
        Dim escala_yaw As Double
        Dim escala_roll As Double
        Dim listener As New punto3d

        sweet.x = forma.ubicacion.x
        sweet.y = forma.ubicacion.y
        sweet.z = forma.ubicacion.z

        distancia_ = funciones.distancia3d(p, sweet)

        ' Air absorption depends on band frequency, temperature, humidity and distance, so it is
        ' recomputed on every call. With the option off it contributes 0 dB.
        If config.atenuacionDelAire = True Then
            atenuacionDelAire = Calculador.atenuacion_por_aire(CSng(Constantes.get_frecuencia_iso(indice_frecuencia)), CSng(config.temperatura), CSng(config.humedad), CSng(distancia_))
        Else
            atenuacionDelAire = 0
        End If

        ' These calls set forma.angulo_roll, forma.angulo_yaw and the four bracketing grid indices
        ' that the pattern lookups below read, so they must come first.
        forma.obtiene_angulo_roll(p, sweet)
        forma.obtiene_angulo_yaw(p, sweet)
        forma.obtiene_indices_yaw_roll()

        ' Four pattern samples at the corners of the grid cell around the listener direction. a
        ' and b share the lower roll index and c and d the upper one; a and c take the lower yaw
        ' index and b and d the upper one.
        Dim punto_a As Double = modelo.patron(indice_frecuencia, forma.indice_roll_inferior, forma.indice_yaw_inferior)
        Dim punto_b As Double = modelo.patron(indice_frecuencia, forma.indice_roll_inferior, forma.indice_yaw_superior)
        Dim punto_c As Double = modelo.patron(indice_frecuencia, forma.indice_roll_superior, forma.indice_yaw_inferior)
        Dim punto_d As Double = modelo.patron(indice_frecuencia, forma.indice_roll_superior, forma.indice_yaw_superior)

        ' este metodo es mas rapido, se utiliza si este determinado speaker no es seleccionado para mostrar en el layer

        angulo_roll_ = forma.angulo_roll
        angulo_yaw_ = forma.angulo_yaw

        ' Grid indices times 5 give the cell edges in degrees. Here escala_yaw and escala_roll
        ' hold the lower and upper roll edges, while escala_roll_inferior and escala_roll_superior
        ' hold the yaw edges.
        escala_yaw = forma.indice_roll_inferior * 5
        escala_roll = forma.indice_roll_superior * 5


        Dim escala_roll_inferior As Double = forma.indice_yaw_inferior * 5
        Dim escala_roll_superior As Double = forma.indice_yaw_superior * 5
        ' Bilinear interpolation: first along yaw within each roll row, then between the two rows
        ' along roll. Example: yaw 12 with edges 10 and 15 gives weight 0.4 to punto_b and 0.6 to
        ' punto_a. The weights sum to 1 only when each upper index is one step above the lower
        ' one.
        reduccion_pre1 = ((angulo_yaw_ - escala_roll_inferior) * punto_b + (escala_roll_superior - angulo_yaw_) * punto_a) / 5
        reduccion_pre2 = ((angulo_yaw_ - escala_roll_inferior) * punto_d + (escala_roll_superior - angulo_yaw_) * punto_c) / 5
        reduccion_angulo = ((angulo_roll_ - escala_yaw) * reduccion_pre2 + (escala_roll - angulo_roll_) * reduccion_pre1) / 5
        ' Without phase the divisor is 10, giving a power that falls with distance squared; with
        ' phase it is 20, giving an amplitude that falls with distance. Example: reduccion_angulo
        ' -6 dB, no air loss, distance 2. Phase on gives 10^-0.3/2 ≈ 0.25 and phase off gives
        ' 10^-0.6/4 ≈ 0.063, each multiplied by the band constant.
        If fase_activada = False Then
            amplitud = constante_multiplicada_para_amplitud(indice_frecuencia) * (10 ^ ((reduccion_angulo + atenuacionDelAire) / constante_divisor)) / (distancia_ * distancia_)
        Else
            amplitud = constante_multiplicada_para_amplitud(indice_frecuencia) * (10 ^ ((reduccion_angulo + atenuacionDelAire) / constante_divisor)) / (distancia_)
        End If
        ' Phase grows linearly with distance by the band's slope 2πf/c per unit, plus the band's
        ' fixed offset for polarity and delay.
        angulo_de_fase = constante_para_multiplicacion_angulo_fase(indice_frecuencia) * distancia_ + constante_para_suma_angulo_fase(indice_frecuencia)
    End Sub
    ''' <summary>
    ''' Precomputes, for bands 1 to 31, everything in the fast calculation that does not depend on
    ''' the listening point. That covers linear gain (model maximum, crossover, user gain,
    ''' speaker-level factor), the model's frequency response, and the phase slope and offset. Rerun
    ''' it after changing gain, delay, polarity, mute, crossover, model or fase_activada.
    ''' </summary>
    Sub calcula_constantes_para_generador(ByVal fase_activada As Boolean)
        ' Inverted polarity is a half-turn phase shift of π added to every band's offset.
        If inverted_polarity = True Then polarity_value = Math.PI Else polarity_value = 0.0
        ' si asignar maxima potencia a una frecuencia de referencia, de respuesta plana
        ' es decir, la reduccion del crossover es 0
        Dim frecuencia_de_referencia As Double
        Dim crossover_ As Cross_over
        If use_global_crossover = True Then
            crossover_ = project.getCrossover
        Else
            crossover_ = local_crossover
        End If
        reduccion_de_crossover = crossover_.get_Attenuation(frecuencia_de_referencia, modelo.getTipoRadiador)
        ' fase ****************************************************************
        If fase_activada Then constante_divisor = 20 Else constante_divisor = 10
        ' agregar las otras frecuencias   ****************************************************************
        For i = 1 To 31
            frecuencia_de_referencia = Constantes.get_frecuencia_iso(i)
            ' With the crossover switched off, a band gets 0 dB crossover reduction. Otherwise it
            ' gets the attenuation at the band frequency for this model's radiator type.
            If crossover_on = True Then reduccion_de_crossover = crossover_.get_Attenuation(frecuencia_de_referencia, modelo.getTipoRadiador) Else reduccion_de_crossover = 0

            Dim factor_de_speaker_level As Double = 0
            ' Unless the signal type is the peak flag, the level is lowered by 15 dB for
            ' TIPO_RADIADOR_SPEAKER models and by 12 dB for any other radiator type.
            ' calcula_spl_3d_lento applies the same rule.
            If Config.SignalType <> Config.SIGNAL_TYPE_PEAK_FLAG Then
                If modelo.getTipoRadiador = Model.TIPO_RADIADOR_SPEAKER Then
                    factor_de_speaker_level = -15
                Else
                    factor_de_speaker_level = -12
                End If
            End If

            ' Example with phase on: maximum SPL 120, crossover -3, gain 0 and factor -15 sum to
            ' 102 dB, giving 10^(102/20) ≈ 125893. With phase off the same 102 dB gives 10^10.2.
            constante_gain(i) = 10 ^ ((modelo.getMaxSpl + reduccion_de_crossover + gain + factor_de_speaker_level) / constante_divisor)
            reduccion_de_frecuencia = modelo.reduccion_frecuencia(i)
            constante_reduccion_frecuencia(i) = 10 ^ (reduccion_de_frecuencia / constante_divisor)
            constante_multiplicada_para_amplitud(i) = constante_gain(i) * constante_reduccion_frecuencia(i)
            ' Muting zeroes only the amplitude constant; the gain and phase arrays are still
            ' filled, so unmuting needs another run of this method.
            If mute = True Then constante_multiplicada_para_amplitud(i) = 0
            ' The slope is 2πf divided by the speed of sound. The offset adds polarity plus 2πf
            ' times delay, where the division by 1000 treats delay as milliseconds. Example: 1 ms
            ' at 1000 Hz adds 2π, one full turn.
            constante_para_multiplicacion_angulo_fase(i) = frecuencia_de_referencia * 2 * Math.PI / Constantes.velocidad_del_sonido
            constante_para_suma_angulo_fase(i) = polarity_value + frecuencia_de_referencia * 2 * Math.PI * delay / 1000
        Next
    End Sub
    Function isOFF()
        If estado = False Then Return True
        Return False
    End Function
    ''' <summary>
    ''' Computes amplitude and phase at any frequency f1 without precomputed arrays. It interpolates
    ''' the model's frequency response and directivity between the two model frequencies that
    ''' bracket f1. The level is always converted with a divisor of 20 and loses 20·log10 of
    ''' distance, whatever phase setting the fast path used.
    ''' </summary>
    Sub calcula_spl_3d_lento(ByVal puntoactual As punto3d, ByVal f1 As Double)
        Dim distancia_, ratio_de_frecuencia_ As Double
        Dim reduccion_angulo_, angulo_de_fase_ As Double
        Dim frecuencia_mayor_ratio_ As Double
        Dim frecuencia_menor_ratio_ As Double
        Dim vertice_ubicacion_ As New punto3d
        vertice_ubicacion_.x = puntoactual.x
        vertice_ubicacion_.y = puntoactual.y
        vertice_ubicacion_.z = puntoactual.z
        Dim punto_a, punto_b, punto_c, punto_d, punto_e, punto_f, punto_p_superior, punto_s_superior, punto_angulo_roll, punto_angulo_yaw As Double
        Dim reduccion_pre1, reduccion_pre2, reduccion_precrossover As Double
        reduccion_pre1 = 0
        reduccion_pre2 = 0

        Dim indice_frecuencia_inferior_ As Integer = 0
        frecuencia_mayor_ratio_ = 0
        frecuencia_menor_ratio_ = 0
        Dim indice_frecuencia_inferior As Integer = 0
        Dim indice_frecuencia_superior As Integer = 0
        Dim interpola_freq As Double
        Dim hacia As New punto3d
        Dim hacia_final As New punto3d
        'obtengo el angulo vertical y horizontal
        Dim angulo_yaw_A As Double
        Dim angulo_yaw_B As Double
        Dim angulo_yaw_C As Double
        Dim angulo_yaw_D As Double
        Dim angulo_roll_A As Double
        Dim angulo_roll_B As Double
        Dim angulo_roll_C As Double
        Dim angulo_roll_D As Double
        Dim escala_roll_superior As Double
        Dim escala_roll_inferior As Double
        Dim escala_yaw As Double
        Dim escala_yaw_superior As Double
        ' The crossover is evaluated at f1 itself, since this path has no band table.
        If crossover_on Then
            Dim crossover_ As Cross_over
            If use_global_crossover = True Then
                crossover_ = project.getCrossover
            Else
                crossover_ = local_crossover
            End If
            reduccion_de_crossover = crossover_.get_Attenuation(f1, modelo.getTipoRadiador)
        Else
            reduccion_de_crossover = 0
        End If

        ' Looks for i with frecuencia(i) < f1 <= frecuencia(i+1), and the last matching interval
        ' wins. If f1 is at or below the first model frequency or above the last, both indices
        ' stay 0, interpola_freq becomes 0 and the divisions below are by zero.
        For i = 1 To modelo.get_numero_de_frecuencias - 1
            If f1 > modelo.frecuencia(i) And f1 <= modelo.frecuencia(i + 1) Then
                frecuencia_mayor_ratio_ = modelo.frecuencia(i + 1)
                frecuencia_menor_ratio_ = modelo.frecuencia(i)
                indice_frecuencia_superior = i + 1
                indice_frecuencia_inferior = i
            End If
        Next
        interpola_freq = modelo.frecuencia(indice_frecuencia_superior) - modelo.frecuencia(indice_frecuencia_inferior)
        ' Linear interpolation of the frequency response. With a bracket of 1000 and 2000 Hz and
        ' f1 1250, the upper value gets weight 0.25 and the lower 0.75, so -2 and -4 dB give -3.5
        ' dB after dividing by interpola_freq.
        reduccion_de_frecuencia = ((f1 - modelo.frecuencia(indice_frecuencia_inferior)) * modelo.reduccion_frecuencia(indice_frecuencia_superior)) + ((modelo.frecuencia(indice_frecuencia_superior) - f1) * modelo.reduccion_frecuencia(indice_frecuencia_inferior))
        reduccion_de_frecuencia = reduccion_de_frecuencia / interpola_freq

        hacia_final = New punto3d
        hacia = New punto3d
        Dim oyente As New punto3d
        hacia.x = forma.ubicacion.x
        hacia.y = forma.ubicacion.y
        hacia.z = forma.ubicacion.z
        distancia_ = funciones.distancia3d(vertice_ubicacion_, hacia)

        If config.atenuacionDelAire = True Then
            atenuacionDelAire = Calculador.atenuacion_por_aire(CSng(f1), CSng(config.temperatura), CSng(config.humedad), CSng(distancia_))
        Else
            atenuacionDelAire = 0
        End If

        ' Must come before the eight pattern reads below, which use the angles and indices these
        ' calls set.
        forma.obtiene_angulo_roll(vertice_ubicacion_, hacia)
        forma.obtiene_angulo_yaw(vertice_ubicacion_, hacia)
        forma.obtiene_indices_yaw_roll()

        ' Corner samples at the upper frequency index (a to d) and at the lower one (e, f,
        ' p_superior, s_superior), using the same roll/yaw layout as in calcula_spl_3d_rapido.
        punto_a = modelo.patron(indice_frecuencia_superior, forma.indice_roll_inferior, forma.indice_yaw_inferior)
        punto_b = modelo.patron(indice_frecuencia_superior, forma.indice_roll_inferior, forma.indice_yaw_superior)
        punto_c = modelo.patron(indice_frecuencia_superior, forma.indice_roll_superior, forma.indice_yaw_inferior)
        punto_d = modelo.patron(indice_frecuencia_superior, forma.indice_roll_superior, forma.indice_yaw_superior)

        punto_e = modelo.patron(indice_frecuencia_inferior, forma.indice_roll_inferior, forma.indice_yaw_inferior)
        punto_f = modelo.patron(indice_frecuencia_inferior, forma.indice_roll_inferior, forma.indice_yaw_superior)
        punto_p_superior = modelo.patron(indice_frecuencia_inferior, forma.indice_roll_superior, forma.indice_yaw_inferior)
        punto_s_superior = modelo.patron(indice_frecuencia_inferior, forma.indice_roll_superior, forma.indice_yaw_superior)

        angulo_roll_A = forma.angulo_roll
        angulo_yaw_A = forma.angulo_yaw

        escala_roll_inferior = forma.indice_roll_inferior * 5
        escala_roll_superior = forma.indice_roll_superior * 5

        escala_yaw = forma.indice_yaw_inferior * 5
        escala_yaw_superior = forma.indice_yaw_superior * 5

        ' The bilinear angle interpolation runs twice. reduccion_precrossover receives the result
        ' at the upper frequency index and reduccion_angulo the result at the lower one.
        reduccion_pre1 = ((angulo_yaw_A - escala_yaw) * punto_b + (escala_yaw_superior - angulo_yaw_A) * punto_a) / 5
        reduccion_pre2 = ((angulo_yaw_A - escala_yaw) * punto_d + (escala_yaw_superior - angulo_yaw_A) * punto_c) / 5
        reduccion_precrossover = ((angulo_roll_A - escala_roll_inferior) * reduccion_pre2 + (escala_roll_superior - angulo_roll_A) * reduccion_pre1) / 5

        reduccion_pre1 = ((angulo_yaw_A - escala_yaw) * punto_f + (escala_yaw_superior - angulo_yaw_A) * punto_e) / 5
        reduccion_pre2 = ((angulo_yaw_A - escala_yaw) * punto_s_superior + (escala_yaw_superior - angulo_yaw_A) * punto_p_superior) / 5
        reduccion_angulo = ((angulo_roll_A - escala_roll_inferior) * reduccion_pre2 + (escala_roll_superior - angulo_roll_A) * reduccion_pre1) / 5

        interpola_freq = modelo.frecuencia(indice_frecuencia_superior) - modelo.frecuencia(indice_frecuencia_inferior)
        ' The two angle results are blended with the same frequency weights as the response. For
        ' f1 1250 between 1000 and 2000, the upper-frequency result gets 0.25.
        reduccion_angulo = (f1 - modelo.frecuencia(indice_frecuencia_inferior)) * reduccion_precrossover + (modelo.frecuencia(indice_frecuencia_superior) - f1) * reduccion_angulo
        reduccion_angulo = reduccion_angulo / interpola_freq

        Dim factor_de_speaker_level As Double = 0
        If Config.SignalType <> Config.SIGNAL_TYPE_PEAK_FLAG Then
            If modelo.getTipoRadiador = Model.TIPO_RADIADOR_SPEAKER Then
                factor_de_speaker_level = -15
            Else
                factor_de_speaker_level = -12
            End If
        End If

        ' All terms are in dB and simply added, with distance loss 20·log10(d), so a distance of
        ' 10 costs 20 dB. Example: 120 - 3 - 2 + 0 + 0 - 15 + 0 - 20 = 80 dB, and 10^(80/20) =
        ' 10000.
        amplitud = modelo.getMaxSpl + reduccion_angulo + reduccion_de_frecuencia + reduccion_de_crossover + atenuacionDelAire + factor_de_speaker_level + gain - 20 * Math.Log10(distancia_)
        amplitud = 10 ^ (amplitud / 20)
        If mute = True Then amplitud = 0
        If inverted_polarity Then polarity_value = Math.PI Else polarity_value = 0
        ' Phase is polarity plus 2π·f1·(distance/c + delay/1000): the delay becomes an extra path
        ' length c·delay/1000, and the total is divided by the wavelength c/f1. Example: a
        ' distance of exactly one wavelength, zero delay and normal polarity give 2π.
        angulo_de_fase = polarity_value + (distancia_ + Constantes.velocidad_del_sonido * delay / 1000) * 2 * Math.PI / (Constantes.velocidad_del_sonido / f1)
    End Sub
    ''' <summary>
    ''' Repeats the interpolation of calcula_spl_3d_lento and returns the level in dB as Object,
    ''' leaving out the speaker-level factor, mute and phase. It still overwrites amplitud,
    ''' reduccion_angulo, reduccion_de_frecuencia and atenuacionDelAire on this instance.
    ''' </summary>
    Function calcula_spl_3d_lentoPARAAPP(ByVal puntoactual As punto3d, ByVal f1 As Double)
        Dim distancia_, ratio_de_frecuencia_, aplitud As Double
        Dim reduccion_angulo_, angulo_de_fase_ As Double
        Dim frecuencia_mayor_ratio_ As Double
        Dim frecuencia_menor_ratio_ As Double
        Dim vertice_ubicacion_ As New punto3d
        vertice_ubicacion_.x = puntoactual.x
        vertice_ubicacion_.y = puntoactual.y
        vertice_ubicacion_.z = puntoactual.z
        Dim punto_a, punto_b, punto_c, punto_d, punto_e, punto_f, punto_p_superior, punto_s_superior, punto_angulo_roll, punto_angulo_yaw As Double
        Dim reduccion_pre1, reduccion_pre2, reduccion_precrossover As Double
        reduccion_pre1 = 0
        reduccion_pre2 = 0

        Dim indice_frecuencia_inferior_ As Integer = 0
        frecuencia_mayor_ratio_ = 0
        frecuencia_menor_ratio_ = 0
        Dim indice_frecuencia_inferior As Integer = 0
        Dim indice_frecuencia_superior As Integer = 0
        Dim interpola_freq As Double
        Dim hacia As New punto3d
        Dim hacia_final As New punto3d
        'obtengo el angulo vertical y horizontal
        Dim angulo_yaw_A As Double
        Dim angulo_yaw_B As Double
        Dim angulo_yaw_C As Double
        Dim angulo_yaw_D As Double
        Dim angulo_roll_A As Double
        Dim angulo_roll_B As Double
        Dim angulo_roll_C As Double
        Dim angulo_roll_D As Double
        Dim escala_roll_superior As Double
        Dim escala_roll_inferior As Double
        Dim escala_yaw As Double
        Dim escala_yaw_superior As Double
        If crossover_on Then
            Dim crossover_ As Cross_over
            If use_global_crossover = True Then
                crossover_ = project.getCrossover
            Else
                crossover_ = local_crossover
            End If
            reduccion_de_crossover = crossover_.get_Attenuation(f1, modelo.getTipoRadiador)
        Else
            reduccion_de_crossover = 0
        End If

        For i = 1 To modelo.get_numero_de_frecuencias - 1
            If f1 > modelo.frecuencia(i) And f1 <= modelo.frecuencia(i + 1) Then
                frecuencia_mayor_ratio_ = modelo.frecuencia(i + 1)
                frecuencia_menor_ratio_ = modelo.frecuencia(i)
                indice_frecuencia_superior = i + 1
                indice_frecuencia_inferior = i
            End If
        Next
        interpola_freq = modelo.frecuencia(indice_frecuencia_superior) - modelo.frecuencia(indice_frecuencia_inferior)
        reduccion_de_frecuencia = ((f1 - modelo.frecuencia(indice_frecuencia_inferior)) * modelo.reduccion_frecuencia(indice_frecuencia_superior)) + ((modelo.frecuencia(indice_frecuencia_superior) - f1) * modelo.reduccion_frecuencia(indice_frecuencia_inferior))
        reduccion_de_frecuencia = reduccion_de_frecuencia / interpola_freq

        hacia_final = New punto3d
        hacia = New punto3d
        Dim oyente As New punto3d
        hacia.x = forma.ubicacion.x
        hacia.y = forma.ubicacion.y
        hacia.z = forma.ubicacion.z
        distancia_ = funciones.distancia3d(vertice_ubicacion_, hacia)

        If config.atenuacionDelAire = True Then
            atenuacionDelAire = Calculador.atenuacion_por_aire(CSng(f1), CSng(config.temperatura), CSng(config.humedad), CSng(distancia_))
        Else
            atenuacionDelAire = 0
        End If

        forma.obtiene_angulo_roll(vertice_ubicacion_, hacia)
        forma.obtiene_angulo_yaw(vertice_ubicacion_, hacia)
        forma.obtiene_indices_yaw_roll()

        punto_a = modelo.patron(indice_frecuencia_superior, forma.indice_roll_inferior, forma.indice_yaw_inferior)
        punto_b = modelo.patron(indice_frecuencia_superior, forma.indice_roll_inferior, forma.indice_yaw_superior)
        punto_c = modelo.patron(indice_frecuencia_superior, forma.indice_roll_superior, forma.indice_yaw_inferior)
        punto_d = modelo.patron(indice_frecuencia_superior, forma.indice_roll_superior, forma.indice_yaw_superior)

        punto_e = modelo.patron(indice_frecuencia_inferior, forma.indice_roll_inferior, forma.indice_yaw_inferior)
        punto_f = modelo.patron(indice_frecuencia_inferior, forma.indice_roll_inferior, forma.indice_yaw_superior)
        punto_p_superior = modelo.patron(indice_frecuencia_inferior, forma.indice_roll_superior, forma.indice_yaw_inferior)
        punto_s_superior = modelo.patron(indice_frecuencia_inferior, forma.indice_roll_superior, forma.indice_yaw_superior)


        angulo_roll_A = forma.angulo_roll
        angulo_yaw_A = forma.angulo_yaw

        escala_roll_inferior = forma.indice_roll_inferior * 5
        escala_roll_superior = forma.indice_roll_superior * 5

        escala_yaw = forma.indice_yaw_inferior * 5
        escala_yaw_superior = forma.indice_yaw_superior * 5

        reduccion_pre1 = ((angulo_yaw_A - escala_yaw) * punto_b + (escala_yaw_superior - angulo_yaw_A) * punto_a) / 5
        reduccion_pre2 = ((angulo_yaw_A - escala_yaw) * punto_d + (escala_yaw_superior - angulo_yaw_A) * punto_c) / 5
        reduccion_precrossover = ((angulo_roll_A - escala_roll_inferior) * reduccion_pre2 + (escala_roll_superior - angulo_roll_A) * reduccion_pre1) / 5

        reduccion_pre1 = ((angulo_yaw_A - escala_yaw) * punto_f + (escala_yaw_superior - angulo_yaw_A) * punto_e) / 5
        reduccion_pre2 = ((angulo_yaw_A - escala_yaw) * punto_s_superior + (escala_yaw_superior - angulo_yaw_A) * punto_p_superior) / 5
        reduccion_angulo = ((angulo_roll_A - escala_roll_inferior) * reduccion_pre2 + (escala_roll_superior - angulo_roll_A) * reduccion_pre1) / 5

        interpola_freq = modelo.frecuencia(indice_frecuencia_superior) - modelo.frecuencia(indice_frecuencia_inferior)
        reduccion_angulo = (f1 - modelo.frecuencia(indice_frecuencia_inferior)) * reduccion_precrossover + (modelo.frecuencia(indice_frecuencia_superior) - f1) * reduccion_angulo
        reduccion_angulo = reduccion_angulo / interpola_freq

        ' factor_de_speaker_level is absent from this sum, so the result is 12 or 15 dB higher
        ' than the lento level wherever that factor would apply. The 10^(x/20) below followed by
        ' 20·log10 gives back x itself.
        amplitud = modelo.getMaxSpl + reduccion_angulo + reduccion_de_frecuencia + reduccion_de_crossover + atenuacionDelAire + gain - 20 * Math.Log10(distancia_)
        amplitud = 10 ^ (amplitud / 20)
        Dim nivel_db As Double = 20 * Math.Log10(amplitud)
        Return nivel_db

    End Function

    ''' <summary>
    ''' Returns estado, which setOn writes and which resetSpeaker and autoCopiaOtroSpeaker copy;
    ''' isOFF returns its inverse.
    ''' </summary>
    Function isOn()
        Return estado
    End Function
End Class
