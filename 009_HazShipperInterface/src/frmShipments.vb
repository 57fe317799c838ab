' Hosts the shipment control and relays values between it and the caller: Init copies the public
' fields into the control, runs the control's Init, then copies back the interface error values
' and the shipment ID. Init sets m_blnUnload, which Form_Activate reads, so Init runs before the
' form is activated. On the first activation the form either closes at once or loads packages for
' interactive use. On exit the same results are read back again before closing, and every close
' tells the control to end the shipment.
Imports CommonSystem.clsSystem

Public Class frmShipments

	'' ****************************************************************************************************
	''  Form setup...
	'' ****************************************************************************************************

	Public Sys As CommonSystem.clsSystem
	Public UserID As String
	Public Password As String
	Public CompanyID As String
	Public Department As String
	Public RegType As Utility.RegTypeType
	Public ShipmentID As Long
	Public PackageID As Long
	Public ChemicalID As Long
	Public ImportNum As Long
	''' <summary>
	''' When True the form closes on its first activation even if Init succeeded.
	''' </summary>
	Public SilentImport As Boolean

	''' <summary>
	''' Filled from the control after Init and again on CommandExit, so they are read after the form
	''' closes.
	''' </summary>
	Public InterfaceErrorNumber As Long
	Public InterfaceLineNumber As Long
	Public InterfaceErrorDescription As String

	Dim m_blnUnload As Boolean = False

	Public Sub Init()
		Dim blnSuccess As Boolean

		m_blnUnload = False

		With Me.CtlHaz_Shipment1
			.Sys = Sys
			.RegType = RegType
			.UserID = UserID
			.Password = Password
			.CompanyID = CompanyID
			.Department = Department
			.ShipmentID = ShipmentID
			.ImportNum = ImportNum
			.SilentImport = SilentImport
			' Below, Not applies before Or: success with SilentImport False gives False Or False,
			' so the form stays open; failure or a silent import makes the flag True.
			blnSuccess = .Init()

            '' If we do not unload when the form is activated then the form will appear once
            m_blnUnload = Not blnSuccess Or SilentImport

            ' Copied even when Init failed, so the caller can see why.
            InterfaceErrorNumber = .InterfaceErrorNumber
            InterfaceLineNumber = .InterfaceLineNumber
            InterfaceErrorDescription = .InterfaceErrorDescription
            ShipmentID = .ShipmentID

            End With

	End Sub


	Private Sub Form_Activate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated

		'UPGRADE_WARNING: The Me.Activate method should not be called in the Form.Activated event procedure. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAA3A30F51A"'
		If m_blnUnload Then
			Me.Close()
			Exit Sub
		End If

        If Not CtlHaz_Shipment1.Loading Then

            ' Disabled while packages load so user input cannot reach the control mid-load.
            CtlHaz_Shipment1.Enabled = False
            CtlHaz_Shipment1.LoadPackages(0)
            CtlHaz_Shipment1.Enabled = True
        End If

	End Sub

	''' <summary>
	''' Re-reads the results because the session may have changed them since Init.
	''' </summary>
	Private Sub ctlHaz_Shipment1_CommandExit() Handles CtlHaz_Shipment1.CommandExit

		With Me.CtlHaz_Shipment1

			ShipmentID = .ShipmentID
			InterfaceErrorNumber = .InterfaceErrorNumber
			InterfaceLineNumber = .InterfaceLineNumber
			InterfaceErrorDescription = .InterfaceErrorDescription

		End With

		Me.Close()

	End Sub

	''' <summary>
	''' Runs on every close, including the ones from Form_Activate and CommandExit.
	''' </summary>
	Private Sub Form_QueryUnload(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

		Me.CtlHaz_Shipment1.ExitShipment(True)

    End Sub

    Private Sub Form_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize


        ' Keeps the control filling the whole client area.
        CtlHaz_Shipment1.SetBounds(0, 0, Me.ClientRectangle.Width, Me.ClientRectangle.Height)

    End Sub

End Class
