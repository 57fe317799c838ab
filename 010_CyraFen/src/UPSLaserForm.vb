' An ActiveReports section report that prints one shipment's hazardous-material paperwork as eight
' identical copies of the same fields. Before the report runs, the caller must set Sys and
' ShipmentID. ReportStart loads that shipment's rows and binds them as the report's data source,
' and FetchData counts the rows as they are fetched. Section3_Format does not use the current row:
' it walks the whole loaded table to build one multi-line shipping description, then copies that
' text, the UPS number and the mode-driven visibility flags into every copy.
Imports CommonSystem

Public Class UPSLaserForm
    Inherits GrapeCity.ActiveReports.SectionReport
    Public Enum UPSReportTypeType
        Normal = 0
        Canada = 1
    End Enum
    ''' <summary>
    ''' Must be assigned before the report starts: both event handlers below call its database
    ''' layer, and the format handler also reads its security flags.
    ''' </summary>
    Public Sys As CommonSystem.clsSystem
    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Concatenated straight into the SQL text; since it is a Long, the SQL only ever receives
    ''' digits.
    ''' </summary>
    Public ShipmentID As Long
    Private m_objDataSet As DataSet
    ''' <summary>
    ''' Set to -1 at report start and raised by one on each fetch, so the first fetched row makes it
    ''' 0; Section3_Format does not read it.
    ''' </summary>
    Private m_lngRow As Long

    Private Sub UPSLaserForm_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        Dim strSQL As String
        ' Rows with NoShippingPapers set are excluded, and each row gains FedExShipperName through
        ' a join on ChemicalID. The ORDER BY keeps rows of one package together, which the
        ' package-change grouping in Section3_Format depends on.
        strSQL = "SELECT PrintPaperWork.DeptCompanyID, PrintPaperWork.[DeptUPS#] As DeptUPSNum, PrintPaperWork.[UPS#] AS UPSNum, " & _
                 "PrintPaperWork.EmergencyNum, PrintPaperWork.CustName, PrintPaperWork.ModeID, PrintPaperWork.ModeNum, " & _
                 "PrintPaperWork.ShippingName, PrintPaperWork.ShipmentID, PrintPaperWork.ChemicalID, PrintPaperWork.ShipMarine, " & _
                 "PrintPaperWork.AddBasic, PrintPaperWork.Qty, PrintPaperWork.QtyAndUnits, " & _
                 "PrintPaperWork.Flags, PrintPaperWork.EmployeeName, PrintPaperWork.HZonesAndClasses, " & _
                 "PrintPaperWork.PackageQty, PrintPaperWork.BoxType, " & _
                 "PrintPaperWork.ShipmentCount, PrintPaperWork.OverPackID, PrintPaperWork.NumOverPacks, PrintPaperWork.OverPackType, " & _
                 "PrintPaperWork.PackageID, PrintPaperWork2.FedExShipperName, PrintPaperWork.ExtendedDesc " & _
                 "FROM PrintPaperWork INNER JOIN PrintPaperWork2 ON PrintPaperWork2.ChemicalID = PrintPaperWork.ChemicalID " & _
                 "WHERE PrintPaperWork.ShipmentID = " & ShipmentID & " AND NoShippingPapers = 0 " & _
                 "ORDER BY PrintPaperWork.ShipmentID, PrintPaperWork.PackageID"
        ' The table name passed here must match DataMember below. When the open fails, the report
        ' stays unbound and m_lngRow stays at its default.
        If (Sys.objCommonDB.OpenDataSet(strSQL, m_objDataSet, "UPSLaserFormData") = True) Then
            m_objDataSet.DataSetName = "UPSLaserForm"
            Me.DataSource = m_objDataSet
            Me.DataMember = "UPSLaserFormData"
            m_lngRow = -1
        End If
    End Sub

    Private Sub UPSLaserForm_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
        m_lngRow = m_lngRow + 1
    End Sub

    ''' <summary>
    ''' Builds the description one visible row at a time. Each material line has the form: shipping
    ''' name, optional AddBasic, optional package count and box type, quantity or "Empty", an
    ''' optional marine-pollutant tag and any special provisions. The first table row also sets the
    ''' UPS number and the ground/cargo/zones visibility.
    ''' </summary>
    Private Sub Section3_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Section3.Format
        Dim objData As DataSet
        Dim objRow As DataRow
        Dim strText As String
        Dim lngPackageID As Long
        Dim lngRowIndex As Integer
        Dim i As Integer
        Dim strSQL As String
        Dim objArray As CommonDBLayer.Arrayset
        Dim strSpecialProvision As String
        Dim objOverPackType As Object


        ' Zero means no package has been seen yet, so the first visible row can never trigger the
        ' package-change branch.
        lngPackageID = 0
        lngRowIndex = 0
        objArray = Nothing
        txtPrintDate1.Text = Format(Now(), "Short Date")
        txtPrintDate2.Text = txtPrintDate1.Text

        strText = ""
        objData = m_objDataSet
        For i = 0 To objData.Tables(0).Rows.Count - 1
            objRow = objData.Tables(0).Rows(i)

            ' Hidden materials add no text, are not counted in lngRowIndex and do not change the
            ' remembered package or overpack type.
            If (IsMaterialHidden(Sys, CLng(objRow("ShipmentID")), CLng(objRow("ChemicalID"))) = False) Then
                ' A group line is written only when a new package begins. For packages 5, 5, 6,
                ' the second row of package 5 leaves lngRowIndex at 2, so when 6 arrives package
                ' 5's OverPackType is appended before package 6's line. The final package never
                ' gets this line inside the loop.
                If (lngPackageID <> 0) And (lngPackageID <> objRow("PackageID")) Then
                    If (lngRowIndex > 1) Then
                        strText = strText & "       " & Replace(objOverPackType, vbCr, " ") & vbCrLf
                    End If
                    lngRowIndex = 0
                End If
                lngRowIndex = lngRowIndex + 1

                lngPackageID = objRow("PackageID")
                objOverPackType = objRow("OverPackType")
                strText = strText & objRow("ShippingName")
                If (Len(Trim(Utility.CC(objRow("AddBasic")))) > 0) Then
                    strText = strText & ", " & objRow("AddBasic")
                End If

                strText = strText & ","
                ' The count is printed only for single-count shipments and is truncated, so a
                ' PackageQty of 2.7 prints as "2".
                If (objRow("ShipmentCount") = 1) Then
                    strText = strText & " " & Math.Truncate(objRow("PackageQty")) & " " & objRow("BoxType")
                End If

                ' A zero or negative Qty prints "Empty" instead of the quantity and units.
                If (Utility.NC(objRow("Qty")) > 0) Then
                    strText = strText & " x " & objRow("QtyAndUnits")
                Else
                    strText = strText & " Empty"
                End If
                If (Utility.NC(objRow("ShipMarine")) <> 0) Then
                    strText = strText & ",  MARINE POLLUTANT"
                End If

                strSpecialProvision = ""
                ' Every RegulationID for the chemical is joined with ", ", and Left then removes
                ' the trailing separator, so A1 and B2 give "A1, B2". When there are no rows,
                ' nothing is appended.
                strSQL = "SELECT RegulationID FROM SpecialProvisions WHERE ChemicalID = " & objRow("ChemicalID")
                If Sys.objCommonDB.OpenArraySet(strSQL, objArray) = True Then
                    If Not objArray.IsEmptySet Then
                        objArray.MoveFirst()
                        While Not objArray.EOF
                            strSpecialProvision = strSpecialProvision & objArray.DefField("RegulationID").Value & ", "
                            objArray.MoveNext()
                        End While
                        strSpecialProvision = Left(strSpecialProvision, Len(strSpecialProvision) - 2)
                        strText = strText & ", Transported in Accordance with Special Provision(s) " & strSpecialProvision
                    End If
                End If
                strText = strText & vbCrLf

                ' This tests the table's first row, not the first visible one. If row 0 is hidden,
                ' none of the UPS number or visibility fields are set here.
                If (i = 0) Then
                    ' When the security flag is exactly "VALVIDOR" and the shipment is marked as
                    ' such, the VALVIDOR number replaces both UPS columns in the in-memory row
                    ' only.
                    If (Sys.objSecurity.Flags = "VALVIDOR") Then
                        Dim objArrayUPS As CommonDBLayer.Arrayset = Nothing
                        strSQL = "SELECT Shipments.UPSNumValvidor, Shipments.VALVIDORShipment" & _
                                " FROM (Shipments INNER JOIN Company ON Shipments.COMPANYID=Company.CompanyID)" & _
                                " LEFT JOIN Departments ON Shipments.COMPANYID=Departments.COMPANYID AND Shipments.DEPARTMENT=Departments.DEPARTMENT" & _
                                " WHERE Shipments.ShipmentID = " & Utility.NC(objRow("ShipmentID"))
                        If Sys.objCommonDB.OpenArraySet(strSQL, objArrayUPS) = True Then
                            If Not objArrayUPS.IsEmptySet Then
                                If objArrayUPS.DefField("VALVIDORShipment").Value <> 0 Then
                                    ' Both columns are overwritten so the VALVIDOR number wins
                                    ' whichever one the DeptCompanyID check below reads.
                                    objRow("UPSNum") = objArrayUPS.DefField("UPSNumValvidor").Value
                                    objRow("DeptUPSNum") = objArrayUPS.DefField("UPSNumValvidor").Value
                                End If
                            End If
                        End If
                    End If
                    ' STORE STUFF FOR COMPANY LEVEL
                    txtUPSNum1.Text = Utility.CC(objRow("UPSNum"))
                    ' A non-blank DeptCompanyID switches the printed number to the
                    ' department-level UPS number.
                    If (Len(Trim(Utility.CC(objRow("DeptCompanyID")))) > 0) Then
                        txtUPSNum1.Text = Utility.CC(objRow("DeptUPSNum"))
                    End If
                    ' Made all UPS formats the same
                    txtUPSNum2.Text = txtUPSNum1.Text
                    txtUPSNum3.Text = txtUPSNum1.Text
                    txtUPSNum4.Text = txtUPSNum1.Text
                    txtUPSNum5.Text = txtUPSNum1.Text
                    txtUPSNum6.Text = txtUPSNum1.Text
                    txtUPSNum7.Text = txtUPSNum1.Text
                    txtUPSNum8.Text = txtUPSNum1.Text

                    ' ModeNum 7 hides the ground marking, and ModeID 304 or 305 hides the cargo
                    ' marking, on all eight copies.
                    txtGround1.Visible = (objRow("ModeNum") <> 7)
                    txtGround2.Visible = txtGround1.Visible
                    txtGround3.Visible = txtGround1.Visible
                    txtGround4.Visible = txtGround1.Visible
                    txtGround5.Visible = txtGround1.Visible
                    txtGround6.Visible = txtGround1.Visible
                    txtGround7.Visible = txtGround1.Visible
                    txtGround8.Visible = txtGround1.Visible
                    txtCargo1.Visible = (objRow("ModeID") <> 304) And _
                            (objRow("ModeID") <> 305)
                    txtCargo2.Visible = txtCargo1.Visible
                    txtCargo3.Visible = txtCargo1.Visible
                    txtCargo4.Visible = txtCargo1.Visible
                    txtCargo5.Visible = txtCargo1.Visible
                    txtCargo6.Visible = txtCargo1.Visible
                    txtCargo7.Visible = txtCargo1.Visible
                    txtCargo8.Visible = txtCargo1.Visible

                    ' The zones text and barcode appear only when Flags is exactly "RALTATIA".
                    txtHZones.Visible = (Utility.CC(objRow("FLAGS")) = "RALTATIA")
                    txtHZonesBarCode.Visible = (Utility.CC(objRow("FLAGS")) = "RALTATIA")

                End If
            End If
        Next i

        ' COMPUTE CUSTOMER level OVERPACK INFO
        If (objData.Tables(0).Rows.Count >= 1) Then
            ' Shipment-level lines come from row 0 only. The row's OverPackType is added when
            ' ShipmentCount exceeds 1, with carriage returns flattened to spaces. "Overpack Used"
            ' is added when OverPackID exceeds 1, followed by " x 3" when NumOverPacks is 3.
            objRow = objData.Tables(0).Rows(0)
            If (objRow("ShipmentCount") > 1) Then
                strText = strText & "       " & Replace(objRow("OverPackType"), vbCr, " ") & vbCrLf
            End If
            If (objRow("OverPackID") > 1) Then
                strText = strText & "       Overpack Used"
                If (Utility.NC(objRow("NumOverPacks")) > 1) Then
                    strText = strText & " x " & objRow("NumOverPacks")
                End If
            End If
        End If
        ' The finished text goes into all eight shipping-name boxes, so every copy carries the
        ' same description.
        txtShippingName1.Text = strText
        txtShippingName2.Text = txtShippingName1.Text
        txtShippingName3.Text = txtShippingName1.Text
        txtShippingName4.Text = txtShippingName1.Text
        txtShippingName5.Text = txtShippingName1.Text
        txtShippingName6.Text = txtShippingName1.Text
        txtShippingName7.Text = txtShippingName1.Text
        txtShippingName8.Text = txtShippingName1.Text
    End Sub

End Class
