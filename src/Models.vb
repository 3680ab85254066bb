Partial Public Class Models
    Public Shared speakerModel(100) As Model
    Public Shared numero_de_modelos_speaker As Integer
    Public Shared modeloUtilitario As Model = New Model("util")
    Public Shared amplifierModel(50) As Amplificadores
    Public Shared numeroDeModelosAmplificador As Integer
    Public Shared NUMERO_DE_SPEAKERS_OCULTOS = 13
    ''' <summary>
    ''' Builds the amplifier catalog first, then resets the speaker counter and runs each speaker
    ''' model routine in the listed order, and only after all of them runs the passes that add URLs,
    ''' max SPL, prices, weights, sensitivities, impedances and SketchUp wireframes.
    ''' </summary>
    Public Shared Sub _Inicializar()
        numeroDeModelosAmplificador = 0
        inicializaAmplificadores()

        ' Resets the speaker count to zero before any speaker model routine runs.
        numero_de_modelos_speaker = 0
        sh50()
        sh60()
        sh96()
        sh96HO()
        sh64()
        sh46()
        sh95()
        sh95HO()
        sh69()
        sh25()
        sh62()
        sh75()

        shmicro()
        shmini()

        shdfa()

        SH110_4()
        SH110_16()

        tdh3()
        nano()
        nanosub()
        mini180()

        sf1_v3()
        j1()
        j2()
        j3()
        j3_94()
        j4()
        caleb_definitivo()
        j6()
        j7_2ch()
        j7_4ch()
        j8()
        j9()

        sbh10()
        sbh20()
        sbh20lf()
        sbh20ff()

        os62()
        os80()
        os12cx()
        os15cx()
        go2_8cx()

        cube()
        flex12()

        sm60f()
        sm60m()
        sm80()
        sm80f()
        sm90()
        sm100()
        sm100b()
        sm100f()
        sm96()
        gh60()
        tds215()
        tds415s()

        th50()
        th115mini()
        th115()
        th118xl()
        th118()
        th812()
        th412()
        th212end()
        th112()
        th212side()
        thmini()

        dbh218()

        bc215single()
        bc215x2()
        bc215quad()
        bc412()
        bc415()
        bc218()
        bc418()

        omni()


        ' These passes come after every speaker model routine.
        ingresarUrls()
        ingresarMaxSplDeTodosLosModelos()
        ingresarPrecios()
        ingresarPesoDeTodosLosModelos()
        ingresarSensibilidadesEImpedancias()
        ingresarSketchupWireframes()

    End Sub

    ''' <summary>
    ''' Fills amplifierModel from index 1, so slot 0 stays Nothing and valid entries run from 1 to
    ''' numeroDeModelosAmplificador.
    ''' </summary>
    Public Shared Sub inicializaAmplificadores()
        ' Set before the loop because it is the loop's upper bound; six entries fit within the
        ' 0–50 array.
        numeroDeModelosAmplificador = 6
        For i = 1 To numeroDeModelosAmplificador
            amplifierModel(i) = New Amplificadores()
        Next
        ' Each name repeats its price as text, so a price change must update both nombre and
        ' precio, e.g. 8400 appears in both.
        amplifierModel(1).nombre = "DNA3K8 PRO $ 8400"
        amplifierModel(1).precio = 8400


        amplifierModel(2).nombre = "DNA10K8 PRO $ 10600"
        amplifierModel(2).precio = 10600

        amplifierModel(3).nombre = "DNA10K4 PRO $ 7980"
        amplifierModel(3).precio = 7980

        amplifierModel(4).nombre = "DNA20K4 PRO $ 9380"
        amplifierModel(4).precio = 9380

        amplifierModel(5).nombre = "DNA5K4C $ 4260"
        amplifierModel(5).precio = 4260


        amplifierModel(6).nombre = "DNA SC48 $ 3000"
        amplifierModel(6).precio = 3000

    End Sub
End Class
