Option Strict Off
Option Explicit On

''' <summary>
''' Collects template, customer, mode, quantity, units and explosive ID for a new package. The
''' results are returned through ValidShip, OK2Continue and BackOne.
''' </summary>
Public Class frmShipWizLorneren
    Inherits System.Windows.Forms.Form
    Public Sys As CommonSystem.clsSystem				                        ' Holds pointer to system class.
    Public OK2Continue As Boolean                                           ' Shipping allowed?
    Public BackOne As Boolean                                               ' Back one screen
    Public ValidShip As clsValidShip
    Public DefaultModeID As Long

    ''' <summary>
    ''' Fills the units combo from the Units table, limited to units whose ToUnit matches the given
    ''' shipping units.
    ''' </summary>
    Private Sub LoadUnits(ByVal v_strShippingUnits As String)

        '+------------------------------------------------------------------------
        ' v_strShippingUnits = holds the shipping units ( LB or L ) for the materials
        ' for this shipment.
        '+------------------------------------------------------------------------
        '-- Local variables.
        Dim l_rstUnits As CommonDBLayer.Arrayset                                ' Recordset to be opened.
        Dim l_strSQL As String                                           ' Hold SQL string.

        '-- Initialize.
        l_rstUnits = Nothing
        With cboUnitsAbbr
            .Clear()
            ' Two columns split on "|", matching the header and the AddItem text
            ' "Abbreviation|Units".
            .Cols = 2
            .ColDelim = "|"
            .ListBoxWidth = 117
            .ColWidth(0) = 33
            .ColAlignment(0) = CyleNix.ctlComboBox.ColAlignType.AlignCenter
            .ColWidth(1) = 100
            .ColAlignment(1) = CyleNix.ctlComboBox.ColAlignType.AlignCenter
            .HeaderText = "Unit|Description"

            '-- Build the query for the units list.
            If Len(Trim(v_strShippingUnits)) = 0 Then

                l_strSQL = "SELECT Abbreviation, Units, ToUnit FROM Units ORDER BY Abbreviation"

            Else
                ' Upper case matches ToUnit codes such as LB or L. Doubling quotes keeps the
                ' literal intact, so o'x becomes 'o''x'.
                v_strShippingUnits = UCase(v_strShippingUnits)
                l_strSQL = "SELECT Abbreviation, Units, ToUnit FROM Units WHERE ToUnit = '" &
          Replace(v_strShippingUnits, "'", "''") & "' ORDER BY Abbreviation"

            End If

            '-- Open record set.
            If Sys.objCommonDB.OpenArraySet(l_strSQL, l_rstUnits) Then

                '-- Check for an empty set.
                If Not l_rstUnits.IsEmptySet() Then
                    '-- Move to the first record in the record set.
                    l_rstUnits.MoveFirst()                                      ' Move to first record.

                    '-- Get values from record set.
                    While Not l_rstUnits.EOF                                 ' Spin through the records.
                        '-- Add item to combo list.
                        .AddItem(l_rstUnits.DefField("Abbreviation").Value(-1) & "|" & l_rstUnits.DefField("Units").Value(-1))       ' Add text.
                        '-- Add item ID to combo list.
                        .ItemData(.ListCount - 1) = l_rstUnits.DefField("ToUnit").Value(-1)

                        l_rstUnits.MoveNext()                                   ' Get the next record.
                    End While
                End If
            End If

            '-- Set combo values.
            .ValueCol = 0

        End With

    End Sub

    Private Sub cboModeID_GotFocus(ByVal UniqueID As Object) Handles cboModeID.GotFocus

        '-- Display the tool tip in the label at the bottom of the screen.
        lblDetailStatus.Text = Me.ToolTip1.GetToolTip(cboModeID)        ' Show tool tip.

        lblDetailStatus.Update()                                                       ' Give the label time to display.
    End Sub

    Private Sub cboUnitsAbbr_GotFocus(ByVal UniqueID As Object) Handles cboUnitsAbbr.GotFocus

        '-- Display the tool tip in the label at the bottom of the screen.
        lblDetailStatus.Text = Me.ToolTip1.GetToolTip(cboUnitsAbbr)        ' Show tool tip.

        lblDetailStatus.Update()                                                       ' Give the label time to display.
    End Sub

    Private Sub cmdBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBack.Click
        ' Tells the caller to return to the previous screen. The button is hidden unless the
        ' caller shows it.
        BackOne = True
        Close()
    End Sub

    Private Sub cmdBack_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBack.GotFocus

        '-- Clear status label.
        lblDetailStatus.Text = ""

        lblDetailStatus.Update()

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click


        '-- Display a warning message.
        If MsgBox("Are you Sure You Want to Cancel This Package!",
                MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Cancel Package") =
                MsgBoxResult.Yes Then
            Close()
        End If
    End Sub

    Private Sub cmdCancel_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.GotFocus

        '-- Clear status label.
        lblDetailStatus.Text = ""

        lblDetailStatus.Update()
    End Sub

    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click

        '-- Show the help for this screen.
        HelpFile.ShowHelp(Me, ToolTip1, "", False, False)                     ' Invoke help file.

    End Sub

    ''' <summary>
    ''' Copies the dialog choices into ValidShip and closes the form. The caller reads OK2Continue.
    ''' </summary>
    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click

        OK2Continue = True

        ' Value 0 with text present means the typed name matched no template. Yes goes on as a new
        ' shipment, and No keeps the dialog open.
        If lkpTemplateName.Value = 0 And Len(Trim(lkpTemplateName.Text)) > 0 Then
            If MsgBox("Template does not exist!  Create New Shipment?",
            MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Haz-Shipper") = MsgBoxResult.No Then
                OK2Continue = False
                Me.lkpTemplateName.Focus()
                Exit Sub
            End If
        End If

        ' With no template selected, TemplateID keeps the 0 set in Form_Load.
        If lkpTemplateName.Value > 0 Then ValidShip.Shipment.TemplateID = lkpTemplateName.Value
        ValidShip.Shipment.CustomerID = lkpCustomer.Value

        ' ModeID is 0 when no mode is selected.
        If cboModeID.ListIndex >= 0 Then ValidShip.Shipment.ModeID = cboModeID.ItemData(cboModeID.ListIndex) _
            Else ValidShip.Shipment.ModeID = 0

        ' A quantity of 0 stands for a container holding residue only.
        ValidShip.Chemical.Qty = txtQty.Value
        ValidShip.Chemical.UnitsAbbr = cboUnitsAbbr.Text
        ValidShip.Chemical.ExplosiveID = txtExplosiveID.Text

        Close()
    End Sub

    Private Sub cmdNext_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.GotFocus

        '-- Clear status label.
        lblDetailStatus.Text = ""

        lblDetailStatus.Update()

    End Sub

    ''' <summary>
    ''' Sys and ValidShip must be set before the form is shown. DefaultModeID is passed to
    ''' FillShipmentCombos.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Only Next sets this True, so closing through Cancel or Back leaves it False for the
        ' caller.
        OK2Continue = False

        lblTitle.Text = lblTitle.Text & " (" & ValidShip.Shipment.RegDescript & ")"

        FillTemplate(Sys, lkpTemplateName, ValidShip)
        FillShipmentCombos(Sys, cboModeID, lkpCustomer, ValidShip, DefaultModeID, False)

        If ValidShip.Shipment.TemplateID > 0 Then
            lkpTemplateName.Value = ValidShip.Shipment.TemplateID
        End If

        lkpCustomer.Value = ValidShip.Shipment.CustomerID
        ' Clearing this means a template only reaches the shipment if one is still selected when
        ' Next is pressed.
        ValidShip.Shipment.TemplateID = 0

    End Sub

    Private Sub lkpCustomer_GotFocus(ByVal UniqueID As Object) Handles lkpCustomer.GotFocus

        '-- Display the tool tip in the label at the bottom of the screen.
        lblDetailStatus.Text = ToolTip1.GetToolTip(lkpCustomer)         ' Show tool tip.

        lblDetailStatus.Update()

    End Sub

    ''' <summary>
    ''' Loads customer, mode, quantity, units and explosive ID from the chosen template. A value of
    ''' 0 loads nothing.
    ''' </summary>
    Private Sub lkpTemplateName_Change(ByVal UniqueID As Object) Handles lkpTemplateName.Change

        Dim l_rstPKG As CommonDBLayer.Arrayset
        Dim l_rstChemical As CommonDBLayer.Arrayset
        Dim l_strSQL As String
        Dim l_ShipWiz As clsValidShip
        Dim l_itm As Integer

        l_rstPKG = Nothing
        l_rstChemical = Nothing

        If lkpTemplateName.Value > 0 Then
            l_ShipWiz = New clsValidShip
            l_ShipWiz.Sys = Sys
            ' The template is a saved shipment, so its ID is used as ShipmentID and as the key for
            ' the package and chemical queries below.
            l_ShipWiz.Shipment.ShipmentID = lkpTemplateName.Value

            l_ShipWiz.Shipment.LoadShipment()
            ' A template without a customer keeps whatever customer is already chosen.
            If Len(Trim(l_ShipWiz.Shipment.CustomerID)) > 0 Then lkpCustomer.Value = l_ShipWiz.Shipment.CustomerID

            ' The mode is matched on ItemData. If no row matches, the current selection is left
            ' unchanged.
            For l_itm = 0 To Me.cboModeID.ListCount - 1
                If cboModeID.ItemData(l_itm) = l_ShipWiz.Shipment.ModeID Then
                    cboModeID.ListIndex = l_itm
                    Exit For
                End If
            Next l_itm

            l_strSQL = "SELECT PackageID FROM ShipPackage WHERE ShipmentID = " & lkpTemplateName.Value

            If Sys.objCommonDB.OpenArraySet(l_strSQL, l_rstPKG) Then
                If Not l_rstPKG.IsEmptySet() Then
                    ' Only the first package row of the template is loaded.
                    l_ShipWiz.Package.PackageID = l_rstPKG.DefField("PackageID").Value(-1)
                    l_ShipWiz.Package.LoadPackage()
                End If
            End If

            l_strSQL = "SELECT ChemicalID FROM ShipChemical WHERE ShipmentID = " & lkpTemplateName.Value

            If Sys.objCommonDB.OpenArraySet(l_strSQL, l_rstChemical) Then

                '-- Check for an empty set.
                If Not l_rstChemical.IsEmptySet() Then
                    l_ShipWiz.Chemical.ChemicalID = l_rstChemical.DefField("ChemicalID").Value(-1)
                    l_ShipWiz.Chemical.LoadChemical()
                    '-- Initialize fields.
                    If InStr("TALVEDEX|TALVEDEXAIR", Sys.objSecurity.Flags) > 0 And Len(Trim(Sys.objSecurity.Flags)) > 0 Then ' Check for user flag match.
                        txtQty.Value = 0
                    Else
                        txtQty.Value = l_ShipWiz.Chemical.Qty
                    End If
                    LoadUnits(l_ShipWiz.Chemical.RegUnits)
                    ' Any unit other than "L" falls back to LB.
                    If l_ShipWiz.Chemical.RegUnits = "L" Then
                        cboUnitsAbbr.Text = "L"
                    Else
                        cboUnitsAbbr.Text = "LB"
                    End If

                    ' Once shown, these explosive fields stay visible for the life of the form,
                    ' because nothing here hides them again.
                    If l_ShipWiz.Chemical.ExplosiveNumRequired Then
                        lblExplosiveID.Visible = True
                        Me.txtExplosiveID.Visible = True
                        txtExplosiveID.Text = l_ShipWiz.Chemical.ExplosiveID
                    End If
                End If
            End If

            System.Windows.Forms.Application.DoEvents()
        End If

    End Sub

    Private Sub lkpTemplateName_GotFocus(ByVal UniqueID As Object) Handles lkpTemplateName.GotFocus

        '-- Display the tool tip in the label at the bottom of the screen.
        lblDetailStatus.Text = ToolTip1.GetToolTip(lkpTemplateName)         ' Show tool tip.

        lblDetailStatus.Update()
    End Sub

    Private Sub txtExplosiveID_GotFocus(ByVal UniqueID As Object) Handles txtExplosiveID.GotFocus

        '-- Display the tool tip in the label at the bottom of the screen.
        lblDetailStatus.Text = ToolTip1.GetToolTip(txtExplosiveID)        ' Show tool tip.

        lblDetailStatus.Update()                                                       ' Give the label time to display.
    End Sub

    Private Sub txtQty_GotFocus(ByVal UniqueID As Object) Handles txtQty.GotFocus

        '-- Display the tool tip in the label at the bottom of the screen.
        lblDetailStatus.Text = ToolTip1.GetToolTip(txtQty)        ' Show tool tip.

        lblDetailStatus.Update()                                                       ' Give the label time to display.
    End Sub
End Class
