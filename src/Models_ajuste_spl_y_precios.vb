Partial Public Class Models

    ''' <summary>
    ''' Lowers or raises the stored maximum SPL of speaker models 1 to 65, each by its own fixed
    ''' offset, read from and written back to the same entry. Each step is relative to the current
    ''' value, so a second call applies every offset again, e.g. model 4 going 120 to 106 and then
    ''' to 92. The steps never touch a shared entry, so their order does not change the result.
    ''' Entries outside 1 to 65 are left as they are.
    ''' </summary>
    Public Shared Sub bajonDePorotos()
        ' Entries 1 to 65 must already exist and hold models before this runs. If one is missing,
        ' the call throws at that step, and the entries before it keep their new values.
        speakerModel(1).setMaxSpl(speakerModel(1).getMaxSpl - 1)
        speakerModel(2).setMaxSpl(speakerModel(2).getMaxSpl - 10)
        speakerModel(3).setMaxSpl(speakerModel(3).getMaxSpl - 10)
        speakerModel(4).setMaxSpl(speakerModel(4).getMaxSpl - 14)
        speakerModel(5).setMaxSpl(speakerModel(5).getMaxSpl - 10)
        speakerModel(6).setMaxSpl(speakerModel(6).getMaxSpl - 12)
        speakerModel(7).setMaxSpl(speakerModel(7).getMaxSpl - 11)
        speakerModel(8).setMaxSpl(speakerModel(8).getMaxSpl - 8)
        speakerModel(9).setMaxSpl(speakerModel(9).getMaxSpl - 10)
        speakerModel(10).setMaxSpl(speakerModel(10).getMaxSpl - 6)
        speakerModel(11).setMaxSpl(speakerModel(11).getMaxSpl - 10)
        speakerModel(12).setMaxSpl(speakerModel(12).getMaxSpl - 1)
        speakerModel(13).setMaxSpl(speakerModel(13).getMaxSpl - 15)
        speakerModel(14).setMaxSpl(speakerModel(14).getMaxSpl - 12)
        speakerModel(15).setMaxSpl(speakerModel(15).getMaxSpl - 9)
        speakerModel(16).setMaxSpl(speakerModel(16).getMaxSpl - 13)
        speakerModel(17).setMaxSpl(speakerModel(17).getMaxSpl - 13)
        ' Subtracts 5 and then 1, a net drop of 6. With a value of 100, the setter receives 94.
        speakerModel(18).setMaxSpl(speakerModel(18).getMaxSpl - 5 - 1)
        speakerModel(19).setMaxSpl(speakerModel(19).getMaxSpl - 7)
        speakerModel(20).setMaxSpl(speakerModel(20).getMaxSpl - 7)
        speakerModel(21).setMaxSpl(speakerModel(21).getMaxSpl - 9)
        speakerModel(22).setMaxSpl(speakerModel(22).getMaxSpl - 8)
        speakerModel(23).setMaxSpl(speakerModel(23).getMaxSpl - 10)
        speakerModel(24).setMaxSpl(speakerModel(24).getMaxSpl - 8)
        speakerModel(25).setMaxSpl(speakerModel(25).getMaxSpl - 11)
        speakerModel(26).setMaxSpl(speakerModel(26).getMaxSpl - 10)
        speakerModel(27).setMaxSpl(speakerModel(27).getMaxSpl - 9)
        speakerModel(28).setMaxSpl(speakerModel(28).getMaxSpl - 2)
        speakerModel(29).setMaxSpl(speakerModel(29).getMaxSpl - 7)
        speakerModel(30).setMaxSpl(speakerModel(30).getMaxSpl - 10)
        speakerModel(31).setMaxSpl(speakerModel(31).getMaxSpl - 6)
        speakerModel(32).setMaxSpl(speakerModel(32).getMaxSpl - 11)
        speakerModel(33).setMaxSpl(speakerModel(33).getMaxSpl - 12)
        speakerModel(34).setMaxSpl(speakerModel(34).getMaxSpl - 12)
        speakerModel(35).setMaxSpl(speakerModel(35).getMaxSpl - 8)
        speakerModel(36).setMaxSpl(speakerModel(36).getMaxSpl - 11)
        ' Model 37 takes the second-largest drop in the list, 16. Only model 63 drops more, by 17.
        speakerModel(37).setMaxSpl(speakerModel(37).getMaxSpl - 16)
        speakerModel(38).setMaxSpl(speakerModel(38).getMaxSpl - 10)
        speakerModel(39).setMaxSpl(speakerModel(39).getMaxSpl - 10)
        speakerModel(40).setMaxSpl(speakerModel(40).getMaxSpl - 1)
        speakerModel(41).setMaxSpl(speakerModel(41).getMaxSpl - 1)
        speakerModel(42).setMaxSpl(speakerModel(42).getMaxSpl - 10)
        speakerModel(43).setMaxSpl(speakerModel(43).getMaxSpl - 10)
        speakerModel(44).setMaxSpl(speakerModel(44).getMaxSpl - 12)
        speakerModel(45).setMaxSpl(speakerModel(45).getMaxSpl - 12)
        speakerModel(46).setMaxSpl(speakerModel(46).getMaxSpl - 6)
        speakerModel(47).setMaxSpl(speakerModel(47).getMaxSpl - 6)
        speakerModel(48).setMaxSpl(speakerModel(48).getMaxSpl - 11)
        speakerModel(49).setMaxSpl(speakerModel(49).getMaxSpl - 11)
        speakerModel(50).setMaxSpl(speakerModel(50).getMaxSpl - 10)
        speakerModel(51).setMaxSpl(speakerModel(51).getMaxSpl - 2)
        speakerModel(52).setMaxSpl(speakerModel(52).getMaxSpl - 4)
        speakerModel(53).setMaxSpl(speakerModel(53).getMaxSpl - 10)
        speakerModel(54).setMaxSpl(speakerModel(54).getMaxSpl - 7)
        speakerModel(55).setMaxSpl(speakerModel(55).getMaxSpl - 10)
        ' Model 56 is the only entry whose value goes up, by 2. Every other offset is subtracted.
        speakerModel(56).setMaxSpl(speakerModel(56).getMaxSpl + 2)
        speakerModel(57).setMaxSpl(speakerModel(57).getMaxSpl - 11)
        speakerModel(58).setMaxSpl(speakerModel(58).getMaxSpl - 11)
        speakerModel(59).setMaxSpl(speakerModel(59).getMaxSpl - 4)
        speakerModel(60).setMaxSpl(speakerModel(60).getMaxSpl - 4)
        speakerModel(61).setMaxSpl(speakerModel(61).getMaxSpl - 7)
        speakerModel(62).setMaxSpl(speakerModel(62).getMaxSpl - 5)
        speakerModel(63).setMaxSpl(speakerModel(63).getMaxSpl - 17)
        speakerModel(64).setMaxSpl(speakerModel(64).getMaxSpl - 12)
        ' Model 65 is the last entry adjusted. Any model added after it keeps its value unchanged
        ' unless a line is added here.
        speakerModel(65).setMaxSpl(speakerModel(65).getMaxSpl - 10)
    End Sub

    ''' <summary>
    ''' Has no body, so a call changes no model's data.
    ''' </summary>
    Public Shared Sub ingresarPrecios()
    End Sub
End Class
