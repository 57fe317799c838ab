Option Compare Text

Partial Public Class clsChemical


    ''' <summary>
    ''' Returns True when this line's UNNum and PKGroup pair appears in the list for the current
    ''' Shipment mode under RegType 1. Every other mode, RegType or pair returns False; for example,
    ''' ModeNum 6 with RegType 2 returns False for any pair. The file uses Option Compare Text, so
    ''' each = test below ignores case: "un1986" with "ii" matches like "UN1986" with "II". Other
    ''' spellings never match, such as "UN 1986", "1986", " II" or a group written as "2".
    ''' </summary>
    Public Function UPSSpecial() As Boolean

        ' The result only moves from False to True below. No check resets it and nothing exits
        ' early, so the order of the checks has no effect and a repeated pair changes nothing. A
        ' new entry can go anywhere in the block for its mode. A UNNum or PKGroup that is Nothing
        ' compares as an empty string in VB, matches no entry, and leaves this False.
        UPSSpecial = False

        ' Both conditions must hold, and VB's And evaluates both sides even when the first is
        ' False. ModeNum 6 with RegType 0, or ModeNum 5 with RegType 1, skips this whole block and
        ' leaves the result False. The mode 7 block below needs a different ModeNum, so one call
        ' can match entries from one list only. A pair wanted under both modes, such as UN2333
        ' with II, has to be written in both blocks.
        If Shipment.ModeNum = 6 And Shipment.RegType = 1 Then

            ' Each test needs both the number and the group to match. A number listed with only
            ' some groups is not special in the others: UN1093 qualifies only in group I, so
            ' UN1093 group II returns False.
            If (UNNum = "UN1093" And PKGroup = "I") Then UPSSpecial = True

            If (UNNum = "UN1986" And PKGroup = "I") Or (UNNum = "UN1986" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN1988" And PKGroup = "I") Or (UNNum = "UN1988" And PKGroup = "II") Then UPSSpecial = True

            ' This pair is listed identically under mode 7. Switching a shipment between modes 6
            ' and 7 leaves the result for UN2333 group II unchanged.
            If (UNNum = "UN2333" And PKGroup = "II") Then UPSSpecial = True

            ' UN1099 and UN1100 on the next test appear only in this block. Under mode 7 they
            ' return False in every group.
            If (UNNum = "UN1099" And PKGroup = "I") Then UPSSpecial = True

            If (UNNum = "UN1100" And PKGroup = "I") Then UPSSpecial = True

            If (UNNum = "UN2335" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2336" And PKGroup = "I") Then UPSSpecial = True

            If (UNNum = "UN1545" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN1395" And PKGroup = "II") Or (UNNum = "UN1395" And PKGroup = "III") Then UPSSpecial = True

            If (UNNum = "UN1397" And PKGroup = "I") Then UPSSpecial = True

            ' Only group II is accepted for UN2817 here, while mode 7 also takes group III.
            If (UNNum = "UN2817" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2818" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2683" And PKGroup = "II") Then UPSSpecial = True

            ' UN2017 has no test in the mode 7 block, so it is True only in mode 6.
            If (UNNum = "UN2017" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN1732" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2760" And PKGroup = "I") Or (UNNum = "UN2760" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2993" And PKGroup = "I") Or (UNNum = "UN2993" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN1571" And PKGroup = "I") Then UPSSpecial = True

            If (UNNum = "UN2719" And PKGroup = "II") Then UPSSpecial = True

            ' This test and the UN2741 and UN1446 to UN1449 tests that follow are all mode 6 only.
            ' None of these numbers is tested in the mode 7 block.
            If (UNNum = "UN1445" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2741" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN1446" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN1447" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN1448" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN1449" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN1737" And PKGroup = "II") Then UPSSpecial = True

            ' UN1738 group II is tested here and again on the next test. To stop this pair from
            ' qualifying, both tests must be removed, because either one alone still sets True.
            If (UNNum = "UN1738" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN1738" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2464" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN1567" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2782" And PKGroup = "I") Or (UNNum = "UN2782" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN3015" And PKGroup = "I") Or (UNNum = "UN3015" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2411" And PKGroup = "II") Then UPSSpecial = True

            ' UN1360 appears only in this block.
            If (UNNum = "UN1360" And PKGroup = "I") Then UPSSpecial = True

            If (UNNum = "UN2758" And PKGroup = "I") Or (UNNum = "UN2758" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2991" And PKGroup = "I") Or (UNNum = "UN2991" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN1751" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN1750" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2742" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN3277" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2745" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2354" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN3361" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN3362" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2776" And PKGroup = "I") Or (UNNum = "UN2776" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN3009" And PKGroup = "I") Or (UNNum = "UN3009" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2922" And PKGroup = "I") Or (UNNum = "UN2922" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN3094" And PKGroup = "I") Or (UNNum = "UN3094" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2923" And PKGroup = "I") Or (UNNum = "UN2923" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN3096" And PKGroup = "I") Or (UNNum = "UN3096" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN3024" And PKGroup = "I") Or (UNNum = "UN3024" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN3025" And PKGroup = "I") Or (UNNum = "UN3025" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2076" And PKGroup = "II") Or (UNNum = "UN2076" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2022" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN1761" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2744" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2603" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2359" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2360" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN1916" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2249" And PKGroup = "I") Then UPSSpecial = True

            If (UNNum = "UN2267" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2378" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN1320" And PKGroup = "I") Then UPSSpecial = True

            If (UNNum = "UN1321" And PKGroup = "I") Then UPSSpecial = True

            ' UN2558, UN1603 and UN2983 appear only in this block.
            If (UNNum = "UN2558" And PKGroup = "I") Then UPSSpecial = True

            If (UNNum = "UN2023" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN1603" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN1181" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN1184" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2983" And PKGroup = "I") Then UPSSpecial = True

            If (UNNum = "UN2748" And PKGroup = "II") Then UPSSpecial = True

            ' UN1408 is accepted in group III only, and the mode 7 block has the same test.
            If (UNNum = "UN1408" And PKGroup = "III") Then UPSSpecial = True

            If (UNNum = "UN3286" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN1992" And PKGroup = "I") Or (UNNum = "UN1992" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN3179" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2926" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN1199" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2622" And PKGroup = "II") Then UPSSpecial = True

            ' UN2030 takes group II here and only group III under mode 7. The two lists share no
            ' group for this number.
            If (UNNum = "UN2030" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN1790" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2284" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2478" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN3080" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2285" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN1411" And PKGroup = "I") Then UPSSpecial = True

            If (UNNum = "UN1419" And PKGroup = "I") Then UPSSpecial = True

            If (UNNum = "UN2011" And PKGroup = "I") Then UPSSpecial = True

            If (UNNum = "UN3248" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN1228" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN3071" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2778" And PKGroup = "I") Or (UNNum = "UN2778" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN3011" And PKGroup = "I") Or (UNNum = "UN3011" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2396" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2295" And PKGroup = "I") Then UPSSpecial = True

            If (UNNum = "UN1928" And PKGroup = "I") Then UPSSpecial = True

            If (UNNum = "UN1649" And PKGroup = "I") Then UPSSpecial = True

            If (UNNum = "UN3273" And PKGroup = "I") Or (UNNum = "UN3273" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN3275" And PKGroup = "I") Or (UNNum = "UN3275" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2762" And PKGroup = "I") Or (UNNum = "UN2762" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2995" And PKGroup = "I") Or (UNNum = "UN2995" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN3279" And PKGroup = "I") Or (UNNum = "UN3279" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2784" And PKGroup = "I") Or (UNNum = "UN2784" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN3017" And PKGroup = "I") Or (UNNum = "UN3017" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2787" And PKGroup = "I") Or (UNNum = "UN2787" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN3019" And PKGroup = "I") Or (UNNum = "UN3019" And PKGroup = "II") Then UPSSpecial = True

            ' UN3099 and UN3087 on the next test appear only in this block.
            If (UNNum = "UN3099" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN3087" And PKGroup = "I") Or (UNNum = "UN3087" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN3021" And PKGroup = "I") Or (UNNum = "UN3021" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2903" And PKGroup = "I") Or (UNNum = "UN2903" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN3346" And PKGroup = "I") Or (UNNum = "UN3346" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN3347" And PKGroup = "I") Or (UNNum = "UN3347" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2746" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN1340" And PKGroup = "II") Then UPSSpecial = True

            ' UN1811 group II is tested here and again on the next test. Removing the pair needs
            ' both tests gone. The mode 7 block repeats the same double test.
            If (UNNum = "UN1811" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN1811" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2012" And PKGroup = "I") Then UPSSpecial = True

            If (UNNum = "UN2404" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2611" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN3350" And PKGroup = "I") Or (UNNum = "UN3350" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN3351" And PKGroup = "I") Or (UNNum = "UN3351" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2879" And PKGroup = "I") Then UPSSpecial = True

            If (UNNum = "UN1348" And PKGroup = "I") Then UPSSpecial = True

            If (UNNum = "UN1432" And PKGroup = "I") Then UPSSpecial = True

            If (UNNum = "UN1433" And PKGroup = "I") Then UPSSpecial = True

            If (UNNum = "UN2013" And PKGroup = "I") Then UPSSpecial = True

            If (UNNum = "UN2780" And PKGroup = "I") Or (UNNum = "UN2780" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN3013" And PKGroup = "I") Or (UNNum = "UN3013" And PKGroup = "II") Then UPSSpecial = True

            ' UN1700, UN2573 and UN2727 appear only under mode 6.
            If (UNNum = "UN1700" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2573" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2727" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2772" And PKGroup = "I") Or (UNNum = "UN2772" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN3005" And PKGroup = "I") Or (UNNum = "UN3005" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN3289" And PKGroup = "I") Or (UNNum = "UN3289" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2927" And PKGroup = "I") Or (UNNum = "UN2927" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2929" And PKGroup = "I") Or (UNNum = "UN2929" And PKGroup = "II") Then UPSSpecial = True

            ' UN3122 has no mode 7 test. The next test's UN3123 keeps only group II under mode 7.
            If (UNNum = "UN3122" And PKGroup = "I") Or (UNNum = "UN3122" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN3123" And PKGroup = "I") Or (UNNum = "UN3123" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN3290" And PKGroup = "I") Or (UNNum = "UN3290" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2928" And PKGroup = "I") Or (UNNum = "UN2928" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2930" And PKGroup = "I") Or (UNNum = "UN2930" And PKGroup = "II") Then UPSSpecial = True

            ' UN3086 appears only in this block.
            If (UNNum = "UN3086" And PKGroup = "I") Or (UNNum = "UN3086" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN3125" And PKGroup = "I") Or (UNNum = "UN3125" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2764" And PKGroup = "I") Then UPSSpecial = True

            If (UNNum = "UN2764" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2997" And PKGroup = "I") Or (UNNum = "UN2997" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2589" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN3073" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN3129" And PKGroup = "I") Or (UNNum = "UN3129" And PKGroup = "II") Or (UNNum = "UN3129" And PKGroup = "III") Then UPSSpecial = True

            If (UNNum = "UN3130" And PKGroup = "I") Or (UNNum = "UN3130" And PKGroup = "II") Or (UNNum = "UN3130" And PKGroup = "III") Then UPSSpecial = True

            If (UNNum = "UN3131" And PKGroup = "I") Or (UNNum = "UN3131" And PKGroup = "II") Or (UNNum = "UN3131" And PKGroup = "III") Then UPSSpecial = True

            If (UNNum = "UN3132" And PKGroup = "I") Or (UNNum = "UN3132" And PKGroup = "II") Or (UNNum = "UN3132" And PKGroup = "III") Then UPSSpecial = True

            If (UNNum = "UN3134" And PKGroup = "I") Or (UNNum = "UN3134" And PKGroup = "II") Or (UNNum = "UN3134" And PKGroup = "III") Then UPSSpecial = True

            If (UNNum = "UN1714" And PKGroup = "I") Then UPSSpecial = True

        End If

        ' The same rules as the mode 6 block apply here. Many pairs repeat from mode 6, but the
        ' group sets often differ. Each number found only in this block is listed with group III
        ' alone: UN2074, UN2505, UN1550, UN1551, UN1884, UN1888, UN2841, UN2872, UN2525, UN3293,
        ' UN2299, UN2533, UN2310, UN1812, UN2785 and UN2831.
        If Shipment.ModeNum = 7 And Shipment.RegType = 1 Then

            ' UN2074 group III is True here, but the same pair returns False when ModeNum is 6.
            If (UNNum = "UN2074" And PKGroup = "III") Then UPSSpecial = True

            If (UNNum = "UN1986" And PKGroup = "II") Or (UNNum = "UN1986" And PKGroup = "III") Then UPSSpecial = True

            If (UNNum = "UN1988" And PKGroup = "II") Or (UNNum = "UN1988" And PKGroup = "III") Then UPSSpecial = True

            If (UNNum = "UN2333" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2335" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN1395" And PKGroup = "II") Or (UNNum = "UN1395" And PKGroup = "III") Then UPSSpecial = True

            ' UN2505 and later UN1550 and UN1551 exist only in this block, in group III.
            If (UNNum = "UN2505" And PKGroup = "III") Then UPSSpecial = True

            If (UNNum = "UN2817" And PKGroup = "II") Or (UNNum = "UN2817" And PKGroup = "III") Then UPSSpecial = True

            If (UNNum = "UN2818" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2683" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN1550" And PKGroup = "III") Then UPSSpecial = True

            If (UNNum = "UN1551" And PKGroup = "III") Then UPSSpecial = True

            ' Only group II is accepted for UN2760 under mode 7. Group I, which mode 6 accepts,
            ' returns False here.
            If (UNNum = "UN2760" And PKGroup = "II") Then UPSSpecial = True

            ' UN2993 qualifies here in all three groups, while the mode 6 list stops at group II.
            ' So UN2993 group III turns True only under mode 7.
            If (UNNum = "UN2993" And PKGroup = "I") Or (UNNum = "UN2993" And PKGroup = "II") Or (UNNum = "UN2993" And PKGroup = "III") Then UPSSpecial = True

            If (UNNum = "UN1884" And PKGroup = "III") Then UPSSpecial = True

            If (UNNum = "UN1737" And PKGroup = "II") Then UPSSpecial = True

            ' This UN1738 test repeats on the next one. Both must go to remove the pair from the
            ' mode 7 list.
            If (UNNum = "UN1738" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN1738" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN1567" And PKGroup = "II") Then UPSSpecial = True

            ' UN2782 group I, accepted under mode 6, returns False here.
            If (UNNum = "UN2782" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN3015" And PKGroup = "I") Or (UNNum = "UN3015" And PKGroup = "II") Or (UNNum = "UN3015" And PKGroup = "III") Then UPSSpecial = True

            If (UNNum = "UN2411" And PKGroup = "II") Then UPSSpecial = True

            ' UN2758 narrows to group II here, while UN2991 on the next test widens to all three
            ' groups.
            If (UNNum = "UN2758" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2991" And PKGroup = "I") Or (UNNum = "UN2991" And PKGroup = "II") Or (UNNum = "UN2991" And PKGroup = "III") Then UPSSpecial = True

            If (UNNum = "UN1751" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN1750" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN1888" And PKGroup = "III") Then UPSSpecial = True

            If (UNNum = "UN2742" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN3277" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2745" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2354" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN3361" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN3362" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2776" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN3009" And PKGroup = "I") Or (UNNum = "UN3009" And PKGroup = "II") Or (UNNum = "UN3009" And PKGroup = "III") Then UPSSpecial = True

            If (UNNum = "UN2922" And PKGroup = "I") Or (UNNum = "UN2922" And PKGroup = "II") Or (UNNum = "UN2922" And PKGroup = "III") Then UPSSpecial = True

            ' UN3094 and UN3024 keep only group II under mode 7.
            If (UNNum = "UN3094" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2923" And PKGroup = "I") Or (UNNum = "UN2923" And PKGroup = "II") Or (UNNum = "UN2923" And PKGroup = "III") Then UPSSpecial = True

            If (UNNum = "UN3096" And PKGroup = "I") Or (UNNum = "UN3096" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN3024" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN3025" And PKGroup = "I") Or (UNNum = "UN3025" And PKGroup = "II") Or (UNNum = "UN3025" And PKGroup = "III") Then UPSSpecial = True

            If (UNNum = "UN2076" And PKGroup = "II") Or (UNNum = "UN2076" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2022" And PKGroup = "II") Then UPSSpecial = True

            ' UN1761 adds group III under mode 7. Mode 6 accepts group II only.
            If (UNNum = "UN1761" And PKGroup = "II") Or (UNNum = "UN1761" And PKGroup = "III") Then UPSSpecial = True

            If (UNNum = "UN2744" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2603" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2841" And PKGroup = "III") Then UPSSpecial = True

            If (UNNum = "UN2359" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2360" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN1916" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2872" And PKGroup = "III") Then UPSSpecial = True

            If (UNNum = "UN2267" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2378" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN1320" And PKGroup = "I") Then UPSSpecial = True

            If (UNNum = "UN1321" And PKGroup = "I") Then UPSSpecial = True

            If (UNNum = "UN2023" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN1181" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2525" And PKGroup = "III") Then UPSSpecial = True

            If (UNNum = "UN1184" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2748" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN1408" And PKGroup = "III") Then UPSSpecial = True

            If (UNNum = "UN3286" And PKGroup = "II") Then UPSSpecial = True

            ' UN1992 takes II and III here, so group I, accepted under mode 6, returns False.
            If (UNNum = "UN1992" And PKGroup = "II") Or (UNNum = "UN1992" And PKGroup = "III") Then UPSSpecial = True

            ' UN3179 and UN2926 on the next test add group III under mode 7. Mode 6 accepts only
            ' group II for both.
            If (UNNum = "UN3179" And PKGroup = "II") Or (UNNum = "UN3179" And PKGroup = "III") Then UPSSpecial = True

            If (UNNum = "UN2926" And PKGroup = "II") Or (UNNum = "UN2926" And PKGroup = "III") Then UPSSpecial = True

            If (UNNum = "UN1199" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2622" And PKGroup = "II") Then UPSSpecial = True

            ' UN2030 group III is accepted only here. Group II, accepted under mode 6, returns
            ' False under mode 7.
            If (UNNum = "UN2030" And PKGroup = "III") Then UPSSpecial = True

            If (UNNum = "UN3293" And PKGroup = "III") Then UPSSpecial = True

            If (UNNum = "UN1790" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2284" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2478" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN3080" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2285" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN3248" And PKGroup = "II") Then UPSSpecial = True

            ' With the line above, this covers groups II and III for UN3248 under mode 7. Mode 6
            ' accepts only group II for it.
            If (UNNum = "UN3248" And PKGroup = "III") Then UPSSpecial = True

            ' UN1228 qualifies only in group II under mode 6 and only in group III here. The two
            ' lists share no group for this number.
            If (UNNum = "UN1228" And PKGroup = "III") Then UPSSpecial = True

            If (UNNum = "UN3071" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2778" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN3011" And PKGroup = "I") Or (UNNum = "UN3011" And PKGroup = "II") Or (UNNum = "UN3011" And PKGroup = "III") Then UPSSpecial = True

            If (UNNum = "UN2396" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2295" And PKGroup = "I") Then UPSSpecial = True

            If (UNNum = "UN2299" And PKGroup = "III") Then UPSSpecial = True

            If (UNNum = "UN2533" And PKGroup = "III") Then UPSSpecial = True

            If (UNNum = "UN3273" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN3275" And PKGroup = "I") Or (UNNum = "UN3275" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2762" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2995" And PKGroup = "I") Or (UNNum = "UN2995" And PKGroup = "II") Or (UNNum = "UN2995" And PKGroup = "III") Then UPSSpecial = True

            If (UNNum = "UN3279" And PKGroup = "I") Or (UNNum = "UN3279" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2784" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN3017" And PKGroup = "I") Or (UNNum = "UN3017" And PKGroup = "II") Or (UNNum = "UN3017" And PKGroup = "III") Then UPSSpecial = True

            If (UNNum = "UN2787" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN3019" And PKGroup = "I") Or (UNNum = "UN3019" And PKGroup = "II") Or (UNNum = "UN3019" And PKGroup = "III") Then UPSSpecial = True

            If (UNNum = "UN2310" And PKGroup = "III") Then UPSSpecial = True

            If (UNNum = "UN3021" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2903" And PKGroup = "I") Or (UNNum = "UN2903" And PKGroup = "II") Or (UNNum = "UN2903" And PKGroup = "III") Then UPSSpecial = True

            If (UNNum = "UN3346" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN3347" And PKGroup = "I") Or (UNNum = "UN3347" And PKGroup = "II") Or (UNNum = "UN3347" And PKGroup = "III") Then UPSSpecial = True

            If (UNNum = "UN2746" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN1340" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN1812" And PKGroup = "III") Then UPSSpecial = True

            ' This UN1811 test repeats on the next one. Both must be removed to drop the pair
            ' under mode 7.
            If (UNNum = "UN1811" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN1811" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2611" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN3350" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN3351" And PKGroup = "I") Or (UNNum = "UN3351" And PKGroup = "II") Or (UNNum = "UN3351" And PKGroup = "III") Then UPSSpecial = True

            If (UNNum = "UN2879" And PKGroup = "I") Then UPSSpecial = True

            If (UNNum = "UN1348" And PKGroup = "I") Then UPSSpecial = True

            If (UNNum = "UN2780" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN3013" And PKGroup = "I") Or (UNNum = "UN3013" And PKGroup = "II") Or (UNNum = "UN3013" And PKGroup = "III") Then UPSSpecial = True

            If (UNNum = "UN2785" And PKGroup = "III") Then UPSSpecial = True

            If (UNNum = "UN2772" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN3005" And PKGroup = "I") Or (UNNum = "UN3005" And PKGroup = "II") Or (UNNum = "UN3005" And PKGroup = "III") Then UPSSpecial = True

            If (UNNum = "UN3289" And PKGroup = "I") Or (UNNum = "UN3289" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2927" And PKGroup = "I") Or (UNNum = "UN2927" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2929" And PKGroup = "I") Or (UNNum = "UN2929" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN3123" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN3290" And PKGroup = "I") Or (UNNum = "UN3290" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2928" And PKGroup = "I") Or (UNNum = "UN2928" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2930" And PKGroup = "I") Or (UNNum = "UN2930" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN3125" And PKGroup = "I") Or (UNNum = "UN3125" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2764" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN2997" And PKGroup = "I") Or (UNNum = "UN2997" And PKGroup = "II") Or (UNNum = "UN2997" And PKGroup = "III") Then UPSSpecial = True

            If (UNNum = "UN2831" And PKGroup = "III") Then UPSSpecial = True

            If (UNNum = "UN2589" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN3073" And PKGroup = "II") Then UPSSpecial = True

            If (UNNum = "UN3129" And PKGroup = "II") Or (UNNum = "UN3129" And PKGroup = "III") Then UPSSpecial = True

            If (UNNum = "UN3130" And PKGroup = "II") Or (UNNum = "UN3130" And PKGroup = "III") Then UPSSpecial = True

            If (UNNum = "UN3131" And PKGroup = "II") Or (UNNum = "UN3131" And PKGroup = "III") Then UPSSpecial = True

            If (UNNum = "UN3132" And PKGroup = "II") Or (UNNum = "UN3132" And PKGroup = "III") Then UPSSpecial = True

            ' This is the last test. After the block, the function returns whatever value the
            ' tests above left, which is False when nothing matched.
            If (UNNum = "UN3134" And PKGroup = "II") Or (UNNum = "UN3134" And PKGroup = "III") Then UPSSpecial = True

        End If

    End Function

End Class
