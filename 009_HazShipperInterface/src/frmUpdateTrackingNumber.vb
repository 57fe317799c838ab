Imports CommonSystem.clsSystem

''' <summary>
''' Hidden form that writes one tracking number to a shipment and closes on its first activation.
''' </summary>
Public Class frmUpdateTrackingNumber

    '' ****************************************************************************************************
    ''  Form setup...
    '' ****************************************************************************************************

    Public Sys As CommonSystem.clsSystem
    Public UserID As String
    Public Password As String
    Public CompanyID As String
    Public RegType As Utility.RegTypeType
    Public ShipmentID As Long
    Public PackageID As Long
    Public ChemicalID As Long
    Public TrackingID As String
    Public ImportNum As Long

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
            .ShipmentID = ShipmentID
            .ImportNum = ImportNum
            blnSuccess = .InitNoShow

            ' If we do not unload when the form is activated then the form will appear once
            m_blnUnload = Not blnSuccess

            ' Runs only if InitNoShow succeeded. After it, m_blnUnload is always True, so
            ' the form never stays shown.
            If blnSuccess Then .UpdateTrackRefNumber(ShipmentID, TrackingID)

            ' If we do not unload when the form is activated then the form will appear once
            m_blnUnload = True

        End With

    End Sub


    Private Sub Form_Activate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated

        'UPGRADE_WARNING: The Me.Activate method should not be called in the Form.Activated event procedure. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAA3A30F51A"'
        If m_blnUnload Then
            Me.Close()
            Exit Sub
        End If

        ' Skipped while the control reports Loading, because Activated fires again whenever the
        ' form regains focus.
        If Not CtlHaz_Shipment1.Loading Then CtlHaz_Shipment1.LoadPackages(0)

    End Sub

    Private Sub ctlHaz_Shipment1_CommandExit() Handles CtlHaz_Shipment1.CommandExit

        With Me.CtlHaz_Shipment1

            ' Copied before Close so the caller still sees the control's shipment ID.
            ShipmentID = .ShipmentID

        End With

        Me.Close()

    End Sub

    Private Sub Form_QueryUnload(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' Runs on every close, including the immediate one from Form_Activate.
        Me.CtlHaz_Shipment1.ExitShipment(True)

    End Sub

    Private Sub Form_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize


        ' Fills the client area and overrides the designer location of (-3, -2).
        CtlHaz_Shipment1.SetBounds(0, 0, Me.ClientRectangle.Width, Me.ClientRectangle.Height)

    End Sub

End Class
