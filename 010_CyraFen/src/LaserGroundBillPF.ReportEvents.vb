' Fills in a laser-printed ground bill of lading for one shipment by handling ActiveReports
' section events. ReportStart loads the PrintPaperWork rows for ShipmentID and binds them as the
' data source. FetchData then builds address and checkbox output for each record, and
' Detail.Format looks up each row's chemical data to either collapse a limited-quantity line or
' build its shipping description and weight. The group footers show overpack text and add each
' package's weight into m_dblQty. Detail and footer handlers share l_lngShipmentCount, so
' collapsing rows also decides whether box type, weight and the overpack-type footer appear;
' PageFooter.Format finishes with borders, money and date formatting and an optional scaled
' signature image.
Imports System.IO
Imports CommonDBLayer
Imports CommonSystem
Imports GrapeCity.ActiveReports
Partial Public Class LaserGroundBillPF
    Inherits GrapeCity.ActiveReports.SectionReport

    Private WithEvents txtGrossWeight As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblGrossWeight As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Receives the scaled signature bitmap in PageFooter.Format; it is made visible only when a
    ''' signature file is found.
    ''' </summary>
    Private WithEvents imgFacsig As GrapeCity.ActiveReports.SectionReportModel.Picture
    ''' <summary>
    ''' Its text is passed to GetEmployeeID to build the signature file name.
    ''' </summary>
    Private WithEvents txtEmployeeID As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtUserField As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtModeID As GrapeCity.ActiveReports.SectionReportModel.TextBox

    Private Sub LaserGroundBill_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        Dim l_objDataSet As DataSet = Nothing

        Dim strMySQL As String
        ' Under the GLOBAL security flag, the order number label reads "SI #" instead of its
        ' designed text.
        If Sys.objSecurity.Flags = "GLOBAL" Then
            txtOrderNum.Text = "SI #"
        End If
        ' Rows are sorted by shipment, overpack and package, so rows of the same overpack and
        ' package arrive together for the group footers that follow.
        strMySQL = "SELECT * FROM PrintPaperWork" & " WHERE ShipmentID = " & ShipmentID & " AND NoShippingPapers = 0 ORDER BY PrintPaperWork.ShipmentID, PrintPaperWork.OverPackID, PrintPaperWork.PackageID"

        ' If the data set fails to open, no DataSource is assigned and the report has no records
        ' to fetch.
        If Sys.objCommonDB.OpenDataSet(strMySQL, l_objDataSet, "ReportData") Then
            l_objDataSet.DataSetName = "Report"
            Me.DataSource = l_objDataSet
            Me.DataMember = "ReportData"
        End If


    End Sub

    ''' <summary>
    ''' Runs once per fetched record, before that record's sections are formatted.
    ''' </summary>
    Private Sub LaserGroundBill_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        txtTOCityStateZip.Text = Utility.CC(Fields("City").Value) & ", " & Utility.CC(Fields("State").Value) & "  " _
        & Utility.CC(Fields("PostalCode").Value)
        ' A department record takes precedence over the company address whenever DeptCompanyID is
        ' non-blank after trimming.
        If Len(Trim(Utility.CC(Fields("DeptCompanyID").Value))) > 0 Then
            txtNewCompanyName.Text = Utility.CC(Fields("DeptName").Value)
            txtNewCompanyAdd1.Text = Utility.CC(Fields("DeptAdd1").Value)
            ' The country is appended only for RegType 2; other types leave a trailing space after
            ' the ZIP.
            txtNewCompanyCityStateZip.Text = Utility.CC(Fields("DeptCity").Value) & ", " & Utility.CC(Fields("DeptState").Value) & "  " & Utility.CC(Fields("DeptZip").Value) & " " &
            IIf(Utility.NC(Fields("RegType").Value) = 2, Utility.CC(Fields("DeptCountry").Value), "")
        Else
            txtNewCompanyName.Text = Utility.CC(Fields("CompanyName").Value)
            txtNewCompanyAdd1.Text = Utility.CC(Fields("CompanyAdd1").Value)
            txtNewCompanyCityStateZip.Text = Utility.CC(Fields("CompanyCity").Value) & ", " & Utility.CC(Fields("CompanyState").Value) & "  " & Utility.CC(Fields("CompanyZip").Value) & " " &
            IIf(Utility.NC(Fields("RegType").Value) = 2, Utility.CC(Fields("CompanyCountry").Value), "")
        End If
        ' These two conditions are exact opposites, so exactly one of the tendered yes/no marks
        ' shows.
        txtTenderedYes.Visible = Not Utility.NC(Fields("TENDERED").Value) = 0
        txtTenderedNo.Visible = Utility.NC(Fields("TENDERED").Value) = 0

        txtCOD.Visible = Not Utility.NC(Fields("COD").Value) = 0
        txtPrepaid.Visible = Not Utility.NC(Fields("PrePaid").Value) = 0
        txtCollect.Visible = Not Utility.NC(Fields("Collect").Value) = 0
        txtFREIGHTCOLLECT.Visible = Not Utility.NC(Fields("FREIGHTCOLLECT").Value) = 0

    End Sub

    Private Sub Detail_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.BeforePrint

    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        Dim l_strSQL As String
        Dim l_rsRQ As Arrayset = Nothing
        ' Looks up hazardous-waste, RQ and exception data for the chemical on the current detail
        ' row.
        l_strSQL = "SELECT ShipChemical.HazardousWaste, RQ, Exceptions FROM ShipChemical" & " WHERE ShipChemical.ChemicalID = " & Utility.NC(txtChemicalID.Value)

        ' When the lookup fails or finds no row, the rest of the formatting is skipped and
        ' l_lngShipmentCount is not decremented.
        If Not Sys.objCommonDB.OpenArraySet(l_strSQL, l_rsRQ) Or l_rsRQ.IsEmptySet() Then
            Exit Sub
        End If


        Detail.CanGrow = True

        ' A line is collapsed only when every test holds: an LTD QTY, non-UN3373 item of RegType 1
        ' or 4 that uses the limited-quantity label, has mode not 2, 3 or 7, is not marine, has no
        ' hazardous waste, has a blank RQ and has no 173.309 exception.
        If Utility.CC(txtLTDQTY.Text) = "LTD QTY" _
            And Utility.CC(txtUNNum.Text) <> "UN3373" _
            And Utility.NC(txtShowSpecBox.Value) = 0 _
            And (Utility.NC(txtRegType.Value) = 1 Or Utility.NC(txtRegType.Value) = 4) _
            And Utility.NC(txtUSEIDLABELLTDQTY.Value) <> 0 _
            And Utility.NC(txtModeNum.Text) <> 2 _
            And Utility.NC(txtModeNum.Text) <> 3 _
            And Utility.NC(txtModeNum.Text) <> 7 _
            And Utility.NC(txtShipMarine.Value) = 0 _
            And Utility.NC(l_rsRQ.DefField("HazardousWaste").Value) = 0 _
            And Trim(Utility.CC(l_rsRQ.DefField("RQ").Value)) = "" _
            And l_rsRQ.DefField("Exceptions").Value <> "173.309" Then

            Detail.CanGrow = False
            Detail.Height = 0     ' Height is set to 0
            ' The decrement makes the footers and later detail rows treat the collapsed line as
            ' absent.
            l_lngShipmentCount -= 1
        Else

            ' Box type and package weight show only when at most one line remains counted.
            txtBoxType.Visible = l_lngShipmentCount <= 1

            txtHM.Visible = UCase(Utility.CC(txtUNNum.Text)) <> "NONHAZ"
            txtPackageWeightlbs.Visible = l_lngShipmentCount <= 1
            txtChemicalCharges.Visible = Not Utility.NC(txtChemicalCharges.Value) = 0
            txtChemicalRate.Visible = Not Utility.NC(txtChemicalRate.Value) = 0

            If Len(Trim(Utility.CC(txtAddBasic.Text))) > 0 Then
                ' Each qualifier is appended in turn, so a marine item with added basic text reads
                ' "<name>, <basic>, MARINE POLLUTANT".
                txtShippingName.Text = txtShippingName.Text + ", " + txtAddBasic.Text
            End If
            If Not Utility.NC(txtShipMarine.Value) = 0 Then
                txtShippingName.Text = txtShippingName.Text + ", MARINE POLLUTANT"
            End If

            ' Only class 3 items with a nonzero flash point get it; 23 yields ", (23°C c.c.)".
            If Not Utility.NC(txtFlashPoint.Value) = 0 And Utility.CC(txtClassDOT.Text) = "3" Then
                txtShippingName.Text = txtShippingName.Text & ", (" & Utility.NC(txtFlashPoint.Value) & "°C c.c.)"
            End If

            ' For a zero quantity, cylinder box types show the package count and box type, for
            ' example "4 CYLINDER"; all other box types print "Empty".
            If Utility.NC(txtQty.Value) = 0 Then
                If Left(Utility.CC(txtBoxType.Text), 8) = "CYLINDER" Then
                    txtQtyAndUnits.Text = "" & Utility.NC(txtPackageQty.Value) & " " & Utility.CC(txtBoxType.Text)
                Else
                    txtQtyAndUnits.Text = "Empty"
                End If
            End If
            Dim l_dblWeight As Double

            ' Example: 3 overpacks × 2 packages × 10 lbs = 60; with RegType 4 that becomes 60 /
            ' 2.205 = 27.21 kg. Other types keep the source unit.
            l_dblWeight = Utility.NC(txtNumOverPacks.Value) * Utility.NC(txtPackageQty.Value) * Utility.NC(txtWeight.Value)
            If Utility.NC(txtRegType.Value) = 4 Then
                If Utility.CC(txtWeightType.Text) = "lbs" Then
                    l_dblWeight = Math.Round(Utility.Divz(l_dblWeight, 2.205, 0), 2)

                End If
                txtPackageWeightlbs.Text = "" & l_dblWeight & " kg"
                txtPackageWeightlbs2.Text = "" & l_dblWeight & " kg"
            Else

                txtPackageWeightlbs.Text = "" & l_dblWeight & " " & Utility.CC(txtWeightType.Text)
                txtPackageWeightlbs2.Text = "" & l_dblWeight & " " & Utility.CC(txtWeightType.Text)
            End If

            ' Visibility above was decided on the raw values; only the displayed text is changed
            ' to currency here.
            txtChemicalCharges.Text = Format(Utility.NC(txtChemicalCharges.Value), "Currency")
            txtChemicalRate.Text = Format(Utility.NC(txtChemicalRate.Value), "Currency")
        End If
    End Sub

    Private Sub grpFooterOverPackType_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles grpFooterOverPackType.Format
        grpFooterOverPackType.CanGrow = True

        ' The overpack-type footer is collapsed unless more than one line is still counted.
        If l_lngShipmentCount <= 1 Then
            grpFooterOverPackType.CanGrow = False
            grpFooterOverPackType.Height = 0
        End If
    End Sub

    Private Sub Section9_Section7_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles grpFooterPackageID.Format

        Dim l_dblPackageNumbers As Double

        grpFooterPackageID.CanGrow = True


        ' An OverPackID above 1 hides this footer, but its weight is still added below when lines
        ' remain counted.
        If Utility.NC(txtOverPackID.Value) > 1 Then
            'group footer is set to 0
            grpFooterPackageID.CanGrow = False
            grpFooterPackageID.Height = 0
        End If


        If l_lngShipmentCount > 0 Then      'for gathering weights to be shown on laser form:

            ' Converts to lbs for non-4 reg types (10 kg × 2.205 = 22.05) and to kg for RegType 4,
            ' so m_dblQty accumulates in one unit per report.
            l_dblPackageNumbers = Utility.NC(txtNumOverPacksPackageID.Value) * Utility.NC(txtPackageQtyPackageID.Value) * Utility.NC(txtWeightPackageID.Value)
            If Utility.NC(txtRegType.Value) <> 4 Then
                If Utility.CC(txtWeightTypePackageID.Text) = "kg" Then
                    l_dblPackageNumbers = l_dblPackageNumbers * 2.205
                End If
            Else
                If Utility.CC(txtWeightTypePackageID.Text) = "lbs" Then
                    l_dblPackageNumbers = Math.Round(Utility.Divz(l_dblPackageNumbers, 2.205, 0), 2)
                End If
            End If

            ' m_dblQty is a running total across every package footer, not reset here.
            m_dblQty = m_dblQty + l_dblPackageNumbers

        Else
            'group footer is set to 0
            grpFooterPackageID.CanGrow = False
            grpFooterPackageID.Height = 0
        End If

    End Sub

    Private Sub Section12_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles grpFooterOverPackID.Format


        grpFooterOverPackID.CanGrow = True

        ' An OverPackID of 0 collapses the overpack footer, but its caption is still set below.
        If Utility.NC(txtOverPackID.Value) = 0 Then
            grpFooterOverPackID.CanGrow = False
            grpFooterOverPackID.Height = 0
        End If

        Dim l_strOverPackString As String


        l_strOverPackString = "Overpack Used"

        ' Three overpacks give "Overpack Used x 3"; one gives just "Overpack Used".
        If Utility.NC(txtNumOverPacks.Value) > 1 Then
            l_strOverPackString = l_strOverPackString & " x " & Utility.NC(txtNumOverPacks.Value)
        End If
        txtNumOverPacks2.Text = l_strOverPackString

    End Sub

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format


        Dim l_rsSecUsers As Arrayset
        Dim l_strSQL As String

        Dim l_objBitmap As Bitmap
        Dim OrigXResolution As Double, OrigYResolution As Double
        Dim ImageWidth As Double, ImageHeight As Double, ResizeRatio As Double
        Dim l_objResizedBitMap As Bitmap

        ' A signature image is attempted only for these company IDs, the GARLAVIA flag or
        ' g_blnSignature, and only when the employee's JPG exists under the company's fsig folder.
        If Sys.objSecurity.CompanyID = "DELTA" Or Sys.objSecurity.CompanyID = "DELTAIATA" Or Sys.objSecurity.Flags = "GARLAVIA" Or Sys.g_blnSignature Then
            If File.Exists(Sys.SWServerPath + "Company\" + Sys.objSecurity.CompanyID + "\fsig\" + GetEmployeeID(Sys, txtEmployeeID.Text) + ".jpg") Then

                txtFullName.Visible = False

                ImageWidth = imgFacsig.Width
                ImageHeight = imgFacsig.Height

                OrigXResolution = 0
                OrigYResolution = 0

                ' The file bytes are read into memory and decoded from a stream rather than opened
                ' directly by path.
                l_objBitmap = Bitmap.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Sys.SWServerPath + "Company\" + Sys.objSecurity.CompanyID + "\fsig\" + GetEmployeeID(Sys, txtEmployeeID.Text) + ".jpg")))

                ' Despite their names, these hold the image's size in inches: pixels divided by
                ' dots per inch.
                OrigXResolution = l_objBitmap.Width / l_objBitmap.HorizontalResolution
                OrigYResolution = l_objBitmap.Height / l_objBitmap.VerticalResolution

                ' The smaller ratio wins so the image fits the box. For example, a 2.5 × 0.5 inch
                ' box and a 2 × 0.5 inch image give ratios 1.25 and 1, so the ratio is 1.
                If ImageWidth / OrigXResolution > ImageHeight / OrigYResolution Then
                    ResizeRatio = ImageHeight / OrigYResolution
                Else
                    ResizeRatio = ImageWidth / OrigXResolution
                End If

                OrigXResolution *= ResizeRatio
                OrigYResolution *= ResizeRatio

                l_objResizedBitMap = New Bitmap(Math.Round(OrigXResolution * 200), Math.Round(OrigYResolution * 200), Imaging.PixelFormat.Format24bppRgb)
                l_objResizedBitMap.Dispose()
                ' Renders at 200 pixels per inch; the 2 × 0.5 inch example becomes a 400 × 100
                ' pixel bitmap at 200 dpi.
                l_objResizedBitMap = New Bitmap(l_objBitmap, Math.Round(OrigXResolution * 200), Math.Round(OrigYResolution * 200))
                l_objResizedBitMap.SetResolution(200, 200)

                imgFacsig.Visible = True
                imgFacsig.Image = l_objResizedBitMap
                ' Line12 is hidden whenever the signature image is shown, and the typed name was
                ' hidden above.
                Line12.Visible = False
                l_objBitmap.Dispose()
            End If

        End If


        ' Draws the left and right border rules from 1 to 11.2 inches below the top margin, 0.04
        ' and 7.65 inches in from the left margin.
        Me.CurrentPage.DrawLine(PageSettings.Margins.Left + 0.04, PageSettings.Margins.Top + 1, PageSettings.Margins.Left + 0.04, PageSettings.Margins.Top + 11.2)
        Me.CurrentPage.DrawLine(PageSettings.Margins.Left + 7.65, PageSettings.Margins.Top + 1, PageSettings.Margins.Left + 7.65, PageSettings.Margins.Top + 11.2)

        txtCODAmt.Text = Format(Utility.NC(txtCODAmt.Value), "Currency")
        txtCODFee.Text = Format(Utility.NC(txtCODFee.Value), "Currency")
        txtTotalCharges.Text = Format(Utility.NC(txtTotalCharges.Value), "Currency")
        Field31.Text = Format(Utility.NC(Field31.Value), "Standard")
        Field32.Text = Format(Utility.NC(Field32.Value), "Standard")

        l_rsSecUsers = Nothing
        ' Reads the current user's first and last name and the ShowSignature setting for the
        ' current company.
        l_strSQL = "SELECT Field2 As FirstName, Field3 As LastName, " & _
            " ShowSignature" & _
            " FROM SecUsers" & _
            " WHERE SecUsers.CompanyID = '" & Utility.ApConv(Sys.objSecurity.CompanyID) & "'" & _
            " AND SecUsers.Field4 = '" & Utility.xx_crypt(Sys.objSecurity.UserID) & "'"

        If Sys.objCommonDB.OpenArraySet(l_strSQL, l_rsSecUsers) Then
            If Not l_rsSecUsers.IsEmptySet() Then
                ' When ShowSignature is nonzero, the user's name replaces txtFullName's text, even
                ' if that box was hidden for an image.
                If l_rsSecUsers.DefField("ShowSignature").Value <> 0 Then
                    txtFullName.Text = l_rsSecUsers.DefField("FirstName").Value & " " & l_rsSecUsers.DefField("LastName").Value
                End If
            End If
        End If

        ' A parsable date is normalized to yyyy-MM-dd; anything else is replaced by today's date
        ' in the same format.
        If IsDate(Field28.Text) Then
            Field28.Text = Format(CDate(Field28.Text), "yyyy-MM-dd")
        Else
            Field28.Text = Format(Now, "yyyy-MM-dd")
        End If
        Field24.Text = "Additional Handling Information - " & Utility.CC(Field24.Value)

    End Sub


End Class
