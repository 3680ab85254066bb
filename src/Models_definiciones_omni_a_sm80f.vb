' Builds the catalogue of speaker models, one private shared routine per model. Each routine
' except omni_bass claims the next slot in the shared speakerModel array by incrementing
' numero_de_modelos_speaker, constructs a Model there, records the slot in numeroDeListaEnDirect,
' and fills it from an embedded text resource wrapped in a StringReader. The loaders take either
' the slot index or the Model object, so construction must come before loading. Setters called
' after loading adjust or replace whatever value stands at that point. Because slots come from the
' shared counter, the order in which routines are called fixes each model's index, and calling a
' routine twice adds a second entry.
Partial Public Class Models

    ''' <summary>
    ''' Writes into the slot i given by the caller and leaves numero_de_modelos_speaker untouched,
    ''' so the counter-driven routines below will overwrite that slot if the counter ever reaches i.
    ''' No resource is loaded, so the model holds only its names, list number, a 130 dB maximum SPL
    ''' and 13 faces.
    ''' </summary>
    Private Shared Sub omni_bass(ByVal i As Integer)
        speakerModel(i) = New Model("Omnibass")
        speakerModel(i).setNameOLD_DDT("True-Omni")
        speakerModel(i).numeroDeListaEnDirect = i
        speakerModel(i).setMaxSpl(130.0)
        With speakerModel(i)
            With .forma
                .numero_de_caras = 13
            End With
        End With
    End Sub

    ''' <summary>
    ''' Uses the older loader lee_txt_y_cargalo_a_modelo_caja_numero, not the VERSION2_SPL loader
    ''' most routines use. Weights given in pounds are turned into kilograms by multiplying by
    ''' Constantes.factorLibrasKg.
    ''' </summary>
    Private Shared Sub sh60()
        ' Incrementing before reading means the counter always holds the index of the most
        ' recently created model; with the counter at 0, the first routine called fills slot 1.
        numero_de_modelos_speaker += 1
        Dim i As Integer
        i = numero_de_modelos_speaker
        speakerModel(i) = New Model("SH60")
        speakerModel(i).setNameOLD_DDT("Jalmeto SH60")
        speakerModel(i).numeroDeListaEnDirect = i
        speakerModel(i).setMaxSpl(138.0) ' http://www.magikcity-music.de/pdf/Jalmeto.compressed.pdf 138 - Main User Data Jalmeto SH60 specifications.pdf Pag. 45 144dB + 1 / 6 dB
        speakerModel(i).setPesoKg(127 * Constantes.factorLibrasKg)
        speakerModel(i).setPowerRating(1000)
        ' Wrapping the resource string in a StringReader hands the loader a TextReader over
        ' in-memory text; it is closed once the loader returns.
        Dim stream_reader As New IO.StringReader(My.Resources.sh60)
        ' Passing i makes the loader write into speakerModel(i), which is why the Model must
        ' already be constructed above.
        lee_txt_y_cargalo_a_modelo_caja_numero(stream_reader, i)
        stream_reader.Close()


        With speakerModel(i)
            With .forma

                ' Runs after the loader has filled patron. For every m 0..31 and n 0..36,
                ' third-index slot 72 is overwritten with slot 0, so the pattern ends with the
                ' same values it starts with; placed before the loader, the copy would act on data
                ' not yet loaded.
                For m = 0 To 31
                    For n = 0 To 36
                        speakerModel(i).patron(m, n, 72) = speakerModel(i).patron(m, n, 0)
                    Next
                Next
                .vertice_radiante.y = 0
                ' Only x of the radiating vertex is offset; y and z are set to 0.
                .vertice_radiante.x = -0.683640012741089
                .vertice_radiante.z = 0

                .numero_de_caras = 8
            End With
        End With
    End Sub
    ''' <summary>
    ''' Same load sequence as sh60 with the older loader, but patron is left as loaded and the
    ''' weight is 199 lb converted to kilograms.
    ''' </summary>
    Private Shared Sub gh60()
        numero_de_modelos_speaker += 1
        Dim i As Integer
        i = numero_de_modelos_speaker
        speakerModel(i) = New Model("GH60")
        speakerModel(i).setNameOLD_DDT("Jalmeto GH60")
        speakerModel(i).numeroDeListaEnDirect = i
        speakerModel(i).setMaxSpl(145.0) ' http://www.magikcity-music.de/pdf/Jalmeto.compressed.pdf  Pag.147 "145 dB SPL continuous output"
        speakerModel(i).setPesoKg(199 * Constantes.factorLibrasKg)
        speakerModel(i).setPowerRating(1400)
        Dim stream_reader As New IO.StringReader(My.Resources.gh60)
        lee_txt_y_cargalo_a_modelo_caja_numero(stream_reader, i)
        stream_reader.Close()
        ' Adds 1 dB to whatever maximum SPL stands after loading rather than to a constant; if 145
        ' is still there, the result is 146.
        speakerModel(i).setMaxSpl(speakerModel(i).getMaxSpl + 1)


        With speakerModel(i)
            With .forma


                .vertice_radiante.y = 0
                .vertice_radiante.x = -0.419999986886978
                .vertice_radiante.z = 0

                .numero_de_caras = 14
            End With
        End With

    End Sub
    ''' <summary>
    ''' Sets no display name and no maximum SPL before loading, so these depend only on the loader.
    ''' Power rating is fixed at 0.
    ''' </summary>
    Private Shared Sub j2a()
        numero_de_modelos_speaker += 1
        Dim i As Integer
        i = numero_de_modelos_speaker
        speakerModel(i) = New Model("J2a")
        speakerModel(i).setPesoKg(600 * Constantes.factorLibrasKg)
        speakerModel(i).setPowerRating(0)
        speakerModel(i).numeroDeListaEnDirect = i

        Dim stream_reader As New IO.StringReader(My.Resources.J2a)
        lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(stream_reader, i)
        stream_reader.Close()

        With speakerModel(i)
            With .forma


                .numero_de_caras = 8
            End With
        End With

    End Sub
    ''' <summary>
    ''' Sets its maximum SPL of 152 before loading and never adjusts it afterwards, then overrides
    ''' four high-frequency bands of reduccion_frecuencia.
    ''' </summary>
    Private Shared Sub j2()
        numero_de_modelos_speaker += 1
        Dim i As Integer
        i = numero_de_modelos_speaker
        speakerModel(i) = New Model("J2")
        speakerModel(i).setNameOLD_DDT("Jalmeto J2")
        speakerModel(i).setPesoKg(600 * Constantes.factorLibrasKg) ' http://www.magikcity-music.de/pdf/Jalmeto.compressed.pdf  Pag.113 "600 lbs"
        speakerModel(i).setPowerRating(0)
        speakerModel(i).numeroDeListaEnDirect = i
        speakerModel(i).setMaxSpl(152.0)

        Dim stream_reader As New IO.StringReader(My.Resources.J2c)
        lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(stream_reader, i)
        stream_reader.Close()


        ' The reduccion_frecuencia entries below are indexed by
        ' Constantes.get_numero_de_frecuencia_iso, which turns a frequency in Hz into the table
        ' position for that band.
        With speakerModel(i)
            ' El patron esta normalizado a +12 DB, y las frecuencias altas estan muy atenuadas
            .reduccion_frecuencia(Constantes.get_numero_de_frecuencia_iso(8000)) = -2
            ' These four assignments run after loading, so the 8000, 10000, 12500 and 16000 Hz
            ' entries end up exactly -2, -4, -2.5 and -4 whatever the resource gave them.
            .reduccion_frecuencia(Constantes.get_numero_de_frecuencia_iso(10000)) = -4
            .reduccion_frecuencia(Constantes.get_numero_de_frecuencia_iso(12500)) = -2.5
            .reduccion_frecuencia(Constantes.get_numero_de_frecuencia_iso(16000)) = -4
            With .forma

                .numero_de_caras = 8
            End With
        End With

    End Sub
    ''' <summary>
    ''' Loads through the VERSION2_SPL loader and then lifts the maximum SPL; forma is left as
    ''' loaded.
    ''' </summary>
    Private Shared Sub sh62()
        numero_de_modelos_speaker += 1
        Dim i As Integer
        i = numero_de_modelos_speaker
        speakerModel(i) = New Model("SH62")
        speakerModel(i).setPesoKg(235 * Constantes.factorLibrasKg)
        speakerModel(i).setPowerRating(2000)
        speakerModel(i).numeroDeListaEnDirect = i

        Dim stream_reader As New IO.StringReader(My.Resources.sh62b)
        lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(stream_reader, i)
        stream_reader.Close()
        ' Raises the loaded maximum SPL by 12 dB; a loaded 128 would become 140.
        speakerModel(i).setMaxSpl(speakerModel(i).getMaxSpl() + 12)

        With speakerModel(i).forma

        End With

    End Sub
    Private Shared Sub os63deprecated()
    End Sub

    ''' <summary>
    ''' Registered under the name OS62 while its data comes from the OS63_v1_0_CF2 resource; nothing
    ''' is adjusted after loading.
    ''' </summary>
    Private Shared Sub os62()
        numero_de_modelos_speaker += 1
        Dim i As Integer
        i = numero_de_modelos_speaker
        speakerModel(i) = New Model("OS62")
        speakerModel(i).setPesoKg(100 * Constantes.factorLibrasKg)
        speakerModel(i).setPowerRating(800)
        speakerModel(i).numeroDeListaEnDirect = i


        Dim stream_reader As New IO.StringReader(My.Resources.OS63_v1_0_CF2)
        lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(stream_reader, i)
        stream_reader.Close()
    End Sub
    ''' <summary>
    ''' Weight 440 lb converted to kilograms, power rating 0, and the maximum SPL is fixed after
    ''' loading.
    ''' </summary>
    Private Shared Sub j3_94()
        numero_de_modelos_speaker += 1
        Dim i As Integer
        i = numero_de_modelos_speaker
        speakerModel(i) = New Model("J3-94")
        speakerModel(i).setPesoKg(440 * Constantes.factorLibrasKg)
        speakerModel(i).setPowerRating(0)
        speakerModel(i).numeroDeListaEnDirect = i

        Dim stream_reader As New IO.StringReader(My.Resources.J3_94_Marzo2024_)
        lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(stream_reader, i)
        stream_reader.Close()
        ' Set after the loader, so the loaded maximum SPL is replaced outright by 143.
        speakerModel(i).setMaxSpl(143) ' Pag.281 Jalmeto Scientific Principles of Low Frequency Horn Design.pdf

    End Sub
    ''' <summary>
    ''' Only the face count (10) is changed after loading; weight is 135 lb converted.
    ''' </summary>
    Private Shared Sub sm100b()
        numero_de_modelos_speaker += 1
        Dim i As Integer
        i = numero_de_modelos_speaker
        speakerModel(i) = New Model("SM100B")
        speakerModel(i).setPesoKg(135 * Constantes.factorLibrasKg)
        speakerModel(i).setPowerRating(0)
        speakerModel(i).numeroDeListaEnDirect = i

        Dim stream_reader As New IO.StringReader(My.Resources._14f23_Jalmeto_Sound_Labs_SM100B_v2_0_CF2)
        lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(stream_reader, i)
        stream_reader.Close()


        With speakerModel(i)
            With .forma


                .numero_de_caras = 10
            End With
        End With

    End Sub
    ''' <summary>
    ''' Same weight and power as sm100b, loaded from its own resource, with no forma changes.
    ''' </summary>
    Private Shared Sub tdh3()
        numero_de_modelos_speaker += 1
        Dim i As Integer
        i = numero_de_modelos_speaker
        speakerModel(i) = New Model("TDH3")
        speakerModel(i).setPesoKg(135 * Constantes.factorLibrasKg)
        speakerModel(i).setPowerRating(0)
        speakerModel(i).numeroDeListaEnDirect = i

        Dim stream_reader As New IO.StringReader(My.Resources._14f23_Jalmeto_Sound_Labs_TDH3_v1_0_CF2)
        lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(stream_reader, i)
        stream_reader.Close()


    End Sub
    ''' <summary>
    ''' Identical to sm100b apart from the name and the resource read.
    ''' </summary>
    Private Shared Sub sm100f()
        numero_de_modelos_speaker += 1
        Dim i As Integer
        i = numero_de_modelos_speaker
        speakerModel(i) = New Model("SM100F")
        speakerModel(i).setPesoKg(135 * Constantes.factorLibrasKg)
        speakerModel(i).setPowerRating(0)
        speakerModel(i).numeroDeListaEnDirect = i

        Dim stream_reader As New IO.StringReader(My.Resources._14f23_Jalmeto_Sound_Labs_SM100F_v2_0_CF2)
        lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(stream_reader, i)
        stream_reader.Close()

        With speakerModel(i)
            With .forma


                .numero_de_caras = 10
            End With
        End With

    End Sub
    ''' <summary>
    ''' Weight 357 lb converted to kilograms. After loading, the maximum SPL is raised and the
    ''' radiator type is set to sub-bass.
    ''' </summary>
    Private Shared Sub th412()
        numero_de_modelos_speaker += 1
        Dim i As Integer
        i = numero_de_modelos_speaker
        speakerModel(i) = New Model("TH412")
        speakerModel(i).setPesoKg(357 * Constantes.factorLibrasKg)
        speakerModel(i).setPowerRating(0)
        speakerModel(i).numeroDeListaEnDirect = i

        Dim stream_reader As New IO.StringReader(My.Resources.th412)
        lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(stream_reader, i)
        stream_reader.Close()

        ' Relative to the loaded value: a loaded 135 dB becomes 141 dB.
        speakerModel(i).setMaxSpl(speakerModel(i).getMaxSpl + 6) ' Pag 301 Scientific Principles Of Low Frequency Horn Design.pdf. Carga triple y mas grande 

        With speakerModel(i)
            With .forma
            End With
            ' Set after loading, so any radiator type stored by the loader is replaced with
            ' TIPO_RADIADOR_SUBBAJO.
            .setTipoRadiador(Model.TIPO_RADIADOR_SUBBAJO)
        End With

    End Sub
    ''' <summary>
    ''' The radiator type is set to the literal 1 before loading, and the face count to 11
    ''' afterwards.
    ''' </summary>
    Private Shared Sub th50()
        numero_de_modelos_speaker += 1
        Dim i As Integer
        i = numero_de_modelos_speaker
        speakerModel(i) = New Model("TH50")
        speakerModel(i).setTipoRadiador(1)
        speakerModel(i).setPesoKg(240 * Constantes.factorLibrasKg)
        speakerModel(i).setPowerRating(1000)
        speakerModel(i).numeroDeListaEnDirect = i

        Dim stream_reader As New IO.StringReader(My.Resources.th50)
        lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(stream_reader, i)
        stream_reader.Close()

        With speakerModel(i)
            With .forma

                .numero_de_caras = 11
            End With
        End With

    End Sub
    ''' <summary>
    ''' Three successive maximum SPL values are involved: 156 before loading, then 157 after
    ''' loading, then minus 4.
    ''' </summary>
    Private Shared Sub j3()
        numero_de_modelos_speaker += 1
        Dim i As Integer
        i = numero_de_modelos_speaker
        speakerModel(i) = New Model("J3")
        speakerModel(i).setNameOLD_DDT("Jalmeto J3")
        speakerModel(i).setPesoKg(432 * Constantes.factorLibrasKg) ' http://www.magikcity-music.de/pdf/Jalmeto.compressed.pdf  Pag.137 "432 - Pound Peak"
        speakerModel(i).setPowerRating(0)
        speakerModel(i).numeroDeListaEnDirect = i
        speakerModel(i).setMaxSpl(156.0)

        Dim stream_reader As New IO.StringReader(My.Resources.j3)

        lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(stream_reader, i)
        stream_reader.Close()
        ' Overwrites both the 156 set above and anything the loader stored; together with the next
        ' line, the final maximum SPL is 157 - 4 = 153.
        speakerModel(i).setMaxSpl(157.0)
        speakerModel(i).setMaxSpl(speakerModel(i).getMaxSpl - 4) ' El fabricante debe estar equivocado

        With speakerModel(i)
            With .forma

                .numero_de_caras = 7

            End With

        End With

    End Sub

    ''' <summary>
    ''' After loading, this routine rewrites the low reduccion_frecuencia entries and flattens
    ''' patron before setting the shape.
    ''' </summary>
    Private Shared Sub j4()
        numero_de_modelos_speaker += 1
        Dim i As Integer
        i = numero_de_modelos_speaker
        speakerModel(i) = New Model("J4")
        speakerModel(i).setNameOLD_DDT("Jalmeto J4")
        speakerModel(i).setPesoKg(487 * Constantes.factorLibrasKg) ' http://www.magikcity-music.de/pdf/Jalmeto.compressed.pdf  Pag.1649 "487 - Pound Peak"
        speakerModel(i).setPowerRating(0)
        speakerModel(i).numeroDeListaEnDirect = i
        speakerModel(i).setMaxSpl(160.0)

        Dim stream_reader As New IO.StringReader(My.Resources.J4_marzo2024_CF2)
        lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(stream_reader, i)
        stream_reader.Close()

        With speakerModel(i)

            'Forzamos la reduccion

            For j As Integer = 11 To 1 Step -1
                ' Runs downward from 11 to 1 so each entry is built from the one above it just
                ' computed. If entry 12 holds 0, entry 11 becomes -11, entry 10 becomes -22, and
                ' entry 1 becomes -121.
                .reduccion_frecuencia(j) = .reduccion_frecuencia(j + 1) - 11

            Next


            ' Estaba demasiado cerrado piensa que es abierto
            For l As Integer = 1 To 31
                For m As Integer = 0 To 36
                    ' For each l from 1 to 31, every m gets the value at (l, 0, 0) in both slot 72
                    ' and slot 0, so these slots no longer vary along m. Row l = 0 keeps its
                    ' loaded values.
                    .patron(l, m, 72) = .patron(l, 0, 0)
                    .patron(l, m, 0) = .patron(l, 0, 0)
                Next
            Next

            With .forma

                .vertice_radiante.y = 0
                ' Radiating vertex offset -0.5 along x, with y and z at 0.
                .vertice_radiante.x = -0.5
                .vertice_radiante.z = 0

                .numero_de_caras = 9

            End With

        End With

    End Sub
    ''' <summary>
    ''' Maximum SPL 163 and a 2000 lb weight are set before loading, and nothing is adjusted
    ''' afterwards.
    ''' </summary>
    Private Shared Sub caleb_definitivo()
        numero_de_modelos_speaker += 1
        Dim i As Integer
        i = numero_de_modelos_speaker
        speakerModel(i) = New Model("J5 Caleb")
        speakerModel(i).numeroDeListaEnDirect = i
        speakerModel(i).setMaxSpl(163) ' http://www.magikcity-music.de/pdf/Jalmeto.compressed.pdf  Pag.199
        speakerModel(i).setPesoKg(2000 * Constantes.factorLibrasKg) ' http://www.magikcity-music.de/pdf/Jalmeto.compressed.pdf  Pag.186
        speakerModel(i).setPowerRating(0)

        'Jalmeto-Scientific-Principles-of-Low-Frequency-Horn-Design.pdf
        With speakerModel(i).forma
            ' Although inside the With .forma block, the load does not use it; it writes through
            ' index i like the other routines.
            Dim stream_reader As New IO.StringReader(My.Resources.J5_Marzo2024_)
            lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(stream_reader, i)
            stream_reader.Close()

        End With
    End Sub

    ''' <summary>
    ''' Weight and power are set only after loading, so they replace whatever the loader stored.
    ''' </summary>
    Private Shared Sub os12cx()
        numero_de_modelos_speaker += 1
        Dim i As Integer
        i = numero_de_modelos_speaker

        speakerModel(i) = New Model("OS12CX")
        speakerModel(i).numeroDeListaEnDirect = i

        Dim stream_reader As New IO.StringReader(My.Resources.os12)

        lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(stream_reader, i)
        stream_reader.Close()

        speakerModel(i).setPesoKg(40 * Constantes.factorLibrasKg)
        speakerModel(i).setPowerRating(400)
        ' Net change of +3 dB on the loaded value (+5 then -2); a loaded 130 becomes 133.
        speakerModel(i).setMaxSpl(speakerModel(i).getMaxSpl + 5 - 2) 'Recorto 2 db que parece mentira
    End Sub
    ''' <summary>
    ''' Reads the same os12 resource and applies the same weight, power and +3 dB as os12cx, so the
    ''' two entries differ only in name.
    ''' </summary>
    Private Shared Sub os15cx()
        numero_de_modelos_speaker += 1
        Dim i As Integer
        i = numero_de_modelos_speaker

        speakerModel(i) = New Model("OS15CX")
        speakerModel(i).numeroDeListaEnDirect = i

        Dim stream_reader As New IO.StringReader(My.Resources.os12)

        lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(stream_reader, i)
        stream_reader.Close()

        speakerModel(i).setPesoKg(40 * Constantes.factorLibrasKg)
        speakerModel(i).setPowerRating(400)
        speakerModel(i).setMaxSpl(speakerModel(i).getMaxSpl + 5 - 2) 'Recorto 2 db que parece mentira
    End Sub
    ''' <summary>
    ''' Reads two resources into one model: the wireframe, passed the Model object itself, then the
    ''' polar data, passed the slot index.
    ''' </summary>
    Private Shared Sub flex12()
        numero_de_modelos_speaker += 1
        Dim i As Integer
        i = numero_de_modelos_speaker
        speakerModel(i) = New Model("FLX12")
        speakerModel(i).numeroDeListaEnDirect = i
        speakerModel(i).setPesoKg(40 * Constantes.factorLibrasKg)
        speakerModel(i).setPowerRating(0)

        Dim stream_reader As New IO.StringReader(My.Resources.flex_danleyskp)
        ' leeWireframeYCargaloAModelo receives the Model rather than i, so it works on whatever
        ' object sits in the slot at the time of the call.
        leeWireframeYCargaloAModelo(stream_reader, speakerModel(i))
        stream_reader.Close()

        Dim stream_reader2 As New IO.StringReader(My.Resources.flex_polars)
        lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(stream_reader2, i)
        stream_reader2.Close()
        speakerModel(i).setPrecio(1970)
        speakerModel(i).setPesoKg(40 * Constantes.factorLibrasKg)
        ' Replaces the power rating of 0 set before loading; the weight on the line above repeats
        ' the earlier value.
        speakerModel(i).setPowerRating(600)
        speakerModel(i).setUrlInfo("https://www.speakermaker.example/products/loud-speakers/flx12/")

    End Sub

    ''' <summary>
    ''' Weight and power are each set twice, and the values after loading are the ones that remain.
    ''' </summary>
    Private Shared Sub cube()
        numero_de_modelos_speaker += 1
        Dim i As Integer
        i = numero_de_modelos_speaker
        speakerModel(i) = New Model("CUBE")
        speakerModel(i).numeroDeListaEnDirect = i
        speakerModel(i).setPesoKg(15 * Constantes.factorLibrasKg)
        speakerModel(i).setPowerRating(0)

        Dim stream_reader As New IO.StringReader(My.Resources.Go2_6CX_16_danleyskp)
        leeWireframeYCargaloAModelo(stream_reader, speakerModel(i))
        stream_reader.Close()

        Dim stream_reader2 As New IO.StringReader(My.Resources.goto6cx_polars)
        lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(stream_reader2, i)
        stream_reader2.Close()
        speakerModel(i).setPrecio(1200)
        ' Replaces the earlier 15 lb conversion with a fixed 6.8 kg, since the last setter call
        ' wins.
        speakerModel(i).setPesoKg(6.8)
        speakerModel(i).setPowerRating(1000)

    End Sub
    ''' <summary>
    ''' The single, X2 and X4 variants share a price of 1200 and the sub-bass radiator type set
    ''' before loading. They differ in resource, weight and power.
    ''' </summary>
    Private Shared Sub bc215single()
        numero_de_modelos_speaker += 1
        Dim i As Integer
        i = numero_de_modelos_speaker
        speakerModel(i) = New Model("BC215")
        speakerModel(i).numeroDeListaEnDirect = i
        speakerModel(i).setTipoRadiador(Model.TIPO_RADIADOR_SUBBAJO)


        Dim stream_reader2 As New IO.StringReader(My.Resources.bc215_single_v3)
        lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(stream_reader2, i)
        stream_reader2.Close()
        speakerModel(i).setPrecio(1200)
        speakerModel(i).setPesoKg(140)
        speakerModel(i).setPowerRating(3400)

    End Sub

    Private Shared Sub bc215x2()
        numero_de_modelos_speaker += 1
        Dim i As Integer
        i = numero_de_modelos_speaker
        speakerModel(i) = New Model("BC215 X2")
        speakerModel(i).numeroDeListaEnDirect = i
        speakerModel(i).setTipoRadiador(Model.TIPO_RADIADOR_SUBBAJO)

        Dim stream_reader2 As New IO.StringReader(My.Resources.bc215_x2_v3)
        lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(stream_reader2, i)
        stream_reader2.Close()
        speakerModel(i).setPrecio(1200)
        ' Exactly twice the single's values: 140 kg to 280 kg and 3400 to 6800 power.
        speakerModel(i).setPesoKg(280)
        speakerModel(i).setPowerRating(6800)

    End Sub
    Private Shared Sub bc215quad()
        numero_de_modelos_speaker += 1
        Dim i As Integer
        i = numero_de_modelos_speaker
        speakerModel(i) = New Model("BC215 X4")
        speakerModel(i).numeroDeListaEnDirect = i
        speakerModel(i).setTipoRadiador(Model.TIPO_RADIADOR_SUBBAJO)

        Dim stream_reader2 As New IO.StringReader(My.Resources.bc215_x4_v3)
        lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(stream_reader2, i)
        stream_reader2.Close()
        speakerModel(i).setPrecio(1200)
        ' Four times the single's values: 560 kg and 13600 power.
        speakerModel(i).setPesoKg(560)
        speakerModel(i).setPowerRating(13600)

    End Sub

    ''' <summary>
    ''' Loads polar data first and the wireframe second; both write into the same model.
    ''' </summary>
    Private Shared Sub j7_old1()
        numero_de_modelos_speaker += 1
        Dim i As Integer
        i = numero_de_modelos_speaker
        speakerModel(i) = New Model("J7-95")
        speakerModel(i).numeroDeListaEnDirect = i

        Dim stream_reader2 As New IO.StringReader(My.Resources.j7v2)
        lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(stream_reader2, i)
        stream_reader2.Close()
        Dim stream_reader As New IO.StringReader(My.Resources.j7danleyskp)
        leeWireframeYCargaloAModelo(stream_reader, speakerModel(i))
        stream_reader.Close()

        speakerModel(i).setPrecio(23000)
        speakerModel(i).setPesoKg(265 * Constantes.factorLibrasKg)
        speakerModel(i).setPowerRating(0)
    End Sub

    ''' <summary>
    ''' Same wireframe as the other J7 entries, with polar data from its 2-channel resource. All
    ''' values after loading are fixed numbers rather than adjustments.
    ''' </summary>
    Private Shared Sub j7_2ch()
        numero_de_modelos_speaker += 1
        Dim i As Integer
        i = numero_de_modelos_speaker
        speakerModel(i) = New Model("J7-95 2CH")
        speakerModel(i).numeroDeListaEnDirect = i

        Dim stream_reader2 As New IO.StringReader(My.Resources.j7_95_marzo2024_2ch)
        lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(stream_reader2, i)
        stream_reader2.Close()
        Dim stream_reader As New IO.StringReader(My.Resources.j7danleyskp)
        leeWireframeYCargaloAModelo(stream_reader, speakerModel(i))
        stream_reader.Close()


        ' Replaces the loaded maximum SPL outright with 135.
        speakerModel(i).setMaxSpl(135)
        ' Weight given directly in kilograms; it is about 265 lb times the pound-to-kilogram
        ' factor.
        speakerModel(i).setPesoKg(120.20188) ' 265 lbs
        speakerModel(i).setSensibilidad(110) 'Sin confirmar
        speakerModel(i).setImpedancia(4)
        speakerModel(i).setPrecio(23000)
        speakerModel(i).setPowerRating(0)
    End Sub
    ''' <summary>
    ''' Mirrors j7_2ch except for the 4-channel resource and a fixed maximum SPL of 140.
    ''' </summary>
    Private Shared Sub j7_4ch()
        numero_de_modelos_speaker += 1
        Dim i As Integer
        i = numero_de_modelos_speaker
        speakerModel(i) = New Model("J7-95 4CH")
        speakerModel(i).numeroDeListaEnDirect = i

        Dim stream_reader2 As New IO.StringReader(My.Resources.j7_95_marzo2024_4ch)
        lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(stream_reader2, i)
        stream_reader2.Close()
        Dim stream_reader As New IO.StringReader(My.Resources.j7danleyskp)
        leeWireframeYCargaloAModelo(stream_reader, speakerModel(i))
        stream_reader.Close()


        speakerModel(i).setMaxSpl(140) 'Deberia ser de 145 pero igual que el J7
        speakerModel(i).setPesoKg(120.20188) ' 265 lbs
        speakerModel(i).setSensibilidad(110) 'Sin confirmar
        speakerModel(i).setImpedancia(4)
        speakerModel(i).setPrecio(23000)
        speakerModel(i).setPowerRating(0)
    End Sub
    ''' <summary>
    ''' Registers under the same name, J7-95, as j7_old1, so calling both puts two entries with one
    ''' name in the list.
    ''' </summary>
    Private Shared Sub j7_deprecated_borrar()
        numero_de_modelos_speaker += 1
        Dim i As Integer
        i = numero_de_modelos_speaker
        speakerModel(i) = New Model("J7-95")
        speakerModel(i).numeroDeListaEnDirect = i

        Dim stream_reader2 As New IO.StringReader(My.Resources.j7_special)
        lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(stream_reader2, i)
        stream_reader2.Close()
        Dim stream_reader As New IO.StringReader(My.Resources.j7danleyskp)
        leeWireframeYCargaloAModelo(stream_reader, speakerModel(i))
        stream_reader.Close()


        speakerModel(i).setMaxSpl(140) 'Deberia ser de 145 pero igual que el J7
        speakerModel(i).setPesoKg(120.20188) ' 265 lbs
        speakerModel(i).setSensibilidad(110) 'Sin confirmar
        speakerModel(i).setImpedancia(4)
        speakerModel(i).setPrecio(23000)
        speakerModel(i).setPowerRating(0)
    End Sub
    ''' <summary>
    ''' Same loading order as j7_old1, using J8 resources; j8 below registers the same name J8.
    ''' </summary>
    Private Shared Sub j8_old()
        numero_de_modelos_speaker += 1
        Dim i As Integer
        i = numero_de_modelos_speaker
        speakerModel(i) = New Model("J8")
        speakerModel(i).numeroDeListaEnDirect = i

        Dim stream_reader As New IO.StringReader(My.Resources.j8v2)
        lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(stream_reader, i)
        stream_reader.Close()
        Dim stream_reader2 As New IO.StringReader(My.Resources.J8_danleyskp)
        leeWireframeYCargaloAModelo(stream_reader2, speakerModel(i))
        stream_reader2.Close()

        speakerModel(i).setPrecio(23000)
        speakerModel(i).setPesoKg(265 * Constantes.factorLibrasKg)
        speakerModel(i).setPowerRating(0)
    End Sub

    ''' <summary>
    ''' Differs from j8_old in the polar resource read and in a 480 lb weight.
    ''' </summary>
    Private Shared Sub j8()
        numero_de_modelos_speaker += 1
        Dim i As Integer
        i = numero_de_modelos_speaker
        speakerModel(i) = New Model("J8")
        speakerModel(i).numeroDeListaEnDirect = i


        Dim stream_reader As New IO.StringReader(My.Resources.j8_byJason18Oct_2023)
        lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(stream_reader, i)
        stream_reader.Close()
        Dim stream_reader2 As New IO.StringReader(My.Resources.J8_danleyskp)
        leeWireframeYCargaloAModelo(stream_reader2, speakerModel(i))
        stream_reader2.Close()

        speakerModel(i).setPrecio(23000)
        speakerModel(i).setPesoKg(480 * Constantes.factorLibrasKg)
        speakerModel(i).setPowerRating(0)
    End Sub
    ''' <summary>
    ''' Loads only a wireframe and no polar resource, so maximum SPL 153, power 8400, price and
    ''' weight are all set by hand.
    ''' </summary>
    Private Shared Sub j9()
        numero_de_modelos_speaker += 1
        Dim i As Integer

        i = numero_de_modelos_speaker
        speakerModel(i) = New Model("J9")
        speakerModel(i).numeroDeListaEnDirect = i

        Dim stream_reader As New IO.StringReader(My.Resources.edm12_danleyskp)
        leeWireframeYCargaloAModelo(stream_reader, speakerModel(i))
        stream_reader.Close()

        speakerModel(i).setMaxSpl(153)
        speakerModel(i).setPowerRating(8400)
        speakerModel(i).setPrecio(23000)
        speakerModel(i).setPesoKg(1000 * Constantes.factorLibrasKg)


    End Sub
    ''' <summary>
    ''' The radiator type is set to 1 after loading, replacing anything the loader stored.
    ''' </summary>
    Private Shared Sub tds215()
        numero_de_modelos_speaker += 1
        Dim i As Integer
        i = numero_de_modelos_speaker
        speakerModel(i) = New Model("TDS-215")
        speakerModel(i).numeroDeListaEnDirect = i

        Dim stream_reader2 As New IO.StringReader(My.Resources.tdh215_v3)
        lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(stream_reader2, i)
        stream_reader2.Close()

        speakerModel(i).setTipoRadiador(1)
        speakerModel(i).setPrecio(23000)
        speakerModel(i).setPesoKg(265 * Constantes.factorLibrasKg)
        speakerModel(i).setPowerRating(0)
    End Sub
    ''' <summary>
    ''' Same steps as tds215 with its own resource and name.
    ''' </summary>
    Private Shared Sub tds415s()
        numero_de_modelos_speaker += 1
        Dim i As Integer
        i = numero_de_modelos_speaker
        speakerModel(i) = New Model("TDS-415C")
        speakerModel(i).numeroDeListaEnDirect = i

        Dim stream_reader2 As New IO.StringReader(My.Resources.tds415c_V3)
        lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(stream_reader2, i)
        stream_reader2.Close()
        speakerModel(i).setTipoRadiador(1)
        speakerModel(i).setPrecio(23000)
        speakerModel(i).setPesoKg(265 * Constantes.factorLibrasKg)
        speakerModel(i).setPowerRating(0)
    End Sub
    ''' <summary>
    ''' Named J9+ and reuses the J7 wireframe resource together with its own polar data.
    ''' </summary>
    Private Shared Sub antiguo_j9()
        numero_de_modelos_speaker += 1
        Dim i As Integer
        i = numero_de_modelos_speaker
        speakerModel(i) = New Model("J9+")
        speakerModel(i).numeroDeListaEnDirect = i

        Dim stream_reader2 As New IO.StringReader(My.Resources.j9_special)
        lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(stream_reader2, i)
        stream_reader2.Close()
        Dim stream_reader As New IO.StringReader(My.Resources.j7danleyskp)
        leeWireframeYCargaloAModelo(stream_reader, speakerModel(i))
        stream_reader.Close()

        speakerModel(i).setPrecio(23000)
        speakerModel(i).setPesoKg(265 * Constantes.factorLibrasKg)
        speakerModel(i).setPowerRating(0)
    End Sub
    ''' <summary>
    ''' Weight is given directly as 25 kg, not converted from pounds.
    ''' </summary>
    Private Shared Sub sm90()
        numero_de_modelos_speaker += 1
        Dim i As Integer
        i = numero_de_modelos_speaker
        speakerModel(i) = New Model("SM90")
        speakerModel(i).numeroDeListaEnDirect = i
        Dim stream_reader2 As New IO.StringReader(My.Resources._14f23_Jalmeto_Sound_Labs_SM90_v1_0_CF2)
        lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(stream_reader2, i)
        stream_reader2.Close()
        Dim stream_reader As New IO.StringReader(My.Resources.sm90_danleyskp_v3)
        leeWireframeYCargaloAModelo(stream_reader, speakerModel(i))
        stream_reader.Close()

        speakerModel(i).setPesoKg(25)
        speakerModel(i).setPowerRating(0)

    End Sub

    ''' <summary>
    ''' Weight 500 lb converted to kilograms and 9 faces, both set after loading.
    ''' </summary>
    Private Shared Sub j6()
        numero_de_modelos_speaker += 1
        Dim i As Integer
        i = numero_de_modelos_speaker
        speakerModel(i) = New Model("J6")
        speakerModel(i).numeroDeListaEnDirect = i

        Dim stream_reader As New IO.StringReader(My.Resources.j6_marzo2024_cf2)
        lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(stream_reader, i)
        stream_reader.Close()

        speakerModel(i).setPesoKg(500 * Constantes.factorLibrasKg) ' Estaba mal
        speakerModel(i).setPowerRating(0)

        With speakerModel(i)
            With .forma

                .numero_de_caras = 9
            End With
        End With
    End Sub
    ''' <summary>
    ''' After loading, the radiator type is set to sub-bass, the weight to 185 lb converted to
    ''' kilograms, and the face count to 6.
    ''' </summary>
    Private Shared Sub th118xl()
        numero_de_modelos_speaker += 1
        Dim i As Integer
        i = numero_de_modelos_speaker
        speakerModel(i) = New Model("TH118XL")
        speakerModel(i).numeroDeListaEnDirect = i

        Dim stream_reader As New IO.StringReader(My.Resources.th118xl)
        lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(stream_reader, i)
        stream_reader.Close()
        speakerModel(i).setTipoRadiador(Model.TIPO_RADIADOR_SUBBAJO)
        speakerModel(i).setPesoKg(185 * Constantes.factorLibrasKg)
        speakerModel(i).setPowerRating(1700)

        With speakerModel(i)
            With .forma

                .numero_de_caras = 6
            End With
        End With
    End Sub

    ''' <summary>
    ''' Only the maximum SPL is adjusted after loading, lowered by 7 dB; a loaded 140 becomes 133.
    ''' </summary>
    Private Shared Sub sm80f()
        numero_de_modelos_speaker += 1
        Dim i As Integer
        i = numero_de_modelos_speaker
        speakerModel(i) = New Model("SM80F")
        speakerModel(i).setPesoKg(207.5 * Constantes.factorLibrasKg)
        speakerModel(i).setPowerRating(0)
        speakerModel(i).numeroDeListaEnDirect = i

        Dim stream_reader As New IO.StringReader(My.Resources._14f23_Jalmeto_Sound_Labs_SM80F_v1_0_CF2)
        lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(stream_reader, i)
        stream_reader.Close()
        ' -7 porque la CF2 esta mal 
        speakerModel(i).setMaxSpl(speakerModel(i).getMaxSpl - 7)

    End Sub

End Class
