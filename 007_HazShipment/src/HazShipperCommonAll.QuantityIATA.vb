' Decides which transport modes the current system setup permits, and checks one chemical's
' quantities in a package against IATA packing rules. ValidMode uses only the carrier and security
' flags on the system object and the mode numbers it is given, and returns a yes or no.
' CheckQuantityIATA looks up the chemical's IATARegs row and works out a per-receptacle limit and
' a total allowed amount. It writes Allowed and QFactor back onto the chemical and adds QFactor to
' the values already stored for the other chemicals in the same package. It reports through its
' return value, an error text built partly with GetErrorDesc, and the limit it passes back by
' reference.
Partial Public Module HazShipperCommonAll
    ''' <summary>
    ''' Sys is only read here. The mode number picks the mode family and the mode ID picks a
    ''' specific mode, so most tests accept either one.
    ''' </summary>
    Public Function ValidMode(ByRef Sys As CommonSystem.clsSystem, ByVal v_intRegType As Integer, ByVal v_intModeNum As Integer, ByVal v_intModeID As Integer, ByVal v_lngDefaultModeID As Long) As Boolean
        Dim blnValid As Boolean
        blnValid = False
        
        ' The condition is false only when all four carrier flags are set, and that combination
        ' takes the special setup branch below. Any other mix runs the per-carrier tests.
        If Not Sys.g_blnUPSOnly Or Not Sys.g_blnFedEx Or Not Sys.g_blnAirborne Or Not Sys.g_blnCommon Then
            If Sys.g_blnUPSOnly Then
                If Sys.objSecurity.Flags = "TALVEDEX" Then
                    blnValid = (v_intModeNum = 6)
                Else
                    blnValid = (v_intModeNum = 6 Or v_intModeNum = 7 Or v_intModeID = 304 Or v_intModeID = 305)
                End If
                
            End If
            
            ' Each carrier test runs only while nothing has matched yet, so the enabled carriers
            ' add up: any one of them can accept the mode.
            If Sys.g_blnFedEx And Not blnValid Then blnValid = (v_intModeNum = 8 Or v_intModeID = 12)
            If Sys.g_blnAirborne And Not blnValid Then blnValid = (v_intModeID = 11 Or v_intModeID = 13 Or v_intModeID = 207)
            ' And binds tighter than Or, so this reads: mode 1; or mode 2 except IDs 11, 13, 207,
            ' 12 and 305; or mode 3 except ID 304 unless UPS-only is set; or modes 4, 5 or 9.
            If Sys.g_blnCommon And Not blnValid Then blnValid = (v_intModeNum = 1 Or v_intModeNum = 2 And v_intModeID <> 11 And v_intModeID <> 13 And v_intModeID <> 207 And v_intModeID <> 12 And v_intModeID <> 305 Or v_intModeNum = 3 And (v_intModeID <> 304 Or Sys.g_blnUPSOnly) Or v_intModeNum = 4 Or v_intModeNum = 5 Or v_intModeNum = 9)
            ' This runs last and replaces any earlier match, so a non-haz-only system accepts mode
            ' 5 and nothing else.
            If Sys.g_blnNonHazONLY Then blnValid = (v_intModeNum = 5)
        Else
            
            'special setup code
            Dim blnAllow As Boolean
            ' With every carrier flag set, the default mode ID chooses the family. 6 or 7, or regs
            ' "U" on system type "S", limits the choice to the UPS set of the UPS-only branch.
            blnAllow = (v_lngDefaultModeID = 7 Or v_lngDefaultModeID = 6)
            
            If ((blnAllow) Or (Sys.g_strRegs = "U" And Sys.g_strSysType = "S")) Then
                blnValid = (v_intModeNum = 6 Or v_intModeNum = 7 Or v_intModeID = 304 Or v_intModeID = 305)
            Else
                blnAllow = (v_lngDefaultModeID = 10 Or v_lngDefaultModeID = 12)
                ' Default 10 or 12, or regs "F" on system type "S", limits the choice to the FedEx
                ' set.
                If ((blnAllow) Or (Sys.g_strRegs = "F" And Sys.g_strSysType = "S")) Then
                    blnValid = (v_intModeNum = 8 Or v_intModeID = 12)
                Else
                    ' A default of 207 accepts only that exact mode ID. Any other default accepts
                    ' every mode.
                    If v_lngDefaultModeID = 207 Then
                        blnValid = (v_intModeID = v_lngDefaultModeID)
                    Else
                        blnValid = True
                    End If
                End If
            End If
        End If
        
        ' This final filter applies to both branches. When the Flags text appears anywhere inside
        ' "GSMS|PSS|DI" and is not blank, only mode IDs 5, 15 and 6, mode number 8, or reg type 2
        ' with modes 2 or 3 stay valid.
        If blnValid Then blnValid = (InStr("GSMS|PSS|DI", Sys.objSecurity.Flags) = 0 Or Len(Trim(Sys.objSecurity.Flags)) = 0 Or (v_intModeID = 5 Or v_intModeID = 15 Or v_intModeID = 6 Or v_intModeNum = 8 Or v_intRegType = 2 And (v_intModeNum = 2 Or v_intModeNum = 3)))
        ValidMode = blnValid
    End Function
    
    ''' <summary>
    ''' Returns False on a limit breach. A breach replaces r_strError with one message, while
    ''' warnings are appended to it. r_dblLimitCheck comes back as the tightest per-receptacle limit
    ''' reached before the function exits. v_blnCalcOnly skips most of the failing checks but still
    ''' updates Allowed and QFactor.
    ''' </summary>
    Public Function CheckQuantityIATA(ByVal Sys As CommonSystem.clsSystem, ByVal Shipment As clsShipment, ByVal Package As clsPackage, ByVal Chemical As clsChemical, ByVal v_strInnerPackID As String, ByRef r_strError As String, Optional ByRef r_dblLimitCheck As Double = 0, Optional ByVal v_blnCheckOnly As Boolean = False, Optional ByVal v_blnCalcOnly As Boolean = False) As Boolean
        Dim strSQL As String
        Dim ipSet As CommonDBLayer.Arrayset = Nothing
        Dim pkSet As CommonDBLayer.Arrayset = Nothing
        Dim EISet As CommonDBLayer.Arrayset = Nothing
        Dim i As Integer
        Dim numOfChem As Integer
        Dim dblQty As Double
        Dim dblLtdQty As Double
        Dim PackWeight As Double
        Dim dblEInner As Double
        Dim dblEOuter As Double
        Dim OkayPack As Integer
        Dim NoInner As Boolean
        
        CheckQuantityIATA = True
        
        ' Early exits return True with this limit, so the caller sees no per-receptacle cap from
        ' them.
        r_dblLimitCheck = 9999
        If Chemical.ClassDOT = "7" Then GoTo CheckQuantityExit 'error must be already taken care of
        ' Authorised chemicals that are not allowed on cargo aircraft, or that carry special
        ' provision A2 or A133, are left unchecked here.
        If Chemical.GetAuth() Then
            If Chemical.CargoAirCraft Then
                If InStr(Chemical.Special, "A2,") > 0 Or Chemical.Special = "A2" Or InStr(Chemical.Special, "A133,") > 0 Or Chemical.Special = "A133" Or Chemical.ForbiddenByAircraft Then GoTo CheckQuantityExit 'error must be already taken care of
            Else
                GoTo CheckQuantityExit 'error must be already taken care of
            End If
        End If
        
        If Chemical.UNNum = "NONHAZ" Then GoTo CheckQuantityExit 'error must has been taken care of
        
        Dim CheckCode As String
        ' ShipNonBulk takes priority over ShipBulk, which takes priority over ShipExc. With no
        ' shipping flag set, the air cargo code is used.
        If Chemical.ShipNonBulk Then
            CheckCode = Chemical.NonBulk
        ElseIf Chemical.ShipBulk Then
            CheckCode = Chemical.AirCargo
        ElseIf Chemical.ShipExc Then
            CheckCode = Chemical.Exceptions
        Else
            CheckCode = Chemical.AirCargo
        End If
        
        Dim CheckUNID As String
        CheckUNID = Chemical.UNNum
        
        ' Quotes are doubled so that the codes stay inside the SQL literals. When no row matches
        ' the UN number, a second lookup uses the UNID "ALL" row for the same code.
        strSQL = "SELECT *  FROM IATARegs WHERE CodeID = '" & Replace(CheckCode, "'", "''") & "' AND UNID = '" & Replace(CheckUNID, "'", "''") & "'"
        If Sys.objHazCommonDB.OpenArraySet(strSQL, ipSet) Then
            If ipSet.IsEmptySet Then
                CheckUNID = "ALL"
                strSQL = "SELECT * FROM IATARegs WHERE CodeID = '" & Replace(CheckCode, "'", "''") & "' AND UNID = '" & CheckUNID & "'"
                If Not Sys.objHazCommonDB.OpenArraySet(strSQL, ipSet) Then GoTo CheckQuantityExit
            End If
        End If
        
        'get my pack weight
        'Check to see how much inner pack is allowed
        'NA1325
        If v_strInnerPackID = "NONE" Or Shipment.FromFASTNOTOC Then
            ' Single packaging and FASTNOTOC shipments carry forward whatever Allowed value the
            ' chemical already holds.
            r_dblLimitCheck = Chemical.Allowed
        Else
            r_dblLimitCheck = 0
            If Not ipSet.IsEmptySet() Then
                
                ' The inner pack ID is also the name of a column in IATARegs. If it is not listed
                ' here, or the lookup found no row, the limit stays 0, and the per-receptacle
                ' check below then fails any positive quantity.
                If InStr("IP1|IP2|IP3|IP3A|IP4|IP5|IP6|IP7|IP7A|IP7B|IP7C|IP8|IP9|IP10|IP11", v_strInnerPackID) > 0 Then
                    r_dblLimitCheck = ipSet.Fields(v_strInnerPackID).Value
                End If
            End If
            If UCase(CheckCode) = "NONE" Then CheckCode = " "
            If ipSet.IsEmptySet Then
                r_strError = r_strError & "Please review packaging authorization " & CheckCode & "  for this material before shipping." & Chemical.ChemicalTag & vbCr
            End If
        End If
        
        If Chemical.HazmatID = 3593 Or Chemical.HazmatID = 3592 Or Chemical.HazmatID = 3597 Or Chemical.HazmatID = 3598 Then
            r_dblLimitCheck = 9999
        End If
        
        If Not v_blnCalcOnly Then
            If Not ipSet.IsEmptySet Then
                ' A non-zero NoSingle column forbids single packaging. The error replaces any
                ' earlier warnings and the limit is reported as 0.
                If UCase(v_strInnerPackID) = "NONE" And ipSet.DefField("NoSingle").Value <> 0 Then
                    CheckQuantityIATA = False
                    r_strError = "No Single Packaging Allowed." & Chemical.ChemicalTag & vbCr
                    r_dblLimitCheck = 0
                    GoTo CheckQuantityExit
                End If
            End If
        End If
        

        'NA105
        If UCase(v_strInnerPackID) = "NONE" Then
            ' -2 means no OK column matched the outer packaging type. A column value of 0 means
            ' that type is forbidden.
            OkayPack = -2
            
            If Not ipSet.IsEmptySet And Len(Package.OuterType) > 0 Then
                For i = 1 To ipSet.Fields.Count
                    'Other valid conditions are G and S - stainless drums, which are treated as generic steel drums.
                    If ipSet.Fields(i).name = "OK" & Package.OuterType Then
                        OkayPack = ipSet.Fields(i).Value
                    End If
                Next
            End If
            
            If Not v_blnCalcOnly Then
                If OkayPack = 0 Then
                    CheckQuantityIATA = False
                    r_strError = GetErrorDesc(Sys, 52, "") & Chemical.ChemicalTag & vbCr
                    GoTo CheckQuantityExit
                End If
            End If
            
            If OkayPack = -2 Then r_strError = r_strError & "Your Single package type may be invalid. Please check the regulations." & Chemical.ChemicalTag & vbCr
            
            ' dblQty is the package total and dblLtdQty is one inner receptacle. For example, Qty
            ' 0.5 L, InnerQty 4 and Multiplier 1 give dblQty 2 and dblLtdQty 0.5.
            dblQty = Chemical.Qty * Chemical.InnerQty * Chemical.Multiplier
            dblLtdQty = Chemical.Qty * Chemical.Multiplier
            GoTo QFactorCheck
            
        Else
            ' Cleared so that an early exit for the listed hazmat IDs leaves no stale values on
            ' the chemical.
            Chemical.Allowed = 0
            Chemical.QFactor = 0
            dblQty = Chemical.Qty * Chemical.InnerQty * Chemical.Multiplier
            dblLtdQty = Chemical.Qty * Chemical.Multiplier
            
            'NA1325-F
            'NA1325-A3-A4
            
            If Chemical.HazmatID = 3592 Or Chemical.HazmatID = 3593 Or Chemical.HazmatID = 3597 Or Chemical.HazmatID = 3598 Then GoTo QFactorright
            
            NoInner = False
            If Not ipSet.IsEmptySet Then NoInner = (ipSet.DefField("NoInner").Value <> 0)
            'NA105 Case 2
            If Shipment.ModeNum = 7 And Not Chemical.ShipExc And Chemical.UPS1 > 0 And (Shipment.International Or Shipment.USInternational) Then
                If (r_dblLimitCheck > Chemical.UPS1 Or r_dblLimitCheck = 0) And Chemical.UPS1 > 0 Then
                    r_dblLimitCheck = Chemical.UPS1
                    GoTo AfterBulkCheck
                End If
            End If
            
            'NA105
            If Chemical.ShipExc Then
                ' Under Y203, IP7C for class 2.1 or for any subsidiary risk, and IP7, IP7A or IP7B
                ' with subsidiary 6.1, are capped at 0.12.
                If Chemical.Exceptions = "Y203" Then
                    If v_strInnerPackID = "IP7C" And (Chemical.ClassDOT = "2.1" Or Len(Trim(Chemical.Subsidiary1)) > 0) Then
                        r_dblLimitCheck = 0.12
                        'PROHIBITED FOR 6.1 come during processing stage
                    ElseIf (v_strInnerPackID = "IP7" Or v_strInnerPackID = "IP7A" Or v_strInnerPackID = "IP7B") And Chemical.Subsidiary1 = "6.1" Then
                        r_dblLimitCheck = 0.12
                    End If
                End If
            End If
            If Chemical.ShipNonBulk Then
                If Chemical.NonBulk = "203" Then
                    If v_strInnerPackID = "IP7C" And (Chemical.ClassDOT = "2.1" Or Len(Trim(Chemical.Subsidiary1)) > 0) Then
                        r_dblLimitCheck = 0.12
                        'PROHIBITED FOR 6.1 come during processing stage
                    End If
                End If
            End If
    
            If NoInner Then
                ' The warning is skipped only for a lithium battery that also needs no shipping
                ' papers.
                If Not Chemical.IsLithiumBattery Or Not Chemical.NoShippingPapers("", False) Then
                    r_strError = r_strError & "Please review packaging authorization " & CheckCode & "  for inner receptacle requirements before shipping." & Chemical.ChemicalTag & vbCr
                End If
                ' With no inner receptacle limit, the jump bypasses the per-receptacle check
                ' entirely.
                r_dblLimitCheck = 9999 ' NA51680 LTD QTY limit ignored
                GoTo QFactorCheck
            End If
            
        End If
        
        ' Inner Pack Guy
        
