Imports CommonSystem.clsSystem
''' <summary>
''' Hidden form that passes one customer record to the control and closes on its first activation.
''' </summary>
Public Class frmUpdateCustomer

    Public Sys As CommonSystem.clsSystem
    Public UserID As String
    Public Password As String
    Public CompanyID As String
    Public CustomerID As String
    Public FirstName As String
    Public LastName As String
    Public Organization As String
    Public Address As String
    Public Address2 As String
    Public City As String
    Public Region2 As String
    Public State As String
    Public PostalCode As String
    Public Country As String
    Public ContactName As String
    Public ContactTitle As String
    Public PhoneNumber As String
    Public FaxNumber As String
    Public CustomerNote As String
    Public CustBarCode As String
    Public Inactive As Boolean
    Public EmergencyNum As String
    Dim m_blnUnload As Boolean
    ''' <summary>
    ''' Defaults to False. It reaches the control only if it is set before Init.
    ''' </summary>
    Public SilentImport As Boolean

    Public Sub Init()
        Dim blnSuccess As Boolean
        m_blnUnload = False

        With CtlHaz_Shipment1
            .Sys = Sys
            .UserID = UserID
            .Password = Password
            .CompanyID = CompanyID
            .SilentImport = SilentImport
            blnSuccess = .InitNoShow()
            m_blnUnload = Not blnSuccess

            ' The same CompanyID is used both for the control's login and as the record's
            ' CompanyID. The update runs only if InitNoShow succeeded.
            If blnSuccess Then
                .UpdateCustomer(CustomerID, FirstName, LastName, Organization, Address, Address2, City, Region2, State, PostalCode, Country, ContactName, ContactTitle, PhoneNumber, FaxNumber, CustomerNote, CustBarCode, CompanyID, Inactive, EmergencyNum)
            End If

            ' If we do not unload when the form is activated then the form will appear once
            m_blnUnload = True

        End With

    End Sub

    Private Sub ctlHaz_Shipment1_CommandExit() Handles CtlHaz_Shipment1.CommandExit
        Me.Close()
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

    Private Sub Form_QueryUnload(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' Runs on every close path, including the immediate close from Form_Activate.
        CtlHaz_Shipment1.ExitShipment(True)

    End Sub

    Private Sub Form_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize


        ' Fills the client area and overrides the designer location.
        CtlHaz_Shipment1.SetBounds(0, 0, Me.ClientRectangle.Width, Me.ClientRectangle.Height)

    End Sub

End Class
