Option Strict Off
Option Explicit On

Imports CommonSystem
Imports IxvaRio
Imports CyleNix
Imports Microsoft.Win32

Partial Public Class ctlHaz_Shipment
    Inherits System.Windows.Forms.UserControl

    Public Sys As New CommonSystem.clsSystem
    'flag for current shipment is a VALVIDOR shipment
    Public VALVIDORShipment As Boolean = False
    Public Delegate Sub CommandExitEventHandler()
    Public Enum RegTypeType
        CFR = 1
        IATA = 2
        IMO = 3
        TDG = 4
    End Enum

    Public Sub New()
        InitializeComponent()
    End Sub

    ' The client size last laid out: moving the children raises Resize again at the same size,
    ' which is skipped, so the screen is laid out once per real resize.
    Private m_szLaidOut As Size

    Private Sub UserControl_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize
        Dim lBottom As Long
        Dim lTop As Long

        If Me.ClientRectangle.Size = m_szLaidOut Then Exit Sub
        m_szLaidOut = Me.ClientRectangle.Size

        'The decision has been made to only support 800X600 and higher
        '580X385
        If Me.ClientRectangle.Width >= 553 Then
            ' Centers the label and lookup as one pair with a 4-pixel gap, then shifts it 8 pixels
            ' right. For example, width 800, label 60 and lookup 200 give 400 - 132 + 8 = 276.
            ' Widths below 553 leave the horizontal layout unchanged.
            lblCustomer.Left = (Me.ClientRectangle.Width \ 2) - ((lblCustomer.Width + lkpCustomer.Width + 4) \ 2) + 8
            lkpCustomer.Left = lblCustomer.Left + lblCustomer.Width + 4
            cboModeID.Left = Me.ClientRectangle.Width - cboModeID.Width - 4
            lblMode.Left = cboModeID.Left - lblMode.Width - 4
            fraCargoOnly.Left = Me.ClientRectangle.Width - fraCargoOnly.Width
            fraMaterial.Width = Me.ClientRectangle.Width - 8
            ' The inner layout is redone after every size change, so it can run twice in one
            ' resize.
            Call fraMaterial_Resize(sender, e)
            fraPackage.Width = Me.ClientRectangle.Width - 8
            Call fraPackage_Resize(sender, e)
            lblDetailStatus.Width = Me.ClientRectangle.Width - 8
            cmdExit.Left = Me.ClientRectangle.Width - cmdExit.Width - 4
        End If

        'The decision has been made to only support 800X600 and higher
        '580X385
        If Me.ClientRectangle.Height >= 364 Then
            lblDetailStatus.Top = Me.ClientRectangle.Height - lblDetailStatus.Height - 4
            cmdSaveTemplate.Top = lblDetailStatus.Top - cmdSaveTemplate.Height - 4
            ' Every bottom button uses cmdSaveTemplate's height, so the buttons line up in one row
            ' only if they are all that height.
            cmdAddCustomer.Top = lblDetailStatus.Top - cmdSaveTemplate.Height - 4
            cmdPrintShippingPapers.Top = lblDetailStatus.Top - cmdSaveTemplate.Height - 4
            cmdNewShipment.Top = lblDetailStatus.Top - cmdSaveTemplate.Height - 4
            cmdExit.Top = lblDetailStatus.Top - cmdSaveTemplate.Height - 4

            lTop = fraMaterial.Top
            lBottom = cmdSaveTemplate.Top - 4
            ' Splits the height between the top of fraMaterial and the button row into two equal
            ' panels with an 8-pixel gap. For example, top 40 and button top 500 give a bottom of
            ' 496 and a height of (456 \ 2) - 4 = 224, so fraPackage starts at 272.
            fraMaterial.Height = (lBottom - lTop) \ 2 - 4
            Call fraMaterial_Resize(sender, e)

            fraPackage.Top = fraMaterial.Top + fraMaterial.Height + 8
            fraPackage.Height = fraMaterial.Height
            Call fraPackage_Resize(sender, e)
        End If

        ' Errors from the repaint call are ignored so that a resize never stops here.
        On Error Resume Next
        ' Marks the control for repainting, and Update then runs the pending repaints (without
        ' handling other messages, which could resize the control again inside this handler).
        Me.Invalidate(True)
        Me.Update()

        On Error GoTo 0

    End Sub


    Private Sub cmdTopExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdTopExit.Click
        Call ExitShipment(False)
    End Sub


    Private Sub cmdReplicate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdReplicate.Click
        Dim frmReplicate As New frmShipReplicate

        frmReplicate.Sys = Sys
        frmReplicate.ShipmentID = ShipmentID

        frmReplicate.ShowDialog()
        frmReplicate.Dispose()
    End Sub


    Private Sub cmdSearch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSearch.Click
        SearchForShipment()
    End Sub


    Private Sub cmdAdd2Basic_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdAdd2Basic.Click
        Dim loFrm As New frmSW(Sys)
        loFrm.WhereClause = "ShipChemical.ShipmentID = " & ShipmentID
        loFrm.TableNumber = 61
        loFrm.ShowDialog()
        loFrm.Dispose()
    End Sub


    Private Sub cmdHelp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdHelp.Click
        HelpFile.ShowHelp(Me, ToolTip1, "1036", True, True)
    End Sub


    Private Sub lkpTemplateName_Load(ByVal sender As Object, ByVal e As EventArgs) Handles lkpTemplateName.Load
    End Sub

    Private Sub cmdVariations_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles cmdVariations.MouseMove

        ' Coordinates are relative to cmdVariations, not to this control.
        x1 = e.X
        y1 = e.Y

    End Sub
End Class
