' Decides, for one chemical in a shipment, whether excepted-quantity or small-quantity marking is
' shown, which of four placard flags are set, and the ShipDOTESPEC result. Every member combines
' shared Shipment state (mode, regulation type, countries) and Package flags with the chemical's
' class, subsidiaries, packing group, labels and UN number. SetPlackards returns its result
' through four ByRef flags the caller owns. It starts them all at True and lets later blocks
' override earlier ones, so the order of its blocks decides the outcome. Option Compare Text makes
' the "=" and "<" string comparisons here case-insensitive.
Option Compare Text

Partial Public Class clsChemical
	

	Public ReadOnly Property ShowExceptedQty() As Boolean
		Get
			Dim blnRet As Boolean = False
			' InStr turns ModeNum into text and finds it in the list; mode 5 is found at position
			' 5, so blnRet is True, while a mode not in the list gives 0.
			blnRet = InStr("2|3|5|7|9", Shipment.ModeNum, CompareMethod.Text) > 0
			' Only under RegType 1 are the class and both subsidiaries tested. Each test can only
			' clear blnRet, so one failing slot rules the item out. And binds tighter than Or
			' here, which pairs each class with its own packing-group and UN-number terms, and
			' neither operator short-circuits.
			If blnRet And Shipment.RegType = 1 Then
				'if Label is to be printed on Package and Outerpack is not needed
				If Len(Trim(Me.ClassDOT)) = 0 Or ((Me.ClassDOT = "2.2" And Len(Trim(Me.Subsidiary1)) = 0) Or Me.ClassDOT = "3" Or Left(Me.ClassDOT, 1) = "4" And (Me.PKGroup = "II" Or Me.PKGroup = "III") And InStr(UCase(Me.Material), "SELF-REACTIVE") = 0 Or Me.ClassDOT = "5.1" And (Me.PKGroup = "II" Or Me.PKGroup = "III") Or Me.ClassDOT = "5.2" Or Me.ClassDOT = "6.1" And (Len(Trim(Me.PKGroup)) = 0 Or Me.PKGroup = "II" Or Me.PKGroup = "III") And (Me.HazardZone = "Zone A" Or Me.HazardZone = "Zone B") Or Me.ClassDOT = "7" Or Me.ClassDOT = "8" And (Me.PKGroup = "II" Or Me.PKGroup = "III") And Me.UNNum <> "UN2803" And Me.UNNum <> "UN2809" Or Me.ClassDOT = "9" And Me.UNNum <> "UN1845") Then
					'OK
				Else
					' An empty ClassDOT passes; ClassDOT "8" with PKGroup "II" passes unless UNNum
					' is UN2803 or UN2809.
					blnRet = False
				End If
				' Subsidiaries use the same table, except that 2.2 passes without the
				' empty-Subsidiary1 condition applied to the primary class.
				If Len(Trim(Me.Subsidiary1)) = 0 Or ((Me.Subsidiary1 = "2.2" Or Me.Subsidiary1 = "3" Or Left(Me.Subsidiary1, 1) = "4" And (Me.PKGroup = "II" Or Me.PKGroup = "III") And InStr(UCase(Me.Material), "SELF-REACTIVE") = 0 Or Me.Subsidiary1 = "5.1" And (Me.PKGroup = "II" Or Me.PKGroup = "III") Or Me.Subsidiary1 = "5.2" Or Me.Subsidiary1 = "6.1" And (Len(Trim(Me.PKGroup)) = 0 Or Me.PKGroup = "II" Or Me.PKGroup = "III") And (Me.HazardZone = "Zone A" Or Me.HazardZone = "Zone B") Or Me.Subsidiary1 = "7" Or Me.Subsidiary1 = "8" And (Me.PKGroup = "II" Or Me.PKGroup = "III") And Me.UNNum <> "UN2803" And Me.UNNum <> "UN2809" Or Me.Subsidiary1 = "9" And Me.UNNum <> "UN1845")) Then
					'OK
				Else
					blnRet = False
				End If
				If Len(Trim(Me.Subsidiary2)) = 0 Or ((Me.Subsidiary2 = "2.2" Or Me.Subsidiary2 = "3" Or Left(Me.Subsidiary2, 1) = "4" And (Me.PKGroup = "II" Or Me.PKGroup = "III") And InStr(UCase(Me.Material), "SELF-REACTIVE") = 0 Or Me.Subsidiary2 = "5.1" And (Me.PKGroup = "II" Or Me.PKGroup = "III") Or Me.Subsidiary2 = "5.2" Or Me.Subsidiary2 = "6.1" And (Len(Trim(Me.PKGroup)) = 0 Or Me.PKGroup = "II" Or Me.PKGroup = "III") And (Me.HazardZone = "Zone A" Or Me.HazardZone = "Zone B") Or Me.Subsidiary2 = "7" Or Me.Subsidiary2 = "8" And (Me.PKGroup = "II" Or Me.PKGroup = "III") And Me.UNNum <> "UN2803" And Me.UNNum <> "UN2809" Or Me.Subsidiary2 = "9" And Me.UNNum <> "UN1845")) Then
					'OK
				Else
					blnRet = False
				End If
			End If
			' UN1950 is excluded in every mode and regulation type; outside RegType 1 the result
			' is otherwise just the mode lookup.
			If blnRet And Me.UNNum = "UN1950" Then blnRet = False
			ShowExceptedQty = blnRet
		End Get
	End Property
	
	Public ReadOnly Property ShowSmallQuantities() As Boolean
		Get
			Dim blnRet As Boolean = False
			' RegType 1 is already required here, so whenever blnRet is True the class checks
			' below always run.
			blnRet = Shipment.RegType = 1 And InStr("1|4|5|6|8", Shipment.ModeNum, CompareMethod.Text) > 0
			' ClassDOT 2.2 passes only with no Subsidiary1; 4.2 and 4.3 also need packing group II
			' or III; an empty ClassDOT fails.
			If blnRet And Shipment.RegType = 1 Then
				'if Label is to be printed on Package and Outerpack is not needed
				If Me.ClassDOT = "2.2" And Len(Trim(Me.Subsidiary1)) = 0 Or (Me.ClassDOT = "3" Or Me.ClassDOT = "4.1" Or Me.ClassDOT = "4.2" And (Me.PKGroup = "II" Or Me.PKGroup = "III") Or Me.ClassDOT = "4.3" And (Me.PKGroup = "II" Or Me.PKGroup = "III") Or Me.ClassDOT = "5.1" Or Me.ClassDOT = "5.2" Or Me.ClassDOT = "6.1" Or Me.ClassDOT = "7" Or Me.ClassDOT = "8" Or Me.ClassDOT = "9") Then
					'OK
				Else
					blnRet = False
				End If
				' An empty subsidiary passes, but a subsidiary of 2.2 fails even though 2.2 is
				' accepted as the primary class.
				If Len(Trim(Me.Subsidiary1)) = 0 Or (Me.Subsidiary1 = "3" Or Me.Subsidiary1 = "4.1" Or Me.Subsidiary1 = "4.2" And (Me.PKGroup = "II" Or Me.PKGroup = "III") Or Me.Subsidiary1 = "4.3" And (Me.PKGroup = "II" Or Me.PKGroup = "III") Or Me.Subsidiary1 = "5.1" Or Me.Subsidiary1 = "5.2" Or Me.Subsidiary1 = "6.1" Or Me.Subsidiary1 = "7" Or Me.Subsidiary1 = "8" Or Me.Subsidiary1 = "9") Then
					'OK
				Else
					blnRet = False
				End If
				If Len(Trim(Me.Subsidiary2)) = 0 Or (Me.Subsidiary2 = "3" Or Me.Subsidiary2 = "4.1" Or Me.Subsidiary2 = "4.2" And (Me.PKGroup = "II" Or Me.PKGroup = "III") Or Me.Subsidiary2 = "4.3" And (Me.PKGroup = "II" Or Me.PKGroup = "III") Or Me.Subsidiary2 = "5.1" Or Me.Subsidiary2 = "5.2" Or Me.Subsidiary2 = "6.1" Or Me.Subsidiary2 = "7" Or Me.Subsidiary2 = "8" Or Me.Subsidiary2 = "9") Then
					'OK
				Else
					blnRet = False
				End If
			End If
			If blnRet And Me.UNNum = "UN1950" Then blnRet = False
			ShowSmallQuantities = blnRet
		End Get
	End Property
	
	''' <summary>
	''' v_blnLabelsLtd is read only in the exceptions block, where it can keep the first three flags
	''' on.
	''' </summary>
	Public Sub SetPlackards(ByRef r_blnPlackard1 As Boolean, ByRef r_blnPlackard2 As Boolean, ByRef r_blnPlackard3 As Boolean, ByRef r_blnPlackard4 As Boolean, ByVal v_blnLabelsLtd As Boolean)
		r_blnPlackard1 = True
		r_blnPlackard2 = True
		r_blnPlackard3 = True
		r_blnPlackard4 = True
		
		'Check requirements /173/158 Segregation requirements
		If Me.ClassDOT = "7" Then
			' For class 7, only a Label1 value of 16 keeps the first flag, and ShipExc then clears
			' all four.
			If Me.Label1 <> 16 Then r_blnPlackard1 = False
			If Me.ShipExc = True Then
				r_blnPlackard1 = False
				r_blnPlackard2 = False
				r_blnPlackard3 = False
				r_blnPlackard4 = False
			End If
		End If
		
		' Mode 6 with DOTGround, and mode 7 with DOTAir, each clear a flag whose label value falls
		' in a fixed set, some values depending on RegType. Label 12 is kept under ground when
		' ClassDOT is 4.3 but always cleared under air.
		If Shipment.ModeNum = 6 And Me.ClassDOT <> "7" Then
			If Me.DOTGround Then 'Ground
				If Me.Label1 = 5 Or (Me.Label1 = 17 And Shipment.RegType = 1) Or ((Me.Label1 = 10 Or Me.Label1 = 18) And (Shipment.RegType = 2 Or Shipment.RegType = 3 Or Shipment.RegType = 4)) Or Me.Label1 = 8 Or (Me.Label1 = 12 And Me.ClassDOT <> "4.3") Then r_blnPlackard1 = False
				If Me.Label2 = 5 Or (Me.Label2 = 17 And Shipment.RegType = 1) Or ((Me.Label2 = 10 Or Me.Label2 = 18) And (Shipment.RegType = 2 Or Shipment.RegType = 3 Or Shipment.RegType = 4)) Or Me.Label2 = 8 Or (Me.Label2 = 12 And Me.ClassDOT <> "4.3") Then r_blnPlackard2 = False
				If Me.Label3 = 5 Or (Me.Label3 = 17 And Shipment.RegType = 1) Or ((Me.Label3 = 10 Or Me.Label3 = 18) And (Shipment.RegType = 2 Or Shipment.RegType = 3 Or Shipment.RegType = 4)) Or Me.Label3 = 8 Or (Me.Label3 = 12 And Me.ClassDOT <> "4.3") Then r_blnPlackard3 = False
				If Me.Label4 = 5 Or (Me.Label4 = 17 And Shipment.RegType = 1) Or ((Me.Label4 = 10 Or Me.Label4 = 18) And (Shipment.RegType = 2 Or Shipment.RegType = 3 Or Shipment.RegType = 4)) Or Me.Label4 = 8 Or (Me.Label4 = 12 And Me.ClassDOT <> "4.3") Then r_blnPlackard4 = False
			End If
		End If
		
		If Shipment.ModeNum = 7 And Me.ClassDOT <> "7" Then
			If Me.DOTAir Then 'Airway
				If Me.Label1 = 5 Or (Me.Label1 = 17 And Shipment.RegType = 1) Or (Me.Label1 = 18 And (Shipment.RegType = 2 Or Shipment.RegType = 3 Or Shipment.RegType = 4)) Or Me.Label1 = 8 Or Me.Label1 = 12 Then r_blnPlackard1 = False
				If Me.Label2 = 5 Or (Me.Label2 = 17 And Shipment.RegType = 1) Or (Me.Label2 = 18 And (Shipment.RegType = 2 Or Shipment.RegType = 3 Or Shipment.RegType = 4)) Or Me.Label2 = 8 Or Me.Label2 = 12 Then r_blnPlackard2 = False
				If Me.Label3 = 5 Or (Me.Label3 = 17 And Shipment.RegType = 1) Or (Me.Label3 = 18 And (Shipment.RegType = 2 Or Shipment.RegType = 3 Or Shipment.RegType = 4)) Or Me.Label3 = 8 Or Me.Label3 = 12 Then r_blnPlackard3 = False
				If Me.Label4 = 5 Or (Me.Label4 = 17 And Shipment.RegType = 1) Or (Me.Label4 = 18 And (Shipment.RegType = 2 Or Shipment.RegType = 3 Or Shipment.RegType = 4)) Or Me.Label4 = 8 Or Me.Label4 = 12 Then r_blnPlackard4 = False
			End If
		End If
		
		If Shipment.RegType = 1 And Me.ShipExc = True Then
			' Exceptions is compared as a string, so "173.13" ranks below "173.156" but "173.4"
			' does not. Because And does not short-circuit, Check173_63 is called whenever this
			' line is evaluated, whatever Exceptions holds.
			If Me.UNNum <> "NONE" And ((Me.Exceptions = "173.63" And Check173_63() = False) Or Me.Exceptions < "173.156" Or Me.Exceptions = "173.161" Or Me.Exceptions = "173.165" Or Me.Exceptions = "173.306" Or Me.Exceptions = "173.309" Or Me.Exceptions = "173.230" Or Me.Exceptions = "173.159a" Or Me.Exceptions = "173.167") Then
				If (Shipment.UseIDLabelLTDQTY = False Or (Shipment.ModeNum = 2 Or Shipment.ModeNum = 3 Or Shipment.ModeNum = 7)) And Me.Exceptions <> "173.134" Then
					' Each of the first three flags is on when labels are limited, when its
					' matching class slot is 6.1, or in modes 2, 3 or 7; Placard4 is not
					' reassigned here and keeps its earlier value.
					r_blnPlackard1 = v_blnLabelsLtd Or Me.ClassDOT = "6.1" Or (Shipment.ModeNum = 2 Or Shipment.ModeNum = 3 Or Shipment.ModeNum = 7)
					r_blnPlackard2 = v_blnLabelsLtd Or Me.Subsidiary1 = "6.1" Or (Shipment.ModeNum = 2 Or Shipment.ModeNum = 3 Or Shipment.ModeNum = 7)
					r_blnPlackard3 = v_blnLabelsLtd Or Me.Subsidiary2 = "6.1" Or (Shipment.ModeNum = 2 Or Shipment.ModeNum = 3 Or Shipment.ModeNum = 7)
				Else
					r_blnPlackard1 = False
					r_blnPlackard2 = False
					r_blnPlackard3 = False
					r_blnPlackard4 = False
				End If
				' This block and the ID8000 block run after the branch above and can turn all four
				' flags back on, undoing its Else.
				If Shipment.UseIDLabelLTDQTY = False And (Me.Exceptions >= "173.150" And Me.Exceptions <= "173.154" And (Me.ClassDOT = "6.1" Or Me.Subsidiary1 = "6.1" Or Me.Subsidiary2 = "6.1")) Then
					r_blnPlackard1 = True
					r_blnPlackard2 = True
					r_blnPlackard3 = True
					r_blnPlackard4 = True
				End If
				If Me.UNNum = "ID8000" Then
					r_blnPlackard1 = True
					r_blnPlackard2 = True
					r_blnPlackard3 = True
					r_blnPlackard4 = True
				End If
			End If
		End If
		
		' From here to the end, blocks only clear flags, so IMO limited quantity, zero labels, the
		' package flags and the A67 rule override every earlier setting, including the ID8000
		' override.
		If Shipment.RegType = 3 And Me.IMOLTDQTY = True Then
			r_blnPlackard1 = False
			r_blnPlackard2 = False
			r_blnPlackard3 = False
			r_blnPlackard4 = False
		End If
		
		If Shipment.RegType = 4 And Me.IMOLTDQTY = True Then
			r_blnPlackard1 = False
			r_blnPlackard2 = False
			r_blnPlackard3 = False
			r_blnPlackard4 = False
		End If
		
		' A label value of 0 clears only its own flag.
		If Me.Label1 = 0 Then r_blnPlackard1 = False
		If Me.Label2 = 0 Then r_blnPlackard2 = False
		If Me.Label3 = 0 Then r_blnPlackard3 = False
		If Me.Label4 = 0 Then r_blnPlackard4 = False
		
		If Me.Package.Ship1734 Then
			r_blnPlackard1 = False
			r_blnPlackard2 = False
			r_blnPlackard3 = False
			r_blnPlackard4 = False
		End If
		If Me.Package.Ship17313 Then
			r_blnPlackard1 = False
			r_blnPlackard2 = False
			r_blnPlackard3 = False
			r_blnPlackard4 = False
		End If
		
		If Me.Package.LabelsExempt Then
			r_blnPlackard1 = False
			r_blnPlackard2 = False
			r_blnPlackard3 = False
			r_blnPlackard4 = False
		End If
		
		' The A67 rule applies when either the company or the customer country is USA.
		If Shipment.RegType = 2 And IsSpecialProvUsed("A67") And (Shipment.CompanyCountry = "USA" Or Shipment.CustomerCountry = "USA") Then
			r_blnPlackard1 = False
			r_blnPlackard2 = False
			r_blnPlackard3 = False
			r_blnPlackard4 = False
		End If
	End Sub
	
	''' <summary>
	''' Starts False and each rule can only set it True, so one match is enough; mode 7, domestic,
	''' ClassDOT 6.1, PKGroup II gives True even when DOTAir is False.
	''' </summary>
	Public Function ShipDOTESPEC() As Boolean 
		Dim blnRetVal As Boolean = False
		
		If (Shipment.ModeNum = 6 And DOTGround = True And Package.Ship1734 = False And Me.ShipExc = False) Or (Shipment.ModeNum = 7 And Me.DOTAir = True) Then blnRetVal = True
		If Shipment.ModeNum = 7 And Me.ClassDOT = "6.1" And Shipment.International = False Then If Me.PKGroup = "I" Or Me.PKGroup = "II" Then blnRetVal = True
		' An OuterpackType of "X" skips this rule, which tests ModeID rather than ModeNum.
		If Shipment.Domestic And Not Me.Package.OuterpackType = "X" Then
			If Shipment.ModeID = 12 And ((Me.ClassDOT = "6.1" Or Me.Subsidiary1 = "6.1" Or Me.Subsidiary2 = "6.1") And Me.UNNum <> "UN1230" And (Me.PKGroup = "I" Or Me.PKGroup = "II")) Then blnRetVal = True
		End If
		' Package.UPSApproved makes the result True whatever the rules above decided.
		If Package.UPSApproved Then blnRetVal = True
        Return blnRetVal
    End Function
	
End Class
