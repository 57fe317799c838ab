' Lists the organic hazardous materials stored for the chosen UN number and registration type, and
' lets the user pick one. For registration type 1 it also lets the user pick a packing method and
' shows that method's inner and outer packaging. The caller must set Sys, ValidShip, UNNum and the
' other public fields before the form loads, because Form_Load reads them to fill the labels and
' the organic list. Picking an organic fills the pack method and proper name and, for type 1,
' calls FillPacking; picking a packing row looks up the packaging descriptions. After the form
' closes, the caller reads OK2Continue, BackOne and the selected IDs.
Option Strict Off
Option Explicit On

Imports System.Collections.Generic
Imports [CDBL] = CommonDBLayer
Public Class frmShipWizOrganic
	Inherits System.Windows.Forms.Form
    'This form will Display all of the Hazarous Chemicals from the Selected UN number

    Public Sys As CommonSystem.clsSystem 'System class from Startup
    Public OK2Continue As Boolean 'Does the User Ok Continuing to next screen
    Public BackOne As Boolean 'Did the User Request 1 Back Option
    Public ScreenOnly As Boolean 'Program is a View only Program
    ''' <summary>
    ''' Column indexes into the pipe-delimited rows of cboOrganicID. The names follow the type 1 and
    ''' type 3/4 row layouts. Type 2 rows put MassRequired at index 2, SubType at 3, OrganicMass at
    ''' 4, Percentage at 5 and Notes at 6.
    ''' </summary>
    Private Const pORGANICID As Integer = 0
    Private Const pMATERIAL As Integer = 1
    Private Const pPACKMETHOD As Integer = 2
    Private Const pMASSREQUIRED As Integer = 3
    Private Const pSUBRISK As Integer = 4
    Private Const pORGANICMASS As Integer = 5
    Private Const pNOTES As Integer = 6
    Private Const pPERCENTAGE As Integer = 7

    Public ValidShip As clsValidShip 'Valid Shipping Object
    Public UNNum As String 'Selected UN Number
    Public Material As String 'Selected Material
    Public ClassDOT As String 'Selected Class
    Public PKGroup As String 'Selected Packing Group
    Public CustomerID As String 'Selected CustomerID
    Public ModeDesc As String 'Selected Shipping Mode
    ''' <summary>
    ''' Read in, it preselects a row when Form_Load fills the list. Written back, cmdNext sets it to
    ''' the chosen ItemData or 0, and a confirmed cancel sets it to 0.
    ''' </summary>
    Public OrganicID As Long 'Selected OrganicID
    ''' <summary>
    ''' Read in, a value above 0 preselects a row in FillPacking. Written back, cmdNext sets it only
    ''' for registration type 1 and leaves 0 otherwise.
    ''' </summary>
    Public OrganicPackID As Long 'Selected Packaging Method
    ''' <summary>
    ''' Filled by cboOrganicPackID_Change from the OrganicPacking row. It is quoted as text in its
    ''' lookup, while OuterPackID goes unquoted as a number.
    ''' </summary>
    Public InnerPackID As String
    Public OuterPackID As Long 'Selected Outer Packaging
    ''' <summary>
    ''' Prefills txtConcentration on load and is read back from that box when Next is clicked.
    ''' </summary>
    Public Concentration As String 'Entered Concentration %
    Public ProperName As String 'Entered Technical Name
    ''' <summary>
    ''' Set only while FillPacking sets ValueCol, so that a DropDownChange raised meanwhile returns
    ''' at once from cboOrganicPackID_Change.
    ''' </summary>
    Private m_blnLoading As Boolean
    ''' <summary>
    ''' Shows the packing combo and hides and clears the inner and outer packaging boxes, so text
    ''' from an earlier pick does not stay on screen. It then reloads the list from OrganicPacking
    ''' rows that match the shipment's RegType and the given packing type.
    ''' </summary>
    Private Sub FillPacking(ByVal v_strPackMethod As String)
        Dim objRS As [CDBL].Arrayset = Nothing
        Dim strSQL As String
        Dim objPack As CyleNix.ctlComboBox

        objPack = cboOrganicPackID
        _lblLabel_3.Visible = True
        objPack.Visible = True
        txtOuterPack.Text = ""
        txtOuterPack.Visible = False
        _lblLabel_4.Visible = False
        txtInnerPack.Text = ""
        _lblLabel_5.Visible = False
        txtInnerPack.Visible = False

        objPack.Clear()
        objPack.Cols = 4
        objPack.ColDelim = "|"
        objPack.ListBoxWidth = 383
        objPack.ColWidth(0) = 167
        objPack.ColWidth(1) = 67
        objPack.ColWidth(2) = 67
        objPack.ColWidth(3) = 67
        objPack.HeaderText = "Description|Package ID|Inner Limit|Outer Limit"

        ' Single quotes in the pack method are doubled so that the value stays inside its SQL
        ' literal. RegType is concatenated as a bare number.
        strSQL = "SELECT OrganicPackID, PackageID, Description, InnerLimit, OuterLimit " & "FROM OrganicPacking " & "WHERE RegType = " & ValidShip.Shipment.RegType & " AND PackingType = '" & Replace(v_strPackMethod, "'", "''") & "' " & "ORDER BY Description"

        If Sys.objHazCommonDB.OpenArraySet(strSQL, objRS) = True Then
            If (objRS.IsEmptySet = False) Then
                objRS.MoveFirst()
                While objRS.EOF = False
                    objPack.AddItem(objRS.DefField("Description").Value & "|" & objRS.DefField("PackageID").Value & "|" & objRS.DefField("InnerLimit").Value & "|" & objRS.DefField("OuterLimit").Value)
                    ' ItemData holds the OrganicPackID key, which cboOrganicPackID_Change and
                    ' cmdNext read instead of the display text.
                    objPack.ItemData(objPack.ListCount - 1) = objRS.DefField("OrganicPackID").Value
                    ' Reselects the row the caller passed in. An OrganicPackID of 0 means no
                    ' preselection, so no row is chosen.
                    If (OrganicPackID > 0) And (OrganicPackID = objRS.DefField("OrganicPackID").Value) Then
                        objPack.ListIndex = objPack.ListCount - 1
                    End If
                    objRS.MoveNext()
                End While
            End If
        End If

        m_blnLoading = True
        objPack.ValueCol = 0
        m_blnLoading = False
        objPack = Nothing
    End Sub

    ''' <summary>
    ''' The organic row supplies column 2 as the pack method and column 1 as an editable default
    ''' proper name. Only registration type 1 rebuilds the packing list, using that pack method as
    ''' the PackingType filter.
    ''' </summary>
    Private Sub cboOrganicID_Change(ByVal UniqueID As Object) Handles cboOrganicID.DropDownChange
        If cboOrganicID.ListIndex >= 0 Then
            txtPackMethod.Text = cboOrganicID.ColText(pPACKMETHOD)
            lblProperName.Visible = True
            txtProperName.Visible = True
            txtProperName.Text = cboOrganicID.ColText(pMATERIAL)
            If ValidShip.Shipment.RegType = 1 Then
                FillPacking(txtPackMethod.Text)
            End If
        End If
    End Sub

    Private Sub cboOrganicID_GotFocus(ByVal UniqueID As Object) Handles cboOrganicID.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(cboOrganicID)
        lblDetailStatus.Update()
    End Sub

    ''' <summary>
    ''' Looks up the chosen packing row's inner and outer packaging IDs and shows their
    ''' descriptions, along with the concentration box. If a description lookup finds nothing, its
    ''' box keeps the empty text FillPacking set.
    ''' </summary>
    Private Sub cboOrganicPackID_Change(ByVal UniqueID As Object) Handles cboOrganicPackID.DropDownChange
        Dim objRS As [CDBL].Arrayset
        Dim objInner As [CDBL].Arrayset = Nothing
        Dim strSQL As String
        Dim intRegType As Integer

        objRS = Nothing

        ' Ignores changes raised while FillPacking finishes setting up the combo.
        If m_blnLoading = True Then Exit Sub

        intRegType = ValidShip.Shipment.RegType
        If ValidShip.Shipment.RegType = 3 Or ValidShip.Shipment.RegType = 4 Then
            intRegType = 2
        End If

        If cboOrganicPackID.ListIndex >= 0 Then
            ' The row key comes from ItemData, not from the visible columns.
            strSQL = "SELECT OrganicPacking.InnerPackID, OrganicPacking.OuterPackID" & " FROM OrganicPacking" & " WHERE OrganicPacking.OrganicPackID = " & cboOrganicPackID.ItemData(cboOrganicPackID.ListIndex)
            If Sys.objHazCommonDB.OpenArraySet(strSQL, objRS) = True Then
                If (objRS.IsEmptySet = False) Then
                    _lblLabel_4.Visible = True
                    _lblLabel_5.Visible = True
                    txtInnerPack.Visible = True
                    txtOuterPack.Visible = True
                    _lblLabel_6.Visible = True
                    txtConcentration.Visible = True
                    OuterPackID = objRS.DefField("OuterPackID").Value
                    InnerPackID = objRS.DefField("InnerPackID").Value

                    ' The packaging descriptions come from objCommonDB, while the organic and
                    ' packing rows come from objHazCommonDB.
                    strSQL = "SELECT InnerPack FROM InnerPackaging WHERE InnerPackID = '" & Replace(InnerPackID, "'", "''") & "'"
                    If Sys.objCommonDB.OpenArraySet(strSQL, objInner) = True Then
                        If (objInner.IsEmptySet = False) Then
                            txtInnerPack.Text = objInner.DefField("InnerPack").Value
                        End If
                    End If

                    ' Reuses objInner for the outer lookup, so the inner description must already
                    ' have been copied into txtInnerPack.
                    strSQL = "SELECT OuterPack FROM OuterPackaging WHERE OuterPackID = " & objRS.DefField("OuterPackID").Value
                    If Sys.objCommonDB.OpenArraySet(strSQL, objInner) = True Then
                        If (objInner.IsEmptySet = False) Then
                            txtOuterPack.Text = objInner.DefField("OuterPack").Value
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub cboOrganicPackID_GotFocus(ByVal UniqueID As Object) Handles cboOrganicPackID.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(cboOrganicPackID)
        lblDetailStatus.Update()
    End Sub

    Private Sub cmdBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBack.Click
        ' Leaves OK2Continue False so that the caller sees a back request, not a continue.
        BackOne = True
        Me.Close()
    End Sub

    Private Sub cmdBack_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBack.GotFocus
        lblDetailStatus.Text = ""
        lblDetailStatus.Update()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Only a Yes answer zeroes OrganicID and closes the form. OK2Continue and BackOne stay
        ' False, so the caller sees neither continue nor back.
        If MsgBox("Are you Sure You Want to Cancel This Package!", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Cancel Package") = MsgBoxResult.Yes Then
            OrganicID = 0
            Me.Close()
        End If
    End Sub

    Private Sub cmdCancel_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.GotFocus
        lblDetailStatus.Text = ""
        lblDetailStatus.Update()
    End Sub

    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        ' Type 1 uses help topic "1055" and types 2 to 4 share "1065". Any other RegType shows no
        ' help.
        If ValidShip.Shipment.RegType = 1 Then
            HelpFile.ShowHelp(Me, ToolTip1, "1055", False, False)
        ElseIf ValidShip.Shipment.RegType = 2 Then
            HelpFile.ShowHelp(Me, ToolTip1, "1065", False, False)
        ElseIf ValidShip.Shipment.RegType = 3 Then
            HelpFile.ShowHelp(Me, ToolTip1, "1065", False, False)
        ElseIf ValidShip.Shipment.RegType = 4 Then
            HelpFile.ShowHelp(Me, ToolTip1, "1065", False, False)
        End If
    End Sub

    ''' <summary>
    ''' Both IDs are reset to 0 first, so an empty selection returns 0 rather than a stale value.
    ''' The packing ID is kept only for type 1, the only type that fills the packing list.
    ''' </summary>
    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        OrganicID = 0
        If cboOrganicID.ListIndex >= 0 Then
            OrganicID = cboOrganicID.ItemData(cboOrganicID.ListIndex)
        End If
        ProperName = txtProperName.Text
        OrganicPackID = 0
        If ValidShip.Shipment.RegType = 1 Then
            If cboOrganicPackID.ListIndex >= 0 Then
                OrganicPackID = cboOrganicPackID.ItemData(cboOrganicPackID.ListIndex)
            End If
        End If
        OK2Continue = True
        Concentration = txtConcentration.Text
        Me.Close()
    End Sub

    Private Sub cmdNext_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNext.GotFocus
        lblDetailStatus.Text = ""
        lblDetailStatus.Update()
    End Sub

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'This will open and load all of the Organic Chemicals for the Selected UN Number into a list box

        Dim objRS As [CDBL].Arrayset = Nothing
        Dim strSQL As String
        Dim tmpComboList As CyleNix.ctlComboBox

        ' Appends the registration description to the designer title, for example "Title (X)".
        lblTitle.Text = lblTitle.Text & " (" & ValidShip.Shipment.RegDescript & ")"
        'Set Defaults
        OK2Continue = False

        'Load UN Number and Description
        lblUNNum.Text = UNNum
        lblMaterial.Text = Material

        'Class, Packing Group
        lblClass.Text = HazShipperCommonAll.BuildClass(ValidShip.Chemical.ClassDOT, ValidShip.Chemical.Subsidiary1, ValidShip.Chemical.Subsidiary2)
        lblPkGroup.Text = PKGroup

        lblModeDesc.Text = ModeDesc
        lblCustomerID.Text = CustomerID

        'defaults
        tmpComboList = cboOrganicID
        ' Types 3 and 4 add an eighth column, Percentage, at index 7. Every other type uses seven
        ' columns.
        tmpComboList.Cols = IIf(ValidShip.Shipment.RegType = 3 Or ValidShip.Shipment.RegType = 4, 8, 7)
        tmpComboList.ColDelim = "|"
        tmpComboList.ListBoxWidth = 567
        ' A width of 1 keeps the ID column in each row while leaving it almost invisible in the
        ' dropdown.
        tmpComboList.ColWidth(pORGANICID) = 1
        tmpComboList.ColWidth(pMATERIAL) = 233
        tmpComboList.ColAlignment(pMATERIAL) = CyleNix.ctlComboBox.ColAlignType.flexAlignLeftCenter
        If ValidShip.Shipment.RegType = 1 Then
            tmpComboList.ColWidth(pPACKMETHOD) = 33
            tmpComboList.ColWidth(pMASSREQUIRED) = 50
            tmpComboList.ColWidth(pSUBRISK) = 57
            tmpComboList.ColWidth(pORGANICMASS) = 100
            tmpComboList.ColWidth(pNOTES) = 67
            tmpComboList.HeaderText = "OrganicID|Material|PG|MassRQ|SubRisk|OrgMass|Notes"
        ElseIf ValidShip.Shipment.RegType = 2 Then
            tmpComboList.ColWidth(pPACKMETHOD) = 50
            tmpComboList.ColWidth(pMASSREQUIRED) = 50
            tmpComboList.ColWidth(pSUBRISK) = 57
            tmpComboList.ColWidth(pORGANICMASS) = 100
            tmpComboList.ColWidth(pNOTES) = 67
            tmpComboList.HeaderText = "OrganicID|Material|MassRQ|SubRisk|OrgMass|Percentage|Notes"
        ElseIf ValidShip.Shipment.RegType = 3 Or ValidShip.Shipment.RegType = 4 Then
            tmpComboList.ColWidth(pPACKMETHOD) = 50
            tmpComboList.ColWidth(pMASSREQUIRED) = 50
            tmpComboList.ColWidth(pSUBRISK) = 57
            tmpComboList.ColWidth(pORGANICMASS) = 100
            tmpComboList.ColWidth(pNOTES) = 100
            tmpComboList.ColWidth(pPERCENTAGE) = 100
            tmpComboList.HeaderText = "OrganicID|Material|PG|MassRQ|SubRisk|OrgMass|Notes|Percentage"
        End If

        ' The SubRisk column is filled from the SubType field in each row built below. The UN
        ' number is quoted with single quotes doubled.
        strSQL = "Select OrganicID, Material, PackMethod, MassRequired, Subrisk, OrganicMass, Percentage, SubType, Notes From Organic " & "WHERE RegType = " & ValidShip.Shipment.RegType & " AND UNNum = '" & Replace(UNNum, "'", "''") & "' ORDER BY Material"
        If (Sys.objHazCommonDB.OpenArraySet(strSQL, objRS) = True) Then
            If objRS.IsEmptySet = False Then
                objRS.MoveFirst()
                While objRS.EOF = False
                    ' Each branch builds a row in the same column order as the header set above
                    ' for that type. Type 2 leaves out PackMethod and places Percentage before
                    ' Notes.
                    If ValidShip.Shipment.RegType = 1 Then
                        tmpComboList.AddItem(objRS.DefField("OrganicID").Value & "|" & objRS.DefField("Material").Value & "|" & objRS.DefField("PackMethod").Value & "|" & objRS.DefField("MassRequired").Value & "|" & objRS.DefField("SubType").Value & "|" & objRS.DefField("OrganicMass").Value & "|" & objRS.DefField("Notes").Value)
                    ElseIf ValidShip.Shipment.RegType = 2 Then
                        tmpComboList.AddItem(objRS.DefField("OrganicID").Value & "|" & objRS.DefField("Material").Value & "|" & objRS.DefField("MassRequired").Value & "|" & objRS.DefField("SubType").Value & "|" & objRS.DefField("OrganicMass").Value & "|" & objRS.DefField("Percentage").Value & "|" & objRS.DefField("Notes").Value)
                    ElseIf ValidShip.Shipment.RegType = 3 Or ValidShip.Shipment.RegType = 4 Then
                        tmpComboList.AddItem(objRS.DefField("OrganicID").Value & "|" & objRS.DefField("Material").Value & "|" & objRS.DefField("PackMethod").Value & "|" & objRS.DefField("MassRequired").Value & "|" & objRS.DefField("SubType").Value & "|" & objRS.DefField("OrganicMass").Value & "|" & objRS.DefField("Notes").Value & "|" & objRS.DefField("Percentage").Value)
                    End If
                    tmpComboList.ItemData(tmpComboList.ListCount - 1) = objRS.DefField("OrganicID").Value
                    ' Preselects the organic the caller passed in, when OrganicID is above 0.
                    If (OrganicID > 0) And OrganicID = objRS.DefField("OrganicID").Value Then
                        tmpComboList.ListIndex = tmpComboList.ListCount - 1
                    End If
                    objRS.MoveNext()
                End While
            End If
        End If
        ' Column 0, the organic ID, is the combo's value column.
        tmpComboList.ValueCol = pORGANICID
        tmpComboList = Nothing

        txtConcentration.Text = Concentration
        ' Types 2 to 4 show the concentration box from the start. Type 1 shows it only after a
        ' packing row has been looked up.
        If ValidShip.Shipment.RegType = 2 Or ValidShip.Shipment.RegType = 3 Or ValidShip.Shipment.RegType = 4 Then
            _lblLabel_6.Visible = True
            txtConcentration.Visible = True
        End If
        ' In view-only mode only Next stays available, so the form can close with OK2Continue True
        ' but never with BackOne set.
        If (ScreenOnly = True) Then
            cmdCancel.Visible = False
            cmdBack.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Each focus handler copies the control's tooltip into the status label. Update repaints the
    ''' label at once instead of waiting for the next paint.
    ''' </summary>
    Private Sub txtConcentration_GotFocus(ByVal UniqueID As Object) Handles txtConcentration.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(txtConcentration)
        lblDetailStatus.Update()
    End Sub

    Private Sub txtInnerPack_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInnerPack.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(txtInnerPack)
        lblDetailStatus.Update()
    End Sub

    Private Sub txtOuterPack_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOuterPack.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(txtOuterPack)
        lblDetailStatus.Update()
    End Sub

    Private Sub txtPackMethod_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPackMethod.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(txtPackMethod)
        lblDetailStatus.Update()
    End Sub

    ''' <summary>
    ''' Handles the Enter event rather than GotFocus, but shows the tooltip in the status label the
    ''' same way as the other handlers.
    ''' </summary>
    Private Sub txtProperName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProperName.Enter
        lblDetailStatus.Text = ToolTip1.GetToolTip(txtProperName)
        lblDetailStatus.Update()
    End Sub
End Class
