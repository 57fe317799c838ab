' Copies a shipment row and its package, chemical, special provision and overpack rows into new
' rows, stamping fresh status, user and department values onto the copy; it also picks a report
' key and title from a shipment's mode and region type, and checks whether a package may be added.
' Each new parent id is read with @@IDENTITY right after its insert and becomes the foreign key of
' the child rows, so inserts run shipment, then package, then chemical. Overpacks come last so
' their new ids can be written onto the packages already copied. All three functions read company,
' department, user and flags from Sys.objSecurity and reach the database through Sys.objCommonDB.
Imports CS = CommonSystem
Imports DBL = CommonDBLayer
Imports VBP = CommonDBLayer.Utility
Imports System.Data.SqlClient

Partial Public Module HazShipperCommonAll

	'===============================================================================
	Public Function CopyShipment(ByVal Sys As CS.clsSystem, ByVal v_lngShipmentID As Long, Optional v_strTemplateName As String = "", _
								Optional v_strTemplateNotes As String = "", Optional v_lngNewShipmentID As Long = 0, _
								Optional v_strCustomerID As String = "", Optional v_blnLog2Manifest As Boolean = False, _
								Optional v_strUserField As String = "", Optional v_lngImportNum As Long = 0, _
								Optional v_intRegType As Integer = 0, Optional ByRef r_lngNewPackageID As Long = 0, _
								Optional ByRef r_lngNewChemicalID As Long = 0, Optional v_strLoadNum As String = "", _
								Optional v_strUPSValvidorNum As String = "") As Long
		'---------------------------------------------------------------------------------
		' Copy the contents of the specified Shipment
		'---------------------------------------------------------------------------------
		Dim objShipment As DBL.Arrayset = Nothing
		Dim objShipPackage As DBL.Arrayset = Nothing
		Dim objShipChemical As DBL.Arrayset = Nothing
		Dim objShipOverPack As DBL.Arrayset = Nothing
		Dim objArray As DBL.Arrayset = Nothing
		Dim objDepartment As DBL.Arrayset = Nothing
		Dim objUser As DBL.Arrayset = Nothing
		Dim strSQL As String = ""
		Dim lngNewShipmentID As Long = 0
		Dim lngNewOverPackID As Long = 0
		Dim lngOldChemicalID As Long
		Dim lngOldOverPackID As Long
		Dim lngOldPackageID As Long
		
		' Outputs start at zero; the function result is set only at the end, from whatever
		' shipment id was reached.
		CopyShipment = 0
		r_lngNewPackageID = 0
		r_lngNewChemicalID = 0

		'Get the original Shipment
        strSQL = "SELECT Shipments.* FROM Shipments WHERE ShipmentID = " & v_lngShipmentID
		' The source row is loaded into an in-memory set whose fields are edited and then inserted
		' as a new row, so every column not overridden below carries over from the original.
		If Not Sys.objCommonDB.OpenArraySet(strSQL, objShipment) Then
			'Failed to copy the Shipment.
		Else
			'Open the Shipment Table
			If objShipment.IsEmptySet() Then
				'Nothing to Copy
			Else
				'Clean up any garbage if Exist if being inserted from inteface
				If v_lngNewShipmentID > 0 Then
					' When the caller supplies a target id, rows already stored under it in all
					' four tables are removed first so the copy does not mix with leftovers; that
					' id then stands as the new shipment id until an identity value replaces it.
					strSQL = "DELETE FROM Shipments WHERE ShipmentID = " & v_lngNewShipmentID
					Sys.objCommonDB.ExecuteSQL(strSQL)
					strSQL = "DELETE FROM ShipPackage WHERE ShipmentID = " & v_lngNewShipmentID
					Sys.objCommonDB.ExecuteSQL(strSQL)
					strSQL = "DELETE FROM ShipChemical WHERE ShipmentID = " & v_lngNewShipmentID
					Sys.objCommonDB.ExecuteSQL(strSQL)
					strSQL = "DELETE FROM ShipOverPack WHERE ShipmentID = " & v_lngNewShipmentID
					Sys.objCommonDB.ExecuteSQL(strSQL)
					lngNewShipmentID = v_lngNewShipmentID
				End If
				'Insert the Shipment

				If Len(v_strTemplateName) > 0 Then
					objShipment.DefField("TemplateName").Value = v_strTemplateName
				End If
								
				If Len(Trim(v_strTemplateNotes)) > 0 Then
					objShipment.DefField("TemplateNotes").Value = v_strTemplateNotes
				End If
								
				' The Template flag follows the trimmed name: "Drums" gives 1, an empty or
				' all-space name gives 0, though an all-space name is still written to
				' TemplateName above because that check does not trim.
				objShipment.DefField("Template").Value = IIf(Len(Trim(v_strTemplateName)) = 0, 0, 1)
								
				If Len(Trim(v_strCustomerID)) > 0 Then
					objShipment.DefField("CustomerID").Value = v_strCustomerID
				End If
								
				If Len(Trim(v_strUPSValvidorNum)) > 0 Then
					objShipment.DefField("UPSNumValvidor").Value = v_strUPSValvidorNum
				End If
				
				If Len(Trim(v_strLoadNum)) > 0 Then
					objShipment.DefField("LoadNum").Value = v_strLoadNum
				End If
				
				' The copy is reset to an unposted, unprinted state dated now with no end-of-day
				' number, whatever the source held.
				objShipment.DefField("Posted").Value = 0
				objShipment.DefField("CertPrinted").Value = 0
				' Log2Manifest and ImportNum come from the arguments and are always written, so
				' the copy never keeps the source values for them.
				objShipment.DefField("Log2Manifest").Value = IIf(v_blnLog2Manifest, 1, 0)
				objShipment.DefField("EODNumber").Value = ""
				objShipment.DefField("ShipDate").Value = Now

				If Len(v_strUserField) > 0 Then
					objShipment.DefField("UserField").Value = v_strUserField
				End If

				objShipment.DefField("ImportNum").Value = v_lngImportNum

				'Override Emergency #, unless told otherwise
				'SCR# 50315 New Rules
				'1. If JumpType = "I" then
				'    1. if TbPortal(460).value = "1" and fastnotoc = 1
				'		  Copy load station frm departmrnt to shipment.airportdep
				'    2. if tbportal(460).value <> "1"
				'        copy NOC from department table to shipment.emergencyno
				'2. Else if JumpType <> "I" Then
				'    copy NOC from department table to shipment.emergencyno


				'Copy Evenif Deptmrt elank all value is null and rd()
				objShipment.DefField("Department").Value = Sys.objSecurity.Department
								
				' With a department set, its row for the current company supplies the load station
				' as AirportDep and, in most cases, the emergency number.
				If Len(Sys.objSecurity.Department) > 0 Then
					objShipment.DefField("Department").Value = Sys.objSecurity.Department
					strSQL = "SELECT * FROM Departments WHERE CompanyID = '" & VBP.ApConv(Sys.objSecurity.CompanyID) & _
								"' AND Department = '" & VBP.ApConv(Sys.objSecurity.Department) & "'"
					If Not Sys.objCommonDB.OpenArraySet(strSQL, objDepartment) Then
					Else
						If Not objDepartment.IsEmptySet Then
							' The department emergency number is skipped only when the user's
							' flags contain FASTNOTOC and the CGI value FASTNOTOC equals "1"; if
							' either is not so, it is copied.
							If InStr(Sys.objSecurity.Flags, "FASTNOTOC") = 0 Or GetCgiValue(Sys, "FASTNOTOC") <> "1" Then
								objShipment.DefField("EmergencyNum").Value = objDepartment.DefField("EmergencyNum").Value
							End If
							objShipment.DefField("AirportDep").Value = objDepartment.DefField("LoadStation").Value
						End If
					End If
				End If
			    objShipment.DefField("EmployeeID").Value = Sys.objSecurity.UserID

				'Add Employee Bnane And Tilte
				objShipment.DefField("EmployeeName").Value = ""
				objShipment.DefField("EmployeeTitle").Value = ""
				' Name and title start blank and are filled from the user row matched on the
				' xx_crypt form of the user id and the company; EmployeeName joins the trimmed
				' first column and the second with a space, and both stay blank if no row matches.
				strSQL = "SELECT Field2, Field3, Title FROM SecUsers WHERE Field4 = '" & _
							VBP.xx_crypt(Sys.objSecurity.UserID) & "' AND CompanyID = '" & _
							VBP.ApConv(Sys.objSecurity.CompanyID) & "'"
				If Not Sys.objCommonDB.OpenArraySet(strSQL, objUser) Then
				Else
					If Not objUser.IsEmptySet Then
						objShipment.DefField("EmployeeName").Value = Trim(objUser.DefField("Field2").Value) & " " & objUser.DefField("Field3").Value
						objShipment.DefField("EmployeeTitle").Value = objUser.DefField("Title").Value
					End If
				End If

				' A RegType of zero or less keeps the source shipment's value.
				If v_intRegType > 0 Then
					objShipment.DefField("RegType").Value = v_intRegType
				End If

				' CompanyOrder takes the user field only when that field is non-empty and the
				' non-blank Flags text occurs inside the literal "GSMS|PSS|DI", since InStr
				' searches the literal for Flags; for example Flags "PSS" passes.
				If Len(v_strUserField) > 0 And InStr("GSMS|PSS|DI", Sys.objSecurity.Flags) > 0 And Len(Trim(Sys.objSecurity.Flags)) > 0 Then
					objShipment.DefField("CompanyOrder").Value = v_strUserField
				End If

				' The edited row is inserted and the new identity is read straight after, because
				' @@IDENTITY reports the last identity made on the session and another insert
				' between the two would change it.
				objShipment.AddToDB("SHIPMENTID")

				'Get the New ShipmentID
				strSQL = "SELECT @@IDENTITY As RowID"
				If Not Sys.objCommonDB.OpenArraySet(strSQL, objArray) Then
				Else
					If Not objArray.IsEmptySet() Then
						'Leave the Data for the current record
						lngNewShipmentID = objArray.DefField("RowID").Value
					End If
				End If

				'get shiper shiping information
				UpdateShipFromInformation(Sys, lngNewShipmentID, Sys.objSecurity.Department)
			End If
		End If

		'Get the Shipment Packages
		strSQL = "SELECT * FROM ShipPackage WHERE ShipmentID = " & v_lngShipmentID

		' Packages, chemicals and overpacks are read by the source id and copied even when the
		' shipment block above did not run; their new rows point at lngNewShipmentID.
		If Not Sys.objCommonDB.OpenArraySet(strSQL, objShipPackage) Then
			'nothing to copy
		Else
			If objShipPackage.IsEmptySet() Then
				'No Packages to Copy
			Else
				' Each package's old id is kept before the insert because its chemicals and
				' special provisions are found by the old id, while the children are given the new
				' id read from @@IDENTITY.
				While Not objShipPackage.EOF
					lngOldPackageID = objShipPackage.DefField("PackageID").Value
					'Insert the Shipment Package
					objShipPackage.DefField("ShipmentID").Value = lngNewShipmentID
					objShipPackage.AddToDB("PACKAGEID")
					'Get the New PackageID
					strSQL = "SELECT @@IDENTITY As RowID"
					' r_lngNewPackageID is overwritten for each package, so after the loop it
					' holds the id of the last package copied; r_lngNewChemicalID behaves the same
					' way for chemicals.
					If Not Sys.objCommonDB.OpenArraySet(strSQL, objArray) Then
					Else
						If Not objArray.IsEmptySet() Then
							'Leave the Data for the current record
							r_lngNewPackageID = objArray.DefField("RowID").Value
						End If
					End If
					'Get the Shipment Chemicals
					strSQL = "SELECT * FROM ShipChemical WHERE PackageID = " & lngOldPackageID

					If Not Sys.objCommonDB.OpenArraySet(strSQL, objShipChemical) Then
						'No Chemicals to Copy
					Else
						If objShipChemical.IsEmptySet() Then
							'No Chemicals to Copy
						Else
							' The chemicals of the old package are moved to the new shipment and
							' package and given the shipment's TemplateName before each insert.
							objShipChemical.MoveFirst()
							While Not objShipChemical.EOF
								lngOldChemicalID = objShipChemical.DefField("ChemicalID").Value
								'Add Template Name to copied row
								objShipChemical.DefField("ShipmentID").Value = lngNewShipmentID
								objShipChemical.DefField("PackageID").Value = r_lngNewPackageID
								objShipChemical.DefField("TemplateName").Value = objShipment.DefField("TemplateName").Value
								'Insert the Shipment Chemical
								objShipChemical.AddToDB("CHEMICALID")
								'Get the New ChemicalID
								strSQL = "SELECT @@IDENTITY As RowID"
								If Not Sys.objCommonDB.OpenArraySet(strSQL, objArray) Then
								Else
									If Not objArray.IsEmptySet() Then
										'Leave the Data for the current record
										r_lngNewChemicalID = objArray.DefField("RowID").Value
									End If
								End If
								'Set the IDGReferenceNumber for each new chemical.
								strSQL = "UPDATE ShipChemical " & "SET IDGReferenceNumber = '" & GetIDGReferenceNumber(Sys, objShipChemical.DefField("ShipmentID").Value, objShipment.DefField("UserField").Value, r_lngNewChemicalID) & "' " & "WHERE ChemicalID = " & r_lngNewChemicalID
								' The reference number comes from GetIDGReferenceNumber, given the
								' new shipment id, the shipment's user field and the new chemical
								' id, and is written to the chemical row just inserted.
								Sys.objCommonDB.ExecuteSQL(strSQL)
								'Copy any Special Provisions (Regulation Reference Page #401)
								strSQL = _
									"INSERT INTO SpecialProvisions " & _
									"( ShipmentID, PackageID, ChemicalID, RegulationID ) " & _
									"SELECT " & lngNewShipmentID & " AS NewShipmentID, " & _
									r_lngNewPackageID & " AS NewPackageID, " & _
									objShipChemical.DefField("ChemicalID").Value & " AS NewChemicalID, " & _
									"SpecialProvisions.RegulationID " & _
									"FROM SpecialProvisions " & _
									"WHERE ShipmentID = " & v_lngShipmentID & " AND " & _
									"PackageID = " & lngOldPackageID & " AND " & _
									"ChemicalID = " & lngOldChemicalID

								' Special provisions stored against the old shipment, package and
								' chemical are duplicated with the new shipment and package ids;
								' the chemical id written is whatever the set's ChemicalID field
								' holds after the insert.
								Sys.objCommonDB.ExecuteSQL(strSQL)

								objShipChemical.MoveNext()
							End While
						End If
					End If

					objShipPackage.MoveNext()
				End While
			End If
		End If

		'Get the OverPack Information
		strSQL = "SELECT * FROM ShipOverPack WHERE ShipmentID = " & v_lngShipmentID

		If Not Sys.objCommonDB.OpenArraySet(strSQL, objShipOverPack) Then
			'No OverPack to Copy
		Else
			If objShipOverPack.IsEmptySet() Then
				'No OverPack to Copy
			Else
				'Insert the OverPack information
				objShipOverPack.MoveFirst()
				' Overpacks are copied after packages so that each new overpack id can be written
				' onto the copied packages: old overpack 10 copied as 55 turns every package of
				' the new shipment with OverPackID 10 into 55.
				While Not objShipOverPack.EOF
					lngOldOverPackID = objShipOverPack.DefField("OverPackID").Value
					objShipOverPack.DefField("ShipmentID").Value = lngNewShipmentID
					objShipOverPack.AddToDB("OVERPACKID")

					'Get the New OverPackID
					strSQL = "SELECT @@IDENTITY As RowID"
					If Not Sys.objCommonDB.OpenArraySet(strSQL, objArray) Then
					Else
						If Not objArray.IsEmptySet() Then
							'Leave the Data for the current record
							lngNewOverPackID = objArray.DefField("RowID").Value
						End If
					End If

					strSQL = "UPDATE ShipPackage SET OverPackID = " & lngNewOverPackID & " WHERE ShipmentID = " & lngNewShipmentID & " AND OverPackID = " & lngOldOverPackID
					Sys.objCommonDB.ExecuteSQL(strSQL)

					objShipOverPack.MoveNext()
				End While
			End If
		End If

		' The result is the new shipment id, or zero if the source shipment could not be read or
		' was not found.
		CopyShipment = lngNewShipmentID

	End Function

	''' <summary>
	''' Company flags choose between plain and laser form variants, and r_strReportTitle receives a
	''' display title alongside the returned report key.
	''' </summary>
	Private Function SilentReportName(ByRef Sys As CS.clsSystem, ByRef Shipment As clsShipment, ByRef r_strReportTitle As String) As String
		'----------------------------------------------------------------
		'gets Silent Report name depending on the mode
		'----------------------------------------------------------------
		Dim objMiscFields As DBL.Arrayset = Nothing
		Dim strSQL As String
		Dim strReportName As String = ""

		strSQL = "SELECT UseCRViewer, UseAltSeq, UseNewSubRisk, UPSLaserForm, UseFedExForm FROM Company " & _
				" WHERE CompanyID = '" & VBP.ApConv(Sys.objSecurity.CompanyID) & "'"

		' A company query that runs but finds no row returns an empty name and leaves the title
		' untouched.
		If Sys.objCommonDB.OpenArraySet(strSQL, objMiscFields) AndAlso objMiscFields.IsEmptySet Then
			Return strReportName
		End If

		' Mode ids 207, 11 and 13 pick the Airborne report before the region type is considered.
		If Shipment.ModeID = 207 Or Shipment.ModeID = 11 Or Shipment.ModeID = 13 Then
			r_strReportTitle = "Airborne (212)"
			strReportName = "AIRBORNE"
		Else
			'International

			If Shipment.RegType = 1 Then
				' RegType 1 takes the international table and any other value the domestic one;
				' for example international ModeNum 8 with UseFedExForm set returns
				' FEDEXLASERFORM, titled "FedEx Ground".
				Select Case Shipment.ModeNum
					Case 2, 3 : r_strReportTitle = "Shipper Declaration" : strReportName = "LASERAIRBILL"
					Case 6, 7
						r_strReportTitle = "UPS Form"
						strReportName = "UPSFORM"
						' The UPS laser variant is used whenever the company flag holds anything
						' other than False.
						If objMiscFields.DefField("UPSLaserForm").Value <> False Then strReportName = "UPSLASERFORM"
					Case 8
						r_strReportTitle = "FedEx Ground"
						If objMiscFields.DefField("UseFedExForm").Value <> False Then
							strReportName = "FEDEXLASERFORM"
						Else
							strReportName = "FEDEXGROUND"
						End If
					Case 9 'Added MultiModal Brazil
						r_strReportTitle = "MultiModal Dangerous Goods Declaration"
						' Portuguese shipments get the Brazil variant of the multimodal
						' declaration.
						If Shipment.Portuguese Then
							strReportName = "LASERMULTIMODALBRAZIL"
						Else
							strReportName = "LASERMULTIMODAL"
						End If
					Case Else : r_strReportTitle = "Laser Ground Bill" : strReportName = "LASERGROUNDBILL"
				End Select


			Else
				'Domestic
				Select Case Shipment.ModeNum
					Case 2, 3, 6, 7
						' In the domestic table, ModeID 12 switches ModeNum 2, 3, 6 and 7 to the
						' alternate FedEx airbill layout.
						If Shipment.ModeID = 12 Then
							r_strReportTitle = "Shipper Declaration (LOGOS #157295 6/01)"
							strReportName = "LASERAIRBILLFEDEXALT"
						Else
							r_strReportTitle = "Shipper Declaration"
							strReportName = "LASERAIRBILL"
						End If
					Case 9 'Added MultiModal=9Brazil 
						r_strReportTitle = "MultiModal Dangerous Goods Declaration"
						If Shipment.Portuguese Then
							strReportName = "LASERMULTIMODALBRAZIL"
						Else
							strReportName = "LASERMULTIMODAL"
						End If
					Case Else : r_strReportTitle = "Laser Ground Bill" : strReportName = "LASERGROUNDBILL"
				End Select
			End If
		End If

		SilentReportName = strReportName
	End Function

	Public Function ValidShipmentAdd(ByRef Sys As CS.clsSystem, ByVal v_intRegType As Integer, _
										ByVal v_lngShipmentID As Long, ByVal v_blnPackageAdd As Boolean, _
										ByRef r_strErrors As String, Optional v_lngOverPackID As Long = 0, _
										Optional v_blnFromInterface As Boolean = False) As Boolean
		'------------------------------------------------------------------------
		' Check if a shipment is allowed to be added to the manifest
		' Returns True if the Shipment is ok, False if error
		'------------------------------------------------------------------------
		Dim objPackage As DBL.Arrayset = Nothing
		Dim objTemp As DBL.Arrayset = Nothing
		Dim strSQL As String
		Dim strMsg As String

		' The result starts as valid and each rule below can only turn it false; r_strErrors is
		' never cleared, only set by rules that carry an error code or message.
		ValidShipmentAdd = True
		'-----Dependent on other filters-----

		If Sys.g_bln49CFR And Sys.g_strSysType = "B" Then
			' With 49CFR on and system type "B", every add is refused with error 121 before any
			' database read.
			r_strErrors = GetErrorDesc(Sys, 121, "")
			ValidShipmentAdd = False
			Exit Function
		Else
			'If Packages exist, the shipment cannot be changed
			strSQL = "SELECT HazmatID FROM ShipChemical " & _
							" WHERE ShipmentID = " & v_lngShipmentID
			' The shipment's chemical rows are counted here; if they cannot be read, the add is
			' refused without an error message.
			If Not Sys.objCommonDB.OpenArraySet(strSQL, objTemp) Then
				ValidShipmentAdd = False
			Else
				strSQL = "SELECT Modes.ModeNum, Modes.ModeID " & _
								"FROM Shipments " & _
								"INNER JOIN Modes ON Shipments.ModeID = Modes.ModeID AND Shipments.RegType = Modes.RegType " & _
								"WHERE Shipments.ShipmentID = " & v_lngShipmentID
				If Not Sys.objCommonDB.OpenArraySet(strSQL, objPackage) Then
					Exit Function
				End If
				' ArrayCount + 1 counts the existing chemical rows plus the one being added: with
				' two rows already, 2 + 1 = 3 reaches the limit, so ModeNum 6 or 7 is refused with
				' error 122, and ModeNum 8 with error 123 but only for RegType 1.
				If (objPackage.DefField("ModeNum").Value = 6 Or objPackage.DefField("ModeNum").Value = 7) And (objTemp.ArrayCount + 1 >= 3) Then
					r_strErrors = GetErrorDesc(Sys, 122, "")
					ValidShipmentAdd = False
				ElseIf objPackage.DefField("ModeNum").Value = 8 And v_intRegType = 1 And objTemp.ArrayCount + 1 >= 3 Then
					r_strErrors = GetErrorDesc(Sys, 123, "")
					ValidShipmentAdd = False
				Else
					' Adding a package outside an overpack under ModeNum 6, 7 or 8, or ModeID 304,
					' needs confirmation that the packages are being overpacked.
					If v_blnPackageAdd And v_lngOverPackID = 0 Then
						If objPackage.DefField("ModeNum").Value = 6 Or objPackage.DefField("ModeNum").Value = 7 Or objPackage.DefField("ModeNum").Value = 8 Or objPackage.DefField("ModeID").Value = 304 Then
							If Not v_blnFromInterface Then
								strMsg = "Only one package per shipment allowed with " & IIf(objPackage.DefField("ModeNum").Value = 8, "FedEx", "UPS") & " unless you are overpacking these packages!" & vbCr & vbCr & "Are you overpacking these packages?"
								' When run interactively the user is asked, with No as the default
								' button; answering No refuses the add and Yes leaves it valid.
								If MsgBox(strMsg, vbQuestion + vbYesNo + vbDefaultButton2, "Haz-Shipper") = vbNo Then
									ValidShipmentAdd = False
								Else
									
								End If
							Else
								' From the interface there is no prompt: the add is refused and
								' r_strErrors ends up holding the literal one-package message,
								' which replaces the text looked up for error 125.
								r_strErrors = GetErrorDesc(Sys, 125, "")
								r_strErrors = "Only one package per shipment allowed with " & IIf(objPackage.DefField("ModeNum").Value = 8, "FedEx", "UPS") & " unless you are overpacking these packages!"
								ValidShipmentAdd = False
							End If
						Else
						End If
					Else
					End If
				End If
			End If
		End If

	End Function

End Module
