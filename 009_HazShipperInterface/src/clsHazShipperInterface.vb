' Holds a caller's login, company and shipment context, then opens the matching shipment form or a
' silent importer and hands those values on. A caller fills the public x fields and calls Show. If
' Show runs interactively and neither ShipmentID nor ImportNum is set, SaveImport2Table first
' writes those fields as one row in HAZSHIPPER_IMPORT, and the new number goes to the form. After
' the form or importer finishes, the shipment ID and the error number, line and description are
' copied back into this object for the caller to read. The print, tracking and customer methods
' each open one dialog, passing the same credentials.
Imports System.Runtime.InteropServices
Imports CommonSystem

''' <summary>
''' With ClassInterfaceType.None, no class interface is generated, so COM clients reach the members
''' declared in _clsHazShipperInterface through that interface. The fixed GUID keeps the class ID
''' the same each time it is built and registered.
''' </summary>
<Guid("E6993A27-A993-4590-BA02-05C642C6535D")>
<ClassInterface(ClassInterfaceType.None)>
Public Class clsHazShipperInterface
	Implements _clsHazShipperInterface

	Private m_strUserID As String
	Private m_strPassword As String
	Private m_strCompanyID As String
	Private m_strDepartment As String
	''' <summary>
	''' Show and the shipments form use this value. PrintPapers and UpdateTrackNum ignore it and
	''' always pass CFR.
	''' </summary>
	Private m_intRegType As Utility.RegTypeType
	''' <summary>
	''' Read by Show before the dialog opens and overwritten afterwards with the ID the form or
	''' importer reports.
	''' </summary>
	Private m_lngShipmentID As Int64
	Private m_lngPackageID As Int64
	Private m_lngChemicalID As Int64
	''' <summary>
	''' A zero here, together with a zero ShipmentID, makes Show create a new import row.
	''' SaveImport2Table also stores the new row number here.
	''' </summary>
	Private m_lngImportNum As Int64
	''' <summary>
	''' Chooses between the interactive form and the silent importer in Show. UpdateCustomer also
	''' passes it to the customer form.
	''' </summary>
	Private m_blnSilent As Boolean

	''' <summary>
	''' Set only by Show, from the form or importer after it finishes. Before that call it keeps its
	''' default or whatever the caller assigned.
	''' </summary>
	Private m_lngInterfaceErrorNumber As Int64
	Private m_lngInterfaceLineNumber As Int64
	Private m_strInterfaceErrorDescription As String

	''' <summary>
	''' Staging values that SaveImport2Table writes as columns of one import row. They have no
	''' effect on the silent path, which reads an existing row.
	''' </summary>
	Public xHazmatID As Int64 = 0
	Public xTemplatename As String = ""
	Public xModeID As Int64 = 0
	Public xOuterQty As Int64 = 0
	Public xOuterPackID As Int64 = 0
	Public xWeight As Int64 = 0
	Public xWeightType As String = ""
	''' <summary>
	''' Each "Y"/"N" flag becomes 1 only when it is exactly "Y". Lowercase "y", blank or any other
	''' text is written as 0.
	''' </summary>
	Public xShipExc As String = "N"
	Public xShipNonBulk As String = "N"
	Public xShipBulk As String = "N"
	Public xShip17313 As String = "N"
	Public xInnerQty As Int64 = 0
	Public xQty As Int64 = 0
	''' <summary>
	''' Unlike the Int64 outer pack ID, this is a string, so it is written as quoted text.
	''' </summary>
	Public xInnerPackID As String = ""
	Public xUnitsAbbr As String = ""
	Public xTechnicalName As String = ""
	''' <summary>
	''' Double fields go into the SQL through Str, which always uses a period as the decimal
	''' separator, whatever the locale. For example, 2.5 becomes " 2.5" with a leading sign space.
	''' </summary>
	Public xChemicalWeight As Double = 0
	Public xExplosiveID As String = ""
	Public xUserField As String = ""
	Public xCustomerID As String = ""
	Public xAirwayBill As String = ""
	Public xAirPortArr As String = ""
	Public xReferenceNum As String = ""
	Public xSeparatePackage As String = "N"
	Public xOverPackedID As Int64 = 0
	Public xPrinterName As String = ""
	Public xFlashPoint As Int64 = 0
	Public xPKGroup As String = ""
	Public xAddSolution As String = "N"
	Public xAddMixture As String = "N"
	Public xShipMarine As String = "N"
	Public xExcepted As String = "N"
	Public xHandling As String = ""
	Public xIMOInstruction As String = ""
	Public xLithiumType As Integer = 0
	Public xLithiumPosition As Integer = 0
	Public xLithiumCells As Integer = 0
	Public xLithiumBatteries As Integer = 0
	Public xLithiumProtoType As String = "N"
	Public xLithiumDamaged As String = "N"
	Public xLithiumContentCell As Integer = 0
	Public xLithiumContentBattery As Integer = 0
	Public xLithiumWaste As String = "N"
	Public xAuth As String = ""
	Public xNetWeight As Double = 0
	Public xNetWeightType As String = ""
	Public xActivatorWeight As Double = 0
	Public xBaseWeight As Double = 0
	Public xActivatorType As String = ""
	Public xOrganicType As Int64 = 0
	Public xTotalHazmat As Double = 0
	Public xConcentration As String = ""
	Public xLoadNum As String = ""
	Public xSaveAsTemplate As String = "N"
	Public xTemplateNotes As String = ""
	Public xCancelLineItem As String = "N"

	Property ChemicalID As Int64 Implements _clsHazShipperInterface.ChemicalID
		Get
			Return m_lngChemicalID
		End Get
		Set(ByVal value As Int64)
			m_lngChemicalID = value
		End Set
	End Property

	Property CompanyID As String Implements _clsHazShipperInterface.CompanyID
		Get
			Return m_strCompanyID
		End Get
		Set(ByVal value As String)
			m_strCompanyID = value
		End Set
	End Property

	Property Department As String Implements _clsHazShipperInterface.Department
		Get
			Return m_strDepartment
		End Get
		Set(ByVal value As String)
			m_strDepartment = value
		End Set
	End Property

	Property ImportNum As Int64 Implements _clsHazShipperInterface.ImportNum
		Get
			Return m_lngImportNum
		End Get
		Set(ByVal value As Int64)
			m_lngImportNum = value
		End Set
	End Property

	Property InterfaceErrorDescription As String Implements _clsHazShipperInterface.InterfaceErrorDescription
		Get
			Return m_strInterfaceErrorDescription
		End Get
		Set(ByVal value As String)
			m_strInterfaceErrorDescription = value
		End Set
	End Property

	Property InterfaceErrorNumber As Int64 Implements _clsHazShipperInterface.InterfaceErrorNumber
		Get
			Return m_lngInterfaceErrorNumber
		End Get
		Set(ByVal value As Int64)
			m_lngInterfaceErrorNumber = value
		End Set
	End Property

	Property InterfaceLineNumber As Int64 Implements _clsHazShipperInterface.InterfaceLineNumber
		Get
			Return m_lngInterfaceLineNumber
		End Get
		Set(ByVal value As Int64)
			m_lngInterfaceLineNumber = value
		End Set
	End Property

	Property PackageID As Int64 Implements _clsHazShipperInterface.PackageID
		Get
			Return m_lngPackageID
		End Get
		Set(ByVal value As Int64)
			m_lngPackageID = value
		End Set
	End Property

	Property Password As String Implements _clsHazShipperInterface.Password
		Get
			Return m_strPassword
		End Get
		Set(ByVal value As String)
			m_strPassword = value
		End Set
	End Property

	Property RegType As Utility.RegTypeType Implements _clsHazShipperInterface.RegType
		Get
			Return m_intRegType
		End Get
		Set(ByVal value As Utility.RegTypeType)
			m_intRegType = value
		End Set
	End Property

	Property ShipmentID As Int64 Implements _clsHazShipperInterface.ShipmentID
		Get
			Return m_lngShipmentID
		End Get
		Set(ByVal value As Int64)
			m_lngShipmentID = value
		End Set
	End Property

	Property Silent As Boolean Implements _clsHazShipperInterface.Silent
		Get
			Return m_blnSilent
		End Get
		Set(ByVal value As Boolean)
			m_blnSilent = value
		End Set
	End Property

	Property UserID As String Implements _clsHazShipperInterface.UserID
		Get
			Return m_strUserID
		End Get
		Set(ByVal value As String)
			m_strUserID = value
		End Set
	End Property

	''' <summary>
	''' The result is the inverse of clsMisc.CancelShipment. That call returning True gives False
	''' here, and it returning False gives True.
	''' </summary>
	Public Function CancelShipment(v_lngShipmentID As Int64) As Boolean Implements _clsHazShipperInterface.CancelShipment
		Dim objCancelship As Haz_Shipment.clsMisc
		Dim blnResult As Boolean
		blnResult = True

		objCancelship = New Haz_Shipment.clsMisc
		If objCancelship.CancelShipment(Me.m_strUserID, Me.Password, Me.CompanyID, v_lngShipmentID) Then
			blnResult = False
		End If

		CancelShipment = blnResult
	End Function

	''' <summary>
	''' Builds the path from the drive letter of the current directory only. For example, a CurDir
	''' of "D:\Work\Bin" gives "D:\HazShipper\". The literal never ends in a backslash, so the
	''' following check always appends one.
	''' </summary>
	Public Function CurrentPath() As String
		Dim strRoot As String
		strRoot = Left$(CurDir(), 1) & ":\HazShipper"

		If Right$(strRoot, 1) <> "\" Then
			strRoot = strRoot & "\"
		End If

		CurrentPath = strRoot
	End Function

	Public Sub Show() Implements _clsHazShipperInterface.Show
		Dim frmShipper As frmShipments
		Dim objSilentImport As Haz_Shipment.clsSilentImport

		' In the interactive branch the values are copied to a new frmShipments. The dialog is
		' modal, so this method does not return until the user closes it.
		If Me.Silent = False Then
			frmShipper = New frmShipments

			With frmShipper
				.UserID = Me.UserID
				.Password = Me.Password
				.CompanyID = Me.CompanyID
				.Department = Me.Department
				.RegType = Me.RegType
				.ShipmentID = Me.ShipmentID
				.ImportNum = Me.ImportNum
				' Inside this branch Me.Silent is False, so the form always receives False here.
				.SilentImport = Me.Silent

				' VB's And evaluates both sides, which is harmless here. A new import row is
				' created only when both IDs are zero. If that insert fails, SaveImport2Table
				' returns 0 and the form gets ImportNum 0.
				If Me.ShipmentID = 0 And Me.ImportNum = 0 Then .ImportNum = SaveImport2Table()

				' Init runs after every property assignment, including the import number from the
				' line above, so it sees the final values.
				.Init()
				.ShowDialog()

				' These are read after ShowDialog returns, so they reflect what the form recorded
				' during the dialog.
				Me.ShipmentID = .ShipmentID
				Me.InterfaceErrorNumber = .InterfaceErrorNumber
				Me.InterfaceLineNumber = .InterfaceLineNumber
				Me.InterfaceErrorDescription = .InterfaceErrorDescription
			End With
		Else
			' The silent importer receives no ShipmentID and no new import row is created here.
			' The caller must set ImportNum to a row that already exists in the import table.
			objSilentImport = New Haz_Shipment.clsSilentImport

			With objSilentImport
				.UserID = Me.UserID
				.Password = Me.Password
				.CompanyID = Me.CompanyID
				.Department = Me.Department
				.RegType = Me.RegType
				.ImportNum = Me.ImportNum
				.ImportShipment()

				Me.ShipmentID = .ShipmentID
				Me.InterfaceErrorNumber = .InterfaceErrorNumber
				Me.InterfaceLineNumber = .InterfaceLineNumber
				Me.InterfaceErrorDescription = .InterfaceErrorDescription
			End With
			' Clears the local reference once the results have been copied out of the importer.
			objSilentImport = Nothing
		End If
	End Sub

	''' <summary>
	''' The parameters have the same names as the class properties and hide them, so the dialog gets
	''' the argument values rather than the stored ShipmentID, PackageID and ChemicalID. RegType is
	''' fixed to CFR.
	''' </summary>
	Sub PrintPapers(ShipmentID As Int64, PackageID As Int64, ChemicalID As Int64) Implements _clsHazShipperInterface.PrintPapers
		Dim frm As frmShippingPapers

		frm = New frmShippingPapers
		With frm
			.UserID = Me.UserID
			.Password = Me.Password
			.CompanyID = Me.CompanyID
			.ShipmentID = ShipmentID
			.PackageID = PackageID
			.ChemicalID = ChemicalID
			.RegType = Utility.RegTypeType.CFR
			.Init()
			.ShowDialog()
		End With
	End Sub

	''' <summary>
	''' Uses the same form class as PrintUPSCert. Only the PrintFedExCert flag set below tells the
	''' form which certificate to print.
	''' </summary>
	Public Sub PrintFedExCert() Implements _clsHazShipperInterface.PrintFedExCert
		Dim frm As frmPrintFedExCert

		frm = New frmPrintFedExCert
		With frm
			.UserID = Me.UserID
			.Password = Me.Password
			.CompanyID = Me.CompanyID
			.PrintFedExCert = True
			.Init()
			.ShowDialog()
		End With
	End Sub

	''' <summary>
	''' Passes the printer name and silent flag through to the certificate form. Their defaults are
	''' an empty name and False.
	''' </summary>
	Public Sub PrintUPSCert(Optional v_strPrinterName As String = "", Optional v_blnSilent As Boolean = False) Implements _clsHazShipperInterface.PrintUPSCert
		Dim frm As frmPrintFedExCert

		frm = New frmPrintFedExCert
		With frm
			.UserID = Me.UserID
			.Password = Me.Password
			.CompanyID = Me.CompanyID
			.PrintUPSCert = True
			.SilentCert = v_blnSilent
			.PrinterName = v_strPrinterName
			.Init()
			.ShowDialog()
		End With
	End Sub

	''' <summary>
	''' The ShipmentID argument hides the property, so the tracking form updates the shipment passed
	''' in, not the stored one.
	''' </summary>
	Public Sub UpdateTrackNum(ShipmentID As Int64, TrackingID As String) Implements _clsHazShipperInterface.UpdateTrackNum
		Dim frm As frmUpdateTrackingNumber

		frm = New frmUpdateTrackingNumber
		With frm
			.UserID = Me.UserID
			.Password = Me.Password
			.CompanyID = Me.CompanyID
			.ShipmentID = ShipmentID
			.TrackingID = TrackingID
			.RegType = Utility.RegTypeType.CFR
			.Init()
			.ShowDialog()
		End With
	End Sub

	''' <summary>
	''' The CompanyID parameter hides the property, so the customer form gets the argument's company
	''' rather than Me.CompanyID. Silent has no parameter, so it comes from the object.
	''' </summary>
	Public Sub UpdateCustomer(CustomerID As String, FirstName As String, LastName As String, Organization As String, Address As String, Address2 As String,
								City As String, Region2 As String, State As String, PostalCode As String, Country As String, ContactName As String, ContactTitle As String, PhoneNumber As String, FaxNumber As String,
								CustomerNote As String, CustBarCode As String, CompanyID As String, Inactive As Boolean, EmergencyNum As String) Implements _clsHazShipperInterface.UpdateCustomer
		Dim frm As frmUpdateCustomer

		frm = New frmUpdateCustomer
		With frm
			.UserID = Me.UserID
			.Password = Me.Password
			.CompanyID = CompanyID
			.SilentImport = Silent
			.CustomerID = CustomerID

			.FirstName = FirstName
			.LastName = LastName
			.Organization = Organization
			.Address = Address
			.Address2 = Address2
			.City = City
			.Region2 = Region2
			.State = State
			.PostalCode = PostalCode
			.Country = Country
			.ContactName = ContactName
			.ContactTitle = ContactTitle
			.PhoneNumber = PhoneNumber
			.FaxNumber = FaxNumber
			.CustomerNote = CustomerNote
			.CustBarCode = CustBarCode
			.Inactive = Inactive
			.EmergencyNum = EmergencyNum

			.Init()
			.ShowDialog()
		End With
	End Sub

	Public Sub AddEditCustomer(ByVal CompanyID As String, ByVal CustomerID As String, ByVal Country As String, Optional ByVal FirstName As String = "", Optional ByVal LastName As String = "", Optional ByVal Organization As String = "",
								Optional ByVal Address As String = "", Optional ByVal Address2 As String = "", Optional ByVal City As String = "", Optional ByVal Region As String = "", Optional ByVal State As String = "",
							Optional ByVal PostalCode As String = "", Optional ByVal ContactName As String = "", Optional ByVal ContactTitle As String = "", Optional ByVal PhoneNumber As String = "",
							Optional ByVal FaxNumber As String = "", Optional ByVal CustomerNote As String = "", Optional ByVal CustBarCode As String = "",
							Optional ByVal Inactive As Boolean = False, Optional ByVal EmergencyNum As String = "") Implements _clsHazShipperInterface.AddEditCustomer
		' Passes the arguments on in UpdateCustomer's order. CompanyID moves from first place to
		' near the end, and Region becomes Region2. Optional values left out arrive as empty
		' strings or False.
		UpdateCustomer(CustomerID, FirstName, LastName, Organization, Address, Address2, City, Region, State, PostalCode, Country, ContactName, ContactTitle, PhoneNumber, FaxNumber,
						CustomerNote, CustBarCode, CompanyID, Inactive, EmergencyNum)
	End Sub

	''' <summary>
	''' Uses a ctlHaz_Shipment only to reach a database connection through InitNoShow. It inserts
	''' one import row from the x fields, reads the row's identity and copies that value into the
	''' row's ImportNum column. It returns the number, or 0 if initialisation, the query or the
	''' result set fails.
	''' </summary>
	Private Function SaveImport2Table() As Int64
		Dim ctlHazShipment As Haz_Shipment.ctlHaz_Shipment
		Dim objArrayset As CommonDBLayer.Arrayset = Nothing
		Dim strSQL As String
		Dim lngImportNum As Int64
		' Starts as Nothing and is handed to the control before InitNoShow. The connection the
		' control sets up is read back from .Sys only after InitNoShow succeeds.
		Dim objSys As clsSystem = Nothing

		ctlHazShipment = New Haz_Shipment.ctlHaz_Shipment
		lngImportNum = 0

		With ctlHazShipment
			.Sys = objSys
			.UserID = Me.UserID
			.Password = Me.Password
			.CompanyID = Me.CompanyID
			.Department = Me.Department
			If .InitNoShow() = True Then
				objSys = .Sys
				' Text values go through CommonDBLayer.Utility.ApConv, and many are cut with Left
				' to fixed widths: template name 30, units 2, customer ID 20, activator type 1.
				' Numbers are placed unquoted. Department is this object's property, not an x
				' field.
				strSQL = "INSERT INTO HAZSHIPPER_IMPORT (REGTYPE, HAZMATID, TEMPLATENAME, MODEID, " &
						  "OUTERQTY, OUTERPACKID, WEIGHT, WEIGHTTYPE, SHIPEXC, SHIPNONBULK, SHIPBULK, INNERQTY, QTY, " &
						  "INNERPACKID, UNITSABBR, TECHNICALNAME, CHEMICALWEIGHT, EXPLOSIVEID, USERFIELD, CUSTOMERID, " &
						  "DEPARTMENT, AIRWAYBILL, AIRPORTARR, REFERENCENUM, SeparatePackage, OverPackedID, PrinterName, FLASHPOINT, " &
						  "PkGroup, AddSolution, AddMixture, ShipMarine, Excepted, Handling, IMOINSTRUCTION, LithiumType, LithiumPosition, LithiumCells, LithiumBatteries, " &
						  "LithiumPrototype, LithiumDamaged, LithiumContentCell, LithiumContentBattery, LithiumWaste, AUTH, " &
						  "NetWeight, NetWeightType, ActivatorWeight, " &
						  "BaseWeight, ActivatorType, OrganicType, TotalHazmat, Concentration, LOADNUM, SAVEASTEMPLATE, TemplateNotes, CancelLineItem, Ship17313) VALUES (" &
						  CStr(Me.RegType) & ", " & CStr(xHazmatID) & ", '" & CommonDBLayer.Utility.ApConv(Left(xTemplatename, 30)) & "', " & CStr(xModeID) & ", " & CStr(xOuterQty) & ", " & CStr(xOuterPackID) & ", " & CStr(xWeight) & "," &
						  " '" & CommonDBLayer.Utility.ApConv(xWeightType) & "', " & IIf(xShipExc = "Y", 1, 0) & ", " & IIf(xShipNonBulk = "Y", 1, 0) & ", " & IIf(xShipBulk = "Y", 1, 0) & ", " & CStr(xInnerQty) & ", " & CStr(xQty) & ", '" & CommonDBLayer.Utility.ApConv(CStr(xInnerPackID)) & "', '" & CommonDBLayer.Utility.ApConv(Left(xUnitsAbbr, 2)) & "', " &
						  "'" & CommonDBLayer.Utility.ApConv(xTechnicalName) & "', " & Str(xChemicalWeight) & ", '" & CommonDBLayer.Utility.ApConv(Left(xExplosiveID, 100)) & "', '" & CommonDBLayer.Utility.ApConv(Left(xUserField, 50)) & "', " &
						  "'" & CommonDBLayer.Utility.ApConv(Left(xCustomerID, 20)) & "', " &
						  "'" & CommonDBLayer.Utility.ApConv(Department) & "', '" & CommonDBLayer.Utility.ApConv(xAirwayBill) & "', " &
						  "'" & CommonDBLayer.Utility.ApConv(Left(xAirPortArr, 50)) & "', '" & CommonDBLayer.Utility.ApConv(Left(xReferenceNum, 100)) & "', " & IIf(xSeparatePackage = "Y", 1, 0) & ", " & CStr(xOverPackedID) & ", '" & CommonDBLayer.Utility.ApConv(Left(xPrinterName, 100)) & "', " & CStr(xFlashPoint) & ", " &
						  "'" & CommonDBLayer.Utility.ApConv(Left(xPKGroup, 10)) & "', " & IIf(xAddSolution = "Y", 1, 0) & ", " & IIf(xAddMixture = "Y", 1, 0) & ", " & IIf(xShipMarine = "Y", 1, 0) & ", " & IIf(xExcepted = "Y", 1, 0) & ", '" &
						  CommonDBLayer.Utility.ApConv(Left(xHandling, 250)) & "', " & "'" & CommonDBLayer.Utility.ApConv(Left(xIMOInstruction, 20)) & "', " & CStr(xLithiumType) & ", " & CStr(xLithiumPosition) & ", " & CStr(xLithiumCells) & ", " & CStr(xLithiumBatteries) & ", " &
						  IIf(xLithiumProtoType = "Y", 1, 0) & ", " & IIf(xLithiumDamaged = "Y", "1", "0") & ", " & CStr(xLithiumContentCell) & ", " & CStr(xLithiumContentBattery) & ", " & IIf(xLithiumWaste = "Y", 1, 0) & ", '" & CommonDBLayer.Utility.ApConv(Left(xAuth, 100)) & "', " & Str(xNetWeight) & ", '" & CommonDBLayer.Utility.ApConv(Left(xNetWeightType, 5)) & "', " & Str(xActivatorWeight) & ", " & Str(xBaseWeight) & ", '" &
						  CommonDBLayer.Utility.ApConv(Left(xActivatorType, 1)) & "', " & CStr(xOrganicType) & ", " & Str(xTotalHazmat) & ", '" & CommonDBLayer.Utility.ApConv(Left(xConcentration, 50)) & "', '" & CommonDBLayer.Utility.ApConv(Left(xLoadNum, 50)) & "', " & IIf(xSaveAsTemplate = "Y", 1, 0) &
						  ", '" & CommonDBLayer.Utility.ApConv(xTemplateNotes) & "', " & IIf(xCancelLineItem = "Y", 1, 0) & ", " & IIf(xShip17313 = "Y", 1, 0) & ")"


				' For SQL Server the insert and the identity query are sent as one batch. SET
				' NOCOUNT ON suppresses the insert's row count, so the SELECT supplies the rows
				' that OpenArraySet reads. Other database types run the insert first and then
				' query @@IDENTITY as a separate statement.
				If objSys.DBType = clsSystem.DBTypeType.MSSQL Then
					strSQL = "SET NOCOUNT ON " & strSQL & " SELECT @@IDENTITY As LineNumber"
				Else
					objSys.objCommonDB.ExecuteSQL(strSQL)
					strSQL = "SELECT @@IDENTITY As LineNumber"
				End If

				If objSys.objCommonDB.OpenArraySet(strSQL, objArrayset) = True Then
					If objArrayset.IsEmptySet = False Then
						' The identity is returned under the alias LineNumber. For example, a new
						' row with identity 57 sets ImportNum to 57. The update below then writes
						' ImportNum = 57 into the row WHERE LineNumber = 57, so the row's two
						' numbers match.
						lngImportNum = objArrayset.DefField("LineNumber").Value(-1)
						Me.ImportNum = objArrayset.DefField("LineNumber").Value(-1)

						strSQL = "UPDATE HazShipper_Import SET ImportNum = " & objArrayset.DefField("LineNumber").Value(-1) & " WHERE LineNumber = " & objArrayset.DefField("LineNumber").Value(-1)
						objSys.objCommonDB.ExecuteSQL(strSQL)
					End If
				End If
			End If

			' ExitShipment(True) runs whether or not InitNoShow succeeded, so the control is
			' always closed before returning.
			.ExitShipment(True)
		End With

		' Returns 0 when InitNoShow fails, the identity query fails or the set is empty. In those
		' cases Me.ImportNum is left unchanged.
		Return lngImportNum
	End Function
End Class
