' Loads a hazardous-material shipment into this control and writes customer and tracking data back
' to the database. LoadShipment reads the shipment header and stores its regulation type and mode
' in m_intRegType and m_intModeID, which LoadPackages and SearchForShipment later read.
' LoadPackages fills the package grid, selects one row and calls LoadChemicals with that row's
' PackageID, so the chemical grid always matches the selected package. All queries are built as
' SQL strings and run through Sys.objCommonDB, except the material and ERG lookups, which use
' Sys.objHazCommonDB. ExitShipment either tears down Sys and its connections or raises CommandExit
' for the host to handle.
Option Strict Off

Imports CommonDBLayer
Imports CommonSystem
Imports VB = Microsoft.VisualBasic

Partial Public Class ctlHaz_Shipment
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Raised by ExitShipment when it is not in close-only mode, and so also when LoadPackages
    ''' finds a shipment with no packages.
    ''' </summary>
    Public Event CommandExit As CommandExitEventHandler

    ''' <summary>
    ''' With v_blnCloseOnly True, closes both database connections and releases Sys without raising
    ''' CommandExit. Otherwise it only raises the event and leaves the connections open.
    ''' </summary>
    Public Sub ExitShipment(Optional ByVal v_blnCloseOnly As Boolean = False)

        If v_blnCloseOnly Then

            ' Errors are ignored so that a connection that is already closed or missing does not
            ' stop the rest of the teardown. Error handling is reset before leaving.
            On Error Resume Next
            Sys.objCommonDB.CloseConnection()
            Sys.objRefCommonDB.CloseConnection()

            Sys.objCommonDB = Nothing
            Sys.objRefCommonDB = Nothing
            ' Sys is released last because the two lines above still reach the connections through
            ' it. Any later call that uses Sys will fail until Sys is assigned again.
            Sys = Nothing
            On Error GoTo 0

            Exit Sub

        End If

        RaiseEvent CommandExit()

    End Sub

    ''' <summary>
    ''' Rebuilds flxChemical from the chemicals of one package. Cells are 0 UN number, 1 material, 2
    ''' class, 3 subsidiary, 4 packing group, 5 quantity and units, 6 ERG number and 7 ChemicalID.
    ''' </summary>
    Private Sub LoadChemicals(ByVal v_lngPackageID As Long)
        Dim objArrayset As CommonDBLayer.Arrayset = Nothing
        Dim objArrayset2 As CommonDBLayer.Arrayset = Nothing
        Dim objRow As DataGridViewRow = Nothing
        Dim strWhere As String

        flxChemical.Rows.Clear()

        ' The left join keeps chemicals that have no inner packaging. For those,
        ' InnerPackaging.CompanyID is null, which the "Is Null" branch accepts. Rows whose
        ' packaging belongs to another company are dropped.
        strWhere = "SELECT ShipChemical.HazmatID, ShipChemical.ChemicalID, ShipChemical.UnNum, " & _
        "ShipChemical.InnerQty, " & _
        "InnerPackaging.InnerPack, ShipChemical.UnitsAbbr, ShipChemical.TotalVolume, " & _
        "ShipChemical.Qty, ShipChemical.RegUnits, " & _
        "ShipChemical.Class, ShipChemical.Subsidiary1, ShipChemical.PkGroup, " & _
        "ShipChemical.ShippingName, ShipChemical.RegType, ShipChemical.QtyAndUnits " & _
        "FROM (ShipChemical LEFT JOIN InnerPackaging ON ShipChemical.InnerPackaging_RowID = InnerPackaging.RowID) " & _
        "WHERE ShipChemical.PackageID = " & v_lngPackageID & " " & _
        "AND ShipChemical.ValidChemical <> 0 " & _
        "AND (InnerPackaging.CompanyID = '" & ApConv(Sys.objSecurity.CompanyID) & _
        "' OR InnerPackaging.CompanyID Is Null) " & _
         "ORDER BY ShipChemical.ChemicalID"

        If Sys.objCommonDB.OpenArraySet(strWhere, objArrayset) Then

            With objArrayset

                If Not .IsEmptySet Then

                    .MoveFirst()

                    Do While Not .EOF

                        objRow = New DataGridViewRow
                        objRow.CreateCells(flxChemical)
                        flxChemical.Rows.Add(objRow)
                        ' Takes the row back from the grid at its last index, so the values below
                        ' go into the row the grid now holds.
                        objRow = flxChemical.Rows(flxChemical.Rows.Count - 1)

                        objRow.Cells(2).Value = .DefField("Class").Value
                        objRow.Cells(3).Value = .DefField("Subsidiary1").Value
                        objRow.Cells(0).Value = .DefField("UNNum").Value
                        objRow.Cells(4).Value = .DefField("PKGroup").Value
                        objRow.Cells(5).Value = .DefField("QtyAndUnits").Value
                        objRow.Cells(7).Value = .DefField("ChemicalID").Value

                        ' A second lookup for each chemical, keyed by its RegType and HazmatID,
                        ' against the hazmat reference database. When nothing matches, cells 1 and
                        ' 6 stay empty.
                        strWhere = "SELECT Material, ERGNum FROM Hazmat WHERE " & _
                            "RegType = " & objArrayset.DefField("RegType").Value & " AND " & _
                            "HazmatID = " & objArrayset.DefField("HazMatID").Value

                        If Sys.objHazCommonDB.OpenArraySet(strWhere, objArrayset2) Then
                            If Not objArrayset2.IsEmptySet Then
                                objRow.Cells(1).Value = objArrayset2.DefField("Material").Value
                                objRow.Cells(6).Value = objArrayset2.DefField("ERGNum").Value
                            End If
                        End If

                        .MoveNext()

                    Loop

                    ' Runs only when at least one chemical was added, so row 0 exists here.
                    flxChemical.Rows(0).Selected = True
                    SetRowAttributes(flxChemical, flxChemical.Rows(0), True)

                End If

            End With

        End If

        ' Delete is offered only with two or more chemicals. With one chemical, Rows.Count is 1
        ' and the button is hidden.
        cmdDeleteChemical.Visible = (flxChemical.Rows.Count >= 2)

        ' Lets the grid repaint before control returns to the caller.
        System.Windows.Forms.Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Rebuilds flxPackage for the current ShipmentID and selects the package whose ID is
    ''' v_lngPackageID. If that ID is 0 or not found, the first package is selected.
    ''' </summary>
    Public Sub LoadPackages(Optional ByVal v_lngPackageID As Long = 0)
        Dim objArraysetPackage As CommonDBLayer.Arrayset = Nothing
        Dim objArraysetOverPack As CommonDBLayer.Arrayset = Nothing
        Dim lintCount As Integer = 0
        Dim objRow As DataGridViewRow = Nothing
        Dim strWhere As String

        ' The buttons and the control stay disabled while the queries run, so the user cannot
        ' start another action on a half-filled grid. DoEvents makes the disabled state visible
        ' first.
        cmdExit.Enabled = False
        cmdNewShipment.Enabled = False
        cmdPrintShippingPapers.Enabled = False
        cmdAddCustomer.Enabled = False
        cmdSaveTemplate.Enabled = False
        cmdTopExit.Enabled = False
        Me.Enabled = False

        System.Windows.Forms.Application.DoEvents()

        lintCount = 0

        flxPackage.Rows.Clear()

        ' The outer-packaging join matches on OuterPackID, RegType and CompanyID. A package with
        ' no matching OuterPackaging row does not appear.
        strWhere = "SELECT ShipPackage.PackageID, ShipPackage.OuterQty, OuterPackaging.OuterPack, " & _
            "ShipPackage.Weight, " & _
            "ShipPackage.ShipExc, ShipPackage.ShipNonBulk, ShipPackage.TotalPackage, ShipPackage.OverPacked, " & _
            "ShipPackage.RegUnits, OuterPackaging.FormType, ShipPackage.OverPackedID, ShipPackage.OverPackID " & _
            "FROM ShipPackage INNER JOIN OuterPackaging " & _
            "ON ShipPackage.OuterPackID = OuterPackaging.OuterPackID AND ShipPackage.RegType = OuterPackaging.RegType AND ShipPackage.CompanyID = OuterPackaging.CompanyID " & _
            "WHERE ShipPackage.ShipmentID = " & ShipmentID & " ORDER BY OuterPackaging.OuterPack"

        If Sys.objCommonDB.OpenArraySet(strWhere, objArraysetPackage) Then

            With objArraysetPackage

                If Not .IsEmptySet Then

                    .MoveFirst()

                    Do While Not .EOF

                        ' Row count is read before the row is added, so it equals the new row's
                        ' index. If the matching package is the third one fetched, lintCount is 2.
                        If v_lngPackageID = .DefField("PackageID").Value Then lintCount = flxPackage.Rows.Count

                        objRow = New DataGridViewRow
                        objRow.CreateCells(flxPackage)
                        flxPackage.Rows.Add(objRow)
                        objRow = flxPackage.Rows(flxPackage.Rows.Count - 1)

                        objRow.Cells(0).Value = .DefField("OuterQty").Value
                        objRow.Cells(1).Value = .DefField("OuterPack").Value
                        objRow.Cells(2).Value = .DefField("Weight").Value
                        ' Cell 3 holds PackageID, which is later passed to LoadChemicals for the
                        ' selected row.
                        objRow.Cells(3).Value = .DefField("PackageID").Value
                        objRow.Cells(4).Value = .DefField("FormType").Value
                        ' Cell 5 holds the text "Yes" or "No". The overpack buttons below compare
                        ' against this text rather than the database flag.
                        objRow.Cells(5).Value = VB.IIf(.DefField("OverPacked").Value <> 0, "Yes", "No")
                        objRow.Cells(7).Value = .DefField("OverPackID").Value  'added to account for overpacking redesign. (AC-434)
                        If .DefField("OverPacked").Value <> 0 Then
                            ' For an overpacked package, looks up the form type of the overpack it
                            ' sits in, by OverPackedID, within the user's company. Cell 6 stays
                            ' empty if nothing is found.
                            strWhere = "SELECT FormType FROM OuterPackaging WHERE CompanyID = '" & ApConv(Sys.objSecurity.CompanyID) & "' AND OuterPackID = " & .DefField("OverPackedID").Value
                            If Sys.objCommonDB.OpenArraySet(strWhere, objArraysetOverPack) Then
                                If Not objArraysetOverPack.IsEmptySet Then
                                    objRow.Cells(6).Value = objArraysetOverPack.DefField("FormType").Value
                                End If
                            End If
                        End If

                        .MoveNext()

                    Loop

                    flxPackage.Rows(lintCount).Selected = True
                    SetRowAttributes(flxPackage, flxPackage.Rows(lintCount), True)
                    ' Loads the chemicals of the selected package, keeping the two grids in step.
                    LoadChemicals(flxPackage.Rows(lintCount).Cells(3).Value)
                    cmdOverpackBox.Visible = flxPackage.SelectedRows(0).Cells(5).Value = "Yes"
                    ' The regulations button needs both an overpacked package and CFR rules. An
                    ' overpacked package under IATA rules shows only the overpack box button.
                    cmdOverpackRegs.Visible = flxPackage.SelectedRows(0).Cells(5).Value = "Yes" And m_intRegType = RegTypeType.CFR
                    ' The text follows the selected package's form type. Any other form type
                    ' leaves the caption as it was.
                    Select Case flxPackage.SelectedRows(0).Cells(4).Value
                        Case "BOX"
                            cmd3DBox.Text = "3D Box"
                        Case "DRUM"
                            cmd3DBox.Text = "3D Drum"
                        Case "CYLINDER"
                            cmd3DBox.Text = "3D Cylinder"
                    End Select

                Else

                    ' A shipment with no packages raises CommandExit. Execution still continues
                    ' below, so the controls are re-enabled and the buttons refreshed.
                    ExitShipment()

                End If

            End With

        End If

        cmdDeletePackage.Visible = (flxPackage.Rows.Count >= 2)

        ' The control is re-enabled before LoadButtons, which only sets the edit buttons' Enabled
        ' flags. The command buttons are switched back on afterwards.
        Me.Enabled = True

        LoadButtons(ShipmentID)

        cmdExit.Enabled = True
        cmdNewShipment.Enabled = True
        cmdPrintShippingPapers.Enabled = True
        cmdAddCustomer.Enabled = True
        cmdSaveTemplate.Enabled = True
        cmdTopExit.Enabled = True

        System.Windows.Forms.Application.DoEvents()

    End Sub

    Public Sub PrintShippingPapers(ByVal ShipmentID As Long, ByVal PackageID As Long, ByVal ChemicalID As Long)

        Dim lngPopupID As Long
        Dim frmPopup As System.Windows.Forms.Form = Nothing
        ' Passes Sys and the three IDs to ShowShippingPapers, together with a popup ID variable
        ' and a form variable that start empty.
        If ShowShippingPapers(Sys, ShipmentID, PackageID, ChemicalID, lngPopupID, False, frmPopup) Then

        End If

    End Sub

    ''' <summary>
    ''' Both certificate methods go through DetermineCert: FedEx with 1 and UPS with 2, each with
    ''' its own caption. The printer name and the silent flag are passed on unchanged.
    ''' </summary>
    Public Sub PrintFedExCert(Optional ByVal v_strPrinterName As String = "", Optional ByVal v_blnSilent As Boolean = False)

        DetermineCert(1, "FedEx Daily Report Selection", v_strPrinterName, v_blnSilent)

    End Sub

    Public Sub PrintUPSCert(Optional ByVal v_strPrinterName As String = "", Optional ByVal v_blnSilent As Boolean = False)

        DetermineCert(2, "UPS Daily Report Selection", v_strPrinterName, v_blnSilent)

    End Sub

    Public Sub UpdateTrackRefNumber(ByVal ShipmentID As Long, ByVal TrackingNumber As String)

        ' ***************************************************************************************************
        ' UpdateTrackRefNumber is used currently only (1/25/2011) for the API Shipment Direct which
        ' returns a tracking number to reference the UPS Labels assigned to the box/drum.
        ' 
        ' so that this Tracking number may be printed or referred to at any time it is going to be stored
        ' in the Custname (customerName - an unused field in a shipment) in the table Shipments
        ' ***************************************************************************************************
        Dim strSQL As String

        ' The same tracking number is written to both CustName and UserField of the one shipment.
        strSQL = "update Shipments set CustName = '" & ApConv(TrackingNumber) & "', UserField = '" & ApConv(TrackingNumber) & "' where ShipmentID = " & ShipmentID
        Sys.objCommonDB.ExecuteSQL(strSQL)

    End Sub

    ''' <summary>
    ''' Saves a customer keyed by CompanyID and CustomerID. It updates the row if that pair exists
    ''' and inserts a new row if it does not.
    ''' </summary>
    Public Function UpdateCustomer(ByVal strCustomerID As String, ByVal strFirstName As String, ByVal strLastName As String, _
                    ByVal strOrganization As String, ByVal strAddress As String, ByVal strAddress2 As String, ByVal strCity As String, _
                    ByVal strRegion As String, ByVal strState As String, ByVal strPostalCode As String, _
                    ByVal strCountry As String, ByVal strContactName As String, ByVal strContactTitle As String, _
                    ByVal strPhoneNumber As String, ByVal strFaxNumber As String, ByVal strCustomerNote As String, _
                    ByVal strCustBarCode As String, ByVal strCompanyID As String, ByVal blnInactive As Boolean, _
                    ByVal strEmergencyNum As String) As Integer

        Dim objArrayset As CommonDBLayer.Arrayset = Nothing
        Dim strSQL As String
        Dim intCustomerExists As Integer = 0

        ' Without both keys, returns 0 and does not touch the database.
        If (strCustomerID = "") Or (strCompanyID = "") Then Exit Function

        'Check if CustomerID and CompanyID already exist (The customersform already checked it but it
        ' was possible for a second user to enter a identical CustomerID during the window of time 
        ' when the first user was still working with the customers form)

        strSQL = "select customerID from customers where " & _
                        "CompanyID = '" & ApConv(strCompanyID) & _
                        "' AND customerid = '" & ApConv(strCustomerID) & "'"

        ' If the lookup query cannot be opened, GetOut skips both the update and the insert.
        If Sys.objCommonDB.OpenArraySet(strSQL, objArrayset) Then
            If Not objArrayset.IsEmptySet Then

                'Update the record - It already exists
                'Handle apostrophes

                strSQL = "UPDATE customers SET " & _
                            "CustomerID = '" & ApConv(strCustomerID) & "', " & _
                            "FirstName = '" & ApConv(strFirstName) & "', " & _
                            "LastName = '" & ApConv(strLastName) & "', " & _
                            "OrganizationName = '" & ApConv(strOrganization) & "', " & _
                            "Address = '" & ApConv(strAddress) & "', " & _
                            "Address2 = '" & ApConv(strAddress2) & "', " & _
                            "City = '" & ApConv(strCity) & "', " & _
                            "Region = '" & ApConv(strRegion) & "', " & _
                            "State = '" & ApConv(strState) & "', " & _
                            "PostalCode = '" & ApConv(strPostalCode) & "', " & _
                            "Country = '" & ApConv(strCountry) & "', " & _
                            "ContactName = '" & ApConv(strContactName) & "', " & _
                            "ContactTitle = '" & ApConv(strContactTitle) & "', " & _
                            "PhoneNumber = '" & ApConv(strPhoneNumber) & "', " & _
                            "FaxNumber = '" & ApConv(strFaxNumber) & "', " & _
                            "CustomerNote = '" & ApConv(strCustomerNote) & "', " & _
                            "CustBarCode = '" & ApConv(strCustBarCode) & "', " & _
                            "CompanyID = '" & ApConv(strCompanyID) & "', " & _
                            "Inactive = " & VB.IIf(blnInactive, 1, 0) & ", " & _
                            "EmergencyNum = '" & ApConv(strEmergencyNum) & "' " & _
                            "WHERE CompanyID = '" & ApConv(strCompanyID) & "' AND CustomerID = '" & ApConv(strCustomerID) & "'"
            Else
                'Handle apostrophes

                strSQL = "INSERT INTO customers " & _
                            "(CustomerID, FirstName, LastName, OrganizationName, Address, Address2, City, Region, " & _
                            "State, PostalCode, Country, ContactName, ContactTitle, PhoneNumber, FaxNumber, " & _
                            "CustomerNote, CustBarCode, CompanyID, Inactive, EmergencyNum) " & _
                            "VALUES ('" & ApConv(strCustomerID) & "', " & _
                                     "'" & ApConv(strFirstName) & "', " & _
                                     "'" & ApConv(strLastName) & "', " & _
                                     "'" & ApConv(strOrganization) & "', " & _
                                     "'" & ApConv(strAddress) & "', " & _
                                     "'" & ApConv(strAddress2) & "', " & _
                                     "'" & ApConv(strCity) & "', " & _
                                     "'" & ApConv(strRegion) & "', " & _
                                     "'" & ApConv(strState) & "', " & _
                                     "'" & ApConv(strPostalCode) & "', " & _
                                     "'" & ApConv(strCountry) & "', " & _
                                     "'" & ApConv(strContactName) & "', " & _
                                     "'" & ApConv(strContactTitle) & "', " & _
                                     "'" & ApConv(strPhoneNumber) & "', " & _
                                     "'" & ApConv(strFaxNumber) & "', " & _
                                     "'" & ApConv(strCustomerNote) & "', " & _
                                     "'" & ApConv(strCustBarCode) & "', " & _
                                     "'" & ApConv(strCompanyID) & "', " & _
                                     VB.IIf(blnInactive, 1, 0) & _
                                     ", '" & ApConv(strEmergencyNum) & "'" & _
                                     ")"

            End If

        Else
            GoTo GetOut
        End If

        ' Runs whichever statement the branch above built: UPDATE for an existing pair, INSERT
        ' otherwise.
        Sys.objCommonDB.ExecuteSQL(strSQL)

