' Builds each detail band and group footer of an ActiveReports section report from shipment rows.
' The detail handler reads the current row of m_objDataSet, assembles shipping-name, label,
' address and packing-instruction text, and shows service boxes while adding to running m_lng
' counters. The group footers query or read bound text boxes and hide themselves by setting
' CanGrow to False and Height to 0 when their condition fails. The BeforePrint handlers and the
' ShipmentID Format handler are empty.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Export
Imports CommonSystem.Utility
Partial Public Class UPSEndOfDay950
    Inherits GrapeCity.ActiveReports.SectionReport

    Private Sub Section7_Format(sender As Object, e As EventArgs) Handles Section7.Format

        Dim objTopRow As DataRow
        Dim bCanadian As Boolean

        ' The row is taken from m_lngRow in the first table, so that index must point at the
        ' record being formatted when this event fires.
        objTopRow = m_objDataSet.Tables(0).Rows(m_lngRow)

        Section7.CanGrow = True
        ' A hidden material collapses the band to zero height, but the text and counter updates
        ' below still run for that row.
        If IsMaterialHidden(Sys, objTopRow("ShipmentID"), objTopRow("ChemicalID")) Then
            Section7.CanGrow = False
            Section7.Height = 0
        End If

        If objTopRow("RegType") = 1 Then
            txtShippingName.Text = CC(objTopRow("ShippingName"))
        Else
            txtShippingName.Text = CC(objTopRow("DOTName"))
        End If

        ' VB's And does not short-circuit, so ExtendedDesc is read even when RegType is not 2.
        If objTopRow("RegType") = 2 And Len(Trim(CC(objTopRow("ExtendedDesc")))) > 0 Then
            txtShippingName.Text &= ", " & objTopRow("ExtendedDesc")
        End If

        If objTopRow("RegType") = 2 And Len(Trim(CC(objTopRow("RadioPack")))) > 0 Then
            txtShippingName.Text &= ", " & objTopRow("RadioPack")
        End If

        If Len(Trim(CC(objTopRow("AddBasic")))) > 0 Then
            txtShippingName.Text &= ", " & objTopRow("AddBasic")
        End If

        ' Package count and box type are added only for a single-shipment row. For example, a name
        ' X with ShipmentCount 1, PackageQty 2, BoxType Box and Qty 4 gives "X, 2 Box x " followed
        ' by QtyAndUnits.
        If NC(objTopRow("ShipmentCount")) = 1 Then
            txtShippingName.Text &= ", " & objTopRow("PackageQty") & " " & objTopRow("BoxType")
        End If

        If NC(objTopRow("Qty")) = 0 Then
            txtShippingName.Text &= " Empty"
        Else
            txtShippingName.Text &= " x " & objTopRow("QtyAndUnits")
        End If

        txtLabels.Text = CC(objTopRow("Labels"))
        If NC(objTopRow("ShipMarine")) <> 0 Then
            txtLabels.Text &= ", MARINE POLLUTANT"
        End If
        If Len(Trim(CC(objTopRow("Auth")))) > 0 Then
            txtLabels.Text &= ", " & Trim(CC(objTopRow("Auth")))
        End If
        If Len(Trim(CC(objTopRow("RadioLabelType")))) > 0 Then
            txtLabels.Text &= ", " & Trim(CC(objTopRow("RadioLabelType")))
        End If

        ' Each visible box adds one to its counter. Ground ignores RegType, while 3Day, 2Day and
        ' NextDay need RegType 1.
        txtGround.Visible = NC(objTopRow("UPSGround")) <> 0
        m_lngNumGround += IIf(NC(objTopRow("UPSGround")) <> 0, 1, 0)
        txt3Day.Visible = NC(objTopRow("UPS3Day")) <> 0 And objTopRow("RegType") = 1
        m_lng3Day += IIf(txt3Day.Visible, 1, 0)
        txt2Day.Visible = NC(objTopRow("UPS2Day")) <> 0 And objTopRow("RegType") = 1
        m_lng2Day += IIf(txt2Day.Visible, 1, 0)
        txtNextDay.Visible = NC(objTopRow("UPSAir")) <> 0 And objTopRow("RegType") = 1
        m_lngNextDay += IIf(txtNextDay.Visible, 1, 0)

        ' bCanadian is True only when Country is "USA" and either CompanyCountry or DeptCountry is
        ' "USA". The IATA boxes below then also require RegType 2.
        bCanadian = CC(objTopRow("Country")) = "USA" And (CC(objTopRow("CompanyCountry")) = "USA" Or CC(objTopRow("DeptCountry")) = "USA")
        txtIATA35.Visible = bCanadian And (NC(objTopRow("UPS3Day")) <> 0) And objTopRow("RegType") = 2
        m_lngIATA35 += IIf(txtIATA35.Visible, 1, 0)
        txtIATA12.Visible = bCanadian And (NC(objTopRow("UPS2Day")) <> 0) And objTopRow("RegType") = 2
        m_lngIATA12 += IIf(txtIATA12.Visible, 1, 0)
        txtIATANextDay.Visible = bCanadian And NC(objTopRow("UPSAir")) <> 0 And objTopRow("RegType") = 2
        m_lngIATANextDay += IIf(txtIATANextDay.Visible, 1, 0)

        txtCargoCFR.Visible = objTopRow("ModeID") = 304
        m_lngCargoCFR += IIf(txtCargoCFR.Visible, 1, 0)
        txtCargoIATA.Visible = objTopRow("ModeID") = 305
        m_lngCargoIATA += IIf(txtCargoIATA.Visible, 1, 0)
        txtName.Text = CC(objTopRow("Name"))
        If Len(Trim(CC(objTopRow("Address")))) > 0 Then txtName.Text &= vbCrLf & CC(objTopRow("Address"))
        ' The city line is added when any of City, State or PostalCode is non-blank, so a row with
        ' only a postal code still gets the ", " separators.
        If Len(Trim(CC(objTopRow("City")) & CC(objTopRow("State")) & CC(objTopRow("PostalCode")))) > 0 Then _
            txtName.Text &= vbCrLf & CC(objTopRow("City")) & ", " & CC(objTopRow("State")) & "  " & CC(objTopRow("PostalCode"))

        ' The text is cleared first because report controls keep their last value between detail
        ' rows.
        txtPackingInstructions.Text = ""
        ' The three blocks run in order and each overwrites the one before. Exceptions therefore
        ' win over NonBulk, and NonBulk wins over BulkShip. A value starting with 906 or 206 is
        ' cut to those three characters.
        If objTopRow("RegType") = 2 And objTopRow("ClassDOT") <> "7" And objTopRow("AirCargo") <> False Then
            If Left(objTopRow("BulkShip"), 3) = "906" Or Left(objTopRow("BulkShip"), 3) = "206" Then
                txtPackingInstructions.Text = Left(objTopRow("BulkShip"), 3)
            Else
                txtPackingInstructions.Text = objTopRow("BulkShip")
            End If
        End If

        If objTopRow("RegType") = 2 And objTopRow("ClassDOT") <> "7" And objTopRow("ShipNonBulk") <> False Then
            If Left(objTopRow("NonBulk"), 3) = "906" Or Left(objTopRow("NonBulk"), 3) = "206" Then
                txtPackingInstructions.Text = Left(objTopRow("NonBulk"), 3)
            Else
                txtPackingInstructions.Text = objTopRow("NonBulk")
            End If
        End If

        If objTopRow("RegType") = 2 And objTopRow("ClassDOT") <> "7" And objTopRow("ShipExc") <> False Then
            ' An Exceptions value starting with Y915 is cut to those four characters; any other
            ' value is shown whole.
            If Left(objTopRow("Exceptions"), 4) = "Y915" Then
                txtPackingInstructions.Text = Left(objTopRow("Exceptions"), 4)
            Else
                txtPackingInstructions.Text = objTopRow("Exceptions")
            End If
        End If

        txtFedExShipperName.Text = CC(txtEmergencyNum.Text) + ", " + CC(txtFedExShipperName.Text)
    End Sub

    Private Sub Section7_BeforePrint(sender As Object, e As EventArgs) Handles Section7.BeforePrint

    End Sub

    Private Sub grpFooter_QValue_BeforePrint(sender As Object, e As EventArgs) Handles grpFooter_QValue.BeforePrint

    End Sub

    Private Sub grpFooter_QValue_Format(sender As Object, e As EventArgs) Handles grpFooter_QValue.Format

        Dim objQuery As CommonDBLayer.Arrayset
        Dim strSQL As String

        Dim blnShipThisLine As Boolean


        ' The package ID is passed through NC before it goes into the SQL text, so a numeric value
        ' is what gets inserted.
        strSQL = "SELECT Sum(QValue) As SumOfQValue " _
            & "FROM PrintPaperWork " _
            & "WHERE PackageID = " & NC(txtQPackageID.Value)

        If Sys.objCommonDB.OpenArraySet(strSQL, objQuery) Then
            If Not objQuery.IsEmptySet Then
                ' The sum is raised by 0.05 and rounded to one decimal, and anything above 1 shows
                ' as "1.0". A sum of 0.42 gives 0.47 and shows 0.5, while 0.96 gives 1.01 and
                ' shows 1.0. An empty result leaves txtQValue unchanged.
                If NC(objQuery.DefField("SumOfQValue").Value) + 0.05 > 1 Then
                    txtQValue.Text = "1.0"
                Else
                    txtQValue.Text = Math.Round(NC(objQuery.DefField("SumOfQValue").Value) + 0.05, 1)
                End If
            End If
        End If

        blnShipThisLine = True

        ' For RegType 2 the footer shows only when an overpack was used or txtQRequired is 0.
        ' Every other RegType always shows it.
        If NC(txtQRegType.Value) = 2 Then
            blnShipThisLine = CC(txtQOverPackType.Value) = "OverPack Used" Or NC(txtQRequired.Value) = 0
        End If

        If blnShipThisLine Then
            grpFooter_QValue.CanGrow = True
        Else
            grpFooter_QValue.CanGrow = False
            grpFooter_QValue.Height = 0
        End If
    End Sub

    Private Sub grpFooter_OverPackID_BeforePrint(sender As Object, e As EventArgs) Handles grpFooter_OverPackID.BeforePrint

    End Sub

    Private Sub grpFooter_OverPackID_Format(sender As Object, e As EventArgs) Handles grpFooter_OverPackID.Format

        Dim strTemp As String

        strTemp = "Overpack Used"
        ' A count of 3 gives "Overpack Used x 3", while a count of 1 or less gives just "Overpack
        ' Used".
        If NC(txtNumOverPacks.Value) > 1 Then
            strTemp &= " x " & NC(txtNumOverPacks.Value)
        End If

        txtNumOverPacks.Text = strTemp

        ' The footer shows only for an overpack ID greater than 1. An ID of 0 or 1 collapses it.
        If NC(txtOverPackID.Value) > 1 Then
            grpFooter_OverPackID.CanGrow = True
        Else
            grpFooter_OverPackID.CanGrow = False
            grpFooter_OverPackID.Height = 0
        End If

    End Sub

    Private Sub grpFooter_ShipmentID_Format(sender As Object, e As EventArgs) Handles grpFooter_ShipmentID.Format

    End Sub

    Private Sub grpFooter_PackageID_BeforePrint(sender As Object, e As EventArgs) Handles grpFooter_PackageID.BeforePrint

    End Sub

    Private Sub grpFooter_PackageID_Format(sender As Object, e As EventArgs) Handles grpFooter_PackageID.Format

        ' Only carriage returns become spaces, so line feeds stay in the text. The footer shows
        ' only when there is more than one shipment.
        txtOverPackType.Text = Replace(CC(txtOverPackType.Value), vbCr, " ")
        If NC(txtShipmentCount.Value) > 1 Then
            grpFooter_PackageID.CanGrow = True
        Else
            grpFooter_PackageID.CanGrow = False
            grpFooter_PackageID.Height = 0
        End If

    End Sub

End Class
