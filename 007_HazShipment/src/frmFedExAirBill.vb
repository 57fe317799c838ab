' Collects the payment number, expiry date and total value for one shipment's FedEx airbill, saves
' them, then runs the FedEx USA airbill report for that shipment. The caller must set Sys and
' ShipmentID before showing the form, because Load uses both. Preview and Print save first so the
' report reads the values just entered. RanReport passes the report's result back to the caller.
#Region "Imports"
Imports CommonDBLayer
Imports CommonSystem
Imports VB = Microsoft.VisualBasic
#End Region
Public Class frmFedExAirBill
#Region "Variables"
	Inherits System.Windows.Forms.Form
    Public Sys As clsSystem
	Public ShipmentID As Long
    Public RanReport As Boolean
    ''' <summary>
    ''' Loaded in Form_Load and written back by SaveFedExAirBill, so both report buttons rely on
    ''' Load having run.
    ''' </summary>
    Private Shipment As clsShipment
#End Region

#Region "Private Procedures"
    ''' <summary>
    ''' Sets the service to priority overnight whatever the shipment held, then copies the three
    ''' edited fields back and persists them.
    ''' </summary>
    Private Sub SaveFedExAirBill()
        With Shipment
            .PackageService = clsShipment.PackageServiceType.PriorityOvernight
            .PaymentNum = txtPaymentNum.Text
            .ExpDate = dteExpDate.Value
            .TotalValue = dblTotalValue.Value
            .SaveShipment()
        End With
    End Sub
#End Region
	
#Region "Event Procedures"
	
	Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
		Me.Close()
	End Sub
	
	Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelp.Click
        HelpFile.ShowHelp(Me, ToolTip1, "", False, False)
	End Sub
	
	Private Sub cmdPreview_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPreview.Click
        SaveFedExAirBill()
        RanReport = VBP_Library.RunReport(Sys, "FedExUSAAirBill", "FedEx USA Airbill", "FedEx USA Airbill", "", "PRINTPAPERWORK.SHIPMENTID = " & ShipmentID, "", "N", "N", "", "", False, False, "", ShipmentID, 0, 0, 0, "", 1)
        ' The form closes whatever RunReport returned.
        Me.Close()
	End Sub
	
	Private Sub cmdPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrint.Click
        Dim rsCompany As ArraySet = Nothing

        SaveFedExAirBill()
        Dim SQL As String = "SELECT UseCRViewer FROM Company WHERE CompanyID = '" & Replace(Sys.objSecurity.CompanyID, "'", "''") & "'"

        If Sys.objCommonDB.OpenArraySet(SQL, rsCompany) Then
            ' With no company row the sub returns before any report runs, leaving the form open
            ' with the shipment already saved.
            If rsCompany.IsEmptySet() Then Exit Sub
        End If

        ' A UseCRViewer of 0 passes True as the twelfth argument instead of False; every other
        ' argument matches the Preview call.
        If rsCompany.DefField("UseCRViewer").Value(-1) = 0 Then
            RanReport = VBP_Library.RunReport(Sys, "FedExUSAAirBill", "FedEx USA Airbill", "FedEx USA Airbill", "", "PRINTPAPERWORK.SHIPMENTID = " & ShipmentID, "", "N", "N", "", "", True, False, "", ShipmentID, 0, 0, 0, "", 1)
        Else : RanReport = VBP_Library.RunReport(Sys, "FedExUSAAirBill", "FedEx USA Airbill", "FedEx USA Airbill", "", "PRINTPAPERWORK.SHIPMENTID = " & ShipmentID, "", "N", "N", "", "", False, False, "", ShipmentID, 0, 0, 0, "", 1)
        End If

        Me.Close()
	End Sub
	
	Private Sub Form_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		Dim rsTotals As ArraySet = Nothing
        Dim SQL As String
		
		' Starts False so it only turns True through a report call.
		RanReport = False
		
        Shipment = New clsShipment
        With Shipment
            .Sys = Sys
            .ShipmentID = ShipmentID
            .LoadShipment()

            txtPaymentNum.Text = .PaymentNum
            dteExpDate.Value = .ExpDate
            dblTotalValue.Value = .TotalValue

            ' Package count and summed gross weight are only displayed and are never saved back.
            SQL = "SELECT Count(*) As TotalPackages, Sum(GrossWeight) as TotalWeight " & "FROM ShipPackage " & "WHERE ShipPackage.ShipmentID = " & ShipmentID
            If Sys.objCommonDB.OpenArraySet(SQL, rsTotals) Then
                If Not rsTotals.IsEmptySet Then
                    dblTotalPackages.Value = rsTotals.DefField("TotalPackages").Value(-1)
                    ' A summed weight of 12.3456 shows as 12.35.
                    dblTotalWeight.Value = Utility.Round(rsTotals.DefField("TotalWeight").Value(-1), 2)
                End If
            End If
        End With
	End Sub
#End Region	
	
End Class
