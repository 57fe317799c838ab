Imports CommonDBLayer

''' <summary>
''' One Shipments row, with its mode (Modes), regulation title (RegulationType) and the countries of
''' the company (or the user's department) and of the customer. Sys must be set before LoadShipment
''' or SaveShipment.
''' </summary>
Public Class clsShipment

    'RegType values
    Public Const DOT As Integer = 1
    ''' <summary>
    ''' The rules in clsChemical test RegType against the literals 1, 2, 3 and 4 rather than these
    ''' names, so these values must stay as they are.
    ''' </summary>
    Public Const IATA As Integer = 2
    Public Const IMO As Integer = 3
    Public Const TDG As Integer = 4
    'ModeNum values
    Public Const Motor As Integer = 5
    ''' <summary>
    ''' Only some ModeNum values have names. The rules also test 3 (CargoShipment), 6 and 8
    ''' (GroundShipment) and 7 (IsUPSAir) as bare numbers.
    ''' </summary>
    Public Const Aircraft As Integer = 2
    Public Const Rail As Integer = 4
    Public Const Vessel As Integer = 9

    ''' <summary>
    ''' SaveShipment stores PackageService as its integer value, and LoadShipment reads that number
    ''' back into it.
    ''' </summary>
    Public Enum PackageServiceType
        PriorityOvernight = 1
        StandardOvernight = 2
        TwoDay = 3
    End Enum


    ''' <summary>
    ''' The ModeID and CustomerID setters skip their database work while Sys is Nothing.
    ''' LoadShipment (for a nonzero ID), LoadCountries, CountChemicals and SaveShipment call into it
    ''' without that check.
    ''' </summary>
    Public Sys As CommonSystem.clsSystem
    Public ShipmentID As Long
    ''' <summary>
    ''' Set RegType before ModeID, because the ModeID setter looks up Modes for the current RegType.
    ''' LoadShipment assigns RegType first and ModeID last for this reason.
    ''' </summary>
    Public RegType As Integer
    Public OldRegType As Integer
    Private m_lngModeID As Long
    ''' <summary>
    ''' ModeNum and ModeDesc are filled by the ModeID setter. SaveShipment writes only ModeID, so a
    ''' value written straight into ModeNum is not saved and is replaced on the next ModeID
    ''' assignment.
    ''' </summary>
    Public ModeNum As Integer
    Public ModeDesc As String = ""
    Private m_strCustomerID As String = ""
    ''' <summary>
    ''' LoadCountries stores this country trimmed and upper-cased. NoShippingPapers compares it, and
    ''' CompanyCountry, with the exact text "USA".
    ''' </summary>
    Public CustomerCountry As String = ""
    Public CustName As String = ""
    Public State As String = ""
    Public CompanyCountry As String = ""
    Public CompanyState As String = ""
    ''' <summary>
    ''' CompanyLTDQTY and UseIDLabelLTDQTY are read from the Company row in LoadCountries and are
    ''' never written by SaveShipment. NoShippingPapers passes CompanyLTDQTY to SetPlackards and
    ''' tests UseIDLabelLTDQTY in the LTD QTY exemption.
    ''' </summary>
    Public CompanyLTDQTY As Boolean
    Public UseIDLabelLTDQTY As Boolean
    ''' <summary>
    ''' The default is the time the object is created. LoadShipment keeps that default when the
    ''' stored date is empty, and SaveShipment writes ShipDate only when it creates the row.
    ''' </summary>
    Public ShipDate As Date = Now
    Public TemplateID As Long
    Public Template As Boolean
    Public TemplateName As String = ""
    Public UserField As String = ""
    Public Log2Manifest As Boolean
    Public CertPrinted As Boolean
    Public CertID As Integer
    Public ValidShip As Boolean
    Public InvalidShipReason As String = ""
    Public ImportNum As Long
    Public Importing As Boolean
    ''' <summary>
    ''' This flag is neither loaded nor saved here. While it is True, NoShippingPapers skips every
    ''' lithium exemption.
    ''' </summary>
    Public FromFASTNOTOC As Boolean
    Public VALVIDORShipment As Boolean
    Public Portuguese As Boolean
    Public PrinterName As String = ""
    Public MSDSFileName As String = ""
    Public LoadNum As String = ""
    Public UPSNum As String = ""
    Public UPSNumValvidor As String = ""
    Public Handling As String = ""
    Public WayBill As String = ""
    Public AirportArr As String = ""
    Public AirportDep As String = ""
    Public Auth As String = ""
    Public Carrier As String = ""
    Public CompanyOrder As String = ""
    Public EmergencyNum As String = ""
    Public ReferenceNum As String = ""
    'Truck/highway bill (frmTruckHighway)
    Public Route As String = ""
    Public Vehicle As String = ""
    Public PalletWeight As Double
    Public Tendered As Boolean
    Public ValuePer As Double
    Public PerValue As Double
    Public COD As Boolean
    Public CODAmt As Double
    Public CODFee As Double
    Public Prepaid As Boolean
    Public Collect As Boolean
    Public TotalCharge As Double
    Public FreightCollect As Boolean
    Public ShipperPer As String = ""
    Public CarrierPer As String = ""
    Public RemitCOD As String = ""
    'Multimodal form boxes (frmMultiModal)
    Public Multi2 As String = "", Multi5 As String = "", Multi10 As String = "", Multi11 As String = ""
    Public Multi12 As String = "", Multi13 As String = "", Multi15 As String = "", Multi16 As String = ""
    Public Multi17 As String = "", Multi18 As String = "", Multi19 As String = "", Multi201 As String = ""
    Public Multi202 As String = "", Multi203 As String = "", Multi211 As String = "", Multi212 As String = ""
    'FedEx air bill (frmFedExAirBill)
    Public PackageService As PackageServiceType
    Public PaymentNum As String = ""
    ''' <summary>
    ''' ExpDate keeps the Date type's default when the stored value is empty.
    ''' </summary>
    Public ExpDate As Date
    Public TotalValue As Double

    ''' <summary>
    ''' Setting the mode reads its ModeNum and description from Modes for the current RegType.
    ''' </summary>
    Public Property ModeID() As Long
        Get
            Return m_lngModeID
        End Get
        Set(ByVal value As Long)
            Dim rs As Arrayset = Nothing
            ' The new ID is kept, and ModeNum and ModeDesc are cleared first, so an ID of 0, a
            ' missing Sys or an unknown mode leaves ModeNum at 0. No mode test in this class
            ' matches 0.
            m_lngModeID = value
            ModeNum = 0
            ModeDesc = ""
            If Sys Is Nothing Or value = 0 Then Exit Property
            ' The placeholders are bound in order, RegType first and then the mode ID.
            If Sys.objCommonDB.OpenArraySet("SELECT ModeNum, ModeDesc FROM Modes WHERE RegType = ? AND ModeID = ?", rs, RegType, value) Then
                If Not rs.IsEmptySet Then
                    ModeNum = NC(rs.DefField("ModeNum").Value(-1))
                    ModeDesc = CC(rs.DefField("ModeDesc").Value(-1))
                End If
            End If
        End Set
    End Property

    Public ReadOnly Property Domestic() As Boolean
        Get
            Return Not International
        End Get
    End Property

    Public ReadOnly Property International() As Boolean
        Get
            ' Both sides are trimmed and upper-cased before comparing. For example, "usa " and
            ' "USA" count as domestic, and two empty countries count as domestic too.
            Return UCase(Trim(CompanyCountry)) <> UCase(Trim(CustomerCountry))
        End Get
    End Property

    ''' <summary>From or to the USA, across a border.</summary>
    Public ReadOnly Property USInternational() As Boolean
        Get
            ' This adds a border crossing to the USA test. For example, USA to MEX is true, while
            ' MEX to CAN and USA to USA are false.
            Return International And (UCase(CompanyCountry) = "USA" Or UCase(CustomerCountry) = "USA")
        End Get
    End Property

    Public ReadOnly Property GroundShipment() As Boolean
        Get
            ' True for Motor (5), Rail (4) and the unnamed modes 6 and 8.
            Return ModeNum = Motor Or ModeNum = Rail Or ModeNum = 6 Or ModeNum = 8
        End Get
    End Property

    ''' <summary>Cargo aircraft only.</summary>
    Public ReadOnly Property CargoShipment() As Boolean
        Get
            Return ModeNum = 3
        End Get
    End Property

    Public ReadOnly Property IsUPSAir() As Boolean
        Get
            ' NoShippingPapers withdraws a Section II lithium exemption and sets the 1B flag when
            ' either this or IsFedExAir is true.
            Return ModeNum = 7
        End Get
    End Property

    Public ReadOnly Property IsFedExAir() As Boolean
        Get
            ' This is keyed on the raw ModeID (10 or 12), not on ModeNum, so it does not depend on
            ' the Modes lookup having succeeded.
            Return m_lngModeID = 10 Or m_lngModeID = 12
        End Get
    End Property

    ''' <summary>Some material of the shipment is a lithium battery.</summary>
    Public ReadOnly Property IsLithiumBattery() As Boolean
        Get
            ' Counts this shipment's ShipChemical rows whose UNNum is one of the four lithium
            ' numbers.
            Return CountChemicals("UNNum IN ('UN3090', 'UN3091', 'UN3480', 'UN3481')") > 0
        End Get
    End Property

    ''' <summary>No material of the shipment needs shipping papers.</summary>
    Public ReadOnly Property NoShippingPapers() As Boolean
        Get
            ' A failed query and a shipment with no ShipChemical rows both give a count of 0, so
            ' this reports true in those cases as well.
            Return CountChemicals("NoShippingPapers = 0") = 0
        End Get
    End Property

    ''' <summary>
    ''' The condition text is appended to the SQL as it stands, after the bound ShipmentID, so
    ''' callers must pass complete SQL fragments. The result stays 0 when the query fails or returns
    ''' no row.
    ''' </summary>
    Private Function CountChemicals(ByVal v_strWhere As String) As Long
        Dim rs As Arrayset = Nothing
        CountChemicals = 0
        If Sys.objCommonDB.OpenArraySet("SELECT Count(*) As CountOfChemicals FROM ShipChemical WHERE ShipmentID = ? AND " & v_strWhere, rs, ShipmentID) Then
            If Not rs.IsEmptySet Then CountChemicals = NC(rs.DefField("CountOfChemicals").Value(-1))
        End If
    End Function

    ''' <summary>The regulation's title (RegulationType), which the wizard pages show after their own.</summary>
    Public ReadOnly Property RegDescript() As String
        Get
            Return GetRegTitle(Sys.objCommonDB, RegType)
        End Get
    End Property

    ''' <summary>The customer; setting it loads the company's and customer's countries, which the rules read.</summary>
    Public Property CustomerID() As String
        Get
            Return m_strCustomerID
        End Get
        Set(ByVal value As String)
            ' The field is stored before LoadCountries runs, because LoadCountries reads
            ' CustomerID to find the customer row.
            m_strCustomerID = value
            If Not Sys Is Nothing Then LoadCountries()
        End Set
    End Property

    ''' <summary>
    ''' Loads the Shipments row (nothing when ShipmentID is 0), then the company's and customer's
    ''' countries. Returns whether the Shipments row was found.
    ''' </summary>
    Public Function LoadShipment() As Boolean
        Dim rs As Arrayset = Nothing

        ' AndAlso stops at the first false test: no query runs for a ShipmentID of 0 or less, and
        ' rs is not read when the query fails.
        LoadShipment = ShipmentID > 0 AndAlso Sys.objCommonDB.OpenArraySet("SELECT * FROM Shipments WHERE ShipmentID = ?", rs, ShipmentID) AndAlso Not rs.IsEmptySet
        If LoadShipment Then
            With rs
                RegType = NC(.DefField("RegType").Value(-1))
                ' Assigning through the property rather than the field triggers LoadCountries, so
                ' the countries match the loaded customer.
                CustomerID = CC(.DefField("CustomerID").Value(-1))
                If Not IsEmptyDate(.DefField("ShipDate").Value(-1)) Then ShipDate = .DefField("ShipDate").Value(-1)
                Template = NC(.DefField("Template").Value(-1)) <> 0
                TemplateName = CC(.DefField("TemplateName").Value(-1))
                UserField = CC(.DefField("UserField").Value(-1))
                Log2Manifest = NC(.DefField("Log2Manifest").Value(-1)) <> 0
                CertPrinted = NC(.DefField("CertPrinted").Value(-1)) <> 0
                CertID = NC(.DefField("CertID").Value(-1))
                ValidShip = NC(.DefField("ValidShip").Value(-1)) <> 0
                InvalidShipReason = CC(.DefField("InvalidShipReason").Value(-1))
                ImportNum = NC(.DefField("ImportNum").Value(-1))
                VALVIDORShipment = NC(.DefField("VALVIDORShipment").Value(-1)) <> 0
                Portuguese = NC(.DefField("Portuguese").Value(-1)) <> 0
                MSDSFileName = CC(.DefField("MSDSFileName").Value(-1))
                LoadNum = CC(.DefField("LoadNum").Value(-1))
                UPSNum = CC(.DefField("UPSNum").Value(-1))
                UPSNumValvidor = CC(.DefField("UPSNumValvidor").Value(-1))
                Handling = CC(.DefField("Handling").Value(-1))
                WayBill = CC(.DefField("WayBill").Value(-1))
                AirportArr = CC(.DefField("AirportArr").Value(-1))
                AirportDep = CC(.DefField("AirportDep").Value(-1))
                Auth = CC(.DefField("Auth").Value(-1))
                Carrier = CC(.DefField("Carrier").Value(-1))
                CompanyOrder = CC(.DefField("CompanyOrder").Value(-1))
                EmergencyNum = CC(.DefField("EmergencyNum").Value(-1))
                ReferenceNum = CC(.DefField("ReferenceNum").Value(-1))
                Route = CC(.DefField("Route").Value(-1))
                Vehicle = CC(.DefField("Vehicle").Value(-1))
                PalletWeight = NC(.DefField("PalletWeight").Value(-1))
                Tendered = NC(.DefField("Tendered").Value(-1)) <> 0
                ValuePer = NC(.DefField("ValuePer").Value(-1))
                PerValue = NC(.DefField("PerValue").Value(-1))
                COD = NC(.DefField("COD").Value(-1)) <> 0
                CODAmt = NC(.DefField("CODAmt").Value(-1))
                CODFee = NC(.DefField("CODFee").Value(-1))
                Prepaid = NC(.DefField("Prepaid").Value(-1)) <> 0
                Collect = NC(.DefField("Collect").Value(-1)) <> 0
                TotalCharge = NC(.DefField("TotalCharge").Value(-1))
                FreightCollect = NC(.DefField("FreightCollect").Value(-1)) <> 0
                ShipperPer = CC(.DefField("ShipperPer").Value(-1))
                CarrierPer = CC(.DefField("CarrierPer").Value(-1))
                RemitCOD = CC(.DefField("RemitCOD").Value(-1))
                Multi2 = CC(.DefField("Multi2").Value(-1)) : Multi5 = CC(.DefField("Multi5").Value(-1))
                Multi10 = CC(.DefField("Multi10").Value(-1)) : Multi11 = CC(.DefField("Multi11").Value(-1))
                Multi12 = CC(.DefField("Multi12").Value(-1)) : Multi13 = CC(.DefField("Multi13").Value(-1))
                Multi15 = CC(.DefField("Multi15").Value(-1)) : Multi16 = CC(.DefField("Multi16").Value(-1))
                Multi17 = CC(.DefField("Multi17").Value(-1)) : Multi18 = CC(.DefField("Multi18").Value(-1))
                Multi19 = CC(.DefField("Multi19").Value(-1)) : Multi201 = CC(.DefField("Multi201").Value(-1))
                Multi202 = CC(.DefField("Multi202").Value(-1)) : Multi203 = CC(.DefField("Multi203").Value(-1))
                Multi211 = CC(.DefField("Multi211").Value(-1)) : Multi212 = CC(.DefField("Multi212").Value(-1))
                PackageService = NC(.DefField("PackageService").Value(-1))
                PaymentNum = CC(.DefField("PaymentNum").Value(-1))
                If Not IsEmptyDate(.DefField("ExpDate").Value(-1)) Then ExpDate = .DefField("ExpDate").Value(-1)
                TotalValue = NC(.DefField("TotalValue").Value(-1))
                ' ModeID is assigned last so that its Modes lookup uses the RegType loaded above.
                ModeID = NC(.DefField("ModeID").Value(-1))
            End With
        End If

        ' When no row was loaded, the countries are loaded here instead of by the CustomerID
        ' setter, so the rules still see the company's country.
        If Not LoadShipment Then LoadCountries()
    End Function

    Private Sub LoadCountries()
        Dim rs As Arrayset = Nothing

        'The sending address is the user's department's when the user has one, else the company's.
        If Len(Sys.objSecurity.Department) > 0 Then
            ' The department row is used only when it exists for this company. Its failure or
            ' absence falls through to the Company query below.
            Sys.objCommonDB.OpenArraySet("SELECT Country, State FROM Departments WHERE CompanyID = ? AND Department = ?", rs, Sys.objSecurity.CompanyID, Sys.objSecurity.Department)
        Else
            ' Clearing rs forces the Company fallback on the next line.
            rs = Nothing
        End If
        If rs Is Nothing OrElse rs.IsEmptySet Then Sys.objCommonDB.OpenArraySet("SELECT Country, State FROM Company WHERE CompanyID = ?", rs, Sys.objSecurity.CompanyID)
        ' If neither query finds a row, CompanyCountry and CompanyState keep their earlier values.
        If Not rs Is Nothing AndAlso Not rs.IsEmptySet Then
            CompanyCountry = UCase(Trim(CC(rs.DefField("Country").Value(-1))))
            CompanyState = UCase(Trim(CC(rs.DefField("State").Value(-1))))
        End If
        ' The limited-quantity flags always come from the Company row, even when the address came
        ' from a department.
        If Sys.objCommonDB.OpenArraySet("SELECT LTDQTY, UseIDLabelLTDQTY FROM Company WHERE CompanyID = ?", rs, Sys.objSecurity.CompanyID) AndAlso Not rs.IsEmptySet Then
            CompanyLTDQTY = NC(rs.DefField("LTDQTY").Value(-1)) <> 0
            UseIDLabelLTDQTY = NC(rs.DefField("UseIDLabelLTDQTY").Value(-1)) <> 0
        End If
        ' The customer fields are cleared before the lookup, so a customer with no row leaves them
        ' empty rather than holding the previous customer's values.
        CustomerCountry = ""
        State = ""
        CustName = ""
        If Sys.objCommonDB.OpenArraySet("SELECT Country, State, OrganizationName FROM Customers WHERE CompanyID = ? AND CustomerID = ?", rs, Sys.objSecurity.CompanyID, CustomerID) AndAlso Not rs.IsEmptySet Then
            CustName = CC(rs.DefField("OrganizationName").Value(-1))
            CustomerCountry = UCase(Trim(CC(rs.DefField("Country").Value(-1))))
            State = UCase(Trim(CC(rs.DefField("State").Value(-1))))
        End If
    End Sub

    ''' <summary>
    ''' Writes the shipment: a new Shipments row when ShipmentID is 0 (ShipmentID then holds the new
    ''' identity), else an update of every field this class holds.
    ''' </summary>
    Public Sub SaveShipment()
        ' This is captured before SaveRow, because SaveRow sets ShipmentID to the new identity for
        ' a new row.
        Dim blnNew As Boolean = (ShipmentID = 0)

        SaveRow(Sys, "Shipments", "ShipmentID", ShipmentID, "RegType", RegType, "ModeID", ModeID, "CustomerID", CustomerID, "CustName", CustName, "Template", Template,
            "TemplateName", TemplateName, "UserField", UserField, "Log2Manifest", Log2Manifest, "CertPrinted", CertPrinted, "CertID", CertID,
            "ValidShip", ValidShip, "InvalidShipReason", InvalidShipReason, "ImportNum", ImportNum, "VALVIDORShipment", VALVIDORShipment,
            "Portuguese", Portuguese, "MSDSFileName", MSDSFileName, "LoadNum", LoadNum, "UPSNum", UPSNum, "UPSNumValvidor", UPSNumValvidor,
            "Handling", Handling, "WayBill", WayBill, "AirportArr", AirportArr, "AirportDep", AirportDep, "Auth", Auth, "Carrier", Carrier,
            "CompanyOrder", CompanyOrder, "EmergencyNum", EmergencyNum, "ReferenceNum", ReferenceNum, "Route", Route, "Vehicle", Vehicle,
            "PalletWeight", PalletWeight, "Tendered", Tendered, "ValuePer", ValuePer, "PerValue", PerValue, "COD", COD, "CODAmt", CODAmt,
            "CODFee", CODFee, "Prepaid", Prepaid, "Collect", Collect, "TotalCharge", TotalCharge, "FreightCollect", FreightCollect,
            "ShipperPer", ShipperPer, "CarrierPer", CarrierPer, "RemitCOD", RemitCOD, "Multi2", Multi2, "Multi5", Multi5, "Multi10", Multi10,
            "Multi11", Multi11, "Multi12", Multi12, "Multi13", Multi13, "Multi15", Multi15, "Multi16", Multi16, "Multi17", Multi17, "Multi18", Multi18,
            "Multi19", Multi19, "Multi201", Multi201, "Multi202", Multi202, "Multi203", Multi203, "Multi211", Multi211, "Multi212", Multi212,
            "PackageService", PackageService, "PaymentNum", PaymentNum, "ExpDate", ExpDate, "TotalValue", TotalValue)
        ' A second SaveRow on the same ID writes the fields set only at creation: department,
        ' user, ShipDate and the Posted, cancel and hold flags. Later saves therefore never change
        ' them.
        If blnNew Then
            SaveRow(Sys, "Shipments", "ShipmentID", ShipmentID, "Department", Sys.objSecurity.Department, "EmployeeID", Sys.objSecurity.UserID,
                    "ShipDate", ShipDate, "Posted", False, "EODNumber", "", "CancelShipment", False, "HoldShipment", False)
            ' The sender's name and address the papers print: the company's and the user's department's, as of this shipment.
            UpdateShipFromInformation(Sys, ShipmentID, Sys.objSecurity.Department)
        End If
    End Sub

End Class
