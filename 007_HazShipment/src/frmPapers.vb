' Lets the user review a shipment's paperwork fields, pick one hazardous-materials document and
' print it, or print a checklist. Form_Load reads the company's carriers into the combo and loads
' the shipment into m_objShipment. It then fills and stacks the text boxes and turns up to five
' option buttons into document choices, each with one of the paperwork constants in its Tag.
' cmdPrint writes the edited fields back through the same m_objShipment and reads the Tag of the
' checked option. It then either runs a report filtered on the shipment ID or opens a dialog form
' that prints and reports back. The caller must set Sys and ShipmentID before the form loads, and
' can read RanReport after it closes.
Imports CommonSystem
Imports CommonDBLayer
Imports VB = Microsoft.VisualBasic
Public Class frmPapers
    Inherits System.Windows.Forms.Form

    ' PaperWork constants
    Const pFEDEXGROUND As Integer = 1
    Const pLASERAIRBILL As Integer = 2
    Const pLASERAIRBILLA4 As Integer = 3
    Const pLASERGROUNDBILL As Integer = 4
    Const pUPSHAZMATFORM As Integer = 5
    Const pBILLOFLADING As Integer = 6
    Const pSHIPDECOPEN As Integer = 7
    Const pSHIPDECCLOSED As Integer = 8
    Const pMELBEREX As Integer = 9
    Const pAIRBORNE As Integer = 10
    Const pLASERAIRBILLFEDEX As Integer = 11
    Const pFEDEXDOMESTICAIRBILL As Integer = 12
    Const pMULTIMODAL As Integer = 13
    ''' <summary>
    ''' Sys and ShipmentID are inputs that must be set before the form loads. RanReport starts False
    ''' on load and is overwritten by whichever report or dialog cmdPrint runs.
    ''' </summary>
    Public Sys As clsSystem
    Public ShipmentID As Long
    Public RanReport As Boolean
    ''' <summary>
    ''' Created and loaded in Form_Load, then reused by cmdPrint to save the edited fields, so
    ''' printing depends on the form having loaded first.
    ''' </summary>
    Dim m_objShipment As clsShipment


    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        'Invoke the Unload method of the form to cause it to be unloaded.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Picks one of three checklists from the shipment's RegType and DOT hazard class, where class
    ''' "7" is the radioactive class.
    ''' </summary>
    Private Sub cmdCheckList_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCheckList.Click

        Dim strSQL As String
        Dim objRecordset As Arrayset = Nothing

        ' The inner join returns no rows for a shipment that has no ShipChemical row, and then
        ' nothing is printed.
        strSQL = "SELECT Shipments.RegType, ShipChemical.Class As ClassDOT" & " FROM Shipments INNER JOIN ShipChemical ON ShipChemical.ShipmentID = Shipments.ShipmentID" & " WHERE Shipments.ShipmentID = " & ShipmentID
        If Sys.objCommonDB.OpenArraySet(strSQL, objRecordset) Then
            If Not objRecordset.IsEmptySet Then
                ' RegType 2 chooses between the radioactive and the standard checklist; any other
                ' RegType prints the CFR checklist whatever the class.
                If objRecordset.DefField("RegType").Value(-1) = 2 Then
                    If objRecordset.DefField("ClassDOT").Value(-1) = "7" Then
                        Call ClientServerCode.PrintCheckListRadioActive(Sys)
                    Else
                        Call ClientServerCode.PrintCheckList(Sys)
                    End If
                Else
                    Call ClientServerCode.PrintCheckListCFR(Sys)
                End If
            End If
        End If

    End Sub

    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelp.Click
        HelpFile.ShowHelp(Me, ToolTip1, "1048", False, False)
    End Sub

    ''' <summary>
    ''' Saves the edited fields, then prints the document whose option is checked.
    ''' </summary>
    Private Sub cmdPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrint.Click
        Dim strReport As String
        Dim objShipWizard As frmSW
        Dim strSQL As String
        Dim objRecordset As Arrayset = Nothing

        strSQL = "SELECT UseCRViewer, UseAltSeq, UseNewSubRisk FROM Company " & _
            " WHERE CompanyID = '" & Replace(Sys.objSecurity.CompanyID, "'", "''") & "'"

        ' Only whether a company row exists matters here: an empty result stops the print before
        ' anything is saved. A failed query lets the print go on.
        If Sys.objCommonDB.OpenArraySet(strSQL, objRecordset) Then
            If objRecordset.IsEmptySet Then
                Exit Sub
            End If

        End If


        ' Reloads the shipment and overwrites just the editable fields before saving. The reports
        ' and dialogs below are given only the shipment ID, so saving first lets them see the
        ' values now on screen.
        With Me.m_objShipment
            .LoadShipment()
            .Carrier = cboCarrier.Text
            .CompanyOrder = txtCompanyOrder.Text
            .EmergencyNum = txtEmergencyNum.Text
            .Handling = txtHandling.Text
            .ReferenceNum = txtReferenceNum.Text
            .WayBill = txtWayBill.Text
            .AirportArr = txtAirportArr.Text
            .AirportDep = txtAirPortDep.Text
            .SaveShipment()
        End With

        ' Stays 0 if no option is checked, and then the Select below is skipped and nothing
        ' prints.
        Dim intPrintConstant As Integer = 0

        If _optPrint_0.Checked Then
            intPrintConstant = CInt(_optPrint_0.Tag)
        ElseIf _optPrint_1.Checked Then
            intPrintConstant = CInt(_optPrint_1.Tag)
        ElseIf _optPrint_2.Checked Then
            intPrintConstant = CInt(_optPrint_2.Tag)
        ElseIf _optPrint_3.Checked Then
            intPrintConstant = CInt(_optPrint_3.Tag)
        ElseIf _optPrint_4.Checked Then
            intPrintConstant = CInt(_optPrint_4.Tag)
        End If

        ' A Tag that matches no constant falls through the Select without printing and leaves
        ' RanReport unchanged.
        If intPrintConstant > 0 Then

            Select Case intPrintConstant

                ' The dialog cases all follow the same pattern. Each passes Sys and the shipment
                ' ID, shows the form modally, and copies its RanReport before disposing it.
                Case pFEDEXGROUND '1
                    Dim objPaperWorkFedEx As New frmFedExForm
                    With objPaperWorkFedEx
                        .Sys = Sys
                        .ShipmentID = ShipmentID
                        .ShowDialog()
                        RanReport = .RanReport
                        .Dispose()

                    End With

                Case pLASERAIRBILL  '2
                    strReport = "LaserAirBillAlt"
                    ' The filter is built from the shipment ID: for ID 42 it reads
                    ' "PRINTPAPERWORK.SHIPMENTID = 42". RunReport's result becomes RanReport.
                    RanReport = RunReport(Sys, strReport, "Laser Air Bill", "Laser Air Bill", "", "PRINTPAPERWORK.SHIPMENTID = " & ShipmentID, "", "N", "N", "", "", False, False, "", ShipmentID, 0, 0, 0, "", 1)

                Case pLASERAIRBILLFEDEX   '11
                    strReport = "LaserAirBillFedExAlt"
                    RanReport = RunReport(Sys, strReport, "Laser Air Bill for FedEx", "Laser Air Bill", "", "PRINTPAPERWORK.SHIPMENTID = " & ShipmentID, "", "N", "N", "", "", False, False, "", ShipmentID, 0, 0, 0, "", 1)

                Case pFEDEXDOMESTICAIRBILL   '12
                    Dim objPaperWorkFedEx As New frmFedExAirBill
                    With objPaperWorkFedEx
                        .Sys = Sys
                        .ShipmentID = ShipmentID
                        .ShowDialog()
                        RanReport = .RanReport
                        .Dispose()

                    End With

                Case pLASERAIRBILLA4   '3
                    strReport = "LaserAirBillA4Alt"
                    RanReport = RunReport(Sys, strReport, "Laser Air Bill", "Laser Air Bill", "", "PRINTPAPERWORK.SHIPMENTID = " & ShipmentID, "", "N", "N", "", "", False, False, "", ShipmentID, 0, 0, 0, "", 1)

                Case pMULTIMODAL   '13
                    Dim objMultimodal As New frmMultiModal
                    With objMultimodal
                        .Sys = Sys
                        .ShipmentID = ShipmentID
                        .ShowDialog()

                        RanReport = .RanReport
                        .Dispose()
                    End With

                ' Both tags open the same highway form. Form_Load tags the option as bill of
                ' lading for motor or rail and as laser ground bill otherwise.
                Case pLASERGROUNDBILL, pBILLOFLADING  '4, 6
                    Dim objTruckHighway As New frmTruckHighway
                    With objTruckHighway
                        .Sys = Sys
                        .ShipmentID = ShipmentID
                        .ShowDialog()
                        RanReport = .RanReport
                        .Dispose()
                    End With


                Case pSHIPDECOPEN  '7
                    RanReport = RunReport(Sys, "ShippersDecOpen", "Dot Matrix Laser Bill", "Dot Matrix Laser Bill", "", "PRINTPAPERWORK.SHIPMENTID = " & ShipmentID, "", "N", "N", "", "", False, False, "", ShipmentID, 0, 0, 0, "", 1)

                Case pSHIPDECCLOSED  '8
                    ' The closed-faced declaration runs the same report and titles as the laser
                    ' air bill case.
                    strReport = "LaserAirBillAlt"
                    RanReport = RunReport(Sys, strReport, "Laser Air Bill", "Laser Air Bill", "", "PRINTPAPERWORK.SHIPMENTID = " & ShipmentID, "", "N", "N", "", "", False, False, "", ShipmentID, 0, 0, 0, "", 1)

                Case pMELBEREX  '9
                    RanReport = RunReport(Sys, "Melberex", "Melberex", "Melberex", "", "PRINTPAPERWORK.SHIPMENTID = " & ShipmentID, "", "N", "N", "", "", False, False, "", ShipmentID, 0, 0, 0, "", 1)

                Case pUPSHAZMATFORM   '5
                    Dim objUPSForm As New frmUPSForm
                    With objUPSForm
                        .Sys = Sys
                        .ShipmentID = ShipmentID
                        .ShowDialog()
                        RanReport = .RanReport
                        .Dispose()
                    End With


                Case pAIRBORNE   '10
                    ' This wizard takes its result through TagVariant. It is cleared to False
                    ' before showing, so a wizard closed without setting it leaves RanReport
                    ' False. The where clause uses m_objShipment.ShipmentID, which Form_Load set
                    ' to the same ShipmentID.
                    objShipWizard = New frmSW(Sys)
                    With objShipWizard
                        .TagVariant = False
                        .WhereClause = "Shipments.ShipmentID = " & m_objShipment.ShipmentID
                        .TableNumber = 92 'Airborne
                        .ShowDialog()
                        RanReport = .TagVariant
                        .Dispose()
                    End With

            End Select

        End If
    End Sub

    Private Sub Form_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim strSQL As String
        Dim rsAValue As Arrayset = Nothing
        Dim rsTemp As Arrayset
        Dim blnIsFedEx As Boolean
        Dim lngTop As Long
        Dim intRadio As Integer
        RanReport = False


        ' The CompanyID quotes are doubled so the value stays inside the SQL string literal.
        strSQL = "SELECT Carrier FROM Carriers " & " WHERE CompanyID = '" & Replace(Sys.objSecurity.CompanyID, "'", "''") & "'" & " ORDER BY Carrier"
        If Sys.objCommonDB.OpenArraySet(strSQL, rsAValue) Then
            rsTemp = rsAValue
            If Not rsTemp.IsEmptySet Then
                ' The combo is only refilled when rows come back. The leading blank entry lets a
                ' shipment have no carrier selected.
                Me.cboCarrier.Items.Clear()
                Me.cboCarrier.Items.Add(" ")
                Do Until rsTemp.EOF
                    Me.cboCarrier.Items.Add(rsTemp.DefField("Carrier").Value(-1))
                    rsTemp.MoveNext()
                Loop
            End If
            rsTemp = Nothing
        End If

        m_objShipment = New clsShipment
        With Me.m_objShipment
            .Sys = Sys
            .ShipmentID = ShipmentID
            .LoadShipment()

            txtReferenceNum.Text = .ReferenceNum
            txtCompanyOrder.Text = .CompanyOrder

            cboCarrier.Text = .Carrier

            txtEmergencyNum.Text = .EmergencyNum
            txtHandling.Text = .Handling
            txtAirportArr.Text = .AirportArr
            txtAirPortDep.Text = .AirportDep
            txtWayBill.Text = .WayBill
            ' The waybill box stays visible but is locked only when all three conditions hold:
            ' RegType 2, ModeID 12 and the FEDEXXML system value "Y".
            txtWayBill.Enabled = Not (.RegType = 2 And .ModeID = 12 And Sys.Value("FEDEXXML") = "Y")
            ' Decides whether the waybill and airport rows show. Example: ModeNum 7 counts only
            ' when RegType is 2, while ModeNum 2 or 3 always counts.
            blnIsFedEx = .ModeNum = 2 Or .ModeNum = 3 Or (.ModeNum = 7 And .RegType = 2)


            If Not blnIsFedEx Then
                txtWayBill.Visible = False
                _lblLabel_0.Visible = False
                txtAirportArr.Visible = False
                _lblLabel_2.Visible = False
                txtAirPortDep.Visible = False
                _lblLabel_3.Visible = False

            End If

            ' Company order and carrier are hidden for RegType 2 and also for ModeNum 2 or 3, even
            ' when RegType is not 2.
            If .RegType = 2 Or .ModeNum = 2 Or .ModeNum = 3 Then
                txtCompanyOrder.Visible = False
                _lblLabel_5.Visible = False
                cboCarrier.Visible = False
                _lblLabel_6.Visible = False
            End If

            ' Stacks the visible rows from top 12, with each label 2 below its box so the text
            ' lines up. Example for a shipment with airport rows and RegType not 2: waybill 12,
            ' reference 36, departure 60, arrival 84, emergency 108, company order 148 (emergency
            ' takes 40), carrier 172.
            lngTop = 12
            If blnIsFedEx Then
                _lblLabel_0.Top = CInt(lngTop + 2)
                txtWayBill.Top = CInt(lngTop)
                lngTop = lngTop + 24
            End If

            _lblLabel_1.Top = CInt(lngTop + 2)
            txtReferenceNum.Top = CInt(lngTop)
            lngTop = lngTop + 24

            If blnIsFedEx Then
                _lblLabel_2.Top = CInt(lngTop + 2)
                txtAirPortDep.Top = CInt(lngTop)
                lngTop = lngTop + 24
            End If

            If blnIsFedEx Then
                _lblLabel_3.Top = CInt(lngTop + 2)
                txtAirportArr.Top = CInt(lngTop)
                lngTop = lngTop + 24
            End If

            _lblLabel_4.Top = CInt(lngTop + 2)
            txtEmergencyNum.Top = CInt(lngTop)
            lngTop = lngTop + 40

            If .RegType <> 2 Then
                _lblLabel_5.Top = CInt(lngTop + 2)
                txtCompanyOrder.Top = CInt(lngTop)
                lngTop = lngTop + 24
            End If

            If .RegType <> 2 Then
                _lblLabel_6.Top = CInt(lngTop + 2)
                cboCarrier.Top = CInt(lngTop)
                lngTop = lngTop + 24
            End If


            'Set controls for paperwork options
            intRadio = -1

            ' intRadio starts at -1 so the first option added is _optPrint_0. Each option adds 1
            ' and the control is found by name, so no path may go past _optPrint_4, the last one
            ' cmdPrint reads. ModeID 207 gets this option and then the mode-based ones below; 11
            ' and 13 get only these.
            If .ModeID = 207 Or .ModeID = 11 Or .ModeID = 13 Then
                intRadio = intRadio + 1
                With CType(ctlFrame1.Controls("_optPrint_" & intRadio), RadioButton)
                    .Text = "Airborne (212)"
                    .Tag = pAIRBORNE
                    .Visible = True
                    .Checked = True
                End With
                If .ModeID = 11 Or .ModeID = 13 Then
                    intRadio = intRadio + 1
                    With CType(ctlFrame1.Controls("_optPrint_" & intRadio), RadioButton)
                        .Text = "Shippers Declaration (closed faced)"
                        .Tag = pSHIPDECCLOSED
                        .Visible = True
                        .Checked = False 'checked to be switched to false anyway, so why go through the motions?
                    End With
                End If
            End If

            ' Example: ModeNum 2, RegType 2 and ModeID 99 gives _optPrint_0 as the laser air bill
            ' (2), _optPrint_1 as A4 (3), _optPrint_2 as open faced (7) and _optPrint_3 as closed
            ' faced (8). With ModeID 207 in front, the same choices land on _optPrint_1 to
            ' _optPrint_4.
            If Not (.ModeID = 11 Or .ModeID = 13) Then
                Select Case .ModeNum
                    Case 2, 3, 6, 7
                        intRadio = intRadio + 1
                        With CType(ctlFrame1.Controls("_optPrint_" & intRadio), RadioButton)
                            If m_objShipment.ModeID = 12 Then
                                .Text = "Shipper Declaration (LOGOS #157295 6/01)"
                                .Tag = pLASERAIRBILLFEDEX
                            Else
                                .Text = "Shipper Declaration"
                                .Tag = pLASERAIRBILL
                            End If
                            .Visible = True
                            .Checked = True
                        End With

                        ' With ModeID 12 no further declaration options are added, so the laser
                        ' air bill for that case is the only choice besides any option added
                        ' above.
                        If .RegType = 2 Then
                            intRadio = intRadio + 1

                            If .ModeID = 12 Then
                                intRadio = 1
                            Else
                                With CType(ctlFrame1.Controls("_optPrint_" & intRadio), RadioButton)
                                    .Text = "Shippers Declaration (A4)"
                                    .Tag = pLASERAIRBILLA4
                                    .Visible = True
                                    .Checked = True
                                End With

                                intRadio = intRadio + 1
                                With CType(ctlFrame1.Controls("_optPrint_" & intRadio), RadioButton)
                                    .Text = "Shippers Declaration (open faced)"
                                    .Tag = pSHIPDECOPEN
                                    .Visible = True
                                    .Checked = True
                                End With

                                intRadio = intRadio + 1
                                With CType(ctlFrame1.Controls("_optPrint_" & intRadio), RadioButton)
                                    .Text = "Shippers Declaration (closed faced)"
                                    .Tag = pSHIPDECCLOSED
                                    .Visible = True
                                    .Checked = True
                                End With
                            End If

                        End If

                    Case 9 'Multimodal
                        intRadio = intRadio + 1
                        With CType(ctlFrame1.Controls("_optPrint_" & intRadio), RadioButton)
                            .Text = "MultiModal Dangerous Goods Declaration"
                            .Tag = pMULTIMODAL
                            .Visible = True
                            .Checked = True
                        End With

                    Case Else
                        ' A ground shipment handed to UPS or FedEx (its carrier, from the company's
                        ' Carriers) is first offered that carrier's hazardous materials form.
                        If InStr(UCase(.Carrier), "UPS") > 0 Or InStr(UCase(.Carrier), "FEDEX") > 0 Then
                            intRadio = intRadio + 1
                            With CType(ctlFrame1.Controls("_optPrint_" & intRadio), RadioButton)
                                .Text = IIf(InStr(UCase(m_objShipment.Carrier), "UPS") > 0, "UPS Hazardous Materials Form", "FedEx Ground Form")
                                .Tag = IIf(InStr(UCase(m_objShipment.Carrier), "UPS") > 0, pUPSHAZMATFORM, pFEDEXGROUND)
                                .Visible = True
                                .Checked = True
                            End With
                        End If
                        intRadio = intRadio + 1
                        With CType(ctlFrame1.Controls("_optPrint_" & intRadio), RadioButton)
                            ' By motor or rail the same form is the straight bill of lading.
                            If m_objShipment.ModeNum = clsShipment.Motor Or m_objShipment.ModeNum = clsShipment.Rail Then
                                .Text = "Straight Bill of Lading"
                                .Tag = pBILLOFLADING
                            Else
                                .Text = "Laser Ground Bill"
                                .Tag = pLASERGROUNDBILL
                            End If
                            .Visible = True
                            .Checked = True
                        End With
                        intRadio = 0

                End Select
            End If

            ' Radio buttons in one container uncheck each other, so after the Checked = True calls
            ' above the last option added would be selected. This line makes the first option the
            ' default instead.
            _optPrint_0.Checked = True

            ' The checklist button is shown only for RegType 2, even though cmdCheckList_Click
            ' also handles other RegType values.
            cmdCheckList.Visible = .RegType = 2

        End With
    End Sub
End Class
