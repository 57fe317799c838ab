' Decides, for one chemical entry of a shipment, whether excepted or small quantity options apply,
' which of its four label flags stay on, whether ShipDOTESPEC holds, and whether the spec box and
' UN entry are shown. Each member reads the entry's class, subsidiary classes, packing group, UN
' number, label codes and exception section together with the parent Shipment and Package objects.
' The members change nothing but their return values and ByRef outputs. ShowSpecBox calls
' ShipDOTESPEC, so both work from the same mode and regulation state. In SetPlackards later blocks
' overwrite earlier ones, so the order of its blocks decides the result.
Option Strict Off
Option Explicit On

Imports Haz_Shipment.clsShipment
Imports Haz_Shipment.clsPackage

Partial Public Class clsChemical	
	
    '------------------------------------------------------------
    '------------------------------------------------------------
    '------------------------------------------------------------
    '------------------------------------------------------------
    '------------------------------------------------------------
	'------------------------------------------------------------
	Public ReadOnly Property ShowExceptedQty() As Boolean
		Get
			ShowExceptedQty = False
			
			' InStr searches the pipe-separated list for the mode as text, so mode 3 is found at
			' position 3 and gives True, while mode 4 gives 0 and False. Only DOT shipments go
			' through the class checks below; other regulations keep this mode result apart from
			' the UN1950 check.
			ShowExceptedQty = InStr("2|3|5|7|9", Shipment.ModeNum) > 0
			' Each of the three blocks below can only clear the flag, never set it, so the entry
			' passes only if its primary class and both subsidiaries each satisfy their list. And
			' binds tighter than Or, so each clause groups its class with its own packing group or
			' zone test.
			If ShowExceptedQty And Shipment.RegType = clsShipment.DOT Then
                ' An empty primary class passes the first clause. Example: class 8, packing group
                ' II, UN1760 matches the class 8 clause and keeps True; the same entry with UN2803
                ' fails every clause and the class 9 branch, so it reaches Else and clears the
                ' flag.
                If Len(Trim(ClassDOT)) = 0 _
                Or (ClassDOT = "2.2") And Len(Trim(Subsidiary1)) = 0 _
                Or (ClassDOT = "3") _
                Or (Left(ClassDOT, 1) = "4" And (PKGroup = "II" Or PKGroup = "III") And InStr(UCase(Material), "SELF-REACTIVE") = 0) _
                Or (ClassDOT = "5.1" And (PKGroup = "II" Or PKGroup = "III")) _
                Or (ClassDOT = "5.2") _
                Or (ClassDOT = "6.1") And (Len(Trim(PKGroup)) = 0 Or (PKGroup = "II" Or PKGroup = "III")) And (HazardZone = "Zone A" Or HazardZone = "Zone B") _
                Or (ClassDOT = "7") _
                Or (ClassDOT = "8") And (PKGroup = "II" Or PKGroup = "III") And (UNNum <> "UN2803") And (UNNum <> "UN2809") Then
                ElseIf (ClassDOT = "9") And (UNNum <> "UN1845") Then
                Else
                    ShowExceptedQty = False
                End If

                ' The subsidiary list mirrors the primary one, except that an empty subsidiary
                ' passes outright and 2.2 passes without any further condition.
                If Len(Trim(Subsidiary1)) = 0 _
                Or (Subsidiary1 = "2.2") _
                Or (Subsidiary1 = "3") _
                Or (Left(Subsidiary1, 1) = "4" And (PKGroup = "II" Or PKGroup = "III") And InStr(UCase(Material), "SELF-REACTIVE") = 0) _
                Or (Subsidiary1 = "5.1" And (PKGroup = "II" Or PKGroup = "III")) _
                Or (Subsidiary1 = "5.2") _
                Or (Subsidiary1 = "6.1") And (Len(Trim(PKGroup)) = 0 Or (PKGroup = "II" Or PKGroup = "III")) And (HazardZone = "Zone A" Or HazardZone = "Zone B") _
                Or (Subsidiary1 = "7") _
                Or (Subsidiary1 = "8") And (PKGroup = "II" Or PKGroup = "III") And (UNNum <> "UN2803") And (UNNum <> "UN2809") Then
                ElseIf (Subsidiary1 = "9") And (UNNum <> "UN1845") Then
                Else
                    ShowExceptedQty = False
                End If

                ' An entry with no second subsidiary passes through the empty test.
                If Len(Trim(Subsidiary2)) = 0 _
                Or (Subsidiary2 = "2.2") _
                Or (Subsidiary2 = "3") _
                Or (Left(Subsidiary2, 1) = "4" And (PKGroup = "II" Or PKGroup = "III") And InStr(UCase(Material), "SELF-REACTIVE") = 0) _
                Or (Subsidiary2 = "5.1" And (PKGroup = "II" Or PKGroup = "III")) _
                Or (Subsidiary2 = "5.2") _
                Or (Subsidiary2 = "6.1") And (Len(Trim(PKGroup)) = 0 Or (PKGroup = "II" Or PKGroup = "III")) And (HazardZone = "Zone A" Or HazardZone = "Zone B") _
                Or (Subsidiary2 = "7") _
                Or (Subsidiary2 = "8") And (PKGroup = "II" Or PKGroup = "III") And (UNNum <> "UN2803") And (UNNum <> "UN2809") Then
                ElseIf (Subsidiary2 = "9") And (UNNum <> "UN1845") Then
                Else
                    ShowExceptedQty = False
                End If
            End If
			
			' Applied last, so UN1950 is excluded whatever the mode and class checks decided.
			If ShowExceptedQty Then
                If UNNum = "UN1950" Then ShowExceptedQty = False 'Remove exception qty for limited quantity UN Number
            End If
		End Get
	End Property
	
	'------------------------------------------------------------
	
	Public ReadOnly Property ShowSmallQuantities() As Boolean
		Get
			ShowSmallQuantities = False
			
			' Unlike ShowExceptedQty, the DOT test is part of the starting value, so any other
			' regulation returns False. The mode list here is 1, 4, 5, 6 and 8, again matched by
			' InStr on the mode as text.
			ShowSmallQuantities = (Shipment.RegType = clsShipment.DOT) And InStr("1|4|5|6|8", Shipment.ModeNum) > 0
			If ShowSmallQuantities And Shipment.RegType = clsShipment.DOT Then

                If (ClassDOT = "2.2") And Len(Trim(Subsidiary1)) = 0 _
                 Or (ClassDOT = "3") _
                 Or (ClassDOT = "4.1") _
                 Or (ClassDOT = "4.2") And (PKGroup = "II" Or PKGroup = "III") _
                 Or (ClassDOT = "4.3") And (PKGroup = "II" Or PKGroup = "III") _
                 Or (ClassDOT = "5.1") _
                 Or (ClassDOT = "5.2") _
                 Or (ClassDOT = "6.1") _
                 Or (ClassDOT = "7") _
                 Or (ClassDOT = "8") _
                 Or (ClassDOT = "9") Then
                Else
                    ShowSmallQuantities = False
                End If

                ' The subsidiary lists accept an empty value but not 2.2, so a 2.2 subsidiary
                ' clears the flag even though 2.2 is accepted as a primary class.
                If (Len(Trim(Subsidiary1)) = 0) _
                 Or (Subsidiary1 = "3") _
                 Or (Subsidiary1 = "4.1") _
                 Or (Subsidiary1 = "4.2") And (PKGroup = "II" Or PKGroup = "III") _
                 Or (Subsidiary1 = "4.3") And (PKGroup = "II" Or PKGroup = "III") _
                 Or (Subsidiary1 = "5.1") _
                 Or (Subsidiary1 = "5.2") _
                 Or (Subsidiary1 = "6.1") _
                 Or (Subsidiary1 = "7") _
                 Or (Subsidiary1 = "8") _
                 Or (Subsidiary1 = "9") Then
                Else
                    ShowSmallQuantities = False
                End If

                If (Len(Trim(Subsidiary2)) = 0) _
                 Or (Subsidiary2 = "3") _
                 Or (Subsidiary2 = "4.1") _
                 Or (Subsidiary2 = "4.2") And (PKGroup = "II" Or PKGroup = "III") _
                 Or (Subsidiary2 = "4.3") And (PKGroup = "II" Or PKGroup = "III") _
                 Or (Subsidiary2 = "5.1") _
                 Or (Subsidiary2 = "5.2") _
                 Or (Subsidiary2 = "6.1") _
                 Or (Subsidiary2 = "7") _
                 Or (Subsidiary2 = "8") _
                 Or (Subsidiary2 = "9") Then
                Else
                    ShowSmallQuantities = False
                End If
            End If

            If ShowSmallQuantities Then
                If UNNum = "UN1950" Then ShowSmallQuantities = False 'Remove exception qty for limited quantity UN Number
            End If

		End Get
	End Property
	
	'------------------------------------------------------------
    Public Sub SetPlackards(ByRef r_blnPlackard1 As Boolean, ByRef r_blnPlackard2 As Boolean, ByRef r_blnPlackard3 As Boolean, ByRef r_blnPlackard4 As Boolean, ByVal v_blnLabelsLtd As Boolean)

        'Remove labels for Class 7
        r_blnPlackard1 = True : r_blnPlackard2 = True : r_blnPlackard3 = True : r_blnPlackard4 = True
        ' All four flags start True and the rules below switch them off or back on in order. For
        ' class 7, only label code 16 keeps the first flag, and ShipExc clears all four.
        If ClassDOT = "7" Then
            If Label1 <> 16 Then r_blnPlackard1 = False
            If ShipExc Then r_blnPlackard1 = False : r_blnPlackard2 = False : r_blnPlackard3 = False : r_blnPlackard4 = False
        End If

        ' Class 7 skips the mode rules. When DOTGround holds, label codes 5 and 8 are cleared, 17
        ' only under DOT, 10 and 18 only under IATA, TDG or IMO, and 12 unless the class is 4.3.
        ' The same test repeats for each label slot.
        If Shipment.ModeNum = clsShipment.Motor And ClassDOT <> "7" Then
            If DOTGround Then 'DOTGround
                If (Label1 = 5 Or (Label1 = 17 And Shipment.RegType = clsShipment.DOT)) _
                Or (Label1 = 10 Or Label1 = 18) And (Shipment.RegType = clsShipment.IATA Or Shipment.RegType = clsShipment.TDG Or Shipment.RegType = clsShipment.IMO) _
                Or Label1 = 8 _
                Or Label1 = 12 And ClassDOT <> "4.3" Then r_blnPlackard1 = False
                If (Label2 = 5 Or (Label2 = 17 And Shipment.RegType = clsShipment.DOT)) _
                Or (Label2 = 10 Or Label2 = 18) And (Shipment.RegType = clsShipment.IATA Or Shipment.RegType = clsShipment.TDG Or Shipment.RegType = clsShipment.IMO) _
                Or Label2 = 8 _
                Or Label2 = 12 And ClassDOT <> "4.3" Then r_blnPlackard2 = False
                If (Label3 = 5 Or (Label3 = 17 And Shipment.RegType = clsShipment.DOT)) _
                Or (Label3 = 10 Or Label3 = 18) And (Shipment.RegType = clsShipment.IATA Or Shipment.RegType = clsShipment.TDG Or Shipment.RegType = clsShipment.IMO) _
                Or Label3 = 8 _
                Or Label3 = 12 And ClassDOT <> "4.3" Then r_blnPlackard3 = False
                If (Label4 = 5 Or (Label4 = 17 And Shipment.RegType = clsShipment.DOT)) _
                Or (Label4 = 10 Or Label4 = 18) And (Shipment.RegType = clsShipment.IATA Or Shipment.RegType = clsShipment.TDG Or Shipment.RegType = clsShipment.IMO) _
                Or Label4 = 8 _
                Or Label4 = 12 And ClassDOT <> "4.3" Then r_blnPlackard4 = False
            End If
        End If

        ' The air rules differ from ground: code 10 is never cleared and code 12 is cleared for
        ' every class.
        If Shipment.ModeNum = clsShipment.Aircraft And ClassDOT <> "7" Then
            If DOTAir Then 'DOTAir
                If (Label1 = 5 Or (Label1 = 17 And Shipment.RegType = clsShipment.DOT)) _
                Or Label1 = 18 And (Shipment.RegType = clsShipment.IATA Or Shipment.RegType = clsShipment.TDG Or Shipment.RegType = clsShipment.IMO) _
                Or (Label1 = 8) _
                Or (Label1 = 12) Then r_blnPlackard1 = False
                If (Label2 = 5 Or (Label2 = 17 And Shipment.RegType = clsShipment.DOT)) _
                Or Label2 = 18 And (Shipment.RegType = clsShipment.IATA Or Shipment.RegType = clsShipment.TDG Or Shipment.RegType = clsShipment.IMO) _
                Or (Label2 = 8) _
                Or (Label2 = 12) Then r_blnPlackard2 = False
                If (Label3 = 5 Or (Label3 = 17 And Shipment.RegType = clsShipment.DOT)) _
                Or Label3 = 18 And (Shipment.RegType = clsShipment.IATA Or Shipment.RegType = clsShipment.TDG Or Shipment.RegType = clsShipment.IMO) _
                Or (Label3 = 8) _
                Or (Label3 = 12) Then r_blnPlackard3 = False
                If (Label4 = 5 Or (Label4 = 17 And Shipment.RegType = clsShipment.DOT)) _
                Or Label4 = 18 And (Shipment.RegType = clsShipment.IATA Or Shipment.RegType = clsShipment.TDG Or Shipment.RegType = clsShipment.IMO) _
                Or (Label4 = 8) _
                Or (Label4 = 12) Then r_blnPlackard4 = False
            End If
        End If

        'IF 172.315 THEN NO LABELING REQ'D REGULATORY AGENCY
        If Shipment.RegType = clsShipment.DOT And ShipExc Then
            ' Exceptions is text, so < compares character by character: 173.13 and 173.134 sort
            ' before 173.156 and qualify, while 173.2 and 173.63 sort after it. That is why 173.63
            ' is tested on its own. Because And binds tighter than Or, Check173_63 applies only to
            ' that clause.
            If UNNum <> "NONE" And ( _
               Exceptions = "173.63" And Not Check173_63() Or _
               Exceptions < "173.156" Or Exceptions = "173.161" Or Exceptions = "173.165" Or Exceptions = "173.306" _
               Or Exceptions = "173.309" Or Exceptions = "173.230" Or Exceptions = "173.159a" Or Exceptions = "173.167") Then

                ' When this holds, flags 1 to 3 are rebuilt from v_blnLabelsLtd, a 6.1 class in
                ' that slot, or a vessel, rail or air mode, and flag 4 keeps what earlier steps
                ' left. Otherwise all four are cleared. An exception of 173.134 passes the outer
                ' range test but takes the clearing branch here.
                If (Not Shipment.UseIDLabelLTDQTY _
                    Or Shipment.ModeNum = clsShipment.Vessel _
                    Or Shipment.ModeNum = clsShipment.Rail _
                    Or Shipment.ModeNum = clsShipment.Aircraft) And Exceptions <> "173.134" Then
                    r_blnPlackard1 = v_blnLabelsLtd Or ClassDOT = "6.1" Or Shipment.ModeNum = clsShipment.Vessel _
                                    Or Shipment.ModeNum = clsShipment.Rail _
                                    Or Shipment.ModeNum = clsShipment.Aircraft
                    r_blnPlackard2 = v_blnLabelsLtd Or Subsidiary1 = "6.1" Or Shipment.ModeNum = clsShipment.Vessel _
                                    Or Shipment.ModeNum = clsShipment.Rail _
                                    Or Shipment.ModeNum = clsShipment.Aircraft
                    r_blnPlackard3 = v_blnLabelsLtd Or Subsidiary2 = "6.1" Or Shipment.ModeNum = clsShipment.Vessel _
                                    Or Shipment.ModeNum = clsShipment.Rail _
                                    Or Shipment.ModeNum = clsShipment.Aircraft
                Else
                    'Remove labels for mixed loads
                    r_blnPlackard1 = False
                    r_blnPlackard2 = False
                    r_blnPlackard3 = False
                    r_blnPlackard4 = False
                End If

                ' This runs after the block above. When UseIDLabelLTDQTY is off, an entry with any
                ' 6.1 class and an exception from 173.150 to 173.154 (compared as text) gets all
                ' four flags back.
                If Not Shipment.UseIDLabelLTDQTY _
                    And Exceptions >= "173.150" And Exceptions <= "173.154" _
                    And (ClassDOT = "6.1" _
                    Or Subsidiary1 = "6.1" _
                    Or Subsidiary2 = "6.1") Then
                    r_blnPlackard1 = True
                    r_blnPlackard2 = True
                    r_blnPlackard3 = True
                    r_blnPlackard4 = True
                End If

                ' ID8000 likewise restores all four, overriding the clearing above.
                If UNNum = "ID8000" Then
                    r_blnPlackard1 = True
                    r_blnPlackard2 = True
                    r_blnPlackard3 = True
                    r_blnPlackard4 = True
                End If

            End If
        End If


        ' These regulation-level clears come after the DOT restores, so those restores cannot undo
        ' them.
        If Shipment.RegType = clsShipment.IMO And IMOLTDQTY Then
            r_blnPlackard1 = False
            r_blnPlackard2 = False
            r_blnPlackard3 = False
            r_blnPlackard4 = False
        End If

        ' TDG with IMOLTDQTY is treated the same as IMO.
        If Shipment.RegType = clsShipment.TDG And IMOLTDQTY Then
            r_blnPlackard1 = False
            r_blnPlackard2 = False
            r_blnPlackard3 = False
            r_blnPlackard4 = False
        End If

        ' A label code of 0 always leaves its flag off, even after the restores above.
        If Label1 = 0 Then r_blnPlackard1 = False
        If Label2 = 0 Then r_blnPlackard2 = False
        If Label3 = 0 Then r_blnPlackard3 = False
        If Label4 = 0 Then r_blnPlackard4 = False

        ' Any of the three package flags clears every flag; sitting near the end, they override
        ' all earlier rules.
        If Package.Ship1734 Then r_blnPlackard1 = False : r_blnPlackard2 = False : r_blnPlackard3 = False : r_blnPlackard4 = False
        If Package.Ship17313 Then r_blnPlackard1 = False : r_blnPlackard2 = False : r_blnPlackard3 = False : r_blnPlackard4 = False
        If Package.LabelsExempt Then r_blnPlackard1 = False : r_blnPlackard2 = False : r_blnPlackard3 = False : r_blnPlackard4 = False


        'Further limited quantities
        If Shipment.RegType = clsShipment.IATA And IsSpecialProvUsed("A67") And (Shipment.CompanyCountry = "USA" Or Shipment.CustomerCountry = "USA") Then r_blnPlackard1 = False : r_blnPlackard2 = False : r_blnPlackard3 = False : r_blnPlackard4 = False


    End Sub


    ''' <summary>
    ''' Returns True if any rule below matches; no step sets it back to False. Because And binds
    ''' tighter than Or, the first test is either ground mode with DOTGround and neither Ship1734
    ''' nor ShipExc, or air mode with DOTAir alone.
    ''' </summary>
    Public Function ShipDOTESPEC() As Boolean
        ShipDOTESPEC = False
        If Shipment.ModeNum = clsShipment.Motor And DOTGround And Not Package.Ship1734 And Not ShipExc _
         Or Shipment.ModeNum = clsShipment.Aircraft And DOTAir Then ShipDOTESPEC = True

        If Shipment.ModeNum = clsShipment.Aircraft And ClassDOT = "6.1" And Not Shipment.International Then
            If PKGroup = "I" Or PKGroup = "II" Then ShipDOTESPEC = True
        End If

        If Shipment.Domestic Then
            If Not Package.OuterpackType = "X" Then
                If Shipment.ModeID = 12 _
                  And (ClassDOT = "6.1" Or Subsidiary1 = "6.1" Or Subsidiary2 = "6.1") _
                  And UNNum <> "UN1230" _
                  And (PKGroup = "I" Or PKGroup = "II") Then ShipDOTESPEC = True
            End If
        End If
        ' This package flag forces True whatever the mode and class.
        If Package.UPSApproved Then ShipDOTESPEC = True

    End Function


    ''' <summary>
    ''' The expressions below compute the opposite of what is returned: both outputs are inverted at
    ''' the end, so a True condition means the box or UN entry is hidden. Example: a DOT entry with
    ''' UN number NONE makes the raw value True, so the function and r_blnShowSpecBox return False.
    ''' </summary>
    Public Function ShowSpecBox(Optional ByRef r_blnShowSpecBox As Boolean = False, Optional ByRef r_blnShowUN As Boolean = False, Optional ByVal v_blnShowInCombo As Boolean = False) As Boolean
        Dim dblQty As Double : dblQty = Qty * Multiplier
        Dim blnCheckSpecPapers As Boolean : blnCheckSpecPapers = False
        ShowSpecBox = False

        If Shipment.RegType = clsShipment.DOT Then
            ' With v_blnShowInCombo, the exception and ID8000 cases are added to the base ones.
            ' For 173.173, inner column 1 with volume 1.0 matches and with 1.5 does not, and
            ' column 3 with 4.0 matches. Column 9 also meets the column 2 or higher branch, so it
            ' matches below 5.01. The exception list counts only with ShipExc and a False
            ' ShipDOTESPEC.
            If v_blnShowInCombo Then
                r_blnShowSpecBox = UCase(UNNum) = "NONE" Or Package.Ship17313 _
                 Or ShipNonBulk And NonBulk = "173.173" And ((InnerColumn = 1 Or InnerColumn = 9) And TotalVolume < 1.01 Or InnerColumn >= 2 And TotalVolume < 5.01) _
                 Or Package.Ship1734 _
                 Or (Exceptions = "173.63" And Not Check173_63() Or Exceptions < "173.156" Or Exceptions = "173.306" Or Exceptions = "173.309" Or Exceptions = "173.230") _
                 And (ShipExc And Not ShipDOTESPEC() And (Not UPSDotAir Or Shipment.GroundShipment) _
                 And (Not UPSDotGround Or Not Shipment.ModeNum = clsShipment.Motor)) _
                 Or Package.Excepted _
                 Or UNNum = "ID8000"
            Else
                r_blnShowSpecBox = UCase(UNNum) = "NONE" Or Package.Ship17313 _
                 Or ShipNonBulk And NonBulk = "173.173" And ((InnerColumn = 1 Or InnerColumn = 9) And TotalVolume < 1.01 Or InnerColumn >= 2 And TotalVolume < 5.01) _
                 Or Package.Ship1734 _
                 Or Package.Excepted
            End If

        ElseIf Shipment.RegType = clsShipment.IATA Then

            If v_blnShowInCombo Then
                ' ShipExc counts only together with the inner mode test and a False ShipDOTESPEC.
                ' Inside it, Not applies to the whole comparison, and the packing group test reads
                ' III, or II with class 4.3.
                r_blnShowSpecBox = UCase(UNNum) = "UN2910" Or NonBulk = "967" _
                 Or UNNum = "ID8000" _
                 Or ShipExc And (Not UPSDotAir Or Not Shipment.ModeNum = clsShipment.Aircraft _
                 And (Not Shipment.ModeID = 12 Or (PKGroup = "III" Or PKGroup = "II" And ClassDOT = "4.3"))) _
                 And Not ShipDOTESPEC() _
                 Or Package.Excepted
            Else
                r_blnShowSpecBox = UCase(UNNum) = "UN2910" Or Package.Excepted
            End If

            ' NoShippingPapers receives blnCheckSpecPapers, which starts False. If the flag is
            ' True after the call, a lithium battery entry counts as matched whatever the test
            ' above gave.
            If IsLithiumBattery() Then
                Call NoShippingPapers("", blnCheckSpecPapers)
                If blnCheckSpecPapers Then r_blnShowSpecBox = True
            End If

        ElseIf Shipment.RegType = clsShipment.IMO Then
            If v_blnShowInCombo Then
                ' IMO and TDG have a raw value only in combo mode; otherwise it is False, which
                ' the final inversion turns into True.
                r_blnShowSpecBox = IMOLTDQTY And Not ShipDOTESPEC()
            Else
                r_blnShowSpecBox = False
            End If

        ElseIf Shipment.RegType = clsShipment.TDG Then
            If v_blnShowInCombo Then
                r_blnShowSpecBox = ShipExc And Not ShipDOTESPEC()
            Else
                r_blnShowSpecBox = False
            End If
        End If

        ' No branch sets r_blnShowUN for IMO, so there it keeps the caller's value, or False by
        ' default, before being inverted. The same holds for r_blnShowSpecBox under any regulation
        ' not handled above.
        If Shipment.RegType = clsShipment.DOT Then
            r_blnShowUN = r_blnShowSpecBox Or Package.DOTESPEC Or Len(Package.Description) = 0
        ElseIf Shipment.RegType = clsShipment.IATA Then
            ' Package.DOTESPEC counts only for non-international shipments, since And binds
            ' tighter than Or.
            r_blnShowUN = r_blnShowSpecBox Or Package.DOTESPEC And Not Shipment.International _
             Or Len(Package.Description) = 0
        ElseIf Shipment.RegType = clsShipment.TDG Then
            r_blnShowUN = r_blnShowSpecBox
        End If

        ' Inverting both outputs turns matched conditions into hide results; the return value
        ' copies the inverted spec box flag.
        r_blnShowSpecBox = Not r_blnShowSpecBox
        r_blnShowUN = Not r_blnShowUN
        ShowSpecBox = r_blnShowSpecBox

    End Function

    
	
End Class
