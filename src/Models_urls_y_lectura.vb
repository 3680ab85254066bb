' Sets each speaker model's info URL, finds models by name, and fills the shared model arrays from
' line-oriented text readers. Everything works on the shared speakerModel array, indexed from 1 to
' numero_de_modelos_speaker, so models must be loaded before ingresarUrls or any name lookup runs.
' The reader routines take exactly one value per line from a StringReader. The caller must place
' the reader at the start of the expected block, and each routine leaves it just past what it
' read. omni adds one more model to the end of the same array.
Partial Public Class Models


    ''' <summary>
    ''' Looks up each model by name and gives it its URL. Some names passed here are aliases that
    ''' getModelByName rewrites before matching. A name with no match sets the URL on a new object
    ''' returned by the fallback, so nothing stored changes for it.
    ''' </summary>
    Public Shared Sub ingresarUrls()
        getModelByName("SH50").setUrlInfo("http://www.hornspeakers.example/products/loud-speakers/synergy-horn/sh50/")
        getModelByName("SH60").setUrlInfo("http://www.hornspeakers.example/products/loud-speakers/synergy-horn/sh60/")
        getModelByName("SH96").setUrlInfo("http://www.hornspeakers.example/products/loud-speakers/synergy-horn/sh-96/")
        getModelByName("SH96HO").setUrlInfo("http://www.hornspeakers.example/products/loud-speakers/synergy-horn/sh96ho/")
        getModelByName("SH64").setUrlInfo("http://www.hornspeakers.example/products/loud-speakers/synergy-horn/sh64/")
        getModelByName("SH46").setUrlInfo("http://www.hornspeakers.example/products/loud-speakers/synergy-horn/sh46/")
        getModelByName("SH95").setUrlInfo("http://www.hornspeakers.example/products/loud-speakers/synergy-horn/sh95/")
        getModelByName("SH95HO").setUrlInfo("http://www.hornspeakers.example/products/loud-speakers/synergy-horn/sh95ho/")
        getModelByName("SH69").setUrlInfo("http://www.hornspeakers.example/products/loud-speakers/synergy-horn/sh69/")
        getModelByName("SH25").setUrlInfo("http://www.hornspeakers.example/products/loud-speakers/synergy-horn/sh25/")
        getModelByName("SH62").setUrlInfo("http://www.hornspeakers.example")
        getModelByName("SH MICRO").setUrlInfo("http://www.hornspeakers.example/products/loud-speakers/synergy-horn/shmicro/")
        getModelByName("SH MINI").setUrlInfo("http://www.hornspeakers.example/products/loud-speakers/synergy-horn/sh-mini/")
        getModelByName("SH DFA").setUrlInfo("http://www.hornspeakers.example/products/loud-speakers/synergy-horn/sh-dfa/")
        getModelByName("J1").setUrlInfo("http://www.hornspeakers.example/products/loud-speakers/jericho/jh-90/")
        getModelByName("J2").setUrlInfo("http://www.hornspeakers.example/products/loud-speakers/jericho/jh-2/")
        getModelByName("J3").setUrlInfo("http://www.hornspeakers.example/products/loud-speakers/jericho/j3/")
        getModelByName("J3-94").setUrlInfo("http://www.hornspeakers.example/products/loud-speakers/jericho/j3-94/")
        getModelByName("J4").setUrlInfo("http://www.hornspeakers.example/products/loud-speakers/jericho/j4/")
        getModelByName("J5 Caleb").setUrlInfo("http://www.hornspeakers.example/j5-4015-caleb/")
        getModelByName("J6").setUrlInfo("http://www.hornspeakers.example/products/loud-speakers/jericho/j6-42/")
        getModelByName("SBH10").setUrlInfo("http://www.hornspeakers.example/products/loud-speakers/sbh/sbh-10/")
        getModelByName("SBH20").setUrlInfo("http://www.hornspeakers.example/products/loud-speakers/sbh/sbh-20/")
        getModelByName("SBH20LF").setUrlInfo("http://www.hornspeakers.example/products/loud-speakers/sbh/sbh-20lf/")
        getModelByName("OS80").setUrlInfo("http://www.hornspeakers.example/products/loud-speakers/outdoor-series/os80/")
        getModelByName("GO2 8CX").setUrlInfo("http://www.hornspeakers.example/go2-8cx/")
        getModelByName("SM100").setUrlInfo("http://www.hornspeakers.example/products/loud-speakers/synergy-molded-horns/sm-100/")
        getModelByName("SM100B").setUrlInfo("http://www.hornspeakers.example/products/loud-speakers/synergy-molded-horns/sm100b/")
        getModelByName("SM60F").setUrlInfo("http://www.hornspeakers.example/products/loud-speakers/synergy-molded-horns/sm60f/")
        getModelByName("SM60M").setUrlInfo("http://www.hornspeakers.example/products/loud-speakers/synergy-molded-horns/sm60m/")
        getModelByName("SM80").setUrlInfo("http://www.hornspeakers.example/products/loud-speakers/synergy-molded-horns/sm80/")
        getModelByName("SM80F").setUrlInfo("http://www.hornspeakers.example/products/loud-speakers/synergy-molded-horns/sm80f/")
        getModelByName("SM96").setUrlInfo("http://www.hornspeakers.example/products/loud-speakers/synergy-molded-horns/sm96/")
        getModelByName("GH60").setUrlInfo("http://www.hornspeakers.example/products/loud-speakers/gh60/")
        getModelByName("TH50").setUrlInfo("http://www.hornspeakers.example/products/subwoofers/tapped-horns/th50/")
        getModelByName("TH115 MINI").setUrlInfo("http://www.hornspeakers.example/products/subwoofers/tapped-horns/thmini15/")
        getModelByName("TH115").setUrlInfo("http://www.hornspeakers.example/products/subwoofers/tapped-horns/th115/")
        getModelByName("TH118").setUrlInfo("http://www.hornspeakers.example/products/subwoofers/tapped-horns/th118/")
        getModelByName("TH812").setUrlInfo("http://www.hornspeakers.example/products/subwoofers/tapped-horns/th-812/")
        getModelByName("TH412").setUrlInfo("http://www.hornspeakers.example/products/subwoofers/tapped-horns/th412/")
        getModelByName("TH112").setUrlInfo("http://www.hornspeakers.example/products/subwoofers/tapped-horns/th112/")
        getModelByName("TH212 End").setUrlInfo("http://www.hornspeakers.example/products/subwoofers/tapped-horns/th-212/")
        getModelByName("TH212 Side").setUrlInfo("http://www.hornspeakers.example/products/subwoofers/tapped-horns/th-212/")
        getModelByName("TH MINI").setUrlInfo("http://www.hornspeakers.example/products/subwoofers/tapped-horns/thmini/")
        getModelByName("DBH218").setUrlInfo("http://www.hornspeakers.example/products/subwoofers/dbh/dbh218/")
        getModelByName("BC412").setUrlInfo("http://www.hornspeakers.example/products/subwoofers/bc-horns/bc412/")
        getModelByName("BC415").setUrlInfo("http://www.hornspeakers.example/products/subwoofers/bc-horns/bc-415/")
        getModelByName("BC218").setUrlInfo("http://www.hornspeakers.example/products/subwoofers/bc-horns/bc218/")
        getModelByName("BC418").setUrlInfo("http://www.hornspeakers.example/products/subwoofers/bc-horns/bc218")
        getModelByName("SH50").setUrlInfo("http://www.hornspeakers.example/products/loud-speakers/synergy-horn/sh50/")
    End Sub

    ''' <summary>
    ''' Has an empty body; calling it changes nothing.
    ''' </summary>
    Public Shared Sub tirar_cajas_para_atras_DEPRECATED()
    End Sub

    ''' <summary>
    ''' Has no declared return type, so it returns Object and callers such as ingresarUrls reach
    ''' setUrlInfo through late binding. Matching is exact and case-sensitive. The alias checks run
    ''' in order, so a name rewritten by one check can be rewritten again by a later one. The first
    ''' alias therefore goes through two rewrites before the search.
    ''' </summary>
    Public Shared Function getModelByName(ByVal nombre As String)
        If nombre.Equals("J7") Then nombre = "J7-95"
        If nombre.Equals("J7-95") Then nombre = "J7-95 2CH"
        If nombre.Equals("FLEX12") Then nombre = "FLX12"
        If nombre.Equals("Caleb P.") Then nombre = "J5 Caleb"
        If nombre.Equals("SBH20 P.") Then nombre = "SBH20"
        If nombre.Equals("SBH10 P.") Then nombre = "SBH10"
        If nombre.Equals("SM60") Then nombre = "SM60F"
        If nombre.Equals("TH115 MINI") Then nombre = "THMini 15"
        ' Scans from index 1, and the first model whose name matches wins.
        For i = 1 To numero_de_modelos_speaker
            If nombre.Equals(speakerModel(i).getName) Then Return speakerModel(i)
        Next
        ' With no match it returns a new Speakers object rather than Nothing, so callers never get
        ' a null. Changes made to that object are not seen in speakerModel.
        Return New Speakers(1)
    End Function


    ''' <summary>
    ''' Compares against getNameOld_Ddt instead of getName and applies no aliases. The loop never
    ''' stops early, so if old names repeat, the last match is returned. If nothing matches, the
    ''' model at index 1 is returned.
    ''' </summary>
    Public Shared Function getModelByName_OLD_DDT(ByVal nombre As String)
        Dim aguante As Boolean = False
        Dim elmodelo As Model = speakerModel(1)

        For i = 1 To numero_de_modelos_speaker
            If nombre.Equals(speakerModel(i).getNameOld_Ddt) Then
                elmodelo = speakerModel(i)
                aguante = True
            End If
        Next
        Return elmodelo

    End Function

    ''' <summary>
    ''' Empty body: it reads nothing from lector and leaves the reader position unchanged.
    ''' </summary>
    Private Shared Sub lee_txt_VERSION_COMPLETA_DEPRECATED(ByVal lector As System.IO.StringReader, ByVal numero As Integer)
    End Sub

    ''' <summary>
    ''' Reads a wireframe into the model at index numero. Unlike the public overload, it does not
    ''' create Linea or Triangulos objects, so entries must already exist in linea and tr. It
    ''' discards the four lines after each triangle instead of reading a colour.
    ''' </summary>
    Private Shared Sub leeWireframeYCargaloAModelo(ByVal lector As System.IO.StringReader, ByVal numero As Integer)
        Dim dummy As String
        Dim i, ii As Integer

        ' Skips the two header lines; the third line holds the segment count.
        dummy = lector.ReadLine
        dummy = lector.ReadLine
        Dim flechero As Integer = CInt(Val(lector.ReadLine))
        With speakerModel(numero).forma.dibujo
            .setNumeroDeLineas(flechero)

            ' Each segment takes seven lines: x, y and z of both ends, then the layer text.
            For i = 1 To flechero
                .linea(i).vertice1.x = Val(lector.ReadLine)
                .linea(i).vertice1.y = Val(lector.ReadLine)
                .linea(i).vertice1.z = Val(lector.ReadLine)
                .linea(i).vertice2.x = Val(lector.ReadLine)
                .linea(i).vertice2.y = Val(lector.ReadLine)
                .linea(i).vertice2.z = Val(lector.ReadLine)
                .linea(i).layer = lector.ReadLine
            Next

            ' One separator line sits between the segment block and the triangle count.
            dummy = lector.ReadLine
            Dim flechico As Integer = CInt(Val(lector.ReadLine))

            .numeroDeTriangulos = flechico
            For ii = 1 To .numeroDeTriangulos
                .tr(ii).p(1).x = Val(lector.ReadLine)
                .tr(ii).p(1).y = Val(lector.ReadLine)
                .tr(ii).p(1).z = Val(lector.ReadLine)
                .tr(ii).p(2).x = Val(lector.ReadLine)
                .tr(ii).p(2).y = Val(lector.ReadLine)
                .tr(ii).p(2).z = Val(lector.ReadLine)
                .tr(ii).p(3).x = Val(lector.ReadLine)
                .tr(ii).p(3).y = Val(lector.ReadLine)
                .tr(ii).p(3).z = Val(lector.ReadLine)
                dummy = lector.ReadLine
                dummy = lector.ReadLine
                dummy = lector.ReadLine
                dummy = lector.ReadLine
            Next
        End With
    End Sub

    ''' <summary>
    ''' Reads the same layout as the private overload, but into a given Model, and creates each
    ''' Linea and Triangulos new. Each triangle takes thirteen lines: nine coordinates, one skipped
    ''' line, then r, g and b. With 2 segments and 1 triangle it reads 2 + 1 + 14 + 1 + 1 + 13 = 32
    ''' lines.
    ''' </summary>
    Public Shared Sub leeWireframeYCargaloAModelo(ByVal lector As System.IO.StringReader, ByVal modeloco As Model)
        Dim dummy As String
        Dim i, ii As Integer

        dummy = lector.ReadLine
        dummy = lector.ReadLine
        Dim flechero As Integer = CInt(Val(lector.ReadLine))
        With modeloco.forma.dibujo
            .setNumeroDeLineas(flechero)
            For i = 1 To flechero
                .linea(i) = New Linea

                .linea(i).vertice1.x = Val(lector.ReadLine)
                .linea(i).vertice1.y = Val(lector.ReadLine)
                .linea(i).vertice1.z = Val(lector.ReadLine)
                .linea(i).vertice2.x = Val(lector.ReadLine)
                .linea(i).vertice2.y = Val(lector.ReadLine)
                .linea(i).vertice2.z = Val(lector.ReadLine)
                .linea(i).layer = lector.ReadLine
            Next

            dummy = lector.ReadLine
            Dim flechico As Integer = CInt(Val(lector.ReadLine))

            .numeroDeTriangulos = flechico
            For ii = 1 To .numeroDeTriangulos
                .tr(ii) = New Triangulos

                .tr(ii).p(1).x = Val(lector.ReadLine)
                .tr(ii).p(1).y = Val(lector.ReadLine)
                .tr(ii).p(1).z = Val(lector.ReadLine)
                .tr(ii).p(2).x = Val(lector.ReadLine)
                .tr(ii).p(2).y = Val(lector.ReadLine)
                .tr(ii).p(2).z = Val(lector.ReadLine)
                .tr(ii).p(3).x = Val(lector.ReadLine)
                .tr(ii).p(3).y = Val(lector.ReadLine)
                .tr(ii).p(3).z = Val(lector.ReadLine)
                lector.ReadLine()
                ' Val gives a Double, and CInt rounds it to the nearest whole number, with halves
                ' going to the even neighbour, so 2.5 becomes 2.
                .tr(ii).r = CInt(Val(lector.ReadLine))
                .tr(ii).g = CInt(Val(lector.ReadLine))
                .tr(ii).b = CInt(Val(lector.ReadLine))
            Next
        End With
    End Sub

    ''' <summary>
    ''' Uses the same layout as leeWireframeYCargaloAModelo, but each point read as (x, y, z) is
    ''' stored as (-y, x, z), a quarter turn about the z axis. For example, (1, 0, 0) becomes (0, 1,
    ''' 0) and (0, 1, 0) becomes (-1, 0, 0).
    ''' </summary>
    Public Shared Sub leeWireframeYCargaloAModeloROTATED(ByVal lector As System.IO.StringReader, ByVal modeloco As Model)
        Dim dummy As String
        Dim i, ii As Integer

        dummy = lector.ReadLine
        dummy = lector.ReadLine
        Dim flechero As Integer = CInt(Val(lector.ReadLine))
        With modeloco.forma.dibujo
            .setNumeroDeLineas(flechero)
            For i = 1 To flechero
                .linea(i) = New Linea

                .linea(i).vertice1.y = Val(lector.ReadLine)
                .linea(i).vertice1.x = -Val(lector.ReadLine)
                .linea(i).vertice1.z = Val(lector.ReadLine)
                .linea(i).vertice2.y = Val(lector.ReadLine)
                .linea(i).vertice2.x = -Val(lector.ReadLine)
                .linea(i).vertice2.z = Val(lector.ReadLine)
                .linea(i).layer = lector.ReadLine
            Next

            dummy = lector.ReadLine
            Dim flechico As Integer = CInt(Val(lector.ReadLine))

            .numeroDeTriangulos = flechico
            For ii = 1 To .numeroDeTriangulos
                .tr(ii) = New Triangulos

                .tr(ii).p(1).y = Val(lector.ReadLine)
                .tr(ii).p(1).x = -Val(lector.ReadLine)
                .tr(ii).p(1).z = Val(lector.ReadLine)
                .tr(ii).p(2).y = Val(lector.ReadLine)
                .tr(ii).p(2).x = -Val(lector.ReadLine)
                .tr(ii).p(2).z = Val(lector.ReadLine)
                .tr(ii).p(3).y = Val(lector.ReadLine)
                .tr(ii).p(3).x = -Val(lector.ReadLine)
                .tr(ii).p(3).z = Val(lector.ReadLine)
                lector.ReadLine()
                .tr(ii).r = CInt(Val(lector.ReadLine))
                .tr(ii).g = CInt(Val(lector.ReadLine))
                .tr(ii).b = CInt(Val(lector.ReadLine))
            Next
        End With
    End Sub
    ''' <summary>
    ''' Fills the model at index numero with 31 values of reduccion_frecuencia. It then fills patron
    ''' with i from 1 to 31, ii from 0 to 36 and kappa from 0 to 72, with kappa changing fastest.
    ''' That is 31 × 37 × 73 = 83,731 pattern lines, or 83,762 lines in all.
    ''' </summary>
    Private Shared Sub lee_txt_y_cargalo_a_modelo_caja_numero(ByVal lector As System.IO.StringReader, ByVal numero As Integer)
        Dim i, ii, kappa As Integer
        For i = 1 To 31
            speakerModel(numero).reduccion_frecuencia(i) = Val(lector.ReadLine)
        Next

        For i = 1 To 31
            For ii = 0 To 36
                For kappa = 0 To 72
                    speakerModel(numero).patron(i, ii, kappa) = Val(lector.ReadLine)
                Next
            Next
        Next

    End Sub

    ''' <summary>
    ''' Works like lee_txt_y_cargalo_a_modelo_caja_numero, but reads one extra leading line for
    ''' setMaxSpl, so it reads 83,763 lines.
    ''' </summary>
    Private Shared Sub lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(ByVal lector As System.IO.StringReader, ByVal numero As Integer)
        Dim i, ii, kappa As Integer
        speakerModel(numero).setMaxSpl(Val(lector.ReadLine))
        For i = 1 To 31
            speakerModel(numero).reduccion_frecuencia(i) = Val(lector.ReadLine)
        Next

        For i = 1 To 31
            For ii = 0 To 36
                For kappa = 0 To 72
                    speakerModel(numero).patron(i, ii, kappa) = Val(lector.ReadLine)
                Next
            Next
        Next
        ' After loading, for every i and ii, both kappa 0 and kappa 72 are overwritten with
        ' patron(i, 0, 0). The two ends of the kappa range then agree and share one value per i.
        ' Because ii starts at 0, that first step writes patron(i, 0, 0) onto itself, so the
        ' reference value stays unchanged while the loop runs.
        For i = 1 To 31
            For ii = 0 To 36
                speakerModel(numero).patron(i, ii, 72) = speakerModel(numero).patron(i, 0, 0)
                speakerModel(numero).patron(i, ii, 0) = speakerModel(numero).patron(i, 0, 0)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Adds a model named Omni after the last loaded one. The count is raised first, so the new
    ''' model's index equals the new count and it takes the next free slot, which speakerModel must
    ''' have room for. numeroDeListaEnDirect records that index, and the model gets a fixed maximum
    ''' SPL of 130 and the speaker radiator type.
    ''' </summary>
    Private Shared Sub omni()
        numero_de_modelos_speaker += 1
        Dim i As Integer = numero_de_modelos_speaker
        speakerModel(i) = New Model("Omni")
        speakerModel(i).numeroDeListaEnDirect = i
        speakerModel(i).setMaxSpl(130)
        speakerModel(i).setTipoRadiador(Model.TIPO_RADIADOR_SPEAKER)
    End Sub
End Class
