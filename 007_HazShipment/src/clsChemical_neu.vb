' Decides whether a chemical's UNNum and PKGroup pair is on one of two fixed whitelists, with the
' list picked by the shipment's ModeNum and RegType. UPSSpecial starts from False and runs two
' independent gates, one for ModeNum 6 and one for ModeNum 7, both needing RegType 1. Each gate
' that passes replaces the result with an exact match of the current UNNum and PKGroup against its
' list. The method reads shared Shipment state and the chemical's own fields but writes nothing,
' so callers can ask for it at any time and in any order once those values are set.
Partial Public Class clsChemical
    ''' <summary>
    ''' Returns True only when the shipment passes one of the two gates and the exact UNNum and
    ''' PKGroup pair appears in that gate's list; every other case returns False. The result is set
    ''' by assigning to the function name, the older Visual Basic style, so whatever value is
    ''' assigned last is returned when End Function is reached. Because the decision depends on both
    ''' the mode and the group, one UN number can give different answers. For example, "UN1986" with
    ''' "I" is True under ModeNum 6 but False under ModeNum 7, and "UN1986" with "III" is the
    ''' reverse.
    ''' </summary>
    Function UPSSpecial() As Boolean
        ' The default matters because neither If block has an Else branch. When ModeNum is neither
        ' 6 nor 7, or RegType is anything other than 1, no later assignment runs and the function
        ' returns this False. For example, ModeNum 6 with RegType 2 gives False even for "UN1093"
        ' with "I", which is on the ModeNum 6 list.
        UPSSpecial = False
        ' First gate: both conditions must hold before the ModeNum 6 list is consulted. Visual
        ' Basic's And does not short-circuit, unlike AndAlso, so both properties are read on every
        ' call. When the gate fails, the result stays at the False set above, and the ModeNum 7
        ' gate below is still checked on its own.
        If Shipment.ModeNum = 6 And Shipment.RegType = 1 Then
            ' Each clause requires both fields to match, so a UN number listed with "I" and "II"
            ' does not match "III". For example, "UN1986" with "III" finds no clause here and
            ' gives False. Matching uses the = string operator, which follows the project's Option
            ' Compare setting. Under the default binary comparison, the values must match exactly
            ' in case and spacing: "un1093", "UN1093 " or a group written as "1" rather than "I"
            ' will not match. A Nothing string compares as an empty string with =, so a missing
            ' UNNum or PKGroup gives False instead of an exception. Because Or does not
            ' short-circuit, every comparison runs even after a match. Entries are independent, so
            ' adding or removing one only affects that exact pair under ModeNum 6.
            UPSSpecial = ((UNNum = "UN1093") And (PKGroup = "I")) Or
                         ((UNNum = "UN1986") And (PKGroup = "I")) Or
                         ((UNNum = "UN1986") And (PKGroup = "II")) Or
                         ((UNNum = "UN1988") And (PKGroup = "I")) Or
                         ((UNNum = "UN1988") And (PKGroup = "II")) Or
                         ((UNNum = "UN2333") And (PKGroup = "II")) Or
                         ((UNNum = "UN1099") And (PKGroup = "I")) Or
                         ((UNNum = "UN1100") And (PKGroup = "I")) Or
                         ((UNNum = "UN2335") And (PKGroup = "II")) Or
                         ((UNNum = "UN2336") And (PKGroup = "I")) Or
                         ((UNNum = "UN1545") And (PKGroup = "II")) Or
                         ((UNNum = "UN1395") And (PKGroup = "II")) Or
                         ((UNNum = "UN1395") And (PKGroup = "III")) Or
                         ((UNNum = "UN1397") And (PKGroup = "I")) Or
                         ((UNNum = "UN2817") And (PKGroup = "II")) Or
                         ((UNNum = "UN2818") And (PKGroup = "II")) Or
                         ((UNNum = "UN2683") And (PKGroup = "II")) Or
                         ((UNNum = "UN2017") And (PKGroup = "II")) Or
                         ((UNNum = "UN1732") And (PKGroup = "II")) Or
                         ((UNNum = "UN2760") And (PKGroup = "I")) Or
                         ((UNNum = "UN2760") And (PKGroup = "II")) Or
                         ((UNNum = "UN2993") And (PKGroup = "I")) Or
                         ((UNNum = "UN2993") And (PKGroup = "II")) Or
                         ((UNNum = "UN1571") And (PKGroup = "I")) Or
                         ((UNNum = "UN2719") And (PKGroup = "II")) Or
                         ((UNNum = "UN1445") And (PKGroup = "II")) Or
                         ((UNNum = "UN2741") And (PKGroup = "II")) Or
                         ((UNNum = "UN1446") And (PKGroup = "II")) Or
                         ((UNNum = "UN1447") And (PKGroup = "II")) Or
                         ((UNNum = "UN1448") And (PKGroup = "II")) Or
                         ((UNNum = "UN1449") And (PKGroup = "II")) Or
                         ((UNNum = "UN1737") And (PKGroup = "II")) Or
                         ((UNNum = "UN1738") And (PKGroup = "II")) Or
                         ((UNNum = "UN1738") And (PKGroup = "II")) Or
                         ((UNNum = "UN2464") And (PKGroup = "II")) Or
                         ((UNNum = "UN1567") And (PKGroup = "II")) Or
                         ((UNNum = "UN2782") And (PKGroup = "I")) Or
                         ((UNNum = "UN2782") And (PKGroup = "II")) Or
                         ((UNNum = "UN3015") And (PKGroup = "I")) Or
                         ((UNNum = "UN3015") And (PKGroup = "II")) Or
                         ((UNNum = "UN2411") And (PKGroup = "II")) Or
                         ((UNNum = "UN1360") And (PKGroup = "I")) Or
                         ((UNNum = "UN2758") And (PKGroup = "I")) Or
                         ((UNNum = "UN2758") And (PKGroup = "II")) Or
                         ((UNNum = "UN2991") And (PKGroup = "I")) Or
                         ((UNNum = "UN2991") And (PKGroup = "II")) Or
                         ((UNNum = "UN1751") And (PKGroup = "II")) Or
                         ((UNNum = "UN1750") And (PKGroup = "II")) Or
                         ((UNNum = "UN2742") And (PKGroup = "II")) Or
                         ((UNNum = "UN3277") And (PKGroup = "II")) Or
                         ((UNNum = "UN2745") And (PKGroup = "II")) Or
                         ((UNNum = "UN2354") And (PKGroup = "II")) Or
                         ((UNNum = "UN3361") And (PKGroup = "II")) Or
                         ((UNNum = "UN3362") And (PKGroup = "II")) Or
                         ((UNNum = "UN2776") And (PKGroup = "I")) Or
                         ((UNNum = "UN2776") And (PKGroup = "II")) Or
                         ((UNNum = "UN3009") And (PKGroup = "I")) Or
                         ((UNNum = "UN3009") And (PKGroup = "II")) Or
                         ((UNNum = "UN2922") And (PKGroup = "I")) Or
                         ((UNNum = "UN2922") And (PKGroup = "II")) Or
                         ((UNNum = "UN3094") And (PKGroup = "I")) Or
                         ((UNNum = "UN3094") And (PKGroup = "II")) Or
                         ((UNNum = "UN2923") And (PKGroup = "I")) Or
                         ((UNNum = "UN2923") And (PKGroup = "II")) Or
                         ((UNNum = "UN3096") And (PKGroup = "I")) Or
                         ((UNNum = "UN3096") And (PKGroup = "II")) Or
                         ((UNNum = "UN3024") And (PKGroup = "I")) Or
                         ((UNNum = "UN3024") And (PKGroup = "II")) Or
                         ((UNNum = "UN3025") And (PKGroup = "I")) Or
                         ((UNNum = "UN3025") And (PKGroup = "II")) Or
                         ((UNNum = "UN2076") And (PKGroup = "II")) Or
                         ((UNNum = "UN2076") And (PKGroup = "II")) Or
                         ((UNNum = "UN2022") And (PKGroup = "II")) Or
                         ((UNNum = "UN1761") And (PKGroup = "II")) Or
                         ((UNNum = "UN2744") And (PKGroup = "II")) Or
                         ((UNNum = "UN2603") And (PKGroup = "II")) Or
                         ((UNNum = "UN2359") And (PKGroup = "II")) Or
                         ((UNNum = "UN2360") And (PKGroup = "II")) Or
                         ((UNNum = "UN1916") And (PKGroup = "II")) Or
                         ((UNNum = "UN2249") And (PKGroup = "I")) Or
                         ((UNNum = "UN2267") And (PKGroup = "II")) Or
                         ((UNNum = "UN2378") And (PKGroup = "II")) Or
                         ((UNNum = "UN1320") And (PKGroup = "I")) Or
                         ((UNNum = "UN1321") And (PKGroup = "I")) Or
                         ((UNNum = "UN2558") And (PKGroup = "I")) Or
                         ((UNNum = "UN2023") And (PKGroup = "II")) Or
                         ((UNNum = "UN1603") And (PKGroup = "II")) Or
                         ((UNNum = "UN1181") And (PKGroup = "II")) Or
                         ((UNNum = "UN1184") And (PKGroup = "II")) Or
                         ((UNNum = "UN2983") And (PKGroup = "I")) Or
                         ((UNNum = "UN2748") And (PKGroup = "II")) Or
                         ((UNNum = "UN1408") And (PKGroup = "III")) Or
                         ((UNNum = "UN3286") And (PKGroup = "II")) Or
                         ((UNNum = "UN1992") And (PKGroup = "I")) Or
                         ((UNNum = "UN1992") And (PKGroup = "II")) Or
                         ((UNNum = "UN3179") And (PKGroup = "II")) Or
                         ((UNNum = "UN2926") And (PKGroup = "II")) Or
                         ((UNNum = "UN1199") And (PKGroup = "II")) Or
                         ((UNNum = "UN2622") And (PKGroup = "II")) Or
                         ((UNNum = "UN2030") And (PKGroup = "II")) Or
                         ((UNNum = "UN1790") And (PKGroup = "II")) Or
                         ((UNNum = "UN2284") And (PKGroup = "II")) Or
                         ((UNNum = "UN2478") And (PKGroup = "II")) Or
                         ((UNNum = "UN3080") And (PKGroup = "II")) Or
                         ((UNNum = "UN2285") And (PKGroup = "II")) Or
                         ((UNNum = "UN1411") And (PKGroup = "I")) Or
                         ((UNNum = "UN1419") And (PKGroup = "I")) Or
                         ((UNNum = "UN2011") And (PKGroup = "I")) Or
                         ((UNNum = "UN3248") And (PKGroup = "II")) Or
                         ((UNNum = "UN1228") And (PKGroup = "II")) Or
                         ((UNNum = "UN3071") And (PKGroup = "II")) Or
                         ((UNNum = "UN2778") And (PKGroup = "I")) Or
                         ((UNNum = "UN2778") And (PKGroup = "II")) Or
                         ((UNNum = "UN3011") And (PKGroup = "I")) Or
                         ((UNNum = "UN3011") And (PKGroup = "II")) Or
                         ((UNNum = "UN2396") And (PKGroup = "II")) Or
                         ((UNNum = "UN2295") And (PKGroup = "I")) Or
                         ((UNNum = "UN1928") And (PKGroup = "I")) Or
                         ((UNNum = "UN1649") And (PKGroup = "I")) Or
                         ((UNNum = "UN3273") And (PKGroup = "I")) Or
                         ((UNNum = "UN3273") And (PKGroup = "II")) Or
                         ((UNNum = "UN3275") And (PKGroup = "I")) Or
                         ((UNNum = "UN3275") And (PKGroup = "II")) Or
                         ((UNNum = "UN2762") And (PKGroup = "I")) Or
                         ((UNNum = "UN2762") And (PKGroup = "II")) Or
                         ((UNNum = "UN2995") And (PKGroup = "I")) Or
                         ((UNNum = "UN2995") And (PKGroup = "II")) Or
                         ((UNNum = "UN3279") And (PKGroup = "I")) Or
                         ((UNNum = "UN3279") And (PKGroup = "II")) Or
                         ((UNNum = "UN2784") And (PKGroup = "I")) Or
                         ((UNNum = "UN2784") And (PKGroup = "II")) Or
                         ((UNNum = "UN3017") And (PKGroup = "I")) Or
                         ((UNNum = "UN3017") And (PKGroup = "II")) Or
                         ((UNNum = "UN2787") And (PKGroup = "I")) Or
                         ((UNNum = "UN2787") And (PKGroup = "II")) Or
                         ((UNNum = "UN3019") And (PKGroup = "I")) Or
                         ((UNNum = "UN3019") And (PKGroup = "II")) Or
                         ((UNNum = "UN3099") And (PKGroup = "II")) Or
                         ((UNNum = "UN3087") And (PKGroup = "I")) Or
                         ((UNNum = "UN3087") And (PKGroup = "II")) Or
                         ((UNNum = "UN3021") And (PKGroup = "I")) Or
                         ((UNNum = "UN3021") And (PKGroup = "II")) Or
                         ((UNNum = "UN2903") And (PKGroup = "I")) Or
                         ((UNNum = "UN2903") And (PKGroup = "II")) Or
                         ((UNNum = "UN3346") And (PKGroup = "I")) Or
                         ((UNNum = "UN3346") And (PKGroup = "II")) Or
                         ((UNNum = "UN3347") And (PKGroup = "I")) Or
                         ((UNNum = "UN3347") And (PKGroup = "II")) Or
                         ((UNNum = "UN2746") And (PKGroup = "II")) Or
                         ((UNNum = "UN1340") And (PKGroup = "II")) Or
                         ((UNNum = "UN1811") And (PKGroup = "II")) Or
                         ((UNNum = "UN1811") And (PKGroup = "II")) Or
                         ((UNNum = "UN2012") And (PKGroup = "I")) Or
                         ((UNNum = "UN2404") And (PKGroup = "II")) Or
                         ((UNNum = "UN2611") And (PKGroup = "II")) Or
                         ((UNNum = "UN3350") And (PKGroup = "I")) Or
                         ((UNNum = "UN3350") And (PKGroup = "II")) Or
                         ((UNNum = "UN3351") And (PKGroup = "I")) Or
                         ((UNNum = "UN3351") And (PKGroup = "II")) Or
                         ((UNNum = "UN2879") And (PKGroup = "I")) Or
                         ((UNNum = "UN1348") And (PKGroup = "I")) Or
                         ((UNNum = "UN1432") And (PKGroup = "I")) Or
                         ((UNNum = "UN1433") And (PKGroup = "I")) Or
                         ((UNNum = "UN2013") And (PKGroup = "I")) Or
                         ((UNNum = "UN2780") And (PKGroup = "I")) Or
                         ((UNNum = "UN2780") And (PKGroup = "II")) Or
                         ((UNNum = "UN3013") And (PKGroup = "I")) Or
                         ((UNNum = "UN3013") And (PKGroup = "II")) Or
                         ((UNNum = "UN1700") And (PKGroup = "II")) Or
                         ((UNNum = "UN2573") And (PKGroup = "II")) Or
                         ((UNNum = "UN2727") And (PKGroup = "II")) Or
                         ((UNNum = "UN2772") And (PKGroup = "I")) Or
                         ((UNNum = "UN2772") And (PKGroup = "II")) Or
                         ((UNNum = "UN3005") And (PKGroup = "I")) Or
                         ((UNNum = "UN3005") And (PKGroup = "II")) Or
                         ((UNNum = "UN3289") And (PKGroup = "I")) Or
                         ((UNNum = "UN3289") And (PKGroup = "II")) Or
                         ((UNNum = "UN2927") And (PKGroup = "I")) Or
                         ((UNNum = "UN2927") And (PKGroup = "II")) Or
                         ((UNNum = "UN2929") And (PKGroup = "I")) Or
                         ((UNNum = "UN2929") And (PKGroup = "II")) Or
                         ((UNNum = "UN3122") And (PKGroup = "I")) Or
                         ((UNNum = "UN3122") And (PKGroup = "II")) Or
                         ((UNNum = "UN3123") And (PKGroup = "I")) Or
                         ((UNNum = "UN3123") And (PKGroup = "II")) Or
                         ((UNNum = "UN3290") And (PKGroup = "I")) Or
                         ((UNNum = "UN3290") And (PKGroup = "II")) Or
                         ((UNNum = "UN2928") And (PKGroup = "I")) Or
                         ((UNNum = "UN2928") And (PKGroup = "II")) Or
                         ((UNNum = "UN2930") And (PKGroup = "I")) Or
                         ((UNNum = "UN2930") And (PKGroup = "II")) Or
                         ((UNNum = "UN3086") And (PKGroup = "I")) Or
                         ((UNNum = "UN3086") And (PKGroup = "II")) Or
                         ((UNNum = "UN3125") And (PKGroup = "I")) Or
                         ((UNNum = "UN3125") And (PKGroup = "II")) Or
                         ((UNNum = "UN2764") And (PKGroup = "I")) Or
                         ((UNNum = "UN2764") And (PKGroup = "II")) Or
                         ((UNNum = "UN2997") And (PKGroup = "I")) Or
                         ((UNNum = "UN2997") And (PKGroup = "II")) Or
                         ((UNNum = "UN2589") And (PKGroup = "II")) Or
                         ((UNNum = "UN3073") And (PKGroup = "II")) Or
                         ((UNNum = "UN3129") And (PKGroup = "I")) Or
                         ((UNNum = "UN3129") And (PKGroup = "II")) Or
                         ((UNNum = "UN3129") And (PKGroup = "III")) Or
                         ((UNNum = "UN3130") And (PKGroup = "I")) Or
                         ((UNNum = "UN3130") And (PKGroup = "II")) Or
                         ((UNNum = "UN3130") And (PKGroup = "III")) Or
                         ((UNNum = "UN3131") And (PKGroup = "I")) Or
                         ((UNNum = "UN3131") And (PKGroup = "II")) Or
                         ((UNNum = "UN3131") And (PKGroup = "III")) Or
                         ((UNNum = "UN3132") And (PKGroup = "I")) Or
                         ((UNNum = "UN3132") And (PKGroup = "II")) Or
                         ((UNNum = "UN3132") And (PKGroup = "III")) Or
                         ((UNNum = "UN3134") And (PKGroup = "I")) Or
                         ((UNNum = "UN3134") And (PKGroup = "II")) Or
                         ((UNNum = "UN3134") And (PKGroup = "III")) Or
                         ((UNNum = "UN1714") And (PKGroup = "I"))
        End If
        ' This is a separate If, not an ElseIf, so it is tested on every call whatever the first
        ' gate decided. When it passes, its assignment fully replaces any value from the ModeNum 6
        ' block instead of combining with it. Any change that makes both gates true for one call
        ' would leave only this block's answer. The RegType 1 requirement is the same as in the
        ' first gate, so RegType values other than 1 never reach either list.
        If (Shipment.ModeNum = 7 And Shipment.RegType = 1) Then
            ' This list is separate from the ModeNum 6 list and differs from it in both
            ' directions. Some pairs appear only here: "UN2074" with "III" is True under ModeNum 7
            ' and False under ModeNum 6. Others appear only in the first list: "UN1714" with "I"
            ' and "UN1093" with "I" are True under ModeNum 6 but False here. A worked case:
            ' ModeNum 7, RegType 1, UNNum "UN3129" and PKGroup "I" gives False, because this list
            ' has "UN3129" only with "II" and "III", while the ModeNum 6 list also has "I". The
            ' matching rules are the same as above: exact strings under the Option Compare
            ' setting, and Nothing treated as empty. Editing one list never changes the other, so
            ' a pair needed under both modes has to be added to each.
            UPSSpecial = ((UNNum = "UN2074") And (PKGroup = "III")) Or
                         ((UNNum = "UN1986") And (PKGroup = "II")) Or
                         ((UNNum = "UN1986") And (PKGroup = "III")) Or
                         ((UNNum = "UN1988") And (PKGroup = "II")) Or
                         ((UNNum = "UN1988") And (PKGroup = "III")) Or
                         ((UNNum = "UN2333") And (PKGroup = "II")) Or
                         ((UNNum = "UN2335") And (PKGroup = "II")) Or
                         ((UNNum = "UN1395") And (PKGroup = "II")) Or
                         ((UNNum = "UN1395") And (PKGroup = "III")) Or
                         ((UNNum = "UN2505") And (PKGroup = "III")) Or
                         ((UNNum = "UN2817") And (PKGroup = "II")) Or
                         ((UNNum = "UN2817") And (PKGroup = "III")) Or
                         ((UNNum = "UN2818") And (PKGroup = "II")) Or
                         ((UNNum = "UN2683") And (PKGroup = "II")) Or
                         ((UNNum = "UN1550") And (PKGroup = "III")) Or
                         ((UNNum = "UN1551") And (PKGroup = "III")) Or
                         ((UNNum = "UN2760") And (PKGroup = "II")) Or
                         ((UNNum = "UN2993") And (PKGroup = "I")) Or
                         ((UNNum = "UN2993") And (PKGroup = "II")) Or
                         ((UNNum = "UN2993") And (PKGroup = "III")) Or
                         ((UNNum = "UN1884") And (PKGroup = "III")) Or
                         ((UNNum = "UN1737") And (PKGroup = "II")) Or
                         ((UNNum = "UN1738") And (PKGroup = "II")) Or
                         ((UNNum = "UN1738") And (PKGroup = "II")) Or
                         ((UNNum = "UN1567") And (PKGroup = "II")) Or
                         ((UNNum = "UN2782") And (PKGroup = "II")) Or
                         ((UNNum = "UN3015") And (PKGroup = "I")) Or
                         ((UNNum = "UN3015") And (PKGroup = "II")) Or
                         ((UNNum = "UN3015") And (PKGroup = "III")) Or
                         ((UNNum = "UN2411") And (PKGroup = "II")) Or
                         ((UNNum = "UN2758") And (PKGroup = "II")) Or
                         ((UNNum = "UN2991") And (PKGroup = "I")) Or
                         ((UNNum = "UN2991") And (PKGroup = "II")) Or
                         ((UNNum = "UN2991") And (PKGroup = "III")) Or
                         ((UNNum = "UN1751") And (PKGroup = "II")) Or
                         ((UNNum = "UN1750") And (PKGroup = "II")) Or
                         ((UNNum = "UN1888") And (PKGroup = "III")) Or
                         ((UNNum = "UN2742") And (PKGroup = "II")) Or
                         ((UNNum = "UN3277") And (PKGroup = "II")) Or
                         ((UNNum = "UN2745") And (PKGroup = "II")) Or
                         ((UNNum = "UN2354") And (PKGroup = "II")) Or
                         ((UNNum = "UN3361") And (PKGroup = "II")) Or
                         ((UNNum = "UN3362") And (PKGroup = "II")) Or
                         ((UNNum = "UN2776") And (PKGroup = "II")) Or
                         ((UNNum = "UN3009") And (PKGroup = "I")) Or
                         ((UNNum = "UN3009") And (PKGroup = "II")) Or
                         ((UNNum = "UN3009") And (PKGroup = "III")) Or
                         ((UNNum = "UN2922") And (PKGroup = "I")) Or
                         ((UNNum = "UN2922") And (PKGroup = "II")) Or
                         ((UNNum = "UN2922") And (PKGroup = "III")) Or
                         ((UNNum = "UN3094") And (PKGroup = "II")) Or
                         ((UNNum = "UN2923") And (PKGroup = "I")) Or
                         ((UNNum = "UN2923") And (PKGroup = "II")) Or
                         ((UNNum = "UN2923") And (PKGroup = "III")) Or
                         ((UNNum = "UN3096") And (PKGroup = "I")) Or
                         ((UNNum = "UN3096") And (PKGroup = "II")) Or
                         ((UNNum = "UN3024") And (PKGroup = "II")) Or
                         ((UNNum = "UN3025") And (PKGroup = "I")) Or
                         ((UNNum = "UN3025") And (PKGroup = "II")) Or
                         ((UNNum = "UN3025") And (PKGroup = "III")) Or
                         ((UNNum = "UN2076") And (PKGroup = "II")) Or
                         ((UNNum = "UN2076") And (PKGroup = "II")) Or
                         ((UNNum = "UN2022") And (PKGroup = "II")) Or
                         ((UNNum = "UN1761") And (PKGroup = "II")) Or
                         ((UNNum = "UN1761") And (PKGroup = "III")) Or
                         ((UNNum = "UN2744") And (PKGroup = "II")) Or
                         ((UNNum = "UN2603") And (PKGroup = "II")) Or
                         ((UNNum = "UN2841") And (PKGroup = "III")) Or
                         ((UNNum = "UN2359") And (PKGroup = "II")) Or
                         ((UNNum = "UN2360") And (PKGroup = "II")) Or
                         ((UNNum = "UN1916") And (PKGroup = "II")) Or
                         ((UNNum = "UN2872") And (PKGroup = "III")) Or
                         ((UNNum = "UN2267") And (PKGroup = "II")) Or
                         ((UNNum = "UN2378") And (PKGroup = "II")) Or
                         ((UNNum = "UN1320") And (PKGroup = "I")) Or
                         ((UNNum = "UN1321") And (PKGroup = "I")) Or
                         ((UNNum = "UN2023") And (PKGroup = "II")) Or
                         ((UNNum = "UN1181") And (PKGroup = "II")) Or
                         ((UNNum = "UN2525") And (PKGroup = "III")) Or
                         ((UNNum = "UN1184") And (PKGroup = "II")) Or
                         ((UNNum = "UN2748") And (PKGroup = "II")) Or
                         ((UNNum = "UN1408") And (PKGroup = "III")) Or
                         ((UNNum = "UN3286") And (PKGroup = "II")) Or
                         ((UNNum = "UN1992") And (PKGroup = "II")) Or
                         ((UNNum = "UN1992") And (PKGroup = "III")) Or
                         ((UNNum = "UN3179") And (PKGroup = "II")) Or
                         ((UNNum = "UN3179") And (PKGroup = "III")) Or
                         ((UNNum = "UN2926") And (PKGroup = "II")) Or
                         ((UNNum = "UN2926") And (PKGroup = "III")) Or
                         ((UNNum = "UN1199") And (PKGroup = "II")) Or
                         ((UNNum = "UN2622") And (PKGroup = "II")) Or
                         ((UNNum = "UN2030") And (PKGroup = "III")) Or
                         ((UNNum = "UN3293") And (PKGroup = "III")) Or
                         ((UNNum = "UN1790") And (PKGroup = "II")) Or
                         ((UNNum = "UN2284") And (PKGroup = "II")) Or
                         ((UNNum = "UN2478") And (PKGroup = "II")) Or
                         ((UNNum = "UN3080") And (PKGroup = "II")) Or
                         ((UNNum = "UN2285") And (PKGroup = "II")) Or
                         ((UNNum = "UN3248") And (PKGroup = "II")) Or
                         ((UNNum = "UN3248") And (PKGroup = "III")) Or
                         ((UNNum = "UN1228") And (PKGroup = "III")) Or
                         ((UNNum = "UN3071") And (PKGroup = "II")) Or
                         ((UNNum = "UN2778") And (PKGroup = "II")) Or
                         ((UNNum = "UN3011") And (PKGroup = "I")) Or
                         ((UNNum = "UN3011") And (PKGroup = "II")) Or
                         ((UNNum = "UN3011") And (PKGroup = "III")) Or
                         ((UNNum = "UN2396") And (PKGroup = "II")) Or
                         ((UNNum = "UN2295") And (PKGroup = "I")) Or
                         ((UNNum = "UN2299") And (PKGroup = "III")) Or
                         ((UNNum = "UN2533") And (PKGroup = "III")) Or
                         ((UNNum = "UN3273") And (PKGroup = "II")) Or
                         ((UNNum = "UN3275") And (PKGroup = "I")) Or
                         ((UNNum = "UN3275") And (PKGroup = "II")) Or
                         ((UNNum = "UN2762") And (PKGroup = "II")) Or
                         ((UNNum = "UN2995") And (PKGroup = "I")) Or
                         ((UNNum = "UN2995") And (PKGroup = "II")) Or
                         ((UNNum = "UN2995") And (PKGroup = "III")) Or
                         ((UNNum = "UN3279") And (PKGroup = "I")) Or
                         ((UNNum = "UN3279") And (PKGroup = "II")) Or
                         ((UNNum = "UN2784") And (PKGroup = "II")) Or
                         ((UNNum = "UN3017") And (PKGroup = "I")) Or
                         ((UNNum = "UN3017") And (PKGroup = "II")) Or
                         ((UNNum = "UN3017") And (PKGroup = "III")) Or
                         ((UNNum = "UN2787") And (PKGroup = "II")) Or
                         ((UNNum = "UN3019") And (PKGroup = "I")) Or
                         ((UNNum = "UN3019") And (PKGroup = "II")) Or
                         ((UNNum = "UN3019") And (PKGroup = "III")) Or
                         ((UNNum = "UN2310") And (PKGroup = "III")) Or
                         ((UNNum = "UN3021") And (PKGroup = "II")) Or
                         ((UNNum = "UN2903") And (PKGroup = "I")) Or
                         ((UNNum = "UN2903") And (PKGroup = "II")) Or
                         ((UNNum = "UN2903") And (PKGroup = "III")) Or
                         ((UNNum = "UN3346") And (PKGroup = "II")) Or
                         ((UNNum = "UN3347") And (PKGroup = "I")) Or
                         ((UNNum = "UN3347") And (PKGroup = "II")) Or
                         ((UNNum = "UN3347") And (PKGroup = "III")) Or
                         ((UNNum = "UN2746") And (PKGroup = "II")) Or
                         ((UNNum = "UN1340") And (PKGroup = "II")) Or
                         ((UNNum = "UN1812") And (PKGroup = "III")) Or
                         ((UNNum = "UN1811") And (PKGroup = "II")) Or
                         ((UNNum = "UN1811") And (PKGroup = "II")) Or
                         ((UNNum = "UN2611") And (PKGroup = "II")) Or
                         ((UNNum = "UN3350") And (PKGroup = "II")) Or
                         ((UNNum = "UN3351") And (PKGroup = "I")) Or
                         ((UNNum = "UN3351") And (PKGroup = "II")) Or
                         ((UNNum = "UN3351") And (PKGroup = "III")) Or
                         ((UNNum = "UN2879") And (PKGroup = "I")) Or
                         ((UNNum = "UN1348") And (PKGroup = "I")) Or
                         ((UNNum = "UN2780") And (PKGroup = "II")) Or
                         ((UNNum = "UN3013") And (PKGroup = "I")) Or
                         ((UNNum = "UN3013") And (PKGroup = "II")) Or
                         ((UNNum = "UN3013") And (PKGroup = "III")) Or
                         ((UNNum = "UN2785") And (PKGroup = "III")) Or
                         ((UNNum = "UN2772") And (PKGroup = "II")) Or
                         ((UNNum = "UN3005") And (PKGroup = "I")) Or
                         ((UNNum = "UN3005") And (PKGroup = "II")) Or
                         ((UNNum = "UN3005") And (PKGroup = "III")) Or
                         ((UNNum = "UN3289") And (PKGroup = "I")) Or
                         ((UNNum = "UN3289") And (PKGroup = "II")) Or
                         ((UNNum = "UN2927") And (PKGroup = "I")) Or
                         ((UNNum = "UN2927") And (PKGroup = "II")) Or
                         ((UNNum = "UN2929") And (PKGroup = "I")) Or
                         ((UNNum = "UN2929") And (PKGroup = "II")) Or
                         ((UNNum = "UN3123") And (PKGroup = "II")) Or
                         ((UNNum = "UN3290") And (PKGroup = "I")) Or
                         ((UNNum = "UN3290") And (PKGroup = "II")) Or
                         ((UNNum = "UN2928") And (PKGroup = "I")) Or
                         ((UNNum = "UN2928") And (PKGroup = "II")) Or
                         ((UNNum = "UN2930") And (PKGroup = "I")) Or
                         ((UNNum = "UN2930") And (PKGroup = "II")) Or
                         ((UNNum = "UN3125") And (PKGroup = "I")) Or
                         ((UNNum = "UN3125") And (PKGroup = "II")) Or
                         ((UNNum = "UN2764") And (PKGroup = "II")) Or
                         ((UNNum = "UN2997") And (PKGroup = "I")) Or
                         ((UNNum = "UN2997") And (PKGroup = "II")) Or
                         ((UNNum = "UN2997") And (PKGroup = "III")) Or
                         ((UNNum = "UN2831") And (PKGroup = "III")) Or
                         ((UNNum = "UN2589") And (PKGroup = "II")) Or
                         ((UNNum = "UN3073") And (PKGroup = "II")) Or
                         ((UNNum = "UN3129") And (PKGroup = "II")) Or
                         ((UNNum = "UN3129") And (PKGroup = "III")) Or
                         ((UNNum = "UN3130") And (PKGroup = "II")) Or
                         ((UNNum = "UN3130") And (PKGroup = "III")) Or
                         ((UNNum = "UN3131") And (PKGroup = "II")) Or
                         ((UNNum = "UN3131") And (PKGroup = "III")) Or
                         ((UNNum = "UN3132") And (PKGroup = "II")) Or
                         ((UNNum = "UN3132") And (PKGroup = "III")) Or
                         ((UNNum = "UN3134") And (PKGroup = "II")) Or
                         ((UNNum = "UN3134") And (PKGroup = "III"))
        End If
    End Function
End Class
