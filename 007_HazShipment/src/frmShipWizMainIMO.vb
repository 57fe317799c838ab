''' <summary>
''' Collects the customer, transport mode, optional template and user field for the shipment held in
''' ValidShip, and copies them back when the user moves on. Form_Load fills in the company's IMO
''' default mode if the shipment has none, fills the controls, and applies template defaults.
''' m_lngTemplateID links loading, template picking and Next. cmdNext sets OK2Continue and cmdBack
''' sets BackOne, and both public flags stay set after the form closes.
''' </summary>
Public Class frmShipWizMainIMO
  Public Sys As CommonSystem.clsSystem
  ''' <summary>
  ''' Reset to False on load and set True only on the Next path that saves values, so Cancel and
  ''' Back close with it False.
  ''' </summary>
  Public OK2Continue As Boolean
  ''' <summary>
  ''' Set only by Back and never reset here.
  ''' </summary>
  Public BackOne As Boolean
  Public ValidShip As clsValidShip
  Public DefaultModeID As Long

  ''' <summary>
  ''' ShipmentID of the chosen template row, where zero means none; it is seeded on load, passed to
  ''' FillTemplateName, and cleared when the name box is emptied.
  ''' </summary>
  Private m_lngTemplateID As Long
  ''' <summary>
  ''' Cached so the Notes button can show them without another query.
  ''' </summary>
  Private m_strModeNotes As String
  Private m_blnLoading As Boolean

  Private Sub cboModeID_Change(ByVal UniqueID As Object) Handles cboModeID.Change
    Dim objARS As CommonDBLayer.Arrayset = Nothing
    Dim strSQL As String

    ' Cleared first so that no selection, or a mode without notes, hides the button instead of
    ' leaving the previous mode's notes showing.
    m_strModeNotes = ""
    cmdModeNotes.Visible = False

    If cboModeID.ListIndex >= 0 Then
      strSQL = "SELECT Notes FROM Modes WHERE ModeID = " & cboModeID.ItemData(cboModeID.ListIndex)
      If Sys.objCommonDB.OpenArraySet(strSQL, objARS) Then
        If Not objARS.IsEmptySet Then
          m_strModeNotes = objARS.DefField("Notes").Value(-1)

          ' Notes that are only whitespace count as empty, so the button stays hidden.
          If Len(Trim(m_strModeNotes)) > 0 Then
            cmdModeNotes.Visible = True
          End If
        End If
      End If
    End If

    System.Windows.Forms.Application.DoEvents()

  End Sub

  Private Sub cboModeID_GotFocus(ByVal UniqueID As Object) Handles cboModeID.GotFocus
    ' The status label mirrors the focused control's tooltip; the buttons with no tooltip text
    ' clear it instead.
    lblDetailStatus.Text = ToolTip1.GetToolTip(cboModeID)
    lblDetailStatus.Update()
  End Sub

  Private Sub cmdBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBack.Click

    BackOne = True
    Close()

  End Sub

  Private Sub cmdBack_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBack.GotFocus
    lblDetailStatus.Text = ""
    lblDetailStatus.Update()
  End Sub

  Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

    If MsgBox("Are you Sure You Want to Cancel This Package!", _
      MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Cancel Package") = MsgBoxResult.Yes Then
      Close()
    End If

  End Sub

  Private Sub cmdCancel_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.GotFocus
    lblDetailStatus.Text = ""
    lblDetailStatus.Update()
  End Sub

  Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
    ShowHelp(Me, ToolTip1, 1059, False, False)
  End Sub

  Private Sub cmdModeNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdModeNotes.Click
    MsgBox(m_strModeNotes, MsgBoxStyle.Information, "Transport Mode Notes")
  End Sub

  Private Sub cmdModeNotes_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdModeNotes.GotFocus
    lblDetailStatus.Text = ToolTip1.GetToolTip(cmdModeNotes)
    lblDetailStatus.Update()
  End Sub

  Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click

    ' A typed name with no template ID goes through template lookup and the form stays open, so
    ' the user sees the defaults and presses Next again. For example, ID 0 with name "X" looks up;
    ' ID 5 with an empty name saves with no template.
    If m_lngTemplateID = 0 And Len(Trim(txtTemplateName.Text)) > 0 Then
      FillTemplateName(Sys, 3, m_lngTemplateID, txtTemplateName.Text)
      DefaultsForTemplate()
    Else
      ' Form_Load zeroed Shipment.TemplateID, so clearing the name means no template is written
      ' back.
      If m_lngTemplateID > 0 And Len(Trim(txtTemplateName.Text)) = 0 Then
        m_lngTemplateID = 0
      End If
      OK2Continue = True

      If m_lngTemplateID > 0 Then ValidShip.Shipment.TemplateID = m_lngTemplateID

      ValidShip.Shipment.CustomerID = lkpCustomer.Value(False)

      ' With no mode selected, ModeID is stored as 0.
      If cboModeID.ListIndex >= 0 Then
        ValidShip.Shipment.ModeID = cboModeID.ItemData(cboModeID.ListIndex)
      Else
        ValidShip.Shipment.ModeID = 0
      End If

      ValidShip.Shipment.UserField = txtUserField.Text

      Me.Close()
    End If

  End Sub

  Private Sub cmdNext_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.GotFocus
    lblDetailStatus.Text = ""
    lblDetailStatus.Update()
  End Sub

  Private Sub cmdTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTemplate.Click
    ' Disabling the form blocks further clicks while the template is chosen, and DoEvents repaints
    ' the disabled state first.
    Me.Enabled = False
    System.Windows.Forms.Application.DoEvents()

    FillTemplateName(Sys, 3, m_lngTemplateID, txtTemplateName.Text)
    DefaultsForTemplate()

    Me.Enabled = True
    System.Windows.Forms.Application.DoEvents()
  End Sub

  Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Dim objARS As CommonDBLayer.Arrayset = Nothing
    Dim strSQL As String

    OK2Continue = False

    lblTitle.Text = lblTitle.Text & " (" & ValidShip.Shipment.RegDescript & ")"

    ' Only a shipment with no mode yet takes the company default; single quotes in CompanyID are
    ' doubled inside the SQL literal.
    If ValidShip.Shipment.ModeID = 0 Then
      strSQL = "SELECT DefaultModeIMO FROM Company WHERE CompanyID = '" & Replace(Sys.objSecurity.CompanyID, "'", "''") & "'"
      If Sys.objCommonDB.OpenArraySet(strSQL, objARS) Then
        If Not objARS.IsEmptySet Then
          ValidShip.Shipment.ModeID = objARS.DefField("DefaultModeIMO").Value(-1)
        End If
      End If
    End If

    m_blnLoading = True
    ' The controls are filled before template defaults so that DefaultsForTemplate has list items
    ' to match ModeID against.
    FillShipmentCombos(Sys, cboModeID, lkpCustomer, ValidShip, DefaultModeID, False)

    ' A template's customer and mode take priority; otherwise the shipment's own customer is
    ' shown.
    If ValidShip.Shipment.TemplateID > 0 Then
      m_lngTemplateID = ValidShip.Shipment.TemplateID
      DefaultsForTemplate()
    Else
      lkpCustomer.Value(False) = ValidShip.Shipment.CustomerID
    End If

    ' Zeroed so a template is written back only when Next confirms one.
    ValidShip.Shipment.TemplateID = 0

    txtUserField.Text = ValidShip.Shipment.UserField

    m_blnLoading = False

  End Sub

  Private Sub lkpCustomer_GotFocus(ByVal UniqueID As Object) Handles lkpCustomer.GotFocus
    lblDetailStatus.Text = ToolTip1.GetToolTip(lkpCustomer)
    lblDetailStatus.Update()
  End Sub

  Private Sub DefaultsForTemplate()
    Dim lngCol As Integer
    Dim objARS As CommonDBLayer.Arrayset = Nothing
    Dim strSQL As String

    ' An ID of zero leaves every control as it is.
    If m_lngTemplateID > 0 Then
      strSQL = "SELECT CustomerID, ModeID, TemplateName FROM Shipments WHERE Shipments.ShipmentID = " & m_lngTemplateID
      If Sys.objCommonDB.OpenArraySet(strSQL, objARS) Then
        If Not objARS.IsEmptySet Then
          txtTemplateName.Text = objARS.DefField("TemplateName").Value(-1)

          ' A blank template customer keeps the customer already in the lookup.
          If Len(Trim(objARS.DefField("CustomerID").Value(-1))) > 0 Then
            lkpCustomer.Value(False) = objARS.DefField("CustomerID").Value(-1)
          End If

          ' Linear search of ItemData for the template's ModeID. With items 3, 7 and 9 and ModeID
          ' 7, ListIndex becomes 1; no match leaves the selection unchanged.
          For lngCol = 0 To cboModeID.ListCount - 1
            If cboModeID.ItemData(lngCol) = objARS.DefField("ModeID").Value(-1) Then
              cboModeID.ListIndex = lngCol
              Exit For
            End If
          Next

        End If
      End If

      System.Windows.Forms.Application.DoEvents()
    End If

  End Sub

  Private Sub txtTemplateName_GotFocus(ByVal UniqueID As Object) Handles txtTemplateName.GotFocus
    lblDetailStatus.Text = ToolTip1.GetToolTip(txtTemplateName)
    lblDetailStatus.Update()
  End Sub

  Private Sub txtUserField_GotFocus(ByVal UniqueID As Object) Handles txtUserField.GotFocus
    lblDetailStatus.Text = ToolTip1.GetToolTip(txtUserField)
    lblDetailStatus.Update()
  End Sub

End Class
