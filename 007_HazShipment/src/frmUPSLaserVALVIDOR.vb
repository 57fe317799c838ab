' Shows a UPS hazmat shipping form for one shipment, filling labels from PrintPaperWork rows and
' handing the same shipment to the "UPSLaserForm" report for preview or print. The caller must set
' Sys and ShipmentID before the form loads, because Load queries the database with both. Load
' builds the shipping-name block row by row. The Preview and Print handlers both record
' RunReport's result in RanReport and close the form, so the caller can read RanReport after the
' form closes.
Option Strict Off
Option Explicit On

Imports VBP_Library
Public Class frmUPSLaserVALVIDOR
    Inherits System.Windows.Forms.Form

    'Hold Sys object from calling form
    Public Sys As CommonSystem.clsSystem
    Public ShipmentID As Long
    ''' <summary>
    ''' Set to False on load and then to RunReport's return value. It stays False if the user exits,
    ''' or if Print stops early because the company lookup failed or returned no row.
    ''' </summary>
    Public RanReport As Boolean

    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub
    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelp.Click
        Call HelpFile.ShowHelp(Me, Me.ToolTip1, "", False, False)
    End Sub

    Private Sub cmdPreview_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPreview.Click

        ' Preview always passes False as the twelfth RunReport argument. Print passes True only
        ' when the company's UseCRViewer is 0.
        RanReport = RunReport(Sys, "UPSLaserForm", "UPS HazmatForm", "UPS Hazmat Form", "", "PRINTPAPERWORK.SHIPMENTID = " & ShipmentID, "", "N", "N", "", "", False, False, "", ShipmentID, 0, 0, 0, "", 1)
        Me.Close()
    End Sub

    Private Sub cmdPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrint.Click
        Dim DONOTUSE As CommonDBLayer.Arrayset
        DONOTUSE = Nothing

        Dim sSQL As String
        ' Single quotes in CompanyID are doubled so the value stays inside the SQL string literal.
        sSQL = "SELECT UseCRViewer FROM Company WHERE CompanyID = '" & Replace(Sys.objSecurity.CompanyID, "'", "''") & "'"
        ' If the lookup fails or finds no company, the handler returns without running the report
        ' or closing the form.
        If Not Sys.objCommonDB.OpenArraySet(sSQL, DONOTUSE) Then Exit Sub
        If DONOTUSE.IsEmptySet() Then Exit Sub
        If DONOTUSE.DefField("UseCRViewer").Value(-1) = 0 Then
            RanReport = RunReport(Sys, "UPSLaserForm", "UPS HazmatForm", "UPS Hazmat Form", "", "PRINTPAPERWORK.SHIPMENTID = " & ShipmentID, "", "N", "N", "", "", True, False, "", ShipmentID, 0, 0, 0, "", 1)
        Else
            RanReport = RunReport(Sys, "UPSLaserForm", "UPS HazmatForm", "UPS Hazmat Form", "", "PRINTPAPERWORK.SHIPMENTID = " & ShipmentID, "", "N", "N", "", "", False, False, "", ShipmentID, 0, 0, 0, "", 1)
        End If
        Me.Close()
    End Sub

    Private Sub Form_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load

        Dim npos As Integer


        Dim DoNotUse As CommonDBLayer.Arrayset
        Dim FirstRS As CommonDBLayer.Arrayset, sSQL As String
        Dim Packages As String, OverpackID As Long, PackageID As Long, Count As Long

        Dim S106TXT As String, RegulationID As CommonDBLayer.Arrayset
        DoNotUse = Nothing
        FirstRS = Nothing
        Packages = ""
        S106TXT = ""
        RegulationID = Nothing

        Dim NumOfPackages As Long

        ' Adding a control to Image1 removes it from this form's Controls collection. Walking the
        ' collection backwards keeps the remaining indices valid while labels are moved.
        For npos = Controls.Count - 1 To 0 Step -1


            If TypeOf Controls.Item(npos) Is System.Windows.Forms.Label Then
                Image1.Controls.Add(Controls.Item(npos))
            End If
        Next npos

        RanReport = False

        ' Rows are ordered by OverpackID descending, then PackageID, so each overpack's packages
        ' come out together. The loop below relies on this order to spot changes between
        ' consecutive rows.
        sSQL = "SELECT PrintPaperWork.EmergencyNum, PrintPaperWork.CustName, PrintPaperWork.[UPS#] As UPSNum, PrintPaperWork.DeptUPSNum, PrintPaperWork.ShippingName, PrintPaperWork.Qty, PrintPaperWork.Units, " & _
               "PrintPaperWork.UPSBuild, PrintPaperWork.EmployeeName, PrintPaperWork.ModeID, PrintPaperWork.ModeNum, PrintPaperWork.AddBasic, PrintPaperWork.DeptCompanyID, " &
               "PrintPaperWork.QtyAndUnits, PrintPaperWork.PackageQTY, PrintPaperWork.BOXTYPE, " &
               "PrintPaperWork.OverPackType, PrintPaperWork.NumOverpacks, PrintPaperWork.Weight, PrintPaperWork.WeightType, PrintPaperWork.ShipmentCount, " &
               "PrintPaperWork.PackageID, PrintPaperWork.OverpackID, PrintPaperWork.ShipmentID, PrintPaperWork2.FedExShipperName, PrintPaperwork.ChemicalID,  PrintPaperWork.ExtendedDesc FROM PrintPaperWork " &
               "INNER JOIN PrintPaperWork2 ON PrintPaperWork2.ChemicalID = PrintPaperWork.ChemicalID WHERE PrintPaperWork.ShipmentID = " & ShipmentID &
               " order by PrintPaperWork.OverpackID desc, PrintPaperWork.PackageID"

        If Not Sys.objCommonDB.OpenArraySet(sSQL, DoNotUse) Then Exit Sub

        With DoNotUse
            If .IsEmptySet() Then GoTo ExitThisSub

            ' The label is cleared first, so the emergency number appears only when the company
            ' row exists and its NoPhone is 0.
            lblEmergencyNum.Text = ""
            sSQL = "SELECT NoPhone FROM Company WHERE CompanyID = '" & Replace(Sys.objSecurity.CompanyID, "'", "''") & "'"
            If Sys.objCommonDB.OpenArraySet(sSQL, FirstRS) Then
                If Not FirstRS.IsEmptySet() Then
                    If FirstRS.DefField("NoPhone").Value(-1) = 0 Then
                        lblEmergencyNum.Text = .DefField("EmergencyNum").Value(-1)
                    End If
                End If
            End If

            lblCustName.Text = .DefField("CustName").Value(-1)
            ' Labels treat "&" as a mnemonic prefix, so each ampersand is doubled to show it
            ' literally.
            lblER.Text = Replace(.DefField("FedExShipperName").Value(-1), "&", "&&")

            ' VALVIDOR overwrites both account numbers in the row, so the choice below shows
            ' UPSNumValvidor either way.
            If Sys.objSecurity.Flags = "VALVIDOR" Then
                FirstRS = Nothing
                sSQL = "SELECT Shipments.UPSNumValvidor FROM (Shipments INNER JOIN Company ON Shipments.COMPANYID=Company.CompanyID) LEFT JOIN Departments ON Shipments.COMPANYID=Departments.COMPANYID AND Shipments.DEPARTMENT=Departments.DEPARTMENT WHERE Shipments.ShipmentID = " & NC(.DefField("ShipmentID").Value(-1))
                If Sys.objCommonDB.OpenArraySet(sSQL, FirstRS) Then
                    If Not FirstRS.IsEmptySet() Then
                        .DefField("UPSNum").Value(-1) = FirstRS.DefField("UPSNumValvidor").Value(-1)
                        .DefField("DeptUPSNum").Value(-1) = FirstRS.DefField("UPSNumValvidor").Value(-1)
                    End If
                End If
            End If

            ' A non-blank DeptCompanyID selects the department's UPS number; otherwise the
            ' shipment's UPSNum is shown.
            If Len(Trim(CStr(.DefField("DeptCompanyID").Value(-1)))) > 0 Then
                lblUPSNum.Text = .DefField("DeptUPSNum").Value(-1)
            Else
                lblUPSNum.Text = .DefField("UPSNum").Value(-1)
            End If

            lblEmployeeName.Text = .DefField("EmployeeName").Value(-1)
            lblDate.Text = Format(Now, "Short Date")

            'UPS Air Shipment Type Change
            lblAir1.Visible = Not (.DefField("ModeNum").Value(-1) = 7)
            ' lblAir1 is hidden when ModeNum is 7, and lblAir2 when ModeID is 304 or 305.
            lblAir2.Visible = Not (.DefField("ModeID").Value(-1) = 304 Or .DefField("ModeID").Value(-1) = 305)
            '/UPS Air Shipment Type Change
            PackageID = .DefField("PackageID").Value(-1)
            OverpackID = .DefField("OverPackID").Value(-1)

            Packages = ""
            '##TG-14 Change back to older listing criteria. If SP is listed AFTER the ExpandedRegulatory overflow material, 
            '## then it is dropped from the S106 listing.
            Do While .EOF = False
                ' Rows hidden by IsMaterialHidden add no text and leave PackageID, OverpackID and
                ' NumOfPackages unchanged, so the next visible row is compared with the last
                ' visible one.
                If IsMaterialHidden(Sys, DoNotUse.DefField("ShipmentID").Value(-1), DoNotUse.DefField("ChemicalID").Value(-1)) = False Then
                    '/##TG-14
                    If PackageID <> .DefField("PackageID").Value(-1) And .DefField("ShipmentCount").Value(-1) > 1 Then
                        Packages = Packages & vbCrLf & "                 " & Replace(.DefField("OverPackType").Value(-1), Chr(13), " ")
                    End If

                    If OverpackID <> .DefField("OverPackID").Value(-1) Then
                        ' " x N" is appended only when NumOverPacks is above 1. For example, 3
                        ' gives "Overpack Used  x 3", and 1 gives just "Overpack Used ".
                        Packages = Packages & vbCrLf & "                 Overpack Used " & IIf(.DefField("NumOverPacks").Value(-1) > 1, " x " & .DefField("NumOverPacks").Value(-1), "")
                    End If

                    ' Each row after position 0 starts on a new line. AddBasic is appended after a
                    ' comma only when it is non-blank.
                    Packages = Packages & IIf(.AbsolutePosition > 0, vbCrLf, "") & .DefField("ShippingName").Value(-1) & IIf(Len(Trim(CStr(.DefField("AddBasic").Value(-1)))) > 0, ", " & .DefField("AddBasic").Value(-1), "") & ", "

                    If .DefField("ShipmentCount").Value(-1) = 1 Then
                        ' For a single-package shipment, PackageQty 2, BOXTYPE "Fiber Box" and
                        ' QtyAndUnits "5 L" add a line "2 Fiber Box x 5 L". A Qty of 0 prints
                        ' "Empty" in place of the quantity.
                        Packages = Packages & vbCrLf & .DefField("PackageQty").Value(-1) & " " & .DefField("BOXTYPE").Value(-1) & " x " & IIf(.DefField("Qty").Value(-1) = 0, "Empty", .DefField("QtyAndUnits").Value(-1))
                    Else
                        Packages = Packages & IIf(.DefField("Qty").Value(-1) = 0, "Empty", .DefField("QtyAndUnits").Value(-1))
                    End If

                    S106TXT = ""
                    ' Each visible row's special provisions are looked up by its ChemicalID and
                    ' appended to that row's entry.
                    sSQL = "SELECT RegulationID FROM SpecialProvisions WHERE ChemicalID = " & DoNotUse.DefField("ChemicalID").Value(-1)
                    If Sys.objCommonDB.OpenArraySet(sSQL, RegulationID) Then
                        If Not RegulationID.IsEmptySet() Then
                            RegulationID.MoveFirst()

                            While RegulationID.EOF = False
                                S106TXT = S106TXT & RegulationID.DefField("RegulationID").Value(-1) & ", "
                                RegulationID.MoveNext()
                            End While
                            ' Drops the final ", " separator, so "A1, A2, " becomes "A1, A2". This
                            ' runs only after at least one ID was added, so the string is long
                            ' enough.
                            S106TXT = Microsoft.VisualBasic.Left(S106TXT, Len(S106TXT) - 2)
                            Packages = Packages & ", Transported in Accordance with Special Provision(s) " & S106TXT
                        End If
                    End If

                    PackageID = .DefField("PackageID").Value(-1)
                    OverpackID = .DefField("OverPackID").Value(-1)
                    ' Count is refreshed for each visible row.
                    Count = .AbsolutePosition
                    NumOfPackages = .DefField("ShipmentCount").Value(-1)
                End If
                .MoveNext()
            Loop
            ' After the loop, a closing package-type line is added when the last visible row's
            ' PackageID is not 1 and its ShipmentCount was above 1.
            If PackageID <> 1 And NumOfPackages > 1 Then
                Packages = Packages & vbCrLf & "                 " & Replace(.DefField("OverPackType").Value(-1), Chr(13), " ")
            End If

            ' A closing "Overpack Used" line is added when the last visible row belonged to an
            ' overpack, meaning its OverpackID was non-zero.
            If OverpackID <> 0 Then Packages = Packages & vbCrLf & "                 Overpack Used " & IIf(.DefField("NumOverPacks").Value(-1) > 1, " x " & .DefField("NumOverPacks").Value(-1), "")

' An empty result jumps here, leaving lblShippingName blank because Packages was reset to "".
ExitThisSub:
            lblShippingName.Text = Packages

        End With

    End Sub

    ''' <summary>
    ''' Writes a trace line to the debug output and does nothing else.
    ''' </summary>
    Private Sub Form_LostFocus()
        Debug.Print("UPSLaser - LostFocus")
        Exit Sub
    End Sub
End Class
