' Runs one step of a shipment wizard in which the user picks a template, customer, transport mode,
' waybill and user field for the shipment held in ValidShip. The caller must set Sys, ValidShip
' and DefaultModeID before the form loads. On load the form fills its controls from
' ValidShip.Shipment. Next writes the choices back and closes, and the caller then reads
' OK2Continue or BackOne. m_lngTemplateID holds the chosen template, and DefaultsForTemplate looks
' that id up in Shipments to copy its name, customer and mode into the controls.
Imports CommonSystem
Imports CommonDBLayer
Imports CyleNix.clsControls

Public Class frmShipWizTemplate
#Region "Public Variables"
    ''' <summary>
    ''' Supplies both the combo filling and the database connection that DefaultsForTemplate
    ''' queries.
    ''' </summary>
    Public Sys As clsSystem
    ''' <summary>
    ''' Becomes True only when Next passes its template check, so the caller can tell a completed
    ''' step from Back, Cancel or the close box.
    ''' </summary>
    Public OK2Continue As Boolean
    Public BackOne As Boolean
    ''' <summary>
    ''' Its Shipment is read on load and written back only by Next.
    ''' </summary>
    Public ValidShip As clsValidShip
    Public DefaultModeID As Long
#End Region
#Region "Private Variables"
    ''' <summary>
    ''' Holds the selected template's ShipmentID in Shipments, and 0 means no template is chosen.
    ''' </summary>
    Private m_lngTemplateID As Long
#End Region
#Region "Form Procedure"
    '******************************************************
    'Called when the form is Loaded
    '
    'Written: 3/28/2011
    '******************************************************
    Private Sub Form_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' Resetting here means any close other than a successful Next leaves the flag False.
        OK2Continue = False

        lblTitle.Text = lblTitle.Text & " (" & ValidShip.Shipment.RegDescript & ")"

        FillShipmentCombos(Sys, cboModeID, lkpCustomer, ValidShip, DefaultModeID, False)

        ' A shipment that already carries a template has its defaults loaded, which may overwrite
        ' the customer and mode. Otherwise only the shipment's own customer is shown.
        If ValidShip.Shipment.TemplateID > 0 Then

            m_lngTemplateID = ValidShip.Shipment.TemplateID
            DefaultsForTemplate()

        Else
            lkpCustomer.Value = ValidShip.Shipment.CustomerID
        End If

        txtWayBill.Text = ValidShip.Shipment.WayBill
        ' The waybill box and its label (next line) appear only for the biological, controlled
        ' substance and select agent registration types.
        txtWayBill.Visible = ValidShip.Shipment.RegType = EBioTermType.erBiologicalReg Or ValidShip.Shipment.RegType = EBioTermType.erControlledSub Or ValidShip.Shipment.RegType = EBioTermType.erSelectAgentReg
        _lblLabel_4.Visible = ValidShip.Shipment.RegType = EBioTermType.erBiologicalReg Or ValidShip.Shipment.RegType = EBioTermType.erControlledSub Or ValidShip.Shipment.RegType = EBioTermType.erSelectAgentReg

        txtUserField.Text = ValidShip.Shipment.UserField

        ' The template id is cleared on the shipment, so it is set again only if Next succeeds.
        ' Back or Cancel therefore leave it at 0.
        ValidShip.Shipment.TemplateID = 0
    End Sub
