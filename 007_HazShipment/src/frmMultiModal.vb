' A dialog for editing a shipment's multimodal bill fields and printing the bill. Callers set Sys
' and ShipmentID before showing it. Form_Load builds a clsShipment from them, loads it and copies
' its Multi fields into the text boxes. Print copies the boxes back, saves the shipment, runs the
' report and records the outcome in RanReport for the caller.
Option Strict Off
Option Explicit On
Public Class frmMultiModal
	Inherits System.Windows.Forms.Form

	Public Sys As CommonSystem.clsSystem

	Public ShipmentID As Long
	Public RanReport As Boolean

	Private Shipment As clsShipment

	Private Sub cmdAddBasic_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAddBasic.Click

		Dim Foothills As frmSW
		' Opens frmSW modally with a filter on this shipment's ID in ShipChemical.
		Foothills = New frmSW(Sys)
		Foothills.WhereClause = "ShipChemical.ShipmentID = " & ShipmentID
		Foothills.TableNumber = 61
		Foothills.ShowDialog()

	End Sub

	Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
		Me.Close()

	End Sub

	Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelp.Click
		ShowHelp(Me, ToolTip1, "1074", False, False)
	End Sub

	Private Sub cmdPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrint.Click

		Dim LaserSet As CommonDBLayer.Arrayset
		LaserSet = Nothing

		Dim ReportName As String

		Dim SQL As String
		' Single quotes in the company ID are doubled so the value stays inside the SQL string
		' literal.
		SQL = "SELECT UseCRViewer, UseAltSeq, UseNewSubRisk " & _
		      "FROM Company  " & _
		      "WHERE CompanyID = '" & Replace(Sys.objSecurity.CompanyID, "'", "''") & "'"
		' If the company query returns no rows, printing stops before anything is saved. If the
		' query fails to open, execution continues.
		If Sys.objCommonDB.OpenArraySet(SQL, LaserSet) = True Then
			If LaserSet.IsEmptySet() Then
				Exit Sub
			End If
		End If

		With Shipment
			.Multi2 = txtMulti2.Text
			.Multi5 = txtMulti5.Text
			.Multi10 = txtMulti10.Text
			.Multi11 = txtMulti11.Text
			.Multi12 = txtMulti12.Text
			.Multi13 = txtMulti13.Text
			.Multi15 = txtMulti15.Text
			.Multi16 = txtMulti16.Text
			.Multi17 = txtMulti17.Text
			.Multi18 = txtMulti18.Text
			.Multi19 = txtMulti19.Text
			.Multi201 = txtMulti201.Text
			.Multi202 = txtMulti202.Text
			.Multi203 = txtMulti203.Text
			.Multi211 = txtMulti211.Text
			.Multi212 = txtMulti212.Text
			' The edited fields are saved before the report runs.
			.SaveShipment()
		End With

		' The Portuguese flag selects the Brazil layout of the bill.
		If Shipment.Portuguese Then
			ReportName = "LaserMultiModalBrazil"
		Else
			ReportName = "LaserMultiModal"
		End If

		' RanReport keeps RunReport's result so the caller can check it after the dialog closes.
		RanReport = RunReport(Sys, ReportName, "Laser MultiModal Bill", _
		                      "Laser MultiModal Bill", "", "PRINTPAPERWORK.SHIPMENTID = " _
		                      & ShipmentID, "", "N", "N", "", "", False, False, "", ShipmentID, 0, 0, 0, "", 1)
	End Sub

	Private Sub Form_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

		' Cleared on each load, so it reflects only reports run during this showing.
		RanReport = False

		Shipment = New clsShipment

		With Shipment
			' Sys and ShipmentID must be set on the shipment before LoadShipment.
			.Sys = Sys
			.ShipmentID = ShipmentID
			.LoadShipment()
			txtMulti2.Text = .Multi2
			txtMulti5.Text = .Multi5
			txtMulti10.Text = .Multi10
			txtMulti11.Text = .Multi11
			txtMulti12.Text = .Multi12
			txtMulti13.Text = .Multi13
			txtMulti15.Text = .Multi15
			txtMulti16.Text = .Multi16
			txtMulti17.Text = .Multi17
			txtMulti18.Text = .Multi18
			txtMulti19.Text = .Multi19
			txtMulti201.Text = .Multi201
			txtMulti202.Text = .Multi202
			txtMulti203.Text = .Multi203
			txtMulti211.Text = .Multi211
			txtMulti212.Text = .Multi212
		End With

	End Sub
End Class