AfterBulkCheck:
        
        If Not v_blnCalcOnly Then
            If Not Shipment.FromFASTNOTOC Then 'NA4958
                ' Compares one receptacle with the limit. For example, 0.5 L against an IP column
                ' value of 0.12 fails with error 53.
                If dblLtdQty > r_dblLimitCheck Then
                    CheckQuantityIATA = False
                    
                    r_strError = GetErrorDesc(Sys, 53, "Inner Receptacle volume is greater than the allowed amount of  " & r_dblLimitCheck & " " & Chemical.RegUnits & "!") & Chemical.ChemicalTag & vbCr
                    GoTo CheckQuantityExit
                End If
            End If
        End If
        
        'NA105
QFactorCheck:
        ' The shipping flags are checked in order, so a later flag overrides an earlier one.
        ' ShipExc wins over the others, and 9999 acts as "no cap" in the tests below.
        Chemical.Allowed = Chemical.CargoLimits
        If Chemical.ShipNonBulk Then Chemical.Allowed = Chemical.PassLimits
        If Chemical.ShipBulk Then Chemical.Allowed = Chemical.CargoLimits
        If Chemical.ShipExc Then
            'special case the illegal ltd qty setup
            If Chemical.UseGrossWeightLTDQTY And Not v_blnCalcOnly Then
                Chemical.Allowed = 9999
            Else
                Chemical.Allowed = Chemical.LTDLimit
            End If
        End If

        ' On international mode 7 shipments, the UPS air total lowers Allowed if it is smaller.
        If Shipment.ModeNum = 7 And Not Chemical.ShipExc And Chemical.UPSAirTotal > 0 And (Shipment.International Or Shipment.USInternational) Then
            If Chemical.UPSAirTotal < Chemical.Allowed And Chemical.UPSAirTotal > 0 Then
                Chemical.Allowed = Chemical.UPSAirTotal
            End If
        End If
        
        'deal with that lessor limit
        If Chemical.Allowed < r_dblLimitCheck Then r_dblLimitCheck = Chemical.Allowed
        
        If Not Shipment.FromFASTNOTOC Then
            ' A UN3316 kit may hold at most 1 unit in each receptacle.
            If Chemical.UNNum = "UN3316" And dblLtdQty > 1 Then
                CheckQuantityIATA = False
                
                r_strError = GetErrorDesc(Sys, 55, "The maximum quantity of dangerous goods per kit is 1 " & Chemical.RegUnits & "!") & Chemical.ChemicalTag & vbCr
                
                GoTo CheckQuantityExit
            End If
            
            If Chemical.UNNum = "UN3316" And Chemical.RegUnits = "L" Then
                ' Liquid kits are checked by weight instead. Weight times InnerQty is divided by
                ' 2.205 to convert pounds to kilograms before comparing with Allowed.
                PackWeight = Chemical.Weight * Chemical.InnerQty / 2.205
                If PackWeight > Chemical.Allowed And Chemical.Allowed < 9999 Then
                    CheckQuantityIATA = False
                    r_strError = GetErrorDesc(Sys, 55, "The maximum total package quantity allowed for this mode is " & Chemical.Allowed & " kg!") & Chemical.ChemicalTag & vbCr
                    GoTo CheckQuantityExit
                End If
            Else
                If Not v_blnCalcOnly Then
                    ' The whole-package total must not exceed Allowed unless Allowed is the 9999
                    ' no-cap value.
                    If dblQty > Chemical.Allowed And Chemical.Allowed < 9999 Then
                        CheckQuantityIATA = False
                        Dim stradd As String
                        stradd = "The maximum total package quantity allowed for this mode is " & Chemical.Allowed & " " & Chemical.RegUnits & "!"
                        ' UN3507 gets an extra message, code 195, in place of the chemical tag.
                        If Chemical.UNNum = "UN3507" Then
                            r_strError = GetErrorDesc(Sys, 55, stradd) & vbCr & vbCr & GetErrorDesc(Sys, 195, "") & vbCr
                        Else
                            r_strError = GetErrorDesc(Sys, 55, stradd) & Chemical.ChemicalTag & vbCr
                        End If
                        GoTo CheckQuantityExit
                    End If
                End If
            End If
        End If
        
        ' UN1845 leaves QFactor at the value set before this point and skips the mixed-package and
        ' excepted checks.
        If Chemical.UNNum = "UN1845" Then GoTo CheckQuantityExit 'will not calculate
        
        Chemical.QFactor = 0
        ' QFactor is this chemical's share of its allowance. For example, dblQty 2 against Allowed
        ' 5 gives 0.4. It stays 0 when there is no cap, when Allowed is 0, and for LTD QTY class 2
        ' or 9 goods.
        If Chemical.Allowed > 0 Then
            If Chemical.Allowed >= 9999 Then
                Chemical.QFactor = 0
            Else
                
                If (Chemical.LTDQTY <> "LTD QTY") Or (Left(Chemical.ClassDOT, 1) <> "2" And Left(Chemical.ClassDOT, 1) <> "9") Then Chemical.QFactor = dblQty / Chemical.Allowed
            End If
        End If
        
        Dim dblSumQFactor As Double
        
        dblSumQFactor = Chemical.QFactor
        
        numOfChem = 0
        ' Leaving out the current chemical's stored row keeps its old QFactor from being counted
        ' twice alongside the new one.
        strSQL = "SELECT Sum(QFactor) as SumOfQFactor, Count(*) As NumOfChemical FROM ShipChemical WHERE PackageID = " & Package.PackageID & " AND ChemicalID <> " & Chemical.ChemicalID & " AND QFactor > 0"
        If Sys.objCommonDB.OpenArraySet(strSQL, pkSet) Then
            If Not pkSet.IsEmptySet Then
                dblSumQFactor = pkSet.DefField("SumOfQFactor").Value + Chemical.QFactor
                numOfChem = pkSet.DefField("NumOfChemical").Value
            End If
        End If
        
        ' Fails only when other chemicals share the package. For example, others summing to 0.7
        ' plus this chemical's 0.4 give 1.1, which fails with error 56.
        If dblSumQFactor > 1 And numOfChem > 0 Then
            CheckQuantityIATA = False
            r_strError = GetErrorDesc(Sys, 56, "") & Chemical.ChemicalTag & vbCr
            GoTo CheckQuantityExit
        End If
        
        ' The excepted quantity checks apply only to excepted packages whose chemical has an EQ
        ' value.
        If (Package.Excepted = False) Or (Len(Trim(Chemical.EQValue)) = 0) Then GoTo QFactorright
                    
        'NA21876
        dblEInner = 0
        dblEOuter = 0
        
        ' If no Excepted row matches, both limits stay 0, so any positive quantity fails the
        ' checks below.
        strSQL = "SELECT EInner, EOuter FROM Excepted WHERE RegType = " & Shipment.RegType & " AND EQValue = '" & Replace(Trim(Chemical.EQValue), "'", "''") & "'"
        If Sys.objHazCommonDB.OpenArraySet(strSQL, EISet) Then
            If Not EISet.IsEmptySet Then
                dblEInner = EISet.DefField("EInner").Value
                dblEOuter = EISet.DefField("EOuter").Value
            End If
        End If
        
        ' On failure, the inner limit is still passed back so the caller can show it.
        If dblQty > dblEOuter Then
            CheckQuantityIATA = False
            r_strError = GetErrorDesc(Sys, 57, "The maximum total package quantity allowed for Excepted Quantity is " & Str(dblEOuter) & " " & Chemical.RegUnits & "!") & Chemical.ChemicalTag & vbCr
            r_dblLimitCheck = dblEInner
            GoTo CheckQuantityExit
        Else
            If dblEInner < r_dblLimitCheck Then r_dblLimitCheck = dblEInner
        End If
        
        ' Each receptacle must also fit within the excepted inner limit.
        If dblLtdQty > dblEInner Then
            CheckQuantityIATA = False
            r_strError = GetErrorDesc(Sys, 58, "The maximum Inner Receptacle quantity allowed for Excepted Quantity is " & dblEInner & " " & Chemical.RegUnits & "!") & Chemical.ChemicalTag & vbCr
            GoTo CheckQuantityExit
        End If
' Both labels mark the same exit, so jumps to either end the function with the current result.
QFactorright:
CheckQuantityExit:
        Exit Function
    End Function
    
End Module
