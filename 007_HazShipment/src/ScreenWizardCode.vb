Option Compare Text

Imports CommonSystem
Imports CommonDBLayer
Imports TorviLin

''' <summary>
''' Hooks for the hazardous-shipping screens, called by a screen wizard with a table number. Each
''' public SW entry point branches on that number and applies per-table rules to the wizard object
''' r_objSW through DefField(name), flagging every change Changed = True so the screen shows it.
''' Field rules keep related options mutually exclusive or derived from each other, lookup filters
''' are limited to the logged-in company and the carriers enabled in Sys, and delete hooks either
''' remove dependent rows or cancel the delete. Shipment, package and chemical validation loads the
''' business objects, saves them inside a transaction, runs HazShipperCommon.ValidShipment on the
''' stored shipment, and then commits or rolls back. Option Compare Text makes the string
''' comparisons here case-insensitive, including the Select Case tests on column names and the InStr
''' searches.
''' </summary>
Public Module ScreenWizardCode
    Private Const pARRFIELD As Integer = 0
    Private Const pARRVALUE As Integer = 1
    Private Const pARRENABLED As Integer = 2
    Private Const pARRLOOKUP As Integer = 3
    Private Const pARRCHANGED As Integer = 4
    Private Const pARRCOLCOLOR As Integer = 5
    Private Const pARRSETFOCUS As Integer = 6
    Private Const pARRVISIBLE As Integer = 7

    Public g_lngHazMatID As Long
    Public g_lngShipmentID As Long
    Public g_strSpecialProvisions As String
    Public g_lngZipNum As Long

    ''' <summary>
    ''' Runs only on a full-record check for table 61, so per-field calls do nothing. It writes
    ''' straight to ShipChemical instead of to the screen fields. It returns True in every case, so
    ''' it never blocks the save.
    ''' </summary>
    Private Function BasicDescriptionValidate(ByRef Sys As clsSystem, ByVal v_blnCheckAll As Boolean, ByRef r_objSW As clsSW) As Boolean
        Dim l_blnValid As Boolean
        Dim l_rsChemical As Arrayset
        Dim l_strSQL As String

        l_blnValid = True
        If v_blnCheckAll Then
            ' CLng requires ChemicalID to convert to a number. The same converted ID keys both the
            ' read and the update.
            l_strSQL = "SELECT ShippingName, UPSName, DOTName FROM ShipChemical WHERE ChemicalID = " & CLng(r_objSW.DefField("ChemicalID").Value)
            If Sys.objCommonDB.OpenArraySet(l_strSQL, l_rsChemical) Then
                If Not l_rsChemical.IsEmptySet Then
                    ' ShippingNameAdd becomes the chemical's stored ShippingName followed by
                    ' Utility.AC of AddBasic, with the whole text passed through Utility.ApConv
                    ' before it is quoted. If no ShipChemical row matches, nothing is written.
                    l_strSQL = "UPDATE ShipChemical SET ShippingNameAdd = '" & Utility.ApConv(l_rsChemical.DefField("ShippingName").Value & Utility.AC(CStr(r_objSW.DefField("AddBasic").Value))) & "' " & _
                               "WHERE ChemicalID = " & CLng(r_objSW.DefField("ChemicalID").Value)
                    Sys.objCommonDB.ExecuteSQL(l_strSQL)
                End If
            End If
        End If
        Return l_blnValid
    End Function

    ''' <summary>
    ''' Keeps the five certification choices mutually exclusive: a specific ModeID, UPSAll,
    ''' UPSGround, UPSAir and RegAll. Selecting one clears the other four and flags each cleared
    ''' field Changed so the screen redraws it. Turning a choice off, or setting ModeID to zero,
    ''' changes nothing else, so all five can end up unset. It returns True in every case.
    ''' </summary>
    Private Function CertificationValidate(ByVal Sys As clsSystem, ByVal r_objSW As clsSW, ByVal strColumnName As String) As Boolean
        Dim l_blnValid As Boolean = True

        ' strColumnName is the name of the field just edited. Option Compare Text makes these
        ' matches case-insensitive.
        Select Case strColumnName
            Case "MODEID"
                ' Example: setting ModeID to 12 keeps ModeID at 12 and sets UPSAll, UPSGround,
                ' UPSAir and RegAll to False.
                If r_objSW.DefField("ModeID").Value > 0 Then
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
                ' Each flag branch below has the same shape: when its own flag becomes True,
                ' ModeID is reset to 0 and the three other flags are set to False.
                If r_objSW.DefField("UPSAll").Value Then
                    r_objSW.DefField("ModeID").Value = 0
                    r_objSW.DefField("ModeID").Changed = True
                    r_objSW.DefField("UPSGround").Value = False
                    r_objSW.DefField("UPSGround").Changed = True
                    r_objSW.DefField("UPSAir").Value = False
                    r_objSW.DefField("UPSAir").Changed = True
                    r_objSW.DefField("RegAll").Value = False
                    r_objSW.DefField("RegAll").Changed = True
                End If
            Case "UPSGROUND"
                If r_objSW.DefField("UPSGround").Value Then
                    r_objSW.DefField("ModeID").Value = 0
                    r_objSW.DefField("ModeID").Changed = True
                    r_objSW.DefField("UPSAll").Value = False
                    r_objSW.DefField("UPSAll").Changed = True
                    r_objSW.DefField("UPSAir").Value = False
                    r_objSW.DefField("UPSAir").Changed = True
                    r_objSW.DefField("RegAll").Value = False
                    r_objSW.DefField("RegAll").Changed = True
                End If
            Case "UPSAIR"
                If r_objSW.DefField("UPSAir").Value Then
                    r_objSW.DefField("ModeID").Value = 0
                    r_objSW.DefField("ModeID").Changed = True
                    r_objSW.DefField("UPSAll").Value = False
                    r_objSW.DefField("UPSAll").Changed = True
                    r_objSW.DefField("UPSGround").Value = False
                    r_objSW.DefField("UPSGround").Changed = True
                    r_objSW.DefField("RegAll").Value = False
                    r_objSW.DefField("RegAll").Changed = True
                End If
            Case "REGALL"
                If r_objSW.DefField("RegAll").Value Then
                    r_objSW.DefField("ModeID").Value = 0
                    r_objSW.DefField("ModeID").Changed = True
                    r_objSW.DefField("UPSAll").Value = False
                    r_objSW.DefField("UPSAll").Changed = True
                    r_objSW.DefField("UPSGround").Value = False
                    r_objSW.DefField("UPSGround").Changed = True
                    r_objSW.DefField("UPSAir").Value = False
                    r_objSW.DefField("UPSAir").Changed = True
                End If
        End Select
        Return l_blnValid
    End Function

    ''' <summary>
    ''' Shared by the company screen (table 7, with v_blnFromFullCompanyScreen True) and by tables
    ''' 53 to 56. Only the company screen pushes values into the shipment templates. The field rules
    ''' run on every call, and the function returns True regardless.
    ''' </summary>
    Private Function CompanyValidate(ByVal Sys As clsSystem, ByVal bolCheckAll As Boolean, ByVal strColumnName As String, ByVal r_objSW As clsSW, ByVal v_blnFromFullCompanyScreen As Boolean) As Boolean
        Dim l_blnValid As Boolean = True
        Dim l_strSQL As String

        ' A new EODStart defines a block of 100 end-of-day numbers. Example: EODStart 5000 gives
        ' EODend 5099 and EODNumber 5000, so the running number restarts at the start value.
        If strColumnName = "EODSTART" Then
            r_objSW.DefField("EODend").Value = r_objSW.DefField("EODStart").Value + 99
            r_objSW.DefField("EODend").Changed = True
            r_objSW.DefField("EODNumber").Value = r_objSW.DefField("EODStart").Value
            r_objSW.DefField("EODNumber").Changed = True
        End If

        ' UseFedExLarge and UseFedExForm exclude each other. Setting either one to 1 forces the
        ' other to 0, while setting one to 0 leaves the other unchanged.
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

        ' Only a full check from the company screen rewrites this company's template shipments
        ' (rows with Template <> 0).
        If v_blnFromFullCompanyScreen Then
            If bolCheckAll Then
                ' Two complementary updates split the templates by ModeID. Modes outside the
                ' listed set take EmergencyNum and modes inside it take UPSEmergencyNum, while
                ' both take LoadStation as AirPortDep. A template whose ModeID is NULL matches
                ' neither statement.
                l_strSQL = "UPDATE Shipments SET EmergencyNum = '" & Utility.ApConv(r_objSW.DefField("EmergencyNum").Value & "") & "', AirPortDep = '" & Utility.ApConv(r_objSW.DefField("LoadStation").Value & "") & "' " & _
                           "WHERE CompanyID = '" & Sys.objSecurity.CompanyID & "' AND Template <> 0 AND ModeID NOT IN (6,7,8,9,14,16,17,305)"
                Sys.objCommonDB.ExecuteSQL(l_strSQL)
                l_strSQL = "UPDATE Shipments SET EmergencyNum = '" & Utility.ApConv(r_objSW.DefField("UPSEmergencyNum").Value & "") & "', AirPortDep = '" & Utility.ApConv(r_objSW.DefField("LoadStation").Value & "") & "' " & _
                           "WHERE CompanyID = '" & Sys.objSecurity.CompanyID & "' AND Template <> 0 AND ModeID IN (6,7,8,9,14,16,17,305)"
                Sys.objCommonDB.ExecuteSQL(l_strSQL)
            End If
        End If
        Return l_blnValid
    End Function

    ''' <summary>
    ''' Applies the same EOD numbering rule as CompanyValidate. On a full check it then enforces the
    ''' department limit in Sys.g_intDepartments, where a value of 0 is treated as a limit of one.
    ''' </summary>
    Private Function DepartmentValidate(ByVal Sys As clsSystem, ByVal bolCheckAll As Boolean, ByVal strColumnName As String, ByVal r_objSW As clsSW) As Boolean
        Dim l_blnValid As Boolean
        Dim l_rsDep As Arrayset
        Dim l_strSQL As String

        l_blnValid = True
        If strColumnName = "EODSTART" Then
            r_objSW.DefField("EODend").Value = r_objSW.DefField("EODStart").Value + 99
            r_objSW.DefField("EODend").Changed = True
            r_objSW.DefField("EODNumber").Value = r_objSW.DefField("EODStart").Value
            r_objSW.DefField("EODNumber").Changed = True
        End If

        ' The limit applies only when the entered name is new. If an active department of this
        ' company already has that name, the first count is nonzero and the limit check is
        ' skipped.
        If bolCheckAll Then
            l_strSQL = "SELECT Count(*) As CountOfDep FROM Departments WHERE CompanyID = '" & Sys.objSecurity.CompanyID & "' AND " & _
                       "Department = '" & Utility.ApConv(r_objSW.DefField("Department").Value & "") & "' AND Inactive = 0"
            If Sys.objCommonDB.OpenArraySet(l_strSQL, l_rsDep) Then
                If l_rsDep.DefField("CountofDep").Value = 0 Then
                    l_strSQL = "SELECT Count(*) As CountOfDep FROM Departments WHERE CompanyID = '" & Sys.objSecurity.CompanyID & "' AND Inactive = 0"
                    If Sys.objCommonDB.OpenArraySet(l_strSQL, l_rsDep) Then
                        ' Example: with a limit of 3 and three active departments, 3 + 1 = 4 > 3,
                        ' so the record is refused. With a limit of 0 and no departments yet, 0 +
                        ' 1 = 1 is not greater than 1, so the first one is allowed. If either
                        ' query fails to open, the record stays valid.
                        If l_rsDep.DefField("CountofDep").Value + 1 > IIf(Sys.g_intDepartments = 0, 1, Sys.g_intDepartments) Then
                            l_blnValid = False
                            ClientServerCode.MyMsgBox("You have exceeded the Number of allowable departments for your company! Please call the Northwind Compliance Services for more departments!")
                        End If
                    End If
                End If
            End If
        End If
        Return l_blnValid
    End Function

    ''' <summary>
    ''' Called when a new record starts on table 42. It reads the HazMat row for the current RegType
    ''' and HazMatID from the hazardous-materials database and copies its default mode, inner
    ''' packaging and outer packaging into the screen. A HazMatID of 0 or less, or no matching row,
    ''' leaves the fields as they were.
    ''' </summary>
    Private Sub DefaultRegression(ByVal Sys As clsSystem, ByRef r_objSW As clsSW)
        Dim l_rsHazMat As Arrayset
        Dim l_strSQL As String

        If r_objSW.DefField("HazMatID").Value > 0 Then
            l_strSQL = "SELECT DefaultMode, DefaultInner, DefaultOuter FROM HazMat WHERE RegType = " & CInt(r_objSW.DefField("RegType").Value) & " AND HazmatID = " & CLng(r_objSW.DefField("HazMatID").Value)
            If Sys.objHazCommonDB.OpenArraySet(l_strSQL, l_rsHazMat) Then
                With l_rsHazMat
                    If Not .IsEmptySet Then
                        r_objSW.DefField("ModeID").Value = .DefField("DefaultMode").Value
                        r_objSW.DefField("ModeID").Changed = True
                        r_objSW.DefField("InnerPackaging_RowID").Value = .DefField("DefaultInner").Value
                        r_objSW.DefField("InnerPackaging_RowID").Changed = True
                        r_objSW.DefField("OuterPackID").Value = .DefField("DefaultOuter").Value
                        r_objSW.DefField("OuterPackID").Changed = True
                    End If
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Called for a new record on table 60. It prefills the record from the logged-in company's
    ''' Company row, copying every column whose name matches a screen field name, ignoring case.
    ''' </summary>
    Private Sub DefaultDepartments(ByVal Sys As clsSystem, ByRef r_objSW As clsSW)
        Dim l_rsCompany As Arrayset
        Dim l_intField As Integer, l_intFieldCount As Integer, l_intSWCount As Integer, l_intSWField As Integer
        Dim l_strSQL As String = "SELECT * FROM Company WHERE CompanyID = '" & Sys.objSecurity.CompanyID & "'"

        If Sys.objCommonDB.OpenArraySet(l_strSQL, l_rsCompany) Then
            With l_rsCompany
                If Not .IsEmptySet Then
                    l_intSWCount = r_objSW.Fields.Count
                    For l_intSWField = 1 To l_intSWCount
                        l_intFieldCount = .Fields.Count
                        For l_intField = 1 To l_intFieldCount
                            ' The exclusion is a substring test on the pipe-separated text.
                            ' CompanyID, Department and the EOD columns are never copied, and
                            ' neither is any other column whose upper-cased name occurs inside
                            ' that text.
                            If InStr("COMPANYID|DEPARTMENT|EODSTART|EODEND|EODSTART2|EODEND2|EODNUMBER", UCase(.Fields(l_intField).name)) = 0 Then
                                If UCase(.Fields(l_intField).name) = UCase(r_objSW.DefField(l_intSWField).Name) Then
                                    r_objSW.DefField(l_intSWField).Value = .Fields(l_intField).Value
                                    r_objSW.DefField(l_intSWField).Changed = True
                                    ' Exit For leaves only the inner loop. Once a screen field has
                                    ' been filled, the search moves on to the next screen field.
                                    Exit For
                                End If
                            End If
                        Next
                    Next
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Acts only on a full check of table 4. It returns True in every case.
    ''' </summary>
    Private Function EmployeeValidate(ByVal Sys As clsSystem, ByVal r_objSW As clsSW, ByVal v_blnCheckAll As Boolean) As Boolean
        Dim l_blnValid As Boolean = True

        If v_blnCheckAll Then
            ' FullName joins the trimmed Field2, a space, and Field3 as entered. Example: " Ann "
            ' and "Lee" give "Ann Lee". Field3 is not trimmed, so " Lee" would give "Ann  Lee".
            r_objSW.DefField("FullName").Value = Trim(r_objSW.DefField("Field2").Value) & " " & r_objSW.DefField("Field3").Value
            r_objSW.DefField("FullName").Changed = True
            ' When departments are in use and none was entered, the record takes the logged-in
            ' user's department.
            If Sys.g_intDepartments > 0 AndAlso Len(Trim(r_objSW.DefField("Department").Value)) = 0 Then
                r_objSW.DefField("Department").Value = Sys.objSecurity.Department
                r_objSW.DefField("Department").Changed = True
            End If
        End If
        Return l_blnValid
    End Function

    ''' <summary>
    ''' Returns a parenthesised OR condition on the Modes table that limits mode lookups to the
    ''' carriers enabled in Sys. An empty string means no restriction. SetLookups assigns the result
    ''' as a DefWhereClause.
    ''' </summary>
    Friend Function GetModes(ByVal Sys As clsSystem) As String
        Dim l_strModes As String = ""

        ' This branch runs unless all four carrier flags are set. Each enabled flag adds its own
        ' terms, and disabled flags add nothing.
        If Not Sys.g_blnUPSOnly Or Not Sys.g_blnFedEx Or Not Sys.g_blnAirborne Or Not Sys.g_blnCommon Then
            If Sys.g_blnUPSOnly Then
                ' With this Flags value, UPS offers only ModeNum 6. Otherwise UPS offers ModeNum 6
                ' and 7 and ModeIDs 304 and 305.
                If Sys.objSecurity.Flags = "TALVEDEX" Then
                    l_strModes &= "Modes.ModeNum = 6 OR "
                Else
                    l_strModes &= "Modes.ModeNum = 6 OR Modes.ModeNum = 7 or Modes.ModeID = 304 OR Modes.ModeID = 305 OR "
                End If
            End If
            If Sys.g_blnFedEx Then l_strModes &= "Modes.ModeNum = 8 OR Modes.ModeID = 12 OR "
            If Sys.g_blnAirborne Then l_strModes &= "Modes.ModeID = 11 OR Modes.ModeID = 13 OR Modes.ModeID = 207 OR "
            ' The common set includes ModeNum 2 minus ModeIDs 11, 12, 13 and 207. Those IDs belong
            ' to the FedEx and Airborne terms, so they appear only when their own flag is on.
            If Sys.g_blnCommon Then l_strModes &= "Modes.ModeNum = 1 OR (Modes.ModeNum = 2 AND Modes.ModeID <> 11 AND Modes.ModeID <> 13 AND Modes.ModeID <> 207 AND Modes.ModeID <> 12) OR Modes.ModeNum = 3 OR Modes.ModeNum = 4 OR Modes.ModeNum = 5 OR Modes.ModeNum = 9 OR "
            If Len(Trim(l_strModes)) > 0 Then
                ' Every term ends with " OR ", so four characters are cut from the end before
                ' wrapping. Example: with only FedEx enabled the result is "(Modes.ModeNum = 8 OR
                ' Modes.ModeID = 12)". With no flag enabled the string stays empty.
                l_strModes = Left(l_strModes, Len(l_strModes) - 4)
                l_strModes = "(" & l_strModes & ")"
            End If
        Else
            ' With all four flags set, only a standalone system (SysType "S") with Regs "F" or "U"
            ' is narrowed to that single carrier. Every other combination returns the empty
            ' string.
            If Sys.g_strRegs = "F" AndAlso Sys.g_strSysType = "S" Then
                'they only have FedEx Standalone
                l_strModes = "(Modes.ModeNum = 8 OR Modes.ModeID = 12)"

            ElseIf Sys.g_strRegs = "U" AndAlso Sys.g_strSysType = "S" Then
                'they only have UPS regs and standalone
                l_strModes = "(Modes.ModeNum = 6 OR Modes.ModeNum = 7 OR Modes.ModeID = 304 OR Modes.ModeID = 305)"
            End If
        End If
        Return l_strModes
    End Function

    ''' <summary>
    ''' Used by the delete hook. It loads the shipment by ID and refuses, with a message, when the
    ''' shipment has been logged to the manifest and is not a template. Templates can be deleted
    ''' whatever their manifest flag.
    ''' </summary>
    Private Function OK2DeleteShipment(ByVal Sys As clsSystem, ByVal v_lngShipmentID As Long) As Boolean
        Dim l_blnOK As Boolean = True
        Dim l_objShipment As New clsShipment

        l_objShipment.Sys = Sys
        l_objShipment.ShipmentID = v_lngShipmentID
        l_objShipment.LoadShipment()
        If l_objShipment.Log2Manifest And Not l_objShipment.Template Then
            ClientServerCode.MyMsgBox("This Material has already been shipped - Unable to Delete!")
            l_blnOK = False
        End If
        Return l_blnOK
    End Function

    ''' <summary>
    ''' On a full check of table 57, copies the overpack count, the markings and the quantity text
    ''' from HazShipperCommon.GetOverPackQty into every ShipPackage row of this company and RegType
    ''' that references the overpack. It returns True in every case.
    ''' </summary>
    Private Function OverPackValidate(ByRef Sys As clsSystem, ByVal bolCheckAll As Boolean, ByVal strColumnName As String, ByRef r_objSW As clsSW) As Boolean
        Dim l_strSQL As String
        Dim l_blnValid As Boolean = True

        If bolCheckAll Then
            l_strSQL = "UPDATE ShipPackage SET NumOverPacks = " & CLng(r_objSW.DefField("NumOverPacks").Value) & ", " & _
                       "OverPackMarkings = '" & Utility.ApConv(r_objSW.DefField("OverPackMarkings").Value & "") & "', OverPackQty = '" & HazShipperCommon.GetOverPackQty(Sys, CLng(r_objSW.DefField("OverPackID").Value)) & "' " & _
                       "WHERE RegType = " & CInt(r_objSW.DefField("RegType").Value) & " AND CompanyID = '" & Sys.objSecurity.CompanyID & "' AND " & _
                       "OverPackID = " & CLng(r_objSW.DefField("OverPackID").Value)
            Sys.objCommonDB.ExecuteSQL(l_strSQL)
        End If
        Return l_blnValid
    End Function

    ''' <summary>
    ''' On a full check of table 72, adjusts the right and bottom margins to offset a change in the
    ''' left and top margins. It compares against the values still stored in Reports, so it must run
    ''' before the record is saved. It returns True in every case.
    ''' </summary>
    Private Function ReportsValidate(ByRef Sys As clsSystem, ByVal v_blnCheckAll As Boolean, ByRef r_objSW As clsSW) As Boolean
        Dim l_rsReport As Arrayset
        Dim l_strSQL As String

        If v_blnCheckAll Then
            l_strSQL = "SELECT TopMargin, LeftMargin FROM Reports WHERE CompanyID = '" & Utility.ApConv(r_objSW.DefField("CompanyID").Value & "") & "' AND ReportName = '" & Utility.ApConv(r_objSW.DefField("reportName").Value & "") & "'"
            If Sys.objCommonDB.OpenArraySet(l_strSQL, l_rsReport) Then
                If Not l_rsReport.IsEmptySet Then
                    ' Example: stored LeftMargin 0.5, new LeftMargin 0.75 and RightMargin 1.0 give
                    ' 1.0 + (0.5 - 0.75) = 0.75, so moving the left edge right shrinks the right
                    ' margin by the same amount. With no stored report row, no adjustment is made.
                    r_objSW.DefField("RightMargin").Value = r_objSW.DefField("RightMargin").Value + (l_rsReport.DefField("LeftMargin").Value - r_objSW.DefField("LeftMargin").Value)
                    r_objSW.DefField("RightMargin").Changed = True
                    r_objSW.DefField("BottomMargin").Value = r_objSW.DefField("BottomMargin").Value + (l_rsReport.DefField("TopMargin").Value - r_objSW.DefField("TopMargin").Value)
                    r_objSW.DefField("BottomMargin").Changed = True
                End If
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Adds filters to the default search for the shipment-related tables, limiting them to the
    ''' logged-in company and to active rows. arrSearch is a two-dimensional array with one row per
    ''' search field: column 0 holds the field name and column 29 its where clause, so each row
    ''' needs at least 30 columns. A Nothing array is skipped.
    ''' </summary>
    Public Sub SWDefaultSearch(ByRef Sys As clsSystem, ByVal lngTableNumber As Long, ByRef arrSearch As Object)
        Dim l_intUBound As Integer, l_intCtr As Integer

        Select Case lngTableNumber
            Case 22, 28, 35, 36, 77, 79, 121, 120, 134
                If Not IsNothing(arrSearch) Then
                    l_intUBound = UBound(arrSearch, 1)
                    For l_intCtr = 0 To l_intUBound
                        If arrSearch(l_intCtr, 0) = "DEPARTMENT" Then
                            arrSearch(l_intCtr, 29) = "Departments.CompanyID = '" & Utility.ApConv(Sys.objSecurity.CompanyID) & "' AND Departments.InActive = 0"
                        ElseIf arrSearch(l_intCtr, 0) = "CUSTOMERID" Then
                            arrSearch(l_intCtr, 29) = "Customers.CompanyID = '" & Utility.ApConv(Sys.objSecurity.CompanyID) & "' AND Customers.InActive = 0"
                        End If
                    Next
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Configures the lookup lists per table. A field is filtered either by a DefWhereClause string
    ''' or through its Lookup array, whose rows pair a parameter name (column 0) with a value
    ''' (column 1). The array is read, the matching row's value is set, and the array is assigned
    ''' back with Changed = True. SWReCalc calls this on full checks and whenever RegType changes,
    ''' which keeps the RegType-dependent lookups current. Each field named in a case must have a
    ''' Lookup array, because UBound is taken on it directly.
    ''' </summary>
    Private Sub SetLookups(ByVal Sys As clsSystem, ByVal v_lngTableNumber As Long, ByRef r_objSW As clsSW)
        Dim l_varLookup As Object
        Dim l_intUBound As Integer, l_intCtr As Integer

        Select Case v_lngTableNumber
            Case 4
                r_objSW.DefField("Department").DefWhereClause = "Departments.CompanyID = '" & Sys.objSecurity.CompanyID & "' AND Departments.InActive = 0"
                r_objSW.DefField("Department").Changed = True

            Case 5
                r_objSW.DefField("Country").DefWhereClause = "Countries.CompanyID = '" & Sys.objSecurity.CompanyID & "'"
                r_objSW.DefField("Country").Changed = True

            Case 7, 54
                r_objSW.DefField("Country").DefWhereClause = "Countries.CompanyID = '" & Sys.objSecurity.CompanyID & "'"
                r_objSW.DefField("Country").Changed = True

                ' The four default-mode fields get fixed RegType values 1, 2, 3 and 4, in the
                ' order DefaultMode, DefaultModeIATA, DefaultModeIMO, DefaultModeTDG. Only the
                ' first two also get the carrier filter from GetModes.
                l_varLookup = r_objSW.DefField("DefaultMode").Lookup
                l_intUBound = UBound(l_varLookup, 1)
                For l_intCtr = 0 To l_intUBound
                    If l_varLookup(l_intCtr, 0) = "REGTYPE" Then
                        l_varLookup(l_intCtr, 1) = 1
                        ' Exit For stops at the first REGTYPE row, so any later row with the same
                        ' name keeps its value.
                        Exit For
                    End If
                Next
                r_objSW.DefField("DefaultMode").Lookup = l_varLookup
                r_objSW.DefField("DefaultMode").DefWhereClause = GetModes(Sys)
                r_objSW.DefField("DefaultMode").Changed = True

                l_varLookup = r_objSW.DefField("DefaultModeIATA").Lookup
                l_intUBound = UBound(l_varLookup, 1)
                For l_intCtr = 0 To l_intUBound
                    If l_varLookup(l_intCtr, 0) = "REGTYPE" Then
                        l_varLookup(l_intCtr, 1) = 2
                        Exit For
                    End If
                Next
                r_objSW.DefField("DefaultModeIATA").Lookup = l_varLookup
                r_objSW.DefField("DefaultModeIATA").DefWhereClause = GetModes(Sys)
                r_objSW.DefField("DefaultModeIATA").Changed = True

                l_varLookup = r_objSW.DefField("DefaultModeIMO").Lookup
                l_intUBound = UBound(l_varLookup, 1)
                For l_intCtr = 0 To l_intUBound
                    If l_varLookup(l_intCtr, 0) = "REGTYPE" Then
                        l_varLookup(l_intCtr, 1) = 3
                        Exit For
                    End If
                Next
                r_objSW.DefField("DefaultModeIMO").Lookup = l_varLookup
                r_objSW.DefField("DefaultModeIMO").Changed = True

                l_varLookup = r_objSW.DefField("DefaultModeTDG").Lookup
                l_intUBound = UBound(l_varLookup, 1)
                For l_intCtr = 0 To l_intUBound
                    If l_varLookup(l_intCtr, 0) = "REGTYPE" Then
                        l_varLookup(l_intCtr, 1) = 4
                        Exit For
                    End If
                Next
                r_objSW.DefField("DefaultModeTDG").Lookup = l_varLookup
                r_objSW.DefField("DefaultModeTDG").Changed = True

                l_varLookup = r_objSW.DefField("CustomerID").Lookup
                l_intUBound = UBound(l_varLookup, 1)
                For l_intCtr = 0 To l_intUBound
                    If l_varLookup(l_intCtr, 0) = "INACTIVE" Then
                        l_varLookup(l_intCtr, 1) = 0
                        Exit For
                    End If
                Next
                r_objSW.DefField("CustomerID").Lookup = l_varLookup
                r_objSW.DefField("CustomerID").Changed = True

            Case 8
                l_varLookup = r_objSW.DefField("InnerPackID").Lookup
                l_intUBound = UBound(l_varLookup, 1)
                For l_intCtr = 0 To l_intUBound
                    If l_varLookup(l_intCtr, 0) = "REGTYPE" Then
                        ' Unlike table 7, this packaging lookup follows the RegType currently on
                        ' the record.
                        l_varLookup(l_intCtr, 1) = r_objSW.DefField("RegType").Value
                        Exit For
                    End If
                Next
                r_objSW.DefField("InnerPackID").Lookup = l_varLookup
                r_objSW.DefField("InnerPackID").Changed = True

            Case 22, 28, 35, 36, 77, 79, 120, 121, 134
                r_objSW.DefField("Department").DefWhereClause = "Departments.CompanyID = '" & Utility.ApConv(Sys.objSecurity.CompanyID) & "' AND Departments.InActive = 0"
                r_objSW.DefField("Department").Changed = True
                r_objSW.DefField("ModeID").DefWhereClause = GetModes(Sys)
                r_objSW.DefField("ModeID").Changed = True

                l_varLookup = r_objSW.DefField("CustomerID").Lookup
                l_intUBound = UBound(l_varLookup, 1)
                For l_intCtr = 0 To l_intUBound
                    If l_varLookup(l_intCtr, 0) = "INACTIVE" Then
                        l_varLookup(l_intCtr, 1) = 0
                        Exit For
                    End If
                Next
                r_objSW.DefField("CustomerID").Lookup = l_varLookup
                r_objSW.DefField("CustomerID").Changed = True

            Case 26, 41, 43, 75
                l_varLookup = r_objSW.DefField("InnerPackaging_RowID").Lookup
                l_intUBound = UBound(l_varLookup, 1)
                For l_intCtr = 0 To l_intUBound
                    If l_varLookup(l_intCtr, 0) = "INACTIVE" Then
                        l_varLookup(l_intCtr, 1) = 0
                        Exit For
                    End If
                Next
                r_objSW.DefField("InnerPackaging_RowID").Lookup = l_varLookup
                r_objSW.DefField("InnerPackaging_RowID").Changed = True

            Case 25, 40, 44, 76
                l_varLookup = r_objSW.DefField("OuterPackID").Lookup
                l_intUBound = UBound(l_varLookup, 1)
                ' There is no Exit For here, so every INACTIVE row in the array is set to 0, not
                ' just the first.
                For l_intCtr = 0 To l_intUBound
                    If l_varLookup(l_intCtr, 0) = "INACTIVE" Then
                        l_varLookup(l_intCtr, 1) = 0
                    End If
                Next
                r_objSW.DefField("OuterPackID").Lookup = l_varLookup
                r_objSW.DefField("OuterPackID").Changed = True

            Case 46
                l_varLookup = r_objSW.DefField("HazMatID").Lookup
                l_intUBound = UBound(l_varLookup, 1)
                For l_intCtr = 0 To l_intUBound
                    If l_varLookup(l_intCtr, 0) = "REGTYPE" Then
                        l_varLookup(l_intCtr, 1) = r_objSW.DefField("RegType").Value
                        Exit For
                    End If
                Next
                r_objSW.DefField("HazMatID").Lookup = l_varLookup
                r_objSW.DefField("HazMatID").Changed = True

            Case 57
                l_varLookup = r_objSW.DefField("OuterPackID").Lookup
                l_intUBound = UBound(l_varLookup, 1)
                ' One pass sets all three parameters: active rows only, the logged-in company, and
                ' the record's RegType.
                For l_intCtr = 0 To l_intUBound
                    If l_varLookup(l_intCtr, 0) = "INACTIVE" Then
                        l_varLookup(l_intCtr, 1) = 0
                    End If
                    If l_varLookup(l_intCtr, 0) = "COMPANYID" Then
                        l_varLookup(l_intCtr, 1) = Sys.objSecurity.CompanyID
                    End If
                    If l_varLookup(l_intCtr, 0) = "REGTYPE" Then
                        l_varLookup(l_intCtr, 1) = r_objSW.DefField("RegType").Value
                    End If
                Next
                r_objSW.DefField("OuterPackID").Lookup = l_varLookup
                r_objSW.DefField("OuterPackID").Changed = True

            Case 60
                r_objSW.DefField("Country").DefWhereClause = "Countries.CompanyID = '" & Sys.objSecurity.CompanyID & "'"
                r_objSW.DefField("Country").Changed = True

            Case 72
                l_varLookup = r_objSW.DefField("Department").Lookup
                l_intUBound = UBound(l_varLookup, 1)
                For l_intCtr = 0 To l_intUBound
                    If l_varLookup(l_intCtr, 0) = "COMPANYID" Then
                        l_varLookup(l_intCtr, 1) = Sys.objSecurity.CompanyID
                    End If
                Next
                r_objSW.DefField("Department").Lookup = l_varLookup
                r_objSW.DefField("Department").Changed = True
        End Select
    End Sub

    ''' <summary>
    ''' Runs after a new company is added on table 7. It gives the new company copies of the
    ''' logged-in company's outer and inner packaging rows and its country list. The source is
    ''' always Sys.objSecurity.CompanyID, and the target is the CompanyID on the new record.
    ''' </summary>
    Private Sub SetPackagingDefaults(ByVal Sys As clsSystem, ByRef r_objSW As clsSW)
        Dim l_rsInner As Arrayset
        Dim l_rsOuter As Arrayset
        Dim l_strSQL As String

        l_strSQL = "SELECT * FROM OuterPackaging WHERE CompanyID = '" & Sys.objSecurity.CompanyID & "'"
        If Sys.objCommonDB.OpenArraySet(l_strSQL, l_rsOuter) Then
            With l_rsOuter
                If Not .IsEmptySet Then
                    ' Each row read is re-stamped with the new CompanyID and passed to AddToDB
                    ' before moving on.
                    Do While Not .EOF
                        .DefField("CompanyID").Value = r_objSW.DefField("CompanyID").Value
                        .AddToDB("")
                        .MoveNext()
                    Loop
                End If
            End With
        End If

        l_strSQL = "SELECT * FROM InnerPackaging WHERE CompanyID = '" & Sys.objSecurity.CompanyID & "'"
        If Sys.objCommonDB.OpenArraySet(l_strSQL, l_rsInner) Then
            With l_rsInner
                If Not .IsEmptySet Then
                    Do While Not .EOF
                        .DefField("CompanyID").Value = r_objSW.DefField("CompanyID").Value
                        .AddToDB("")
                        .MoveNext()
                    Loop
                End If
            End With
        End If

        ' Countries are copied in a single INSERT ... SELECT rather than row by row.
        l_strSQL = "INSERT INTO Countries ( CompanyID, Country ) SELECT '" & Utility.ApConv(r_objSW.DefField("CompanyID").Value & "") & "', Countries.Country FROM Countries WHERE Countries.CompanyID = '" & Sys.objSecurity.CompanyID & "'"
        Sys.objCommonDB.ExecuteSQL(l_strSQL)
    End Sub

    ''' <summary>
    ''' Validates a shipment screen (tables 22, 28, 35, 36, 77, 79) on a full check. The mode chosen
    ''' on screen is saved inside a transaction before HazShipperCommon.ValidShipment runs, because
    ''' that routine receives only the shipment ID and therefore checks the stored data. A failed
    ''' check rolls the save back and shows the message.
    ''' </summary>
    Private Function ShipmentValidate(ByVal Sys As clsSystem, ByVal v_lngTableNumber As Long, ByRef r_objSW As clsSW) As Boolean
        Dim l_strMsg As String
        Dim l_objShipment As New clsShipment
        l_strMsg = ""
        Dim l_blnValid As Boolean = True

        With r_objSW
            l_objShipment.Sys = Sys
            l_objShipment.ShipmentID = CLng(.DefField("ShipmentID").Value)
            l_objShipment.LoadShipment()
            l_objShipment.ModeID = CLng(.DefField("ModeID").Value)
            Sys.objCommonDB.BeginTrans()
            l_objShipment.SaveShipment()

            If Not HazShipperCommon.ValidShipment(Sys, CLng(.DefField("ShipmentID").Value), l_strMsg, Nothing, True, 0, "", "", "", "", 0, "", False, "", 0) Then
                Sys.objCommonDB.RollBack()
                ClientServerCode.MyMsgBox(l_strMsg)
                l_blnValid = False
            Else
                Sys.objCommonDB.CommitTrans()
                l_objShipment.LoadShipment()
                ' Only these three tables receive the recomputed validity flag (1 or 0) and
                ' reason, both read from the shipment reloaded after the commit.
                If v_lngTableNumber = 22 Or v_lngTableNumber = 36 Or v_lngTableNumber = 79 Then
                    r_objSW.DefField("ValidShip").Value = IIf(l_objShipment.ValidShip, 1, 0)
                    r_objSW.DefField("InvalidShipReason").Value = l_objShipment.InvalidShipReason
                End If
                l_objShipment = Nothing
            End If
        End With
        Return l_blnValid
    End Function

    ''' <summary>
    ''' Validates a package screen (tables 25, 40, 76) the same way. It applies the outer quantity,
    ''' packaging and weight, then re-saves every chemical in the package with the new outer
    ''' packaging. It then saves the package and checks the whole shipment, all inside one
    ''' transaction that is rolled back if the check fails.
    ''' </summary>
    Private Function PackageValidate(ByVal Sys As clsSystem, ByRef r_objSW As clsSW) As Boolean
        Dim l_objChemical As clsChemical
        Dim l_rsChemical As Arrayset
        Dim l_strMsg As String, l_strSQL As String
        Dim l_objPackage As clsPackage
        Dim l_blnValid As Boolean
        Dim l_objShipment As New clsShipment

        l_objPackage = New clsPackage
        l_strMsg = ""
        l_rsChemical = Nothing
        l_blnValid = True

        With r_objSW
            l_objShipment.Sys = Sys
            l_objShipment.ShipmentID = CLng(.DefField("ShipmentID").Value)
            l_objShipment.LoadShipment()

            l_objPackage.Sys = Sys
            l_objPackage.Shipment = l_objShipment
            l_objPackage.PackageID = CLng(.DefField("PackageID").Value)
            l_objPackage.LoadPackage()
            l_objPackage.OuterQty = CInt(.DefField("OuterQty").Value)
            l_objPackage.OuterPackID = CLng(.DefField("OuterPackID").Value)
            l_objPackage.Weight = CDbl(.DefField("Weight").Value)

            Sys.objCommonDB.BeginTrans()
            ' The chemicals are found by PackageID. Their objects share the loaded shipment and
            ' package, so SaveChemical sees the new values before the package itself is saved.
            l_strSQL = "SELECT ChemicalID FROM ShipChemical WHERE PackageID = " & CLng(r_objSW.DefField("PackageID").Value)
            If Sys.objCommonDB.OpenArraySet(l_strSQL, l_rsChemical) Then
                With l_rsChemical
                    If Not .IsEmptySet Then
                        .MoveFirst()
                        Do While Not .EOF
                            l_objChemical = New clsChemical
                            l_objChemical.Sys = Sys
                            l_objChemical.Shipment = l_objShipment
                            l_objChemical.Package = l_objPackage
                            l_objChemical.ChemicalID = CLng(.DefField("ChemicalID").Value)
                            l_objChemical.LoadChemical()
                            l_objChemical.OuterPackID = CLng(r_objSW.DefField("OuterPackID").Value)
                            l_objPackage.Weight = CDbl(r_objSW.DefField("Weight").Value)
                            l_objChemical.SaveChemical()
                            .MoveNext()
                        Loop
                    End If
                End With
            End If
            l_objPackage.SavePackage()

            If Not HazShipperCommon.ValidShipment(Sys, CLng(.DefField("ShipmentID").Value), l_strMsg, Nothing, True, 0, "", "", "", "", 0, "", False, "", 0) Then
                Sys.objCommonDB.RollBack()
                ClientServerCode.MyMsgBox(l_strMsg)
                l_blnValid = False
            Else
                Sys.objCommonDB.CommitTrans()
                l_objPackage = Nothing
            End If
        End With
        Return l_blnValid
    End Function

    ''' <summary>
    ''' Validates a chemical screen (tables 26, 41, 75). It copies the edited fields into the loaded
    ''' chemical, saves it in a transaction and checks the whole shipment.
    ''' </summary>
    Private Function ChemicalValidate(ByVal Sys As clsSystem, ByRef r_objSW As clsSW) As Boolean
        Dim l_objChemical As clsChemical
        Dim l_blnValid As Boolean
        Dim l_strMsg As String
        Dim l_objPackage As clsPackage
        Dim l_objShipment As New clsShipment

        l_objPackage = New clsPackage
        l_objChemical = New clsChemical
        l_strMsg = ""
        l_blnValid = True

        With r_objSW
            l_objShipment.Sys = Sys
            l_objShipment.ShipmentID = CLng(.DefField("ShipmentID").Value)
            l_objShipment.LoadShipment()

            l_objPackage.Sys = Sys
            l_objPackage.Shipment = l_objShipment
            l_objPackage.PackageID = CLng(.DefField("PackageID").Value)
            l_objPackage.LoadPackage()

            l_objChemical.Sys = Sys
            l_objChemical.Shipment = l_objShipment
            l_objChemical.Package = l_objPackage
            l_objChemical.ChemicalID = CLng(.DefField("ChemicalID").Value)
            l_objChemical.LoadChemical()
            l_objChemical.HazmatID = CLng(.DefField("HazMatID").Value)
            l_objChemical.InnerQty = CDbl(.DefField("InnerQty").Value)
            l_objChemical.Qty = CDbl(.DefField("Qty").Value)
            l_objChemical.InnerPackaging_RowID = CStr(.DefField("InnerPackaging_RowID").Value)
            l_objChemical.UnitsAbbr = CStr(.DefField("UnitsAbbr").Value)
            l_objChemical.ExplosiveID = CStr(.DefField("ExplosiveID").Value)
            ' The screen's TechnicalName is stored as the chemical's ProperName, and it is
            ' refreshed from ProperName after the reload below.
            l_objChemical.ProperName = CStr(.DefField("TechnicalName").Value)
            l_objChemical.RQ = CStr(.DefField("RQ").Value)
            l_objChemical.HZones = CStr(.DefField("HZones").Value)

            Sys.objCommonDB.BeginTrans()
            l_objChemical.SaveChemical()

            If Not HazShipperCommon.ValidShipment(Sys, CLng(.DefField("ShipmentID").Value), l_strMsg, Nothing, True, 0, "", "", "", "", 0, "", False, "", 0) Then
                Sys.objCommonDB.RollBack()
                ClientServerCode.MyMsgBox(l_strMsg)
                l_blnValid = False
            Else
                Sys.objCommonDB.CommitTrans()
                ' The shipment, package and chemical are reloaded after the commit so the totals,
                ' labels and names copied to the screen are the values computed from the saved
                ' data.
                l_objShipment.ShipmentID = CLng(.DefField("ShipmentID").Value)
                l_objShipment.LoadShipment()
                l_objChemical.Shipment = l_objShipment
                l_objPackage.PackageID = CLng(.DefField("PackageID").Value)
                l_objPackage.LoadPackage()
                l_objChemical.Package = l_objPackage
                l_objChemical.ChemicalID = CLng(.DefField("ChemicalID").Value)
                l_objChemical.LoadChemical()

                .DefField("TotalVolume").Value = l_objChemical.TotalVolume
                .DefField("TotalVolume").Changed = True
                .DefField("Labels").Value = l_objChemical.Labels
                .DefField("Labels").Changed = True
                .DefField("ShippingName").Value = l_objChemical.ShippingName
                .DefField("ShippingName").Changed = True
                .DefField("TechnicalName").Value = l_objChemical.ProperName
                .DefField("TechnicalName").Changed = True
                l_objChemical = Nothing
            End If
        End With
        Return l_blnValid
    End Function

    ''' <summary>
    ''' For table 5, each imported record is stamped with the logged-in company's ID. The continue
    ''' flag is left as the caller set it, so no record is skipped here.
    ''' </summary>
    Public Sub SWJustBeforeImportOfEachRecord(ByVal Sys As clsSystem, ByVal lngTableNumber As Long, ByVal r_objSW As clsSW, ByRef r_blnContinueWithImportOfThisRecord As Boolean)
        Select Case lngTableNumber
            Case 5
                r_objSW.DefField("CompanyID").Value = Sys.objSecurity.CompanyID
                r_objSW.DefField("CompanyID").Changed = True
        End Select
    End Sub

    ''' <summary>
    ''' Adjusts field visibility, enablement, labels and titles per table once a screen has been
    ''' initialised.
    ''' </summary>
    Public Sub SWLoadAfterInit(ByVal Sys As clsSystem, ByVal lngTableNumber As Long, ByVal r_objSW As clsSW)
        Select Case lngTableNumber
            Case 7
                ' Both conditions are evaluated. The Uninstalled field shows only for user ADMIN
                ' with a master pass.
                r_objSW.DefField("Uninstalled").Visible = Sys.objSecurity.UserID = "ADMIN" And HazShipperCommon.IsMasterPass(Sys, True)
                r_objSW.DefField("Uninstalled").Changed = True
                r_objSW.DefField("UseOP950").Visible = Sys.g_intDepartments > 0
                r_objSW.DefField("UseOP950").Changed = True

            Case 11
                ClientServerCode.RegulationsLoadAfterInit(Sys, Sys.objSecurity, r_objSW)

            Case 25
                If r_objSW.DefField("RegType").Value = 4 Then r_objSW.Title = "Shipment (Package) (TDG)"

            Case 26
                ' Flags is searched for inside the literal, so the test passes when Flags is part
                ' of that text, such as either listed value. The length test is needed because
                ' InStr finds an empty string at position 1.
                If InStr("TALVEDEX|TALVEDEXAIR", Sys.objSecurity.Flags) > 0 And Len(Trim(Sys.objSecurity.Flags)) > 0 Then
                    r_objSW.DefField("ExplosiveID").Label = "Explosive ID/DOT-E"
                    r_objSW.DefField("ExplosiveID").Changed = True
                End If
                r_objSW.DefField("HZones").Visible = (Sys.objSecurity.Flags = "RALTATIA")
                r_objSW.DefField("HZones").Changed = True
                r_objSW.DefField("cmdShipment").Visible = False
                r_objSW.DefField("cmdShipment").Changed = True
                If r_objSW.DefField("RegType").Value = 4 Then r_objSW.Title = "Shipment (Chemical) (TDG)"

            Case 28, 35, 79
                ' On these tables the department field needs more than one department. The user
                ' screen (table 4, in SWReCalc) shows it for any nonzero count.
                r_objSW.DefField("Department").Visible = Sys.g_intDepartments > 1
                r_objSW.DefField("Department").Changed = True

            Case 22, 36
                ' The three MSDS controls are enabled together from the single Sys.g_blnMSDS
                ' switch.
                r_objSW.DefField("MSDSFileName").Enabled = Sys.g_blnMSDS
                r_objSW.DefField("MSDSFileName").Changed = True
                r_objSW.DefField("cmdMSDSFileName").Enabled = Sys.g_blnMSDS
                r_objSW.DefField("cmdMSDSFileName").Changed = True
                r_objSW.DefField("cmdMSDSGo").Enabled = Sys.g_blnMSDS
                r_objSW.DefField("cmdMSDSGo").Changed = True

            Case 38, 39, 61
                r_objSW.DefField("cmdShipment").Visible = False
                r_objSW.DefField("cmdShipment").Changed = True

            Case 15, 34, 74
                r_objSW.DefField("Activity").Visible = Sys.objSecurity.Password = "<ADMIN_PASSWORD_1>" Or Sys.objSecurity.Password = "<ADMIN_PASSWORD_2>"
                r_objSW.DefField("Activity").Changed = True
        End Select
    End Sub

    ''' <summary>
    ''' Called when a table's grid loads. r_WhereClause is extended in place, so it must already
    ''' hold a condition for the appended " AND " to join. The DateDiff unit is written as day for
    ''' SQL Server and as 'd' otherwise, and SQLDate formats the current time for the database type.
    ''' </summary>
    Public Sub SWLoad(ByVal Sys As clsSystem, ByVal v_lngTableNumber As Long, ByVal r_objNewDefaults As DefFields, ByRef r_WhereClause As String, ByVal r_Title As String)
        Select Case v_lngTableNumber
            Case 134
                ' Limits the grid to shipments whose ShipDate is at most 2 days before today and
                ' that have at least one package row.
                r_WhereClause = r_WhereClause & " AND DateDiff(" & IIf(Sys.DBType = CommonSystem.clsSystem.DBTypeType.SQLServer, "day", "'d'") & ", Shipments.ShipDate, " & SQLDate(Sys.DBType, Now, Nothing) & ") <= 2 And (Select Count(*) FROM ShipPackage WHERE ShipPackage.ShipmentID = Shipments.ShipmentID) > 0"
        End Select
    End Sub

    ''' <summary>
    ''' After a Yes answer, copies this record's StateVar and OperatorVar to every IATARegs row with
    ''' the same CodeID in the hazardous-materials database. A No answer leaves the database
    ''' untouched.
    ''' </summary>
    Private Sub UpdateAllSamePI(ByRef Sys As clsSystem, ByVal r_objSW As clsSW)
        Dim l_strSQL As String

        If MsgBox("Update all PI with SAME Operation and State Variations!", MsgBoxStyle.YesNo, "Haz-Shipper") = MsgBoxResult.Yes Then
            l_strSQL = "UPDATE IATARegs SET StateVar = '" & Utility.ApConv(r_objSW.DefField("StateVar").Value & "") & "', OperatorVar = '" & Utility.ApConv(r_objSW.DefField("OperatorVar").Value & "") & "' " & _
                       "WHERE CodeID = '" & Utility.ApConv(r_objSW.DefField("CodeID").Value & "") & "'"
            Sys.objHazCommonDB.ExecuteSQL(l_strSQL)
        End If
    End Sub

    ''' <summary>
    ''' Fills City, State and Country from a postal-code lookup when the edited column is one of the
    ''' three postal-code names. It returns True in every case, so a failed lookup does not block
    ''' the save.
    ''' </summary>
    Private Function ZipValidate(ByRef Sys As clsSystem, ByVal l_objCommonDB As clsCommonDBLayer, ByRef r_objSW As clsSW, ByVal v_blnCheckAll As Boolean, ByVal v_strColumnName As String) As Boolean
        Dim l_intCount As Integer, l_intCtr As Integer
        Dim l_strCity As String, l_strCountry As String, l_strState As String
        Dim l_strZip As String = ""

        l_strCity = ""
        l_strState = ""
        l_strCountry = ""

        If v_strColumnName = "ZIP" Or v_strColumnName = "POSTALCODE" Or v_strColumnName = "ZIPCODE" Then
            l_intCount = r_objSW.Fields.Count
            ' The loop has no exit, so if several postal-code fields are present the last one
            ' wins. A blank code skips the lookup.
            For l_intCtr = 1 To l_intCount
                Select Case r_objSW.DefField(l_intCtr).Name
                    Case "ZIP", "POSTALCODE", "ZIPCODE"
                        l_strZip = CStr(r_objSW.DefField(l_intCtr).Value)
                End Select
            Next

            If Len(Trim(l_strZip)) > 0 Then
                ' Fields are matched by name, case-insensitively under Option Compare Text. Only
                ' the fields present on the screen are filled, and nothing changes if ZipFind
                ' returns False.
                If VBP_Library.ZipFind(Sys, l_objCommonDB, l_strZip, l_strCity, l_strState, l_strCountry) Then
                    For l_intCtr = 1 To l_intCount
                        Select Case r_objSW.DefField(l_intCtr).Name
                            Case "CITY"
                                r_objSW.DefField(l_intCtr).Value = l_strCity
                                r_objSW.DefField(l_intCtr).Changed = True
                            Case "STATE"
                                r_objSW.DefField(l_intCtr).Value = l_strState
                                r_objSW.DefField(l_intCtr).Changed = True
                            Case "COUNTRY"
                                r_objSW.DefField(l_intCtr).Value = l_strCountry
                                r_objSW.DefField(l_intCtr).Changed = True
                        End Select
                    Next
                End If
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Handles screen buttons: strColumnName is the button's field name, and the table number picks
    ''' the action. r_varTag carries a result back to the caller, and r_blnRefresh set to True asks
    ''' the caller to reload after a replicate.
    ''' </summary>
    Public Sub SWButtonClick(ByVal Sys As clsSystem, ByVal lngTableNumber As Long, ByVal strColumnName As String, ByVal r_objSW As clsSW, ByRef r_strWhereClause As String, ByRef r_varTag As Object, Optional ByVal r_objRefModal As System.Windows.Forms.Form = Nothing, Optional ByRef r_blnRefresh As Boolean = False)
        Dim l_strBrowseFile As String

        Select Case lngTableNumber
            Case 7
                If strColumnName = "CMDREPLACECOMPANYID" Then
                    ' The new ID is upper-cased and cut to 50 characters. A blank ID, or one equal
                    ' to the current company ID, is refused.
                    l_strBrowseFile = Left(UCase(InputBox("Enter the New Company ID?", "Haz-Shipper Maintenance", "", -1, -1)), 50)
                    ' The new ID is upper-cased before the comparison, and Option Compare Text
                    ' makes the comparison with the current ID case-insensitive anyway.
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
                        ClientServerCode.ShowForbiddenMaterials(Sys, r_objSW)
                End Select

            Case 22, 28, 35, 36, 77, 79, 120
                Select Case strColumnName
                    Case "CMDSHIPMENT"
                        HazShipment.ShowShipment(Sys, 0, CLng(r_objSW.DefField("ShipmentID").Value))
                    Case "CMDMSDSFILENAME"
                        HazShipment.GetMSDSFileName(r_objRefModal, r_objSW)
                    Case "CMDMSDSGO"
                        ClientServerCode.DisplayMSDS(CStr(r_objSW.DefField("MSDSFileName").Value))
                End Select

            Case 26, 41, 75
                If strColumnName = "CMDEXPLOSIVE" Then
                    ClientServerCode.ShowExplosive(Sys, r_objSW)
                ElseIf strColumnName = "CMDHAZMATID" Then
                    ClientServerCode.GetHazMatID(Sys, lngTableNumber, r_objSW)
                End If

            Case 69, 71
                If strColumnName = "CMDPRINT" Then
                    ClientServerCode.ShowUPSDaily(Sys, r_varTag, "", False)
                ElseIf strColumnName = "CMDCANCEL" Then
                    ClientServerCode.CancelShipment(Sys, r_objSW, r_blnRefresh)
                End If

            Case 37
                If strColumnName = "CMDOPERVARS" Then
                    ClientServerCode.ShowOperVars(Sys, r_objSW)
                ElseIf strColumnName = "CMDSTATEVARS" Then
                    ClientServerCode.ShowStateVars(Sys, r_objSW)
                ElseIf strColumnName = "CMDUPDATE" Then
                    UpdateAllSamePI(Sys, r_objSW)
                End If

            Case 42
                If strColumnName = "CMDHAZMAT" Then
                    ClientServerCode.ShowHazMat(Sys, r_objSW)
                End If

            Case 50
                If strColumnName = "CMDPRINTNOTOC" Then
                    ClientServerCode.ShowNOTOC(Sys, r_objSW)
                End If

            Case 57
                ' Table 57 opens the overpack screen for any button, without checking the column
                ' name.
                HazShipment.ShowOverpack(Sys, r_objSW)

            Case 58, 59
                Select Case strColumnName
                    Case "CMDMSDSFILENAME"
                        HazShipment.GetMSDSFileName(r_objRefModal, r_objSW)
                    Case "CMDHAZMATID"
                        ClientServerCode.GetMSDSHazmatID(Sys, lngTableNumber, r_objSW)
                    Case "CMDMSDSGO"
                        ClientServerCode.DisplayMSDS(CStr(r_objSW.DefField("MSDSFileName").Value))
                End Select

            Case 73
                Select Case strColumnName
                    Case "CMDERG"
                        ClientServerCode.ShowERGCode(Sys, CLng(r_objSW.DefField("ERGNum").Value))
                End Select

            Case 83
                If strColumnName = "CMDREPLICATE" Then
                    ClientServerCode.ReplicateIMORegs(Sys, r_objSW)
                    r_blnRefresh = True
                End If

            Case 92
                ' The report is filtered to the current ShipmentID, and whatever RunReport returns
                ' is handed back through r_varTag.
                If strColumnName = "CMDPRINT" Then r_varTag = VBP_Library.RunReport(Sys, "Airborne", "Airborne Form", "Airborne Form", "", "PRINTPAPERWORK.SHIPMENTID = " & CLng(r_objSW.DefField("ShipmentID").Value), "", "N", "N", "", "", False, False, "", CLng(r_objSW.DefField("ShipmentID").Value), 0, 0, 0, "", 1)

            Case 114
                If strColumnName = "CMDREPLICATE" Then
                    ClientServerCode.ReplicateCFRRegs(Sys, r_objSW)
                    r_blnRefresh = True
                End If

            Case 132
                If strColumnName = "CMDREPLICATE" Then
                    ClientServerCode.ReplicateADRRegs(Sys, r_objSW)
                    r_blnRefresh = True
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Runs after a record is saved.
    ''' </summary>
    Public Sub SWJustAfterSave(ByVal Sys As clsSystem, ByVal lngTableNumber As Long, ByVal r_objSW As clsSW, ByVal strActivity As String)
        Select Case lngTableNumber
            Case 7
                If strActivity = "ADD" Then SetPackagingDefaults(Sys, r_objSW)
                ' The company configuration is reloaded after every save of table 7, whether added
                ' or edited, so Sys reflects the new settings.
                Sys.LoadHazCompanyConfiguration()
            Case 15, 34, 74
                ' Regulation tables 15, 34 and 74 log each save to HazmatActivity and then mark
                ' the record's Activity flag.
                Add2ActivityTable(Sys, lngTableNumber, CInt(r_objSW.DefField("RegType").Value), CLng(r_objSW.DefField("HazMatID").Value), strActivity)
                r_objSW.DefField("Activity").Value = True
                r_objSW.DefField("Activity").Changed = True
        End Select
    End Sub

    ''' <summary>
    ''' Appends one HazmatActivity row for the given hazmat. l_arrFields is a 4-by-2 array (New
    ''' Object(3, 1) gives indexes 0 to 3 and 0 to 1) pairing a column name with SQL literal text.
    ''' The date comes from SQLDate, and the activity type, user and upper-cased computer name are
    ''' wrapped in single quotes. HazShipperCommon.GetSameSQL builds the statement from the Hazmat
    ''' row, the HazmatActivity columns and these values, and it runs on the hazardous-materials
    ''' database.
    ''' </summary>
    Public Sub Add2ActivityTable(ByVal Sys As clsSystem, ByVal lngTableNumber As Long, ByVal v_intRegType As Integer, ByVal v_lngHazMatID As Long, ByVal strActivity As String)
        Dim l_arrFields As Object
        Dim l_rsHazmat As Arrayset
        Dim l_rsActivity As Arrayset

        l_arrFields = New Object(3, 1) {}
        Dim l_strComputer As String, l_strSQL As String

        l_arrFields(0, 0) = "ACTIVITYDATE"
        l_arrFields(0, 1) = Utility.SQLDate(Sys.DBType, Now, Now)
        l_arrFields(1, 0) = "ACTIVITYTYPE"
        l_arrFields(1, 1) = "'" & strActivity & "'"
        l_arrFields(2, 0) = "ACTUSER"
        l_arrFields(2, 1) = "'" & Sys.objSecurity.UserID & "'"
        l_strComputer = UCase(Environment.MachineName)
        l_arrFields(3, 0) = "COMPUTERNAME"
        l_arrFields(3, 1) = "'" & UCase(HazShipperCommon.StripOutExtraChars(l_strComputer)) & "'"

        l_strSQL = "SELECT * FROM Hazmat WHERE RegType = " & v_intRegType & " AND HazmatID = " & v_lngHazMatID
        Sys.objHazCommonDB.OpenArraySet(l_strSQL, l_rsHazmat)
        ' This query supplies HazmatActivity's column set to GetSameSQL, filtered on a fixed
        ' HazmatID value.
        l_strSQL = "SELECT * FROM HazmatActivity WHERE HazmatID = 999999"
        Sys.objHazCommonDB.OpenArraySet(l_strSQL, l_rsActivity)
        l_strSQL = HazShipperCommon.GetSameSQL(Sys, l_rsHazmat, l_rsActivity, "HazmatActivity", l_arrFields, "")
        Sys.objHazCommonDB.ExecuteSQL(l_strSQL)
    End Sub

    ''' <summary>
    ''' Runs before a record is deleted. Setting bolOK2Delete to False cancels the delete, and some
    ''' tables remove dependent rows here first.
    ''' </summary>
    Public Sub SWJustBeforeDelete(ByVal Sys As clsSystem, ByVal lngTableNumber As Long, ByVal strFieldKey As Object, ByVal strKey As String, ByRef bolOK2Delete As Boolean)
        Dim l_rsUser As Arrayset, l_rsCount As Arrayset
        Dim l_rsShip As Arrayset
        Dim l_strSQL As String

        Select Case lngTableNumber
            Case 4
                ' strFieldKey names the key column. The user's Field4 is decrypted with
                ' Utility.xx_uncrypt and matched against Shipments.EmployeeID, and any shipment
                ' for that employee blocks the delete.
                l_strSQL = "SELECT Field4 FROM SecUsers WHERE " & strFieldKey & " = '" & Utility.ApConv(strKey) & "'"
                If Sys.objCommonDB.OpenArraySet(l_strSQL, l_rsUser) Then
                    If Not l_rsUser.IsEmptySet Then
                        l_strSQL = "SELECT Count(*) As CountOfShipments FROM Shipments WHERE EmployeeID = '" & Utility.ApConv(Utility.xx_uncrypt(CStr(l_rsUser.DefField("Field4").Value))) & "'"
                        If Sys.objCommonDB.OpenArraySet(l_strSQL, l_rsCount) Then
                            If Not l_rsCount.IsEmptySet Then
                                bolOK2Delete = (l_rsCount.DefField("CountOfShipments").Value = 0)
                                If Not bolOK2Delete Then MsgBox("User is attached to a Shipment.  Unable to delete!", MsgBoxStyle.Exclamation, "Haz-Shipper")
                            End If
                        End If
                    End If
                End If

            Case 7
                ' Deleting a company removes its outer and inner packaging rows.
                l_strSQL = "DELETE FROM OuterPackaging WHERE CompanyID = '" & Utility.ApConv(strKey) & "'"
                Sys.objCommonDB.ExecuteSQL(l_strSQL)
                l_strSQL = "DELETE FROM InnerPackaging WHERE CompanyID = '" & Utility.ApConv(strKey) & "'"
                Sys.objCommonDB.ExecuteSQL(l_strSQL)

            Case 22, 28, 35, 36, 77, 79
                ' strKey is the ShipmentID here and must convert with CLng. When the delete is
                ' allowed, the shipment's packages, chemicals, special provisions and overpack
                ' rows are removed.
                If OK2DeleteShipment(Sys, CLng(strKey)) Then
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

            Case 25, 40, 76
                ' For a package, the owning shipment decides. If no ShipPackage row is found,
                ' nothing is blocked or removed.
                l_strSQL = "SELECT ShipmentID FROM ShipPackage WHERE PackageID = " & CLng(strKey)
                If Sys.objCommonDB.OpenArraySet(l_strSQL, l_rsShip) Then
                    If Not l_rsShip.IsEmptySet Then
                        If OK2DeleteShipment(Sys, CLng(l_rsShip.DefField("ShipmentID").Value)) Then
                            l_strSQL = "DELETE FROM ShipChemical WHERE PackageID = " & CLng(strKey)
                            Sys.objCommonDB.ExecuteSQL(l_strSQL)
                            l_strSQL = "DELETE FROM SpecialProvisions WHERE PackageID = " & CLng(strKey)
                            Sys.objCommonDB.ExecuteSQL(l_strSQL)
                        Else
                            bolOK2Delete = False
                        End If
                    End If
                End If

            Case 26, 41, 75
                l_strSQL = "SELECT ShipmentID FROM ShipChemical WHERE ChemicalID = " & CLng(strKey)
                If Sys.objCommonDB.OpenArraySet(l_strSQL, l_rsShip) Then
                    If Not l_rsShip.IsEmptySet Then
                        ' A chemical gets only the manifest check; no dependent rows are deleted.
                        If Not OK2DeleteShipment(Sys, CLng(l_rsShip.DefField("ShipmentID").Value)) Then bolOK2Delete = False
                    End If
                End If

            Case 57
                ' Packages in a deleted overpack are detached by zeroing OverPackID and
                ' OverPacked, not deleted.
                l_strSQL = "UPDATE ShipPackage SET OverPackID = 0, OverPacked = 0 WHERE OverPackID = " & CLng(strKey)
                Sys.objCommonDB.ExecuteSQL(l_strSQL)

            Case 83
                ' Regulation headers on tables 83 and 114 take their detail rows with them, and
                ' those rows live in the hazardous-materials database.
                l_strSQL = "DELETE FROM IMORegsDetail WHERE IMORegsID = " & CLng(strKey)
                Sys.objHazCommonDB.ExecuteSQL(l_strSQL)

            Case 114
                l_strSQL = "DELETE FROM CFRRegsDetail WHERE CFRRegsID = " & CLng(strKey)
                Sys.objHazCommonDB.ExecuteSQL(l_strSQL)
        End Select
    End Sub

    ''' <summary>
    ''' Prefills a new record before it is shown.
    ''' </summary>
    Public Sub SWBeforeNew(ByVal Sys As clsSystem, ByVal lngTableNumber As Long, ByVal r_objSW As clsSW)
        Select Case lngTableNumber
            Case 4
                r_objSW.DefField("CompanyID").Value = Sys.objSecurity.CompanyID
                r_objSW.DefField("CompanyID").Changed = True
                ' The user number comes from Utility.NewSeqID. Str puts a leading space before a
                ' non-negative number, so Trim turns " 42" into "42".
                r_objSW.DefField("Field1").Value = Trim(Str(Utility.NewSeqID(Sys.objCommonDB, "SecUsers", "UserNbr", "SeqNumbers", "UserNbr", True)))
                r_objSW.DefField("Field1").Changed = True
            Case 42
                DefaultRegression(Sys, r_objSW)
            Case 60
                DefaultDepartments(Sys, r_objSW)
        End Select
    End Sub

    ''' <summary>
    ''' Recalculates screen state after a full check, or after the single field named by
    ''' strColumnName changes.
    ''' </summary>
    Public Sub SWReCalc(ByVal Sys As clsSystem, ByVal lngTableNumber As Long, ByVal bolCheckAll As Boolean, ByVal strColumnName As String, ByVal r_objSW As clsSW)
        ' SetLookups runs before the per-table settings below, so a table handled in both places
        ' gets its lookups first.
        If bolCheckAll Or strColumnName = "REGTYPE" Then SetLookups(Sys, lngTableNumber, r_objSW)

        Select Case lngTableNumber
            Case 4
                r_objSW.DefField("CMDUPLOADSIG").Visible = False
                r_objSW.DefField("CMDUPLOADSIG").Changed = True
                r_objSW.DefField("Department").Visible = Sys.g_intDepartments > 0
                r_objSW.DefField("Department").Changed = True
                r_objSW.DefField("AllDepartments").Visible = Sys.g_intDepartments > 0
                r_objSW.DefField("AllDepartments").Changed = True

            Case 7
                'Only allow to replace a company if in the Master DB (Haz-Shipper Master)
                r_objSW.DefField("CMDREPLACECOMPANYID").Visible = IsMasterPass(Sys, False)
                r_objSW.DefField("CMDREPLACECOMPANYID").Changed = True
                ' When the registration carries a zip code, the field is locked and labelled as
                ' coming from the registration.
                If Len(Trim(Sys.objSecurity.ZipCode)) > 0 Then
                    r_objSW.DefField("Zip").Enabled = False
                    r_objSW.DefField("Zip").Label = "Zip/From Registration"
                    r_objSW.DefField("Zip").Changed = True
                End If

            Case 8
                If bolCheckAll Or strColumnName = "REGTYPE" Then
                    ' The RowID lookup is filtered to the record's RegType. The InnerPackID lookup
                    ' on this table is set by SetLookups.
                    r_objSW.DefField("RowID").DefWhereClause = "InnerPackageID.RegType = " & CInt(r_objSW.DefField("RegType").Value)
                    r_objSW.DefField("RowID").Changed = True
                End If

            Case 9
                If Not bolCheckAll Then
                    ' DOTESPEC and VRated exclude each other: a nonzero value in either disables
                    ' the other. Example: ticking DOTESPEC disables VRated, and clearing it
                    ' enables VRated again.
                    If strColumnName = "DOTESPEC" Then
                        r_objSW.DefField("VRated").Enabled = (r_objSW.DefField("DOTESPEC").Value = 0)
                        r_objSW.DefField("VRated").Changed = True
                    End If
                    If strColumnName = "VRATED" Then
                        r_objSW.DefField("DOTESPEC").Enabled = (r_objSW.DefField("VRated").Value = 0)
                        r_objSW.DefField("DOTESPEC").Changed = True
                    End If
                Else
                    ' On a full check both states are recomputed. If both are already nonzero both
                    ' end up disabled, and SWValidInput then reports the conflict and re-enables
                    ' both.
                    r_objSW.DefField("VRated").Enabled = (r_objSW.DefField("DOTESPEC").Value = 0)
                    r_objSW.DefField("VRated").Changed = True
                    r_objSW.DefField("DOTESPEC").Enabled = (r_objSW.DefField("VRated").Value = 0)
                    r_objSW.DefField("DOTESPEC").Changed = True
                End If

            Case 11
                r_objSW.DefField("DescriptionHTML").Visible = False
                r_objSW.DefField("DescriptionHTML").Changed = True

            Case 71
                r_objSW.DefField("cmdCancel").Enabled = True
                ' Cancel is disabled only when the FEDEXXML setting is "Y" and the record's
                ' CancelShipment is nonzero.
                If Sys.Value("FEDEXXML") = "Y" And r_objSW.DefField("CancelShipment").Value <> 0 Then r_objSW.DefField("cmdCancel").Enabled = False
                r_objSW.DefField("cmdCancel").Changed = True
        End Select
    End Sub

    ''' <summary>
    ''' For the listed tables, when at most one department is in use, sets column 5 to 1 on the row
    ''' whose column 2 holds DEPARTMENT. r_arrGridColumns has one row per grid column.
    ''' </summary>
    Public Sub SWChangeMainGrid(ByRef Sys As clsSystem, ByVal v_lngTableNumber As Long, ByRef r_arrGridColumns As Object)
        Dim l_intUBound As Integer, l_intCtr As Integer

        Select Case v_lngTableNumber
            Case 28, 35, 77, 120, 134
                l_intUBound = UBound(r_arrGridColumns, 1)
                For l_intCtr = 0 To l_intUBound
                    If Sys.g_intDepartments <= 1 Then
                        If r_arrGridColumns(l_intCtr, 2) = "DEPARTMENT" Then
                            r_arrGridColumns(l_intCtr, 5) = 1
                        End If
                    End If
                Next
        End Select
    End Sub

    ''' <summary>
    ''' Validation entry point. bolValid is passed by reference and only cases that assign it change
    ''' it, so tables with no case keep the caller's value. With bolCheckAll False the call covers
    ''' the single field strColumnName; with True it covers the whole record.
    ''' </summary>
    Public Sub SWValidInput(ByVal Sys As clsSystem, ByVal lngTableNumber As Long, ByVal bolCheckAll As Boolean, ByVal strColumnName As String, ByRef r_objSW As clsSW, ByRef bolValid As Boolean)
        Select Case lngTableNumber
            Case 4
                bolValid = EmployeeValidate(Sys, r_objSW, bolCheckAll)

            Case 5, 7
                ' Tables 5 and 7 both get the postal-code fill. Only the company screen continues
                ' to CompanyValidate, with the template update enabled.
                ZipValidate(Sys, Sys.objHazCommonDB, r_objSW, bolCheckAll, strColumnName)
                If lngTableNumber = 7 Then bolValid = CompanyValidate(Sys, bolCheckAll, strColumnName, r_objSW, True)

            Case 9
                If bolCheckAll Then
                    ' A full check refuses a record with both options set and re-enables both so
                    ' the user can clear one.
                    If r_objSW.DefField("DOTESPEC").Value <> 0 And r_objSW.DefField("VRated").Value <> 0 Then
                        ClientServerCode.MyMsgBox("DOT-SP OR V Rated can be checked NOT both!")
                        r_objSW.DefField("DOTESPEC").Enabled = True
                        r_objSW.DefField("DOTESPEC").Changed = True
                        r_objSW.DefField("VRated").Enabled = True
                        r_objSW.DefField("VRated").Changed = True
                        bolValid = False
                        Exit Sub
                    End If
                End If

            Case 53, 54, 55, 56
                bolValid = CompanyValidate(Sys, bolCheckAll, strColumnName, r_objSW, False)

            Case 22, 28, 35, 36, 77, 79
                ' Shipment tables run ShipmentValidate only when the whole record is checked;
                ' per-field edits pass through unchanged.
                If bolCheckAll Then bolValid = ShipmentValidate(Sys, lngTableNumber, r_objSW)
                Select Case lngTableNumber
                    Case 22, 36, 79
                        If bolCheckAll Then
                            ' Dir returns an empty string when no file matches, so a non-blank
                            ' MSDS name that does not exist fails. This test runs after
                            ' ShipmentValidate, which by then has committed if its own check
                            ' passed.
                            If Len(Trim(r_objSW.DefField("MSDSFileName").Value)) > 0 And Len(Trim(Dir(r_objSW.DefField("MSDSFileName").Value, FileAttribute.Normal))) = 0 Then
                                MsgBox("MSDS Filename does not exist!  Please select another file!", MsgBoxStyle.Exclamation, "Haz-Shipper MSDS Error")
                                bolValid = False
                            End If
                        End If
                End Select

            Case 25, 40, 76
                If bolCheckAll Then bolValid = PackageValidate(Sys, r_objSW)

            Case 26, 41, 75
                If bolCheckAll Then bolValid = ChemicalValidate(Sys, r_objSW)

            Case 52
                ' CertificationValidate runs on every call for table 52, whether a full check or a
                ' single field.
                bolValid = CertificationValidate(Sys, r_objSW, strColumnName)

            Case 57
                bolValid = OverPackValidate(Sys, bolCheckAll, strColumnName, r_objSW)

            Case 60
                bolValid = DepartmentValidate(Sys, bolCheckAll, strColumnName, r_objSW)

            Case 61
                bolValid = BasicDescriptionValidate(Sys, bolCheckAll, r_objSW)

            Case 72
                bolValid = ReportsValidate(Sys, bolCheckAll, r_objSW)
        End Select
    End Sub

    ''' <summary>
    ''' Decides whether a shipment can still be edited. An empty ship date, or one within two days
    ''' of today, is editable, and a master pass makes any date editable. The same two-day window
    ''' limits table 134's grid in SWLoad.
    ''' </summary>
    Public Function IsEditable(ByRef Sys As clsSystem, ByVal v_dteShipDate As Date) As Boolean
        Dim l_blnEditable As Boolean = False
        Dim l_blnRecent As Boolean

        ' Today's date is taken without its time of day. Example, for ship dates at midnight: two
        ' days ago gives 2 and is still recent, three days ago gives 3 and is past the limit, and
        ' a future date gives a negative count and stays recent.
        If Not Utility.IsEmptyDate(v_dteShipDate) AndAlso DateDiff(DateInterval.Day, v_dteShipDate, CDate(Format(Now, "yyyy-MM-dd"))) > 2 Then
            l_blnRecent = False
        Else
            l_blnRecent = True
        End If

        If l_blnRecent Or HazShipperCommon.IsMasterPass(Sys, False) Then l_blnEditable = True
        Return l_blnEditable
    End Function
End Module
