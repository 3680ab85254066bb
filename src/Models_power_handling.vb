' Assigns a fixed power rating to each listed model: it looks the model up by its name string and
' passes a number to that model's setPowerRating. The shared method keeps no state of its own, so
' every change lands in the model objects that getModelByName returns. It relies on those models
' already existing under exactly these names. It must therefore run after the model list is built
' and before anything reads the ratings.
Option Strict Off

Partial Public Class Models

    ''' <summary>
    ''' Shared, so it is called on Models itself rather than on an instance. Each line stands alone,
    ''' and a second line for the same name would overwrite the first. Every name here appears once,
    ''' so no value is overwritten.
    ''' </summary>
    Public Shared Sub ingresarPowerHandlingDeTodosLosModelos()
        getModelByName("SH50").setPowerRating(1000)
        getModelByName("SH60").setPowerRating(1000)
        getModelByName("SH96").setPowerRating(1400)

        ' Variant names are separate lookup keys. SH96HO therefore gets its own 2800, twice SH96's
        ' 1400, instead of sharing SH96's value.
        getModelByName("SH96HO").setPowerRating(2800)
        getModelByName("SH64").setPowerRating(1400)
        getModelByName("SH46").setPowerRating(1400)



        getModelByName("SH95").setPowerRating(400)
        getModelByName("SH95HO").setPowerRating(600)
        getModelByName("SH69").setPowerRating(1000)
        getModelByName("SH25").setPowerRating(1000)
        getModelByName("SH62").setPowerRating(2000)
        getModelByName("SH75").setPowerRating(400)
        getModelByName("SH MICRO").setPowerRating(120)
        getModelByName("SH MINI").setPowerRating(200)
        getModelByName("SH DFA").setPowerRating(400)


        getModelByName("SH110-4").setPowerRating(500)
        getModelByName("SH110-16").setPowerRating(400)
        getModelByName("TDH3").setPowerRating(600)
        getModelByName("NANO").setPowerRating(20)
        getModelByName("NANO-SUB").setPowerRating(150)
        getModelByName("MINI180").setPowerRating(500)
        getModelByName("SF1").setPowerRating(500)

        getModelByName("J1").setPowerRating(10000)
        ' Zero and, further down, 1 are passed through as they are. Nothing in this method treats
        ' them differently from any other rating.
        getModelByName("J2").setPowerRating(0)
        getModelByName("J3").setPowerRating(8400)
        getModelByName("J3-94").setPowerRating(8400)
        getModelByName("J4").setPowerRating(32000)
        getModelByName("J5 Evtetix").setPowerRating(8400)
        getModelByName("J6").setPowerRating(11200) 'Se puede aumentar mas esta potencia
        getModelByName("J7-95").setPowerRating(4200)
        getModelByName("J8").setPowerRating(7000)


        getModelByName("SBH10").setPowerRating(1300)
        getModelByName("SBH20").setPowerRating(600)
        getModelByName("SBH20LF").setPowerRating(700)
        getModelByName("SBH20FF").setPowerRating(760)

        getModelByName("OS63").setPowerRating(800)
        getModelByName("OS80").setPowerRating(400)
        getModelByName("OS90").setPowerRating(1)
        getModelByName("OS100").setPowerRating(1)
        getModelByName("OS115").setPowerRating(1)

        getModelByName("OS12CX").setPowerRating(300)
        getModelByName("OS15CX").setPowerRating(500)
        getModelByName("GO2 8CX").setPowerRating(320)

        getModelByName("CUBE").setPowerRating(200)
        getModelByName("FLX12").setPowerRating(300)

        getModelByName("SM60F").setPowerRating(800)
        getModelByName("SM60M").setPowerRating(250)
        getModelByName("SM80").setPowerRating(400)
        getModelByName("SM80F").setPowerRating(3400)
        getModelByName("SM90").setPowerRating(300)
        getModelByName("SM100").setPowerRating(300)
        getModelByName("SM100B").setPowerRating(800)
        getModelByName("SM100F").setPowerRating(800)
        getModelByName("SM96").setPowerRating(800)

        getModelByName("GH60").setPowerRating(1400)
        getModelByName("TH50").setPowerRating(1000)
        getModelByName("THMini 15").setPowerRating(1000)
        getModelByName("TH115").setPowerRating(1000)
        getModelByName("TH118XL").setPowerRating(1700)
        getModelByName("TH118").setPowerRating(1700)
        getModelByName("TH812").setPowerRating(8000)
        getModelByName("TH412").setPowerRating(4000)
        getModelByName("TH212 End").setPowerRating(1400)
        getModelByName("TH112").setPowerRating(400)
        ' The key is built by appending vbTab, so the lookup string ends in a tab character. The
        ' model must be registered under that same trailing tab for the match to succeed, unlike
        ' the plain "TH212 End" above.
        getModelByName("TH212 Side" & vbTab).setPowerRating(1400)
        getModelByName("TH MINI").setPowerRating(1000)

        getModelByName("DBH218").setPowerRating(3600)
        getModelByName("BC215").setPowerRating(3400)
        ' The X2 and X4 entries get the same 3400 as the single BC215. Nothing here scales the
        ' rating by the unit count in the name.
        getModelByName("BC215 X2").setPowerRating(3400)
        getModelByName("BC215 X4").setPowerRating(3400)
        getModelByName("BC412").setPowerRating(4000)
        getModelByName("BC415").setPowerRating(6800)
        getModelByName("BC218").setPowerRating(3400)
        getModelByName("BC418").setPowerRating(6800)
        getModelByName("Omni").setPowerRating(1000)


        getModelByName("CS30").setPowerRating(400)



        ' These are the last entries, so every rating is in place once this line and the next have
        ' run.
        getModelByName("TDS-215").setPowerRating(8000)
        getModelByName("TDS-415C").setPowerRating(8000)

    End Sub



End Class
