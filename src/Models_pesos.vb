Option Explicit On
Option Infer Off

Imports OpenTK
Imports OpenTK.Graphics.OpenGL

Partial Public Class Models

    ''' <summary>
    ''' Sets the weight of every catalogue model, so layout and rigging load totals are only
    ''' meaningful after this has run.
    ''' </summary>
    Public Shared Sub ingresarPesoDeTodosLosModelos()

        ' Figures are pound weights converted at 0.453592 kg per pound, e.g. 133 lb × 0.453592 =
        ' 60.327736 kg; new entries should use the same factor so totals stay consistent.
        getModelByName("SH50").setPesoKg(60.327736)


        ' Each name appears once in this method, so the calls are independent and their order does
        ' not change any model's final weight. For example, 127 lb × 0.453592 gives 57.606184.
        getModelByName("SH60").setPesoKg(57.606184)
        ' SM80F is given the same 97.52228 (215 lb), but as its own literal, so editing one does
        ' not update the other.
        getModelByName("SH96").setPesoKg(97.52228)
        getModelByName("SH96HO").setPesoKg(99.79024)
        getModelByName("SH64").setPesoKg(89.357624)
        getModelByName("SH46").setPesoKg(53.523856)
        getModelByName("SH95").setPesoKg(26.308336)
        getModelByName("SH95HO").setPesoKg(26.761928)
        getModelByName("SH69").setPesoKg(52.616672)
        getModelByName("SH25").setPesoKg(79.832192)
        getModelByName("SH62").setPesoKg(106.59412)
        getModelByName("SH75").setPesoKg(27.21552)
        getModelByName("SH MICRO").setPesoKg(10.432616)
        ' SH MICRO and SH MINI share 10.432616 (23 × 0.453592), as does GO2 8CX. Each is still
        ' written separately.
        getModelByName("SH MINI").setPesoKg(10.432616)
        getModelByName("SH DFA").setPesoKg(31.297848)
        getModelByName("SH110-4").setPesoKg(19.050864)
        getModelByName("SH110-16").setPesoKg(19.050864)
        getModelByName("TDH3").setPesoKg(19.504456)
        ' NANO is 4 lb (4 × 0.453592 = 1.814368).
        getModelByName("NANO").setPesoKg(1.814368)
        getModelByName("NANO-SUB").setPesoKg(2.721552)
        getModelByName("MINI180").setPesoKg(20.41164)
        getModelByName("SF1").setPesoKg(34.0194)
        ' J1's 326.58624 (720 lb) equals the BC215 X2 figure below, but the two are not linked.
        getModelByName("J1").setPesoKg(326.58624)
        getModelByName("J2").setPesoKg(272.1552)
        getModelByName("J3").setPesoKg(195.951744)
        getModelByName("J3-94").setPesoKg(199.58048)
        getModelByName("J4").setPesoKg(220.899304)
        ' J5 Caleb is the heaviest entry at 2000 lb (2000 × 0.453592 = 907.184), above BC215 X4's
        ' 653.17248.
        getModelByName("J5 Caleb").setPesoKg(907.184)
        getModelByName("J6").setPesoKg(226.796)
        getModelByName("J8").setPesoKg(217.72416)
        getModelByName("SBH10").setPesoKg(45.3592)
        getModelByName("SBH20").setPesoKg(27.21552)
        getModelByName("SBH20LF").setPesoKg(40.82328)
        getModelByName("SBH20FF").setPesoKg(20.865232)
        getModelByName("OS62").setPesoKg(43.09124)
        getModelByName("OS80").setPesoKg(23.133192)
        getModelByName("OS12CX").setPesoKg(18.14368)
        getModelByName("OS15CX").setPesoKg(29.937072)
        getModelByName("GO2 8CX").setPesoKg(10.432616)
        getModelByName("CUBE").setPesoKg(6.80388)
        getModelByName("FLX12").setPesoKg(18.14368)
        getModelByName("SM60F").setPesoKg(22.6796)
        getModelByName("SM60M").setPesoKg(20.41164)
        getModelByName("SM80").setPesoKg(29.48348)
        getModelByName("SM80F").setPesoKg(97.52228)
        getModelByName("SM90").setPesoKg(24.94756)
        getModelByName("SM100").setPesoKg(20.41164)
        getModelByName("SM100B").setPesoKg(61.23492)
        getModelByName("SM100F").setPesoKg(55.338224)
        getModelByName("SM96").setPesoKg(33.112216)
        getModelByName("GH60").setPesoKg(90.264808)

        ' TH50, THMini 15, TH MINI and SBH10 are all 100 lb (100 × 0.453592 = 45.3592).
        getModelByName("TH50").setPesoKg(45.3592)
        getModelByName("THMini 15").setPesoKg(45.3592)
        getModelByName("TH115").setPesoKg(68.945984)
        getModelByName("TH118XL").setPesoKg(83.91452)
        getModelByName("TH118").setPesoKg(72.57472)
        ' TH812 is 584 lb (584 × 0.453592 = 264.897728).
        getModelByName("TH812").setPesoKg(264.897728)
        getModelByName("TH412").setPesoKg(161.932344)
        ' TH212 End, TH112 and TH212 Side all use 142 lb (64.410064). The End and Side names are
        ' separate models that need the same value set twice.
        getModelByName("TH212 End").setPesoKg(64.410064)
        getModelByName("TH112").setPesoKg(64.410064)

        getModelByName("TH212 Side").setPesoKg(64.410064)

        getModelByName("TH MINI").setPesoKg(45.3592)

        ' DBH218 and BC412 both use 277 lb (125.644984).
        getModelByName("DBH218").setPesoKg(125.644984)

        getModelByName("BC215").setPesoKg(163.29312)

        ' The stacked variants are multiples of BC215: 2 × 163.29312 = 326.58624 and 4 × 163.29312
        ' = 653.17248, so a change to one means changing all three.
        getModelByName("BC215 X2").setPesoKg(326.58624)

        getModelByName("BC215 X4").setPesoKg(653.17248)
        getModelByName("BC412").setPesoKg(125.644984)
        ' BC415 matches J6 at 500 lb (226.796).
        getModelByName("BC415").setPesoKg(226.796)
        getModelByName("BC218").setPesoKg(231.785512)
        ' This is exactly 2 × the BC218 figure (2 × 231.785512 = 463.571024).
        getModelByName("BC418").setPesoKg(463.571024)


        ' Omni is set to exactly one pound's worth of kilograms, the smallest weight in the list.
        getModelByName("Omni").setPesoKg(0.453592)

        ' These two are whole kilograms, not multiples of 0.453592 like the entries above.
        getModelByName("TDS-215").setPesoKg(68)
        getModelByName("TDS-415C").setPesoKg(172)

    End Sub

End Class
