' A wizard step that collects the customer, transport mode, waybill, arrival airport,
' authorization and user field for the IATA shipment held in ValidShip, optionally prefilled from
' a template shipment. Form_Load fills a missing mode from the company record, loads the lists
' through FillShipmentCombos, and then applies the template's defaults or the shipment's own
' customer. Only Next copies the field values back into ValidShip.Shipment and sets OK2Continue.
' Back and Cancel close the form without writing anything, leaving OK2Continue and BackOne as the
' outcome for the code that showed the form.
Imports VB = Microsoft.VisualBasic
Imports CommonSystem
Imports CommonDBLayer
Imports IxvaRio
Imports CyleNix
Public Class frmShipWizMainIATA
    ''' <summary>
    ''' Must be set before the form loads; it supplies the database access and the current company's
    ''' ID.
    ''' </summary>
    Public Sys As clsSystem
    ''' <summary>
    ''' Form_Load resets this to False, and only cmdNext_Click sets it to True.
    ''' </summary>
    Public OK2Continue As Boolean
    ''' <summary>
    ''' Only the Back button sets this, and nothing in this form clears it.
    ''' </summary>
    Public BackOne As Boolean
    ''' <summary>
    ''' Must be set before the form loads; Form_Load reads Shipment and may change its ModeID and
    ''' TemplateID.
    ''' </summary>
    Public ValidShip As clsValidShip
    Public DefaultModeID As Long
    ''' <summary>
    ''' ShipmentID of the template shipment, where 0 means no template is in use.
    ''' </summary>
    Private m_lngTemplateID As Long
    Private m_strModeNotes As String
    ''' <summary>
    ''' True while Form_Load fills the controls, so that customer changes raised during the fill do
    ''' not overwrite ValidShip.Shipment.CustomerID.
    ''' </summary>
    Private m_blnLoading As Boolean

    ''' <summary>
    ''' ItemData holds the ModeID of each entry. The notes button is hidden unless the selected mode
    ''' has non-blank Notes, and with no selection the notes are cleared.
    ''' </summary>
    Private Sub cboModeID_Change(ByVal UniqueID As Object) Handles cboModeID.DropDownChange

        Dim SQL As String
        Dim objArraySet As Arrayset

        m_strModeNotes = ""
        cmdModeNotes.Visible = False
        If cboModeID.ListIndex >= 0 Then
            SQL = "SELECT Notes FROM Modes WHERE ModeID = " & cboModeID.ItemData(cboModeID.ListIndex)
            If Sys.objCommonDB.OpenArraySet(SQL, objArraySet) Then
                If Not objArraySet.IsEmptySet Then
                    m_strModeNotes = objArraySet.DefField("Notes").Value()
                    If VB.Len(Trim(m_strModeNotes)) > 0 Then
                        cmdModeNotes.Visible = True
                    End If
                End If
            End If
        End If
        Application.DoEvents()

    End Sub

    Private Sub cboModeID_GotFocus(ByVal UniqueID As Object) Handles cboModeID.GotFocus

        ' The status line shows the focused control's tooltip, and Update repaints it at once.
        lblDetailStatus.Text = Me.ToolTip1.GetToolTip(cboModeID)
        lblDetailStatus.Update()

    End Sub

    Private Sub cmdBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBack.Click

        ' BackOne is set before closing, while OK2Continue stays False from Form_Load.
        BackOne = True
        Me.Close()

    End Sub

    Private Sub cmdBack_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBack.GotFocus

        lblDetailStatus.Text = ""
        lblDetailStatus.Update()

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        'always confirm cancels
        If MsgBox("Are you Sure You Want to Cancel This Package!", _
                MsgBoxStyle.YesNo Or MsgBoxStyle.Question, _
                "Cancel Package") = MsgBoxResult.No Then
            ' Answering No keeps the wizard open. Answering Yes closes it with OK2Continue False
            ' and BackOne unchanged.
            Exit Sub
        End If
        Me.Close()

    End Sub

    Private Sub cmdCancel_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.GotFocus

        lblDetailStatus.Text = ""
        lblDetailStatus.Update()

    End Sub

    Private Sub cmdHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdHelp.Click

        ShowHelp(Me, ToolTip1, "1054", False, False)

    End Sub

    Private Sub cmdModeNotes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdModeNotes.Click

        MsgBox(m_strModeNotes, MsgBoxStyle.Information, "Transport Mode Notes")

    End Sub

    Private Sub cmdModeNotes_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdModeNotes.GotFocus

        lblDetailStatus.Text = Me.ToolTip1.GetToolTip(cmdModeNotes)
        lblDetailStatus.Update()

    End Sub

    Private Sub cmdNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNext.Click

        'template may have been entered, but dropdown not used
        If m_lngTemplateID = 0 And VB.Len(Trim(txtTemplateName.Text)) > 0 Then
            FillTemplateName(Sys, 2, m_lngTemplateID, txtTemplateName.Text)
            DefaultsForTemplate()
        End If

        'check for template typing error
        If m_lngTemplateID > 0 And VB.Len(Trim(txtTemplateName.Text)) = 0 Then
            'no template
            m_lngTemplateID = 0
        End If

        OK2Continue = True

        'update valid shipment object from fields used by this screen

        If m_lngTemplateID > 0 Then
            ValidShip.Shipment.TemplateID = m_lngTemplateID
        End If
        ValidShip.Shipment.CustomerID = lkpCustomer.Value()
        ValidShip.Shipment.WayBill = txtWayBill.Text
        ValidShip.Shipment.AirportArr = txtAirportArr.Text
        ' ListIndex -1 means no mode is selected. The stored 0 makes Form_Load fall back to the
        ' company default the next time this step opens.
        If cboModeID.ListIndex >= 0 Then
            ValidShip.Shipment.ModeID = cboModeID.ItemData(cboModeID.ListIndex)
        Else
            ValidShip.Shipment.ModeID = 0
        End If
        ValidShip.Shipment.Auth = txtAuth.Text
        ValidShip.Shipment.UserField = txtUserField.Text

        Me.Close()

    End Sub

    Private Sub cmdNext_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNext.GotFocus

        lblDetailStatus.Text = ""
        lblDetailStatus.Update()

    End Sub

    Private Sub cmdTemplate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdTemplate.Click

        ' The form is disabled during the lookup so no other handler can run meanwhile, and
        ' DoEvents repaints the disabled state.
        Me.Enabled = False
        Application.DoEvents()
        FillTemplateName(Sys, 2, m_lngTemplateID, txtTemplateName.Text)
        DefaultsForTemplate()

        Me.Enabled = True
        Application.DoEvents()

    End Sub

    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim strSQL As String
        Dim objArraySet As Arrayset
        Dim objArraySet2 As Arrayset

        ' This is reset on every load, so closing any way other than Next reports False.
        OK2Continue = False

        lblTitle.Text = lblTitle.Text & " (" & ValidShip.Shipment.RegDescript & ")"


        ' DefaultMode applies to IATA shippers and DefaultModeIATA to IATA consolidators. For any
        ' other registration type the mode stays 0. Single quotes in CompanyID are doubled for the
        ' SQL literal.
        If ValidShip.Shipment.ModeID = 0 Then
            'use a default if none was specified

            strSQL = "SELECT DefaultMode, DefaultModeIATA" _
                 & " FROM Company" _
                 & " WHERE CompanyID = '" & Replace(Sys.objSecurity.CompanyID, "'", "''") & "'"

            If Sys.objCommonDB.OpenArraySet(strSQL, objArraySet) Then
                If Not objArraySet.IsEmptySet Then
                    If ValidShip.Shipment.RegType = clsShipper.eRegType.IATA_Shipper Then
                        ValidShip.Shipment.ModeID = objArraySet.DefField("DefaultMode").Value()
                    ElseIf ValidShip.Shipment.RegType = clsShipper.eRegType.IATA_Consolidator Then
                        ValidShip.Shipment.ModeID = objArraySet.DefField("DefaultModeIATA").Value()
                    End If
                End If
            End If

        End If

        ' This must be set before FillShipmentCombos, whose customer change events reach
        ' lkpCustomer_DropDownChange.
        m_blnLoading = True
        FillShipmentCombos(Sys, cboModeID, lkpCustomer, ValidShip, DefaultModeID, False)

        ' A template takes precedence over the shipment's own customer. DefaultsForTemplate sets
        ' the customer only when the template has a non-blank CustomerID.
        If ValidShip.Shipment.TemplateID > 0 Then
            'if the template name could not be found, defaults will not be used
            m_lngTemplateID = ValidShip.Shipment.TemplateID
            DefaultsForTemplate()
        Else
            lkpCustomer.Value() = ValidShip.Shipment.CustomerID

        End If
        'Reset template ID
        ValidShip.Shipment.TemplateID = 0

        txtWayBill.Text = ValidShip.Shipment.WayBill
        txtAirportArr.Text = ValidShip.Shipment.AirportArr
        txtAuth.Text = ValidShip.Shipment.Auth
        txtUserField.Text = ValidShip.Shipment.UserField
        m_blnLoading = False

    End Sub

    Private Sub lkpCustomer_DropDownChange(ByVal UniqueID As Object) Handles lkpCustomer.DropDownChange

        ' Outside of loading, the chosen customer is saved at once. The combos are rebuilt on
        ' every change, including those raised during loading.
        If Not m_blnLoading Then
            'irrelevant if loading from form load
            ValidShip.Shipment.CustomerID = lkpCustomer.Value()
        End If
        FillShipmentCombos(Sys, cboModeID, lkpCustomer, ValidShip, DefaultModeID, True)

    End Sub

    Private Sub lkpCustomer_GotFocus(ByVal UniqueID As Object) Handles lkpCustomer.GotFocus

        lblDetailStatus.Text = Me.ToolTip1.GetToolTip(lkpCustomer)
        lblDetailStatus.Update()

    End Sub

    ''' <summary>
    ''' Reads the template shipment's row and sets the template name, the customer if it is
    ''' non-blank, and the mode list. If the template's ModeID is not in the list, the current mode
    ''' selection is left as it was.
    ''' </summary>
    Private Sub DefaultsForTemplate()

        Dim lngTempX As Integer
        Dim strSQL As String
        Dim objArraySet As Arrayset

        'all defaults are taken from the template
        'with the exception of the mode, which may be changed as of 5.3.11

        If m_lngTemplateID <= 0 Then Exit Sub

        strSQL = "SELECT CustomerID, ModeID, TemplateName" _
            & " FROM Shipments" _
            & " WHERE Shipments.ShipmentID = " & m_lngTemplateID
        If Sys.objCommonDB.OpenArraySet(strSQL, objArraySet) Then
            If Not objArraySet.IsEmptySet Then

                txtTemplateName.Text = objArraySet.DefField("TemplateName").Value()

                If VB.Len(Trim(objArraySet.DefField("CustomerID").Value())) > 0 Then
                    lkpCustomer.Value() = objArraySet.DefField("CustomerID").Value()
                End If

                ' Linear search on ItemData: with ModeIDs [5, 3] and a template ModeID of 3,
                ' ListIndex becomes 1.
                For lngTempX = 0 To cboModeID.ListCount - 1
                    If cboModeID.ItemData(lngTempX) = objArraySet.DefField("ModeID").Value() Then
                        cboModeID.ListIndex = lngTempX
                        Exit For
                    End If
                Next

            End If
        End If

        Application.DoEvents()

    End Sub

    Private Sub txtTemplateName_GotFocus(ByVal UniqueID As Object) Handles txtTemplateName.GotFocus

        lblDetailStatus.Text = Me.ToolTip1.GetToolTip(txtTemplateName)
        lblDetailStatus.Update()

    End Sub

    Private Sub txtAirportArr_GotFocus(ByVal UniqueID As Object) Handles txtAirportArr.GotFocus

        lblDetailStatus.Text = Me.ToolTip1.GetToolTip(txtAirportArr)
        lblDetailStatus.Update()

    End Sub

    Private Sub txtAuth_GotFocus(ByVal UniqueID As Object) Handles txtAuth.GotFocus

        lblDetailStatus.Text = Me.ToolTip1.GetToolTip(txtAuth)
        lblDetailStatus.Update()

    End Sub

    Private Sub txtUserField_GotFocus(ByVal UniqueID As Object) Handles txtUserField.GotFocus

        lblDetailStatus.Text = Me.ToolTip1.GetToolTip(txtUserField)
        lblDetailStatus.Update()

    End Sub


    ''' <summary>
    ''' Like the other GotFocus handlers, this copies the waybill box's tooltip into the status
    ''' line.
    ''' </summary>
    Private Sub txtWayBill_GotFocus(ByVal UniqueID As Object) Handles txtWayBill.GotFocus

        lblDetailStatus.Text = Me.ToolTip1.GetToolTip(txtWayBill)
        lblDetailStatus.Update()

    End Sub


End Class
