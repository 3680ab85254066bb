' Loads geometry text embedded as resources into the shared model objects, one model at a time.
' Each block wraps a resource string in a StringReader, finds the target model by its display name
' through getModelByName, and passes both to leeWireframeYCargaloAModelo. One model goes through
' leeWireframeYCargaloAModeloROTATED instead. The blocks run strictly in the order written and
' share only the mystream variable, which gets a new reader for each resource and is closed once
' that resource has been passed on. Several resources feed more than one model, each time through
' a fresh reader.
Imports OpenTK.Graphics.OpenGL
Imports System.IO

Partial Public Class Models

    ''' <summary>
    ''' Shared, so it needs no Models instance; it returns nothing, and its whole effect comes from
    ''' the loader calls it makes on models found by name. Each name given to getModelByName is an
    ''' exact display string, spaces and hyphens included, so renaming a model elsewhere means
    ''' changing the matching string here as well.
    ''' </summary>
    Public Shared Sub ingresarSketchupWireframes()

        Dim mystream = New StringReader(My.Resources.sh50wireframe)
        mystream = New StringReader(My.Resources.TDS_215_Cardioid_3D_for_Direct_2017_danleyskp)
        mystream.Close()

        ' Every block keeps the same three steps: open a reader over the resource text, pass it
        ' with the looked-up model to the loader, then close the reader. Adding a model means
        ' copying this shape with a new resource and a new name. The Models qualifier is optional
        ' here because the call is made from inside the same class.
        mystream = New StringReader(My.Resources.TDH3_danleyskp)
        Models.leeWireframeYCargaloAModelo(mystream, getModelByName("TDH3"))
        mystream.Close()


        ' The resource name and the model name do not have to match. The pairing written in each
        ' block alone decides which geometry a model receives, so swapping two resource references
        ' silently gives each model the other's shape.
        mystream = New StringReader(My.Resources.sharkV2_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("SF1"))
        mystream.Close()
        mystream = New StringReader(My.Resources.sh50wireframe)
        leeWireframeYCargaloAModelo(mystream, getModelByName("SH50"))
        mystream.Close()
        mystream = New StringReader(My.Resources.SH60_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("SH60"))
        mystream.Close()
        mystream = New StringReader(My.Resources.SH96_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("SH96"))
        mystream.Close()
        mystream = New StringReader(My.Resources.SH96HO_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("SH96HO"))
        mystream.Close()

        mystream = New StringReader(My.Resources.SH64_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("SH64"))
        mystream.Close()

        mystream = New StringReader(My.Resources.SH46_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("SH46"))
        mystream.Close()

        ' Blocks do not depend on each other. The only thing they share is mystream, and each
        ' block assigns it a new reader before using it, so blocks can be reordered or removed one
        ' at a time.
        mystream = New StringReader(My.Resources.SH95_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("SH95"))
        mystream.Close()
        mystream = New StringReader(My.Resources.SH95HO_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("SH95HO"))
        mystream.Close()

        mystream = New StringReader(My.Resources.SH69_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("SH69"))
        mystream.Close()

        mystream = New StringReader(My.Resources.SH25_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("SH25"))
        mystream.Close()

        mystream = New StringReader(My.Resources.SH62_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("SH62"))
        mystream.Close()
        mystream = New StringReader(My.Resources.SH75_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("SH75"))
        mystream.Close()
        ' Names containing spaces are passed exactly as written. The lookup gets no trimming or
        ' case change from this method.
        mystream = New StringReader(My.Resources.SHMICRO_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("SH MICRO"))
        mystream.Close()

        mystream = New StringReader(My.Resources.SHMINI_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("SH MINI"))
        mystream.Close()

        mystream = New StringReader(My.Resources.SHDFA_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("SH DFA"))
        mystream.Close()
        ' This block and the next read the same resource text into two different models. A
        ' separate StringReader is built for the second call because a reader only moves forward.
        ' One already consumed by the first load would sit at its end and give the second model no
        ' text.
        mystream = New StringReader(My.Resources.SH110_3D_for_Direct_2017_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("SH110-4"))
        mystream.Close()

        mystream = New StringReader(My.Resources.SH110_3D_for_Direct_2017_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("SH110-16"))
        mystream.Close()

        mystream = New StringReader(My.Resources.NANO_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("NANO"))
        mystream.Close()

        mystream = New StringReader(My.Resources.NANOSUB_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("NANO-SUB"))
        mystream.Close()

        mystream = New StringReader(My.Resources.MINI180_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("MINI180"))
        mystream.Close()

        ' Only this model uses the ROTATED loader rather than the usual one, so whatever that
        ' loader does differently reaches this model alone. Moving another model to it means
        ' changing that model's call in the same way.
        mystream = New StringReader(My.Resources.j1_edm)
        Models.leeWireframeYCargaloAModeloROTATED(mystream, getModelByName("J1"))
        mystream.Close()

        ' This is back to the standard loader, so only the one block above is affected by the
        ' rotated path.
        mystream = New StringReader(My.Resources.J2_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("J2"))
        mystream.Close()

        mystream = New StringReader(My.Resources.J3_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("J3"))
        mystream.Close()

        mystream = New StringReader(My.Resources.J3_94_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("J3-94"))
        mystream.Close()

        mystream = New StringReader(My.Resources.J4_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("J4"))
        mystream.Close()

        mystream = New StringReader(My.Resources.J5Caleb_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("J5 Caleb"))
        mystream.Close()

        mystream = New StringReader(My.Resources.J6_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("J6"))
        mystream.Close()

        mystream = New StringReader(My.Resources.SBH10_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("SBH10"))
        mystream.Close()

        mystream = New StringReader(My.Resources.SBH20_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("SBH20"))
        mystream.Close()

        mystream = New StringReader(My.Resources.SBH20LF_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("SBH20LF"))
        mystream.Close()

        ' The loader receives only the reader, never the resource's name. Longer or suffixed
        ' resource names therefore make no difference to how the text is handled.
        mystream = New StringReader(My.Resources.SBH20FF_3D_for_Direct_2017_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("SBH20FF"))
        mystream.Close()

        mystream = New StringReader(My.Resources.OS80_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("OS80"))
        mystream.Close()

        mystream = New StringReader(My.Resources.OS63HO_3D_for_Direct_2017_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("OS62"))
        mystream.Close()

        mystream = New StringReader(My.Resources.OS12CX_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("OS12CX"))
        mystream.Close()

        mystream = New StringReader(My.Resources.OS15CX_3D_for_Direct_2017_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("OS15CX"))
        mystream.Close()

        mystream = New StringReader(My.Resources.OS12CX_danleyskp)
        mystream.Close()

        ' A model name with an internal space is still a single lookup key, matched as one string.
        mystream = New StringReader(My.Resources.GO28CX_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("GO2 8CX"))
        mystream.Close()

        mystream = New StringReader(My.Resources.SM100_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("SM100"))
        mystream.Close()


        ' This block and the next load one resource into two models, each through its own reader,
        ' for the same forward-only reason given for the earlier shared resource.
        mystream = New StringReader(My.Resources.SM100B_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("SM100B"))
        mystream.Close()

        mystream = New StringReader(My.Resources.SM100B_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("SM100F"))
        mystream.Close()

        mystream = New StringReader(My.Resources.SM60F_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("SM60F"))
        mystream.Close()

        mystream = New StringReader(My.Resources.SM60M_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("SM60M"))
        mystream.Close()

        mystream = New StringReader(My.Resources.SM80_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("SM80"))
        mystream.Close()

        mystream = New StringReader(My.Resources.SM80F_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("SM80F"))
        mystream.Close()

        mystream = New StringReader(My.Resources.SM96_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("SM96"))
        mystream.Close()

        mystream = New StringReader(My.Resources.GH60_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("GH60"))
        mystream.Close()

        ' Resources from differently named sets all go through the same loader. The text format
        ' must therefore be the same for all of them, whatever their resource names suggest.
        mystream = New StringReader(My.Resources.TDS_215_Wireframe_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("TDS-215"))
        mystream.Close()

        mystream = New StringReader(My.Resources.tds_415_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("TDS-415C"))
        mystream.Close()

        mystream = New StringReader(My.Resources.TH50_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("TH50"))
        mystream.Close()

        ' This resource is read again further down for a second model name. Both names therefore
        ' get geometry from one source, each through a separate reader.
        mystream = New StringReader(My.Resources.THMINI_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("THMini 15"))
        mystream.Close()

        mystream = New StringReader(My.Resources.TH115_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("TH115"))
        mystream.Close()

        ' The resource here carries an extra suffix that the model name lacks. As elsewhere, only
        ' the lookup string decides which model is filled.
        mystream = New StringReader(My.Resources.TH118XL2_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("TH118XL"))
        mystream.Close()

        mystream = New StringReader(My.Resources.TH118_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("TH118"))
        mystream.Close()

        mystream = New StringReader(My.Resources.TH812_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("TH812"))
        mystream.Close()

        mystream = New StringReader(My.Resources.TH412_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("TH412"))
        mystream.Close()

        mystream = New StringReader(My.Resources.TH112_danleyskp)
        Models.leeWireframeYCargaloAModelo(mystream, getModelByName("TH112"))
        mystream.Close()

        ' The end and side variants come from separate resources and go into separately named
        ' models, so each orientation keeps its own geometry.
        mystream = New StringReader(My.Resources.TH212_End_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("TH212 End"))
        mystream.Close()

        mystream = New StringReader(My.Resources.TH212_Side_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("TH212 Side"))
        mystream.Close()

        ' This is the second use of the resource read earlier under another model name. A new
        ' reader is created because the earlier one was read through and closed.
        mystream = New StringReader(My.Resources.THMINI_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("TH MINI"))
        mystream.Close()

        mystream = New StringReader(My.Resources.DBH218_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("DBH218"))
        mystream.Close()

        mystream = New StringReader(My.Resources.BC412_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("BC412"))
        mystream.Close()

        mystream = New StringReader(My.Resources.BC415_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("BC415"))
        mystream.Close()

        ' Resource property names mix lowercase and uppercase forms. Each one must match the
        ' embedded resource as it is named in the project.
        mystream = New StringReader(My.Resources.bc218v2_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("BC218"))
        mystream.Close()

        mystream = New StringReader(My.Resources.BC418_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("BC418"))
        mystream.Close()

        mystream = New StringReader(My.Resources.bc215_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("BC215"))
        mystream.Close()

        ' The multi-unit entries each have their own resource rather than reusing the single-unit
        ' text, so their geometry is loaded independently.
        mystream = New StringReader(My.Resources.bc215_x2_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("BC215 X2"))
        mystream.Close()

        mystream = New StringReader(My.Resources.bc215_x4_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("BC215 X4"))
        mystream.Close()

        ' This is the last block. When the method returns, each model named in a loader call above
        ' has been passed its resource once, in the order written here.
        mystream = New StringReader(My.Resources.Omni_danleyskp)
        leeWireframeYCargaloAModelo(mystream, getModelByName("Omni"))
        mystream.Close()
    End Sub


End Class
