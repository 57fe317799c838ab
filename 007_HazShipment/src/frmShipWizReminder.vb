' Shows a read-only reminder of a hazardous shipment's details and its packaging limits, then
' records which button closed it. The caller sets the public fields and ValidShip before showing
' the form, because Form_Load reads them to fill the labels. After the form closes, the caller
' reads OK2Continue and BackOne to decide where to go next.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports CyraFen

Public Class frmShipWizReminder	
	Public Sys As CommonSystem.clsSystem
	
	
	''' <summary>
	''' Only cmdNext sets OK2Continue and only cmdBack sets BackOne. Cancel, or closing the window,
	''' leaves both as they were.
	''' </summary>
	Public OK2Continue As Boolean
	Public BackOne As Boolean
	''' <summary>
	''' When True, Form_Load relabels Cancel as OK and hides Back and Next, and Cancel closes the
	''' form without asking.
	''' </summary>
	Public ShowScreenOnly As Boolean
	
	Public ValidShip As clsValidShip
	
	Public UNNum As String
	Public Material As String
	Public ClassDOT As String
	Public PKGroup As String
	Public Exceptions As String
	Public NonBulk As String
	Public CustomerID As String
	Public ModeDesc As String
	Public ShowRQ As Boolean
	
	Public Property [Class] As String
	
	Private Sub cmdBack_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBack.Click
		BackOne = True
		Close()
	End Sub
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		If ShowScreenOnly = False Then
			' Answering No keeps the form open with both flags unchanged.
			Select Case MsgBox("Are you Sure You Want to Cancel This Package!", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, "Cancel Package")
				Case MsgBoxResult.Yes
					Close()
				Case MsgBoxResult.No
					Exit Sub
			End Select
		Else
			Close()
		End If
	End Sub
	
	Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelp.Click
		
		HelpFile.ShowHelp(Me, ToolTip1, "1057", False, False)
	End Sub
	
	Private Sub cmdNext_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNext.Click
		OK2Continue = True
		Close()
	End Sub
	
	Private Sub Form_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim AirGlass As String = "", AirMetal As String = "", AirTotalPkg As String = ""
        Dim NbGlass As String = "", NbMetal As String = "", NbTotalPkg As String = ""
        Dim ExcGlass As String = "", ExcMetal As String = "", ExcTotalPkg As String = ""
        Dim PkMax As String = ""

        ' Cleared here so that a form shown again does not keep an earlier Next result.
        OK2Continue = False

        lblTitle.Text = lblTitle.Text & " (" & ValidShip.Shipment.RegDescript & ")"
        lblUNNum.Text = UNNum
        lblMaterial.Text = Material
        ' The class text comes from the chemical's class and two subsidiaries, not from the
        ' ClassDOT field.
        lblClass.Text = HazShipperCommonAll.BuildClass(ValidShip.Chemical.ClassDOT, ValidShip.Chemical.Subsidiary1, ValidShip.Chemical.Subsidiary2)
        lblPkGroup.Text = PKGroup
        lblModeDesc.Text = ModeDesc
        lblCustomerID.Text = CustomerID
        If ShowRQ = True Then lblRQ.Visible = True


        ' Every string starts empty, so any limit this call does not fill shows as blank text.
        HazShipperCommon.GetShipReminderVars(AirGlass, AirMetal, AirTotalPkg, NbGlass, NbMetal, NbTotalPkg, ExcGlass, ExcMetal, ExcTotalPkg, PkMax, ValidShip)

        UPSAirGlass.Text = AirGlass
        UPSAirMetal.Text = AirMetal
        AirTotalPackage.Text = AirTotalPkg
        UPSNonBulkGlass.Text = NbGlass
        UPSNonBulkMetal.Text = NbMetal
        UPSNonBulkPackage.Text = NbTotalPkg
        UPSExcGlass.Text = ExcGlass
        UPSExcMetal.Text = ExcMetal
        UPSExcPackage.Text = ExcTotalPkg
        UPSPackageMax.Text = PkMax

        If ShowScreenOnly = True Then
            cmdCancel.Text = "OK"
            cmdBack.Visible = False
            cmdNext.Visible = False
        End If
	End Sub
End Class
