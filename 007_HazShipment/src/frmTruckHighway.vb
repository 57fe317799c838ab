' Edits the road-shipping details of one shipment and prints its ground bill report. The caller
' sets Sys and ShipmentID before showing the form. Form_Load loads a clsShipment into the
' controls, using the company's route when the shipment has none. Print copies the controls back,
' saves, and then runs the report. RanReport tells the caller whether a report ran.
Imports CommonDBLayer

Public Class frmTruckHighway
	Public Sys As CommonSystem.clsSystem
	Public ShipmentID As Long
	''' <summary>
	''' Reset to False on load and overwritten by each Print with RunReport's result, so it reflects
	''' only the last attempt.
	''' </summary>
	Public RanReport As Boolean
	Private Shipment As clsShipment

    ''' <summary>
    ''' Opens frmSW limited to this shipment's chemical rows.
    ''' </summary>
    Private Sub cmdAddBasic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddBasic.Click
        Dim frm As New frmSW(Sys)

        frm.WhereClause = "ShipChemical.ShipmentID = " & ShipmentID
        frm.TableNumber = 61
        frm.ShowDialog()
    End Sub

	Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
		Me.Close()
	End Sub

	Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
		Call ShowHelp(Me, ToolTip1, "1040", False, False)
	End Sub

	Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
		' Saving before the report runs means the report sees the values just edited.
		With Shipment
			.Route = txtRoute.Text
			.PalletWeight = txtPalletWeight.Value
			.Vehicle = txtVehicle.Text
			.Tendered = optTenderedYes.Checked
			.ValuePer = txtValuePer.Value
			.PerValue = txtPerValue.Value
			.COD = chkCOD.Checked
			.CODAmt = txtCODAmt.Value
			.Prepaid = optPrepaid.Checked
			.Collect = optCollect.Checked
			.CODFee = txtCODFee.Value
			.TotalCharge = txtTotalCharges.Value
			.FreightCollect = chkFreightCollect.Checked
			.ShipperPer = txtShipperPer.Text
			.CarrierPer = txtCarrierPer.Text
			.RemitCOD = txtRemitCOD.Text
			.Carrier = txtCarrier.Text
			
			.SaveShipment()
		End With
        ' The filter keeps rows of this shipment only, minus those with HazMatID 762.
        RanReport = VBP_Library.RunReport(Sys, "LaserGroundBill", "Ground Bill", "Ground Bill", "", "PRINTPAPERWORK.SHIPMENTID = " & Shipment.ShipmentID & " AND PRINTPAPERWORK.HazMatID <> 762", "", "N", "N", "", "", False, False, "", ShipmentID, 0, 0, 0, "", 1)
    End Sub

	Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim objRoute As Arrayset
        Dim sSQL As String
        Dim vRoute As Object = ""

        ' Doubling single quotes keeps a CompanyID containing an apostrophe inside the SQL string
        ' literal.
        sSQL = "SELECT Route FROM Company " & _
                   " WHERE CompanyID = '" & Replace(Sys.objSecurity.CompanyID, "'", "''") & "'"

        ' If the lookup fails or finds no company row, there is no default route.
        If Sys.objCommonDB.OpenArraySet(sSQL, objRoute) = True Then
            If objRoute.IsEmptySet() = False Then vRoute = objRoute.DefField("Route").Value
        End If

        RanReport = False
        Shipment = New clsShipment()
        With Shipment
            .Sys = Sys
            .ShipmentID = ShipmentID
            .LoadShipment()
            ' A stored route wins, and an empty one falls back to the company route. If the lookup
            ' failed, vRoute stays "" and the box is blank.
            txtRoute.Text = IIf(Len(.Route) > 0, .Route, vRoute)
            txtPalletWeight.Value = .PalletWeight
            txtVehicle.Text = .Vehicle
            optTenderedYes.Checked = .Tendered
            ' Both option buttons are set explicitly so the designer default cannot show the
            ' opposite answer.
            optTenderedNo.Checked = Not .Tendered
            txtValuePer.Value = .ValuePer
            txtPerValue.Value = .PerValue
            chkCOD.Checked = .COD
            txtCODAmt.Value = .CODAmt
            optPrepaid.Checked = .Prepaid
            optCollect.Checked = .Collect
            txtCODFee.Value = .CODFee
            txtTotalCharges.Value = .TotalCharge
            chkFreightCollect.Checked = .FreightCollect
            txtShipperPer.Text = .ShipperPer
            txtCarrierPer.Text = .CarrierPer
            txtRemitCOD.Text = .RemitCOD
            txtCarrier.Text = .Carrier
        End With
    End Sub
End Class