#End Region
#Region "Command Button Events"
    '******************************************************
    'Next Button
    '
    'Written: 3/28/2011
    '******************************************************
    Private Sub cmdNext_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNext.Click

        'first figure out the template id
        If m_lngTemplateID = 0 And Len(Trim(txtTemplateName.Text)) > 0 Then
            ' A name was typed without using the template button, so the id is resolved from the
            ' name and its defaults are applied.
            FillTemplateName(Sys, ValidShip.Shipment.RegType, m_lngTemplateID, txtTemplateName.Text)
            DefaultsForTemplate()

        ElseIf m_lngTemplateID > 0 And Len(Trim(txtTemplateName.Text)) = 0 Then
            ' The name box was emptied, so the earlier selection is dropped and the guard below
            ' rejects it.
            m_lngTemplateID = 0
        End If

        ' Next cannot proceed without a template, and the form stays open so the user can pick
        ' one.
        If m_lngTemplateID = 0 Then
            MsgBox("A Template must be selected!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Haz-Shipper Error")
            Exit Sub

        End If

        If m_lngTemplateID > 0 Then ValidShip.Shipment.TemplateID = m_lngTemplateID

        ValidShip.Shipment.CustomerID = lkpCustomer.Value

        ' ListIndex is -1 when no mode is selected, and that case is stored as ModeID 0.
        If cboModeID.ListIndex >= 0 Then
            ValidShip.Shipment.ModeID = cboModeID.ItemData(cboModeID.ListIndex)
        Else
            ValidShip.Shipment.ModeID = 0
        End If

        ValidShip.Shipment.WayBill = txtWayBill.Text
        ValidShip.Shipment.UserField = txtUserField.Text

        OK2Continue = True

        ' The caller checks OK2Continue after the form closes.
        Close()
    End Sub
    '******************************************************
    'Next GotFocus
    '
    'Written: 3/28/2011
    '******************************************************
    Private Sub cmdNext_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNext.GotFocus
        ' Buttons have no help text to show, so the status line is blanked. Update repaints the
        ' label right away.
        lblDetailStatus.Text = ""
        lblDetailStatus.Update()
    End Sub
    '******************************************************
    'Back Button
    '
    'Written: 3/28/2011
    '******************************************************
    Private Sub cmdBack_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBack.Click
        BackOne = True
        Close()
    End Sub
    '******************************************************
    'Back GotFocus
    '
    'Written: 3/28/2011
    '******************************************************
    Private Sub cmdBack_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBack.GotFocus
        lblDetailStatus.Text = ""
        lblDetailStatus.Update()
    End Sub
    '******************************************************
    'Template Button
    '
    'Written: 3/28/2011
    '******************************************************
    Private Sub cmdTemplate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdTemplate.Click

        ' Disabling the form stops clicks from being handled while DoEvents pumps messages during
        ' the lookup.
        Me.Enabled = False
        System.Windows.Forms.Application.DoEvents()

        FillTemplateName(Sys, ValidShip.Shipment.RegType, m_lngTemplateID, txtTemplateName.Text)
        DefaultsForTemplate()

        Me.Enabled = True
        System.Windows.Forms.Application.DoEvents()
    End Sub
    '******************************************************
    'Cancel Button
    '
    'Written: 3/28/2011
    '******************************************************
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        If MsgBox("Are you Sure You Want to Cancel This Package!", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Cancel Package") = MsgBoxResult.Yes Then Close()
    End Sub
    '******************************************************
    'Cancel GotFocus
    '
    'Written: 3/28/2011
    '******************************************************
    Private Sub cmdCancel_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.GotFocus
        lblDetailStatus.Text = ""
        lblDetailStatus.Update()
    End Sub
    '******************************************************
    'Help Button
    '
    'Written: 3/28/2011
    '******************************************************
    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelp.Click
        ShowHelp(Me, ToolTip1, "", False, False)
    End Sub
#End Region
#Region "Control Events"

    Private Sub cboModeID_GotFocus(ByVal UniqueID As Object) Handles cboModeID.GotFocus
        ' Each focused control copies its tooltip into the status line, so the hint is visible
        ' without hovering the mouse.
        lblDetailStatus.Text = ToolTip1.GetToolTip(cboModeID)
        lblDetailStatus.Update()
    End Sub

    Private Sub lkpCustomer_GotFocus(ByVal UniqueID As Object) Handles lkpCustomer.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(lkpCustomer)
        lblDetailStatus.Update()
    End Sub

    Private Sub txtTemplateName_GotFocus(ByVal UniqueID As Object) Handles txtTemplateName.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(txtTemplateName)
        lblDetailStatus.Update()
    End Sub

    Private Sub txtUserField_GotFocus(ByVal UniqueID As Object) Handles txtUserField.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(txtUserField)
        lblDetailStatus.Update()
    End Sub

    ''' <summary>
    ''' Despite its name, this handler runs on GotFocus, like the other hint handlers.
    ''' </summary>
    Private Sub txtWayBill_Change(ByVal UniqueID As Object) Handles txtWayBill.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(txtWayBill)
        lblDetailStatus.Update()
    End Sub

#End Region
#Region "Private Functions"
    Private Sub DefaultsForTemplate()

        Dim rsTemplate As Arrayset = Nothing
        Dim strSQL As String
        Dim intLoop As Integer

        ' The query runs only for a positive id, which is appended to the SQL as a number.
        If m_lngTemplateID > 0 Then
            strSQL = "SELECT CustomerID, ModeID, TemplateName FROM Shipments" & _
                    " WHERE Shipments.ShipmentID = " & m_lngTemplateID
            ' If the query fails or returns no row, the controls keep their current values.
            If Sys.objCommonDB.OpenArraySet(strSQL, rsTemplate) Then
                If Not rsTemplate.IsEmptySet Then
                    txtTemplateName.Text = rsTemplate.DefField("TemplateName").Value
                    ' A blank customer on the template leaves the current lookup value untouched.
                    If Len(Trim(rsTemplate.DefField("CustomerID").Value)) > 0 Then lkpCustomer.Value = rsTemplate.DefField("CustomerID").Value
                    'find the mode
                    For intLoop = 0 To cboModeID.ListCount - 1
                        If cboModeID.ItemData(intLoop) = rsTemplate.DefField("ModeID").Value Then
                            cboModeID.ListIndex = intLoop
                            Exit For
                        End If
                    Next intLoop
                End If
                ' Lets the control changes repaint before the caller goes on.
                System.Windows.Forms.Application.DoEvents()
            End If
        End If

    End Sub
#End Region
End Class
