' Lets the user pick a predefined template shipment and apply it to an existing shipment, or to
' one package within it. The caller sets Sys, ShipmentID and PackageID before the form loads. Load
' builds a clsValidShip from those values, labels the form and fills the template lookup. Picking
' a template shows that template's notes, and OK passes the choice to LoadTemplateIntoShipment.
' Each GotFocus handler copies the control's tooltip into the status label.
Option Strict Off
Option Explicit On

Public Class frmShipTemplate
    Inherits System.Windows.Forms.Form

    ' PURPOSE: Allow user to select from pre-defined templates to create new shipments


    Public Sys As CommonSystem.clsSystem
    ''' <summary>
    ''' With PackageID, this must be set before showing the form, because Form_Load reads it to load
    ''' the shipment.
    ''' </summary>
    Public ShipmentID As Long
    ''' <summary>
    ''' Zero means the template is for the package, and any positive value means it is for material
    ''' within that package.
    ''' </summary>
    Public PackageID As Long

    ''' <summary>
    ''' Holds the loaded shipment and package, which FillTemplate uses to fill the template lookup.
    ''' </summary>
    Dim ValidShip As clsValidShip

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()

    End Sub

    Private Sub cmdCancel_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.GotFocus
        ' Update repaints the label at once instead of waiting for the next paint message.
        lblDetailStatus.Text = ToolTip1.GetToolTip(CType(cmdCancel, System.Windows.Forms.Control))
        lblDetailStatus.Update()

    End Sub

    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelp.Click
        HelpFile.ShowHelp(Me, Me.ToolTip1, "", False, False)

    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click

        Dim Message As String

        Message = ""

        ' A value of zero or less means nothing is selected.
        If lkpTemplateName.Value > 0 Then

            'ship template function (takes in the pointer fields and the template shipment ID)
            If Not LoadTemplateIntoShipment(Sys, ShipmentID, PackageID, lkpTemplateName.Value, Message, 0, 0) Then
                MsgBox(Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Haz-Shipper")
                Exit Sub
            End If
            Me.Close()
        Else
            MsgBox("Please Select a Template!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Haz-Shipper")
        End If

    End Sub

    Private Sub cmdOK_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(CType(cmdOK, System.Windows.Forms.Control))
        lblDetailStatus.Update()

    End Sub

    Private Sub Form_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' ValidShip copies Sys, so Sys must already be assigned.
        ValidShip = New clsValidShip
        ValidShip.Sys = Sys
        ValidShip.Shipment.ShipmentID = ShipmentID
        ValidShip.Shipment.LoadShipment()

        ' The package is loaded only for a positive ID, so zero loads the shipment alone.
        If PackageID > 0 Then
            ValidShip.Package.PackageID = PackageID
            ValidShip.Package.LoadPackage()
        End If
        If PackageID = 0 Then
            lblTitle.Text = "Select Template for Package (" & ValidShip.Shipment.RegDescript & ")"
        Else
            lblTitle.Text = "Select Template for Material (" & ValidShip.Shipment.RegDescript & ")"
        End If
        lblModeDesc.Text = ValidShip.Shipment.ModeDesc

        lblCustomerID.Text = ValidShip.Shipment.CustomerID

        lkpTemplateName.UDFLookup = True

        FillTemplate(Sys, lkpTemplateName, ValidShip)

    End Sub

    Private Sub lkpTemplateName_Change(ByVal UniqueID As Object) Handles lkpTemplateName.Change

        Dim TemplatesRS As CommonDBLayer.Arrayset
        Dim strSelect As String

        TemplatesRS = Nothing

        If lkpTemplateName.Value > 0 Then
            ' A template is itself a Shipments row, found by the ID the lookup holds.
            strSelect = "SELECT TemplateNotes FROM Shipments WHERE Shipments.ShipmentID = " & CLng(lkpTemplateName.Value)

            If Sys.objCommonDB.OpenArraySet(strSelect, TemplatesRS) Then
                ' If the query fails or returns no row, the earlier notes stay shown.
                If Not TemplatesRS.IsEmptySet Then
                    txtNotes.Text = TemplatesRS.DefField("TemplateNotes").Value(0)
                End If

            End If
            System.Windows.Forms.Application.DoEvents()
        End If


    End Sub

    Private Sub lkpTemplateName_GotFocus(ByVal UniqueID As Object) Handles lkpTemplateName.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(CType(lkpTemplateName, System.Windows.Forms.Control))
        lblDetailStatus.Update()
    End Sub

    Private Sub txtNotes_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNotes.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(CType(txtNotes, System.Windows.Forms.Control))
        lblDetailStatus.Update()
    End Sub
End Class
