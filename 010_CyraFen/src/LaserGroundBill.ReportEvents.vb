' Builds a ground bill of lading as an ActiveReports section report, with all of its logic in the
' report's event handlers. ReportStart runs first and binds the report to the PrintPaperWork rows
' of one shipment. FetchData then fills the address and check-box fields for each record, and the
' Format handlers adjust each section as it lays out. The detail and group-footer handlers share
' l_lngShipmentCount: detail rows lower it, and the footers read it to collapse sections and to
' add package weights into m_dblQty. The report footer adds an optional signature image, the
' signer's name and the formatted totals.
Imports System
Imports System.IO
Imports CommonSystem
Imports CommonSystem.Utility
Imports CommonDBLayer
Partial Public Class LaserGroundBill
    Inherits GrapeCity.ActiveReports.SectionReport

#Region "global declares"
    Private WithEvents lblGrossWeight As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line15 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' The size of this picture control is the target box that the signature bitmap is scaled to
    ''' fit in ReportFooter1_Format.
    ''' </summary>
    Private WithEvents imgFacsig As GrapeCity.ActiveReports.SectionReportModel.Picture
    ''' <summary>
    ''' Its text goes through GetEmployeeID to build the signature JPEG file name.
    ''' </summary>
    Private WithEvents txtEmployeeID As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtUserField As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtModeID As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Line5 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter

    ''' <summary>
    ''' Runs once before any record is fetched, so the "SI #" caption and the data binding are both
    ''' set before the first section formats.
    ''' </summary>
    Private Sub LaserGroundBill_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        Dim l_strSQL As String
        Dim l_rsData As DataSet

        If Sys.objSecurity.Flags = "GLOBAL" Then
            txtOrderNum.Text = "SI #"
        End If

        ' ShipmentID is placed in the SQL without quotes, so it must be numeric. Rows flagged
        ' NoShippingPapers are left out, and the rest arrive ordered by overpack and then package
        ' within the shipment.
        l_strSQL = "SELECT * FROM PrintPaperWork" & _
                   " WHERE ShipmentID = " & ShipmentID & _
                   " AND NoShippingPapers = 0" & _
                   " ORDER BY PrintPaperWork.ShipmentID, PrintPaperWork.OverPackID, PrintPaperWork.PackageID"

        ' If the query fails, no DataSource is set. The table name "ReportData" must match
        ' DataMember.
        If Sys.objCommonDB.OpenDataSet(l_strSQL, l_rsData, "ReportData") Then
            l_rsData.DataSetName = "Report"
            Me.DataSource = l_rsData
            Me.DataMember = "ReportData"
        End If


    End Sub

    ''' <summary>
    ''' Runs once for each fetched record, before that record's sections format, and fills fields
    ''' that combine several columns.
    ''' </summary>
    Private Sub LaserGroundBill_FetchData(ByVal sender As System.Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        txtTOCityStateZip.Text = CC(Fields("City").Value) & ", " & CC(Fields("State").Value) & "  " & CC(Fields("PostalCode").Value)
        ' A non-blank DeptCompanyID switches the sender block to the department columns; otherwise
        ' the company columns are used. In both cases the country is appended only when RegType is
        ' 2, and Add2 is appended after a comma only when it is non-blank.
        If Len(Trim(CC(Fields("DeptCompanyID").Value))) > 0 Then
            txtNewCompanyName.Text = CC(Fields("DeptName").Value)
            txtNewCompanyAdd1.Text = CC(Fields("DeptAdd1").Value) & IIf(Len(Trim(CC(Fields("DeptAdd2").Value))) > 0, ", " & CC(Fields("DeptAdd2").Value), "")
            txtNewCompanyCityStateZip.Text = CC(Fields("DeptCity").Value) & ", " & CC(Fields("DeptState").Value) & "  " & CC(Fields("DeptZip").Value) & " " & IIf(NC(Fields("RegType").Value) = 2, CC(Fields("DeptCountry").Value), "")
        Else
            txtNewCompanyName.Text = CC(Fields("CompanyName").Value)
            txtNewCompanyAdd1.Text = CC(Fields("CompanyAdd1").Value) & IIf(Len(Trim(CC(Fields("CompanyAdd2").Value))) > 0, ", " & CC(Fields("CompanyAdd2").Value), "")
            txtNewCompanyCityStateZip.Text = CC(Fields("CompanyCity").Value) & ", " & CC(Fields("CompanyState").Value) & "  " & CC(Fields("CompanyZip").Value) & " " & IIf(NC(Fields("RegType").Value) = 2, CC(Fields("CompanyCountry").Value), "")
        End If

        ' "TENDERED" (indicates that normal chemical charge will occur)
        ' TENDERED and NOT TENDERED check boxes
        txtTenderedYes.Visible = IIf(NC(Fields("TENDERED").Value) = 0, False, True)
        ' The Yes and No boxes are mutually exclusive: a TENDERED value of 0 shows only No, and
        ' any other value shows only Yes.
        txtTenderedNo.Visible = IIf(NC(Fields("TENDERED").Value) = 0, True, False)

        ' "COD" (Collect On Delivery)
        ' COD check box
        txtCOD.Visible = IIf(NC(Fields("COD").Value) = 0, False, True)

        'Prepaid and Collect method
        txtPrepaid.Visible = IIf(NC(Fields("PrePaid").Value) = 0, False, True)    'Will display if overwritten by user
        txtCollect.Visible = IIf(NC(Fields("Collect").Value) = 0, False, True)

        'For UK Freight Collect
        txtFREIGHTCOLLECT.Visible = IIf(NC(Fields("FREIGHTCOLLECT").Value) = 0, False, True)

    End Sub

    ''' <summary>
    ''' Formats one package row. The row's chemical ID is looked up in ShipChemical, which decides
    ''' whether the row prints at all, and the handler then builds the shipping name, quantity and
    ''' weight text.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        Dim l_strSQL As String
        Dim l_rsShipChem As Arrayset
        Dim l_dblPackageWeight As Double

        l_strSQL = "SELECT ShipChemical.HazardousWaste, RQ, Exceptions FROM ShipChemical WHERE ShipChemical.ChemicalID = " & NC(txtChemicalID.Value)
        ' If the query fails or finds no ShipChemical row, the handler exits and the row keeps its
        ' bound text, with none of the adjustments below.
        If Not Sys.objCommonDB.OpenArraySet(l_strSQL, l_rsShipChem) Or l_rsShipChem.IsEmptySet Then
            Exit Sub
        End If

        ' CanGrow is reset on every row because a suppressed earlier row sets it False on the same
        ' Detail section.
        Detail.CanGrow = True

        ' The row is suppressed only when every condition holds: LTD QTY text, a UN number other
        ' than UN3373, ShowSpecBox 0, RegType 1 or 4, USEIDLABELLTDQTY non-zero, a mode other than
        ' 2, 3 or 7, not marine, not hazardous waste, a blank RQ, and Exceptions not "173.309". If
        ' any one of them fails, the row prints.
        If (CC(txtLTDQTY.Text) = "LTD QTY" And CC(txtUNNum.Text) <> "UN3373" And NC(txtShowSpecBox.Value) = 0 And (NC(txtRegType.Value) = 1 Or NC(txtRegType.Value) = 4) And NC(txtUSEIDLABELLTDQTY.Value) <> 0) And NC(txtModeNum.Text) <> 2 And NC(txtModeNum.Text) <> 3 And NC(txtModeNum.Text) <> 7 And NC(txtShipMarine.Value) = 0 And NC(l_rsShipChem.DefField("HazardousWaste").Value) = 0 _
            And Trim(CC(l_rsShipChem.DefField("RQ").Value)) = "" And l_rsShipChem.DefField("Exceptions").Value <> "173.309" Then
            Detail.CanGrow = False
            Detail.Height = 0
            ' A suppressed row is taken off the shared shipment count, which later rows and the
            ' group footers compare against 1 and 0.
            l_lngShipmentCount = l_lngShipmentCount - 1
            Exit Sub
        End If


        ' Hide hazardous material description box for 'nonhaz' UN number
        txtBoxType.Visible = IIf(l_lngShipmentCount <= 1, True, False)
        txtHM.Visible = IIf(UCase(CC(txtUNNum.Text)) = "NONHAZ", False, True)
        txtPackageWeightlbs.Visible = IIf(l_lngShipmentCount <= 1, True, False)
        ' Zero amounts stay hidden. These checks read Value before the Text is replaced with
        ' currency format at the end of this handler.
        txtChemicalCharges.Visible = IIf(NC(txtChemicalCharges.Value) = 0, False, True)    'Display amount if overwritten
        txtChemicalRate.Visible = IIf(NC(txtChemicalRate.Value) = 0, False, True)

        If Len(Trim(CC(txtAddBasic.Text))) > 0 Then
            ' Suffixes are added in a fixed order: the additional text, then MARINE POLLUTANT,
            ' then the flash point. For example, this gives "NAME, EXTRA, MARINE POLLUTANT, (23°C
            ' c.c.)".
            txtShippingName.Text = txtShippingName.Text & ", " & txtAddBasic.Text
        End If

        'Mark Marine Pollutant
        If NC(txtShipMarine.Value) <> 0 Then
            txtShippingName.Text = txtShippingName.Text & ", MARINE POLLUTANT"
        End If

        ' The flash point is added only for DOT class "3" with a non-zero value.
        If NC(txtFlashPoint.Value) <> 0 And CC(txtClassDOT.Text) = "3" Then
            txtShippingName.Text = txtShippingName.Text & ", (" & NC(txtFlashPoint.Value) & "°C c.c.)"
        End If

        ' get quantity value from DB
        If NC(txtQty.Value) = 0 Then
            'Changing logic now that Bottle Type si on intact.
            If Left(CC(txtBoxType.Text), 8) = "CYLINDER" Then
                ' When the quantity is zero, a cylinder box shows its package count and box text.
                ' For example, 3 and "CYLINDER A" give "3 CYLINDER A". Any other box type shows
                ' "Empty", and a non-zero quantity keeps its bound text.
                txtQtyAndUnits.Text = NC(txtPackageQty.Value) & " " & CC(txtBoxType.Text)
            Else
                txtQtyAndUnits.Text = "Empty"
            End If
        End If

        ' The row weight is overpacks × packages × unit weight, so 2 × 5 × 10 gives 100 in the
        ' row's unit.
        l_dblPackageWeight = NC(txtNumOverPacks.Value) * NC(txtPackageQty.Value) * NC(txtWeight.Value)

        If NC(txtRegType.Value) = 4 Then

            ' When RegType is 4, the weight is shown in kg. A pounds weight of 100 goes through
            ' Divz with 2.205 and rounds to 45.35 kg.
            If CC(txtWeightType.Text) = "lbs" Then l_dblPackageWeight = Math.Round(Divz(l_dblPackageWeight, 2.205, 0), 2)

            txtPackageWeightlbs.Text = l_dblPackageWeight & " kg"

            txtPackageWeightlbs2.Text = l_dblPackageWeight & " kg"

        Else

            ' m_blnIsKG is overwritten on every row that reaches this branch, so it holds the unit
            ' of the last such row.
            m_blnIsKG = (CC(txtWeightType.Text) = "kg")  'BOOLEAN VARIABLE TO CHECK IF UNIT IS IN KG
            txtPackageWeightlbs.Text = l_dblPackageWeight & " " & CC(txtWeightType.Text)
            txtPackageWeightlbs2.Text = l_dblPackageWeight & " " & CC(txtWeightType.Text)

        End If

        txtChemicalCharges.Text = Format(NC(txtChemicalCharges.Value), "Currency")
        txtChemicalRate.Text = Format(NC(txtChemicalRate.Value), "Currency")

    End Sub

    ''' <summary>
    ''' Collapses this footer while the shipment count is 1 or less. CanGrow is reset first because
    ''' the same section object formats for every group.
    ''' </summary>
    Private Sub grpFooterOverPackType_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles grpFooterOverPackType.Format

        'Hide footer after normal grouping of package information to give pesky Total lbs. shipped footer a line feed
        'In non global versions, but also remove in global versions of LBOL displaying.
        grpFooterOverPackType.CanGrow = True
        If l_lngShipmentCount <= 1 Then
            grpFooterOverPackType.CanGrow = False
            grpFooterOverPackType.Height = 0
        End If


    End Sub

    ''' <summary>
    ''' Runs for each package group. It collapses when the overpack ID is above 1, and while the
    ''' count is positive it adds that package's weight to the running total m_dblQty.
    ''' </summary>
    Private Sub Section9_Section7_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles grpFooterPackageID.Format
        'Collapse regularly grouped header information so two line feeds don't appear.  Stops Detail Section from displaying.
        grpFooterPackageID.CanGrow = True
        If NC(txtOverPackID.Value) > 1 Then
            grpFooterPackageID.CanGrow = False
            grpFooterPackageID.Height = 0
        End If

        ' add to our total shipment count
        If l_lngShipmentCount > 0 Then
            ' update our total shipment LBS
            Dim l_dblPackageWeight As Double
            l_dblPackageWeight = NC(txtNumOverPacksPackageID.Value) * NC(txtPackageQtyPackageID.Value) * NC(txtWeightPackageID.Value)
            If NC(txtRegType.Value) <> 4 Then
                ' Unless RegType is 4, the total is kept in pounds: 2 × 5 × 10 kg = 100 kg adds
                ' 220.5. Under RegType 4, a pounds weight is converted to kg instead, as in the
                ' detail row.
                If CC(txtWeightTypePackageID.Text) = "kg" Then l_dblPackageWeight = l_dblPackageWeight * 2.205
            Else
                If CC(txtWeightTypePackageID.Text) = "lbs" Then l_dblPackageWeight = Math.Round(Divz(l_dblPackageWeight, 2.205, 0), 2)
            End If
            m_dblQty = m_dblQty + l_dblPackageWeight
        Else
            ' When the count is zero or less, nothing is added and the footer collapses.
            grpFooterPackageID.CanGrow = False
            grpFooterPackageID.Height = 0
        End If
    End Sub

    Private Sub Section12_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles grpFooterOverPackID.Format
        grpFooterOverPackID.CanGrow = True
        ' The footer is hidden when there is no overpack (ID 0). Its caption reads "Overpack Used
        ' x 3" for three overpacks, and just "Overpack Used" for one or fewer.
        If NC(txtOverPackID.Value) = 0 Then
            grpFooterOverPackID.CanGrow = False
            grpFooterOverPackID.Height = 0
        End If

        Dim l_strOverpack As String

        l_strOverpack = "Overpack Used"
        If NC(txtNumOverPacks.Value) > 1 Then
            l_strOverpack = l_strOverpack & " x " & NC(txtNumOverPacks.Value)
        End If
        txtNumOverPacks2.Text = l_strOverpack
    End Sub


    ''*** ONLY FOR US LBOL, NOT LBOL
    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        ' Draws two vertical lines on each page, 0.04 and 7.65 inches from the left margin,
        ' running from 1 inch to 11.2 inches below the top margin.
        Me.CurrentPage.DrawLine(PageSettings.Margins.Left + 0.04,
                                PageSettings.Margins.Top + 1F,
                                PageSettings.Margins.Left + 0.04,
                                PageSettings.Margins.Top + 11.2)
        Me.CurrentPage.DrawLine(PageSettings.Margins.Left + 7.65,
                                PageSettings.Margins.Top + 1F,
                                PageSettings.Margins.Left + 7.65,
                                PageSettings.Margins.Top + 11.2)
    End Sub
#End Region

#Region "section 1"
    ''' <summary>
    ''' Runs once at the end of the report. It fits the signature image, formats the charge and
    ''' measurement totals, fills the signer's name and normalises the date.
    ''' </summary>
    Private Sub ReportFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter1.Format
        Dim l_strSQL As String
        Dim l_rsSecurity As Arrayset
        'For Digital Signature
        Dim l_imgOriginal As System.Drawing.Bitmap
        Dim l_dblCurrentWidth, l_dblCurrentHeight As Double
        Dim l_dblNewWidth, l_dblNewHeight, l_dblCorrectScale, l_dblResizedWidth, l_dblResizedHeight As Double
        Dim l_imgResized As System.Drawing.Bitmap
        'END For Digital Signature

        ''***Digital Signature
        If Sys.objSecurity.CompanyID = "DELTA" Or Sys.objSecurity.CompanyID = "DELTAIATA" Or Sys.objSecurity.Flags = "GARLAVIA" Or Sys.g_blnSignature Then
            If System.IO.File.Exists(Sys.SWServerPath + "Company\" + Sys.objSecurity.CompanyID + "\fsig\" + GetEmployeeID(Sys, txtEmployeeID.Text) + ".jpg") Then
                ' The printed full name is hidden whenever the signature file exists.
                txtFullName.Visible = False

                l_dblNewWidth = imgFacsig.Width
                l_dblNewHeight = imgFacsig.Height
                l_dblCurrentWidth = 0
                l_dblCurrentHeight = 0

                l_imgOriginal = CType(Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Sys.SWServerPath + "Company\" + Sys.objSecurity.CompanyID + "\fsig\" + GetEmployeeID(Sys, txtEmployeeID.Text) + ".jpg"))), System.Drawing.Bitmap)

                'get current dimensions
                l_dblCurrentWidth = l_imgOriginal.Width / l_imgOriginal.HorizontalResolution
                l_dblCurrentHeight = l_imgOriginal.Height / l_imgOriginal.VerticalResolution

                'figures out which dimensions are closer to the goal and uses that as correctscale
                If l_dblNewWidth / l_dblCurrentWidth > l_dblNewHeight / l_dblCurrentHeight Then
                    l_dblCorrectScale = l_dblNewHeight / l_dblCurrentHeight      'Divide the smaller into the larger
                Else
                    l_dblCorrectScale = l_dblNewWidth / l_dblCurrentWidth
                End If

                'multiplied original dimensions by correctscale
                l_dblCurrentWidth = l_dblCurrentWidth * l_dblCorrectScale
                l_dblCurrentHeight = l_dblCurrentHeight * l_dblCorrectScale

                l_imgResized = New Bitmap(Math.Round((l_dblCurrentWidth * 200), 0), Math.Round((l_dblCurrentHeight * 200), 0), Imaging.PixelFormat.Format24bppRgb)
                l_imgResized.Dispose()
                ' The pixel size is the fitted size in inches times 200, matching the 200 DPI set
                ' below, so 2×0.5 inches becomes 400×100 pixels.
                l_imgResized = New Bitmap(l_imgOriginal, Math.Round((l_dblCurrentWidth * 200), 0), Math.Round((l_dblCurrentHeight * 200), 0))

                l_imgResized.SetResolution(200, 200)

                ' new code added to export and display image
                imgFacsig.Visible = True
                imgFacsig.Image = l_imgResized
                ' Line31 is hidden whenever the signature picture is shown.
                Line31.Visible = False

                ' Dispose of the bitmap
                l_imgOriginal.Dispose()
            End If
        End If
        ''End Code for digital signature

        txtCODAmt.Text = Format(NC(txtCODAmt.Value), "Currency")
        txtCODFee.Text = Format(NC(txtCODFee.Value), "Currency")

        'Total for UK
        txtTotalCharges.Text = Format(NC(txtTotalCharges.Value), "Currency")

        'For UK Cubic meter and number of Pallet
        Field31.Text = Format(NC(Field31.Value), "Standard")
        Field32.Text = Format(NC(Field32.Value), "Standard")

        ' Looks up the current user's first and last name by company ID and the xx_crypt value of
        ' the user ID. The name is written only when ShowSignature is non-zero; otherwise
        ' txtFullName keeps its bound text.
        l_strSQL = "SELECT Field2 As FirstName, Field3 As LastName, " & _
                    " ShowSignature FROM SecUsers WHERE SecUsers.CompanyID = '" & ApConv(Sys.objSecurity.CompanyID) & "'" & _
                    " AND SecUsers.Field4 = '" & xx_crypt(Sys.objSecurity.UserID) & "'"
        If Sys.objCommonDB.OpenArraySet(l_strSQL, l_rsSecurity) Then
            If Not l_rsSecurity.IsEmptySet Then
                If l_rsSecurity.DefField("ShowSignature").Value <> 0 Then
                    txtFullName.Text = l_rsSecurity.DefField("FirstName").Value & " " & l_rsSecurity.DefField("LastName").Value
                End If
            End If
        End If

        ' A Field28 value that parses as a date is reformatted as year-month-day. Anything else is
        ' replaced with today's date in the same format.
        If IsDate(Field28.Text) Then
            Field28.Text = Format(CDate(Field28.Text), "yyyy-MM-dd")
        Else
            Field28.Text = Format(Now(), "yyyy-MM-dd")
        End If

        'Additional Handling
        Field24.Text = "Additional Handling Information - " & CC(Field24.Value)

    End Sub

#End Region

End Class
