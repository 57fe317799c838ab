Imports CommonSystem.clsSystem

''' <summary>
''' Hidden host form that prints one carrier certificate and closes on its first activation.
''' </summary>
Public Class frmPrintFedExCert
	' ****************************************************************************************************
	'  Form setup...
	' ****************************************************************************************************

	Public Sys As CommonSystem.clsSystem
	Public UserID As String
	Public Password As String
	Public CompanyID As String
	Public PrintFedExCert As Boolean
	Public PrintUPSCert As Boolean
	Public SilentCert As Boolean = False
	Public PrinterName As String = ""
	Dim m_blnUnload As Boolean = False

	Private Sub ctlHaz_Shipment1_CommandExit() Handles CtlHaz_Shipment1.CommandExit

		'' Exit the application
		Me.Close()

	End Sub

	Private Sub Form_Activate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated

		'UPGRADE_WARNING: The Me.Activate method should not be called in the Form.Activated event procedure. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAA3A30F51A"'
		If m_blnUnload Then
			Me.Close()
			Exit Sub
		End If

		' Activated fires every time the form regains focus, so the reload is skipped while the
		' control reports Loading.
		If Not CtlHaz_Shipment1.Loading Then CtlHaz_Shipment1.LoadPackages(0)

	End Sub

	Public Sub Init()
		Dim blnSuccess As Boolean

		m_blnUnload = False

		With Me.CtlHaz_Shipment1
			.Sys = Sys
			.UserID = UserID
			.Password = Password
			.CompanyID = CompanyID
			blnSuccess = .InitNoShow
			m_blnUnload = Not blnSuccess

            ' If both flags are set, only the FedEx certificate prints; if neither is set, nothing
            ' prints. The print runs only if InitNoShow succeeded.
            If blnSuccess And PrintFedExCert Then
                .PrintFedExCert(PrinterName, SilentCert)
            ElseIf blnSuccess And PrintUPSCert Then
                .PrintUPSCert(PrinterName, SilentCert)
            End If

			' If we do not unload when the form is activated then the form will appear once
			m_blnUnload = True

		End With

	End Sub


    ''' <summary>
    ''' Runs on every close, including the immediate one from Form_Activate, so ExitShipment is
    ''' always called.
    ''' </summary>
    Private Sub Form_QueryUnload(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        '' Exit the application
        CtlHaz_Shipment1.ExitShipment(True)

    End Sub

    Private Sub Form_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize


        ' Fills the client area and overrides the designer location.
        CtlHaz_Shipment1.SetBounds(0, 0, Me.ClientRectangle.Width, Me.ClientRectangle.Height)

    End Sub

End Class
