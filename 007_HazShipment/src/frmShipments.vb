' Wraps the shipment control ctlHaz_Shipment1 so callers can drive it. A caller sets the public
' fields and calls Init, which copies them into the control and returns the control's own Init
' result. Each time the form is activated, the control's packages are reloaded. When the control
' raises its exit command, its ShipmentID is copied back here and the form closes.
Option Explicit On

Public Class frmShipments

    Public Enum RegTypeType As Integer
        CFR = 1
        IATA = 2
        IMO = 3
    End Enum

    Public Sys As CommonSystem.clsSystem

    Public UserID As String
    Public Password As String
    Public CompanyID As String
    Public RegType As RegTypeType

    Public ShipmentID As Long
    Public ShowTemplate As Boolean

    Public DefaultModeID As Integer
    Public VALVIDORShipment As Boolean = False

    ''' <summary>
    ''' Set by the exit command so that an Activated event closes the form instead of reloading
    ''' packages. Init clears it.
    ''' </summary>
    Private m_blnUnload As Boolean

    Private Const WM_CLOSE As Integer = &H10
    Private Declare Function PostMessage Lib "USER32" Alias _
        "PostMessageA" (ByVal hwnd As Long, ByVal wMsg As Long, _
        ByVal wParam As Long, ByVal lParam As Long) As Long

    Private Sub ctlHaz_Shipment1_CommandExit() Handles ctlHaz_Shipment1.CommandExit

        ' Copied before closing so the caller can still read the control's final ShipmentID from
        ' this form.
        Me.ShipmentID = Me.ctlHaz_Shipment1.ShipmentID
        m_blnUnload = True
        Me.Close()

    End Sub

    Private Sub Form_Activate() Handles Me.Activated

        If m_blnUnload Then

            Me.Close()
            Exit Sub

        End If

        With Me.ctlHaz_Shipment1

            If .Loading Then
                Exit Sub
            End If

            ' Input is blocked during the reload. DoEvents lets the disabled state take effect
            ' before LoadPackages runs.
            Me.ctlHaz_Shipment1.Enabled = False
            Application.DoEvents()
            Me.ctlHaz_Shipment1.LoadPackages(0)
            Me.ctlHaz_Shipment1.Enabled = True
            Application.DoEvents()

        End With

    End Sub

    Public Function Init() As Boolean

        m_blnUnload = False

        With Me.ctlHaz_Shipment1

            .Sys = Me.Sys
            .RegType = Me.RegType
            .UserID = Me.UserID
            .Password = Me.Password
            .CompanyID = Me.CompanyID

            .DefaultModeID = Me.DefaultModeID
            .VALVIDORShipment = Me.VALVIDORShipment

            .ShipmentID = Me.ShipmentID
            .ShowTemplate = Me.ShowTemplate

            ' The fields above are assigned first so the control's Init works with them.
            Init = .Init()

        End With

    End Function

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.ctlHaz_Shipment1.mdiParentForm = Me.MdiParent
        Me.WindowState = FormWindowState.Maximized

    End Sub

    Private Sub Form_QueryUnload(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Private Sub Form_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize

        ' Keeps the control filling the whole client area.
        Me.ctlHaz_Shipment1.SetBounds(0, 0, Me.ClientRectangle.Width, Me.ClientRectangle.Height)

    End Sub
End Class
