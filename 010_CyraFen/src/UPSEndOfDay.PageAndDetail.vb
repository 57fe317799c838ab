' Fills an ActiveReports end-of-day shipping manifest from the first table of m_objDataSet. The
' page header reads carrier, sender and account details from row 0. The detail section formats the
' row at m_lngRow into a shipping name, labels, a consignee block and a packing instruction, and
' ticks service boxes. Each ticked box adds one to a shared counter, and the report footer prints
' those counters along with a package count queried with ReportFilter, so detail formatting must
' run before the footer prints.
Imports GrapeCity.ActiveReports
Imports CommonDBLayer
Imports CommonSystem.Utility

Partial Public Class UPSEndOfDay
  Inherits SectionReport

  Private Sub PageHeader_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.BeforePrint
    ' With no rows the header keeps its designed text, because every value below comes from row 0.
    If m_objDataSet.Tables(0).Rows.Count <= 0 Then Exit Sub
    With m_objDataSet.Tables(0).Rows(0)
      ' The single-line Else If nests, so modes 6 to 9 give the UPS name, 10 gives the FedEx name,
      ' and any other mode leaves the text unchanged.
      If !ModeID >= 6 And !ModeID <= 9 Then txtShipperName.Text = "United Parcel Service" Else If !ModeID = 10 Then txtShipperName.Text = "FedEx"
      ' Only one of the two number boxes shows: the stored end-of-day number when present,
      ' otherwise the computed next number.
      txtShipEODNumber.Visible = Len(CC(!ShipEODNumber)) > 0
      txtNextUPSNum.Visible = Len(CC(!ShipEODNumber)) = 0
      ' A non-blank department company ID switches the whole address block and account number from
      ' company columns to department columns.
      If Len(Trim(CC(!DeptCompanyID))) > 0 Then
        ' Mod binds tighter than &, so the suffix is the number's remainder by 7; for example,
        ' 1234 prints as "1234-2".
        txtNextUPSNum.Text = NC(!DeptEODNumber) & "-" & NC(!DeptEODNumber) Mod 7
        txtCompanyName.Text = CC(!DeptName)
        txtAddress.Text = CC(!DeptAdd1) & " " & CC(!DeptAdd2)
        ' The country is appended only when RegType is 2.
        txtCityStateZip.Text = CC(!DeptCity) & ", " & CC(!DeptState) & "  " & CC(!DeptZip) & " " & IIf(NC(!RegType) = 2, CC(!DeptCountry), "")
        txtCompanyUPSNum.Text = CC(!DeptUPSNum)
      Else
        txtNextUPSNum.Text = NC(!EODNumber) & "-" & NC(!EODNumber) Mod 7
        txtCompanyName.Text = CC(!CompanyName)
        txtAddress.Text = CC(!CompanyAdd1) & " " & CC(!CompanyAdd2)
        txtCityStateZip.Text = CC(!CompanyCity) & ", " & CC(!CompanyState) & "  " & CC(!CompanyZip) & " " & IIf(NC(!RegType) = 2, CC(!CompanyCountry), "")
        txtCompanyUPSNum.Text = CC(!CompanyUPSNum)
      End If
      If (NC(!ModeID) >= 6&) And (NC(!ModeID) <= 9) Then
        txtShipperNumber.Text = "UPS Shipper Number"
      ElseIf NC(!ModeID) = 10 Then
        txtShipperNumber.Text = "FedEx Shipper Number"
      End If
      If NC(!ModeID) = 6 Or NC(!ModeID) = 7 Or NC(!ModeID) = 8 Or NC(!ModeID) = 9 Or NC(!ModeID) = 14 Or NC(!ModeID) = 15 Then
        ' The EndsWith check stops the suffix being added again each time the header prints on a
        ' later page.
        If Not txtEmergencyNum.Text.EndsWith(", " & txtFedExShipperName.Text) Then txtEmergencyNum.Text &= ", " & txtFedExShipperName.Text
      End If
    End With
  End Sub

  Private Sub PageFooter_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.BeforePrint
    ' Both page fields are trimmed before they are joined into the "Page x of y" text.
    txtPage.Text = "Page " & Trim(txtPageNumber.Text) & " of " & Trim(txtMaxPages.Text)
    txtEmployeeName.Text = Sys.objSecurity.FirstName & " " & Sys.objSecurity.LastName
  End Sub

  Private Sub ReportFooter_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.BeforePrint
    Dim rs As Arrayset

    ' These counters are totals built up row by row in Section7_Format.
    txtTotGround.Text = m_lngNumGround
    txtTot3Day.Text = m_lng3Day
    txtTot2Day.Text = m_lng2Day
    txtTotNextDay.Text = m_lngNextDay
    txtTotIATA12.Text = m_lngIATA12
    txtTotIATA35.Text = m_lngIATA35
    txtTotIATANextDay.Text = m_lngIATANextDay
    txtTotCargoCFR.Text = m_lngCargoCFR
    txtTotCargoIATA.Text = m_lngCargoIATA

    ' The total stays 0 if the query fails or returns nothing.
    txtTotPackages.Text = CStr(0)
    ' Grouping by ShipmentID returns one row per shipment, and an empty ReportFilter drops the
    ' WHERE clause.
    If Sys.objCommonDB.OpenArraySet("SELECT Count(*), ShipmentID FROM PrintPaperWork " & If(ReportFilter = "", "", "WHERE " & ReportFilter) & " GROUP BY ShipmentID", rs) Then
      If Not rs.IsEmptySet Then
        ' The printed total is one more than rs.ArrayCount.
        txtTotPackages.Text = CStr(rs.ArrayCount + 1)
      End If
    End If
  End Sub

  Private Sub Section7_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Section7.Format
    Dim bolSpecial As Boolean, rowCurrent As DataRow

    If m_objDataSet.Tables(0).Rows.Count = 0 Then Exit Sub

    rowCurrent = m_objDataSet.Tables(0).Rows(m_lngRow)

    Section7.CanGrow = True
    ' A hidden material collapses the section to zero height, but its row still adds to the totals
    ' below.
    If CyraFen.IsMaterialHidden(Sys, rowCurrent!ShipmentID, rowCurrent!ChemicalID) Then
      Section7.CanGrow = False
      Section7.Height = 0
    End If

    ' RegType 1 uses ShippingName and any other type uses DOTName; the extended description and
    ' radioactive packaging text are appended only for RegType 2.
    If rowCurrent!RegType = 1 Then
      txtShippingName.Text = CC(rowCurrent!ShippingName)
    Else
      txtShippingName.Text = CC(rowCurrent!DOTName)
    End If
    If rowCurrent!RegType = 2 And Len(Trim(CC(rowCurrent!ExtendedDesc))) > 0 Then txtShippingName.Text &= ", " & rowCurrent!ExtendedDesc
    If rowCurrent!RegType = 2 And Len(Trim(CC(rowCurrent!RadioPack))) > 0 Then txtShippingName.Text &= ", " & rowCurrent!RadioPack
    If Len(Trim(CC(rowCurrent!AddBasic))) > 0 Then txtShippingName.Text &= ", " & rowCurrent!AddBasic
    ' Package quantity and box type are added only when the row's ShipmentCount is 1.
    If NC(rowCurrent!ShipmentCount) = 1 Then txtShippingName.Text &= ", " & rowCurrent!PackageQty & " " & rowCurrent!BoxType
    ' A zero quantity ends the name with " Empty"; otherwise " x " and the quantity with units
    ' follow.
    If NC(rowCurrent!Qty) = 0 Then
      txtShippingName.Text &= " Empty"
    Else
      txtShippingName.Text &= " x " & rowCurrent!QtyAndUnits
    End If

    txtLabels.Text = CC(rowCurrent!Labels)
    If NC(rowCurrent!ShipMarine) <> 0 Then txtLabels.Text &= ", MARINE POLLUTANT"
    If Len(Trim(CC(rowCurrent!Auth))) > 0 Then txtLabels.Text &= ", " & Trim(CC(rowCurrent!Auth))
    If Len(Trim(CC(rowCurrent!RadioLabelType))) > 0 Then txtLabels.Text &= ", " & Trim(CC(rowCurrent!RadioLabelType))

    txtGround.Visible = NC(rowCurrent!UPSGround) <> 0
    ' Ground is counted for every RegType, unlike the air services below, which need RegType 1.
    m_lngNumGround += IIf(NC(rowCurrent!UPSGround) <> 0, 1, 0)

    txt3Day.Visible = (NC(rowCurrent!UPS3Day) <> 0) And (rowCurrent!RegType = 1)
    m_lng3Day += IIf(txt3Day.Visible, 1, 0)

    txt2Day.Visible = (NC(rowCurrent!UPS2Day) <> 0) And (rowCurrent!RegType = 1)
    m_lng2Day += IIf(txt2Day.Visible, 1, 0)

    txtNextDay.Visible = (NC(rowCurrent!UPSAir) <> 0) And (rowCurrent!RegType = 1)
    m_lngNextDay += IIf(txtNextDay.Visible, 1, 0)

    ' The IATA boxes need a USA destination and a USA company or department country.
    bolSpecial = (CC(rowCurrent!Country) = "USA") And ((CC(rowCurrent!CompanyCountry) = "USA") Or (CC(rowCurrent!DeptCountry) = "USA"))

    txtIATA35.Visible = bolSpecial And (NC(rowCurrent!UPS3Day) <> 0) And (rowCurrent!RegType = 2)
    m_lngIATA35 += IIf(txtIATA35.Visible, 1, 0)

    txtIATA12.Visible = bolSpecial And (NC(rowCurrent!UPS2Day) <> 0) And (rowCurrent!RegType = 2)
    m_lngIATA12 += IIf(txtIATA12.Visible, 1, 0)

    txtIATANextDay.Visible = bolSpecial And (NC(rowCurrent!UPSAir) <> 0) And (rowCurrent!RegType = 2)
    m_lngIATANextDay += IIf(txtIATANextDay.Visible, 1, 0)

    ' Cargo boxes depend only on ModeID being 304 or 305.
    txtCargoCFR.Visible = rowCurrent!ModeID = 304
    m_lngCargoCFR += IIf(txtCargoCFR.Visible, 1, 0)

    txtCargoIATA.Visible = rowCurrent!ModeID = 305
    m_lngCargoIATA += IIf(txtCargoIATA.Visible, 1, 0)

    txtName.Text = CC(rowCurrent!Name)
    If Len(Trim(CC(rowCurrent!Address))) > 0 Then txtName.Text &= vbCrLf & CC(rowCurrent!Address)
    If Len(Trim(CC(rowCurrent!City) & CC(rowCurrent!State) & CC(rowCurrent!PostalCode))) > 0 Then txtName.Text &= vbCrLf & CC(rowCurrent!City) & ", " & CC(rowCurrent!State) & "  " & CC(rowCurrent!PostalCode)

    txtPackingInstructions.Text = ""
    ' Later blocks overwrite earlier ones, so the Exceptions value wins over NonBulk, which wins
    ' over BulkShip; class 7 and non-RegType-2 rows stay blank.
    If rowCurrent!RegType = 2 And rowCurrent!ClassDOT <> "7" And rowCurrent!AirCargo <> False Then
      ' A code starting with 906 or 206 is cut to those three characters; for example, "906 ABC"
      ' prints as "906".
      If Left$(rowCurrent!BulkShip, 3) = "906" Or Left$(rowCurrent!BulkShip, 3) = "206" Then
        txtPackingInstructions.Text = Left$(rowCurrent!BulkShip, 3)
      Else
        txtPackingInstructions.Text = rowCurrent!BulkShip
      End If
    End If
    If rowCurrent!RegType = 2 And rowCurrent!ClassDOT <> "7" And rowCurrent!ShipNonBulk <> False Then
      If Left$(rowCurrent!NonBulk, 3) = "906" Or Left$(rowCurrent!NonBulk, 3) = "206" Then
        txtPackingInstructions.Text = Left$(rowCurrent!NonBulk, 3)
      Else
        txtPackingInstructions.Text = rowCurrent!NonBulk
      End If
    End If
    If rowCurrent!RegType = 2 And rowCurrent!ClassDOT <> "7" And rowCurrent!ShipExc <> False Then
      ' Exceptions starting with "Y915" are cut to those four characters.
      If Left$(rowCurrent!Exceptions, 4) = "Y915" Then
        txtPackingInstructions.Text = Left$(rowCurrent!Exceptions, 4)
      Else
        txtPackingInstructions.Text = rowCurrent!Exceptions
      End If
    End If
  End Sub

End Class
