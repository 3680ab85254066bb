Imports System.IO
Imports OpenTK
Imports OpenTK.Graphics.OpenGL


Partial Public Class Models


    ''' <summary>
    ''' Registers the SH69 in the next free slot, loads its data from the embedded resource and sets
    ''' its drawing details. Every other routine here follows the same steps.
    ''' </summary>
    Private Shared Sub sh69()
        ' The counter goes up before it is used, so after each routine it holds the highest slot
        ' filled so far. If it holds 0 before the first routine runs, SH69 lands in slot 1 and the
        ' next routine uses slot 2. Running a routine a second time takes a new slot and leaves
        ' the earlier entry in place. speakerModel must already have room for index n, or the
        ' assignment fails.
        numero_de_modelos_speaker += 1
        ' n is a local copy taken once. Every later line uses n, so the routine keeps writing to
        ' its own slot even though all the routines here share the same counter.
        Dim n As Integer = numero_de_modelos_speaker

        ' The model must exist in slot n before the loader is called, because the loader is given
        ' the slot number rather than the object.
        speakerModel(n) = New Model("SH69")
        ' A second name is stored through setNameOLD_DDT, and here it differs from the "SH69"
        ' passed to the constructor. Only some routines make this call; sf1, mini180, sh75, os100
        ' and others skip it.
        speakerModel(n).setNameOLD_DDT("Jalmeto SH69")

        ' Stores the slot number in the model itself so the model can be matched back to its entry
        ' in speakerModel.
        speakerModel(n).numeroDeListaEnDirect = n
        ' The max SPL is set before the resource is read. The loader gets only the slot number, so
        ' whether this value survives depends on that loader. Routines such as os100, shmini and
        ' sm96 read it back with getMaxSpl after the load and adjust it.
        speakerModel(n).setMaxSpl(136)
        ' The literal is multiplied by factorLibrasKg before it reaches setPesoKg. To adjust one
        ' model, change the literal and leave the shared factor alone.
        speakerModel(n).setPesoKg(Constantes.factorLibrasKg * 116)
        ' The power rating is set before the load, as in most routines. th118 and th115 set it
        ' after the load instead.
        speakerModel(n).setPowerRating(1000)

        ' StringReader wraps the embedded string so the loader can consume it as a TextReader,
        ' with no file on disk involved.
        Dim sr As New StringReader(My.Resources.sh69)
        ' This routine calls the first of the two loaders used in this file. sf1, nanosub,
        ' mini180, xd96 and others call the VERSION2_SPL loader instead. Switching the loader a
        ' routine calls changes how its resource is read.
        lee_txt_y_cargalo_a_modelo_caja_numero(sr, n)
        ' Each routine opens its own reader on its own resource string and closes it once the load
        ' has finished.
        sr.Close()

        ' The forma values are written last, after the load, so they replace anything the loader
        ' may have written there for this slot.
        With speakerModel(n)
            With .forma
                .vertice_radiante.y = 0
                ' x is the only non-zero coordinate. y and z are written as 0 explicitly instead
                ' of being left at whatever the load produced.
                .vertice_radiante.x = -0.57F
                .vertice_radiante.z = 0
                ' The single unit uses 11 faces. The two-unit and three-unit SH69 entries below
                ' use 20 and 31.
                .numero_de_caras = 11
            End With
        End With
    End Sub

    ''' <summary>
    ''' Builds the two-unit SH69 cluster in its own slot. Its data comes from its own resource,
    ''' sh69_2. It is not assembled from the single SH69 slot.
    ''' </summary>
    Private Shared Sub sh69_2()
        numero_de_modelos_speaker += 1
        Dim n As Integer = numero_de_modelos_speaker

        speakerModel(n) = New Model("SH69 2")
        speakerModel(n).setNameOLD_DDT("2 Jalmeto SH69")

        speakerModel(n).numeroDeListaEnDirect = n
        ' 141 is a literal of its own: five above the single unit's 136 and half a unit below the
        ' three-unit entry's 141.5. Nothing derives it from the single-unit value.
        speakerModel(n).setMaxSpl(141)
        ' The weight literal stays at 116, the same as the single unit.
        speakerModel(n).setPesoKg(Constantes.factorLibrasKg * 116)
        speakerModel(n).setPowerRating(1000)
        ' Each cluster routine in this file (sh69_2, sh69_3, sm60_2, sm60_3 and j1max) sets
        ' setTipoCluster and nombreModeloBaseDeCluster together.
        speakerModel(n).setTipoCluster(Model.CLUSTER_2)
        ' Same string as the name given to the model created in sh69.
        speakerModel(n).nombreModeloBaseDeCluster = "SH69"


        Dim sr As New StringReader(My.Resources.sh69_2)
        lee_txt_y_cargalo_a_modelo_caja_numero(sr, n)
        sr.Close()

        ' Only numero_de_caras is written. vertice_radiante is not assigned here, unlike sh69 and
        ' sh69_3, so it keeps what the constructor and the loader leave.
        With speakerModel(n)
            With .forma
                .numero_de_caras = 20
            End With
        End With
    End Sub

    ''' <summary>
    ''' Three-unit SH69 cluster. It follows the same steps as sh69_2 but reads sh69_3 and uses
    ''' CLUSTER_3.
    ''' </summary>
    Private Shared Sub sh69_3()
        numero_de_modelos_speaker += 1
        Dim n As Integer = numero_de_modelos_speaker

        speakerModel(n) = New Model("SH69 3")
        speakerModel(n).setNameOLD_DDT("3 Jalmeto SH69")

        speakerModel(n).numeroDeListaEnDirect = n
        speakerModel(n).setMaxSpl(141.5)
        speakerModel(n).setPesoKg(Constantes.factorLibrasKg * 116)
        speakerModel(n).setPowerRating(1000)
        speakerModel(n).setTipoCluster(Model.CLUSTER_3)
        speakerModel(n).nombreModeloBaseDeCluster = "SH69"

        Dim sr As New StringReader(My.Resources.sh69_3)
        lee_txt_y_cargalo_a_modelo_caja_numero(sr, n)
        sr.Close()

        With speakerModel(n)
            With .forma
                .vertice_radiante.y = 0
                ' -0.23 has no F suffix, unlike -0.57F in sh69, so it is a Double literal that
                ' gets converted on assignment.
                .vertice_radiante.x = -0.23
                .vertice_radiante.z = 0
                ' 31 faces, against 11 for the single unit and 20 for the pair.
                .numero_de_caras = 31
            End With
        End With
    End Sub


    ''' <summary>
    ''' sh95 uses the first loader and sets no vertice_radiante.
    ''' </summary>
    Private Shared Sub sh95()
        numero_de_modelos_speaker += 1
        Dim n As Integer = numero_de_modelos_speaker

        speakerModel(n) = New Model("SH95")
        speakerModel(n).setNameOLD_DDT("Jalmeto SH95")

        speakerModel(n).numeroDeListaEnDirect = n
        speakerModel(n).setMaxSpl(132)
        ' Weight literal 58 and 7 faces are also used by sh95HO. The two differ in power rating
        ' (400 against 600), in loader and in resource.
        speakerModel(n).setPesoKg(Constantes.factorLibrasKg * 58)
        speakerModel(n).setPowerRating(400)

        Dim sr As New StringReader(My.Resources.sh95)
        lee_txt_y_cargalo_a_modelo_caja_numero(sr, n)
        sr.Close()

        With speakerModel(n)
            With .forma
                .numero_de_caras = 7
            End With
        End With
    End Sub

    ''' <summary>
    ''' sf1 sets neither a max SPL nor a setNameOLD_DDT name, so the max SPL comes only from the
    ''' constructor and the VERSION2_SPL loader.
    ''' </summary>
    Private Shared Sub sf1()
        numero_de_modelos_speaker += 1
        Dim n As Integer = numero_de_modelos_speaker

        speakerModel(n) = New Model("SF1")
        speakerModel(n).numeroDeListaEnDirect = n

        ' The radiator type is set before the load here. th115mini sets its radiator type after
        ' the load.
        speakerModel(n).setTipoRadiador(Model.TIPO_RADIADOR_SPEAKER)
        speakerModel(n).setPesoKg(Constantes.factorLibrasKg * 75)
        speakerModel(n).setPowerRating(500)
        ' sf1 and sf1_v3 are the only routines in this file that call setImpedancia.
        speakerModel(n).setImpedancia(4)
        ' The resource read here is shark4, not a resource named after the routine.
        Dim sr As New StringReader(My.Resources.shark4)
        lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(sr, n)
        sr.Close()

        ' No forma value is written, so numero_de_caras and vertice_radiante keep whatever the
        ' constructor and the loader leave.
        With speakerModel(n)
            With .forma
            End With
        End With
    End Sub

    ''' <summary>
    ''' sf1_v3 matches sf1 call for call. The only difference is the resource: shark_v3 instead of
    ''' shark4.
    ''' </summary>
    Private Shared Sub sf1_v3()
        numero_de_modelos_speaker += 1
        Dim n As Integer = numero_de_modelos_speaker

        ' Uses the same name "SF1" as sf1. The two routines fill separate slots from different
        ' resources, so the name alone does not identify one entry.
        speakerModel(n) = New Model("SF1")
        speakerModel(n).numeroDeListaEnDirect = n

        speakerModel(n).setTipoRadiador(Model.TIPO_RADIADOR_SPEAKER)
        speakerModel(n).setPesoKg(Constantes.factorLibrasKg * 75)
        speakerModel(n).setPowerRating(500)
        speakerModel(n).setImpedancia(4)
        Dim sr As New StringReader(My.Resources.shark_v3)
        lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(sr, n)
        sr.Close()

        With speakerModel(n)
            With .forma
            End With
        End With
    End Sub

    ''' <summary>
    ''' nanosub is the only routine here that raises the max SPL purely from what the load produced.
    ''' </summary>
    Private Shared Sub nanosub()
        numero_de_modelos_speaker += 1
        Dim n As Integer = numero_de_modelos_speaker

        speakerModel(n) = New Model("NANO-SUB")
        speakerModel(n).numeroDeListaEnDirect = n
        ' TIPO_RADIADOR_SUBBAJO is also set by th118, th115, dbh218lc and dbh218.
        speakerModel(n).setTipoRadiador(Model.TIPO_RADIADOR_SUBBAJO)
        speakerModel(n).setPesoKg(Constantes.factorLibrasKg * 26)
        speakerModel(n).setPowerRating(150)

        Dim sr As New StringReader(My.Resources.nanoSub)
        lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(sr, n)
        sr.Close()

        ' The 16 is added to the value present after loading, because this routine sets no max SPL
        ' before the read. Moving this line above the load would change what it is added to.
        speakerModel(n).setMaxSpl(speakerModel(n).getMaxSpl() + 16)

        With speakerModel(n)
            With .forma
                .numero_de_caras = 18
            End With
        End With

    End Sub

    ''' <summary>
    ''' mini180 never calls setMaxSpl or setTipoRadiador, so both come only from the constructor and
    ''' the VERSION2_SPL loader.
    ''' </summary>
    Private Shared Sub mini180()
        numero_de_modelos_speaker += 1
        Dim n As Integer = numero_de_modelos_speaker

        speakerModel(n) = New Model("MINI180")
        speakerModel(n).numeroDeListaEnDirect = n

        speakerModel(n).setPesoKg(Constantes.factorLibrasKg * 45)
        speakerModel(n).setPowerRating(500)

        Dim sr As New StringReader(My.Resources.Mini180)
        lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(sr, n)
        sr.Close()

        With speakerModel(n)
            With .forma
                .numero_de_caras = 20
            End With
        End With
    End Sub

    ''' <summary>
    ''' sh75 sets only the weight, the power rating and the face count itself. Everything else comes
    ''' from its resource.
    ''' </summary>
    Private Shared Sub sh75()
        numero_de_modelos_speaker += 1
        Dim n As Integer = numero_de_modelos_speaker

        speakerModel(n) = New Model("SH75")
        speakerModel(n).numeroDeListaEnDirect = n

        speakerModel(n).setPesoKg(Constantes.factorLibrasKg * 60)
        speakerModel(n).setPowerRating(400)

        Dim sr As New StringReader(My.Resources.sh75_v2022)
        lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(sr, n)
        sr.Close()

        With speakerModel(n)
            With .forma
                .numero_de_caras = 8
            End With
        End With
    End Sub

    ''' <summary>
    ''' Same weight literal and face count as sh95. This routine reads a different resource through
    ''' the VERSION2_SPL loader and sets a power rating of 600.
    ''' </summary>
    Private Shared Sub sh95HO()
        numero_de_modelos_speaker += 1
        Dim n As Integer = numero_de_modelos_speaker

        speakerModel(n) = New Model("SH95HO")
        speakerModel(n).numeroDeListaEnDirect = n

        speakerModel(n).setPesoKg(Constantes.factorLibrasKg * 58)
        speakerModel(n).setPowerRating(600)

        Dim sr As New StringReader(My.Resources.sh95ho)
        lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(sr, n)
        sr.Close()

        With speakerModel(n)
            With .forma
                .numero_de_caras = 7
            End With
        End With
    End Sub

    ''' <summary>
    ''' The max SPL of 142, weight literal of 215, power rating of 1400, 9 faces and x of -0.8084F
    ''' are repeated literally in xd96. Editing one routine does not change the other.
    ''' </summary>
    Private Shared Sub sh96()
        numero_de_modelos_speaker += 1
        Dim n As Integer = numero_de_modelos_speaker

        speakerModel(n) = New Model("SH96")
        speakerModel(n).setNameOLD_DDT("Jalmeto SH96")

        speakerModel(n).numeroDeListaEnDirect = n
        speakerModel(n).setMaxSpl(142)
        speakerModel(n).setPesoKg(Constantes.factorLibrasKg * 215)
        speakerModel(n).setPowerRating(1400)

        Dim sr As New StringReader(My.Resources.sh96)
        lee_txt_y_cargalo_a_modelo_caja_numero(sr, n)
        sr.Close()

        With speakerModel(n)
            With .forma
                .numero_de_caras = 9
                .vertice_radiante.y = 0
                .vertice_radiante.x = -0.8084F
                .vertice_radiante.z = 0
            End With
        End With
    End Sub

    ''' <summary>
    ''' Same numbers as sh96, but with no setNameOLD_DDT call. It reads the xd96 resource through
    ''' the VERSION2_SPL loader.
    ''' </summary>
    Private Shared Sub xd96()
        numero_de_modelos_speaker += 1
        Dim n As Integer = numero_de_modelos_speaker

        speakerModel(n) = New Model("XD96")

        speakerModel(n).numeroDeListaEnDirect = n
        speakerModel(n).setMaxSpl(142)
        speakerModel(n).setPesoKg(Constantes.factorLibrasKg * 215)
        speakerModel(n).setPowerRating(1400)

        Dim sr As New StringReader(My.Resources.xd96)
        lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(sr, n)
        sr.Close()

        With speakerModel(n)
            With .forma
                .numero_de_caras = 9
                .vertice_radiante.y = 0
                .vertice_radiante.x = -0.8084F
                .vertice_radiante.z = 0
            End With
        End With
    End Sub

    ''' <summary>
    ''' The constructor name "THMini 15" does not match the routine name.
    ''' </summary>
    Private Shared Sub th115mini()
        numero_de_modelos_speaker += 1
        Dim n As Integer = numero_de_modelos_speaker

        speakerModel(n) = New Model("THMini 15")

        speakerModel(n).numeroDeListaEnDirect = n
        speakerModel(n).setMaxSpl(142)
        speakerModel(n).setPesoKg(Constantes.factorLibrasKg * 100)
        speakerModel(n).setPowerRating(1000)

        Dim sr As New StringReader(My.Resources.THmini115)
        lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(sr, n)
        sr.Close()
        ' Because this call comes after the load, it replaces any radiator type the loader may
        ' have set. It passes the literal 1 instead of one of the Model constants used elsewhere.
        speakerModel(n).setTipoRadiador(1)

        With speakerModel(n)
            With .forma
                .numero_de_caras = 12
            End With
        End With
    End Sub

    ''' <summary>
    ''' os100 has no forma block, so numero_de_caras and vertice_radiante stay as the constructor
    ''' and the loader left them.
    ''' </summary>
    Private Shared Sub os100()
        numero_de_modelos_speaker += 1
        Dim n As Integer = numero_de_modelos_speaker

        speakerModel(n) = New Model("OS100")

        speakerModel(n).numeroDeListaEnDirect = n
        speakerModel(n).setMaxSpl(142)
        speakerModel(n).setPesoKg(Constantes.factorLibrasKg * 45)
        speakerModel(n).setPowerRating(300)

        Dim sr As New StringReader(My.Resources.os100)
        lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(sr, n)
        sr.Close()

        ' Takes 3 off the value present after the load. Starting from the 142 set above, this
        ' gives 139.
        speakerModel(n).setMaxSpl(speakerModel(n).getMaxSpl() - 3)

    End Sub

    ''' <summary>
    ''' go2_8cx adjusts the max SPL both before and after the load.
    ''' </summary>
    Private Shared Sub go2_8cx()
        numero_de_modelos_speaker += 1
        Dim n As Integer = numero_de_modelos_speaker

        speakerModel(n) = New Model("GO2 8CX")

        speakerModel(n).numeroDeListaEnDirect = n
        speakerModel(n).setMaxSpl(142)
        speakerModel(n).setPesoKg(Constantes.factorLibrasKg * 23)
        speakerModel(n).setPowerRating(320)
        ' Acts on the 142 set two lines earlier, giving 147 before the resource is read.
        speakerModel(n).setMaxSpl(speakerModel(n).getMaxSpl() + 5)

        Dim sr As New StringReader(My.Resources.GO2_8CX)
        lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(sr, n)
        sr.Close()

        ' Adds another 5 to whatever getMaxSpl returns after the load. If the load leaves 147 in
        ' place, the model ends at 152.
        speakerModel(n).setMaxSpl(speakerModel(n).getMaxSpl() + 5)

        ' No forma value is written here.
        With speakerModel(n)
            With .forma
            End With
        End With
    End Sub

    ''' <summary>
    ''' The values 146 and 220 differ from sh96's 142 and 215. No vertice_radiante is set, so the
    ''' shape origin stays as loaded even though the data is the same.
    ''' </summary>
    Private Shared Sub sh96HO()
        numero_de_modelos_speaker += 1
        Dim n As Integer = numero_de_modelos_speaker

        speakerModel(n) = New Model("SH96HO")
        speakerModel(n).setNameOLD_DDT("Jalmeto SH96HO")

        speakerModel(n).numeroDeListaEnDirect = n
        speakerModel(n).setMaxSpl(146)
        speakerModel(n).setPesoKg(Constantes.factorLibrasKg * 220)
        ' A power rating of 0 is also passed in sh9040 and j1.
        speakerModel(n).setPowerRating(0)

        ' Reads the same resource as sh96, so both models share that data and differ only in the
        ' values set in their own routines.
        Dim sr As New StringReader(My.Resources.sh96)
        lee_txt_y_cargalo_a_modelo_caja_numero(sr, n)
        sr.Close()

        With speakerModel(n)
            With .forma
                .numero_de_caras = 9
            End With
        End With
    End Sub

    ''' <summary>
    ''' sh9040 sets no max SPL before or after the load.
    ''' </summary>
    Private Shared Sub sh9040()
        numero_de_modelos_speaker += 1
        Dim n As Integer = numero_de_modelos_speaker

        speakerModel(n) = New Model("SH9040")
        speakerModel(n).numeroDeListaEnDirect = n

        speakerModel(n).setPesoKg(Constantes.factorLibrasKg * 120)
        speakerModel(n).setPowerRating(0)

        Dim sr As New StringReader(My.Resources.sh9040)
        lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(sr, n)
        sr.Close()

        With speakerModel(n)
            With .forma
                .numero_de_caras = 12
            End With
        End With
    End Sub

    ''' <summary>
    ''' shdfa keeps the first loader and a setNameOLD_DDT name.
    ''' </summary>
    Private Shared Sub shdfa()
        numero_de_modelos_speaker += 1
        Dim n As Integer = numero_de_modelos_speaker

        speakerModel(n) = New Model("SH DFA")
        speakerModel(n).setNameOLD_DDT("Jalmeto SH DFA")

        speakerModel(n).numeroDeListaEnDirect = n
        speakerModel(n).setMaxSpl(127)
        speakerModel(n).setPesoKg(Constantes.factorLibrasKg * 69)
        speakerModel(n).setPowerRating(400)

        Dim sr As New StringReader(My.Resources.shdfa)
        lee_txt_y_cargalo_a_modelo_caja_numero(sr, n)
        sr.Close()

        With speakerModel(n)
            With .forma
                .vertice_radiante.y = 0
                .vertice_radiante.x = -0.285
                ' This is the only routine in this file that gives vertice_radiante a non-zero z.
                .vertice_radiante.z = 0.59
                .numero_de_caras = 8
            End With
        End With
    End Sub

    ''' <summary>
    ''' shmicro sets its max SPL as the last call before the load, after numeroDeListaEnDirect. The
    ''' values still reach the model before the loader runs.
    ''' </summary>
    Private Shared Sub shmicro()
        numero_de_modelos_speaker += 1
        Dim n As Integer = numero_de_modelos_speaker

        speakerModel(n) = New Model("SH MICRO")

        speakerModel(n).setPesoKg(Constantes.factorLibrasKg * 23)
        speakerModel(n).setPowerRating(120)
        speakerModel(n).numeroDeListaEnDirect = n
        speakerModel(n).setMaxSpl(125)

        Dim sr As New StringReader(My.Resources.shmicro)
        lee_txt_y_cargalo_a_modelo_caja_numero(sr, n)
        sr.Close()

        With speakerModel(n)
            With .forma
                .numero_de_caras = 6
            End With
        End With
    End Sub

    Private Shared Sub shmini()
        numero_de_modelos_speaker += 1
        Dim n As Integer = numero_de_modelos_speaker

        speakerModel(n) = New Model("SH MINI")
        speakerModel(n).setNameOLD_DDT("Jalmeto SH Mini")

        speakerModel(n).numeroDeListaEnDirect = n
        speakerModel(n).setMaxSpl(129)
        speakerModel(n).setPesoKg(Constantes.factorLibrasKg * 23)
        speakerModel(n).setPowerRating(200)

        Dim sr As New StringReader(My.Resources.shmini)
        lee_txt_y_cargalo_a_modelo_caja_numero(sr, n)
        sr.Close()

        ' Takes 3 off the value present after the load. Starting from the 129 set above, this
        ' gives 126.
        speakerModel(n).setMaxSpl(speakerModel(n).getMaxSpl() - 3)

        With speakerModel(n)
            With .forma
                .numero_de_caras = 7
            End With
        End With
    End Sub

    ''' <summary>
    ''' sm100 has a setNameOLD_DDT name but reads through the VERSION2_SPL loader. Most other
    ''' routines that call setNameOLD_DDT use the first loader.
    ''' </summary>
    Private Shared Sub sm100()
        numero_de_modelos_speaker += 1
        Dim n As Integer = numero_de_modelos_speaker

        speakerModel(n) = New Model("SM100")
        speakerModel(n).setNameOLD_DDT("Jalmeto SM100")

        speakerModel(n).numeroDeListaEnDirect = n
        speakerModel(n).setMaxSpl(130)
        speakerModel(n).setPesoKg(Constantes.factorLibrasKg * 45)
        speakerModel(n).setPowerRating(300)

        Dim sr As New StringReader(My.Resources._14f23_Jalmeto_Sound_Labs_SM100_v1_0_CF2)
        lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(sr, n)
        sr.Close()

        With speakerModel(n)
            With .forma
                .numero_de_caras = 7
            End With
        End With
    End Sub

    ''' <summary>
    ''' sm60m and sm60f share the face count and vertice_radiante. They differ in weight, power
    ''' rating, loader and resource, and sm60m has no setNameOLD_DDT call.
    ''' </summary>
    Private Shared Sub sm60m()
        numero_de_modelos_speaker += 1
        Dim n As Integer = numero_de_modelos_speaker

        speakerModel(n) = New Model("SM60M")

        speakerModel(n).numeroDeListaEnDirect = n
        speakerModel(n).setMaxSpl(137)
        speakerModel(n).setPesoKg(Constantes.factorLibrasKg * 45)
        speakerModel(n).setPowerRating(250)

        Dim sr As New StringReader(My.Resources.sm60m)
        lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(sr, n)
        sr.Close()

        With speakerModel(n)
            With .forma
                .vertice_radiante.y = 0
                .vertice_radiante.x = -0.52F
                .vertice_radiante.z = 0
                .numero_de_caras = 10
            End With
        End With
    End Sub

    ''' <summary>
    ''' The resource read here is sm60, not sm60f.
    ''' </summary>
    Private Shared Sub sm60f()
        numero_de_modelos_speaker += 1
        Dim n As Integer = numero_de_modelos_speaker

        speakerModel(n) = New Model("SM60F")
        speakerModel(n).setNameOLD_DDT("Jalmeto SM60F")

        speakerModel(n).numeroDeListaEnDirect = n
        speakerModel(n).setMaxSpl(137)
        speakerModel(n).setPesoKg(Constantes.factorLibrasKg * 50)
        speakerModel(n).setPowerRating(800)

        Dim sr As New StringReader(My.Resources.sm60)
        lee_txt_y_cargalo_a_modelo_caja_numero(sr, n)
        sr.Close()

        With speakerModel(n)
            With .forma
                .vertice_radiante.y = 0
                .vertice_radiante.x = -0.52F
                .vertice_radiante.z = 0
                .numero_de_caras = 10
            End With
        End With
    End Sub

    ''' <summary>
    ''' Each cluster's max SPL is a literal of its own: 153 here and 142.5 in sm60_3. Nothing
    ''' derives it from the single-unit value.
    ''' </summary>
    Private Shared Sub sm60_2()
        numero_de_modelos_speaker += 1
        Dim n As Integer = numero_de_modelos_speaker

        speakerModel(n) = New Model("SM60_2")
        speakerModel(n).setNameOLD_DDT("2 Jalmeto SM60f")

        speakerModel(n).numeroDeListaEnDirect = n
        speakerModel(n).setMaxSpl(153)
        speakerModel(n).setPesoKg(Constantes.factorLibrasKg * 50)
        speakerModel(n).setPowerRating(800)
        speakerModel(n).setTipoCluster(Model.CLUSTER_2)
        ' The base name given here is "SM60".
        speakerModel(n).nombreModeloBaseDeCluster = "SM60"

        Dim sr As New StringReader(My.Resources.sm60_2)
        lee_txt_y_cargalo_a_modelo_caja_numero(sr, n)
        sr.Close()

        With speakerModel(n)
            With .forma
                .numero_de_caras = 16
            End With
        End With
    End Sub

    ''' <summary>
    ''' Three-unit counterpart of sm60_2, with CLUSTER_3, the sm60_3 resource and 26 faces.
    ''' </summary>
    Private Shared Sub sm60_3()
        numero_de_modelos_speaker += 1
        Dim n As Integer = numero_de_modelos_speaker

        speakerModel(n) = New Model("SM60_3")
        speakerModel(n).setNameOLD_DDT("3 Jalmeto SM60f")

        speakerModel(n).numeroDeListaEnDirect = n
        speakerModel(n).setMaxSpl(142.5)
        speakerModel(n).setPesoKg(Constantes.factorLibrasKg * 50)
        speakerModel(n).setPowerRating(800)
        speakerModel(n).setTipoCluster(Model.CLUSTER_3)
        speakerModel(n).nombreModeloBaseDeCluster = "SM60"

        Dim sr As New StringReader(My.Resources.sm60_3)
        lee_txt_y_cargalo_a_modelo_caja_numero(sr, n)
        sr.Close()

        With speakerModel(n)
            With .forma
                .vertice_radiante.y = 0
                .vertice_radiante.x = -0.31
                .vertice_radiante.z = 0
                .numero_de_caras = 26
            End With
        End With
    End Sub

    ''' <summary>
    ''' sm80 sets no vertice_radiante.
    ''' </summary>
    Private Shared Sub sm80()
        numero_de_modelos_speaker += 1
        Dim n As Integer = numero_de_modelos_speaker

        speakerModel(n) = New Model("SM80")
        speakerModel(n).setNameOLD_DDT("Jalmeto SM80")

        speakerModel(n).numeroDeListaEnDirect = n
        speakerModel(n).setMaxSpl(140)
        speakerModel(n).setPesoKg(Constantes.factorLibrasKg * 65)
        speakerModel(n).setPowerRating(800)

        Dim sr As New StringReader(My.Resources.sm80)
        lee_txt_y_cargalo_a_modelo_caja_numero(sr, n)
        sr.Close()

        With speakerModel(n)
            With .forma
                .numero_de_caras = 8
            End With
        End With
    End Sub

    ''' <summary>
    ''' Weight literal 73 with a power rating of 800, read through the first loader.
    ''' </summary>
    Private Shared Sub sm96()
        numero_de_modelos_speaker += 1
        Dim n As Integer = numero_de_modelos_speaker

        speakerModel(n) = New Model("SM96")
        speakerModel(n).setNameOLD_DDT("Jalmeto SM96")

        speakerModel(n).numeroDeListaEnDirect = n
        speakerModel(n).setMaxSpl(135)
        speakerModel(n).setPesoKg(Constantes.factorLibrasKg * 73)
        speakerModel(n).setPowerRating(800)

        Dim sr As New StringReader(My.Resources.sm96)
        lee_txt_y_cargalo_a_modelo_caja_numero(sr, n)
        sr.Close()

        ' Removes 11 in total from the value present after the load. Starting from 135, this gives
        ' 124.
        speakerModel(n).setMaxSpl(speakerModel(n).getMaxSpl() - 1 - 10)

        With speakerModel(n)
            With .forma
                .numero_de_caras = 9
            End With
        End With
    End Sub

    ''' <summary>
    ''' j1max uses three names that all differ: "J1 MAX" for the constructor, a separate
    ''' setNameOLD_DDT name, and "SH25" as the cluster base. Its data comes from sh25_2.
    ''' </summary>
    Private Shared Sub j1max()
        numero_de_modelos_speaker += 1
        Dim n As Integer = numero_de_modelos_speaker

        speakerModel(n) = New Model("J1 MAX")
        speakerModel(n).setNameOLD_DDT("2 Jalmeto SH25")
        speakerModel(n).setPesoKg(Constantes.factorLibrasKg * 176)
        speakerModel(n).setPowerRating(1000)

        speakerModel(n).numeroDeListaEnDirect = n
        speakerModel(n).setMaxSpl(160)

        speakerModel(n).setTipoCluster(Model.CLUSTER_2)
        speakerModel(n).nombreModeloBaseDeCluster = "SH25"

        Dim sr As New StringReader(My.Resources.sh25_2)
        lee_txt_y_cargalo_a_modelo_caja_numero(sr, n)
        sr.Close()

        With speakerModel(n)
            With .forma
                ' The copy runs after the load, so it acts on loaded data. If it ran before the
                ' load, the load could overwrite it. The bands start at 1, so index 0 of the first
                ' dimension is left as loaded.
                For j As Integer = 1 To 31  ' frequency bands
                    For k As Integer = 0 To 36  ' angles
                        ' For bands 1 to 31 and second index 0 to 36, the entry at third index 72
                        ' is overwritten with the one at index 0. After this, both ends of that
                        ' range hold the same data.
                        speakerModel(n).patron(j, k, 72) = speakerModel(n).patron(j, k, 0)
                    Next
                Next
                ' 31 faces, the same count as the three-unit SH69.
                .numero_de_caras = 31
            End With
        End With
    End Sub

    ''' <summary>
    ''' j1 is not marked as a cluster.
    ''' </summary>
    Private Shared Sub j1()
        numero_de_modelos_speaker += 1
        Dim n As Integer = numero_de_modelos_speaker

        speakerModel(n) = New Model("J1")
        speakerModel(n).setNameOLD_DDT("Jalmeto J1")
        speakerModel(n).setPesoKg(Constantes.factorLibrasKg * 720)
        speakerModel(n).setPowerRating(0)

        speakerModel(n).numeroDeListaEnDirect = n
        ' The max SPL of 158 is set before the VERSION2_SPL load and never read back or adjusted
        ' afterwards.
        speakerModel(n).setMaxSpl(158)

        Dim sr As New StringReader(My.Resources.J1_94_Marzo2024)
        lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(sr, n)
        sr.Close()

        With speakerModel(n)
            With .forma
                .numero_de_caras = 12
            End With
        End With
    End Sub

    ''' <summary>
    ''' th118 makes the most changes after loading of any routine in this file. It overrides the
    ''' weight, the power rating and the max SPL, then reshapes reduccion_frecuencia and patron.
    ''' </summary>
    Private Shared Sub th118()
        numero_de_modelos_speaker += 1
        Dim n As Integer = numero_de_modelos_speaker

        speakerModel(n) = New Model("TH118")
        ' The name passed to setNameOLD_DDT is identical to the constructor name.
        speakerModel(n).setNameOLD_DDT("TH118")

        speakerModel(n).numeroDeListaEnDirect = n
        speakerModel(n).setMaxSpl(143)
        speakerModel(n).setTipoRadiador(Model.TIPO_RADIADOR_SUBBAJO)

        Dim sr As New StringReader(My.Resources.th118)
        lee_txt_y_cargalo_a_modelo_caja_numero(sr, n)
        sr.Close()

        ' Weight and power are set after the load here, unlike in most routines. If the loader
        ' writes these fields, these calls still take precedence.
        speakerModel(n).setPesoKg(Constantes.factorLibrasKg * 160)
        speakerModel(n).setPowerRating(1700)

        ' The calls inside these With blocks name speakerModel(n) in full, so the With does not
        ' change what they act on.
        With speakerModel(n)
            With .forma
                ' Replaces the 143 set before loading. The last call wins, so this routine leaves
                ' the model at 142.
                speakerModel(n).setMaxSpl(142)
                ' reduccion_frecuencia must accept indexes 13 to 31. Bands 13 and below keep their
                ' loaded values.
                For j As Integer = 14 To 31
                    ' Each band from 14 to 31 is set 6 below the band before it, so the loop must
                    ' run upward and band 13 is the fixed starting point. If band 13 holds -3,
                    ' band 14 gets -9, band 15 gets -15, and band 31 ends 18 steps down at -111.
                    speakerModel(n).reduccion_frecuencia(j) = speakerModel(n).reduccion_frecuencia(j - 1) - 6
                Next

                ' This loop rewrites only bands 25 to 31 of patron, while the previous loop covers
                ' bands 14 to 31 of reduccion_frecuencia. The two ranges are independent literals.
                For j As Integer = 25 To 31   ' frequency bands
                    For np As Integer = 0 To 36
                        For k As Integer = 0 To 72  ' angles
                            ' Band j is built from band j-1 after that band has itself been
                            ' rewritten, so the drop compounds. Band 25 is band 24 minus 6, and
                            ' band 31 is band 24 minus 42. Only band 24 and below keep their
                            ' loaded values. The ranges 0 to 36 and 0 to 72 require patron to
                            ' reach at least those bounds in its last two dimensions.
                            speakerModel(n).patron(j, np, k) = speakerModel(n).patron(j - 1, np, k) - 6
                        Next
                    Next
                Next


                ' 7 faces, the same as th115.
                .numero_de_caras = 7
            End With
        End With
    End Sub


    ''' <summary>
    ''' Like th118, but it reads through the VERSION2_SPL loader, never calls setMaxSpl, and uses a
    ''' weight literal of 152.
    ''' </summary>
    Private Shared Sub th115()
        numero_de_modelos_speaker += 1
        Dim n As Integer = numero_de_modelos_speaker

        speakerModel(n) = New Model("TH115")
        speakerModel(n).numeroDeListaEnDirect = n

        speakerModel(n).setTipoRadiador(Model.TIPO_RADIADOR_SUBBAJO)
        Dim sr As New StringReader(My.Resources.th115)
        lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(sr, n)
        sr.Close()

        ' The weight and power rating are set after the load, so they replace anything the loader
        ' may have written.
        speakerModel(n).setPesoKg(Constantes.factorLibrasKg * 152)
        speakerModel(n).setPowerRating(1700)

        With speakerModel(n)
            With .forma
                For j As Integer = 14 To 31
                    ' Same downward chain as in th118. Band 13 is the anchor, and band 31 ends 108
                    ' below it.
                    speakerModel(n).reduccion_frecuencia(j) = speakerModel(n).reduccion_frecuencia(j - 1) - 6
                Next

                For j As Integer = 25 To 31   ' frequency bands
                    For np As Integer = 0 To 36
                        For k As Integer = 0 To 72  ' angles
                            ' Same compounding as in th118. Band 31 ends 42 below band 24.
                            speakerModel(n).patron(j, np, k) = speakerModel(n).patron(j - 1, np, k) - 6
                        Next
                    Next
                Next

                .numero_de_caras = 7
            End With
        End With
    End Sub

    ''' <summary>
    ''' Applies the same two post-load chains as th118 and th115, but keeps the first loader and
    ''' uses 10 faces.
    ''' </summary>
    Private Shared Sub dbh218lc()
        numero_de_modelos_speaker += 1
        Dim n As Integer = numero_de_modelos_speaker

        speakerModel(n) = New Model("DBH218LC")
        speakerModel(n).setNameOLD_DDT("DBH218LC")
        speakerModel(n).numeroDeListaEnDirect = n
        speakerModel(n).setMaxSpl(147)

        speakerModel(n).setTipoRadiador(Model.TIPO_RADIADOR_SUBBAJO)
        speakerModel(n).setPesoKg(Constantes.factorLibrasKg * 277)
        ' A power rating of 3600 and a weight literal of 277 are repeated in dbh218.
        speakerModel(n).setPowerRating(3600)

        Dim sr As New StringReader(My.Resources.DBH218LC)
        lee_txt_y_cargalo_a_modelo_caja_numero(sr, n)
        sr.Close()

        With speakerModel(n)
            With .forma
                For j As Integer = 14 To 31
                    ' Same downward chain as in th118. Band 13 is the anchor, and band 31 ends 108
                    ' below it.
                    speakerModel(n).reduccion_frecuencia(j) = speakerModel(n).reduccion_frecuencia(j - 1) - 6
                Next

                For j As Integer = 25 To 31   ' frequency bands
                    For np As Integer = 0 To 36
                        For k As Integer = 0 To 72  ' angles
                            ' Same compounding as in th118. Band 31 ends 42 below band 24.
                            speakerModel(n).patron(j, np, k) = speakerModel(n).patron(j - 1, np, k) - 6
                        Next
                    Next
                Next

                .numero_de_caras = 10
            End With
        End With
    End Sub
    ''' <summary>
    ''' dbh218 runs neither the reduccion_frecuencia chain nor the patron chain, so both stay
    ''' exactly as the VERSION2_SPL loader leaves them.
    ''' </summary>
    Private Shared Sub dbh218()
        numero_de_modelos_speaker += 1
        Dim n As Integer = numero_de_modelos_speaker

        speakerModel(n) = New Model("DBH218")
        speakerModel(n).numeroDeListaEnDirect = n

        speakerModel(n).setTipoRadiador(Model.TIPO_RADIADOR_SUBBAJO)
        speakerModel(n).setPesoKg(Constantes.factorLibrasKg * 277)
        speakerModel(n).setPowerRating(3600)

        Dim sr As New StringReader(My.Resources.dbh218)
        lee_txt_y_cargalo_a_modelo_caja_numeroVERSION2_SPL(sr, n)
        sr.Close()

        With speakerModel(n)
            With .forma
                .numero_de_caras = 11
                ' The second assignment is the one that stays, so the model ends with 10 faces,
                ' the same as dbh218lc.
                .numero_de_caras = 10
            End With
        End With
    End Sub

End Class