GetOut:

        Return intCustomerExists

    End Function

    ''' <summary>
    ''' Reads the current ShipmentID through clsValidShip and sets up the header controls and button
    ''' visibility. It also caches the regulation type and mode used by later calls.
    ''' </summary>
    Private Sub LoadShipment()

        Dim objArrayset As CommonDBLayer.Arrayset = Nothing
        Dim strSQL As String

        Dim objValidShip As New clsValidShip
        objValidShip.Sys = Sys
        objValidShip.Shipment.ShipmentID = ShipmentID
        objValidShip.Shipment.LoadShipment()

        HazShipment.FillTemplate(Sys, lkpTemplateName, objValidShip)
        HazShipment.FillShipmentCombos(Sys, cboModeID, lkpCustomer, objValidShip, 0, False)
        lkpCustomer.Value(False) = objValidShip.Shipment.CustomerID
        ' The reminder button needs a ModeID from 6 to 9 and RegType 1. For example, ModeID 7 with
        ' RegType 1 shows it, while ModeID 10 or RegType 2 hides it.
        cmdReminder.Visible = ((objValidShip.Shipment.ModeID >= 6) And (objValidShip.Shipment.ModeID <= 9)) And (objValidShip.Shipment.RegType = 1)

        ' For RegType 2, 3 or 4 the reminder button is hidden by the rule above, so the ERG button
        ' is moved into its place.
        If objValidShip.Shipment.RegType = 3 Or objValidShip.Shipment.RegType = 2 Or objValidShip.Shipment.RegType = 4 Then
            cmdERG.Top = cmdReminder.Top
            cmdERG.Left = cmdReminder.Left
        End If

        ' These fields are read later: m_intRegType by LoadPackages for the CFR check and by
        ' SearchForShipment for the search filter.
        m_intRegType = objValidShip.Shipment.RegType
        m_intModeID = objValidShip.Shipment.ModeID

        VALVIDORShipment = objValidShip.Shipment.VALVIDORShipment
        cmdVariations.Visible = (m_intRegType = RegTypeType.IATA)

        ' Users in security group 3 do not see the buttons for adding chemicals or packages. Their
        ' Enabled state is still set by LoadButtons.
        cmdNewChemical.Visible = (Sys.objSecurity.Group <> 3)
        cmdNewPackage.Visible = (Sys.objSecurity.Group <> 3)

        LoadButtons(objValidShip.Shipment.ShipmentID)

        fraCargoOnly.Visible = objValidShip.Shipment.CargoShipment

        ' Counts the shipment's chemicals that have NoShippingPapers set. Any count above zero
        ' hides the cargo-only frame, even for a cargo shipment. For example, a count of 2 hides
        ' it.
        strSQL = "SELECT Count(*) AS CountOfBulk FROM Shipchemical WHERE ShipmentID = " & objValidShip.Shipment.ShipmentID & " AND NoShippingPapers <> 0"
        If Sys.objCommonDB.OpenArraySet(strSQL, objArrayset) Then
            If Not objArrayset.IsEmptySet Then
                If objArrayset.DefField("CountOfBulk").Value > 0 Then
                    fraCargoOnly.Visible = False
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Turns the edit buttons, mode combo and customer lookup on or off together. The shipment is
    ''' loaded by ShipmentID, not by v_lngShipmentID.
    ''' </summary>
    Private Sub LoadButtons(ByVal v_lngShipmentID As Long)

        'Adjusting the visibility of the Template buttons to turn on for Templates and also
        'allowing the AutoLogging to go through for the shipments.
        Dim blnVisible As Boolean = False

        Dim objValidShip As New clsValidShip
        objValidShip.Sys = Sys
        objValidShip.Shipment.ShipmentID = ShipmentID
        objValidShip.Shipment.LoadShipment()


        ' Editing is allowed for a template. Otherwise it is allowed only when the certificate has
        ' not been printed and the shipment is either not logged to the manifest or set to
        ' auto-log. For example, CertPrinted True on a non-template shipment disables the
        ' controls.
        If (objValidShip.Shipment.CertPrinted = False And (objValidShip.Shipment.Log2Manifest = False Or objValidShip.AutoLog2Manifest = True)) Or objValidShip.Shipment.Template = True Then
            blnVisible = True
        End If

        cmdNewChemical.Enabled = blnVisible
        cmdAddTemplateMaterial.Enabled = blnVisible
        cmdViewChemical.Enabled = blnVisible
        cmdDeleteChemical.Enabled = blnVisible
        cmdNewPackage.Enabled = blnVisible
        cmdAddTemplatePackage.Enabled = blnVisible
        cmdDeletePackage.Enabled = blnVisible
        cboModeID.Enabled = blnVisible
        lkpCustomer.Enabled = blnVisible
        cmdOverPack.Enabled = blnVisible
    End Sub

    ''' <summary>
    ''' Opens the search dialog and, if a shipment is chosen, reloads the control with it.
    ''' </summary>
    Private Sub SearchForShipment()

        Dim objShipmentsSearch As New frmSW(Sys)

        Me.Enabled = False
        ' The global is cleared first, so the value tested afterwards can only come from this
        ' search.
        g_lngShipmentID = 0

        With objShipmentsSearch
            ' Filters by the user's company and a regulation type. That is the loaded shipment's
            ' type when ShipmentID is above 0, and RegType otherwise.
            .WhereClause = "PrintPaperwork.CompanyID = '" & ApConv(Sys.objSecurity.CompanyID) & "' AND PrintPaperwork.RegType = " & _
                            VB.IIf(ShipmentID > 0, m_intRegType, RegType)
            .TableNumber = 51
            .ShowDialog()
        End With

        If g_lngShipmentID > 0 Then
            ResetShipment(g_lngShipmentID)
            System.Windows.Forms.Application.DoEvents()
            ' The global is cleared again after use, so a later search does not pick up this
            ' shipment by mistake.
            g_lngShipmentID = 0
        End If

        Me.Enabled = True

    End Sub

    Private Sub SetRowAttributes(ByRef r_flxGrid As System.Windows.Forms.DataGridView, ByRef r_objRow As System.Windows.Forms.DataGridViewRow, Optional ByVal v_blnFontBold As Boolean = False)
    End Sub

    'AC424 Added Function
    Private Function AddColumn(ByVal v_strTitle As String, ByVal v_lngWidth As Long) As DataGridViewColumn
        ' Each column uses a text-box cell at a fixed width with centred content. A width below the
        ' column's minimum (0 for a hidden column) is raised to that minimum.
        Dim objCol As New DataGridViewColumn

        objCol.HeaderText = v_strTitle
        objCol.Width = Math.Max(v_lngWidth, objCol.MinimumWidth)

        ' A DataGridViewColumn needs a cell template before a DataGridView will accept it. Here
        ' every cell is a text box.
        objCol.CellTemplate = New DataGridViewTextBoxCell

        objCol.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        objCol.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        Return (objCol)

    End Function

End Class
