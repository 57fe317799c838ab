' Lays out a UPS hazardous-materials form for one shipment and lets the user preview or print it
' as a report. The caller sets Sys and ShipmentID before the form loads. Form_Load then reads the
' shipment's PrintPaperWork rows and fills the labels, building one multi-line shipping
' description grouped by package and overpack, with special provisions appended. Preview and Print
' both pass RunReport the same ShipmentID filter and store its result in RanReport. Form_Load
' resets RanReport to False, so the caller can tell afterwards whether a report was run.
Option Strict Off
Option Explicit On

Imports CommonDBLayer

Public Class frmUPSLaser

	''' <summary>
	''' Supplies the database access and the security context (company ID, flags) used by every
	''' query here. It must be set before the form loads.
	''' </summary>
	Public Sys As CommonSystem.clsSystem
	
	''' <summary>
	''' Selects the rows read on load and forms the report filter. It is concatenated into SQL
	''' unquoted, as a number.
	''' </summary>
	Public ShipmentID As Long
	
	Public RanReport As Boolean
	
	Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
		Me.Close()
		
	End Sub
	
	Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelp.Click

        ShowHelp(Me, ToolTip1, "1041", False, False)

	End Sub
	
	Private Sub cmdPreview_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPreview.Click
        ' Passes False as the twelfth argument, the same as Print does for companies whose
        ' UseCRViewer is non-zero, and closes the form whatever RunReport returns.
        RanReport = RunReport(Sys, "UPSLaserForm", "UPS HazmatForm", "UPS Hazmat Form", "", "PRINTPAPERWORK.SHIPMENTID = " & ShipmentID, "", "N", "N", "", "", False, False, "", ShipmentID, 0, 0, 0, "", 1)
        Me.Close()
	End Sub
	
	Private Sub cmdPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrint.Click

		Dim rs As Arrayset = Nothing
		Dim sSQL As String
		
		' Single quotes in the company ID are doubled so the value stays inside the SQL string
		' literal.
		sSQL = "SELECT UseCRViewer FROM Company WHERE CompanyID = '" & Replace(Sys.objSecurity.CompanyID, "'", "''") & "'"
        ' If the company query fails or finds no row, no report runs, the form stays open and
        ' RanReport keeps its value.
        If Not Sys.objCommonDB.OpenArraySet(sSQL, rs) Then

        Else
            If rs.IsEmptySet Then
                'no company record
            Else
                'Check if shipments company uses the crviewer
                If rs.DefField("UseCRViewer").Value(-1) = 0 Then
                    ' A zero UseCRViewer switches the twelfth argument to True; every other
                    ' argument matches the preview call.
                    RanReport = RunReport(Sys, "UPSLaserForm", "UPS HazmatForm", "UPS Hazmat Form", "", "PRINTPAPERWORK.SHIPMENTID = " & ShipmentID, "", "N", "N", "", "", True, False, "", ShipmentID, 0, 0, 0, "", 1)
                Else
                    RanReport = RunReport(Sys, "UPSLaserForm", "UPS HazmatForm", "UPS Hazmat Form", "", "PRINTPAPERWORK.SHIPMENTID = " & ShipmentID, "", "N", "N", "", "", False, False, "", ShipmentID, 0, 0, 0, "", 1)
                End If
                ' The form closes only on this path, after either report call.
                Me.Close()
            End If
        End If

	End Sub
	
	Private Sub Form_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load


		Dim SQL As String
		Dim rsPrint As Arrayset = Nothing
		Dim rsCompany As Arrayset = Nothing
        Dim rssp As Arrayset = Nothing
		Dim Found As Boolean
		Dim LabelCount As Integer
		Dim PackageID As Object
		Dim PrintPaperDefs As String = ""
		Dim OverPackID As Integer
        Dim ShipCount As Integer
        Dim LastOverPackType As Object = Nothing
        Dim LastNumOverPacks As Object = Nothing
		' turn label mask into collection
		For LabelCount = Me.Controls.Count - 1 To 0 Step -1
			' Counting down matters: adding a label to Image1 removes it from Me.Controls, so a
			' forward loop would skip whichever control slides into the freed index. Parenting the
			' labels to the image lets them draw over it.
			If TypeOf Me.Controls.Item(LabelCount) Is Label Then Image1.Controls.Add(Me.Controls.Item(LabelCount))
		Next 



		'determine if this form ran the report
		
		RanReport = False
		
        ' Rows with NoShippingPapers set are left out. Ordering by OverpackID descending, then
        ' PackageID, keeps each overpack's packages and each package's rows together, which the
        ' change detection in the loop below depends on.
        SQL = "SELECT PrintPaperWork.EmergencyNum, PrintPaperWork.CustName, " _
        & "PrintPaperWork.[UPS#] As UPSNum, PrintPaperWork.DeptUPSNum, " _
        & "PrintPaperWork.ShippingName, PrintPaperWork.Qty, " _
        & "PrintPaperWork.Units, PrintPaperWork.UPSBuild, " _
        & "PrintPaperWork.EmployeeName, " _
        & "PrintPaperWork.ModeID, PrintPaperWork.ModeNum, PrintPaperWork.AddBasic, " _
        & "PrintPaperWork.DeptCompanyID, " _
        & "PrintPaperWork.QtyAndUnits, PrintPaperWork.PackageQTY, " _
        & "PrintPaperWork.BOXTYPE, PrintPaperWork.OverPackType, " _
        & "PrintPaperWork.NumOverpacks, PrintPaperWork.Weight, " _
        & "PrintPaperWork.WeightType, PrintPaperWork.ShipmentCount, " _
        & "PrintPaperWork.PackageID, PrintPaperWork.OverpackID, " _
        & "PrintPaperWork.ShipmentID, PrintPaperWork2.FedExShipperName, " _
        & "PrintPaperwork.ChemicalID, " _
        & " PrintPaperWork.ExtendedDesc " _
        & "FROM PrintPaperWork " _
        & "INNER JOIN PrintPaperWork2 ON PrintPaperWork2.ChemicalID = PrintPaperWork.ChemicalID " _
        & "WHERE PrintPaperWork.ShipmentID = " & ShipmentID _
        & " AND NoShippingPapers = 0 " _
        & " ORDER BY PrintPaperWork.OverpackID desc, PrintPaperWork.PackageID"


        If Sys.objCommonDB.OpenArraySet(SQL, rsPrint) Then
            If Not rsPrint.IsEmptySet Then
                ' The emergency number is cleared first and filled only when the company's NoPhone
                ' is False. A missing company row or a NoPhone company leaves it blank.
                lblEmergencyNum.Text = ""
                SQL = "SELECT NoPhone FROM Company WHERE CompanyID = '" & Replace(Sys.objSecurity.CompanyID, "'", "''") & "'"
                If Sys.objCommonDB.OpenArraySet(SQL, rsCompany) Then
                    If Not rsCompany.IsEmptySet Then
                        'found company record
                        If rsCompany.DefField("NoPhone").Value(-1) = False Then
                            lblEmergencyNum.Text = rsPrint.DefField("EmergencyNum").Value(-1)
                        End If
                    End If
                End If
                ' Header labels read the first row, before the loop moves the cursor.
                lblCustName.Text = rsPrint.DefField("CustName").Value(-1)

                ' Doubling each ampersand makes the label show it literally instead of reading it
                ' as an access-key marker.
                lblER.Text = Replace(rsPrint.DefField("FedExShipperName").Value(-1), "&", "&&")

                'Retrieve UpsNumValvidor for hazmat shipment
                If Sys.objSecurity.Flags = "VALVIDOR" Then
                    Dim rsGetVal As Arrayset = Nothing
                    ' Runs only when the security flags equal VALVIDOR, and looks up the shipment
                    ' using the first row's ShipmentID.
                    SQL = "SELECT Shipments.UPSNumValvidor, Shipments.VALVIDORShipment" _
                        & " FROM (Shipments" _
                        & " INNER JOIN Company" _
                        & " ON Shipments.COMPANYID=Company.CompanyID)" _
                        & " LEFT JOIN Departments" _
                        & " ON Shipments.COMPANYID=Departments.COMPANYID" _
                        & " AND Shipments.DEPARTMENT=Departments.DEPARTMENT" _
                        & " WHERE Shipments.ShipmentID = " & NC(rsPrint.DefField("ShipmentID").Value(-1))
                    If Sys.objCommonDB.OpenArraySet(SQL, rsGetVal) Then
                        If Not rsGetVal.IsEmptySet Then
                            'It is int valvidor we need to use UpsNumValvidor instead
                            If rsGetVal.DefField("VALVIDORShipment").Value(-1) <> 0 Then
                                ' Both account fields are overwritten so the department/company
                                ' choice below still shows the VALVIDOR number either way.
                                rsPrint.DefField("UPSNum").Value(-1) = rsGetVal.DefField("UPSNumValvidor").Value(-1)
                                rsPrint.DefField("DeptUPSNum").Value(-1) = rsGetVal.DefField("UPSNumValvidor").Value(-1)
                            End If
                        End If
                    End If
                End If

                ' A non-blank DeptCompanyID means the department's UPS number is shown; otherwise
                ' the company's is shown.
                If Len(Trim$(rsPrint.DefField("DeptCompanyID").Value(-1))) > 0 Then
                    lblUPSNum.Text = rsPrint.DefField("DeptUPSNum").Value(-1)
                Else
                    lblUPSNum.Text = rsPrint.DefField("UPSNum").Value(-1)
                End If
                lblEmployeeName.Text = rsPrint.DefField("EmployeeName").Value(-1)
                lblDate.Text = Format(Now, "Short Date")
                ' lblAir1 is hidden only when ModeNum is 7, and lblAir2 only when ModeID is 304 or
                ' 305.
                lblAir1.Visible = (rsPrint.DefField("ModeNum").Value(-1) <> 7)
                lblAir2.Visible = Not ((rsPrint.DefField("ModeID").Value(-1) = 304) Or (rsPrint.DefField("ModeID").Value(-1) = 305))

                ' The trackers start from the first row, so that row is not treated as a package
                ' or overpack change and adds no box-type or overpack line.
                PackageID = rsPrint.DefField("PackageID").Value(-1)
                OverPackID = rsPrint.DefField("OverPackID").Value(-1)
                LastOverPackType = rsPrint.DefField("OverPackType").Value(-1)
                LastNumOverPacks = rsPrint.DefField("NumOverPacks").Value(-1)
                PrintPaperDefs = ""
                Found = False

                While Not rsPrint.EOF

                    ' Hidden materials are skipped entirely, including the tracker updates, so
                    ' change detection compares against the last shown row.
                    If (Not IsMaterialHidden(Sys, rsPrint.DefField("ShipmentID").Value(-1), rsPrint.DefField("ChemicalID").Value(-1))) Then

                        ' ShipCount here holds the previous shown row's ShipmentCount, because the
                        ' end of each pass sets it. When the package changes after a package with
                        ' several rows, the current row's OverPackType is added, with carriage
                        ' returns turned to spaces.
                        If Not Found And PackageID <> rsPrint.DefField("PackageID").Value(-1) Then
                            If ShipCount > 1 Then PrintPaperDefs = PrintPaperDefs & "       " & Replace(rsPrint.DefField("OverPackType").Value(-1), Chr(13), " ") & vbCrLf
                            ShipCount = 0
                        End If

                        ShipCount = ShipCount + 1
                        'Get rid of duplicate box type
                        If PackageID <> rsPrint.DefField("PackageID").Value(-1) And rsPrint.DefField("ShipmentCount").Value(-1) > 1 Then
                            PrintPaperDefs = PrintPaperDefs & vbCrLf & "                 " & Replace(rsPrint.DefField("OverPackType").Value(-1), Chr(13), " ")
                        End If
                        ' A change of OverpackID writes an Overpack Used line using the current
                        ' row's count. For example, NumOverPacks 3 gives "Overpack Used  x 3",
                        ' while 1 or 0 gives no count.
                        If OverPackID <> rsPrint.DefField("OverPackID").Value(-1) Then
                            'Check to see if there was an overpack
                            PrintPaperDefs = PrintPaperDefs & vbCrLf & "                 Overpack Used " & IIf(rsPrint.DefField("NumOverPacks").Value(-1) > 1, " x " & rsPrint.DefField("NumOverPacks").Value(-1), "")
                        End If
                        ' Every entry except the one at AbsolutePosition 0 starts on a new line.
                        ' It holds the shipping name, then the AddBasic text when that is not
                        ' blank, then a trailing comma.
                        PrintPaperDefs = PrintPaperDefs & IIf(rsPrint.AbsolutePosition > 0, vbCrLf, "") & rsPrint.DefField("ShippingName").Value(-1) & IIf(Len(Trim$(rsPrint.DefField("AddBasic").Value(-1))) > 0, ", " & rsPrint.DefField("AddBasic").Value(-1), "") & ", "
                        ' A single-row package gets its own line: PackageQty 2, BOXTYPE
                        ' "Fiberboard Box" and QtyAndUnits "1 L" give "2 Fiberboard Box x 1 L".
                        ' Rows of a multi-row package only add the quantity after the comma. A Qty
                        ' of 0 shows "Empty" in both cases.
                        If rsPrint.DefField("ShipmentCount").Value(-1) = 1 Then
                            PrintPaperDefs = PrintPaperDefs & vbCrLf & rsPrint.DefField("PackageQty").Value(-1) & " " & rsPrint.DefField("BOXTYPE").Value(-1) & " x " & IIf(rsPrint.DefField("Qty").Value(-1) = 0, "Empty", rsPrint.DefField("QtyAndUnits").Value(-1))
                        Else
                            PrintPaperDefs = PrintPaperDefs & IIf(rsPrint.DefField("Qty").Value(-1) = 0, "Empty", rsPrint.DefField("QtyAndUnits").Value(-1))
                        End If
                        'Special Provisions List
                        Dim rssp_cmdTmp As String
                        rssp_cmdTmp = ""
                        ' ChemicalID is inserted unquoted, so it is treated as numeric.
                        SQL = "SELECT RegulationID FROM SpecialProvisions WHERE ChemicalID = " & rsPrint.DefField("ChemicalID").Value(-1)
                        If Sys.objCommonDB.OpenArraySet(SQL, rssp) Then
                            If Not rssp.IsEmptySet Then
                                rssp.MoveFirst()
                                Do While Not rssp.EOF
                                    rssp_cmdTmp = rssp_cmdTmp & CStr(rssp.DefField("RegulationID").Value(-1)) & ", "
                                    rssp.MoveNext()
                                Loop
                                ' The set is known to be non-empty here, so there is at least one
                                ' ", " to strip. RegulationIDs 12 and 34 end up as "12, 34".
                                rssp_cmdTmp = Strings.Left(rssp_cmdTmp, Len(rssp_cmdTmp) - 2)
                                PrintPaperDefs = PrintPaperDefs & ", Transported in Accordance with Special Provision(s) " & rssp_cmdTmp
                            End If
                        End If
                        ' Saving the current row's values makes them the baseline for the next
                        ' shown row and for the closing lines after the loop.
                        PackageID = rsPrint.DefField("PackageID").Value(-1)
                        OverPackID = rsPrint.DefField("OverPackID").Value(-1)
                        LastOverPackType = rsPrint.DefField("OverPackType").Value(-1)
                        LastNumOverPacks = rsPrint.DefField("NumOverPacks").Value(-1)
                        LabelCount = rsPrint.AbsolutePosition
                        ShipCount = rsPrint.DefField("ShipmentCount").Value(-1)
                    End If
                    rsPrint.MoveNext()
                End While
                ' Change detection only fires on the row that follows, so the last package's box
                ' type and the last overpack are written here from the saved values.
                If ShipCount > 1 Then PrintPaperDefs = PrintPaperDefs & vbCrLf & "                 " & Replace(LastOverPackType, Chr(13), " ")
                If OverPackID <> 0 Then
                    'This is the last overpack
                    PrintPaperDefs = PrintPaperDefs & vbCrLf & "                 Overpack Used " & IIf(LastNumOverPacks > 1, " x " & LastNumOverPacks, "")
                End If
            End If

            ' If the query succeeds but returns no rows, this clears the label, because
            ' PrintPaperDefs starts empty. A failed query leaves all labels untouched.
            lblShippingName.Text = PrintPaperDefs
        End If

	End Sub
	
	Private Sub Form_LostFocus()
		System.Diagnostics.Debug.Print("UPSLaser - LostFocus")
	End Sub
End Class
