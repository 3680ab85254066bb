Imports System.Math

Partial Public Class Models

    ''' <summary>
    ''' Every routine follows the same order: bump the counter, store a new Model at that index,
    ''' then set properties and load data. The loaders receive the index rather than the object, so
    ''' the store must come first.
    ''' </summary>
    Private Shared Sub th212end()

        numero_de_modelos_speaker += 1
        speakerModel(numero_de_modelos_speaker) = New Model("TH212 End")
        With speakerModel(numero_de_modelos_speaker)
            ' The weight is the Constantes factor times 142. th212side below uses the same weight,
            ' power rating and radiator type, and differs only in the resource it reads and in the
            ' face count set after loading.
            .setPesoKg(Constantes.factorLibrasKg * 142)
            .setPowerRating(1400)
            .setTipoRadiador(Model.TIPO_RADIADOR_SUBBAJO)
            ' Only .numero_de_caras below resolves against forma. The loader call inside this
            ' block reaches the entry through the index it is given, not through the With object.
            With .forma
                Dim ms_orig As New System.IO.StringReader(My.Resources.th212end)
                ' The extra parentheses make VB pass a copy of the counter. The loader therefore
                ' cannot change the shared count, even through a ByRef parameter. Calls without
                ' them pass the field itself.
                lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(ms_orig, (numero_de_modelos_speaker))
                ' Each reader is closed once its loader returns. If the loader throws, nothing
                ' here closes it.
                ms_orig.Close()
                ' The face count is set after the loader returns, so this value stands over
                ' anything the load wrote to it.
                .numero_de_caras = 7

            End With
        End With

    End Sub


    ''' <summary>
    ''' Builds the side variant. It matches th212end in every setting except the text resource and a
    ''' face count of 8 instead of 7, so a change to the shared values has to be made in both
    ''' routines.
    ''' </summary>
    Private Shared Sub th212side()

        numero_de_modelos_speaker += 1
        speakerModel(numero_de_modelos_speaker) = New Model("TH212 Side")
        With speakerModel(numero_de_modelos_speaker)
            .setPesoKg(Constantes.factorLibrasKg * 142)
            .setPowerRating(1400)
            .setTipoRadiador(Model.TIPO_RADIADOR_SUBBAJO)
            With .forma
                ' Each entry reads from its own embedded resource. Pointing this reader at another
                ' resource would load that data into this slot under this routine's name.
                Dim ms_orig As New System.IO.StringReader(My.Resources.th212side)
                lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(ms_orig, (numero_de_modelos_speaker))
                ms_orig.Close()
                .numero_de_caras = 8

            End With
        End With

    End Sub


    ''' <summary>
    ''' Unlike the two TH212 routines, this one also sets a maximum level of 129, and it reads the
    ''' resource named th112b rather than one spelled like the routine.
    ''' </summary>
    Private Shared Sub th112()

        numero_de_modelos_speaker += 1
        speakerModel(numero_de_modelos_speaker) = New Model("TH112")
        With speakerModel(numero_de_modelos_speaker)
            With .forma

                ' Inside With .forma a leading dot reaches forma, not the model. That is why the
                ' model's own setters here go through the full array reference.
                speakerModel(numero_de_modelos_speaker).setPesoKg(Constantes.factorLibrasKg * 137)
                ' These setters run before the loader call, so the load happens on an entry that
                ' already has its weight, power, radiator type and maximum level.
                speakerModel(numero_de_modelos_speaker).setPowerRating(400)
                speakerModel(numero_de_modelos_speaker).setTipoRadiador(Model.TIPO_RADIADOR_SUBBAJO)
                speakerModel(numero_de_modelos_speaker).setMaxSpl(129)

                Dim ms_orig As New System.IO.StringReader(My.Resources.th112b)
                lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(ms_orig, (numero_de_modelos_speaker))
                ms_orig.Close()
                .numero_de_caras = 7

            End With
        End With

    End Sub


    ''' <summary>
    ''' Builds the TH MINI entry from a generated pattern instead of a resource. It derives a
    ''' per-band level offset from the on-axis values, zeroes each band's on-axis level, and widens
    ''' the horizontal range to 73 slots.
    ''' </summary>
    Private Shared Sub thmini()

        ' Holds one band's on-axis level while that band's row is shifted. It is declared outside
        ' the loops and reused for each of the 31 bands.
        Dim p As Double

        numero_de_modelos_speaker += 1
        speakerModel(numero_de_modelos_speaker) = New Model("TH MINI")
        With speakerModel(numero_de_modelos_speaker)
            With .forma

                speakerModel(numero_de_modelos_speaker).setPesoKg(Constantes.factorLibrasKg * 76)
                speakerModel(numero_de_modelos_speaker).setPowerRating(700)
                speakerModel(numero_de_modelos_speaker).setTipoRadiador(Model.TIPO_RADIADOR_SUBBAJO)
                speakerModel(numero_de_modelos_speaker).setMaxSpl(132)

                ' The generator gets the model object itself, while the loaders in other routines
                ' get the index. Both reach the same entry because it was stored just above. Every
                ' step below reads the pattern this call fills, so it must come first.
                zzz_crear_patron_thmini(speakerModel(numero_de_modelos_speaker))

                ' Starts far below any level so the first on-axis value always replaces it.
                Dim maxmax As Double = -1000
                ' Only position (0, 0) of each band is scanned. Because the test is strictly
                ' greater-than, a tie keeps the first band found, but the maximum is the same
                ' value either way.
                For fondos_c = 1 To 31
                    If (speakerModel(numero_de_modelos_speaker).patron(fondos_c, 0, 0) > maxmax) Then maxmax = speakerModel(numero_de_modelos_speaker).patron(fondos_c, 0, 0)
                Next fondos_c

                ' Offsets are relative to the loudest on-axis band, so every value is zero or
                ' negative. With on-axis levels 100, 106 and 103, the offsets are -6, 0 and -3.
                For fondos_c = 1 To 31
                    ' The offsets are indexed by band number 1 to 31, the same range as the first
                    ' index of patron, so offset c belongs to pattern band c.
                    speakerModel(numero_de_modelos_speaker).reduccion_frecuencia(fondos_c) = speakerModel(numero_de_modelos_speaker).patron(fondos_c, 0, 0) - maxmax
                Next fondos_c

                ' The 20 band is set 6 below the 25 band. This has to come after the loop above,
                ' which would otherwise overwrite it.
                speakerModel(numero_de_modelos_speaker).reduccion_frecuencia(Constantes.get_numero_de_frecuencia_iso(20)) = speakerModel(numero_de_modelos_speaker).reduccion_frecuencia(Constantes.get_numero_de_frecuencia_iso(25)) - 6

                ' Each band from this one up reads the value just written for the band below it,
                ' so the drop compounds. If the band below is -2, this band becomes -14, then the
                ' next ones -26, -38 and so on up to band 31.
                For fondos_c As Integer = Constantes.get_numero_de_frecuencia_iso(200) To 31
                    ' The lower bound is the band number the lookup returns for 200. The loop
                    ' reads fondos_c - 1, so the band just below that one keeps its offset from
                    ' the first loop and starts the chain.
                    speakerModel(numero_de_modelos_speaker).reduccion_frecuencia(fondos_c) = speakerModel(numero_de_modelos_speaker).reduccion_frecuencia(fondos_c - 1) - 12
                Next fondos_c

                ' Only row 0 is shifted here, slots 0 to 36. After this loop, patron(c, 0, 0) is
                ' zero in each band, and the rest of row 0 is relative to it.
                For fondos_c = 1 To 31

                    ' The on-axis value is copied first because the inner loop zeroes
                    ' patron(fondos_c, 0, 0) on its first pass. Reading it live would subtract
                    ' zero from every later slot in the row.
                    p = speakerModel(numero_de_modelos_speaker).patron(fondos_c, 0, 0)

                    For fondos_d = 0 To 36
                        ' With an on-axis level of 104 and slot 10 at 98, slot 0 becomes 0 and
                        ' slot 10 becomes -6.
                        speakerModel(numero_de_modelos_speaker).patron(fondos_c, 0, fondos_d) -= p
                    Next

                Next fondos_c

                ' Spreads the 37 slots 0..36 out to the even slots 0..72. Running fondos_e
                ' downward matters: an upward pass would write slot 2 before slot 2 had been read
                ' as a source.
                For fondos_c = 1 To 31
                    ' Slot e moves to slot 2e, so slot 18 lands in 36 and slot 36 lands in 72.
                    ' This loop never writes the odd slots. They keep their earlier contents until
                    ' the averaging loop below replaces them.
                    For fondos_d = 0 To 36
                        For fondos_e = 36 To 0 Step -1
                            speakerModel(numero_de_modelos_speaker).patron(fondos_c, fondos_d, fondos_e * 2) = speakerModel(numero_de_modelos_speaker).patron(fondos_c, fondos_d, fondos_e)
                        Next fondos_e
                    Next fondos_d
                Next fondos_c

                ' Fills each odd slot with the mean of its two even neighbours. With -3 in slot 4
                ' and -5 in slot 6, slot 5 becomes -4. This needs the even slots already spread
                ' out by the loop above.
                For fondos_c = 1 To 31
                    For fondos_d = 0 To 36
                        ' The last odd slot, 71, reads slot 72, which the spread above filled from
                        ' slot 36. The even slots, including 0 and 72, are only read here and keep
                        ' their spread values.
                        For fondos_e = 1 To 71 Step 2
                            speakerModel(numero_de_modelos_speaker).patron(fondos_c, fondos_d, fondos_e) = (speakerModel(numero_de_modelos_speaker).patron(fondos_c, fondos_d, fondos_e - 1) + speakerModel(numero_de_modelos_speaker).patron(fondos_c, fondos_d, fondos_e + 1)) / 2
                        Next fondos_e
                    Next fondos_d
                Next fondos_c

                ' Copies row 0 onto every other row. After this only row 0, the row normalised
                ' above, decides the pattern for every value of the second index.
                For fondos_c = 1 To 31
                    For fondos_d = 0 To 36
                        ' When fondos_d is 0, row 0 is copied onto itself and stays the same. Rows
                        ' 1 to 36 end as exact copies of it across slots 0 to 72.
                        For fondos_e = 0 To 72
                            speakerModel(numero_de_modelos_speaker).patron(fondos_c, fondos_d, fondos_e) = speakerModel(numero_de_modelos_speaker).patron(fondos_c, 0, fondos_e)
                        Next fondos_e
                    Next fondos_d
                Next fondos_c

                ' The face count is written last and goes to forma, so the pattern work above
                ' neither depends on it nor changes it.
                .numero_de_caras = 7

            End With
        End With

    End Sub



    ''' <summary>
    ''' Unlike the TH routines, this one sets no radiator type. The maximum level is set twice,
    ''' first to 136.5 and then lowered, before the resource is loaded.
    ''' </summary>
    Private Shared Sub sbh20()

        numero_de_modelos_speaker += 1
        speakerModel(numero_de_modelos_speaker) = New Model("SBH20")
        With speakerModel(numero_de_modelos_speaker)
            .setPesoKg(Constantes.factorLibrasKg * 60)
            .setPowerRating(600)
            ' This line goes through the array slot and the next goes through the With object.
            ' Both reach the same model, so mixing the two forms changes nothing.
            speakerModel(numero_de_modelos_speaker).setMaxSpl(136.5)
            ' The net value is 1 below what getMaxSpl reports right after the line above.
            .setMaxSpl(speakerModel(numero_de_modelos_speaker).getMaxSpl - 1)
            With .forma
                Dim ms_orig As New System.IO.StringReader(My.Resources._14f23_Jalmeto_Sound_Labs_SBH20_v1_0_CF2)
                lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(ms_orig, (numero_de_modelos_speaker))
                ms_orig.Close()
                ' Nine faces, the same count sbh20lf sets. The loader has already returned when
                ' this is written.
                .numero_de_caras = 9

            End With
        End With

    End Sub


    ''' <summary>
    ''' The With block closes before the resource is read, so the loader works from the slot index
    ''' alone. No face count is assigned here after loading, unlike sbh20 and sbh20lf.
    ''' </summary>
    Private Shared Sub sbh20ff()

        numero_de_modelos_speaker += 1
        speakerModel(numero_de_modelos_speaker) = New Model("SBH20FF")
        With speakerModel(numero_de_modelos_speaker)
            .setPesoKg(Constantes.factorLibrasKg * 46)
            .setPowerRating(1300)
            speakerModel(numero_de_modelos_speaker).setMaxSpl(136.5)
            .setMaxSpl(speakerModel(numero_de_modelos_speaker).getMaxSpl - 1)
        End With

        ' Same reader, load and close sequence as the other routines, only outside any With block.
        Dim ms_orig As New System.IO.StringReader(My.Resources._14f23_Jalmeto_Sound_Labs_SBH20FF_v1_0_CF2)
        lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(ms_orig, (numero_de_modelos_speaker))
        ms_orig.Close()

    End Sub


    ''' <summary>
    ''' Same steps as sbh20, with a weight factor of 50, a power rating of 1300 and its own
    ''' resource.
    ''' </summary>
    Private Shared Sub sbh20lf()

        numero_de_modelos_speaker += 1
        speakerModel(numero_de_modelos_speaker) = New Model("SBH20LF")
        With speakerModel(numero_de_modelos_speaker)
            .setPesoKg(Constantes.factorLibrasKg * 50)
            .setPowerRating(1300)
            speakerModel(numero_de_modelos_speaker).setMaxSpl(136.5)
            .setMaxSpl(speakerModel(numero_de_modelos_speaker).getMaxSpl - 1)
            With .forma
                Dim ms_orig As New System.IO.StringReader(My.Resources._14f23_Jalmeto_Sound_Labs_SBH20LF_v1_0_CF2)
                lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(ms_orig, (numero_de_modelos_speaker))
                ms_orig.Close()
                .numero_de_caras = 9

            End With
        End With

    End Sub

    ''' <summary>
    ''' Public, unlike most routines here, so code outside the class can call it directly. Each such
    ''' call still advances the shared counter and adds a new entry. It sets no maximum level,
    ''' radiator type or face count.
    ''' </summary>
    Public Shared Sub SH110_4()

        numero_de_modelos_speaker += 1
        speakerModel(numero_de_modelos_speaker) = New Model("SH110-4")
        With speakerModel(numero_de_modelos_speaker)
            .setPesoKg(Constantes.factorLibrasKg * 50)
            .setPowerRating(1300)
            With .forma

                ' The forma block around this load holds nothing else, and the loader is addressed
                ' by index. Removing the block would not change what is loaded.
                Dim ms_orig As New System.IO.StringReader(My.Resources._14f23_Jalmeto_Sound_Labs_SH110_4_v1_0_CF2)
                lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(ms_orig, (numero_de_modelos_speaker))
                ms_orig.Close()


            End With
        End With

    End Sub

    ''' <summary>
    ''' Also Public, with the same weight and power as SH110_4. The load runs inside the model's
    ''' With block, and no forma block is opened at all.
    ''' </summary>
    Public Shared Sub SH110_16()

        numero_de_modelos_speaker += 1
        speakerModel(numero_de_modelos_speaker) = New Model("SH110-16")

        With speakerModel(numero_de_modelos_speaker)
            .setPesoKg(Constantes.factorLibrasKg * 50)
            .setPowerRating(1300)

            Dim ms_orig As New System.IO.StringReader(My.Resources._14f23_Jalmeto_Sound_Labs_SH110_16_v1_0_CF2)
            lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(ms_orig, (numero_de_modelos_speaker))
            ms_orig.Close()

        End With

    End Sub


    ''' <summary>
    ''' Uses the loader without the VERSION2 suffix and then a second resource for the wireframe,
    ''' both addressed by slot index. The vertex and face count are written after both loads, so
    ''' those are the values in place when the routine returns.
    ''' </summary>
    Private Shared Sub sh25()

        numero_de_modelos_speaker += 1
        speakerModel(numero_de_modelos_speaker) = New Model("SH25")
        ' A second name string is stored beside the one given to the constructor. The cluster
        ' routines sh25_2 and sh25_3 match against the constructor name, not this one.
        speakerModel(numero_de_modelos_speaker).setNameOLD_DDT("Jalmeto SH25")
        ' The list index is taken from the counter after the increment, so it matches the array
        ' slot this entry occupies.
        speakerModel(numero_de_modelos_speaker).numeroDeListaEnDirect = numero_de_modelos_speaker
        ' The maximum level, weight and power are all set before either load runs.
        speakerModel(numero_de_modelos_speaker).setMaxSpl(143)
        speakerModel(numero_de_modelos_speaker).setPesoKg(Constantes.factorLibrasKg * 176)
        speakerModel(numero_de_modelos_speaker).setPowerRating(1000)

        Dim ms_orig As New System.IO.StringReader(My.Resources.sh25)
        ' The counter is passed here without the copy parentheses that the TH212 calls use.
        lee_txt_y_cargalo_a_modelo_caja_numero(ms_orig, numero_de_modelos_speaker)
        ms_orig.Close()

        Dim sr2 As New System.IO.StringReader(My.Resources.SH25_danleyskp)
        ' The wireframe loader runs after the main loader, on the same slot. It reads its own
        ' resource, and sr2 is closed as soon as it returns.
        leeWireframeYCargaloAModelo(sr2, numero_de_modelos_speaker)
        sr2.Close()

        With speakerModel(numero_de_modelos_speaker)
            With .forma
                .vertice_radiante.y = 0
                ' Only x is non-zero, so the radiating vertex sits on the x axis at -1.8.
                .vertice_radiante.x = -1.8
                .vertice_radiante.z = 0
                .numero_de_caras = 13
            End With
        End With

    End Sub


    ''' <summary>
    ''' Loads the VLA-901 pattern, then makes it symmetric in both angular indices for bands 1 to
    ''' 30.
    ''' </summary>
    Private Shared Sub jblvla901()

        ' Sets no radiator type and no name string beside the constructor name. The list index is
        ' taken from the counter straight after the store, as in sh25.
        numero_de_modelos_speaker += 1
        speakerModel(numero_de_modelos_speaker) = New Model("VLA-901")
        speakerModel(numero_de_modelos_speaker).numeroDeListaEnDirect = numero_de_modelos_speaker
        speakerModel(numero_de_modelos_speaker).setPesoKg(Constantes.factorLibrasKg * 176)
        speakerModel(numero_de_modelos_speaker).setPowerRating(1000)

        Dim ms_orig As New System.IO.StringReader(My.Resources.jblvla901)
        lee_txt_y_cargalo_a_modelo_caja_numero(ms_orig, numero_de_modelos_speaker)
        ms_orig.Close()

        ' The maximum level is set after the load here, unlike most routines in this file, so 134
        ' is the value in place once the loader has returned.
        speakerModel(numero_de_modelos_speaker).setMaxSpl(134)
        ' i walks the bands, j the rows (second index) and k the slots (third index) of patron.
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        ' Reflects rows about row 18, so row 18 + j takes row 18 - j. Row 20 gets row 16 and row
        ' 36 gets row 0. Rows 0..18 are only read, never changed.
        For i = 1 To 30
            ' Band 31 is outside both loops and keeps its loaded values. At j = 0, row 18 is
            ' copied onto itself.
            For j = 0 To 18
                For k = 0 To 72
                    speakerModel(numero_de_modelos_speaker).patron(i, j + 18, k) = speakerModel(numero_de_modelos_speaker).patron(i, 18 - j, k)
                Next k
            Next j
        Next i
        ' Reflects slots about slot 36 in every row, including the rows just mirrored. Slot 72 - k
        ' takes slot k, so slot 70 gets slot 2 and slot 72 ends equal to slot 0.
        For i = 1 To 30
            ' This pass runs after the row mirror, so rows 19 to 36 are already copies when their
            ' slots are mirrored. The result is symmetric in both angular indices.
            For j = 0 To 36
                ' k stops at 36, where slot 36 is written from itself. Slots 37 to 72 are only
                ' written, never read, in this pass.
                For k = 0 To 36
                    speakerModel(numero_de_modelos_speaker).patron(i, j, 72 - k) = speakerModel(numero_de_modelos_speaker).patron(i, j, k)
                Next k
            Next j
        Next i


        With speakerModel(numero_de_modelos_speaker)
            With .forma
                .vertice_radiante.y = 0
                .vertice_radiante.x = 0
                .vertice_radiante.z = 0
                ' The vertex is placed at the origin, and the face count of 165 is far higher than
                ' any other entry in this file.
                .numero_de_caras = 165
            End With
        End With

    End Sub


    ''' <summary>
    ''' Two-cabinet entry tied by name to the entry sh25 builds. Its maximum level of 160 is set
    ''' before loading. After loading, slot 72 is made to equal slot 0 in each band from 1 to 31.
    ''' </summary>
    Private Shared Sub sh25_2()

        numero_de_modelos_speaker += 1
        speakerModel(numero_de_modelos_speaker) = New Model("SH25 2")
        speakerModel(numero_de_modelos_speaker).setNameOLD_DDT("2 Jalmeto SH25")
        speakerModel(numero_de_modelos_speaker).setPesoKg(Constantes.factorLibrasKg * 176)
        speakerModel(numero_de_modelos_speaker).setPowerRating(1000)
        speakerModel(numero_de_modelos_speaker).numeroDeListaEnDirect = numero_de_modelos_speaker
        speakerModel(numero_de_modelos_speaker).setMaxSpl(160)
        ' The cluster type and the base name are set together before loading. sh25_3 does the same
        ' with CLUSTER_3.
        speakerModel(numero_de_modelos_speaker).setTipoCluster(Model.CLUSTER_2)
        ' Holds the same text as the name given to the single-cabinet entry in sh25. Renaming one
        ' without the other breaks that match.
        speakerModel(numero_de_modelos_speaker).nombreModeloBaseDeCluster = "SH25"
        Dim ms_orig As New System.IO.StringReader(My.Resources.sh25_2)
        lee_txt_y_cargalo_a_modelo_caja_numero(ms_orig, numero_de_modelos_speaker)
        ms_orig.Close()

        With speakerModel(numero_de_modelos_speaker)
            ' Sets slot 72 equal to slot 0 in every row and band, so the two ends of the 0..72
            ' range hold the same value.
            For frecuencia = 1 To 31
                For angulo = 0 To 36
                    ' This loop sits inside the model's With block but outside With .forma, so
                    ' .patron reaches the model's pattern. Moving it into the forma block would
                    ' make .patron refer to forma instead.
                    .patron(frecuencia, angulo, 72) = .patron(frecuencia, angulo, 0)
                Next
            Next
            With .forma
                ' No vertex is set for this entry, only a face count of 31.
                .numero_de_caras = 31
            End With
        End With

    End Sub


    ''' <summary>
    ''' Three-cabinet entry tied by name to sh25's entry, with a maximum level of 147.5 and a vertex
    ''' at x = -1.
    ''' </summary>
    Private Shared Sub sh25_3()
        numero_de_modelos_speaker += 1

        speakerModel(numero_de_modelos_speaker) = New Model("SH25 3")
        speakerModel(numero_de_modelos_speaker).setNameOLD_DDT("3 Jalmeto SH25")
        speakerModel(numero_de_modelos_speaker).setTipoCluster(Model.CLUSTER_3)
        speakerModel(numero_de_modelos_speaker).nombreModeloBaseDeCluster = "SH25"
        speakerModel(numero_de_modelos_speaker).setPesoKg(Constantes.factorLibrasKg * 176)
        speakerModel(numero_de_modelos_speaker).setPowerRating(1000)
        speakerModel(numero_de_modelos_speaker).numeroDeListaEnDirect = numero_de_modelos_speaker
        speakerModel(numero_de_modelos_speaker).setMaxSpl(147.5)
        ' The reader is named ms instead of ms_orig, but the read, load and close steps are the
        ' same.
        Dim ms As New System.IO.StringReader(My.Resources.sh25_3)
        lee_txt_y_cargalo_a_modelo_caja_numero(ms, numero_de_modelos_speaker)
        ms.Close()
        With speakerModel(numero_de_modelos_speaker)
            With .forma
                .vertice_radiante.y = 0
                .vertice_radiante.x = -1
                .vertice_radiante.z = 0
                .numero_de_caras = 39
            End With
        End With

    End Sub

    ''' <summary>
    ''' Single-cabinet entry with a weight factor of 118 and power of 1400. sh46_2 and sh46_3 reuse
    ''' both values and link back through the base name set in those routines.
    ''' </summary>
    Private Shared Sub sh46()

        numero_de_modelos_speaker += 1
        speakerModel(numero_de_modelos_speaker) = New Model("SH46")
        speakerModel(numero_de_modelos_speaker).setNameOLD_DDT("Jalmeto SH46")
        speakerModel(numero_de_modelos_speaker).setPesoKg(Constantes.factorLibrasKg * 118)
        speakerModel(numero_de_modelos_speaker).setPowerRating(1400)
        speakerModel(numero_de_modelos_speaker).numeroDeListaEnDirect = numero_de_modelos_speaker
        speakerModel(numero_de_modelos_speaker).setMaxSpl(147)

        Dim ms_orig As New System.IO.StringReader(My.Resources.sh46)
        lee_txt_y_cargalo_a_modelo_caja_numero(ms_orig, numero_de_modelos_speaker)
        ms_orig.Close()
        With speakerModel(numero_de_modelos_speaker)
            With .forma
                .vertice_radiante.y = 0
                ' The F suffix makes this literal a Single, while values such as -1.8 elsewhere
                ' are Double literals. VB converts either one to the field's type on assignment.
                .vertice_radiante.x = -0.78F
                .vertice_radiante.z = 0
                .numero_de_caras = 6
            End With
        End With

    End Sub

    ''' <summary>
    ''' Two-cabinet entry for sh46, with a maximum level of 145. It sets a face count of 13 but no
    ''' vertex.
    ''' </summary>
    Private Shared Sub sh46_2()

        numero_de_modelos_speaker += 1
        speakerModel(numero_de_modelos_speaker) = New Model("SH46 2")
        speakerModel(numero_de_modelos_speaker).setNameOLD_DDT("2 Jalmeto SH46")
        speakerModel(numero_de_modelos_speaker).setPesoKg(Constantes.factorLibrasKg * 118)
        speakerModel(numero_de_modelos_speaker).setPowerRating(1400)
        speakerModel(numero_de_modelos_speaker).numeroDeListaEnDirect = numero_de_modelos_speaker
        speakerModel(numero_de_modelos_speaker).setMaxSpl(145)
        speakerModel(numero_de_modelos_speaker).setTipoCluster(Model.CLUSTER_2)
        speakerModel(numero_de_modelos_speaker).nombreModeloBaseDeCluster = "SH46"
        Dim ms_orig As New System.IO.StringReader(My.Resources.sh46_2)
        lee_txt_y_cargalo_a_modelo_caja_numero(ms_orig, numero_de_modelos_speaker)
        ms_orig.Close()

        With speakerModel(numero_de_modelos_speaker)

            With .forma
                .numero_de_caras = 13

            End With
        End With

    End Sub

    ''' <summary>
    ''' Three-cabinet entry for sh46, with a maximum level of 148, a vertex at x = -0.38 and 18
    ''' faces.
    ''' </summary>
    Private Shared Sub sh46_3()

        numero_de_modelos_speaker += 1
        speakerModel(numero_de_modelos_speaker) = New Model("SH46 3")
        speakerModel(numero_de_modelos_speaker).setNameOLD_DDT("3 Jalmeto SH46")
        speakerModel(numero_de_modelos_speaker).setPesoKg(Constantes.factorLibrasKg * 118)
        speakerModel(numero_de_modelos_speaker).setPowerRating(1400)
        speakerModel(numero_de_modelos_speaker).numeroDeListaEnDirect = numero_de_modelos_speaker
        speakerModel(numero_de_modelos_speaker).setMaxSpl(148)
        speakerModel(numero_de_modelos_speaker).setTipoCluster(Model.CLUSTER_3)
        speakerModel(numero_de_modelos_speaker).nombreModeloBaseDeCluster = "SH46"
        Dim ms_orig As New System.IO.StringReader(My.Resources.sh46_3)
        lee_txt_y_cargalo_a_modelo_caja_numero(ms_orig, numero_de_modelos_speaker)
        ms_orig.Close()
        With speakerModel(numero_de_modelos_speaker)
            With .forma
                .vertice_radiante.y = 0
                .vertice_radiante.x = -0.38
                .vertice_radiante.z = 0
                .numero_de_caras = 18
            End With
        End With


    End Sub


    ''' <summary>
    ''' All setup here, both loads included, runs inside one With block on the model. Properties set
    ''' through the leading dot therefore reach the same entry the loaders address by index.
    ''' </summary>
    Private Shared Sub sh50()

        numero_de_modelos_speaker += 1
        speakerModel(numero_de_modelos_speaker) = New Model("SH50")

        With speakerModel(numero_de_modelos_speaker)
            .setPesoKg(Constantes.factorLibrasKg * 133)
            .setPowerRating(1000)
            .numeroDeListaEnDirect = numero_de_modelos_speaker
            .setMaxSpl(128)

            ' The main loader runs before the wireframe lookup. Both target the entry stored
            ' above, one by index and one by name.
            Dim ms_orig As New System.IO.StringReader(My.Resources.sh50)
            lee_txt_y_cargalo_a_modelo_caja_numero(ms_orig, numero_de_modelos_speaker)
            ms_orig.Close()

            Dim ms_WIREFRAEM As New System.IO.StringReader(My.Resources.sh50wireframe)
            ' The wireframe target is looked up by name instead of by the counter. The text here
            ' must stay the same as the name given to New Model above, and the lookup only finds
            ' the entry because it was stored before this line.
            leeWireframeYCargaloAModelo(ms_WIREFRAEM, getModelByName(("SH50")))
            ms_WIREFRAEM.Close()

            With .forma
                .vertice_radiante.y = 0
                .vertice_radiante.x = -0.8084F
                .vertice_radiante.z = 0
                .numero_de_caras = 14
            End With
        End With


    End Sub


    ''' <summary>
    ''' The maximum level is set to 138 and then lowered on the next line. Both happen before
    ''' loading, and the VERSION2 loader is used.
    ''' </summary>
    Private Shared Sub os80()

        numero_de_modelos_speaker += 1
        speakerModel(numero_de_modelos_speaker) = New Model("OS80")
        speakerModel(numero_de_modelos_speaker).setNameOLD_DDT("Jalmeto OS80")
        speakerModel(numero_de_modelos_speaker).setPesoKg(Constantes.factorLibrasKg * 51)
        speakerModel(numero_de_modelos_speaker).setPowerRating(400)
        speakerModel(numero_de_modelos_speaker).numeroDeListaEnDirect = numero_de_modelos_speaker
        speakerModel(numero_de_modelos_speaker).setMaxSpl(138)
        ' Lowered by 4 from the value just set.
        speakerModel(numero_de_modelos_speaker).setMaxSpl(speakerModel(numero_de_modelos_speaker).getMaxSpl - 4)

        Dim ms_orig As New System.IO.StringReader(My.Resources.os80v2)
        ' Unlike the TH212 calls, this VERSION2 call passes the counter without the copy
        ' parentheses.
        lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(ms_orig, numero_de_modelos_speaker)
        ms_orig.Close()

        With speakerModel(numero_de_modelos_speaker)
            With .forma
                .vertice_radiante.y = 0
                .vertice_radiante.x = 0
                .vertice_radiante.z = 0
                .numero_de_caras = 10
            End With
        End With


    End Sub

    ''' <summary>
    ''' Same shape as os80 but with the older loader and a single maximum-level setting of 138, with
    ''' no adjustment.
    ''' </summary>
    Private Shared Sub os90()

        numero_de_modelos_speaker += 1
        speakerModel(numero_de_modelos_speaker) = New Model("OS90")

        With speakerModel(numero_de_modelos_speaker)
            .setPesoKg(Constantes.factorLibrasKg * 50)
            .setPowerRating(300)
            .numeroDeListaEnDirect = numero_de_modelos_speaker
            .setMaxSpl(138)
        End With

        Dim ms_orig As New System.IO.StringReader(My.Resources.os90)
        lee_txt_y_cargalo_a_modelo_caja_numero(ms_orig, numero_de_modelos_speaker)
        ms_orig.Close()

        With speakerModel(numero_de_modelos_speaker)
            With .forma
                .vertice_radiante.y = 0
                .vertice_radiante.x = 0
                .vertice_radiante.z = 0
                .numero_de_caras = 10
            End With
        End With

    End Sub


    ''' <summary>
    ''' The maximum level is set to 138 before the VERSION2 load, then raised after it. The order of
    ''' those two steps decides which value the +13 builds on.
    ''' </summary>
    Private Shared Sub nano()

        numero_de_modelos_speaker += 1
        speakerModel(numero_de_modelos_speaker) = New Model("NANO")

        With speakerModel(numero_de_modelos_speaker)
            .setPesoKg(Constantes.factorLibrasKg * 4)
            .setPowerRating(20)
            .numeroDeListaEnDirect = numero_de_modelos_speaker
            .setMaxSpl(138)
        End With

        Dim ms_orig As New System.IO.StringReader(My.Resources.nano)
        lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(ms_orig, numero_de_modelos_speaker)
        ms_orig.Close()

        ' The +13 is applied after the loader has run, so it adjusts the maximum level in place at
        ' that point, not the value before the load.
        speakerModel(numero_de_modelos_speaker).setMaxSpl(speakerModel(numero_de_modelos_speaker).getMaxSpl + 13)

        With speakerModel(numero_de_modelos_speaker)
            With .forma
                .vertice_radiante.y = 0
                .vertice_radiante.x = 0
                .vertice_radiante.z = 0
                .numero_de_caras = 7
            End With
        End With

    End Sub


    ''' <summary>
    ''' The only routine after the TH and SBH group that sets the sub-bass radiator type. It is set
    ''' first, before the weight and power.
    ''' </summary>
    Private Shared Sub os115()

        numero_de_modelos_speaker += 1
        speakerModel(numero_de_modelos_speaker) = New Model("OS115")

        With speakerModel(numero_de_modelos_speaker)
            .setTipoRadiador(Model.TIPO_RADIADOR_SUBBAJO)
            .setPesoKg(Constantes.factorLibrasKg * 80)
            .setPowerRating(1000)
            .numeroDeListaEnDirect = numero_de_modelos_speaker
            .setMaxSpl(138)
        End With

        Dim ms_orig As New System.IO.StringReader(My.Resources.os115)
        lee_txt_y_cargalo_a_modelo_caja_numero(ms_orig, numero_de_modelos_speaker)
        ms_orig.Close()

        With speakerModel(numero_de_modelos_speaker)
            With .forma
                .vertice_radiante.y = 0
                .vertice_radiante.x = 0
                .vertice_radiante.z = 0
                .numero_de_caras = 10
            End With
        End With

    End Sub

    ''' <summary>
    ''' Two-cabinet entry for sh50. Its weight factor is 142, not the 133 used by the single entry,
    ''' and it sets 28 faces but no vertex.
    ''' </summary>
    Private Shared Sub sh50_2()

        numero_de_modelos_speaker += 1
        speakerModel(numero_de_modelos_speaker) = New Model("SH50 2")
        speakerModel(numero_de_modelos_speaker).setNameOLD_DDT("2 Jalmeto SH50")
        speakerModel(numero_de_modelos_speaker).numeroDeListaEnDirect = numero_de_modelos_speaker
        speakerModel(numero_de_modelos_speaker).setMaxSpl(139)
        speakerModel(numero_de_modelos_speaker).setPesoKg(Constantes.factorLibrasKg * 142)
        speakerModel(numero_de_modelos_speaker).setPowerRating(1000)

        speakerModel(numero_de_modelos_speaker).setTipoCluster(Model.CLUSTER_2)
        ' Must match the text given to New Model in sh50, which is also the name sh50 itself looks
        ' up for its wireframe.
        speakerModel(numero_de_modelos_speaker).nombreModeloBaseDeCluster = "SH50"

        Dim ms_orig As New System.IO.StringReader(My.Resources.sh50_2)
        lee_txt_y_cargalo_a_modelo_caja_numero(ms_orig, numero_de_modelos_speaker)
        ms_orig.Close()

        With speakerModel(numero_de_modelos_speaker)
            With .forma
                .numero_de_caras = 28
            End With
        End With

    End Sub

    ''' <summary>
    ''' Three-cabinet entry for sh50, with a maximum level of 142.5, a vertex at x = -0.335 and 38
    ''' faces.
    ''' </summary>
    Private Shared Sub sh50_3()

        numero_de_modelos_speaker += 1
        speakerModel(numero_de_modelos_speaker) = New Model("SH50 3")
        speakerModel(numero_de_modelos_speaker).setNameOLD_DDT("3 Jalmeto SH50")
        speakerModel(numero_de_modelos_speaker).numeroDeListaEnDirect = numero_de_modelos_speaker
        speakerModel(numero_de_modelos_speaker).setMaxSpl(142.5)
        speakerModel(numero_de_modelos_speaker).setPesoKg(Constantes.factorLibrasKg * 142)
        speakerModel(numero_de_modelos_speaker).setPowerRating(1000)
        speakerModel(numero_de_modelos_speaker).setTipoCluster(Model.CLUSTER_3)
        speakerModel(numero_de_modelos_speaker).nombreModeloBaseDeCluster = "SH50"

        Dim ms_orig As New System.IO.StringReader(My.Resources.sh50_3)
        lee_txt_y_cargalo_a_modelo_caja_numero(ms_orig, numero_de_modelos_speaker)
        ms_orig.Close()
        With speakerModel(numero_de_modelos_speaker)
            With .forma
                .vertice_radiante.y = 0
                .vertice_radiante.x = -0.335
                .vertice_radiante.z = 0
                .numero_de_caras = 38
            End With
        End With


    End Sub

    ''' <summary>
    ''' Combined entry with its own cluster type. It sets no base-model name, and it loads through
    ''' the VERSION2 loader with the copy parentheses. Its vertex offset is the same as sh50's.
    ''' </summary>
    Private Shared Sub sh50shdfa()

        numero_de_modelos_speaker += 1
        speakerModel(numero_de_modelos_speaker) = New Model("SH50 DFA")
        speakerModel(numero_de_modelos_speaker).setNameOLD_DDT("Jalmeto SH50 + SH DFA")
        speakerModel(numero_de_modelos_speaker).numeroDeListaEnDirect = numero_de_modelos_speaker
        speakerModel(numero_de_modelos_speaker).setMaxSpl(152)
        speakerModel(numero_de_modelos_speaker).setTipoCluster(Model.CLUSTER_SHDFA)
        ' Multiplying by zero leaves the weight at zero, and the power rating is zero as well, for
        ' this combined entry.
        speakerModel(numero_de_modelos_speaker).setPesoKg(Constantes.factorLibrasKg * 0)
        speakerModel(numero_de_modelos_speaker).setPowerRating(0)

        Dim ms_orig As New System.IO.StringReader(My.Resources.sh50dfa)
        lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(ms_orig, (numero_de_modelos_speaker))
        ms_orig.Close()


        With speakerModel(numero_de_modelos_speaker)

            With .forma
                .vertice_radiante.y = 0
                .vertice_radiante.x = -0.8084F
                .vertice_radiante.z = 0
                .numero_de_caras = 22
            End With
        End With


    End Sub


    ''' <summary>
    ''' Two-unit form of the combined entry. It uses the older loader, sets no vertex, and shares
    ''' its face count of 38 with sh50_3.
    ''' </summary>
    Private Shared Sub sh50shdfa_2()

        numero_de_modelos_speaker += 1
        speakerModel(numero_de_modelos_speaker) = New Model("SH50 DFA 2")
        speakerModel(numero_de_modelos_speaker).setNameOLD_DDT("2 Jalmeto SH50 + SH DFA")
        speakerModel(numero_de_modelos_speaker).numeroDeListaEnDirect = numero_de_modelos_speaker
        speakerModel(numero_de_modelos_speaker).setMaxSpl(149)
        speakerModel(numero_de_modelos_speaker).setTipoCluster(Model.CLUSTER_SHDFA2)
        speakerModel(numero_de_modelos_speaker).setPesoKg(Constantes.factorLibrasKg * 0)
        speakerModel(numero_de_modelos_speaker).setPowerRating(0)

        Dim ms_orig As New System.IO.StringReader(My.Resources.sh50shdfa_2)
        lee_txt_y_cargalo_a_modelo_caja_numero(ms_orig, numero_de_modelos_speaker)
        ms_orig.Close()

        With speakerModel(numero_de_modelos_speaker)
            With .forma
                .numero_de_caras = 38
            End With
        End With

    End Sub

    ''' <summary>
    ''' Three-unit form of the combined entry. Its vertex offset of -0.335 is the same as sh50_3's,
    ''' and it sets 49 faces.
    ''' </summary>
    Private Shared Sub sh50shdfa_3()

        numero_de_modelos_speaker += 1
        speakerModel(numero_de_modelos_speaker) = New Model("SH50 DFA 3")
        speakerModel(numero_de_modelos_speaker).setNameOLD_DDT("3 Jalmeto SH50 + SH DFA")
        speakerModel(numero_de_modelos_speaker).setPesoKg(Constantes.factorLibrasKg * 0)
        speakerModel(numero_de_modelos_speaker).setPowerRating(0)
        speakerModel(numero_de_modelos_speaker).numeroDeListaEnDirect = numero_de_modelos_speaker
        speakerModel(numero_de_modelos_speaker).setMaxSpl(153)
        speakerModel(numero_de_modelos_speaker).setTipoCluster(Model.CLUSTER_SHDFA3)

        Dim ms_orig As New System.IO.StringReader(My.Resources.sh50shdfa_3)
        lee_txt_y_cargalo_a_modelo_caja_numero(ms_orig, numero_de_modelos_speaker)
        ms_orig.Close()

        With speakerModel(numero_de_modelos_speaker)
            With .forma
                .vertice_radiante.y = 0
                .vertice_radiante.x = -0.335
                .vertice_radiante.z = 0
                .numero_de_caras = 49
            End With
        End With

    End Sub

    ''' <summary>
    ''' Two-cabinet entry whose base name is set to the text SH60, with a maximum level of 143.5 and
    ''' a vertex at x = -0.77.
    ''' </summary>
    Private Shared Sub sh60_2()

        numero_de_modelos_speaker += 1
        speakerModel(numero_de_modelos_speaker) = New Model("SH60 2")
        speakerModel(numero_de_modelos_speaker).setNameOLD_DDT("2 Jalmeto SH60")
        speakerModel(numero_de_modelos_speaker).setPesoKg(Constantes.factorLibrasKg * 127)
        speakerModel(numero_de_modelos_speaker).setPowerRating(1000)
        speakerModel(numero_de_modelos_speaker).numeroDeListaEnDirect = numero_de_modelos_speaker
        speakerModel(numero_de_modelos_speaker).setMaxSpl(143.5)
        speakerModel(numero_de_modelos_speaker).setTipoCluster(Model.CLUSTER_2)
        speakerModel(numero_de_modelos_speaker).nombreModeloBaseDeCluster = "SH60"

        Dim ms_orig As New System.IO.StringReader(My.Resources.sh60_2)
        lee_txt_y_cargalo_a_modelo_caja_numero(ms_orig, numero_de_modelos_speaker)
        ms_orig.Close()


        With speakerModel(numero_de_modelos_speaker)
            With .forma
                .vertice_radiante.y = 0
                .vertice_radiante.x = -0.77
                .vertice_radiante.z = 0
                .numero_de_caras = 14
            End With
        End With

    End Sub

    ''' <summary>
    ''' Three-cabinet entry with the same SH60 base name, a maximum level of 145.4 and a
    ''' Single-literal vertex offset.
    ''' </summary>
    Private Shared Sub sh60_3()

        numero_de_modelos_speaker += 1
        speakerModel(numero_de_modelos_speaker) = New Model("SH60 3")
        speakerModel(numero_de_modelos_speaker).setNameOLD_DDT("3 Jalmeto SH60")
        speakerModel(numero_de_modelos_speaker).numeroDeListaEnDirect = numero_de_modelos_speaker
        speakerModel(numero_de_modelos_speaker).setMaxSpl(145.4)
        speakerModel(numero_de_modelos_speaker).setPesoKg(Constantes.factorLibrasKg * 127)
        speakerModel(numero_de_modelos_speaker).setPowerRating(1000)
        speakerModel(numero_de_modelos_speaker).setTipoCluster(Model.CLUSTER_3)
        speakerModel(numero_de_modelos_speaker).nombreModeloBaseDeCluster = "SH60"

        Dim ms_orig As New System.IO.StringReader(My.Resources.sh60_3)
        lee_txt_y_cargalo_a_modelo_caja_numero(ms_orig, numero_de_modelos_speaker)
        ms_orig.Close()
        With speakerModel(numero_de_modelos_speaker)
            With .forma
                .vertice_radiante.y = 0
                .vertice_radiante.x = -0.68364F
                .vertice_radiante.z = 0
                .numero_de_caras = 27
            End With
        End With


    End Sub

    ''' <summary>
    ''' Single-cabinet entry loaded with the older loader. It sets a face count of 10 but leaves the
    ''' vertex as the load left it.
    ''' </summary>
    Private Shared Sub sh64()

        numero_de_modelos_speaker += 1
        speakerModel(numero_de_modelos_speaker) = New Model("SH64")
        speakerModel(numero_de_modelos_speaker).setNameOLD_DDT("Jalmeto SH64")
        speakerModel(numero_de_modelos_speaker).numeroDeListaEnDirect = numero_de_modelos_speaker
        speakerModel(numero_de_modelos_speaker).setMaxSpl(146)
        speakerModel(numero_de_modelos_speaker).setPesoKg(Constantes.factorLibrasKg * 197)
        speakerModel(numero_de_modelos_speaker).setPowerRating(1400)

        Dim ms_orig As New System.IO.StringReader(My.Resources.sh64)
        lee_txt_y_cargalo_a_modelo_caja_numero(ms_orig, numero_de_modelos_speaker)
        ms_orig.Close()

        With speakerModel(numero_de_modelos_speaker)
            With .forma
                .numero_de_caras = 10
            End With
        End With

    End Sub

End Class
