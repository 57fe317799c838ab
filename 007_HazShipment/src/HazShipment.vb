Imports CommonDBLayer
Imports CommonSystem

''' <summary>
''' The shipment screens' shared services: filling their lists, showing regulations and special
''' provisions, opening the shipment screen and the shipping papers.
''' </summary>
Public Module HazShipment

    ''' <summary>
    ''' Returns v_strSQL with each ? replaced, in order, by the matching value written as an SQL
    ''' literal: text quoted, True/False and enums as numbers, dates as 'yyyy-MM-dd HH:mm:ss' (an empty date as
    ''' NULL), numbers in invariant form.
    ''' </summary>
    Friend Function SQLParams(ByVal v_strSQL As String, ByVal ParamArray v_arrValues() As Object) As String
        Dim arrParts() As String = Split(v_strSQL, "?")
        Dim strSQL As String = arrParts(0)
        Dim objValue As Object

        For i As Integer = 1 To UBound(arrParts)
            objValue = v_arrValues(i - 1)
            If objValue Is Nothing OrElse IsDBNull(objValue) Then
                strSQL = strSQL & "NULL"
            ElseIf TypeOf objValue Is String Then
                strSQL = strSQL & "'" & ApConv(Replace(objValue, "\", "\\")) & "'"
            ElseIf TypeOf objValue Is Boolean Then
                strSQL = strSQL & IIf(objValue, "1", "0")
            ElseIf TypeOf objValue Is [Enum] Then
                strSQL = strSQL & Convert.ToInt64(objValue)
            ElseIf TypeOf objValue Is Date Then
                strSQL = strSQL & IIf(IsEmptyDate(objValue), "NULL", "'" & Format(objValue, "yyyy-MM-dd HH:mm:ss") & "'")
            Else
                strSQL = strSQL & Convert.ToString(objValue, Globalization.CultureInfo.InvariantCulture)
            End If
            strSQL = strSQL & arrParts(i)
        Next
        Return strSQL
    End Function

    ''' <summary>
    ''' Writes one row: when r_lngKey is 0 a new row of v_strTable is inserted for the company first
    ''' and r_lngKey becomes its identity; then the row's columns are set from the name/value
    ''' pairs in v_arrPairs, handed over as parameters (an empty date as NULL).
    ''' </summary>
    Friend Sub SaveRow(ByVal Sys As clsSystem, ByVal v_strTable As String, ByVal v_strKey As String, ByRef r_lngKey As Long, ByVal ParamArray v_arrPairs() As Object)
        Dim rs As Arrayset = Nothing
        Dim strSet As String = ""
        Dim arrValues(UBound(v_arrPairs) \ 2 + 1) As Object

        If r_lngKey = 0 Then
            Sys.objCommonDB.ExecuteSQL("INSERT INTO " & v_strTable & " (CompanyID) VALUES (?)", Sys.objSecurity.CompanyID)
            If Sys.objCommonDB.OpenArraySet("SELECT @@IDENTITY As RowID", rs) AndAlso Not rs.IsEmptySet Then r_lngKey = NC(rs.DefField("RowID").Value(-1))
        End If
        For i As Integer = 0 To UBound(v_arrPairs) Step 2
            strSet = strSet & IIf(i = 0, "", ", ") & v_arrPairs(i) & " = ?"
            ' A text never set (Nothing) is saved as "", as the papers read it; an empty date as NULL.
            arrValues(i \ 2) = IIf(TypeOf v_arrPairs(i + 1) Is Date AndAlso IsEmptyDate(v_arrPairs(i + 1)), Nothing, IIf(v_arrPairs(i + 1) Is Nothing, "", v_arrPairs(i + 1)))
        Next
        arrValues(UBound(arrValues)) = r_lngKey
        Sys.objCommonDB.ExecuteSQL("UPDATE " & v_strTable & " SET " & strSet & " WHERE " & v_strKey & " = ?", arrValues)
    End Sub

    ''' <summary>Opens the shipment screen for a regulation type (new shipment) or a shipment.</summary>
    Public Sub ShowShipment(ByVal Sys As clsSystem, ByVal v_intRegType As Integer, ByVal v_lngShipmentID As Long, Optional ByVal v_intDefaultModeID As Integer = 0, Optional ByVal v_blnVALVIDORShipment As Boolean = False)
        Dim frmShipments As New frmShipments

        With frmShipments
            .Sys = Sys
            .RegType = v_intRegType
            .ShowTemplate = True
            .DefaultModeID = v_intDefaultModeID
            .ShipmentID = v_lngShipmentID
            .VALVIDORShipment = v_blnVALVIDORShipment
            .MdiParent = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.IsMdiContainer)
            ' The form is shown only when Init returns True.
            If .Init() Then .Show()
        End With
    End Sub

    Public Sub GetMSDSFileName(ByRef r_objRefModal As Form, ByRef r_arrFields As Object)
        Dim l_strFilePath As String

        With New OpenFileDialog
            .InitialDirectory = "C:\"
            .FilterIndex = 1
            .FileName = r_arrFields("MSDSFileName").Value

            'ignore dialog errors
            On Error Resume Next
            .ShowDialog(r_objRefModal)
            'restore dialog errors
            On Error GoTo 0

            'trap for user cancelling dialog
            If InStr(1, .FileName, "\") = 0 And InStr(1, .FileName, "/") = 0 Then Exit Sub

            l_strFilePath = .FileName
        End With


        ' Dir returns an empty string when the file is missing, so the field is updated and
        ' flagged Changed only for a file that exists.
        If Len(Dir(l_strFilePath)) = 0 Then
            MsgBox("File Does Not Exist!!", MsgBoxStyle.Exclamation, "Haz-Shipper")
            Exit Sub
        Else
            r_arrFields("MSDSFileName").Value = l_strFilePath
            r_arrFields("MSDSFileName").Changed = True
        End If
    End Sub

    Public Sub ShowOverpack(ByVal Sys As clsSystem, ByRef arrFields As Object)
    End Sub

    ''' <summary>Sets the template lookup to the templates of the shipment's regulation type.</summary>
    Public Sub FillTemplate(ByVal Sys As clsSystem, ByVal lkpTemplateName As IxvaRio.ctlLookup, ByVal ValidShip As clsValidShip)
        With lkpTemplateName
            .arrDefinitions = LookupDefinitions("TemplateName", "Template", "C", "ShipmentID", "N", False)
            .intDBType = Sys.DBType
            .FieldType = "N"
            .WildChar = "%"
            .objCommonDB = Sys.objCommonDB
            .DefWhereClause = SQLParams("Shipments.Template <> 0 AND Shipments.RegType = ? AND Shipments.CompanyID = ?", ValidShip.Shipment.RegType, Sys.objSecurity.CompanyID)
            .TableName = "Shipments"
        End With
    End Sub

    ''' <summary>
    ''' Fills the mode list with the licensed modes of the shipment's regulation type and selects the
    ''' shipment's mode (or v_intDefaultModeID); unless v_blnModesOnly, also sets the customer
    ''' lookup to the company's active customers and shows the shipment's customer.
    ''' </summary>
    Public Sub FillShipmentCombos(ByVal Sys As clsSystem, ByVal cboModeID As CyleNix.ctlComboBox, ByVal lkpCustomer As IxvaRio.ctlLookup, ByVal ValidShip As clsValidShip, ByVal v_intDefaultModeID As Integer, ByVal v_blnModesOnly As Boolean)
        Dim rs As Arrayset = Nothing
        Dim strSQL As String
        Dim lngModeID As Long = IIf(ValidShip.Shipment.ModeID > 0, ValidShip.Shipment.ModeID, v_intDefaultModeID)

        If Not v_blnModesOnly Then
            With lkpCustomer
                .arrDefinitions = LookupDefinitions("CustomerID", "Customer", "C", "OrganizationName", "C", True)
                .intDBType = Sys.DBType
                .FieldType = "C"
                .WildChar = "%"
                .objCommonDB = Sys.objCommonDB
                .DefWhereClause = SQLParams("Customers.CompanyID = ? AND Customers.Inactive = 0", Sys.objSecurity.CompanyID)
                .TableName = "Customers"
                .Value(False) = ValidShip.Shipment.CustomerID
            End With
        End If

        strSQL = "SELECT ModeID, ModeDesc FROM Modes WHERE Modes.RegType = ?"
        If Len(ScreenWizardCode.GetModes(Sys)) > 0 Then strSQL = strSQL & " AND " & ScreenWizardCode.GetModes(Sys)
        cboModeID.Clear()
        If Sys.objCommonDB.OpenArraySet(strSQL & " ORDER BY ModeDesc", rs, ValidShip.Shipment.RegType) AndAlso Not rs.IsEmptySet Then
            rs.MoveFirst()
            Do Until rs.EOF
                cboModeID.AddItem(CC(rs.DefField("ModeDesc").Value(-1)))
                cboModeID.ItemData(cboModeID.NewIndex) = NC(rs.DefField("ModeID").Value(-1))
                If cboModeID.ItemData(cboModeID.NewIndex) = lngModeID Then cboModeID.ListIndex = cboModeID.NewIndex
                rs.MoveNext()
            Loop
        End If
    End Sub

    ''' <summary>
    ''' Finds the template named r_strTemplateName (the first whose name starts with it) of this
    ''' regulation type and returns its ShipmentID and full name; r_lngTemplateID is 0 when none.
    ''' </summary>
    Public Sub FillTemplateName(ByVal Sys As clsSystem, ByVal v_intRegType As Integer, ByRef r_lngTemplateID As Long, ByRef r_strTemplateName As String)
        Dim rs As Arrayset = Nothing

        r_lngTemplateID = 0
        If Sys.objCommonDB.OpenArraySet("SELECT ShipmentID, TemplateName FROM Shipments WHERE Template <> 0 AND RegType = ? AND CompanyID = ? AND TemplateName LIKE ? ORDER BY TemplateName",
                                        rs, v_intRegType, Sys.objSecurity.CompanyID, Trim(r_strTemplateName) & "%") AndAlso Not rs.IsEmptySet Then
            r_lngTemplateID = NC(rs.DefField("ShipmentID").Value(-1))
            r_strTemplateName = CC(rs.DefField("TemplateName").Value(-1))
        Else
            MsgBox("Template '" & r_strTemplateName & "' was not found!", MsgBoxStyle.Exclamation, "Haz-Shipper")
        End If
    End Sub

    ''' <summary>
    ''' Fills the inner packaging, unit and outer packaging lists for the material. v_blnSpecOnly
    ''' keeps only UN specification outer packages, and a non-blank v_strSpecPackaging (a quoted
    ''' list) only those outer package types. When v_blnRefill, the current choices stay selected;
    ''' else the material's and package's are selected, or v_lngDefaultOuterPackID.
    ''' </summary>
    Public Sub FillPackaging(ByVal Sys As clsSystem, ByVal cboInnerPackID As CyleNix.ctlComboBox, ByVal cboUnitsAbbr As CyleNix.ctlComboBox, ByVal v_strShippingUnits As String,
                             ByVal cboOuterPackID As CyleNix.ctlComboBox, ByVal ValidShip As clsValidShip, ByVal v_blnRefill As Boolean, ByVal v_blnSpecOnly As Boolean,
                             ByVal v_strSpecPackaging As String, ByVal v_lngDefaultOuterPackID As Long)
        Dim strWhere As String = " WHERE CompanyID = ? AND RegType = ?"
        Dim objInner As Object = ValidShip.Chemical.InnerPackaging_RowID
        Dim objUnits As Object = ValidShip.Chemical.UnitsAbbr
        Dim objOuter As Object = IIf(v_lngDefaultOuterPackID > 0, v_lngDefaultOuterPackID, ValidShip.Package.OuterPackID)

        If v_blnRefill Then
            If cboInnerPackID.ListIndex >= 0 Then objInner = cboInnerPackID.ItemData(cboInnerPackID.ListIndex)
            If cboUnitsAbbr.ListIndex >= 0 Then objUnits = cboUnitsAbbr.Text
            If cboOuterPackID.ListIndex >= 0 And v_lngDefaultOuterPackID = 0 Then objOuter = cboOuterPackID.ItemData(cboOuterPackID.ListIndex)
        End If

        FillList(Sys, cboInnerPackID, "SELECT InnerPack, RowID FROM InnerPackaging" & strWhere & " ORDER BY InnerPack", objInner, False, Sys.objSecurity.CompanyID, ValidShip.Shipment.RegType)
        FillList(Sys, cboUnitsAbbr, "SELECT Abbreviation, ToUnit FROM Units WHERE ToUnit = ? ORDER BY Abbreviation", objUnits, True, v_strShippingUnits)
        If v_blnSpecOnly Then strWhere = strWhere & " AND UNSpecBox <> 0"
        If Len(Trim(v_strSpecPackaging)) > 0 Then strWhere = strWhere & " AND OuterpackType IN (" & v_strSpecPackaging & ")"
        FillList(Sys, cboOuterPackID, "SELECT OuterPack, OuterPackID FROM OuterPackaging" & strWhere & " ORDER BY OuterPack", objOuter, False, Sys.objSecurity.CompanyID, ValidShip.Shipment.RegType)
    End Sub

    ''' <summary>Fills the overpack list with the company's outer packages and selects the package's overpack.</summary>
    Public Sub FillOverPack(ByVal Sys As clsSystem, ByVal cboOverPackedID As CyleNix.ctlComboBox, ByVal ValidShip As clsValidShip)
        FillList(Sys, cboOverPackedID, "SELECT OuterPack, OuterPackID FROM OuterPackaging WHERE CompanyID = ? AND RegType = ? ORDER BY OuterPack",
                 ValidShip.Package.OverPackedID, False, Sys.objSecurity.CompanyID, ValidShip.Shipment.RegType)
    End Sub

    ''' <summary>
    ''' Fills a list from a query's first column (text) and second (ItemData), and selects the row
    ''' whose ItemData (or, when v_blnByText, text) equals v_objSelect.
    ''' </summary>
    Private Sub FillList(ByVal Sys As clsSystem, ByVal cboList As CyleNix.ctlComboBox, ByVal v_strSQL As String, ByVal v_objSelect As Object, ByVal v_blnByText As Boolean, ByVal ParamArray v_arrParams() As Object)
        Dim rs As Arrayset = Nothing

        cboList.Clear()
        If Sys.objCommonDB.OpenArraySet(v_strSQL, rs, v_arrParams) AndAlso Not rs.IsEmptySet Then
            rs.MoveFirst()
            Do Until rs.EOF
                cboList.AddItem(CC(rs.DefField(1).Value(-1)))
                cboList.ItemData(cboList.NewIndex) = rs.DefField(2).Value(-1)
                If CC(IIf(v_blnByText, rs.DefField(1).Value(-1), rs.DefField(2).Value(-1))) = CC(v_objSelect) Then cboList.ListIndex = cboList.NewIndex
                rs.MoveNext()
            Loop
        End If
    End Sub

    ''' <summary>
    ''' The definition array of a two-column lookup: the shown column, then a second one; the value
    ''' is the shown column's when v_blnBindShown, else the second's.
    ''' </summary>
    Private Function LookupDefinitions(ByVal v_strShowName As String, ByVal v_strShowLabel As String, ByVal v_strShowType As String, ByVal v_strBoundName As String, ByVal v_strBoundType As String, ByVal v_blnBindShown As Boolean) As Object
        Dim arrDetails(1, 14) As Object

        arrDetails(0, 0) = v_strShowName : arrDetails(0, 1) = 217 : arrDetails(0, 2) = v_strShowLabel : arrDetails(0, 3) = v_strShowType
        arrDetails(0, 4) = "N" : arrDetails(0, 5) = IIf(v_blnBindShown, "Y", "N") : arrDetails(0, 6) = "N" : arrDetails(0, 7) = Nothing : arrDetails(0, 8) = "Y"
        arrDetails(1, 0) = v_strBoundName : arrDetails(1, 1) = 1 : arrDetails(1, 2) = v_strBoundName : arrDetails(1, 3) = v_strBoundType
        arrDetails(1, 4) = "N" : arrDetails(1, 5) = IIf(v_blnBindShown, "N", "Y") : arrDetails(1, 6) = "N" : arrDetails(1, 7) = Nothing : arrDetails(1, 8) = "N"
        Return arrDetails
    End Function

    ''' <summary>
    ''' Sets the package screen's options from the material: each of excepted, non-bulk and bulk is
    ''' offered when the material has an instruction for it and chosen as the material stores it;
    ''' 173.13 and 173.4 are offered with exceptions (173.4 for small quantities) and chosen as the
    ''' package stores them.
    ''' </summary>
    Public Sub SetShipmentOptions(ByRef r_blnExcChecked As Boolean, ByRef r_blnExcEnabled As Boolean, ByRef r_blnNonBulkChecked As Boolean, ByRef r_blnNonBulkEnabled As Boolean,
                                  ByRef r_blnBulkChecked As Boolean, ByRef r_blnBulkEnabled As Boolean, ByRef r_bln17313Checked As Boolean, ByRef r_bln17313Enabled As Boolean,
                                  ByRef r_bln1734Checked As Boolean, ByRef r_bln1734Enabled As Boolean, ByVal ValidShip As clsValidShip)
        With ValidShip.Chemical
            r_blnExcEnabled = IsInstruction(.Exceptions)
            r_blnNonBulkEnabled = IsInstruction(.NonBulk)
            r_blnBulkEnabled = IsInstruction(.AirCargo)
            r_blnExcChecked = .ShipExc And r_blnExcEnabled
            r_blnNonBulkChecked = .ShipNonBulk And r_blnNonBulkEnabled
            r_blnBulkChecked = .ShipBulk And r_blnBulkEnabled
            r_bln17313Enabled = .ShowExceptions
            r_bln17313Checked = ValidShip.Package.Ship17313 And r_bln17313Enabled
            r_bln1734Enabled = .ShowSmallQuantities
            r_bln1734Checked = ValidShip.Package.Ship1734 And r_bln1734Enabled
        End With
    End Sub

    Private Function IsInstruction(ByVal v_strInstruction As String) As Boolean
        Return Len(Trim(v_strInstruction)) > 0 And InStr("|NONE|FORBIDDEN|", "|" & UCase(Trim(v_strInstruction)) & "|") = 0
    End Function

    ''' <summary>Opens the regulations screen (table 11) on the regulation, or on each of a list of codes ("163, 367").</summary>
    Public Sub ShowRegulation(ByVal Sys As clsSystem, ByVal v_strRegulation As String, ByVal v_strSpecial As String)
        g_strSpecialProvisions = Trim(v_strRegulation)
        With New frmSW(Sys)
            .TableNumber = 11
            .WhereClauseInitial = "Regulations.RegulationID IN ('" & Replace(Replace(ApConv(Trim(v_strRegulation)), " ", ""), ",", "', '") & "')"
            .ShowDialog()
        End With
        g_strSpecialProvisions = ""
    End Sub

    Public Sub ShowIATARegs(ByVal Sys As clsSystem, ByVal v_strInstruction As String)
        ShowRegulation(Sys, v_strInstruction, "")
    End Sub

    ''' <summary>Lets the user choose which of the material's special provisions apply.</summary>
    Public Sub ShowProvisions(ByVal Sys As clsSystem, ByVal v_strSpecial As String, ByVal v_lngShipmentID As Long, ByVal v_lngPackageID As Long, ByVal v_lngChemicalID As Long)
        With New frmSProvisions
            .Sys = Sys
            .SpecialProvisions = v_strSpecial
            .ShipmentID = v_lngShipmentID
            .PackageID = v_lngPackageID
            .ChemicalID = v_lngChemicalID
            .ShowDialog()
        End With
    End Sub

    Public Sub ShowIMOSProvisions(ByVal Sys As clsSystem, ByVal v_strSpecial As String, ByVal v_strInstruction As String)
        ShowProvisionText(Sys, v_strSpecial, v_strInstruction)
    End Sub

    Public Sub ShowTDGSProvisions(ByVal Sys As clsSystem, ByVal v_strSpecial As String, ByVal v_strInstruction As String)
        ShowProvisionText(Sys, v_strSpecial, v_strInstruction)
    End Sub

    ''' <summary>Shows the text of each comma separated provision and of the packing instruction.</summary>
    Private Sub ShowProvisionText(ByVal Sys As clsSystem, ByVal v_strSpecial As String, ByVal v_strInstruction As String)
        Dim strText As String = ""

        For Each strCode As String In Split(v_strSpecial & "," & v_strInstruction, ",")
            If Len(Trim(strCode)) > 0 Then strText = strText & Trim(strCode) & GetSP(Sys, Trim(strCode))
        Next
        With New frmSProvisionsExpand
            .SPCode = v_strSpecial
            ' GetSP breaks its lines with a bare CR, which the text box here (Mono's) runs on one line.
            .SPDescription = Replace(strText, vbCr, vbCrLf)
            .ShowDialog()
        End With
    End Sub

    ''' <summary>
    ''' Opens the shipping papers of the shipment: the UPS or FedEx form its carrier and the company's
    ''' settings call for, else the papers dialog. Returns whether a paper was printed; a printed shipment
    ''' is logged to the manifest (by itself, or on the user's word where ShowLog2Manifest asks) with its
    ''' certification.
    ''' </summary>
    Public Function ShowShippingPapers(ByVal Sys As clsSystem, ByVal v_lngShipmentID As Long, ByVal v_lngPackageID As Long, ByVal v_lngChemicalID As Long,
                                       ByRef r_lngNewShipmentID As Long, ByVal v_blnSilent As Boolean, ByVal v_objParent As Form) As Boolean
        Dim objValidShip As New clsValidShip
        Dim objShipment As clsShipment = objValidShip.Shipment
        Dim rs As Arrayset = Nothing
        Dim frmPaper As Object

        r_lngNewShipmentID = 0
        objValidShip.Sys = Sys
        objShipment.ShipmentID = v_lngShipmentID
        objShipment.LoadShipment()
        Sys.objCommonDB.OpenArraySet("SELECT UPSLaserForm, UseFedExForm, UseFedExLarge FROM Company WHERE CompanyID = ?", rs, Sys.objSecurity.CompanyID)
        If rs Is Nothing OrElse rs.IsEmptySet Then Return False

        frmPaper = New frmPapers
        If objShipment.RegType = 1 Then
            Select Case objShipment.ModeNum
                Case 6, 7
                    If objShipment.VALVIDORShipment Then
                        frmPaper = New frmUPSLaserVALVIDOR
                    ElseIf NC(rs.DefField("UPSLaserForm").Value(-1)) = 0 Then
                        frmPaper = New frmUPSForm
                    ElseIf objShipment.CompanyCountry = "CANADA" And objShipment.CustomerCountry = "CANADA" Then
                        frmPaper = New frmUPSCanadaLaser
                    ElseIf objShipment.USInternational Then
                        frmPaper = New frmUPSCrossLaser
                    Else
                        frmPaper = New frmUPSLaser
                    End If
                Case 8
                    If NC(rs.DefField("UseFedExLarge").Value(-1)) <> 0 Then
                        frmPaper = New frmFedExFormLarge
                    ElseIf NC(rs.DefField("UseFedExForm").Value(-1)) <> 0 Then
                        frmPaper = New frmFedExLaser
                    Else
                        frmPaper = New frmFedExForm
                    End If
            End Select
        End If

        frmPaper.Sys = Sys
        frmPaper.ShipmentID = v_lngShipmentID
        frmPaper.ShowDialog(v_objParent)
        If frmPaper.RanReport And Not objShipment.Template Then
            objShipment.LoadShipment()
            objValidShip.Package.PackageID = v_lngPackageID
            objValidShip.Package.LoadPackage()
            If objValidShip.AutoLog2Manifest() OrElse (objValidShip.ShowLog2Manifest() AndAlso MsgBox("Accept this shipment and log it to the Manifest?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Haz-Shipper") = MsgBoxResult.Yes) Then
                objShipment.Log2Manifest = True
                HazShipperCommon.SetCertType(Sys, objShipment)
                objShipment.SaveShipment()
            End If
        End If
        Return frmPaper.RanReport
    End Function

    ''' <summary>
    ''' Shows the IATA state (origin or destination) or operator variations that the material's
    ''' packing instruction carries.
    ''' </summary>
    Public Sub ShowVariations(ByVal Sys As clsSystem, ByVal v_strName As String, ByVal objShipment As clsShipment, ByVal v_lngChemicalID As Long)
        Dim rs As Arrayset = Nothing
        Dim strCode As String

        If Not Sys.objCommonDB.OpenArraySet("SELECT ShipExc, ShipNonBulk, ShipBulk, Exceptions, NonBulk, AirCargo FROM ShipChemical WHERE ChemicalID = ?", rs, v_lngChemicalID) OrElse rs.IsEmptySet Then Exit Sub
        strCode = CC(rs.DefField(IIf(NC(rs.DefField("ShipExc").Value(-1)) <> 0, "Exceptions", IIf(NC(rs.DefField("ShipBulk").Value(-1)) <> 0, "AirCargo", "NonBulk"))).Value(-1))
        If Not Sys.objHazCommonDB.OpenArraySet("SELECT * FROM IATARegs WHERE CodeID = ?", rs, strCode) OrElse rs.IsEmptySet Then
            MsgBox("No variations for " & strCode & "!", MsgBoxStyle.Exclamation, "Haz-Shipper")
        ElseIf v_strName = "CMDOPERATOR" Then
            ClientServerCode.ShowOperVars(Sys, rs)
        Else
            ClientServerCode.ShowStateVars(Sys, rs)
        End If
    End Sub

End Module
