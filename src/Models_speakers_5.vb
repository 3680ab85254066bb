' Registers several subwoofer models in the shared speakerModel table, one private shared Sub per
' model. Each Sub claims the next slot by incrementing the shared counter
' numero_de_modelos_speaker and builds a Model there. It sets the model's type, weight, power and
' sometimes a starting max SPL, then passes the model's embedded text resource through a
' StringReader to one of two loaders that fill that slot. Corrections come after loading because
' they read back the loaded values: max SPL offsets, a 20 dB cut at one ISO band, or a cascading 6
' dB roll-off across the upper bands and the pattern. The shape's face count is set at the end.
Imports System.IO

Partial Public Class Models

    Private Shared Sub th812()
        ' The counter is incremented first, so it then holds the slot this Sub fills; every later
        ' line indexes with it, so it must not change before the Sub ends.
        numero_de_modelos_speaker += 1
        speakerModel(numero_de_modelos_speaker) = New Model("TH812")
        speakerModel(numero_de_modelos_speaker).setNameOLD_DDT("TH812")
        speakerModel(numero_de_modelos_speaker).numeroDeListaEnDirect = numero_de_modelos_speaker
        speakerModel(numero_de_modelos_speaker).setMaxSpl(152)

        speakerModel(numero_de_modelos_speaker).setTipoRadiador(Model.TIPO_RADIADOR_SUBBAJO)

        Dim sr As New StringReader(My.Resources.TH812)

        lee_txt_y_cargalo_a_modelo_caja_numero(sr, numero_de_modelos_speaker)

        sr.Close()

        ' The weight argument is 584 scaled by factorLibrasKg, not a figure passed as is.
        speakerModel(numero_de_modelos_speaker).setPesoKg(factorLibrasKg * 584)
        speakerModel(numero_de_modelos_speaker).setPowerRating(8000)

        ' This runs after loading, so the offset applies to the loaded value: if getMaxSpl returns
        ' 152 here, the model ends at 151.
        speakerModel(numero_de_modelos_speaker).setMaxSpl(speakerModel(numero_de_modelos_speaker).getMaxSpl - 1)

        With speakerModel(numero_de_modelos_speaker)

            ' Each band is derived from the one just written, so the cut accumulates. Band 14 is
            ' band 13 minus 6, band 15 is band 13 minus 12, and band 31 ends 18 × 6 = 108 dB below
            ' band 13. The loop must run upward for this to hold.
            For i As Integer = 14 To 31
                .reduccion_frecuencia(i) = .reduccion_frecuencia(i - 1) - 6   'borramos 6 db por octava, debe parar en la ultima octava 8000~16000
            Next i
            ' The same cascade runs over the pattern with band 24 as the untouched reference. Band
            ' 31 ends 7 × 6 = 42 dB below it in every cell, for k from 0 to 36 and l from 0 to 72.
            For j = 25 To 31
                For k As Integer = 0 To 36
                    For l As Integer = 0 To 72
                        .patron(j, k, l) = .patron(j - 1, k, l) - 6  'borramos 6 db por octava, debe parar en la ultima octava 20khz 
                    Next
                Next
            Next


        End With


        speakerModel(numero_de_modelos_speaker).forma.numero_de_caras = 8


    End Sub

    Private Shared Sub bc418()
        numero_de_modelos_speaker += 1
        speakerModel(numero_de_modelos_speaker) = New Model("BC418")
        speakerModel(numero_de_modelos_speaker).setUrlInfo("http://www.speakerco.example/products/subwoofers/bc-horns/bc218/")
        speakerModel(numero_de_modelos_speaker).numeroDeListaEnDirect = numero_de_modelos_speaker

        speakerModel(numero_de_modelos_speaker).setTipoRadiador(Model.TIPO_RADIADOR_SUBBAJO)

        speakerModel(numero_de_modelos_speaker).setPesoKg(1022 * factorLibrasKg)

        speakerModel(numero_de_modelos_speaker).setPowerRating(6800)

        Dim sr As New StringReader(My.Resources.BC418)
        ' This uses the VERSION2_SPL loader, unlike th812, bc412 and bc415, and no max SPL is set
        ' before it.
        lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(sr, numero_de_modelos_speaker)

        sr.Close()

        ' get_numero_de_frecuencia_iso finds the band index for 200, and only that one entry is
        ' lowered by 20 dB. Neighbouring bands keep their loaded values.
        speakerModel(numero_de_modelos_speaker).reduccion_frecuencia(get_numero_de_frecuencia_iso(200)) = speakerModel(numero_de_modelos_speaker).reduccion_frecuencia(get_numero_de_frecuencia_iso(200)) - 20

        With speakerModel(numero_de_modelos_speaker).forma
            .numero_de_caras = 33

        End With

    End Sub
    Private Shared Sub bc218()
        'BC218
        numero_de_modelos_speaker += 1
        ' i is a local alias for the claimed slot and gives the same index the other Subs get from
        ' the counter.
        Dim i As Integer = numero_de_modelos_speaker
        speakerModel(i) = New Model("BC218")
        speakerModel(i).setUrlInfo("http://www.speakerco.example/products/subwoofers/bc-horns/bc218/")
        speakerModel(i).numeroDeListaEnDirect = i
        speakerModel(i).setMaxSpl(148)

        speakerModel(i).setTipoRadiador(Model.TIPO_RADIADOR_SUBBAJO)

        speakerModel(i).setPesoKg(factorLibrasKg * 511)

        speakerModel(i).setPowerRating(3400)

        Dim sr As New StringReader(My.Resources.BC218)
        lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(sr, i)

        sr.Close()

        ' This is the same single-band 20 dB cut as in bc418, but at the index returned for 250.
        speakerModel(i).reduccion_frecuencia(get_numero_de_frecuencia_iso(250)) = speakerModel(i).reduccion_frecuencia(get_numero_de_frecuencia_iso(250)) - 20
        ' This is applied to the post-load value, so if 148 survives loading, the model ends at
        ' 153.
        speakerModel(i).setMaxSpl(speakerModel(i).getMaxSpl + 5)
    End Sub

    Private Shared Sub bc412()
        numero_de_modelos_speaker += 1
        speakerModel(numero_de_modelos_speaker) = New Model("BC412")
        speakerModel(numero_de_modelos_speaker).setUrlInfo("http://www.speakerco.example/products/subwoofers/bc-horns/bc412/")

        speakerModel(numero_de_modelos_speaker).numeroDeListaEnDirect = numero_de_modelos_speaker

        speakerModel(numero_de_modelos_speaker).setMaxSpl(148)

        speakerModel(numero_de_modelos_speaker).setTipoRadiador(Model.TIPO_RADIADOR_SUBBAJO)

        ' Unlike the other models, the weight is passed directly without factorLibrasKg.
        speakerModel(numero_de_modelos_speaker).setPesoKg(125.64443)
        speakerModel(numero_de_modelos_speaker).setPowerRating(4000)

        Dim sr As New StringReader(My.Resources.BC412)

        lee_txt_y_cargalo_a_modelo_caja_numero(sr, numero_de_modelos_speaker)

        sr.Close()

        ' The two raises give a net +9 over the loaded value, so 148 would become 157.
        speakerModel(numero_de_modelos_speaker).setMaxSpl(speakerModel(numero_de_modelos_speaker).getMaxSpl + 6)
        speakerModel(numero_de_modelos_speaker).setMaxSpl(speakerModel(numero_de_modelos_speaker).getMaxSpl + 3)

        With speakerModel(numero_de_modelos_speaker)

            ' This is the same upward roll-off as in th812, so band 31 ends 108 dB below band 13.
            For i As Integer = 14 To 31
                .reduccion_frecuencia(i) = .reduccion_frecuencia(i - 1) - 6   'borramos 6 db por octava, debe parar en la ultima octava 8000~16000
            Next i
            For j = 25 To 31
                For k As Integer = 0 To 36
                    For l As Integer = 0 To 72
                        .patron(j, k, l) = .patron(j - 1, k, l) - 6  'borramos 6 db por octava, debe parar en la ultima octava 20khz 
                    Next
                Next
            Next

        End With

        speakerModel(numero_de_modelos_speaker).forma.numero_de_caras = 7

    End Sub

    Private Shared Sub bc415()

        numero_de_modelos_speaker += 1
        speakerModel(numero_de_modelos_speaker) = New Model("BC415")
        speakerModel(numero_de_modelos_speaker).setUrlInfo("http://www.speakerco.example/products/subwoofers/bc-horns/bc-415/")
        speakerModel(numero_de_modelos_speaker).numeroDeListaEnDirect = numero_de_modelos_speaker

        speakerModel(numero_de_modelos_speaker).setMaxSpl(154)

        speakerModel(numero_de_modelos_speaker).setTipoRadiador(Model.TIPO_RADIADOR_SUBBAJO)

        speakerModel(numero_de_modelos_speaker).setPesoKg(factorLibrasKg * 500)

        speakerModel(numero_de_modelos_speaker).setPowerRating(6800)

        Dim sr As New StringReader(My.Resources.BC415)

        lee_txt_y_cargalo_a_modelo_caja_numero(sr, numero_de_modelos_speaker)

        sr.Close()

        ' +16 is added to the loaded value, so 154 would become 170.
        speakerModel(numero_de_modelos_speaker).setMaxSpl(speakerModel(numero_de_modelos_speaker).getMaxSpl + 16)

        With speakerModel(numero_de_modelos_speaker)

            For i As Integer = 14 To 31
                .reduccion_frecuencia(i) = .reduccion_frecuencia(i - 1) - 6   'borramos 6 db por octava, debe parar en la ultima octava 8000~16000
            Next i
            For j = 25 To 31
                For k As Integer = 0 To 36
                    For l As Integer = 0 To 72
                        .patron(j, k, l) = .patron(j - 1, k, l) - 6  'borramos 6 db por octava, debe parar en la ultima octava 20khz 
                    Next
                Next
            Next

        End With

        ' This is the last step, after all response and pattern edits, as in bc412.
        speakerModel(numero_de_modelos_speaker).forma.numero_de_caras = 7

    End Sub

End Class
