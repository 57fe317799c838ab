Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports System.Data.SqlClient
Imports CommonSystem.Utility
Imports CommonDBLayer.Arrayset
Imports CommonSystem
Imports CommonSystem.ReportManager
Imports IxvaRio
Imports CyleNix
Imports VBP_Library
Imports CommonDBLayer

Partial Public Module HazShipperCommonAll


	''' <summary>
	''' Special routine called from the Import module to import a shipment with no interaction.
	''' Doesn't screen at all, but just validates the information and if it's good, imports it into the Shipments
	''' table and allows it to be printed, if requested.
	''' </summary>
	''' <param name="Sys">Common System Reference</param>
	''' <param name="v_lngImportNum">Number of the import batch</param>
	''' <param name="r_strErrors">Errors reference string</param>
	''' <param name="v_blnPrint">Flag to indicate it should print or not print after saving</param>
	''' <param name="r_strPDFAsBase64">Base64 encoded string to return</param>
	''' <returns>ShipmentID created</returns>
	''' <remarks></remarks>
	Public Function SilentShipmentImport(ByRef Sys As CommonSystem.clsSystem, ByVal v_lngImportNum As Long, ByRef r_strErrors As String, ByVal v_blnPrint As Boolean, Optional ByRef r_strPDFAsBase64 As String = "") As Long

		Dim rsImportInfo As Arrayset = Nothing				' Arrayset with the import information to read from
		Dim rsTempTemplate As Arrayset = Nothing				' Arrayset with temporary items that we might want to delete
		Dim strSQL As String				' SQL Statement
		Dim lngPackageID As Long			' Looping Package ID
		Dim lngChemicalID As Long			' Looping Chemical ID
		Dim lngShipmentID As Long			' Shipment ID of the shipment created
		Dim lngLastPackageID As Long		' Package ID of the package created
		Dim lngTemplateID As Long			' Template ID to use on the line item
		Dim strReportName As String		' Report Name

		Dim strReportStore As String = ""		' Report Storage Path

		Dim blnSaveAsTemplate As Boolean		' Flag indicating if Save As Template was checked
		Dim strTemplateName As String = ""		' Name for the template
		Dim strTemplateNotes As String = "" ' Notes for the template
		Dim lngShipCreateTemplateID As Long 'Template ID to use on the first line item


		blnSaveAsTemplate = False
		lngShipmentID = 0
		r_strPDFAsBase64 = ""

		' Object Variable used for all shipment/package/chemical information
		Dim BaseShip As New clsValidShip
		BaseShip.Sys = Sys

		' Pull back the header line information about the imports first
		' we store the line number with this import batch and we use that as the ImportNum
		' in Shipments, now to find out what to create the shipment as, import as, whatever
		' we go back to the Haz_Shipments table to find out that information.
		strSQL = "SELECT LineNumber, SeparatePackage, OverPackedID, RegType, TemplateName, TemplateNotes, SaveAsTemplate " _
			   & "FROM HazShipper_Import WHERE ImportNum = " & v_lngImportNum & " AND (CancelLineItem = 0 OR CancelLineItem Is Null) " _
			   & "ORDER BY LineNumber"
		If Sys.objCommonDB.OpenArraySet(strSQL, rsImportInfo) = True Then
			If Not rsImportInfo.IsEmptySet Then

				' loop through the recordset
				Do While Not rsImportInfo.EOF
					' The first uncancelled line sets up the shipment: it reads the
					' save-as-template settings, sets RegType and, if the line names a template,
					' copies it into a new shipment. Every later line adds to the shipment built
					' so far.
					If rsImportInfo.AbsolutePosition = 0 Then

						If rsImportInfo.DefField("SaveAsTemplate").Value() <> 0 Then
							blnSaveAsTemplate = True
							strTemplateName = rsImportInfo.DefField("TemplateName").Value()
							strTemplateNotes = rsImportInfo.DefField("TemplateNotes").Value()
						End If

						' With save-as-template on, TemplateName holds the name to save under, not
						' a template to load. It is blanked here so the check below does not
						' reject it as an unknown template.
						If blnSaveAsTemplate = True Then rsImportInfo.DefField("TemplateName").Value() = ""

						lngTemplateID = 0
						' Only lngTemplateID is used; the Boolean result is ignored. It stays 0
						' when the line resolves to no template.
						If BaseShip.IsImportTemplate(rsImportInfo.DefField("LineNumber").Value(), lngTemplateID) Then
						End If

						' A non-blank template name that resolved to no template stops the whole
						' import with 0 and an error message.
						If lngTemplateID = 0 And Len(Trim(rsImportInfo.DefField("TemplateName").Value())) > 0 Then
							r_strErrors = "Invalid Template Name (" & rsImportInfo.DefField("TemplateName").Value() & ")!"
							SilentShipmentImport = 0
							Exit Function
						Else


							BaseShip.Shipment.RegType = rsImportInfo.DefField("RegType").Value()
							' We need to reset the BaseShip.Shipment.TemplateID in case we aren't using a template
							' and this isn't the first line
							' we do this because we are using the same object for all of the shipments
							BaseShip.Shipment.TemplateID = lngTemplateID
							If (BaseShip.Shipment.TemplateID > 0) Then

								' if the line was designated to be a template then we will create it as a template
								' note that this piece will only catch the first shipment in the file
								lngShipCreateTemplateID = CopyShipment(Sys, BaseShip.Shipment.TemplateID, "", "", 0, BaseShip.Shipment.CustomerID, False, BaseShip.Shipment.UserField, BaseShip.Shipment.ImportNum, BaseShip.Shipment.RegType, lngPackageID, lngChemicalID, "", "")
								BaseShip.Shipment.ShipmentID = lngShipCreateTemplateID
								BaseShip.Shipment.LoadShipment()
								BaseShip.Package.PackageID = lngPackageID
								BaseShip.Package.LoadPackage()
								BaseShip.Chemical.ChemicalID = lngChemicalID
								BaseShip.Chemical.LoadChemical()
							End If
						End If


					Else

						If blnSaveAsTemplate = True Then rsImportInfo.DefField("TemplateName").Value() = ""

						' Checks that this line may join the current shipment, in the same package
						' or a separate one. On failure r_strErrors carries the reason and nothing
						' more is saved.
						If Not ValidShipmentAdd(Sys, BaseShip.Shipment.RegType, BaseShip.Shipment.ShipmentID, rsImportInfo.DefField("SeparatePackage").Value <> 0, r_strErrors, rsImportInfo.DefField("OverPackedID").Value(), True) Then
							SilentShipmentImport = 0
							Exit Function
						End If

						lngTemplateID = 0
						If BaseShip.IsImportTemplate(rsImportInfo.DefField("LineNumber").Value(), lngTemplateID) Then
						End If

						If lngTemplateID = 0 And Len(Trim(rsImportInfo.DefField("TemplateName").Value())) > 0 Then
							r_strErrors = "Invalid Template Name (" & rsImportInfo.DefField("TemplateName").Value() & ")!"
							SilentShipmentImport = 0
							Exit Function
						ElseIf lngTemplateID > 0 Then
							' A separate-package line passes package 0 so the template loads into
							' a new package. Otherwise it loads into the current package.
							If Not LoadTemplateIntoShipment(Sys, BaseShip.Shipment.ShipmentID, CType(VB.IIf((rsImportInfo.DefField("SeparatePackage").Value() <> 0), 0, BaseShip.Package.PackageID), Long), lngTemplateID, r_strErrors, lngPackageID, lngChemicalID) Then
								SilentShipmentImport = 0
								Exit Function
							Else
								BaseShip.Shipment.ShipmentID = lngShipmentID
								BaseShip.Shipment.LoadShipment()
								BaseShip.Package.PackageID = lngPackageID
								BaseShip.Package.LoadPackage()
								BaseShip.Chemical.ChemicalID = lngChemicalID
								BaseShip.Chemical.LoadChemical()
							End If
						Else
							' A fresh object stops the previous line's chemical values from
							' carrying over. The shipment saved by the previous line is reloaded.
							' Its last package is reused unless this line asks for a separate
							' package.
							BaseShip = New clsValidShip
							BaseShip.Sys = Sys
							BaseShip.Shipment.ShipmentID = lngShipmentID
							BaseShip.Shipment.LoadShipment()
							If rsImportInfo.DefField("SeparatePackage").Value = 0 Then
								BaseShip.Package.PackageID = lngLastPackageID
								BaseShip.Package.LoadPackage()
							End If

						End If
					End If

					' Set the Import Number in the Shipment Object
					' Note that this import number is only the LineNumber and this may not be unique to this 
					' network
					BaseShip.SetImportNum(rsImportInfo.DefField("LineNumber").Value(), True)

					' Validate that the shipment information is all entered in correctly
					If Not BaseShip.ValidShipment(r_strErrors) Then
						SilentShipmentImport = 0
						Exit Function
					End If

					' do full validation on the shipment
					If Not BaseShip.ShipmentValidate(r_strErrors) Then
						' When not printing and past the first line, only this line's chemical and
						' special-provision rows are removed. The shipment ID is returned so the
						' earlier lines stay saved. Otherwise the import returns 0.
						If v_blnPrint = False And rsImportInfo.AbsolutePosition > 0 Then
							strSQL = "DELETE FROM ShipChemical WHERE ChemicalID = " & BaseShip.Chemical.ChemicalID
							Call Sys.objCommonDB.ExecuteSQL(strSQL)
							strSQL = "DELETE FROM SpecialProvisions WHERE ChemicalID = " & BaseShip.Chemical.ChemicalID
							Call Sys.objCommonDB.ExecuteSQL(strSQL)
							SilentShipmentImport = BaseShip.Shipment.ShipmentID
						Else
							SilentShipmentImport = 0
						End If
						Exit Function
					End If


					BaseShip.Shipment.ValidShip = True
					BaseShip.Shipment.InvalidShipReason = ""

					' Store the Export Number in the Shipment record
					BaseShip.Shipment.ImportNum = v_lngImportNum

					' Mark Printed to true so it other vs ground can be sorted.
					If rsImportInfo.ArrayCount = rsImportInfo.AbsolutePosition And v_blnPrint = True Then
						BaseShip.Shipment.Log2Manifest = True
					End If

					' Set the CertType
					SetCertType(Sys, BaseShip.Shipment)

					' Save the shipment information
					BaseShip.Shipment.SaveShipment()

					' Link the Package and Save the package information
					BaseShip.Package.ShipmentID = BaseShip.Shipment.ShipmentID
					' The package is saved after the shipment so it carries the shipment's saved
					' ID.
					BaseShip.Package.SavePackage()

					' Save the chemical information
					BaseShip.Chemical.Shipment = BaseShip.Shipment
					BaseShip.Chemical.Package = BaseShip.Package

					' The chemical is linked only after both parent records are saved, so both IDs
					' are the saved ones.
					BaseShip.Chemical.ShipmentID = BaseShip.Shipment.ShipmentID
					BaseShip.Chemical.PackageID = BaseShip.Package.PackageID
					BaseShip.Chemical.SaveChemical()

					' These are kept for the next line, which rebuilds BaseShip from the saved
					' shipment and package.
					lngShipmentID = BaseShip.Shipment.ShipmentID
					lngLastPackageID = BaseShip.Package.PackageID


					rsImportInfo.MoveNext()
				Loop

				If BaseShip.Shipment.ShipmentID > 0 Then
					If blnSaveAsTemplate = True Then
						' An existing template with the same name, RegType and company is deleted
						' with all its child rows, so the new shipment replaces it. The current
						' shipment cannot match because its Template flag is not set yet.
						strSQL = "SELECT ShipmentID FROM Shipments " _
							   & "WHERE Template <> 0 AND RegType = " & BaseShip.Shipment.RegType _
							   & " AND TemplateName = '" & ApConv(strTemplateName) & "'" _
							   & " AND CompanyID = '" & ApConv(Sys.objSecurity.CompanyID) & "'"
						If Sys.objCommonDB.OpenArraySet(strSQL, rsTempTemplate) = True Then
							If Not rsTempTemplate.IsEmptySet Then
								strSQL = "DELETE FROM Shipments WHERE ShipmentID = " & rsTempTemplate.DefField("ShipmentID").Value
								Call Sys.objCommonDB.ExecuteSQL(strSQL)
								strSQL = "DELETE FROM ShipPackage WHERE ShipmentID = " & rsTempTemplate.DefField("ShipmentID").Value
								Call Sys.objCommonDB.ExecuteSQL(strSQL)
								strSQL = "DELETE FROM ShipChemical WHERE ShipmentID = " & rsTempTemplate.DefField("ShipmentID").Value
								Call Sys.objCommonDB.ExecuteSQL(strSQL)
								strSQL = "DELETE FROM SpecialProvisions WHERE ShipmentID = " & rsTempTemplate.DefField("ShipmentID").Value
								Call Sys.objCommonDB.ExecuteSQL(strSQL)
								strSQL = "DELETE FROM ShipOverPack WHERE ShipmentID = " & rsTempTemplate.DefField("ShipmentID").Value
								Call Sys.objCommonDB.ExecuteSQL(strSQL)
							End If
						End If
						' when creating a template, we need to make sure the template name and notes  get stored correctly
						strSQL = "UPDATE Shipments SET Template = 1, TemplateName = '" & ApConv(strTemplateName) & "', TemplateNotes = '" & ApConv(strTemplateNotes) & "' " _
							   & "WHERE ShipmentID = " & BaseShip.Shipment.ShipmentID
						Call Sys.objCommonDB.ExecuteSQL(strSQL)

					ElseIf v_blnPrint = True And BaseShip.Shipment.NoShippingPapers = False And Len(Trim(BaseShip.Shipment.PrinterName)) > 0 Then

						' This branch and the next are identical except for the printer. A blank
						' PrinterName falls through to default printing.
						strReportName = SilentReportName(Sys, BaseShip.Shipment, strReportStore)

						VBP_Library.RunReport(Sys, strReportName, strReportStore, strReportStore, "", "PRINTPAPERWORK.SHIPMENTID = " & BaseShip.Shipment.ShipmentID, "", "N", "N", "", "", True, False, BaseShip.Shipment.PrinterName, BaseShip.Shipment.ShipmentID, 0, 0, 0, "", 1)

					ElseIf v_blnPrint = True And BaseShip.Shipment.NoShippingPapers = False And Len(Trim(BaseShip.Shipment.PrinterName)) = 0 Then
						strReportName = SilentReportName(Sys, BaseShip.Shipment, strReportStore)
						' We are running this report with No Printer name which bubbles up the default printing.

						VBP_Library.RunReport(Sys, strReportName, strReportStore, strReportStore, "", "PRINTPAPERWORK.SHIPMENTID = " & BaseShip.Shipment.ShipmentID, "", "N", "N", "", "", True, False, BaseShip.Shipment.PrinterName, BaseShip.Shipment.ShipmentID, 0, 0, 0, "", 1)

					End If
				End If

				' Returns the last saved shipment's ID. It is 0 if the batch query fails or the
				' batch has no uncancelled lines.
				SilentShipmentImport = BaseShip.Shipment.ShipmentID
			End If
		End If

	End Function

	''' <summary>
	''' Run the query on the department and the company name to back populate the DeptName and CompanyName
	''' </summary>
	''' <param name="Sys">Common System Reference</param>
	''' <param name="v_lngShipmentID">ShipmentID to update</param>
	''' <param name="v_strDepartment">Department for the shipment</param>
	''' <remarks></remarks>
	Public Sub UpdateShipFromInformation(ByRef Sys As CommonSystem.clsSystem, ByVal v_lngShipmentID As Long, ByVal v_strDepartment As String)

		Dim strSQL As String		' Temporary SQL Statement

		' Jet and MariaDB need UPDATE ... INNER JOIN ... SET, while the other databases use UPDATE
		' ... SET ... FROM. Both copy the company's name, address and phone onto this one shipment.
		' Without a matching Company row nothing changes.
		If Sys.DBType = clsSystem.DBTypeType.JetDB Or Sys.DBType = clsSystem.DBTypeType.DBMySQL Then
			strSQL = "UPDATE Shipments INNER JOIN Company ON Company.CompanyID = Shipments.CompanyID " _
				   & "SET Shipments.CompanyName = Company.Name, Shipments.CompanyAdd1 = Company.Address, " _
				   & "Shipments.CompanyAdd2 = Company.Address2, Shipments.CompanyCity = Company.City, " _
				   & "Shipments.CompanyState = Company.State, Shipments.CompanyZip = Company.Zip, " _
				   & "Shipments.CompanyCountry = Company.Country, Shipments.CompanyPhone = Company.Phone " _
				   & "WHERE Shipments.ShipmentID = " & v_lngShipmentID
			Call Sys.objCommonDB.ExecuteSQL(strSQL)
		Else
			strSQL = "UPDATE Shipments SET Shipments.CompanyName = Company.Name, Shipments.CompanyAdd1 = Company.Address, " _
				   & "Shipments.CompanyAdd2 = Company.Address2, Shipments.CompanyCity = Company.City, " _
				   & "Shipments.CompanyState = Company.State, Shipments.CompanyZip = Company.Zip, " _
				   & "Shipments.CompanyCountry = Company.Country, Shipments.CompanyPhone = Company.Phone " _
				   & "FROM Shipments INNER JOIN Company ON Company.CompanyID = Shipments.CompanyID " _
				   & "WHERE Shipments.ShipmentID = " & v_lngShipmentID

			Call Sys.objCommonDB.ExecuteSQL(strSQL)
		End If


		' v_strDepartment only decides whether to run this update. The join matches on the
		' department already stored on the shipment, not on this parameter.
		If Len(Trim(v_strDepartment)) > 0 Then
			If Sys.DBType = clsSystem.DBTypeType.JetDB Or Sys.DBType = clsSystem.DBTypeType.DBMySQL Then
				' Departments are matched by company and department together, so the same
				' department code under another company is never used.
				strSQL = "UPDATE Shipments INNER JOIN Departments ON Departments.CompanyID = Shipments.CompanyID And Departments.Department = Shipments.Department " _
					   & "SET Shipments.DeptName = Departments.Name, Shipments.DeptAdd1 = Departments.Address, " _
					   & "Shipments.DeptAdd2 = Departments.Address2, Shipments.DeptCity = Departments.City, " _
					   & "Shipments.DeptState = Departments.State, Shipments.DeptZip = Departments.Zip, " _
					   & "Shipments.DeptCountry = Departments.Country, Shipments.DeptPhone = Departments.Phone " _
					   & "WHERE Shipments.ShipmentID = " & v_lngShipmentID
				Call Sys.objCommonDB.ExecuteSQL(strSQL)
			Else
				strSQL = "UPDATE Shipments SET Shipments.DeptName = Departments.Name, Shipments.DeptAdd1 = Departments.Address, " _
					   & "Shipments.DeptAdd2 = Departments.Address2, Shipments.DeptCity = Departments.City, " _
					   & "Shipments.DeptState = Departments.State, Shipments.DeptZip = Departments.Zip, " _
					   & "Shipments.DeptCountry = Departments.Country, Shipments.DeptPhone = Departments.Phone " _
					   & "FROM Shipments INNER JOIN Departments ON Departments.CompanyID = Shipments.CompanyID And Departments.Department = Shipments.Department " _
					   & "WHERE Shipments.ShipmentID = " & v_lngShipmentID

				Call Sys.objCommonDB.ExecuteSQL(strSQL)
			End If
		End If
	End Sub


End Module
