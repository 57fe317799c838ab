' Starts a shipment editing session, lays out its grids and buttons, and checks each edit to a
' shipment as it is saved. Init and InitNoShow create their own Sys object and log in when none
' was supplied, and they mark the session as external. Init then gets a shipment ID from an
' existing shipment, a template, the package wizard or an import batch, and hands that ID to
' ResetShipment, which reloads the grids and sets up the buttons for the regulation type.
' Cell-enter handlers on the grids refresh the dependent buttons and the chemical list, with flags
' that stop them re-entering. The customer and template lookups save changes through
' ShipmentValidate or a shipment copy, and the shared Loading flag stops change handlers from
' reacting while the control fills itself.
Partial Public Class ctlHaz_Shipment
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Reads the selected row, not e.RowIndex, so it acts on whichever row is selected when the
    ''' cell is entered.
    ''' </summary>
    Private Sub flxChemical_RowColChange(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles flxChemical.CellEnter
        With flxChemical
            ' The flag is set around the update so any cell-enter raised meanwhile does nothing.
            ' The ERG button shows only when the seventh cell (index 6) holds non-blank text and
            ' the system type is "G"; a value of "  " trims to length 0 and hides it.
            If .SelectedRows.Count > 0 And Not m_blnNoChemicalRowChange Then
                m_blnNoChemicalRowChange = True
                cmdERG.Visible = Len(Trim(.SelectedRows(0).Cells(6).Value)) > 0 And Sys.g_strSysType = "G"
                m_blnNoChemicalRowChange = False
            End If
        End With
    End Sub

    Private Sub flxPackage_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles flxPackage.GotFocus
        ' Shows the grid's tooltip text in the status label when the grid gains focus.
        lblDetailStatus.Text = ToolTip1.GetToolTip(flxPackage)
        ' Update repaints the status label before focus handling goes on, without handling other messages.
        lblDetailStatus.Update()
    End Sub

    Private Sub flxPackage_RowColChange(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles flxPackage.CellEnter
        With flxPackage
            ' The flag stops selection changes made while loading chemicals from re-entering this
            ' handler.
            ' The row entered (e.RowIndex) is read, since the selection moves to it only after CellEnter.
            If e.RowIndex >= 0 And Not m_blnNoRowChange Then
                m_blnNoRowChange = True
                ' SetRowAttributes is called with False before the chemical reload and with True
                ' after it, so the two calls bracket LoadChemicals; the fourth cell (index 3)
                ' supplies the key passed to LoadChemicals.
                SetRowAttributes(flxPackage, .Rows(e.RowIndex), False)
                'if no package row is selected then there aren't any packages
                'in the flex grid
                LoadChemicals(.Rows(e.RowIndex).Cells(3).Value)
                SetRowAttributes(flxPackage, .Rows(e.RowIndex), True)
                'there is a row
                Select Case flxPackage.Rows(e.RowIndex).Cells(4).Value
                    Case "BOX"
                        cmd3DBox.Text = "3D Box"
                    Case "DRUM"
                        cmd3DBox.Text = "3D Drum"
                    Case "CYLINDER"
                        cmd3DBox.Text = "3D Cylinder"
                End Select
                ' The overpack buttons need the sixth cell to read exactly "Yes"; the regulations
                ' button also needs the CFR regulation type.
                cmdOverpackBox.Visible = flxPackage.Rows(e.RowIndex).Cells(5).Value = "Yes"
                cmdOverpackRegs.Visible = flxPackage.Rows(e.RowIndex).Cells(5).Value = "Yes" And m_intRegType = RegTypeType.CFR

                ' Clearing the guard lets the next user-driven cell entry run this handler again.
                m_blnNoRowChange = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' Returns True once a shipment is loaded into the control. Returns False after a message if
    ''' login, registration or activation fails, or if a given shipment will not load. It also
    ''' returns False if no shipment ID results, and in that case the interface error properties are
    ''' filled from Sys.
    ''' </summary>
    Public Function Init() As Boolean
        Dim blnRegFlag As Boolean
        Dim intRegValue As Integer
        Dim rstTemp As CommonDBLayer.Arrayset = Nothing
        Dim rstImport As CommonDBLayer.Arrayset = Nothing
        Dim lngTemplateID As Long
        Dim strLoginError As String = ""
        Dim strError As String = ""
        Dim strRegInfo As String = ""
        Dim strRegistration As String
        Dim strSQL As String
        Dim objShipment As clsShipment

        ' Resetting these first lets a repeated Init start clean; m_blnExternal later hides the
        ' replicate and new-shipment buttons.
        UnloadForm = False
        lngTemplateID = 0
        m_blnExternal = False

        ' The control makes its own connections and logs in with the UserID, Password and
        ' CompanyID properties only when no Sys was handed in. A host that supplies Sys skips the
        ' login, registration and activation checks.
        If IsNothing(Sys) Then
            Sys = New CommonSystem.clsSystem
            Sys.objCommonDB = New CommonDBLayer.clsCommonDBLayer
            Sys.objRefCommonDB = New CommonDBLayer.clsCommonDBLayer
            m_blnExternal = True
            ' Both new DB layer objects are set up here, and the main one is then given to the
            ' security object that LogUserIn uses.
            HazShipperCommon.SetCommonDBConnection(Sys, Sys.objCommonDB, Sys.objRefCommonDB, True)
            Sys.objSecurity = New CommonSystem.clsSecurity
            Sys.objSecurity.objCommonDB = Sys.objCommonDB

            If Not LogUserIn(Sys.objCommonDB, Sys.objSecurity, UserID, Password, CompanyID, strLoginError, False, False) Then
                MsgBox(strLoginError, vbExclamation, "Login Error")
                Return False
            End If

            Sys.objSecurity.Department = Department
            ' Department and company configuration are applied only after a successful login.
            Sys.LoadHazCompanyConfiguration()

            ' Single quotes in the company ID are doubled, so an ID of AB'C is sent as 'AB''C'.
            strSQL = "SELECT Registration FROM Company WHERE CompanyID = '" & Replace(Sys.objSecurity.CompanyID, "'", "''") & "'"
            If Sys.objCommonDB.OpenArraySet(strSQL, rstTemp) Then
                With rstTemp
                    If Not .IsEmptySet Then
                        ' Registration is checked only when the company row exists; an empty
                        ' result or a failed query goes straight on to the activation checks.
                        strRegistration = .DefField("Registration").Value(-1)
                        If Not HazShipperCommon.ValidRegistration(Sys, strRegistration, intRegValue, strRegInfo, blnRegFlag, strError, Sys.objSecurity.CompanyID) Then
                            MsgBox(strError, vbExclamation, "Login Error")
                            Return False
                        End If
                    End If
                End With
            End If

            ' A normal run needs the interface flag and a silent import needs the silent interface
            ' flag.
            If Not Sys.g_blnInterface And Not SilentImport Then
                MsgBox("This machine has not been activated for an the Haz-Shipper Interface!", vbExclamation, "Login Error")
                Return False
            End If

            If Not Sys.g_blnSilentInterface And SilentImport Then
                MsgBox("This machine has not been activated for an the Haz-Shipper Silent Interface!", vbExclamation, "Login Error")
                Return False
            End If
        End If

        ' The loop acts as one pass that picks a single source for ShipmentID, with each Exit Do
        ' ending the search early.
        Do
            If ShipmentID > 0 Then
                objShipment = New clsShipment
                objShipment.Sys = Sys
                objShipment.ShipmentID = ShipmentID
                If Not objShipment.LoadShipment() Then
                    MsgBox("Shipment Does not Exist!", vbExclamation, "Shipping Error")
                    Return False
                End If
                ' A template opened without ShowTemplate is not edited directly. Its ID becomes
                ' the template ID for the wizard and ShipmentID is set to zero, so the code below
                ' creates a new shipment.
                If objShipment.Template And Not ShowTemplate Then
                    lngTemplateID = ShipmentID
                    ShipmentID = 0
                End If
            End If

            If ShipmentID <> 0 Then Exit Do

            ' With no import number, the wizard creates the shipment, seeded with the template ID
            ' found above or 0.
            If ImportNum = 0 Then
                ShipmentID = ShipmentWizard.StartPackageWizard(Sys, RegType, 0, 0, 0, lngTemplateID, DefaultModeID, "", 0, 0, False, False, VALVIDORShipment)
                Exit Do
            End If

            ' The silent import's result is kept as it is; a zero result fails at the ShipmentID =
            ' 0 check below.
            If SilentImport Then
                ShipmentID = HazShipperCommonAll.SilentShipmentImport(Sys, ImportNum, strError, True, "")
                Exit Do
            End If

            ShipmentID = HazShipperCommonAll.SilentShipmentImport(Sys, ImportNum, strError, False, "")
            ' A non-positive result from the non-silent import falls back to the wizard. Import
            ' lines are read in LineNumber order: a line with a HazMatID above 0 or a template
            ' name shows the import error text, and any other line clears the stored error number
            ' and description.
            If ShipmentID <= 0 Then
                strSQL = "SELECT LineNumber, HazMatID, TemplateName FROM HazShipper_Import WHERE ImportNum = " & ImportNum & " ORDER BY LineNumber"
                If Sys.objCommonDB.OpenArraySet(strSQL, rstImport) Then
                    If Not rstImport.IsEmptySet Then
                        Do While Not rstImport.EOF
                            If rstImport.DefField("HazMatID").Value(-1) > 0 Or Len(Trim(rstImport.DefField("TemplateName").Value(-1))) > 0 Then
                                If Len(Trim(strError)) > 0 Then MsgBox(strError)
                            Else
                                Sys.Value("HazErrorNumber") = 0
                                Sys.Value("HazErrorDescription") = ""
                            End If

                            ' At record position 0 the wizard starts with that line's LineNumber.
                            ' This Exit Do leaves only the inner record loop, and the Exit Do
                            ' below leaves the outer loop.
                            If rstImport.AbsolutePosition = 0 Then
                                ShipmentID = ShipmentWizard.StartPackageWizard(Sys, RegType, ShipmentID, 0, 0, lngTemplateID, DefaultModeID, "", rstImport.DefField("LineNumber").Value(-1), ImportNum, m_blnExternal, False, False)
                                Exit Do
                            End If

                            rstImport.MoveNext()
                        Loop
                    End If
                End If
                Exit Do
            End If

            ' Reached only when the non-silent import returned a positive ID. Its error text is
            ' shown, and the repeated pass loads that shipment and leaves at the ShipmentID check.
            If Len(Trim(strError)) > 0 Then MsgBox(strError)
        Loop

        ' A zero ID means no shipment resulted, so the error number, line and description held in
        ' Sys are copied to the interface properties for the caller.
        If ShipmentID = 0 Then
            InterfaceErrorNumber = Utility.NC(Sys.Value("HazErrorNumber"))
            InterfaceLineNumber = Utility.NC(Sys.Value("HazErrorLineNumber"))
            InterfaceErrorDescription = Sys.Value("HazErrorDescription")
            Return False
        End If

        ' Button visibility is set after the reset and depends on the system type, the MSDS
        ' setting and whether this control created its own Sys.
        ResetShipment(ShipmentID)
        cmdReplicate.Visible = Not (Sys.g_strSysType = "B") And Not m_blnExternal
        cmdMSDS.Visible = Sys.g_blnMSDS
        cmdNewShipment.Visible = Not m_blnExternal
        ' InStr searches the literal list for the whole flag string, so the caption changes when
        ' the flags equal one of the listed names or a part of them; the length check requires a
        ' non-blank flag string.
        If InStr("TALVEDEX|TALVEDEXAIR", Sys.objSecurity.Flags) > 0 And Len(Trim(Sys.objSecurity.Flags)) > 0 Then cmdInfo.Text = "Edit &Info"

        Return True
    End Function

    ''' <summary>
    ''' Runs the same self-hosted login, registration and activation checks as Init but loads no
    ''' shipment. Returns True when a host-supplied Sys is present or every check passes. Login and
    ''' activation failures are kept in blnOK rather than returned at once, while a registration
    ''' failure still returns immediately.
    ''' </summary>
    Public Function InitNoShow() As Boolean
        Dim blnRegFlag As Boolean
        Dim intRegValue As Integer
        Dim blnOK As Boolean
        Dim rstTemp As CommonDBLayer.Arrayset = Nothing
        Dim strLoginError As String = ""
        Dim strError As String = ""
        Dim strRegInfo As String = ""

        blnOK = True
        m_blnExternal = False

        If IsNothing(Sys) Then
            Sys = New CommonSystem.clsSystem
            Sys.objCommonDB = New CommonDBLayer.clsCommonDBLayer
            Sys.objRefCommonDB = New CommonDBLayer.clsCommonDBLayer
            m_blnExternal = True
            HazShipperCommon.SetCommonDBConnection(Sys, Sys.objCommonDB, Sys.objRefCommonDB, True)
            Sys.objSecurity = New CommonSystem.clsSecurity
            Sys.objSecurity.objCommonDB = Sys.objCommonDB

            Dim strRegistration As String
            Dim strSQL As String

            If Not LogUserIn(Sys.objCommonDB, Sys.objSecurity, UserID, Password, CompanyID, strLoginError, False, False) Then
                MsgBox(strLoginError, vbExclamation, "Login Error")
                blnOK = False
            Else
                Sys.objSecurity.Department = Department
                Sys.LoadHazCompanyConfiguration()

                strSQL = "SELECT Registration FROM Company WHERE CompanyID = '" & Replace(Sys.objSecurity.CompanyID, "'", "''") & "'"
                If Sys.objCommonDB.OpenArraySet(strSQL, rstTemp) Then
                    With rstTemp
                        If Not .IsEmptySet Then
                            strRegistration = .DefField("Registration").Value(-1)
                            If Not HazShipperCommon.ValidRegistration(Sys, strRegistration, intRegValue, strRegInfo, blnRegFlag, strError, Sys.objSecurity.CompanyID) Then
                                MsgBox(strError, vbExclamation, "Login Error")
                                Return False
                            End If
                        End If
                    End With
                End If

                ' ElseIf makes the two activation messages exclusive, so at most one is shown.
                If Not Sys.g_blnInterface And Not SilentImport Then
                    MsgBox("This machine has not been activated for an the Haz-Shipper Interface!", vbExclamation, "Login Error")
                    blnOK = False
                ElseIf Not Sys.g_blnSilentInterface And SilentImport Then
                    MsgBox("This machine has not been activated for an the Haz-Shipper Silent Interface!", vbExclamation, "Login Error")
                    blnOK = False
                End If
            End If
        End If

        Return blnOK
    End Function

    ''' <summary>
    ''' Saves the selected mode and customer to the shipment and then checks the result. On a pass
    ''' it returns True and refreshes the shipment and package grids; on a failure it rolls back,
    ''' shows the reason and returns False.
    ''' </summary>
    Private Function ShipmentValidate() As Boolean
        Dim rstTemp As CommonDBLayer.Arrayset
        Dim strError As String
        Dim strSQL As String
        Dim objPackage As clsPackage
        Dim objShipment As New clsShipment

        strError = ""
        rstTemp = Nothing

        ' The shipment is saved inside this transaction before any check runs. A failed border
        ' check or ValidShipment rolls it back and only a passing one commits it.
        Sys.objCommonDB.BeginTrans()
        Dim blnOK As Boolean = True

        objShipment.Sys = Sys
        objShipment.ShipmentID = ShipmentID
        objShipment.LoadShipment()
        ' The mode comes from the item data of the selected combo entry and the customer from the
        ' lookup, and both are saved before the checks so the checks see the new values.
        objShipment.ModeID = cboModeID.ItemData(cboModeID.ListIndex)
        objShipment.CustomerID = lkpCustomer.Value(False)
        objShipment.SaveShipment()

        ' Regulation type 1 with one of the listed mode IDs is rejected for USA to CANADA or
        ' CANADA to USA. Country checks ignore case, so "Usa" matches. And binds tighter than Or
        ' inside the inner parentheses, which pairs each origin with its destination.
        If (objShipment.ModeID = 6 Or objShipment.ModeID = 7 Or objShipment.ModeID = 8 Or objShipment.ModeID = 9 Or objShipment.ModeID = 16 Or objShipment.ModeID = 17) And (objShipment.RegType = 1 And (UCase(objShipment.CompanyCountry) = "USA" And UCase(objShipment.CustomerCountry) = "CANADA" Or UCase(objShipment.CompanyCountry) = "CANADA" And UCase(objShipment.CustomerCountry) = "USA")) Then
            ClientServerCode.MyMsgBox("You are trying to ship a chemical across the USA-Canadian border using UPS Ground or a UPS Domestic Air Service.  You must select the UPS Ground Crossborder Canada or an IATA mode of transportation.")
            Sys.objCommonDB.RollBack()
            blnOK = False
        ElseIf cboModeID.ItemData(cboModeID.ListIndex) = 14 And ((UCase(objShipment.CompanyCountry) = "USA" And UCase(objShipment.CustomerCountry) = "USA") Or (UCase(objShipment.CompanyCountry) = "CANADA" And UCase(objShipment.CustomerCountry) = "CANADA")) Then
            ClientServerCode.MyMsgBox("You are trying to ship a chemical domestically inside the USA or Canada using UPS Ground Crossborder Canada.")
            Sys.objCommonDB.RollBack()
            blnOK = False
        Else
            ' For regulation type 2, each package of the shipment is loaded with the reloaded
            ' shipment attached and saved again in the same transaction before full validation.
            If objShipment.RegType = 2 Then
                strSQL = "SELECT PackageID FROM ShipPackage WHERE ShipmentID = " & ShipmentID
                If Sys.objCommonDB.OpenArraySet(strSQL, rstTemp) Then
                    With rstTemp
                        If Not .IsEmptySet Then
                            .MoveFirst()
                            Do While Not .EOF
                                objPackage = New clsPackage
                                objPackage.Sys = Sys
                                objPackage.Shipment = objShipment
                                objPackage.ShipmentID = ShipmentID
                                objPackage.PackageID = .DefField("PackageID").Value(-1)
                                objPackage.LoadPackage()
                                objPackage.SavePackage()
                                .MoveNext()
                            Loop
                        End If
                    End With
                End If
            End If

            Dim objValidShip As clsValidShip = Nothing
            ' ValidShipment can pass and still fill strError; that text is shown as a warning and
            ' the transaction is still committed.
            If Not HazShipperCommon.ValidShipment(Sys, ShipmentID, strError, objValidShip, False, 0, "", "", "", "", 0, "", False, "", 0) Then
                Sys.objCommonDB.RollBack()
                ClientServerCode.MyMsgBox(strError)
                blnOK = False
            Else
                If Len(strError) > 0 Then MsgBox(strError, vbExclamation, "Haz-Shipper")
                Sys.objCommonDB.CommitTrans()
                ' Loading is raised during the reload so the lookup change handlers ignore the
                ' values it sets.
                Loading = True
                LoadShipment()
                LoadPackages(0)
                Loading = False
                objShipment = Nothing
            End If
        End If

        Return blnOK
    End Function

    Private Sub fraMaterial_Resize(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The panel is centred on the label's width, not its own; a 600-wide frame and a 120-wide
        ' label put its left edge at 240.
        pnlMaterials.Left = fraMaterial.Width \ 2 - lblMaterials.Width \ 2
        cmdERG.Left = fraMaterial.Width - cmdERG.Width - 8
        cmdVariations.Left = fraMaterial.Width - cmdVariations.Width - 8

        ' The grid is 16 narrower than the frame, which leaves 8 on each side to match the button
        ' inset.
        flxChemical.Width = fraMaterial.Width - 16

        ' Bottom buttons are chained right to left: in a 600-wide frame an 80-wide reminder button
        ' sits at 512 and a 70-wide info button at 440. Each button is 2 left of the one before,
        ' but the last two are placed with no gap.
        cmdReminder.Left = fraMaterial.Width - cmdReminder.Width - 8
        cmdInfo.Left = cmdReminder.Left - cmdInfo.Width - 2
        cmdPackaging.Left = cmdInfo.Left - cmdPackaging.Width - 2
        ' Regulations shares the packaging button's slot; ResetShipment shows only one of the two
        ' for the CFR, IATA, IMO and TDG types.
        cmdRegulations.Left = cmdPackaging.Left
        cmdSProvisions.Left = cmdPackaging.Left - cmdSProvisions.Width
        cmdPrintLabel.Left = cmdSProvisions.Left - cmdPrintLabel.Width

        Dim lngTop As Long
        ' All bottom buttons sit 4 above the frame's bottom and the grid fills the space above
        ' them with a 4 gap. A 400-high frame and 30-high buttons give top 366, and a grid top of
        ' 20 then gives a grid height of 342.
        lngTop = fraMaterial.Height - cmdNewChemical.Height - 4
        cmdNewChemical.Top = lngTop
        cmdViewChemical.Top = lngTop
        cmdDeleteChemical.Top = lngTop
        cmdPrintLabel.Top = lngTop
        cmdSProvisions.Top = lngTop
        cmdRegulations.Top = lngTop
        cmdPackaging.Top = lngTop
        cmdInfo.Top = lngTop
        cmdReminder.Top = lngTop
        cmdERG.Top = lngTop

        flxChemical.Height = lngTop - flxChemical.Top - 4

    End Sub

    ''' <summary>
    ''' Uses the material frame's scheme: the grid is 16 narrower than the frame, four buttons are
    ''' chained leftward with no gaps from 8 inside the right edge, and the bottom row sits 4 above
    ''' the frame's bottom.
    ''' </summary>
    Private Sub fraPackage_Resize(ByVal sender As Object, ByVal e As System.EventArgs)
        lblPackages.Left = fraPackage.Width \ 2 - lblPackages.Width \ 2

        flxPackage.Width = fraPackage.Width - 16

        cmdOverpackRegs.Left = fraPackage.Width - cmdOverpackRegs.Width - 8
        cmdOverpackBox.Left = cmdOverpackRegs.Left - cmdOverpackBox.Width
        cmd3DBox.Left = cmdOverpackBox.Left - cmd3DBox.Width
        cmdOverPack.Left = cmd3DBox.Left - cmdOverPack.Width

        Dim lngTop As Long
        lngTop = fraPackage.Height - cmdNewPackage.Height - 4
        cmdNewPackage.Top = lngTop
        cmdDeletePackage.Top = lngTop
        cmdOverPack.Top = lngTop
        cmd3DBox.Top = lngTop
        cmdOverpackBox.Top = lngTop
        cmdOverpackRegs.Top = lngTop

        flxPackage.Height = lngTop - flxPackage.Top - 4

    End Sub

    ''' <summary>
    ''' A customer change made by the user is saved and checked at once while the control is
    ''' disabled. On failure the shipment reloads under Loading, and the customer captured on focus
    ''' is restored if one was captured.
    ''' </summary>
    Private Sub lkpCustomer_Change(ByVal UniqueID As Object) Handles lkpCustomer.Change
        If Not Loading Then

            Me.Enabled = False
            If Not ShipmentValidate() Then
                Loading = True
                LoadShipment()
                Loading = False
                If m_strPrevCust <> "" Then lkpCustomer.Value(False) = m_strPrevCust
            End If

            Me.Enabled = True
        End If
    End Sub

    Private Sub lkpCustomer_GotFocus(ByVal UniqueID As Object) Handles lkpCustomer.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(lkpCustomer)
        ' The value captured here is what lkpCustomer_Change restores when validation rejects a
        ' new customer.
        m_strPrevCust = lkpCustomer.Value(False)

        lblDetailStatus.Update()
    End Sub

    Private Sub lkpTemplateName_Change(ByVal UniqueID As Object) Handles lkpTemplateName.Change
        Dim lngNewID As Long
        Dim strError As String
        Dim objValidShip As clsValidShip = Nothing
        Dim strSQL As String

        strError = ""

        Dim rstTemp As CommonDBLayer.Arrayset = Nothing
        If Not Loading Then
            If lkpTemplateName.Value(False) > 0 Then
                ' Choosing a template copies it into a new shipment for the current customer, then
                ' validates the copy.
                lngNewID = HazShipperCommonAll.CopyShipment(Sys, lkpTemplateName.Value(False), "", "", 0, lkpCustomer.Value(False), False, "", 0, 0, 0, 0, "", "")
                ' and return the new shipment
                If lngNewID > 0 Then
                    ' On success any template notes are shown and the control switches to the
                    ' copy. On failure the wizard opens on the copy at the package and chemical
                    ' that validation reported.
                    If HazShipperCommon.ValidShipment(Sys, lngNewID, strError, objValidShip, False, 0, "", "", "", "", 0, "", False, "", 0) Then
                        'Display Template Message
                        strSQL = "SELECT TemplateNotes FROM Shipments WHERE ShipmentID = " & CLng(lkpTemplateName.Value(False))
                        ' The notes are read from the template's own row, not from the new copy.
                        If Sys.objCommonDB.OpenArraySet(strSQL, rstTemp) Then
                            If Not rstTemp.IsEmptySet Then
                                If Len(Trim(rstTemp.DefField("TemplateNotes").Value(-1))) > 0 Then
                                    MsgBox(rstTemp.DefField("TemplateNotes").Value(-1), vbExclamation, "Compliance Checklist")
                                End If
                            End If
                        End If

                        ResetShipment(lngNewID)
                    Else
                        MsgBox(strError, vbExclamation, "Haz-Shipper")
                        ShipmentWizard.StartPackageWizard(Sys, m_intRegType, lngNewID, objValidShip.Package.PackageID, objValidShip.Chemical.ChemicalID, 0, 0, "", 0, 0, False, False, False)
                    End If
                End If

                ' Setting the lookup back to 0 lets the same template be picked again; the Change
                ' event this raises does nothing, because the value is not above 0.
                lkpTemplateName.Value(False) = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Switches the control to the given shipment. It reloads the details, rebuilds the grids,
    ''' loads the packages and sets which regulation buttons show and their captions. Loading stays
    ''' True throughout so change handlers ignore the reload.
    ''' </summary>
    Private Sub ResetShipment(ByVal v_lngShipmentID As Long)
        Loading = True
        ShipmentID = v_lngShipmentID

        ' Resume Next stops a missing parent form from halting the reset; for shipment 1234 the
        ' title reads "Ref #: 1234".
        On Error Resume Next
        Me.ParentForm.Text = "Haz-Shipper Shipment (Ref #: " & ShipmentID & ")"
        On Error GoTo 0

        LoadShipment()
        SetupGrids()

        LoadPackages(0)

        ' Regulation types not listed here leave the buttons as they were. The IMO and TDG case
        ' also changes captions and tooltips, which the CFR and IATA cases do not set.
        Select Case m_intRegType
            Case RegTypeType.CFR
                cmdRegulations.Visible = True
                cmdPackaging.Visible = False
            Case RegTypeType.IATA
                cmdPackaging.Visible = True
                cmdRegulations.Visible = False
            Case RegTypeType.IMO, RegTypeType.TDG
                cmdPackaging.Visible = False
                cmdRegulations.Visible = True
                cmdRegulations.Text = "S.Provisions"
                ToolTip1.SetToolTip(cmdRegulations, "Show any Special Provisions for this Material.")

                cmdSProvisions.Text = "P. Instructions"
                ToolTip1.SetToolTip(cmdSProvisions, "Show any Packing Instructions for this Material.")

        End Select

        Loading = False
    End Sub

    Private Sub lkpTemplateName_GotFocus(ByVal UniqueID As Object) Handles lkpTemplateName.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(lkpTemplateName)

        lblDetailStatus.Update()
    End Sub

    ''' <summary>
    ''' Loads the certificate by ID and shows it only when its regulation type is 1; for any other
    ''' type nothing happens.
    ''' </summary>
    Public Sub DetermineCert(ByVal v_intCertID As Integer, ByVal v_strTitle As String, Optional ByVal v_strPrinterName As String = "", Optional ByVal v_blnSilent As Boolean = False)
        Dim objCert As New clsCert

        objCert.Sys = Sys
        objCert.CertID = v_intCertID
        objCert.Init()

        If objCert.RegType = 1 Then
            ShowCertification(objCert, v_strTitle, v_strPrinterName, v_blnSilent)
        End If

    End Sub

    Public Sub ShowCertification(ByRef r_objCert As clsCert, ByVal v_strTitle As String, Optional ByVal v_strPrinterName As String = "", Optional ByVal v_blnSilent As Boolean = False)
        Dim intDestination As Integer
        Dim blnOverPack As Boolean

        ' Mode ID 10 marks the certificate as an overpack. For a non-overpack certificate whose
        ' security flags contain the given text, Init runs again before display.
        blnOverPack = r_objCert.ModeID = 10

        If InStr(Sys.objSecurity.Flags, "LORNEREN") > 0 And Not blnOverPack Then
            r_objCert.Init()
        End If

        intDestination = 6

        If intDestination = 6 Then

            Dim intModeID As Long

            ' Both branches pass the certificate, printer name and silent flag to the same
            ' ClientServerCode display routine.
            If Not blnOverPack Then
                intModeID = 69
                ClientServerCode.ShowUPSDaily(Sys, r_objCert, v_strPrinterName, v_blnSilent)
            Else
                intModeID = 71
                ClientServerCode.ShowUPSDaily(Sys, r_objCert, v_strPrinterName, v_blnSilent)
            End If
        End If

    End Sub

    Private Sub UserControl_EnterFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Enter
        ' Entering the control while UnloadForm is set closes the shipment through
        ' ExitShipment(False); Init clears this flag at its start.
        If UnloadForm Then ExitShipment(False)
    End Sub

    Private Sub UserControl_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        ' The same check runs when focus comes through GotFocus.
        If UnloadForm Then ExitShipment(False)
    End Sub

End Class
