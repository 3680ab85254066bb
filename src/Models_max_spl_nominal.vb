' Part of Models. It holds one shared routine that looks up models by name with getModelByName and
' gives each a fixed maximum SPL value through setMaxSpl. The calls run top to bottom with no
' branch or loop. When a name appears more than once, the line order decides which call reaches
' that model last.
Partial Public Class Models

    ''' <summary>
    ''' Every name must already be findable by getModelByName. If a lookup returns Nothing, calling
    ''' setMaxSpl on it raises a NullReferenceException, and every line after it is skipped.
    ''' </summary>
    Shared Sub subePorotos()

        getModelByName("BC218").setMaxSpl(146.6)
        getModelByName("BC218").setMaxSpl(146.6)

        getModelByName("BC415").setMaxSpl(151)
        getModelByName("BC412").setMaxSpl(147)


        getModelByName("DBH218").setMaxSpl(145.3)

        getModelByName("TH MINI").setMaxSpl(133)
        getModelByName("TH212 Side").setMaxSpl(140.7)
        getModelByName("TH412").setMaxSpl(141.3)
        getModelByName("TH118").setMaxSpl(142)
        getModelByName("TH115").setMaxSpl(139)
        getModelByName("TH50").setMaxSpl(126.5)

        getModelByName("SM80").setMaxSpl(122)
        getModelByName("SM60M").setMaxSpl(119.3)
        getModelByName("OS115").setMaxSpl(130)
        getModelByName("SH DFA").setMaxSpl(109)
        getModelByName("SH25").setMaxSpl(131)
        getModelByName("SH60").setMaxSpl(127)

        getModelByName("J3-94").setMaxSpl(140.5)
        getModelByName("SH50 2").setMaxSpl(126)
        getModelByName("SH50 3").setMaxSpl(126.5)

        getModelByName("SH60 2").setMaxSpl(131)
        getModelByName("SH60 3").setMaxSpl(130)

        getModelByName("SH69 2").setMaxSpl(128)
        getModelByName("SH69 3").setMaxSpl(129)

        getModelByName("SH46 2").setMaxSpl(136)
        getModelByName("SH46 3").setMaxSpl(136)

        getModelByName("SH25 2").setMaxSpl(145)
        getModelByName("SH25 3").setMaxSpl(130)

        getModelByName("SM60_2").setMaxSpl(140)
        getModelByName("SM60_3").setMaxSpl(125.5)


        ' SH60, SH25 and SH DFA were also set above, so these calls run after those. For example,
        ' SH25 gets 131 first and 137 here, and SH DFA gets 109 and then 114.
        getModelByName("SH50").setMaxSpl(128)
        getModelByName("SH60").setMaxSpl(127)
        getModelByName("SH64").setMaxSpl(135)
        getModelByName("SH25").setMaxSpl(137)
        getModelByName("SH MICRO").setMaxSpl(114)
        getModelByName("SH DFA").setMaxSpl(114)

        getModelByName("J1").setMaxSpl(148)
        getModelByName("J2").setMaxSpl(138.5)
        getModelByName("J4").setMaxSpl(152.1)
        getModelByName("J5 Caleb").setMaxSpl(155)
        getModelByName("J6").setMaxSpl(147.9)


        getModelByName("SBH20LF").setMaxSpl(127.6)
        getModelByName("OS115").setMaxSpl(133)
        getModelByName("SM100").setMaxSpl(119)
        getModelByName("SM100B").setMaxSpl(122)
        getModelByName("SM60F").setMaxSpl(125)
        getModelByName("SM80").setMaxSpl(128)

        ' Each TH name here was also set in the TH block above, so these values are applied
        ' second. For example, TH118 receives 142 and then 137.
        getModelByName("TH50").setMaxSpl(124.5)
        getModelByName("TH115 MINI").setMaxSpl(129.6)
        getModelByName("TH115").setMaxSpl(134)
        getModelByName("TH118").setMaxSpl(137)
        getModelByName("TH812").setMaxSpl(143)
        getModelByName("TH412").setMaxSpl(135.3)
        getModelByName("TH112").setMaxSpl(130)
        getModelByName("TH212 End").setMaxSpl(136.2)
        getModelByName("TH212 Side").setMaxSpl(136.7)

        getModelByName("DBH218").setMaxSpl(141.3)

        getModelByName("BC412").setMaxSpl(140)
        getModelByName("BC415").setMaxSpl(147)
        getModelByName("BC218").setMaxSpl(141.6)
        getModelByName("BC418").setMaxSpl(148.1)


        ' These five names were each set earlier, and these are the last setMaxSpl calls they
        ' receive. SH25 2 goes from 145 to 151, and SM60_3 from 125.5 to 124.5.
        getModelByName("SH60 2").setMaxSpl(130)
        getModelByName("SH25 2").setMaxSpl(151)
        getModelByName("SH25 3").setMaxSpl(136)
        getModelByName("SM60_2").setMaxSpl(139)
        getModelByName("SM60_3").setMaxSpl(124.5)
    End Sub

End Class
