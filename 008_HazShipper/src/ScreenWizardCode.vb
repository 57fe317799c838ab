Option Compare Text

Imports Haz_Shipment
Imports RenvoNia
Imports CommonDBLayer
Imports IxvaRio
Imports TorviLin
Imports CyraFen
Imports CommonSystem
Imports CyleNix
Imports System.IO


''' <summary>
''' Option Compare Text makes every string comparison in this module ignore case, including =, InStr
''' and Select Case, so "ZIP" matches a field named "Zip" and "ADMIN" matches "admin".
''' </summary>
Module ScreenWizardCode

    Private Const pARRFIELD = 0
    Private Const pARRVALUE = 1
    Private Const pARRENABLED = 2
    Private Const pARRLOOKUP = 3
    Private Const pARRCHANGED = 4
    Private Const pARRCOLCOLOR = 5
    Private Const pARRSETFOCUS = 6
    Private Const pARRVISIBLE = 7

    Public g_lngHazMatID As Long
    Public g_lngShipmentID As Long
    Public g_strSpecialProvisions As String
    Public g_lngZipNum As Long
    Private Function BasicDescriptionValidate(ByRef Sys As clsSystem, ByVal v_blnCheckAll As Boolean, ByRef r_objSW As clsSW) As Boolean

        Dim l_strSQL As String
        Dim l_ObjArraySet As Arrayset = Nothing

        BasicDescriptionValidate = True

        If v_blnCheckAll Then
            l_strSQL = "SELECT ShippingName, UPSName, DOTName FROM ShipChemical WHERE ChemicalID = " & CLng(r_objSW.DefField("ChemicalID").Value)

            If Sys.objCommonDB.OpenArraySet(l_strSQL, l_ObjArraySet) Then
                If Not l_ObjArraySet.IsEmptySet Then
                    ' ShippingName from the table is joined to AddBasic with no separator, so any
                    ' space wanted between them has to be part of AddBasic. The screen's own
                    ' ShippingName is not used.
                    l_strSQL = "UPDATE ShipChemical SET ShippingNameAdd = '" & ApConv(l_ObjArraySet.DefField("ShippingName").Value(-1) & AC(r_objSW.DefField("AddBasic").Value)) & "' " & _
                            "WHERE ChemicalID = " & CLng(r_objSW.DefField("ChemicalID").Value)
                    Sys.objCommonDB.ExecuteSQL(l_strSQL)
                End If

            End If
        End If

    End Function


    Private Function CertificationValidate(Sys As clsSystem, r_objSW As clsSW, strColumnName As String) As Boolean

        CertificationValidate = True

        Select Case strColumnName
            Case "MODEID"
                ' The specific mode and the four "all / ground / air" boxes are mutually
                ' exclusive. The others are cleared only when a box is set; clearing a box changes
                ' nothing else.
                If r_objSW.DefField("ModeID").Value > 0 Then
                    'if a specific mode is checked then uncheck each of modes
                    r_objSW.DefField("UPSAll").Value = False
                    r_objSW.DefField("UPSAll").Changed = True
                    r_objSW.DefField("UPSGround").Value = False
                    r_objSW.DefField("UPSGround").Changed = True
                    r_objSW.DefField("UPSAir").Value = False
                    r_objSW.DefField("UPSAir").Changed = True
                    r_objSW.DefField("RegAll").Value = False
                    r_objSW.DefField("RegAll").Changed = True
                 End If

            Case "UPSALL"
                If r_objSW.DefField("UPSAll").Value Then
                    'if "UPS - All is checked" then uncheck specific mode
                    r_objSW.DefField("ModeID").Value = 0
                    r_objSW.DefField("ModeID").Changed = True
                    'ALSO UNCHECK ALL OTHER UPS CHECKBOXES
                    r_objSW.DefField("UPSGround").Value = False
                    r_objSW.DefField("UPSGround").Changed = True
                    r_objSW.DefField("UPSAir").Value = False
                    r_objSW.DefField("UPSAir").Changed = True
                    r_objSW.DefField("RegAll").Value = False
                    r_objSW.DefField("RegAll").Changed = True
                End If

            Case "UPSGROUND"
                If r_objSW.DefField("UPSGround").Value Then
                    'if "UPS - All is checked" then uncheck specific mode
                    r_objSW.DefField("ModeID").Value = 0
                    r_objSW.DefField("ModeID").Changed = True
                    'ALSO UNCHECK ALL OTHER UPS CHECKBOXES
                    r_objSW.DefField("UPSAll").Value = False
                    r_objSW.DefField("UPSAll").Changed = True
                    r_objSW.DefField("UPSAir").Value = False
                    r_objSW.DefField("UPSAir").Changed = True
                    r_objSW.DefField("RegAll").Value = False
                    r_objSW.DefField("RegAll").Changed = True
                End If

            Case "UPSAIR"
                If r_objSW.DefField("UPSAir").Value Then
                    'if "UPS - All is checked" then uncheck specific mode
                    r_objSW.DefField("ModeID").Value = 0
                    r_objSW.DefField("ModeID").Changed = True
                    'ALSO UNCHECK ALL OTHER UPS CHECKBOXES
                    r_objSW.DefField("UPSAll").Value = False
                    r_objSW.DefField("UPSAll").Changed = True
                    r_objSW.DefField("UPSGround").Value = False
                    r_objSW.DefField("UPSGround").Changed = True
                    r_objSW.DefField("RegAll").Value = False
                    r_objSW.DefField("RegAll").Changed = True
                End If


            Case "REGALL"
                If r_objSW.DefField("RegAll").Value Then
                    'if "UPS - All is checked" then uncheck specific mode
                    r_objSW.DefField("ModeID").Value = 0
                    r_objSW.DefField("ModeID").Changed = True
                    'ALSO UNCHECK ALL OTHER UPS CHECKBOXES
                    r_objSW.DefField("UPSAll").Value = False
                    r_objSW.DefField("UPSAll").Changed = True
                    r_objSW.DefField("UPSGround").Value = False
                    r_objSW.DefField("UPSGround").Changed = True
                    r_objSW.DefField("UPSAir").Value = False
                    r_objSW.DefField("UPSAir").Changed = True
                End If


        End Select

    End Function

    Private Function CompanyValidate(Sys As clsSystem, bolCheckAll As Boolean, strColumnName As String, _
                                     r_objSW As clsSW, v_blnFromFullCompanyScreen As Boolean) As Boolean

        Dim l_strSQL As String

        CompanyValidate = True

        If strColumnName = "EODSTART" Then
            ' The EOD range always spans 100 numbers starting at EODStart, so a start of 1000
            ' gives an end of 1099. The running EODNumber goes back to the start.
            r_objSW.DefField("EODend").Value = r_objSW.DefField("EODStart").Value + 99
            r_objSW.DefField("EODend").Changed = True
            r_objSW.DefField("EODNumber").Value = r_objSW.DefField("EODStart").Value
            r_objSW.DefField("EODNumber").Changed = True
        End If


        ' UseFedExLarge and UseFedExForm cannot both be 1. Setting one clears the other, and
        ' clearing either leaves the other as it is.
        If strColumnName = "USEFEDEXLARGE" Then
            If r_objSW.DefField("UseFedExLarge").Value = 1 Then
                r_objSW.DefField("UseFedExForm").Value = 0
                r_objSW.DefField("UseFedExForm").Changed = True
            End If
        End If

        If strColumnName = "USEFEDEXFORM" Then
            If r_objSW.DefField("UseFedExForm").Value = 1 Then
                r_objSW.DefField("UseFedExLarge").Value = 0
                r_objSW.DefField("UseFedExLarge").Changed = True
            End If
        End If


        If v_blnFromFullCompanyScreen Then

            ' Only rows with Template <> 0 are updated. The two statements use IN and NOT IN on
            ' the same mode list, so each matching row gets exactly one of the two emergency
            ' numbers. A row with a NULL ModeID matches neither statement and is left unchanged.
            If bolCheckAll Then
                'now copy everything that needs to get copied from company to outstanding shipments
                'doesn't use all shipments - also uses the Template field which is not used on the screen - so use this in the WHERE clause for now

                l_strSQL = "UPDATE Shipments SET EmergencyNum = '" & ApConv(r_objSW.DefField("EmergencyNum").Value & "") & "', AirPortDep = '" & ApConv(r_objSW.DefField("LoadStation").Value & "") & "' " & _
                            "WHERE CompanyID = '" & ApConv(Sys.objSecurity.CompanyID) & "' AND Template <> 0 AND ModeID NOT IN (6,7,8,9,14,16,17,305)"
                Sys.objCommonDB.ExecuteSQL(l_strSQL)

                ' The listed ModeIDs take UPSEmergencyNum instead of EmergencyNum. Both statements
                ' copy LoadStation into AirPortDep.
                l_strSQL = "UPDATE Shipments SET EmergencyNum = '" & ApConv(r_objSW.DefField("UPSEmergencyNum").Value & "") & "', AirPortDep = '" & ApConv(r_objSW.DefField("LoadStation").Value & "") & "' " & _
                            "WHERE CompanyID = '" & ApConv(Sys.objSecurity.CompanyID) & "' AND Template <> 0 AND ModeID IN (6,7,8,9,14,16,17,305)"
                Sys.objCommonDB.ExecuteSQL(l_strSQL)
            End If
        End If

    End Function


    Private Function DepartmentValidate(Sys As clsSystem, bolCheckAll As Boolean, strColumnName As String, _
                                        r_objSW As clsSW) As Boolean
        Dim l_strSQL As String
        Dim l_ObjArraySet As Arrayset = Nothing

        DepartmentValidate = True

        ' Same EOD range rule as for companies: the end is the start plus 99, and the current
        ' number resets to the start.
        If strColumnName = "EODSTART" Then
            r_objSW.DefField("EODend").Value = r_objSW.DefField("EODStart").Value + 99
            r_objSW.DefField("EODend").Changed = True
            r_objSW.DefField("EODNumber").Value = r_objSW.DefField("EODStart").Value
            r_objSW.DefField("EODNumber").Changed = True
        End If

        If bolCheckAll Then
            'If this is a new Department that is not Inactive AND it is not a department that already exists AND the number of active departments
            'that exist + 1 is greater than the number of departments for this company
            'Then do not let them save the record
            l_strSQL = "SELECT Count(*) As CountOfDep FROM Departments " & _
                    "WHERE CompanyID = '" & ApConv(Sys.objSecurity.CompanyID) & "' AND " & _
                    "Department = '" & ApConv(r_objSW.DefField("Department").Value & "") & "' AND Inactive = 0"

            If Sys.objCommonDB.OpenArraySet(l_strSQL, l_ObjArraySet) Then
                ' The limit applies only when no active department with this name exists for the
                ' company. Re-saving an existing department is always allowed.
                If l_ObjArraySet.DefField("CountofDep").Value(-1) = 0 Then
                    'this department does not already exist - so see if they are within their limit
                    l_strSQL = "SELECT Count(*) As CountOfDep FROM Departments " & _
                            "WHERE CompanyID = '" & ApConv(Sys.objSecurity.CompanyID) & "' AND Inactive = 0"

                    If Sys.objCommonDB.OpenArraySet(l_strSQL, l_ObjArraySet) Then
                        ' A department setting of 0 is treated as a limit of 1. With a limit of 3
                        ' and 3 active departments, 3 + 1 > 3, so the save is refused. Saving
                        ' under an active name that already exists never reaches this check.
                        If l_ObjArraySet.DefField("CountofDep").Value(-1) + 1 > IIf(Sys.g_intDepartments = 0, 1, Sys.g_intDepartments) Then
                            DepartmentValidate = False
                            MyMsgBox("You have exceeded the Number of allowable departments for your company! Please call the Dangerous Goods Council for more departments!")
                        End If
                    End If
                End If
            End If
        End If

    End Function

    Private Sub DefaultRegression(Sys As clsSystem, ByRef r_objSW As clsSW)
        Dim l_ObjArraySet As Arrayset = Nothing
        Dim l_strSQL As String

        ' Defaults come from the HazMat table in the Haz database and apply only once a HazMatID
        ' is chosen. If no row is found, the screen fields are left as they are.
        If r_objSW.DefField("HazMatID").Value > 0 Then
            l_strSQL = "SELECT DefaultMode, DefaultInner, DefaultOuter FROM HazMat " & _
                       "WHERE RegType = " & CLng(r_objSW.DefField("RegType").Value) & " AND HazmatID = " & CLng(r_objSW.DefField("HazMatID").Value)

            If Sys.objHazCommonDB.OpenArraySet(l_strSQL, l_ObjArraySet) Then
                With l_ObjArraySet
                    If Not .IsEmptySet Then
                        'set the first three Shipment Package fields (Chemical does not have these)
                        r_objSW.DefField("ModeID").Value = .DefField("DefaultMode").Value(-1)
                        r_objSW.DefField("ModeID").Changed = True
                        r_objSW.DefField("InnerPackaging_RowID").Value = .DefField("DefaultInner").Value(-1)
                        r_objSW.DefField("InnerPackaging_RowID").Changed = True
                        r_objSW.DefField("OuterPackID").Value = .DefField("DefaultOuter").Value(-1)
                        r_objSW.DefField("OuterPackID").Changed = True
                    End If
                End With
            End If
        End If

    End Sub


    Private Sub DefaultDepartments(ByVal Sys As clsSystem, ByRef r_objSW As clsSW)
        'first look in the Company Table and see if the correct fields exist in there for defaulting
        'this function will take advantage of the fact that the field (mostly) have the same name between company and the actual table
        Dim l_ObjArraySet As Arrayset, l_strSQL As String
        Dim iFrom As Integer, iTo As Integer, l_intArrayCount As Integer, l_intFieldCount As Integer
        l_ObjArraySet = Nothing

        l_strSQL = "SELECT * FROM Company WHERE CompanyID = '" & ApConv(Sys.objSecurity.CompanyID) & "'"
        If Sys.objCommonDB.OpenArraySet(l_strSQL, l_ObjArraySet) Then
            With l_ObjArraySet
                If Not .IsEmptySet Then
                    'now loop thru the fields of the Default Dept screen and default in the appropriate fields
                    l_intArrayCount = r_objSW.Fields.Count
                    For iFrom = 1 To l_intArrayCount
                        'load the To field array array
                        'OK - company has one less field that DummyPackage because of the Key fields that are assigned during addnew
                        'so don't check for companyid and dept so one less array element
                        'Loop thru the dummypackage fields and see if it that fieldname exists in the company array
                        '       if it does set the dummypackage value to the same value as the company
                        l_intFieldCount = .Fields.Count
                        For iTo = 1 To l_intFieldCount
                            ' InStr searches the whole pipe list, so any name found inside the
                            ' list text is skipped, not only exact entries. This keeps the
                            ' company's key and EOD numbering fields from being copied onto the
                            ' new department.
                            If InStr("COMPANYID|DEPARTMENT|EODSTART|EODEND|EODSTART2|EODEND2|EODNUMBER", UCase(.Fields(iTo).Name)) = 0 Then
                                'this field does not equal the bypass fields then
                                If UCase(.Fields(iTo).Name) = UCase(r_objSW.DefField(iFrom).Name) Then
                                    'then we have a match so set the dummypackage field value to the same as the package dummy value
                                    r_objSW.DefField(iFrom).Value = .Fields(iTo).Value
                                    r_objSW.DefField(iFrom).Changed = True
                                    ' This leaves only the inner loop, so the first company column
                                    ' whose name matches wins, and the outer loop goes on to the
                                    ' next screen field.
                                    Exit For    'move on to the next DummyPackage field
                                End If
                            End If
                        Next iTo
                    Next iFrom
                End If

            End With

        End If

    End Sub


    Private Function EmployeeValidate(Sys As clsSystem, r_objSW As clsSW, v_blnCheckAll As Boolean) As Boolean

        EmployeeValidate = True

        If v_blnCheckAll Then
            ' Field2 is trimmed and Field3 is not, so "Ann " and "Lee" give "Ann Lee".
            r_objSW.DefField("FullName").Value = Trim(r_objSW.DefField("Field2").Value) & " " & r_objSW.DefField("Field3").Value
            r_objSW.DefField("FullName").Changed = True
            ' A blank department defaults to the logged-in user's department, but only when
            ' departments are enabled.
            If Sys.g_intDepartments > 0 Then
                If Len(Trim(r_objSW.DefField("Department").Value)) = 0 Then
                    r_objSW.DefField("Department").Value = Sys.objSecurity.Department
                    r_objSW.DefField("Department").Changed = True
                End If
            End If
        End If

    End Function


    Private Function GetModes(Sys As clsSystem) As String
        'build the where clause for the modes
        'for each mode type if we just allow for some modes then put the or at the end
        'if all the modes for a mode type is allowable then put the entire mode type
        'in parent
        GetModes = ""

        'Regs/Activities are FedEx Only if a Standalone FedEx user or just check the Common Reg (activities is checked based on Regs enabled)
        If Not Sys.g_blnUPSOnly Or Not Sys.g_blnFedEx Or Not Sys.g_blnAirborne Or Not Sys.g_blnCommon Then
            'they don't get all the modes so las tile down the modes as approp
            'all of the ORs will then be in parent else this will return nothing
            If Sys.g_blnUPSOnly Then
                ' With the TALVEDEX flag, UPS-only users get ModeNum 6 alone instead of the full
                ' UPS set.
                If Sys.objSecurity.Flags = "TALVEDEX" Then
                    GetModes = GetModes & "Modes.ModeNum = 6 OR "
                Else
                    GetModes = GetModes & "Modes.ModeNum = 6 OR Modes.ModeNum = 7 or Modes.ModeID = 304 OR Modes.ModeID = 305 OR "
                End If
            End If
            If Sys.g_blnFedEx Then GetModes = GetModes & "Modes.ModeNum = 8 OR Modes.ModeID = 12 OR "
            If Sys.g_blnAirborne Then GetModes = GetModes & "Modes.ModeID = 11 OR Modes.ModeID = 13 OR Modes.ModeID = 207 OR "
            If Sys.g_blnCommon Then GetModes = GetModes & "Modes.ModeNum = 1 OR (Modes.ModeNum = 2 AND Modes.ModeID <> 11 AND Modes.ModeID <> 13 AND Modes.ModeID <> 207 AND Modes.ModeID <> 12) OR " & _
                                                          "Modes.ModeNum = 3 OR Modes.ModeNum = 4 OR Modes.ModeNum = 5 OR Modes.ModeNum = 9 OR "
            If Len(Trim(GetModes)) > 0 Then
                ' Removes the trailing " OR " (4 characters) and wraps the rest in parentheses, so
                ' the caller can AND it into a where clause. If no flag added a term, the result
                ' stays empty and no mode filter is applied.
                GetModes = Left(GetModes, Len(GetModes) - 4)
                GetModes = "(" & GetModes & ")"
            End If
        Else
            If Sys.g_strRegs = "F" AndAlso Sys.g_strSysType = "S" Then
                'they only have FedEx Standalone
                GetModes = "(Modes.ModeNum = 8 OR Modes.ModeID = 12)"

            ElseIf Sys.g_strRegs = "U" AndAlso Sys.g_strSysType = "S" Then
                'they only have UPS regs and standalone
                GetModes = "(Modes.ModeNum = 6 OR Modes.ModeNum = 7 OR Modes.ModeID = 304 OR Modes.ModeID = 305)"


            End If
        End If

    End Function


    Private Function OK2DeleteShipment(Sys As clsSystem, v_lngShipmentID As Long) As Boolean
        Dim l_objShipment As New clsShipment

        OK2DeleteShipment = True
        'First we need to see if the shipment has already been shipped out the door
        'because if it has we can't delete it
        With l_objShipment
            .Sys = Sys
            .ShipmentID = v_lngShipmentID
            .LoadShipment()

            ' Only a shipment logged to the manifest and not marked as a template is blocked.
            ' Templates can always be deleted.
            If .Log2Manifest And Not .Template Then
                MyMsgBox("This Material has already been shipped - Unable to Delete!")
                OK2DeleteShipment = False
            End If
        End With
    End Function

    Private Function OverPackValidate(ByRef Sys As clsSystem,  ByVal bolCheckAll As Boolean, ByVal strColumnName As String, ByRef r_objSW As clsSW) As Boolean

        Dim l_strSQL As String

        OverPackValidate = True

        ' Marking and count changes on the overpack are pushed to every package of this company
        ' and RegType that has this OverPackID.
        If bolCheckAll Then
            'update tag messages on each of the packages packed in the overpack (only changeable fields)
            l_strSQL = "UPDATE ShipPackage SET NumOverPacks = " & CLng(r_objSW.DefField("NumOverPacks").Value) & ", " & _
                        "OverPackMarkings = '" & ApConv(r_objSW.DefField("OverPackMarkings").Value & "") & "', OverPackQty = '" & _
                        GetOverPackQty(Sys, r_objSW.DefField("OverPackID").Value) & "' " & _
                        "WHERE RegType = " & CLng(r_objSW.DefField("RegType").Value) & " AND CompanyID = '" & ApConv(Sys.objSecurity.CompanyID) & "' AND " & _
                        "OverPackID = " & CLng(r_objSW.DefField("OverPackID").Value)

            Sys.objCommonDB.ExecuteSQL(l_strSQL)
        End If

    End Function


    Private Function ReportsValidate(ByRef Sys As clsSystem, ByVal v_blnCheckAll As Boolean, ByRef r_objSW As clsSW) As Boolean

        Dim l_strSQL As String
        Dim l_ObjArraySet As Arrayset = Nothing


        If v_blnCheckAll Then
            l_strSQL = "SELECT TopMargin, LeftMargin FROM Reports " & _
                    "WHERE CompanyID = '" & ApConv(r_objSW.DefField("CompanyID").Value & "") & "' AND " & _
                    "ReportName = '" & ApConv(r_objSW.DefField("reportName").Value & "") & "'"
            If Sys.objCommonDB.OpenArraySet(l_strSQL, l_ObjArraySet) Then
                If Not l_ObjArraySet.IsEmptySet Then
                    ' Moving the left margin shifts the right margin by the same amount the other
                    ' way. Stored left 0.5 and new left 0.75 give a right margin 0.25 smaller. The
                    ' stored values are read here, so this must run before the record is written.
                    ' Top and bottom follow the same rule.
                    r_objSW.DefField("RightMargin").Value = r_objSW.DefField("RightMargin").Value + (l_ObjArraySet.DefField("LeftMargin").Value(-1) - r_objSW.DefField("LeftMargin").Value)
                    r_objSW.DefField("RightMargin").Changed = True
                    r_objSW.DefField("BottomMargin").Value = r_objSW.DefField("BottomMargin").Value + (l_ObjArraySet.DefField("TopMargin").Value(-1) - r_objSW.DefField("TopMargin").Value)
                    r_objSW.DefField("BottomMargin").Changed = True
                End If


            End If
        End If


        ReportsValidate = True

    End Function


    Public Sub SWDefaultSearch(ByRef Sys As clsSystem, ByVal lngTableNumber As Long, ByRef arrSearch As Object)
        Dim iColumn As Integer, i As Integer

        'ALWAYS set the i to a case statement of UBound(arrSearch,1) otherwise you may not be able to check
        'that this array is defined yet (if you got here you are defining the array)

        Select Case lngTableNumber

            Case 22, 28, 35, 36, 77, 79, 121, 120, 134

                ' arrSearch can still be empty when a screen's search array is first set up.
                ' Column 0 holds the field name, and column 29 receives the where clause.
                If Not IsNothing(arrSearch) Then
                    'convert table name search to a number search
                    iColumn = UBound(arrSearch, 1)

                    For i = 0 To iColumn
                        If arrSearch(i, 0) = "DEPARTMENT" Then
                            arrSearch(i, 29) = "Departments.CompanyID = '" & ApConv(Sys.objSecurity.CompanyID) & "' AND " & _
                                                "Departments.InActive = 0"
                        ElseIf arrSearch(i, 0) = "CUSTOMERID" Then
                            arrSearch(i, 29) = "Customers.CompanyID = '" & ApConv(Sys.objSecurity.CompanyID) & "' AND " & _
                                                "Customers.InActive = 0"
                        End If
                    Next i
                End If

        End Select

    End Sub


    Private Sub SetLookups(ByVal Sys As clsSystem, v_lngTableNumber As Long, ByRef r_objSW As clsSW)
        'We want all searchs to filter based on active company - if this search and it is for an inactive record - too bad
        'They may have children from a previous time which can not easily be recalled without a wizard
        'It is too time consuming to allow for both the Parent and the Children to be viewed based on might be Inactive
        'based on a screen by screen navigation - The php application will need to list all of the inactive children
        'in a similar method to reinstating inactive employees
        Dim i As Integer, l_ObjArraySet As Object, l_intArrayCount As Integer

        Select Case v_lngTableNumber
            Case 4  'SecUsers
                r_objSW.DefField("Department").DefWhereClause = "Departments.CompanyID = '" & ApConv(Sys.objSecurity.CompanyID) & "' AND " & _
                                                                "Departments.InActive = 0"
                r_objSW.DefField("Department").Changed = True

            Case 5  'SeqNumbers
                r_objSW.DefField("Country").DefWhereClause = "Countries.CompanyID = '" & ApConv(Sys.objSecurity.CompanyID) & "'"
                r_objSW.DefField("Country").Changed = True

            Case 7, 54
                r_objSW.DefField("Country").DefWhereClause = "Countries.CompanyID = '" & ApConv(Sys.objSecurity.CompanyID) & "'"
                r_objSW.DefField("Country").Changed = True
                'this is one really cool piece of code - but frustration
                'You want to change fields not on the main screen into lookups because it is quicker
                'and you can give them more info to choose from (multiple fields) than just a text field
                'The current solution is to create a blank lookup table with a count of 1 row of insert
                'and with the each of the column ordinal set to the grid column order after sorting which does
                'not always match the screen, or field number as you saw above. So the r_objSW.params & the lookup
                'arraysets need to be prepared after sorting but before assignment.
                'The following script handles the r_objSW.params (REGTYPE), the deletions and updateds were
                'handled prior to this (there were removed columns on the screen
                l_ObjArraySet = r_objSW.DefField("DefaultMode").Lookup
                ' Each lookup is a 2-D array: (i, 0) holds the parameter column name and (i, 1)
                ' holds its value. The array has to be read, changed and assigned back, so the new
                ' value reaches the field.
                l_intArrayCount = UBound(l_ObjArraySet, 1)
                'need to find the REGTYPE column in the sorted arraysets (should be the 2nd column but this code doesn't always consider
                'deleted fields in the order fields in screen changes (6-4-07)
                For i = 0 To l_intArrayCount
                    If l_ObjArraySet(i, 0) = "REGTYPE" Then
                        l_ObjArraySet(i, 1) = 1
                        Exit For
                    End If
                Next i
                ' DefaultMode and DefaultModeIATA take the licence-based mode filter from
                ' GetModes. DefaultModeIMO and DefaultModeTDG get only their REGTYPE value.
                r_objSW.DefField("DefaultMode").Lookup = l_ObjArraySet
                r_objSW.DefField("DefaultMode").DefWhereClause = GetModes(Sys)
                r_objSW.DefField("DefaultMode").Changed = True

                l_ObjArraySet = r_objSW.DefField("DefaultModeIATA").Lookup
                l_intArrayCount = UBound(l_ObjArraySet, 1)
                For i = 0 To l_intArrayCount
                    If l_ObjArraySet(i, 0) = "REGTYPE" Then
                        l_ObjArraySet(i, 1) = 2
                        Exit For
                    End If
                Next i
                r_objSW.DefField("DefaultModeIATA").Lookup = l_ObjArraySet
                r_objSW.DefField("DefaultModeIATA").DefWhereClause = GetModes(Sys)
                r_objSW.DefField("DefaultModeIATA").Changed = True

                l_ObjArraySet = r_objSW.DefField("DefaultModeIMO").Lookup
                l_intArrayCount = UBound(l_ObjArraySet, 1)
                For i = 0 To l_intArrayCount
                    If l_ObjArraySet(i, 0) = "REGTYPE" Then
                        l_ObjArraySet(i, 1) = 3
                        Exit For
                    End If
                Next i
                r_objSW.DefField("DefaultModeIMO").Lookup = l_ObjArraySet
                r_objSW.DefField("DefaultModeIMO").Changed = True

                l_ObjArraySet = r_objSW.DefField("DefaultModeTDG").Lookup
                l_intArrayCount = UBound(l_ObjArraySet, 1)
                For i = 0 To l_intArrayCount
                    If l_ObjArraySet(i, 0) = "REGTYPE" Then
                        l_ObjArraySet(i, 1) = 4
                        Exit For
                    End If
                Next i
                r_objSW.DefField("DefaultModeTDG").Lookup = l_ObjArraySet
                r_objSW.DefField("DefaultModeTDG").Changed = True

                ' AM 4068
                l_ObjArraySet = r_objSW.DefField("CustomerID").Lookup
                l_intArrayCount = UBound(l_ObjArraySet, 1)

                For i = 0 To l_intArrayCount
                    If l_ObjArraySet(i, 0) = "INACTIVE" Then
                        l_ObjArraySet(i, 1) = 0
                        Exit For
                    End If
                Next i
                r_objSW.DefField("CustomerID").Lookup = l_ObjArraySet
                r_objSW.DefField("CustomerID").Changed = True
                ' END - AM 4068

            Case 8
                l_ObjArraySet = r_objSW.DefField("InnerPackID").Lookup
                l_intArrayCount = UBound(l_ObjArraySet, 1)
                For i = 0 To l_intArrayCount
                    If l_ObjArraySet(i, 0) = "REGTYPE" Then
                        ' RegType comes from the screen, so this has to run again when RegType
                        ' changes.
                        l_ObjArraySet(i, 1) = r_objSW.DefField("RegType").Value
                        Exit For
                    End If
                Next i
                r_objSW.DefField("InnerPackID").Lookup = l_ObjArraySet
                r_objSW.DefField("InnerPackID").Changed = True

            Case 22, 28, 35, 36, 77, 79, 120, 121, 134
                r_objSW.DefField("Department").DefWhereClause = "Departments.CompanyID = '" & ApConv(Sys.objSecurity.CompanyID) & "' AND " & _
                                                                "Departments.InActive = 0"
                r_objSW.DefField("Department").Changed = True

                r_objSW.DefField("ModeID").DefWhereClause = GetModes(Sys)
                r_objSW.DefField("ModeID").Changed = True

                ' AM 4068
                l_ObjArraySet = r_objSW.DefField("CustomerID").Lookup
                l_intArrayCount = UBound(l_ObjArraySet, 1)

                For i = 0 To l_intArrayCount
                    If l_ObjArraySet(i, 0) = "INACTIVE" Then
                        l_ObjArraySet(i, 1) = 0
                        Exit For
                    End If
                Next i
                r_objSW.DefField("CustomerID").Lookup = l_ObjArraySet
                r_objSW.DefField("CustomerID").Changed = True
                ' END - AM 4068

             Case 26, 41, 43, 75
                l_ObjArraySet = r_objSW.DefField("InnerPackaging_RowID").Lookup
                l_intArrayCount = UBound(l_ObjArraySet, 1)

                For i = 0 To l_intArrayCount
                    If l_ObjArraySet(i, 0) = "INACTIVE" Then
                        l_ObjArraySet(i, 1) = 0
                        Exit For
                    End If
                Next i
                r_objSW.DefField("InnerPackaging_RowID").Lookup = l_ObjArraySet
                r_objSW.DefField("InnerPackaging_RowID").Changed = True

            Case 25, 40, 44, 76 'Outerpackage on standalone
                l_ObjArraySet = r_objSW.DefField("OuterPackID").Lookup
                l_intArrayCount = UBound(l_ObjArraySet, 1)

                ' This loop has no Exit For, so every INACTIVE entry in the array is set to 0, not
                ' just the first.
                For i = 0 To l_intArrayCount
                    If l_ObjArraySet(i, 0) = "INACTIVE" Then
                        l_ObjArraySet(i, 1) = 0
                    End If
                Next i
                r_objSW.DefField("OuterPackID").Lookup = l_ObjArraySet
                r_objSW.DefField("OuterPackID").Changed = True

            Case 46 'HAZMAT
                l_ObjArraySet = r_objSW.DefField("HazMatID").Lookup
                l_intArrayCount = UBound(l_ObjArraySet, 1)
                For i = 0 To l_intArrayCount
                    If l_ObjArraySet(i, 0) = "REGTYPE" Then
                        l_ObjArraySet(i, 1) = r_objSW.DefField("RegType").Value
                        Exit For
                    End If
                Next i

                r_objSW.DefField("HazMatID").Lookup = l_ObjArraySet
                r_objSW.DefField("HazMatID").Changed = True

            Case 57
                l_ObjArraySet = r_objSW.DefField("OuterPackID").Lookup
                l_intArrayCount = UBound(l_ObjArraySet, 1)
                ' Every matching entry is set: inactive rows are excluded, the company is the
                ' logged-in one, and RegType follows the screen.
                For i = 0 To l_intArrayCount
                    If l_ObjArraySet(i, 0) = "INACTIVE" Then
                        l_ObjArraySet(i, 1) = 0
                    End If
                    If l_ObjArraySet(i, 0) = "COMPANYID" Then
                        l_ObjArraySet(i, 1) = Sys.objSecurity.CompanyID
                    End If

                    If l_ObjArraySet(i, 0) = "REGTYPE" Then
                        l_ObjArraySet(i, 1) = r_objSW.DefField("RegType").Value
                    End If

                Next i

                r_objSW.DefField("OuterPackID").Lookup = l_ObjArraySet
                r_objSW.DefField("OuterPackID").Changed = True

            Case 60
                r_objSW.DefField("Country").DefWhereClause = "Countries.CompanyID = '" & ApConv(Sys.objSecurity.CompanyID) & "'"
                r_objSW.DefField("Country").Changed = True

            Case 72
                l_ObjArraySet = r_objSW.DefField("Department").Lookup
                l_intArrayCount = UBound(l_ObjArraySet, 1)
                For i = 0 To l_intArrayCount
                    If l_ObjArraySet(i, 0) = "COMPANYID" Then
                        l_ObjArraySet(i, 1) = Sys.objSecurity.CompanyID
                    End If
                Next i

                r_objSW.DefField("Department").Lookup = l_ObjArraySet
                r_objSW.DefField("Department").Changed = True


        End Select

    End Sub


    Private Sub SetPackagingDefaults(ByVal Sys As clsSystem, ByRef r_objSW As clsSW)
        'now we need to Setup the Outer Packaging and Inner Packaging tables for the new company
        'They should be automatically setup with the Common regs or and FedEx or Standalone (if one was chosen from them)
        'based on SuppressUPS and SuppressFedEx flags
        Dim l_strSQL As String
        Dim l_ObjArraySet As Arrayset = Nothing
        Dim l_ObjArraySet2 As Arrayset = Nothing

        'Basically these tables are setup with a single row - #0 to allow for searching but NOT code
        'but not with a company ID so change all #0 Companys to the new CompanyID when a company is added. (including Sys.Regions Countries table)
        l_strSQL = "SELECT * FROM OuterPackaging WHERE CompanyID = '" & ApConv(Sys.objSecurity.CompanyID) & "'"
        ' Every OuterPackaging and InnerPackaging row of the logged-in company is copied, one row
        ' at a time, to the new company's CompanyID. This runs only when a company is added.
        If Sys.objCommonDB.OpenArraySet(l_strSQL, l_ObjArraySet) Then
            With l_ObjArraySet
                If Not .IsEmptySet Then
                    'Have them add to db here
                    While Not .EOF
                        .DefField("CompanyID").Value(-1) = r_objSW.DefField("CompanyID").Value
                        .AddToDB("")
                        .MoveNext()
                    End While
                End If
            End With
        End If

        l_strSQL = "SELECT * FROM InnerPackaging WHERE CompanyID = '" & ApConv(Sys.objSecurity.CompanyID) & "'"
        If Sys.objCommonDB.OpenArraySet(l_strSQL, l_ObjArraySet2) Then
            With l_ObjArraySet2
                If Not .IsEmptySet Then
                    While Not .EOF      'Do not need to update the seqvalue because it is a date stamp and not numeric so we could do a mass update instead of this way which is mass processing
                        .DefField("CompanyID").Value(-1) = r_objSW.DefField("CompanyID").Value
                        .AddToDB("")
                        .MoveNext()
                    End While
                End If
            End With
        End If

        ' Copies the logged-in company's country list to the new company in one statement.
        l_strSQL = "INSERT INTO Countries ( CompanyID, Country ) SELECT '" & _
                        ApConv(r_objSW.DefField("CompanyID").Value & "") & _
                        "', Countries.Country FROM Countries WHERE Countries.CompanyID = '" & ApConv(Sys.objSecurity.CompanyID) & "'"


        Sys.objCommonDB.ExecuteSQL(l_strSQL)

    End Sub


    Private Function ShipmentValidate(Sys As clsSystem, v_lngTableNumber As Long, ByRef r_objSW As clsSW) As Boolean
        Dim l_objShipment As New clsShipment
        Dim l_strMessage As String = ""

        ShipmentValidate = True

        'now need to update the PI count, package count on the current screen if on the Make Shipment Screen
        With r_objSW
            With l_objShipment
                .Sys = Sys
                .ShipmentID = r_objSW.DefField("ShipmentID").Value
                .LoadShipment()
                'need to set the new mode value because it is NOT set by the loadshipment function so we are using the old one
                .ModeID = r_objSW.DefField("ModeID").Value
                ' SaveShipment and ValidShipment run inside one transaction, so a shipment that
                ' fails validation is rolled back and nothing is kept. Any early exit between
                ' BeginTrans and the commit or rollback would leave the transaction open.
                Sys.objCommonDB.BeginTrans()

                'shipment is verified just like the mode (verify screen) in validshipment - no need to call validShipment
                'because shipment is extension of the shipment record - VERY IMPORTANT TO SET ModeID equal to screen before saving
                .SaveShipment()

                ' ValidShipment checks the shipment as stored, which is why it runs after
                ' SaveShipment and inside the same transaction. l_strMessage receives the reason
                ' shown to the user.
                If Not ValidShipment(Sys, r_objSW.DefField("ShipmentID").Value, l_strMessage, Nothing, True, 0, "", "", "", "", 0, "", False, "", 0) Then
                    Sys.objCommonDB.RollBack()
                    MyMsgBox(l_strMessage)
                    ShipmentValidate = False
                Else
                    Sys.objCommonDB.CommitTrans()

                    'load and set so immediately saved info on shipment screen is set
                    .LoadShipment()

                    'If we are saving from the first tab of the shipment
                    'screen, then we have to update the ValidShip and 
                    'InvalidShipReason fields that are not touched by the
                    'ScreenWizard (since this ScrrenWizard is only being
                    'used as a Header Bar)
                    If v_lngTableNumber = 22 Or v_lngTableNumber = 36 Or v_lngTableNumber = 79 Then
                        ' The shipment is reloaded after the commit so that ValidShip and
                        ' InvalidShipReason come from the saved record. The Boolean is stored on
                        ' the screen as 1 or 0.
                        r_objSW.DefField("ValidShip").Value = IIf(.ValidShip, 1, 0)
                        r_objSW.DefField("InvalidShipReason").Value = .InvalidShipReason
                    End If
                    l_objShipment = Nothing
                End If
            End With
        End With

    End Function

    Private Function PackageValidate(Sys As clsSystem, ByRef r_objSW As clsSW) As Boolean
        Dim l_objShipment As New clsShipment
        Dim l_objPackage As New clsPackage
        Dim l_strMessage As String = ""
        Dim l_strSQL As String
        Dim l_ObjArraySet As Arrayset = Nothing

        PackageValidate = True
        With r_objSW
            With l_objShipment
                .Sys = Sys
                .ShipmentID = r_objSW.DefField("ShipmentID").Value
                .LoadShipment()
            End With

            With l_objPackage   'here need to update the chemical record if the weight changes
                .Sys = Sys
                .Shipment = l_objShipment
                .PackageID = r_objSW.DefField("PackageID").Value
                .LoadPackage()

                .OuterQty = r_objSW.DefField("OuterQty").Value
                .OuterPackID = r_objSW.DefField("OuterPackID").Value
                .Weight = r_objSW.DefField("Weight").Value

            End With

            ' Chemicals, the package and the validation all share this transaction. A failed
            ' ValidShipment undoes the chemical saves as well as the package save.
            Sys.objCommonDB.BeginTrans()
            'translate the weight to the chemical table
            Dim l_objChemical As clsChemical
            l_strSQL = "SELECT ChemicalID FROM ShipChemical WHERE PackageID = " & CLng(r_objSW.DefField("PackageID").Value)

            If Sys.objCommonDB.OpenArraySet(l_strSQL, l_ObjArraySet) Then
                With l_ObjArraySet
                    If Not .IsEmptySet Then
                        .MoveFirst()
                        While Not .EOF
                            'need a new chemical for each chemical record so that a new screen object exists for the save 
                            l_objChemical = New clsChemical
                            With l_objChemical
                                .Sys = Sys
                                .Shipment = l_objShipment
                                .Package = l_objPackage
                                .ChemicalID = l_ObjArraySet.DefField("ChemicalID").Value(-1)
                                .LoadChemical()

                                'bring over the changes that are in the package workflow so application will not need to send these changed to db first
                                .OuterPackID = r_objSW.DefField("OuterPackID").Value
                                ' l_objPackage is the same object attached to every chemical, so
                                ' the screen weight is on it before each SaveChemical runs.
                                l_objPackage.Weight = r_objSW.DefField("Weight").Value
                                .SaveChemical()
                            End With
                            .MoveNext()
                        End While
                    End If
                End With
            End If

            ' The package is saved after its chemicals and before ValidShipment, so validation
            ' sees both.
            l_objPackage.SavePackage()

            If Not ValidShipment(Sys, .DefField("ShipmentID").Value, l_strMessage, Nothing, True, 0, "", "", "", "", 0, "", False, "", 0) Then
                Sys.objCommonDB.RollBack()
                MyMsgBox(l_strMessage)
                PackageValidate = False
            Else

                Sys.objCommonDB.CommitTrans()

                l_objPackage = Nothing

            End If
        End With

    End Function

    Private Function ChemicalValidate(ByVal Sys As clsSystem, ByRef r_objSW As clsSW) As Boolean
        Dim l_strMessage As String = ""
        Dim l_objShipment As New clsShipment
        Dim l_objPackage As New clsPackage
        Dim l_objChemical As New clsChemical

        ChemicalValidate = True
        With r_objSW
            With l_objShipment
                .Sys = Sys
                .ShipmentID = r_objSW.DefField("ShipmentID").Value
                .LoadShipment()
            End With

            With l_objPackage
                .Sys = Sys
                .Shipment = l_objShipment
                .PackageID = r_objSW.DefField("PackageID").Value
                .LoadPackage()
            End With

            With l_objChemical
                .Sys = Sys
                .Shipment = l_objShipment
                .Package = l_objPackage
                .ChemicalID = r_objSW.DefField("ChemicalID").Value
                .LoadChemical()

                'bring over the changes that are on the screen
                .HazmatID = r_objSW.DefField("HazMatID").Value
                .InnerQty = r_objSW.DefField("InnerQty").Value
                .Qty = r_objSW.DefField("Qty").Value
                .InnerPackaging_RowID = r_objSW.DefField("InnerPackaging_RowID").Value
                .UnitsAbbr = r_objSW.DefField("UnitsAbbr").Value
                .ExplosiveID = r_objSW.DefField("ExplosiveID").Value
                .ProperName = r_objSW.DefField("TechnicalName").Value
                .RQ = r_objSW.DefField("RQ").Value
                .HZones = r_objSW.DefField("HZones").Value

                ' The chemical save and the validation share one transaction, and a validation
                ' failure rolls the chemical back.
                Sys.objCommonDB.BeginTrans()
                .SaveChemical()

                If Not ValidShipment(Sys, r_objSW.DefField("ShipmentID").Value, l_strMessage, Nothing, True, 0, "", "", "", "", 0, "", False, "", 0) Then
                    Sys.objCommonDB.RollBack()
                    MyMsgBox(l_strMessage)
                    ChemicalValidate = False
                Else
                    Sys.objCommonDB.CommitTrans()

                    'when they save the Chemical Record set the ScreenWizard values that may have changed based on a change
                    'in grid values by other screen functions that are not mapped to the chemical screen so that the data
                    'on the screen will match
                    l_objShipment.ShipmentID = r_objSW.DefField("ShipmentID").Value
                    ' After the commit, shipment, package and chemical are reloaded so that the
                    ' derived values (TotalVolume, Labels, ShippingName, ProperName) match what
                    ' was saved. The screen's TechnicalName is then replaced by the stored
                    ' ProperName.
                    l_objShipment.LoadShipment()
                    l_objChemical.Shipment = l_objShipment
                    l_objPackage.PackageID = r_objSW.DefField("PackageID").Value
                    l_objPackage.LoadPackage()
                    l_objChemical.Package = l_objPackage
                    l_objChemical.ChemicalID = r_objSW.DefField("ChemicalID").Value     'don't think this is required
                    l_objChemical.LoadChemical()

                    With r_objSW
                        .DefField("TotalVolume").Value = l_objChemical.TotalVolume
                        .DefField("TotalVolume").Changed = True
                        .DefField("Labels").Value = l_objChemical.Labels
                        .DefField("Labels").Changed = True
                        .DefField("ShippingName").Value = l_objChemical.ShippingName
                        .DefField("ShippingName").Changed = True
                        .DefField("TechnicalName").Value = l_objChemical.ProperName
                        .DefField("TechnicalName").Changed = True
                    End With
                    l_objChemical = Nothing
                End If

            End With

        End With

    End Function

    Public Sub SWJustBeforeImportOfEachRecord(Sys As clsSystem, lngTableNumber As Long, r_objSW As clsSW, r_blnContinueWithImportOfThisRecord As Boolean)
        'whether the import should continue should be sent back with r_blnContinueWithImportOfThisRecord otherwise the screenwizard will not stop processing if this value changes
        Select Case lngTableNumber
            Case 5
                r_objSW.DefField("CompanyID").Value = Sys.objSecurity.CompanyID
                r_objSW.DefField("CompanyID").Changed = True

        End Select

    End Sub

    Public Sub SWLoadAfterInit(Sys As clsSystem, lngTableNumber As Long, r_objSW As clsSW)
        Select Case lngTableNumber
            Case 7      '- Company
                With r_objSW
                    ' Uninstalled is shown only to ADMIN and only when IsMasterPass allows it.
                    .DefField("Uninstalled").Visible = (Sys.objSecurity.UserID = "ADMIN") And IsMasterPass(Sys, True)
                    .DefField("Uninstalled").Changed = True

                    .DefField("UseOP950").Visible = (Sys.g_intDepartments > 0)
                    .DefField("UseOP950").Changed = True
                End With

            Case 11
                RegulationsLoadAfterInit(Sys, Sys.objSecurity, r_objSW)


            Case 25
                If r_objSW.DefField("RegType").Value = 4 Then
                    r_objSW.Title = "Shipment (Package) (TDG)"
                End If

            Case 26
                ' In VB, InStr returns 1 when the searched-for string is empty, so the Len check
                ' is what keeps a blank Flags value from matching. Because this is a substring
                ' test, any Flags value contained in "TALVEDEX|TALVEDEXAIR" also passes.
                If InStr("TALVEDEX|TALVEDEXAIR", Sys.objSecurity.Flags) > 0 And Len(Trim(Sys.objSecurity.Flags)) > 0 Then
                    r_objSW.DefField("ExplosiveID").Label = "Explosive ID/DOT-E"
                    r_objSW.DefField("ExplosiveID").Changed = True
                End If

                'REMO HZONES FIELD UNLESS FLAG RALTATIA
                r_objSW.DefField("HZones").Visible = (Sys.objSecurity.Flags = "RALTATIA")
                r_objSW.DefField("HZones").Changed = True

                'Need to hide the Shipment Button to Return to Shipment Screen - this should be set to False in CoHazShipper when the GoButton is pressed
                r_objSW.DefField("cmdShipment").Visible = False
                r_objSW.DefField("cmdShipment").Changed = True
                If r_objSW.DefField("RegType").Value = 4 Then
                    r_objSW.Title = "Shipment (Chemical) (TDG)"
                End If

            Case 28, 35, 79
                ' Department is shown only when the company has more than one department.
                r_objSW.DefField("Department").Visible = (Sys.g_intDepartments > 1)
                r_objSW.DefField("Department").Changed = True

                'Need to hide the MSDS options that are in the ScreenWizardFull1 (Used in the Graphic Tab of the mini-screenwizard) but not from the ScreenWizardFull2 (Used by the CreateMSDS window)
            Case 22, 36
                ' The MSDS field and both of its buttons are enabled only when MSDS is licensed.
                r_objSW.DefField("MSDSFileName").Enabled = Sys.g_blnMSDS
                r_objSW.DefField("MSDSFileName").Changed = True
                r_objSW.DefField("cmdMSDSFileName").Enabled = Sys.g_blnMSDS
                r_objSW.DefField("cmdMSDSFileName").Changed = True
                r_objSW.DefField("cmdMSDSGo").Enabled = Sys.g_blnMSDS
                r_objSW.DefField("cmdMSDSGo").Changed = True

            Case 38, 39, 61
                'Need to hide the Shipment Button to Return to Shipment Screen - this should be set to False in CoHazShipper when the GoButton is pressed
                r_objSW.DefField("cmdShipment").Visible = False
                r_objSW.DefField("cmdShipment").Changed = True

            Case 15, 34, 74
                'The following are consolidated with the old and new passwords after a database upgrade
                r_objSW.DefField("Activity").Visible = Sys.objSecurity.Password = "<ACTIVITY_PASSWORD_1>" Or Sys.objSecurity.Password = "<ACTIVITY_PASSWORD_2>"
                r_objSW.DefField("Activity").Changed = True

        End Select


    End Sub

    Public Sub SWLoad(ByVal Sys As clsSystem, ByVal v_lngTableNumber As Long, _
                      ByVal r_objNewDefaults As DefFields, _
                      ByRef r_WhereClause As String, ByVal r_Title As String)
        Select Case v_lngTableNumber
            Case 134
                ' Limits the grid to shipments whose ShipDate is at most 2 days before today and
                ' that have at least one package row. A shipment dated 3 days ago gives DateDiff
                ' 3, which is more than 2, so it is left out. DateDiff takes a bare day keyword on
                ' SQL Server and the quoted 'd' form on the other database type, so the interval
                ' text must follow Sys.DBType.
                r_WhereClause = r_WhereClause & " AND DateDiff(" & IIf(Sys.DBType = CommonSystem.clsSystem.DBTypeType.SQLServer, "day", "'d'") & ", Shipments.ShipDate, " & SQLDate(Sys.DBType, Now, Nothing) & ") <= 2 And (Select Count(*) FROM ShipPackage WHERE ShipPackage.ShipmentID = Shipments.ShipmentID) > 0"
        End Select
    End Sub
    Private Sub UpdateAllSamePI(ByRef Sys As clsSystem, r_objSW As clsSW)
        Dim lstrSQL As String

        ' Every IATARegs row with this CodeID gets the same state and operator variations, but
        ' only after the user answers Yes.
        If MsgBox("Update all PI With SAME Operation And State Variations!", MsgBoxStyle.YesNo, "Haz-Shipper") = MsgBoxResult.Yes Then
            lstrSQL = "UPDATE IATARegs Set StateVar = '" & ApConv(r_objSW.DefField("StateVar").Value & "") & "', " & _
                    "OperatorVar = '" & ApConv(r_objSW.DefField("OperatorVar").Value & "") & "' " & _
                    "WHERE CodeID = '" & ApConv(r_objSW.DefField("CodeID").Value & "") & "'"

            Sys.objHazCommonDB.ExecuteSQL(lstrSQL)
        End If

    End Sub
    Private Function ZipValidate(ByRef Sys As clsSystem, _
                           ByVal l_objCommonDB As clsCommonDBLayer, _
                           ByRef r_objSW As clsSW, _
                           ByVal v_blnCheckAll As Boolean, _
                           ByVal v_strColumnName As String) As Boolean

        Dim j As Integer, iFields As Integer
        Dim l_strCity As String, l_strState As String, l_strCountry As String, l_strPostalCode As String = ""

        ZipValidate = True
        l_strCity = ""
        l_strState = ""
        l_strCountry = ""


        If v_strColumnName = "ZIP" Or v_strColumnName = "POSTALCODE" Or v_strColumnName = "ZIPCODE" Then
            iFields = r_objSW.Fields.Count

            ' If the screen has more than one postal field, the last one in field order wins.
            For j = 1 To iFields
                Select Case r_objSW.DefField(j).Name

                    Case "ZIP", "POSTALCODE"
                        l_strPostalCode = r_objSW.DefField(j).Value

                    Case "ZIPCODE"

                        l_strPostalCode = r_objSW.DefField(j).Value


                    Case Else
                End Select
            Next j

            ' A blank postal code is never looked up. CITY, STATE and COUNTRY are filled only if
            ' those fields exist on the screen and ZipFind finds the code.
            If Len(Trim(l_strPostalCode)) > 0 Then
                If ZipFind(Sys, l_objCommonDB, l_strPostalCode, l_strCity, l_strState, l_strCountry) Then
                    'we found a city and state so lets set them in the appropriate fields that exists on the current screenwizard in order (but may not in the order through j) 
                    For j = 1 To iFields
                        Select Case r_objSW.DefField(j).Name
                            Case "CITY"

                                r_objSW.DefField(j).Value = l_strCity
                                r_objSW.DefField(j).Changed = True

                            Case "STATE"

                                r_objSW.DefField(j).Value = l_strState
                                r_objSW.DefField(j).Changed = True

                            Case "COUNTRY"

                                r_objSW.DefField(j).Value = l_strCountry
                                r_objSW.DefField(j).Changed = True


                        End Select
                    Next j
                End If
            End If
        End If

        ' This always returns True, even when the postal code is not found.
        ZipValidate = True

    End Function

    Public Sub SWButtonClick(Sys As clsSystem, lngTableNumber As Long, strColumnName As String, _
                                    r_objSW As clsSW, ByRef r_strWhereClause As String, _
                                    ByRef r_varTag As Object, Optional ByVal r_objRefModal As Form = Nothing, Optional ByRef r_blnRefresh As Boolean = False)

        Dim l_strBrowseFile As String

        Select Case lngTableNumber
            Case 7
                If strColumnName = "CMDREPLACECOMPANYID" Then
                    ' The new ID is upper-cased and cut to 50 characters. A blank ID, or one equal
                    ' to the current company ID, is refused.
                    l_strBrowseFile = Left(UCase(InputBox("Enter the New Company ID?", "Haz-Shipper Maintenance", "", -1, -1)), 50)
                    If Len(Trim(l_strBrowseFile)) > 0 And l_strBrowseFile <> Sys.objSecurity.CompanyID Then
                        ReplaceCompanyID(Sys, l_strBrowseFile)

                        MsgBox("Update Complete!", , "Haz-Shipper Maintenance")

                    Else
                        MsgBox("Invalid Company ID!!", , "Haz-Shipper Maintenance")
                    End If
                End If

            Case 13
                Select Case strColumnName
                    Case "CMDFORBIDDEN"
                        ShowForbiddenMaterials(Sys, r_objSW)
                End Select

            Case 22, 28, 35, 36, 77, 79, 120
                Select Case strColumnName
                    Case "CMDSHIPMENT"
                        ShowShipment(0, r_objSW.DefField("ShipmentID").Value, 0, False)
                    Case "CMDMSDSFILENAME"
                        GetMSDSFileName(r_objRefModal, r_objSW)
                    Case "CMDMSDSGO"
                        DisplayMSDS(r_objSW.DefField("MSDSFileName").Value)
                End Select


            Case 26, 41, 75
                If strColumnName = "CMDEXPLOSIVE" Then
                    ShowExplosive(Sys, r_objSW)
                ElseIf strColumnName = "CMDHAZMATID" Then
                    GetHazMatID(Sys, lngTableNumber, r_objSW)
                End If

            Case 69, 71
                If strColumnName = "CMDPRINT" Then
                    ShowUPSDaily(Sys, r_varTag, "", False)

                ElseIf strColumnName = "CMDCANCEL" Then
                    CancelShipment(Sys, r_objSW, r_blnRefresh)
                End If

            Case 37 'OperStateVars
                If strColumnName = "CMDOPERVARS" Then
                    ShowOperVars(Sys, r_objSW)
                ElseIf strColumnName = "CMDSTATEVARS" Then
                    ShowStateVars(Sys, r_objSW)
                ElseIf strColumnName = "CMDUPDATE" Then
                    UpdateAllSamePI(Sys, r_objSW)
                End If

            Case 42
                If strColumnName = "CMDHAZMAT" Then
                    ShowHazMat(Sys, r_objSW)
                End If

            Case 50
                If strColumnName = "CMDPRINTNOTOC" Then
                    ShowNOTOC(Sys, r_objSW)
                End If

            Case 57    'HazPack
                ShowOverpack(Sys, r_objSW)

            Case 58, 59 'HazmatOnly
                Select Case strColumnName
                    Case "CMDMSDSFILENAME"
                        GetMSDSFileName(r_objRefModal, r_objSW)
                    Case "CMDHAZMATID"
                        GetMSDSHazmatID(Sys, lngTableNumber, r_objSW)
                    Case "CMDMSDSGO"
                        DisplayMSDS(r_objSW.DefField("MSDSFileName").Value)
                End Select

            Case 73 'ERG
                Select Case strColumnName
                    Case "CMDERG"
                        ShowERGCode(Sys, r_objSW.DefField("ERGNum").Value)
                End Select

            Case 83
                If strColumnName = "CMDREPLICATE" Then
                    ReplicateIMORegs(Sys, r_objSW)
                    ' r_blnRefresh tells the caller to reload after replicating.
                    r_blnRefresh = True
                End If

            Case 92
                If strColumnName = "CMDPRINT" Then
                    r_varTag = RunReport(Sys, "Airborne", "Airborne Form", "Airborne Form", "", _
                                                                    "PRINTPAPERWORK.SHIPMENTID = " & CLng(r_objSW.DefField("ShipmentID").Value), _
                                                                        "", "N", "N", "", "", False, False, "", r_objSW.DefField("ShipmentID").Value, 0, 0, 0, "")
                End If

            Case 114
                If strColumnName = "CMDREPLICATE" Then
                    ReplicateCFRRegs(Sys, r_objSW)
                    r_blnRefresh = True
                End If

        End Select

    End Sub


    Public Sub SWJustAfterSave(Sys As clsSystem, lngTableNumber As Long, r_objSW As clsSW, strActivity As String)
        Select Case lngTableNumber
            Case 7
                If strActivity = "ADD" Then
                    ' Packaging and country rows are copied only when a company is added. Editing
                    ' an existing company leaves them unchanged.
                    SetPackagingDefaults(Sys, r_objSW)
                End If

                'It may allow users to see forms now that are not setup so they may get errors from this save so set the config
                Sys.LoadHazCompanyConfiguration()

            Case 15, 34, 74
                Add2ActivityTable(Sys, lngTableNumber, r_objSW.DefField("RegType").Value, r_objSW.DefField("HazMatID").Value, strActivity)

                r_objSW.DefField("Activity").Value = True
                r_objSW.DefField("Activity").Changed = True
        End Select

    End Sub

    Public Sub Add2ActivityTable(Sys As clsSystem, lngTableNumber As Long, v_intRegType As Integer, v_lngHazMatID As Long, strActivity As String)
        Dim l_strSQL As String, l_arrColumns As Object
        Dim l_ObjArraySet1 As Arrayset = Nothing
        Dim l_ObjArraySet2 As Arrayset = Nothing
        Dim l_strComputer As String


        ' ReDim (3, 1) makes 4 rows of 2 columns. Column 0 is the target column name and column 1
        ' is a ready-made SQL literal, so text values carry their own quotes.
        ReDim l_arrColumns(3, 1)
        l_arrColumns(0, 0) = "ACTIVITYDATE"
        l_arrColumns(0, 1) = SQLDate(Sys.DBType, Now, Now)
        l_arrColumns(1, 0) = "ACTIVITYTYPE"
        l_arrColumns(1, 1) = "'" & ApConv(strActivity & "") & "'"
        l_arrColumns(2, 0) = "ACTUSER"
        l_arrColumns(2, 1) = "'" & ApConv(Sys.objSecurity.UserID & "") & "'"
        l_strComputer = UCase(System.Environment.MachineName)
        l_arrColumns(3, 0) = "COMPUTERNAME"
        l_arrColumns(3, 1) = "'" & UCase(StripOutExtraChars(l_strComputer)) & "'"

        ' If the HazMat row is not found, l_ObjArraySet1 is empty when it reaches GetSameSQL.
        l_strSQL = "SELECT * FROM Hazmat WHERE RegType = " & v_intRegType & " AND HazmatID = " & v_lngHazMatID
        Sys.objHazCommonDB.OpenArraySet(l_strSQL, l_ObjArraySet1)

        'this is a little different because we are not going into l_objHazmat (Hazmat Class and not recordset) and l_ObjArraySet1
        'contains the values for a base record - all of which will be copied to the form from the Record (Classwise)
        'So we want an empty recordset for the activity file so that the check for a log2master will be valid - handled in sql
        l_strSQL = "SELECT * FROM HazmatActivity WHERE HazmatID = 999999"
        ' Only the column layout of HazmatActivity is needed here. The HazmatID filter is expected
        ' to return no rows.
        Sys.objHazCommonDB.OpenArraySet(l_strSQL, l_ObjArraySet2)
        l_strSQL = GetSameSQL(Sys, l_ObjArraySet1, l_ObjArraySet2, "HazmatActivity", l_arrColumns, "")

        Sys.objHazCommonDB.ExecuteSQL(l_strSQL)


    End Sub


    Public Sub SWJustBeforeDelete(Sys As clsSystem, lngTableNumber As Long, strFieldKey As Object, strKey As String, ByRef bolOK2Delete As Boolean)

        Dim l_strSQL As String
        Dim l_ObjArraySet1 As Arrayset = Nothing
        Dim l_ObjArraySet2 As Arrayset = Nothing
        Dim l_ObjArraySet3 As Arrayset = Nothing

        Select Case lngTableNumber
            Case 4  '- User
                l_strSQL = "SELECT Field4 FROM SecUsers WHERE " & strFieldKey & " = '" & ApConv(strKey) & "'"
                If Sys.objCommonDB.OpenArraySet(l_strSQL, l_ObjArraySet1) Then
                    If Not l_ObjArraySet1.IsEmptySet Then

                        ' Field4 is passed through xx_uncrypt before it is compared with
                        ' Shipments.EmployeeID. A user referenced by any shipment cannot be
                        ' deleted. If no SecUsers row is found, bolOK2Delete is left as it was.
                        l_strSQL = "SELECT Count(*) As CountOfShipments FROM Shipments WHERE EmployeeID = '" & ApConv(xx_uncrypt(l_ObjArraySet1.DefField("Field4").Value(-1))) & "'"
                        If Sys.objCommonDB.OpenArraySet(l_strSQL, l_ObjArraySet2) Then
                            If Not l_ObjArraySet2.IsEmptySet Then
                                bolOK2Delete = (l_ObjArraySet2.DefField("CountOfShipments").Value(-1) = 0)
                                If Not bolOK2Delete Then
                                    MsgBox("User is attached to a Shipment.  Unable to delete!", MsgBoxStyle.Exclamation, "Haz-Shipper")
                                End If
                            End If
                        End If
                    End If
                End If

            Case 7
                'Need to delete the company record in the Outer and Inner Packaging Tables (Not in the Package Tables so need this to keep from being orphaned)
                'Additional Deletes for the company Table may need to occur if additional company specific tables are identified
                l_strSQL = "DELETE FROM OuterPackaging WHERE CompanyID = '" & ApConv(strKey) & "'"
                ' Packaging rows are keyed only by CompanyID, so they are removed here for the
                ' company being deleted.
                Sys.objCommonDB.ExecuteSQL(l_strSQL)

                l_strSQL = "DELETE FROM InnerPackaging WHERE CompanyID = '" & ApConv(strKey) & "'"
                Sys.objCommonDB.ExecuteSQL(l_strSQL)

            Case 22, 28, 35, 36, 77, 79
                'This same code SHOULD BE ABLE TO delete the companies  and all the records associated with records
                'You cannot delete a company that has all inactive master file records (other than users)
                'and no active or inactive shipments - except for templates - can't get around this because templates
                'are part of the shipments table and screen
                If OK2DeleteShipment(Sys, strKey) Then
                    ' Child rows are removed only after OK2DeleteShipment allows it. strKey must
                    ' be numeric, or CLng raises an error.
                    l_strSQL = "DELETE FROM ShipPackage WHERE ShipmentID = " & CLng(strKey)
                    Sys.objCommonDB.ExecuteSQL(l_strSQL)
                    l_strSQL = "DELETE FROM ShipChemical WHERE ShipmentID = " & CLng(strKey)
                    Sys.objCommonDB.ExecuteSQL(l_strSQL)
                    l_strSQL = "DELETE FROM SpecialProvisions WHERE ShipmentID = " & CLng(strKey)
                    Sys.objCommonDB.ExecuteSQL(l_strSQL)
                    l_strSQL = "DELETE FROM ShipOverPack WHERE ShipmentID = " & CLng(strKey)
                    Sys.objCommonDB.ExecuteSQL(l_strSQL)
                Else
                    bolOK2Delete = False
                End If

            Case 25, 40, 76 'Package
                'We need to see if the package is part of a shipment - if it is then deleting this package may result in a
                'orphaned shipment record that would result in what the deleteshipment function was designed against. All passed
                'shipments need to be relieved of all of their packages. What a pain to have a SO-5001-004 - Final Cargo Only
                'but no ChemicalID Material
                'We need to call the other delete function to ensure a package is not orphaned
                l_strSQL = "SELECT ShipmentID FROM ShipPackage WHERE PackageID = " & CLng(strKey)
                ' A package that belongs to no shipment is not checked further, and its delete
                ' goes ahead.
                If Sys.objCommonDB.OpenArraySet(l_strSQL, l_ObjArraySet3) Then
                    If Not l_ObjArraySet3.IsEmptySet Then

                        If OK2DeleteShipment(Sys, l_ObjArraySet3.DefField("ShipmentID").Value(-1)) Then
                            l_strSQL = "DELETE FROM ShipChemical WHERE PackageID = " & CLng(strKey)
                            Sys.objCommonDB.ExecuteSQL(l_strSQL)
                            l_strSQL = "DELETE FROM SpecialProvisions WHERE PackageID = " & CLng(strKey)
                            Sys.objCommonDB.ExecuteSQL(l_strSQL)
                        Else
                            bolOK2Delete = False
                        End If
                    End If
                End If

            Case 26, 41, 75 'ChemicalID

                ' Chemicals are only checked against their shipment here; no child rows are
                ' deleted.
                l_strSQL = "SELECT ShipmentID FROM ShipChemical WHERE ChemicalID = " & CLng(strKey)
                If Sys.objCommonDB.OpenArraySet(l_strSQL, l_ObjArraySet3) Then
                    If Not l_ObjArraySet3.IsEmptySet Then
                        'Now check on the ability to delete the shipment
                        If Not OK2DeleteShipment(Sys, l_ObjArraySet3.DefField("ShipmentID").Value(-1)) Then
                            bolOK2Delete = False
                        End If
                    End If
                End If

            Case 57 'OverPackID
                ' Packages inside the overpack are released (OverPackID 0, not overpacked) so that
                ' none of them still points at the deleted overpack.
                l_strSQL = "UPDATE ShipPackage SET OverPackID = 0, OverPacked = 0 WHERE OverPackID = " & CLng(strKey)
                Sys.objCommonDB.ExecuteSQL(l_strSQL)

            Case 83 'IMORegs
                ' Detail rows live in the Haz database and are removed with their parent.
                l_strSQL = "DELETE FROM IMORegsDetail WHERE IMORegsID = " & CLng(strKey)
                Sys.objHazCommonDB.ExecuteSQL(l_strSQL)

            Case 114     'CFRRegs
                l_strSQL = "DELETE FROM CFRRegsDetail WHERE CFRRegsID = " & CLng(strKey)
                Sys.objHazCommonDB.ExecuteSQL(l_strSQL)

        End Select
    End Sub

    Public Sub SWBeforeNew(Sys As clsSystem, lngTableNumber As Long, r_objSW As clsSW)
        Select Case lngTableNumber
            Case 4  '- User
                ' CompanyID comes from the logged-in user. Field1 takes the next UserNbr sequence
                ' value, and Trim removes the leading space Str puts before a positive number
                ' (Str(42) gives " 42").
                r_objSW.DefField("CompanyID").Value = Sys.objSecurity.CompanyID
                r_objSW.DefField("CompanyID").Changed = True
                'This used to exist in ScreenWizardcode
                r_objSW.DefField("Field1").Value = Trim(Str(NewSeqID(Sys.objCommonDB, "SecUsers", "UserNbr", "SeqNumbers", "UserNbr", True)))
                r_objSW.DefField("Field1").Changed = True

            Case 42  '- Shipment (Shortened version of the Chemical Table)
                DefaultRegression(Sys, r_objSW)

            Case 60
                DefaultDepartments(Sys, r_objSW)

        End Select

    End Sub
    Public Sub SWReCalc(Sys As clsSystem, lngTableNumber As Long, bolCheckAll As Boolean, strColumnName As String, r_objSW As clsSW)

        'example of hiding a button or doing whatever if not checkall and a certain field had been changed

        If bolCheckAll Or strColumnName = "REGTYPE" Then 'had to add as an exception to get the calling program to switch between shipment and chemical fields
            ' Lookups are rebuilt on a full check and whenever RegType changes, because several
            ' lookup filters (table 8, table 46, table 57) take the current RegType.
            SetLookups(Sys, lngTableNumber, r_objSW)        'unless the regulati9on type is changed
        End If

        Select Case lngTableNumber
            Case 4  '- User
                'Eventually control visibility of all buttons or hide automatically if invisible to system somehow
                r_objSW.DefField("CMDUPLOADSIG").Visible = False
                r_objSW.DefField("CMDUPLOADSIG").Changed = True

                r_objSW.DefField("Department").Visible = (Sys.g_intDepartments > 0)
                r_objSW.DefField("Department").Changed = True
                r_objSW.DefField("AllDepartments").Visible = (Sys.g_intDepartments > 0)
                r_objSW.DefField("AllDepartments").Changed = True

            Case 7
                'Only allow to replace a company if in the Master DB (Haz-Shipper Master)
                'use a different hazshipper dox that shadows the Master db screen
                r_objSW.DefField("CMDREPLACECOMPANYID").Visible = IsMasterPass(Sys, False)
                r_objSW.DefField("CMDREPLACECOMPANYID").Changed = True
                'This was moved to HazShipper because of the poor performance of shared child calls to this function
                'Instead of calling the shared script from the dll to see if the User was in Master DB EACH TIME
                'only call this action ONE TIME and with this code everything will still work

                'Turn off ZIP field if they have a zipcode already (Standalone)
                'Make all of the existing companys the same zip code
                If Len(Trim(Sys.objSecurity.ZipCode)) > 0 Then
                    ' When a zip code is stored in security, the company zip is locked so that it
                    ' always matches that value.
                    r_objSW.DefField("Zip").Enabled = False
                    r_objSW.DefField("Zip").Label = "Zip/From Registration"
                    r_objSW.DefField("Zip").Changed = True
                End If


            Case 8  '- RegulationType
                If bolCheckAll Or strColumnName = "REGTYPE" Then
                    ' The inner packaging lookup is limited to the current RegType and rebuilt
                    ' when RegType changes.
                    r_objSW.DefField("RowID").DefWhereClause = "InnerPackageID.RegType = " & CLng(r_objSW.DefField("RegType").Value)
                    r_objSW.DefField("RowID").Changed = True
                End If

            Case 9  '- Chemical
                If Not bolCheckAll Then
                    If strColumnName = "DOTESPEC" Then
                        ' DOTESPEC and VRated lock each other: each one can be edited only while
                        ' the other is 0.
                        r_objSW.DefField("VRated").Enabled = (r_objSW.DefField("DOTESPEC").Value = 0)
                        r_objSW.DefField("VRated").Changed = True
                    End If
                    If strColumnName = "VRATED" Then
                        r_objSW.DefField("DOTESPEC").Enabled = (r_objSW.DefField("VRated").Value = 0)
                        r_objSW.DefField("DOTESPEC").Changed = True
                    End If
                Else
                    ' On a full check, both enable states are worked out from the current values.
                    r_objSW.DefField("VRated").Enabled = (r_objSW.DefField("DOTESPEC").Value = 0)
                    r_objSW.DefField("VRated").Changed = True
                    r_objSW.DefField("DOTESPEC").Enabled = (r_objSW.DefField("VRated").Value = 0)
                    r_objSW.DefField("DOTESPEC").Changed = True
                End If


            Case 11
                'Need to Hide the Descriptiuon HTML box
                r_objSW.DefField("DescriptionHTML").Visible = False
                r_objSW.DefField("DescriptionHTML").Changed = True

            Case 71
                r_objSW.DefField("cmdCancel").Enabled = True
                ' With FedEx XML on, a shipment whose CancelShipment is not 0 cannot be cancelled
                ' again.
                If Sys.Value("FEDEXXML") = "Y" And r_objSW.DefField("CancelShipment").Value <> 0 Then
                    r_objSW.DefField("cmdCancel").Enabled = False
                End If
                r_objSW.DefField("cmdCancel").Changed = True

        End Select

    End Sub


    Public Sub SWChangeMainGrid(ByRef Sys As clsSystem, ByVal v_lngTableNumber As Long, ByRef r_arrGridColumns As Object)
        Dim i As Integer, iColumn As Integer

        Select Case v_lngTableNumber
            'CHANGE THIS TO NEW SCHEME FOR CHANGING DEFAULT WHERE CLAUSES AS LISTED ON THE CHANGE MAIN GRID TABLE
            Case 28, 35, 77, 120, 134
                'arrgridcolumns is passed by reference so if the chage is done here and then just the upperbound check is done in the calling subthis will work 
                'column 2 is always the fieldname column of the main grid column array
                iColumn = UBound(r_arrGridColumns, 1)
                For i = 0 To iColumn
                    ' Department is not required on the main grid when the company has one
                    ' department or none.
                    If Sys.g_intDepartments <= 1 Then
                        If r_arrGridColumns(i, 2) = "DEPARTMENT" Then
                            'since this field is not shown when there is only 1 department then it is not required
                            r_arrGridColumns(i, 5) = 1

                        End If
                    End If
                Next i
        End Select

    End Sub


    Public Sub SWValidInput(Sys As clsSystem, lngTableNumber As Long, bolCheckAll As Boolean, strColumnName As String, ByRef r_objSW As clsSW, ByRef bolValid As Boolean)

        Select Case lngTableNumber
            'able to do code for each column because on main grids since that code is handled in the grid - validation - maxvalues etc
            'And at allmost all times what the other one is set to is a subset of the other condition - especially if maind also 1 So use else if
            Case 4  'SecUsers
                bolValid = EmployeeValidate(Sys, r_objSW, bolCheckAll)

            Case 5, 7  'ZipCode
                ' ZipValidate's result is not used, so bolValid keeps whatever value it had unless
                ' table 7 sets it.
                ZipValidate(Sys, Sys.objHazCommonDB, r_objSW, bolCheckAll, strColumnName)

                'Master DB Screen part
                If lngTableNumber = 7 Then bolValid = CompanyValidate(Sys, bolCheckAll, strColumnName, r_objSW, True)

            Case 9  'ValidRegsItem
                If bolCheckAll Then
                    'possibly fix this to be null if other than zero
                    If r_objSW.DefField("DOTESPEC").Value <> 0 And r_objSW.DefField("VRated").Value <> 0 Then
                        ' Both are re-enabled so the user can clear one of them before saving
                        ' again.
                        MyMsgBox("DOT-SP OR V Rated can be checked NOT both!")
                        r_objSW.DefField("DOTESPEC").Enabled = True
                        r_objSW.DefField("DOTESPEC").Changed = True
                        r_objSW.DefField("VRated").Enabled = True
                        r_objSW.DefField("VRated").Changed = True
                        bolValid = False
                        Exit Sub
                    End If
                End If

            Case 53, 54, 55, 56
                ' Passing False means these screens never push emergency numbers to outstanding
                ' shipments.
                bolValid = CompanyValidate(Sys, bolCheckAll, strColumnName, r_objSW, False)

                'we need to update the PI count, package count on the current screen if on the Make Shipment Screen
                'Also need to update the MSDS file if a change
            Case 22, 28, 35, 36, 77, 79
                ' Shipment validation runs only on a full check, because it saves and commits the
                ' shipment.
                If bolCheckAll Then bolValid = ShipmentValidate(Sys, lngTableNumber, r_objSW)

                Select Case lngTableNumber
                    Case 22, 36, 79
                        'WE NEED TO ALLOW FOR NO MSDS NAME (Correct) or a MSDS name that is blank AndOr KNOWN FOR CFRREGS
                        'test out here with known getting it back from cfrRegs and see if btter for all screens
                        If bolCheckAll Then
                            ' A blank MSDS filename is allowed. Dir returns an empty string when
                            ' the named file does not exist, and that case is refused.
                            If Len(Trim(r_objSW.DefField("MSDSFileName").Value)) > 0 And Len(Trim(Dir(r_objSW.DefField("MSDSFileName").Value, FileAttribute.Normal))) = 0 Then
                                MsgBox("MSDS Filename does not exist!  Please select another file!", MsgBoxStyle.Exclamation, "Haz-Shipper MSDS Error")
                                bolValid = False
                            End If
                        End If
                End Select

                'we need to update the PI count, package count on the current screen if on the Make Shipment Screen
            Case 25, 40, 76
                If bolCheckAll Then bolValid = PackageValidate(Sys, r_objSW)

                'we need to update the HazMatID (from the new upc field), PI count, package count, P/U count, Package Weight on the current screen if on the Make Shipment Screen
            Case 26, 41, 75
                If bolCheckAll Then bolValid = ChemicalValidate(Sys, r_objSW)

            Case 52
                bolValid = CertificationValidate(Sys, r_objSW, strColumnName)

            Case 57 'OVERPACK AND/or Onlypack
                bolValid = OverPackValidate(Sys, bolCheckAll, strColumnName, r_objSW)

            Case 60 'Department
                bolValid = DepartmentValidate(Sys, bolCheckAll, strColumnName, r_objSW)

            Case 61 'BasicDescription
                bolValid = BasicDescriptionValidate(Sys, bolCheckAll, r_objSW)

            Case 72 'REPORTS
                bolValid = ReportsValidate(Sys, bolCheckAll, r_objSW)

        End Select

    End Sub

    ''' <summary>
    ''' Returns True when the ship date is empty or no more than 2 days ago, or when IsMasterPass
    ''' allows it.
    ''' </summary>
    Public Function IsEditable(ByRef Sys As clsSystem, v_dteShipDate As DateTime) As Boolean
        Dim bolReturn As Boolean = False
        Dim l_bolFlag As Boolean

        'Based on several tests on a window by window basis we will allow Admin to determine if a record is editable
        l_bolFlag = True
        If Not IsEmptyDate(v_dteShipDate) Then
            ' Now is cut to a date string first, so the time of day is dropped and only whole
            ' calendar days count. Shipped Monday and checked Thursday gives 3 days, so the record
            ' is locked unless IsMasterPass allows it. An empty ship date is always editable.
            If DateDiff(DateInterval.Day, v_dteShipDate, CDate(Format(Now, "yyyy-MM-dd")), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) > 2 Then l_bolFlag = False
        End If

        ' IsMasterPass is called even when l_bolFlag is already True, because Or evaluates both
        ' sides.
        If l_bolFlag Or IsMasterPass(Sys, False) Then bolReturn = True

        Return bolReturn
    End Function


End Module
