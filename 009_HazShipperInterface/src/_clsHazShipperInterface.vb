' Declares the contract through which a COM client sets login, company, department and shipment
' context as properties and then calls the shipment, printing, tracking-number and customer
' operations. The error number, line number and description properties give the client a place to
' read failure details after a call.
Imports System.Runtime.InteropServices
Imports Haz_Shipment
Imports CommonSystem.clsSystem
''' <summary>
''' InterfaceIsIDispatch exposes these members only through late binding, and the fixed Guid keeps
''' the interface identity the same each time it is registered.
''' </summary>
<InterfaceType(ComInterfaceType.InterfaceIsIDispatch), Guid("3B4BE44C-FBD6-4b25-A59C-BD0E695AD75A")>
Public Interface _clsHazShipperInterface
#Region "Properties"
    Property UserID As String
    Property Password As String
    Property CompanyID As String
    Property Department As String
    Property RegType As Utility.RegTypeType
    Property ShipmentID As Long
    Property PackageID As Long
    Property ChemicalID As Long
    Property ImportNum As Long
    Property Silent As Boolean
    Property InterfaceErrorNumber As Long
    Property InterfaceLineNumber As Long
    Property InterfaceErrorDescription As String
#End Region

#Region "Methods"
    Function CancelShipment(v_lngShipmentID As Long) As Boolean
    Sub Show()
    Sub PrintPapers(ShipmentID As Long, PackageID As Long, ChemicalID As Long)
    Sub PrintFedExCert()
    ''' <summary>
    ''' Both arguments may be left out, so a caller can print with an empty printer name and with
    ''' Silent False.
    ''' </summary>
    Sub PrintUPSCert(Optional v_strPrinterName As String = "", Optional v_blnSilent As Boolean = False)
    Sub UpdateTrackNum(ShipmentID As Long, TrackingID As String)
    ''' <summary>
    ''' Every one of the twenty arguments is required here, and the region argument is named
    ''' Region2, unlike AddEditCustomer.
    ''' </summary>
    Sub UpdateCustomer(CustomerID As String, FirstName As String, LastName As String, Organization As String, Address As String, Address2 As String, City As String, Region2 As String, State As String, PostalCode As String, Country As String, ContactName As String, ContactTitle As String, PhoneNumber As String, FaxNumber As String, CustomerNote As String, CustBarCode As String, CompanyID As String, Inactive As Boolean, EmergencyNum As String)
    ''' <summary>
    ''' Only CompanyID, CustomerID and Country are required; any other field left out arrives as an
    ''' empty string, and Inactive arrives as False.
    ''' </summary>
    Sub AddEditCustomer(CompanyID As String, CustomerID As String, Country As String, Optional FirstName As String = "", Optional LastName As String = "", Optional Organization As String = "", Optional Address As String = "", Optional Address2 As String = "", Optional City As String = "", Optional Region As String = "", Optional State As String = "", Optional PostalCode As String = "", Optional ContactName As String = "", Optional ContactTitle As String = "", Optional PhoneNumber As String = "", Optional FaxNumber As String = "", Optional CustomerNote As String = "", Optional CustBarCode As String = "", Optional Inactive As Boolean = False, Optional EmergencyNum As String = "")
#End Region
End Interface
